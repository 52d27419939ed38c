<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComAuswahl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ComAuswahl))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LComListe_aktualisieren = New System.Windows.Forms.Label()
        Me.LLogging = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LSelect_and_close = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LComListe_Check = New System.Windows.Forms.Label()
        Me.SerialPortCheck = New System.IO.Ports.SerialPort(Me.components)
        Me.LBAuswComPort = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(332, 20)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Selectable connections"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LComListe_aktualisieren
        '
        Me.LComListe_aktualisieren.BackColor = System.Drawing.Color.Lavender
        Me.LComListe_aktualisieren.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.LComListe_aktualisieren.ForeColor = System.Drawing.Color.Black
        Me.LComListe_aktualisieren.Location = New System.Drawing.Point(364, 192)
        Me.LComListe_aktualisieren.Name = "LComListe_aktualisieren"
        Me.LComListe_aktualisieren.Size = New System.Drawing.Size(129, 43)
        Me.LComListe_aktualisieren.TabIndex = 34
        Me.LComListe_aktualisieren.Text = "Update COM list"
        Me.LComListe_aktualisieren.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LLogging
        '
        Me.LLogging.BackColor = System.Drawing.Color.Lavender
        Me.LLogging.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LLogging.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLogging.ForeColor = System.Drawing.Color.Black
        Me.LLogging.Location = New System.Drawing.Point(364, 84)
        Me.LLogging.Name = "LLogging"
        Me.LLogging.Size = New System.Drawing.Size(129, 43)
        Me.LLogging.TabIndex = 52
        Me.LLogging.Text = "Close"
        Me.LLogging.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSeaGreen
        Me.Label2.Location = New System.Drawing.Point(12, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(332, 24)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = " "
        '
        'LSelect_and_close
        '
        Me.LSelect_and_close.BackColor = System.Drawing.Color.Lavender
        Me.LSelect_and_close.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LSelect_and_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LSelect_and_close.ForeColor = System.Drawing.Color.Black
        Me.LSelect_and_close.Location = New System.Drawing.Point(364, 32)
        Me.LSelect_and_close.Name = "LSelect_and_close"
        Me.LSelect_and_close.Size = New System.Drawing.Size(129, 43)
        Me.LSelect_and_close.TabIndex = 58
        Me.LSelect_and_close.Text = "Select and close"
        Me.LSelect_and_close.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Ivory
        Me.Label3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label3.Location = New System.Drawing.Point(364, 348)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(129, 120)
        Me.Label3.TabIndex = 59
        Me.Label3.Text = "Paring must be done in Windows!"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LComListe_Check
        '
        Me.LComListe_Check.BackColor = System.Drawing.Color.Lavender
        Me.LComListe_Check.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.LComListe_Check.ForeColor = System.Drawing.Color.Black
        Me.LComListe_Check.Location = New System.Drawing.Point(364, 244)
        Me.LComListe_Check.Name = "LComListe_Check"
        Me.LComListe_Check.Size = New System.Drawing.Size(129, 43)
        Me.LComListe_Check.TabIndex = 60
        Me.LComListe_Check.Text = "Check COM Ports"
        Me.LComListe_Check.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBAuswComPort
        '
        Me.LBAuswComPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBAuswComPort.FormattingEnabled = True
        Me.LBAuswComPort.ItemHeight = 18
        Me.LBAuswComPort.Location = New System.Drawing.Point(15, 32)
        Me.LBAuswComPort.Name = "LBAuswComPort"
        Me.LBAuswComPort.Size = New System.Drawing.Size(337, 436)
        Me.LBAuswComPort.TabIndex = 61
        '
        'ComAuswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.CadetBlue
        Me.ClientSize = New System.Drawing.Size(511, 488)
        Me.Controls.Add(Me.LBAuswComPort)
        Me.Controls.Add(Me.LComListe_Check)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LSelect_and_close)
        Me.Controls.Add(Me.LLogging)
        Me.Controls.Add(Me.LComListe_aktualisieren)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ComAuswahl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bluetooth / COM connection selection"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents LComListe_aktualisieren As Label
    Friend WithEvents LLogging As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents LSelect_and_close As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents LComListe_Check As Label
    Friend WithEvents SerialPortCheck As IO.Ports.SerialPort
    Friend WithEvents LBAuswComPort As ListBox
End Class
