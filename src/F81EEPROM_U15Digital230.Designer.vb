<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F81EEPROM_U15Digital230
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
        Me.components = New System.ComponentModel.Container()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LPath = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TEffektiverDateiname = New System.Windows.Forms.TextBox()
        Me.TFilename1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.EEPROM_READ = New System.Windows.Forms.Label()
        Me.Timer1_Write_U15Digital230 = New System.Windows.Forms.Timer(Me.components)
        Me.LExplorerÖffnen = New System.Windows.Forms.Label()
        Me.U19SBEEPROMSchreiben = New System.Windows.Forms.Label()
        Me.TMonitor = New System.Windows.Forms.TextBox()
        Me.TDateiZumSchreibenInsEEPROM = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LRestoreStatus = New System.Windows.Forms.Label()
        Me.FertigUndSchließen = New System.Windows.Forms.Label()
        Me.Lok = New System.Windows.Forms.Label()
        Me.LAnzParGruppe = New System.Windows.Forms.Label()
        Me.LAnzStatusStatemaschine = New System.Windows.Forms.Label()
        Me.LAnz_Parameter = New System.Windows.Forms.Label()
        Me.LAnzRestoreParameter = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(656, 68)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(150, 13)
        Me.Label18.TabIndex = 95
        Me.Label18.Text = "double click to open the folder"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(36, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 18)
        Me.Label8.TabIndex = 94
        Me.Label8.Text = "Backup"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LPath
        '
        Me.LPath.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.LPath.Location = New System.Drawing.Point(136, 84)
        Me.LPath.Name = "LPath"
        Me.LPath.ReadOnly = True
        Me.LPath.Size = New System.Drawing.Size(672, 29)
        Me.LPath.TabIndex = 91
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(20, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 28)
        Me.Label7.TabIndex = 90
        Me.Label7.Text = "Path"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TEffektiverDateiname
        '
        Me.TEffektiverDateiname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TEffektiverDateiname.Location = New System.Drawing.Point(136, 155)
        Me.TEffektiverDateiname.Name = "TEffektiverDateiname"
        Me.TEffektiverDateiname.ReadOnly = True
        Me.TEffektiverDateiname.Size = New System.Drawing.Size(672, 22)
        Me.TEffektiverDateiname.TabIndex = 88
        Me.TEffektiverDateiname.Text = "-"
        '
        'TFilename1
        '
        Me.TFilename1.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.TFilename1.Location = New System.Drawing.Point(136, 119)
        Me.TFilename1.Name = "TFilename1"
        Me.TFilename1.Size = New System.Drawing.Size(416, 29)
        Me.TFilename1.TabIndex = 85
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(20, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(114, 28)
        Me.Label4.TabIndex = 84
        Me.Label4.Text = "Filename"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 151)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 28)
        Me.Label3.TabIndex = 83
        Me.Label3.Text = "Effective filename"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(16, 56)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(804, 216)
        Me.Label15.TabIndex = 93
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(716, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 43)
        Me.Button1.TabIndex = 96
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'EEPROM_READ
        '
        Me.EEPROM_READ.BackColor = System.Drawing.SystemColors.ControlLight
        Me.EEPROM_READ.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EEPROM_READ.ForeColor = System.Drawing.Color.Black
        Me.EEPROM_READ.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.EEPROM_READ.Location = New System.Drawing.Point(136, 192)
        Me.EEPROM_READ.Name = "EEPROM_READ"
        Me.EEPROM_READ.Size = New System.Drawing.Size(184, 52)
        Me.EEPROM_READ.TabIndex = 97
        Me.EEPROM_READ.Text = "EEPROM - read"
        Me.EEPROM_READ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1_Write_U15Digital230
        '
        Me.Timer1_Write_U15Digital230.Interval = 200
        '
        'LExplorerÖffnen
        '
        Me.LExplorerÖffnen.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LExplorerÖffnen.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LExplorerÖffnen.ForeColor = System.Drawing.Color.Black
        Me.LExplorerÖffnen.Location = New System.Drawing.Point(600, 192)
        Me.LExplorerÖffnen.Name = "LExplorerÖffnen"
        Me.LExplorerÖffnen.Size = New System.Drawing.Size(184, 52)
        Me.LExplorerÖffnen.TabIndex = 99
        Me.LExplorerÖffnen.Text = "Explorer"
        Me.LExplorerÖffnen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'U19SBEEPROMSchreiben
        '
        Me.U19SBEEPROMSchreiben.BackColor = System.Drawing.SystemColors.ControlLight
        Me.U19SBEEPROMSchreiben.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.U19SBEEPROMSchreiben.ForeColor = System.Drawing.Color.Black
        Me.U19SBEEPROMSchreiben.Location = New System.Drawing.Point(136, 344)
        Me.U19SBEEPROMSchreiben.Name = "U19SBEEPROMSchreiben"
        Me.U19SBEEPROMSchreiben.Size = New System.Drawing.Size(184, 52)
        Me.U19SBEEPROMSchreiben.TabIndex = 100
        Me.U19SBEEPROMSchreiben.Text = "EEPROM - write"
        Me.U19SBEEPROMSchreiben.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TMonitor
        '
        Me.TMonitor.Font = New System.Drawing.Font("Consolas", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TMonitor.Location = New System.Drawing.Point(328, 344)
        Me.TMonitor.Multiline = True
        Me.TMonitor.Name = "TMonitor"
        Me.TMonitor.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TMonitor.Size = New System.Drawing.Size(228, 292)
        Me.TMonitor.TabIndex = 103
        '
        'TDateiZumSchreibenInsEEPROM
        '
        Me.TDateiZumSchreibenInsEEPROM.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.TDateiZumSchreibenInsEEPROM.Location = New System.Drawing.Point(136, 308)
        Me.TDateiZumSchreibenInsEEPROM.Name = "TDateiZumSchreibenInsEEPROM"
        Me.TDateiZumSchreibenInsEEPROM.Size = New System.Drawing.Size(672, 29)
        Me.TDateiZumSchreibenInsEEPROM.TabIndex = 104
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 288)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(804, 368)
        Me.Label1.TabIndex = 105
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 308)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 28)
        Me.Label2.TabIndex = 106
        Me.Label2.Text = "Filename"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(656, 292)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(123, 13)
        Me.Label5.TabIndex = 107
        Me.Label5.Text = "double click to select file"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(40, 280)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 18)
        Me.Label6.TabIndex = 108
        Me.Label6.Text = "Restore"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LRestoreStatus
        '
        Me.LRestoreStatus.BackColor = System.Drawing.Color.LightSkyBlue
        Me.LRestoreStatus.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LRestoreStatus.ForeColor = System.Drawing.Color.DarkGreen
        Me.LRestoreStatus.Location = New System.Drawing.Point(568, 344)
        Me.LRestoreStatus.Name = "LRestoreStatus"
        Me.LRestoreStatus.Size = New System.Drawing.Size(240, 28)
        Me.LRestoreStatus.TabIndex = 109
        Me.LRestoreStatus.Text = "-"
        '
        'FertigUndSchließen
        '
        Me.FertigUndSchließen.BackColor = System.Drawing.Color.Red
        Me.FertigUndSchließen.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FertigUndSchließen.ForeColor = System.Drawing.Color.Black
        Me.FertigUndSchließen.Location = New System.Drawing.Point(572, 412)
        Me.FertigUndSchließen.Name = "FertigUndSchließen"
        Me.FertigUndSchließen.Size = New System.Drawing.Size(228, 224)
        Me.FertigUndSchließen.TabIndex = 110
        Me.FertigUndSchließen.Text = "-Meldung-"
        Me.FertigUndSchließen.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Lok
        '
        Me.Lok.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Lok.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lok.ForeColor = System.Drawing.Color.Black
        Me.Lok.Location = New System.Drawing.Point(632, 568)
        Me.Lok.Name = "Lok"
        Me.Lok.Size = New System.Drawing.Size(104, 52)
        Me.Lok.TabIndex = 111
        Me.Lok.Text = "ok"
        Me.Lok.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LAnzParGruppe
        '
        Me.LAnzParGruppe.BackColor = System.Drawing.Color.LightSkyBlue
        Me.LAnzParGruppe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LAnzParGruppe.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAnzParGruppe.Location = New System.Drawing.Point(328, 184)
        Me.LAnzParGruppe.Name = "LAnzParGruppe"
        Me.LAnzParGruppe.Size = New System.Drawing.Size(260, 20)
        Me.LAnzParGruppe.TabIndex = 113
        Me.LAnzParGruppe.Text = "-"
        Me.LAnzParGruppe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LAnzStatusStatemaschine
        '
        Me.LAnzStatusStatemaschine.BackColor = System.Drawing.Color.LightSkyBlue
        Me.LAnzStatusStatemaschine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LAnzStatusStatemaschine.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAnzStatusStatemaschine.Location = New System.Drawing.Point(328, 224)
        Me.LAnzStatusStatemaschine.Name = "LAnzStatusStatemaschine"
        Me.LAnzStatusStatemaschine.Size = New System.Drawing.Size(260, 20)
        Me.LAnzStatusStatemaschine.TabIndex = 115
        Me.LAnzStatusStatemaschine.Text = "-"
        Me.LAnzStatusStatemaschine.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LAnz_Parameter
        '
        Me.LAnz_Parameter.BackColor = System.Drawing.Color.LightSkyBlue
        Me.LAnz_Parameter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LAnz_Parameter.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAnz_Parameter.Location = New System.Drawing.Point(328, 204)
        Me.LAnz_Parameter.Name = "LAnz_Parameter"
        Me.LAnz_Parameter.Size = New System.Drawing.Size(260, 20)
        Me.LAnz_Parameter.TabIndex = 116
        Me.LAnz_Parameter.Text = "-"
        Me.LAnz_Parameter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LAnzRestoreParameter
        '
        Me.LAnzRestoreParameter.BackColor = System.Drawing.Color.LightSkyBlue
        Me.LAnzRestoreParameter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LAnzRestoreParameter.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAnzRestoreParameter.ForeColor = System.Drawing.Color.DarkGreen
        Me.LAnzRestoreParameter.Location = New System.Drawing.Point(328, 244)
        Me.LAnzRestoreParameter.Name = "LAnzRestoreParameter"
        Me.LAnzRestoreParameter.Size = New System.Drawing.Size(260, 20)
        Me.LAnzRestoreParameter.TabIndex = 119
        Me.LAnzRestoreParameter.Text = "-"
        Me.LAnzRestoreParameter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(272, 248)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(48, 19)
        Me.Button2.TabIndex = 120
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'F81EEPROM_U15Digital230
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Olive
        Me.ClientSize = New System.Drawing.Size(837, 681)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.LAnzRestoreParameter)
        Me.Controls.Add(Me.LAnz_Parameter)
        Me.Controls.Add(Me.LAnzStatusStatemaschine)
        Me.Controls.Add(Me.LAnzParGruppe)
        Me.Controls.Add(Me.Lok)
        Me.Controls.Add(Me.LRestoreStatus)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TDateiZumSchreibenInsEEPROM)
        Me.Controls.Add(Me.TMonitor)
        Me.Controls.Add(Me.U19SBEEPROMSchreiben)
        Me.Controls.Add(Me.LExplorerÖffnen)
        Me.Controls.Add(Me.EEPROM_READ)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.LPath)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TEffektiverDateiname)
        Me.Controls.Add(Me.TFilename1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.FertigUndSchließen)
        Me.Controls.Add(Me.Label1)
        Me.Name = "F81EEPROM_U15Digital230"
        Me.Text = "F81EEPROM_U15Digital230"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label18 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents LPath As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TEffektiverDateiname As TextBox
    Friend WithEvents TFilename1 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents EEPROM_READ As Label
    Friend WithEvents Timer1_Write_U15Digital230 As Timer
    Friend WithEvents LExplorerÖffnen As Label
    Friend WithEvents U19SBEEPROMSchreiben As Label
    Friend WithEvents TMonitor As TextBox
    Friend WithEvents TDateiZumSchreibenInsEEPROM As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents LRestoreStatus As Label
    Friend WithEvents FertigUndSchließen As Label
    Friend WithEvents Lok As Label
    Friend WithEvents LAnzParGruppe As Label
    Friend WithEvents LAnzStatusStatemaschine As Label
    Friend WithEvents LAnz_Parameter As Label
    Friend WithEvents LAnzRestoreParameter As Label
    Friend WithEvents Button2 As Button
End Class
