<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class F04Logging
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LStartStop = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LPath = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TFilename1 = New System.Windows.Forms.TextBox()
        Me.CheckBox1_TimestampVerwenden = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TSpeicherintervall = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LStartzeit = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LEndezeit = New System.Windows.Forms.Label()
        Me.CheckBox_Täglich = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(12, 52)
        Me.Label15.Size = New System.Drawing.Size(804, 240)
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label7.Location = New System.Drawing.Point(16, 84)
        Me.Label7.Size = New System.Drawing.Size(112, 28)
        Me.Label7.Text = "Path"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LPath
        '
        Me.LPath.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.LPath.Location = New System.Drawing.Point(132, 80)
        Me.LPath.Name = "LPath"
        Me.LPath.ReadOnly = True
        Me.LPath.Size = New System.Drawing.Size(672, 29)
        Me.LPath.Text = "-"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(652, 64)
        Me.Label18.Text = "double click to select the folder"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label4.Location = New System.Drawing.Point(16, 115)
        Me.Label4.Size = New System.Drawing.Size(112, 28)
        Me.Label4.Text = "Filename"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TFilename1
        '
        Me.TFilename1.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.TFilename1.Location = New System.Drawing.Point(132, 115)
        Me.TFilename1.Name = "TFilename1"
        Me.TFilename1.Size = New System.Drawing.Size(416, 29)
        '
        'CheckBox1_TimestampVerwenden
        '
        Me.CheckBox1_TimestampVerwenden.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.CheckBox1_TimestampVerwenden.Location = New System.Drawing.Point(560, 115)
        Me.CheckBox1_TimestampVerwenden.Name = "CheckBox1_TimestampVerwenden"
        Me.CheckBox1_TimestampVerwenden.Size = New System.Drawing.Size(244, 28)
        Me.CheckBox1_TimestampVerwenden.Text = "add date and time to the filename"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(16, 150)
        Me.Label3.Size = New System.Drawing.Size(112, 28)
        Me.Label3.Text = "Interval (sec)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TSpeicherintervall
        '
        Me.TSpeicherintervall.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.TSpeicherintervall.Location = New System.Drawing.Point(132, 150)
        Me.TSpeicherintervall.Name = "TSpeicherintervall"
        Me.TSpeicherintervall.Size = New System.Drawing.Size(110, 29)
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(16, 186)
        Me.Label2.Size = New System.Drawing.Size(112, 28)
        Me.Label2.Text = "Start time"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LStartzeit
        '
        Me.LStartzeit.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LStartzeit.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold)
        Me.LStartzeit.Location = New System.Drawing.Point(132, 186)
        Me.LStartzeit.Name = "LStartzeit"
        Me.LStartzeit.Size = New System.Drawing.Size(184, 28)
        Me.LStartzeit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label5.Location = New System.Drawing.Point(16, 222)
        Me.Label5.Size = New System.Drawing.Size(112, 28)
        Me.Label5.Text = "End time"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LEndezeit
        '
        Me.LEndezeit.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LEndezeit.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold)
        Me.LEndezeit.Location = New System.Drawing.Point(132, 222)
        Me.LEndezeit.Name = "LEndezeit"
        Me.LEndezeit.Size = New System.Drawing.Size(184, 28)
        Me.LEndezeit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox_Täglich
        '
        Me.CheckBox_Täglich.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.CheckBox_Täglich.Location = New System.Drawing.Point(332, 222)
        Me.CheckBox_Täglich.Name = "CheckBox_Täglich"
        Me.CheckBox_Täglich.Size = New System.Drawing.Size(120, 28)
        Me.CheckBox_Täglich.Text = "daily"
        '
        'LStartStop
        '
        Me.LStartStop.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LStartStop.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold)
        Me.LStartStop.Location = New System.Drawing.Point(560, 186)
        Me.LStartStop.Name = "LStartStop"
        Me.LStartStop.Size = New System.Drawing.Size(244, 64)
        Me.LStartStop.Text = "Start logging"
        Me.LStartStop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(712, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 43)
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'F04Logging
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(837, 310)
        Me.Controls.AddRange(New Control() {Me.Label18, Me.Label7, Me.LPath, Me.Label4, Me.TFilename1, Me.CheckBox1_TimestampVerwenden,
            Me.Label3, Me.TSpeicherintervall, Me.Label2, Me.LStartzeit, Me.Label5, Me.LEndezeit, Me.CheckBox_Täglich, Me.LStartStop, Me.Button1, Me.Label15})
        Me.Name = "F04Logging"
        Me.Text = "Logging"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label15 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents LPath As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TFilename1 As TextBox
    Friend WithEvents CheckBox1_TimestampVerwenden As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TSpeicherintervall As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents LStartzeit As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents LEndezeit As Label
    Friend WithEvents CheckBox_Täglich As CheckBox
    Friend WithEvents Button1 As Button
    Friend WithEvents LStartStop As Label
    Friend WithEvents Timer1 As Timer
End Class
