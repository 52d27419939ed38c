<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class F80EEPROM_U19SB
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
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
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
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
        Me.SuspendLayout()
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(652, 64)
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
        Me.Label8.Location = New System.Drawing.Point(32, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 18)
        Me.Label8.TabIndex = 94
        Me.Label8.Text = "Backup"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LPath
        '
        Me.LPath.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.LPath.Location = New System.Drawing.Point(132, 80)
        Me.LPath.Name = "LPath"
        Me.LPath.ReadOnly = True
        Me.LPath.Size = New System.Drawing.Size(672, 29)
        Me.LPath.TabIndex = 91
        Me.LPath.Text = "-"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 28)
        Me.Label7.TabIndex = 90
        Me.Label7.Text = "Path"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TEffektiverDateiname
        '
        Me.TEffektiverDateiname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TEffektiverDateiname.Location = New System.Drawing.Point(132, 151)
        Me.TEffektiverDateiname.Name = "TEffektiverDateiname"
        Me.TEffektiverDateiname.ReadOnly = True
        Me.TEffektiverDateiname.Size = New System.Drawing.Size(672, 22)
        Me.TEffektiverDateiname.TabIndex = 88
        Me.TEffektiverDateiname.Text = "-"
        '
        'TFilename1
        '
        Me.TFilename1.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.TFilename1.Location = New System.Drawing.Point(132, 115)
        Me.TFilename1.Name = "TFilename1"
        Me.TFilename1.Size = New System.Drawing.Size(416, 29)
        Me.TFilename1.TabIndex = 85
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 115)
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
        Me.Label3.Location = New System.Drawing.Point(16, 147)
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
        Me.Label15.Location = New System.Drawing.Point(12, 52)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(804, 208)
        Me.Label15.TabIndex = 93
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(712, 4)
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
        Me.EEPROM_READ.Location = New System.Drawing.Point(132, 188)
        Me.EEPROM_READ.Name = "EEPROM_READ"
        Me.EEPROM_READ.Size = New System.Drawing.Size(184, 52)
        Me.EEPROM_READ.TabIndex = 97
        Me.EEPROM_READ.Text = "EEPROM - read"
        Me.EEPROM_READ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'LExplorerÖffnen
        '
        Me.LExplorerÖffnen.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LExplorerÖffnen.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LExplorerÖffnen.ForeColor = System.Drawing.Color.Black
        Me.LExplorerÖffnen.Location = New System.Drawing.Point(336, 188)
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
        Me.U19SBEEPROMSchreiben.Location = New System.Drawing.Point(132, 340)
        Me.U19SBEEPROMSchreiben.Name = "U19SBEEPROMSchreiben"
        Me.U19SBEEPROMSchreiben.Size = New System.Drawing.Size(184, 52)
        Me.U19SBEEPROMSchreiben.TabIndex = 100
        Me.U19SBEEPROMSchreiben.Text = "EEPROM - write"
        Me.U19SBEEPROMSchreiben.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TMonitor
        '
        Me.TMonitor.Font = New System.Drawing.Font("Consolas", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TMonitor.Location = New System.Drawing.Point(324, 340)
        Me.TMonitor.Multiline = True
        Me.TMonitor.Name = "TMonitor"
        Me.TMonitor.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TMonitor.Size = New System.Drawing.Size(228, 292)
        Me.TMonitor.TabIndex = 103
        '
        'TDateiZumSchreibenInsEEPROM
        '
        Me.TDateiZumSchreibenInsEEPROM.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.TDateiZumSchreibenInsEEPROM.Location = New System.Drawing.Point(132, 304)
        Me.TDateiZumSchreibenInsEEPROM.Name = "TDateiZumSchreibenInsEEPROM"
        Me.TDateiZumSchreibenInsEEPROM.Size = New System.Drawing.Size(672, 29)
        Me.TDateiZumSchreibenInsEEPROM.TabIndex = 104
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 284)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(804, 368)
        Me.Label1.TabIndex = 105
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 304)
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
        Me.Label5.Location = New System.Drawing.Point(652, 288)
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
        Me.Label6.Location = New System.Drawing.Point(36, 276)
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
        Me.LRestoreStatus.Location = New System.Drawing.Point(564, 340)
        Me.LRestoreStatus.Name = "LRestoreStatus"
        Me.LRestoreStatus.Size = New System.Drawing.Size(112, 28)
        Me.LRestoreStatus.TabIndex = 109
        Me.LRestoreStatus.Text = "-"
        '
        'FertigUndSchließen
        '
        Me.FertigUndSchließen.BackColor = System.Drawing.Color.Red
        Me.FertigUndSchließen.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FertigUndSchließen.ForeColor = System.Drawing.Color.Black
        Me.FertigUndSchließen.Location = New System.Drawing.Point(568, 408)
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
        Me.Lok.Location = New System.Drawing.Point(628, 564)
        Me.Lok.Name = "Lok"
        Me.Lok.Size = New System.Drawing.Size(104, 52)
        Me.Lok.TabIndex = 111
        Me.Lok.Text = "ok"
        Me.Lok.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F80EEPROM_U19SB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(837, 681)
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
        Me.Name = "F80EEPROM_U19SB"
        Me.Text = "F80EEPROM_U19SB"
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
    Friend WithEvents Timer1 As Timer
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
End Class
