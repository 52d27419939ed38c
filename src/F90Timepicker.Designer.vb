<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F90Timepicker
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F90Timepicker))
        Me.LOK = New System.Windows.Forms.Label()
        Me.LClose = New System.Windows.Forms.Label()
        Me.DateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LOK
        '
        Me.LOK.BackColor = System.Drawing.Color.Lavender
        Me.LOK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LOK.ForeColor = System.Drawing.Color.Black
        Me.LOK.Location = New System.Drawing.Point(232, 12)
        Me.LOK.Name = "LOK"
        Me.LOK.Size = New System.Drawing.Size(129, 43)
        Me.LOK.TabIndex = 60
        Me.LOK.Text = "ok"
        Me.LOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LClose
        '
        Me.LClose.BackColor = System.Drawing.Color.Lavender
        Me.LClose.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LClose.ForeColor = System.Drawing.Color.Black
        Me.LClose.Location = New System.Drawing.Point(232, 108)
        Me.LClose.Name = "LClose"
        Me.LClose.Size = New System.Drawing.Size(129, 43)
        Me.LClose.TabIndex = 59
        Me.LClose.Text = "Close"
        Me.LClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DateTimePicker
        '
        Me.DateTimePicker.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DateTimePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker.Location = New System.Drawing.Point(22, 56)
        Me.DateTimePicker.Name = "DateTimePicker"
        Me.DateTimePicker.Size = New System.Drawing.Size(200, 49)
        Me.DateTimePicker.TabIndex = 61
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Lavender
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(232, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 43)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "turn off"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F90Timepicker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(374, 166)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DateTimePicker)
        Me.Controls.Add(Me.LOK)
        Me.Controls.Add(Me.LClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "F90Timepicker"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Start time"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LOK As Label
    Friend WithEvents LClose As Label
    Friend WithEvents DateTimePicker As DateTimePicker
    Friend WithEvents Label1 As Label
End Class
