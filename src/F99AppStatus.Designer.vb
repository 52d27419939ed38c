<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F99AppStatus
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.L_DSLänge_OK = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.L_AnzParameter = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.L_Level = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TAppPath = New System.Windows.Forms.TextBox()
        Me.TLogdatei_Path = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.LCompilerdatum = New System.Windows.Forms.Label()
        Me.LFehlerstatus = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(188, 28)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "OK"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_DSLänge_OK
        '
        Me.L_DSLänge_OK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_DSLänge_OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_DSLänge_OK.Location = New System.Drawing.Point(200, 27)
        Me.L_DSLänge_OK.Name = "L_DSLänge_OK"
        Me.L_DSLänge_OK.Size = New System.Drawing.Size(156, 28)
        Me.L_DSLänge_OK.TabIndex = 1
        Me.L_DSLänge_OK.Text = "0"
        Me.L_DSLänge_OK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, -1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(344, 28)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Info:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'L_AnzParameter
        '
        Me.L_AnzParameter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_AnzParameter.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_AnzParameter.Location = New System.Drawing.Point(200, 55)
        Me.L_AnzParameter.Name = "L_AnzParameter"
        Me.L_AnzParameter.Size = New System.Drawing.Size(156, 28)
        Me.L_AnzParameter.TabIndex = 4
        Me.L_AnzParameter.Text = "0"
        Me.L_AnzParameter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(188, 28)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Anzahl Parameter"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_Level
        '
        Me.L_Level.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_Level.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Level.Location = New System.Drawing.Point(200, 83)
        Me.L_Level.Name = "L_Level"
        Me.L_Level.Size = New System.Drawing.Size(156, 28)
        Me.L_Level.TabIndex = 6
        Me.L_Level.Text = "0"
        Me.L_Level.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(188, 28)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Zugriffslevel"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label6.Location = New System.Drawing.Point(8, 408)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 20)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "App-Path"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TAppPath
        '
        Me.TAppPath.Location = New System.Drawing.Point(64, 408)
        Me.TAppPath.Name = "TAppPath"
        Me.TAppPath.Size = New System.Drawing.Size(728, 20)
        Me.TAppPath.TabIndex = 9
        '
        'TLogdatei_Path
        '
        Me.TLogdatei_Path.Location = New System.Drawing.Point(64, 428)
        Me.TLogdatei_Path.Name = "TLogdatei_Path"
        Me.TLogdatei_Path.Size = New System.Drawing.Size(728, 20)
        Me.TLogdatei_Path.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.Location = New System.Drawing.Point(8, 428)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 20)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Log-Path"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(412, 20)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(356, 336)
        Me.RichTextBox1.TabIndex = 12
        Me.RichTextBox1.Text = ""
        '
        'LCompilerdatum
        '
        Me.LCompilerdatum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LCompilerdatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCompilerdatum.Location = New System.Drawing.Point(12, 112)
        Me.LCompilerdatum.Name = "LCompilerdatum"
        Me.LCompilerdatum.Size = New System.Drawing.Size(344, 28)
        Me.LCompilerdatum.TabIndex = 13
        Me.LCompilerdatum.Text = "compiliert am"
        Me.LCompilerdatum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LFehlerstatus
        '
        Me.LFehlerstatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LFehlerstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFehlerstatus.Location = New System.Drawing.Point(12, 140)
        Me.LFehlerstatus.Name = "LFehlerstatus"
        Me.LFehlerstatus.Size = New System.Drawing.Size(344, 28)
        Me.LFehlerstatus.TabIndex = 14
        Me.LFehlerstatus.Text = "Fehlerstatus"
        Me.LFehlerstatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'F99AppStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.LFehlerstatus)
        Me.Controls.Add(Me.LCompilerdatum)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.TLogdatei_Path)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TAppPath)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.L_Level)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.L_AnzParameter)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.L_DSLänge_OK)
        Me.Controls.Add(Me.Label1)
        Me.Name = "F99AppStatus"
        Me.Text = "-"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents L_DSLänge_OK As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents L_AnzParameter As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents L_Level As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TAppPath As System.Windows.Forms.TextBox
    Friend WithEvents TLogdatei_Path As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents LCompilerdatum As System.Windows.Forms.Label
    Protected Friend WithEvents LFehlerstatus As System.Windows.Forms.Label
End Class
