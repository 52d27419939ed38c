<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F06ComMonitor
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
        Me.ComListRead = New System.Windows.Forms.ListView()
        Me.RColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.RColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ComListWrite = New System.Windows.Forms.ListView()
        Me.WColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.WColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LReadPause = New System.Windows.Forms.Label()
        Me.LWritePause = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BReadCopy = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BWriteCopy = New System.Windows.Forms.Button()
        Me.LReadClear = New System.Windows.Forms.Label()
        Me.LWriteClear = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComListRead
        '
        Me.ComListRead.BackColor = System.Drawing.Color.Black
        Me.ComListRead.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.RColumnHeader1, Me.RColumnHeader2})
        Me.ComListRead.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComListRead.ForeColor = System.Drawing.Color.White
        Me.ComListRead.HideSelection = False
        Me.ComListRead.Location = New System.Drawing.Point(19, 33)
        Me.ComListRead.Name = "ComListRead"
        Me.ComListRead.Size = New System.Drawing.Size(463, 393)
        Me.ComListRead.TabIndex = 0
        Me.ComListRead.UseCompatibleStateImageBehavior = False
        Me.ComListRead.View = System.Windows.Forms.View.Details
        '
        'RColumnHeader1
        '
        Me.RColumnHeader1.Text = "data"
        Me.RColumnHeader1.Width = 400
        '
        'RColumnHeader2
        '
        Me.RColumnHeader2.Text = "time"
        Me.RColumnHeader2.Width = 150
        '
        'ComListWrite
        '
        Me.ComListWrite.BackColor = System.Drawing.Color.Black
        Me.ComListWrite.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.WColumnHeader1, Me.WColumnHeader2})
        Me.ComListWrite.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComListWrite.ForeColor = System.Drawing.Color.White
        Me.ComListWrite.HideSelection = False
        Me.ComListWrite.Location = New System.Drawing.Point(515, 33)
        Me.ComListWrite.Name = "ComListWrite"
        Me.ComListWrite.Size = New System.Drawing.Size(458, 393)
        Me.ComListWrite.TabIndex = 1
        Me.ComListWrite.UseCompatibleStateImageBehavior = False
        Me.ComListWrite.View = System.Windows.Forms.View.Details
        '
        'WColumnHeader1
        '
        Me.WColumnHeader1.Text = "data"
        Me.WColumnHeader1.Width = 350
        '
        'WColumnHeader2
        '
        Me.WColumnHeader2.Text = "time"
        Me.WColumnHeader2.Width = 150
        '
        'LReadPause
        '
        Me.LReadPause.BackColor = System.Drawing.Color.Lavender
        Me.LReadPause.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LReadPause.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LReadPause.Location = New System.Drawing.Point(19, 438)
        Me.LReadPause.Name = "LReadPause"
        Me.LReadPause.Size = New System.Drawing.Size(125, 35)
        Me.LReadPause.TabIndex = 2
        Me.LReadPause.Text = "Pause"
        Me.LReadPause.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LWritePause
        '
        Me.LWritePause.BackColor = System.Drawing.Color.Lavender
        Me.LWritePause.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LWritePause.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LWritePause.Location = New System.Drawing.Point(11, 426)
        Me.LWritePause.Name = "LWritePause"
        Me.LWritePause.Size = New System.Drawing.Size(125, 35)
        Me.LWritePause.TabIndex = 3
        Me.LWritePause.Text = "Pause"
        Me.LWritePause.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LReadClear)
        Me.GroupBox1.Controls.Add(Me.BReadCopy)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(482, 468)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Serial Read..."
        '
        'BReadCopy
        '
        Me.BReadCopy.BackColor = System.Drawing.Color.Lavender
        Me.BReadCopy.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BReadCopy.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BReadCopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BReadCopy.Location = New System.Drawing.Point(337, 427)
        Me.BReadCopy.Name = "BReadCopy"
        Me.BReadCopy.Size = New System.Drawing.Size(135, 35)
        Me.BReadCopy.TabIndex = 7
        Me.BReadCopy.Text = "Copy To Clipboard"
        Me.BReadCopy.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LWriteClear)
        Me.GroupBox2.Controls.Add(Me.BWriteCopy)
        Me.GroupBox2.Controls.Add(Me.LWritePause)
        Me.GroupBox2.Location = New System.Drawing.Point(504, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(482, 468)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Serial Write..."
        '
        'BWriteCopy
        '
        Me.BWriteCopy.BackColor = System.Drawing.Color.Lavender
        Me.BWriteCopy.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BWriteCopy.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BWriteCopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BWriteCopy.Location = New System.Drawing.Point(334, 426)
        Me.BWriteCopy.Name = "BWriteCopy"
        Me.BWriteCopy.Size = New System.Drawing.Size(135, 35)
        Me.BWriteCopy.TabIndex = 8
        Me.BWriteCopy.Text = "Copy To Clipboard"
        Me.BWriteCopy.UseVisualStyleBackColor = False
        '
        'LReadClear
        '
        Me.LReadClear.BackColor = System.Drawing.Color.Lavender
        Me.LReadClear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LReadClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LReadClear.Location = New System.Drawing.Point(140, 426)
        Me.LReadClear.Name = "LReadClear"
        Me.LReadClear.Size = New System.Drawing.Size(125, 35)
        Me.LReadClear.TabIndex = 6
        Me.LReadClear.Text = "Clear"
        Me.LReadClear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LWriteClear
        '
        Me.LWriteClear.BackColor = System.Drawing.Color.Lavender
        Me.LWriteClear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LWriteClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LWriteClear.Location = New System.Drawing.Point(142, 426)
        Me.LWriteClear.Name = "LWriteClear"
        Me.LWriteClear.Size = New System.Drawing.Size(125, 35)
        Me.LWriteClear.TabIndex = 9
        Me.LWriteClear.Text = "Clear"
        Me.LWriteClear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F06ComMonitor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(999, 500)
        Me.Controls.Add(Me.LReadPause)
        Me.Controls.Add(Me.ComListWrite)
        Me.Controls.Add(Me.ComListRead)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1015, 539)
        Me.Name = "F06ComMonitor"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "COM Monitor"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ComListRead As System.Windows.Forms.ListView
    Friend WithEvents RColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ComListWrite As System.Windows.Forms.ListView
    Friend WithEvents WColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents RColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents WColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LReadPause As System.Windows.Forms.Label
    Friend WithEvents LWritePause As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BReadCopy As System.Windows.Forms.Button
    Friend WithEvents BWriteCopy As System.Windows.Forms.Button
    Friend WithEvents LReadClear As System.Windows.Forms.Label
    Friend WithEvents LWriteClear As System.Windows.Forms.Label
End Class
