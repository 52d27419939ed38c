<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class F05Graph_Parameter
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Ymax_ppm = New System.Windows.Forms.TextBox()
        Me.Ymin_ppm = New System.Windows.Forms.TextBox()
        Me.Ymax_log = New System.Windows.Forms.TextBox()
        Me.Ymin_log = New System.Windows.Forms.TextBox()
        Me.Ymax_Temp = New System.Windows.Forms.TextBox()
        Me.Ymin_Temp = New System.Windows.Forms.TextBox()
        Me.ListBox_X_intervall = New System.Windows.Forms.ListBox()
        Me.LOK = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1 .. Label7
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label1.Location = New System.Drawing.Point(16, 60)
        Me.Label1.Size = New System.Drawing.Size(112, 28)
        Me.Label1.Text = "Y max ppm"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label2.Location = New System.Drawing.Point(16, 94)
        Me.Label2.Size = New System.Drawing.Size(112, 28)
        Me.Label2.Text = "Y min ppm"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label3.Location = New System.Drawing.Point(16, 128)
        Me.Label3.Size = New System.Drawing.Size(112, 28)
        Me.Label3.Text = "Y max Log"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label4.Location = New System.Drawing.Point(16, 162)
        Me.Label4.Size = New System.Drawing.Size(112, 28)
        Me.Label4.Text = "Y min Log"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label5.Location = New System.Drawing.Point(16, 196)
        Me.Label5.Size = New System.Drawing.Size(112, 28)
        Me.Label5.Text = "Y max °C"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label6.Location = New System.Drawing.Point(16, 230)
        Me.Label6.Size = New System.Drawing.Size(112, 28)
        Me.Label6.Text = "Y min °C"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label7.Location = New System.Drawing.Point(260, 60)
        Me.Label7.Size = New System.Drawing.Size(150, 28)
        Me.Label7.Text = "X axis"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Ymax_ppm .. Ymin_Temp
        '
        Me.Ymax_ppm.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.Ymax_ppm.Location = New System.Drawing.Point(132, 60)
        Me.Ymax_ppm.Name = "Ymax_ppm"
        Me.Ymax_ppm.Size = New System.Drawing.Size(110, 29)
        Me.Ymin_ppm.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.Ymin_ppm.Location = New System.Drawing.Point(132, 94)
        Me.Ymin_ppm.Name = "Ymin_ppm"
        Me.Ymin_ppm.Size = New System.Drawing.Size(110, 29)
        Me.Ymax_log.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.Ymax_log.Location = New System.Drawing.Point(132, 128)
        Me.Ymax_log.Name = "Ymax_log"
        Me.Ymax_log.Size = New System.Drawing.Size(110, 29)
        Me.Ymin_log.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.Ymin_log.Location = New System.Drawing.Point(132, 162)
        Me.Ymin_log.Name = "Ymin_log"
        Me.Ymin_log.Size = New System.Drawing.Size(110, 29)
        Me.Ymax_Temp.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.Ymax_Temp.Location = New System.Drawing.Point(132, 196)
        Me.Ymax_Temp.Name = "Ymax_Temp"
        Me.Ymax_Temp.Size = New System.Drawing.Size(110, 29)
        Me.Ymin_Temp.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.Ymin_Temp.Location = New System.Drawing.Point(132, 230)
        Me.Ymin_Temp.Name = "Ymin_Temp"
        Me.Ymin_Temp.Size = New System.Drawing.Size(110, 29)
        '
        'ListBox_X_intervall
        '
        Me.ListBox_X_intervall.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.ListBox_X_intervall.ItemHeight = 22
        Me.ListBox_X_intervall.Items.AddRange(New Object() {"10 minutes", "20 minutes", "30 minutes", "60 minutes", "120 minutes", "240 minutes"})
        Me.ListBox_X_intervall.Location = New System.Drawing.Point(260, 94)
        Me.ListBox_X_intervall.Name = "ListBox_X_intervall"
        Me.ListBox_X_intervall.Size = New System.Drawing.Size(150, 136)
        '
        'LOK
        '
        Me.LOK.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LOK.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LOK.Location = New System.Drawing.Point(132, 276)
        Me.LOK.Name = "LOK"
        Me.LOK.Size = New System.Drawing.Size(110, 52)
        Me.LOK.Text = "OK"
        Me.LOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(316, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 43)
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'F05Graph_Parameter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(430, 344)
        Me.Controls.AddRange(New Control() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7,
            Me.Ymax_ppm, Me.Ymin_ppm, Me.Ymax_log, Me.Ymin_log, Me.Ymax_Temp, Me.Ymin_Temp, Me.ListBox_X_intervall, Me.LOK, Me.Button1})
        Me.Name = "F05Graph_Parameter"
        Me.Text = "Graphic setting"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Ymax_ppm As TextBox
    Friend WithEvents Ymin_ppm As TextBox
    Friend WithEvents Ymax_log As TextBox
    Friend WithEvents Ymin_log As TextBox
    Friend WithEvents Ymax_Temp As TextBox
    Friend WithEvents Ymin_Temp As TextBox
    Friend WithEvents ListBox_X_intervall As ListBox
    Friend WithEvents LOK As Label
    Friend WithEvents Button1 As Button
End Class
