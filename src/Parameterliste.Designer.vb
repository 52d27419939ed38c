<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Parameterliste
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Parameterliste))
        Me.ParListe = New System.Windows.Forms.DataGridView()
        Me.ParNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Wert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Formatkennzeichen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.R = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LLogging = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.U19SB_EEPROM = New System.Windows.Forms.Label()
        Me.EEPROM_Backup = New System.Windows.Forms.GroupBox()
        Me.UModul_EPROM = New System.Windows.Forms.Label()
        Me.LPaketzähler = New System.Windows.Forms.Label()
        Me.TBefehlskontrolle = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.LShowComMonitor = New System.Windows.Forms.Label()
        CType(Me.ParListe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EEPROM_Backup.SuspendLayout()
        Me.SuspendLayout()
        '
        'ParListe
        '
        Me.ParListe.AllowUserToAddRows = False
        Me.ParListe.AllowUserToDeleteRows = False
        Me.ParListe.AllowUserToResizeColumns = False
        Me.ParListe.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Blue
        Me.ParListe.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.ParListe.BackgroundColor = System.Drawing.Color.BurlyWood
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.SaddleBrown
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ParListe.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.ParListe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ParListe.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ParNr, Me.Bezeichnung, Me.Wert, Me.Formatkennzeichen, Me.R})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Consolas", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.SaddleBrown
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ParListe.DefaultCellStyle = DataGridViewCellStyle3
        Me.ParListe.Location = New System.Drawing.Point(16, 16)
        Me.ParListe.Name = "ParListe"
        Me.ParListe.ReadOnly = True
        Me.ParListe.RowTemplate.Height = 30
        Me.ParListe.RowHeadersVisible = False
        Me.ParListe.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ParListe.Size = New System.Drawing.Size(460, 648)
        Me.ParListe.TabIndex = 0
        '
        'ParNr
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ParNr.DefaultCellStyle = DataGridViewCellStyle4
        Me.ParNr.HeaderText = "Nr."
        Me.ParNr.Name = "ParNr"
        Me.ParNr.ReadOnly = True
        Me.ParNr.Width = 45
        '
        'Bezeichnung
        '
        Me.Bezeichnung.HeaderText = "Par. name"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.ReadOnly = True
        Me.Bezeichnung.Width = 200
        '
        'Wert
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Wert.DefaultCellStyle = DataGridViewCellStyle5
        Me.Wert.HeaderText = "Value"
        Me.Wert.Name = "Wert"
        Me.Wert.ReadOnly = True
        Me.Wert.Width = 200
        '
        'Formatkennzeichen
        '
        Me.Formatkennzeichen.HeaderText = "F"
        Me.Formatkennzeichen.Name = "Formatkennzeichen"
        Me.Formatkennzeichen.ReadOnly = True
        Me.Formatkennzeichen.Visible = False
        '
        'R
        '
        Me.R.HeaderText = "R"
        Me.R.Name = "R"
        Me.R.ReadOnly = True
        Me.R.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(496, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(129, 43)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'LLogging
        '
        Me.LLogging.BackColor = System.Drawing.Color.Lavender
        Me.LLogging.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LLogging.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLogging.ForeColor = System.Drawing.Color.Black
        Me.LLogging.Location = New System.Drawing.Point(496, 80)
        Me.LLogging.Name = "LLogging"
        Me.LLogging.Size = New System.Drawing.Size(129, 43)
        Me.LLogging.TabIndex = 51
        Me.LLogging.Text = "Logging"
        Me.LLogging.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(484, 132)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 28)
        Me.Label11.TabIndex = 62
        Me.Label11.Text = "<-Double click on white fields to edit!"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 300
        '
        'U19SB_EEPROM
        '
        Me.U19SB_EEPROM.BackColor = System.Drawing.Color.Lavender
        Me.U19SB_EEPROM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.U19SB_EEPROM.Enabled = False
        Me.U19SB_EEPROM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.U19SB_EEPROM.ForeColor = System.Drawing.Color.Black
        Me.U19SB_EEPROM.Location = New System.Drawing.Point(8, 12)
        Me.U19SB_EEPROM.Name = "U19SB_EEPROM"
        Me.U19SB_EEPROM.Size = New System.Drawing.Size(129, 28)
        Me.U19SB_EEPROM.TabIndex = 66
        Me.U19SB_EEPROM.Text = "U19-SB 2.2/2.3"
        Me.U19SB_EEPROM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EEPROM_Backup
        '
        Me.EEPROM_Backup.Controls.Add(Me.UModul_EPROM)
        Me.EEPROM_Backup.Controls.Add(Me.LPaketzähler)
        Me.EEPROM_Backup.Controls.Add(Me.U19SB_EEPROM)
        Me.EEPROM_Backup.Enabled = False
        Me.EEPROM_Backup.Location = New System.Drawing.Point(484, 544)
        Me.EEPROM_Backup.Name = "EEPROM_Backup"
        Me.EEPROM_Backup.Size = New System.Drawing.Size(148, 116)
        Me.EEPROM_Backup.TabIndex = 67
        Me.EEPROM_Backup.TabStop = False
        Me.EEPROM_Backup.Text = "EEPROM Backup"
        '
        'UModul_EPROM
        '
        Me.UModul_EPROM.BackColor = System.Drawing.Color.Lavender
        Me.UModul_EPROM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UModul_EPROM.Enabled = False
        Me.UModul_EPROM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UModul_EPROM.ForeColor = System.Drawing.Color.Black
        Me.UModul_EPROM.Location = New System.Drawing.Point(8, 44)
        Me.UModul_EPROM.Name = "UModul_EPROM"
        Me.UModul_EPROM.Size = New System.Drawing.Size(129, 28)
        Me.UModul_EPROM.TabIndex = 69
        Me.UModul_EPROM.Text = "UModul"
        Me.UModul_EPROM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LPaketzähler
        '
        Me.LPaketzähler.BackColor = System.Drawing.Color.PeachPuff
        Me.LPaketzähler.Location = New System.Drawing.Point(8, 92)
        Me.LPaketzähler.Name = "LPaketzähler"
        Me.LPaketzähler.Size = New System.Drawing.Size(128, 20)
        Me.LPaketzähler.TabIndex = 68
        Me.LPaketzähler.Text = "-"
        Me.LPaketzähler.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TBefehlskontrolle
        '
        Me.TBefehlskontrolle.Location = New System.Drawing.Point(480, 512)
        Me.TBefehlskontrolle.Name = "TBefehlskontrolle"
        Me.TBefehlskontrolle.Size = New System.Drawing.Size(152, 20)
        Me.TBefehlskontrolle.TabIndex = 68
        Me.TBefehlskontrolle.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 20
        Me.ListBox1.Items.AddRange(New Object() {"00", "02", "04", "06", "08", "10", "12", "14", "16", "18", "20", "22", "24", "26", "28"})
        Me.ListBox1.Location = New System.Drawing.Point(520, 172)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(36, 304)
        Me.ListBox1.TabIndex = 69
        Me.ListBox1.TabStop = False
        '
        'ListBox2
        '
        Me.ListBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 20
        Me.ListBox2.Items.AddRange(New Object() {"01", "03", "05", "07", "09", "11", "13", "15", "17", "19", "21", "23", "25", "27", "29", "99"})
        Me.ListBox2.Location = New System.Drawing.Point(556, 172)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(36, 324)
        Me.ListBox2.TabIndex = 70
        Me.ListBox2.TabStop = False
        '
        'LShowComMonitor
        '
        Me.LShowComMonitor.BackColor = System.Drawing.Color.Lavender
        Me.LShowComMonitor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LShowComMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LShowComMonitor.ForeColor = System.Drawing.Color.Black
        Me.LShowComMonitor.Location = New System.Drawing.Point(480, 484)
        Me.LShowComMonitor.Name = "LShowComMonitor"
        Me.LShowComMonitor.Size = New System.Drawing.Size(56, 24)
        Me.LShowComMonitor.TabIndex = 71
        Me.LShowComMonitor.Text = "Monitor"
        Me.LShowComMonitor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Parameterliste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.DarkOrange
        Me.ClientSize = New System.Drawing.Size(641, 681)
        Me.Controls.Add(Me.LShowComMonitor)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.TBefehlskontrolle)
        Me.Controls.Add(Me.EEPROM_Backup)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.LLogging)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ParListe)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Parameterliste"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Parameter list"
        CType(Me.ParListe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EEPROM_Backup.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ParListe As DataGridView
    Friend WithEvents Button1 As Button
    Friend WithEvents LLogging As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents U19SB_EEPROM As Label
    Friend WithEvents EEPROM_Backup As GroupBox
    Friend WithEvents LPaketzähler As Label
    Friend WithEvents TBefehlskontrolle As TextBox
    Friend WithEvents UModul_EPROM As Label
    Friend WithEvents ParNr As DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As DataGridViewTextBoxColumn
    Friend WithEvents Wert As DataGridViewTextBoxColumn
    Friend WithEvents Formatkennzeichen As DataGridViewTextBoxColumn
    Friend WithEvents R As DataGridViewTextBoxColumn
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents LShowComMonitor As Label
End Class
