<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F91Num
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.B_Cancel = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.ETNeuerWert = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.LAlterWert = New System.Windows.Forms.Label()
        Me.TLNeuerWert = New System.Windows.Forms.TextBox()
        Me.LBezeichnung = New System.Windows.Forms.Label()
        Me.B_CLR = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(34, 473)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(98, 67)
        Me.Button1.TabIndex = 1
        Me.Button1.TabStop = False
        Me.Button1.Text = "0"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(152, 473)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(98, 67)
        Me.Button2.TabIndex = 2
        Me.Button2.TabStop = False
        Me.Button2.Text = ","
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Webdings", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Button3.Location = New System.Drawing.Point(270, 473)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(98, 67)
        Me.Button3.TabIndex = 3
        Me.Button3.TabStop = False
        Me.Button3.Text = "3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(421, 473)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(98, 67)
        Me.Button4.TabIndex = 4
        Me.Button4.TabStop = False
        Me.Button4.Text = "+/-"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(464, 44)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(98, 67)
        Me.Button5.TabIndex = 8
        Me.Button5.Text = "0"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(270, 385)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(98, 67)
        Me.Button6.TabIndex = 7
        Me.Button6.TabStop = False
        Me.Button6.Text = "3"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(152, 385)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(98, 67)
        Me.Button7.TabIndex = 6
        Me.Button7.TabStop = False
        Me.Button7.Text = "2"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(34, 385)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(98, 67)
        Me.Button8.TabIndex = 5
        Me.Button8.TabStop = False
        Me.Button8.Text = "1"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'B_Cancel
        '
        Me.B_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_Cancel.Location = New System.Drawing.Point(421, 296)
        Me.B_Cancel.Name = "B_Cancel"
        Me.B_Cancel.Size = New System.Drawing.Size(98, 67)
        Me.B_Cancel.TabIndex = 12
        Me.B_Cancel.TabStop = False
        Me.B_Cancel.Text = "Cancel"
        Me.B_Cancel.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(270, 296)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(98, 67)
        Me.Button10.TabIndex = 11
        Me.Button10.TabStop = False
        Me.Button10.Text = "6"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(152, 296)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(98, 67)
        Me.Button11.TabIndex = 10
        Me.Button11.TabStop = False
        Me.Button11.Text = "5"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(34, 296)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(98, 67)
        Me.Button12.TabIndex = 9
        Me.Button12.TabStop = False
        Me.Button12.Text = "4"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'ETNeuerWert
        '
        Me.ETNeuerWert.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ETNeuerWert.Location = New System.Drawing.Point(421, 210)
        Me.ETNeuerWert.Name = "ETNeuerWert"
        Me.ETNeuerWert.Size = New System.Drawing.Size(98, 67)
        Me.ETNeuerWert.TabIndex = 16
        Me.ETNeuerWert.TabStop = False
        Me.ETNeuerWert.Text = "OK"
        Me.ETNeuerWert.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(270, 210)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(98, 67)
        Me.Button14.TabIndex = 15
        Me.Button14.TabStop = False
        Me.Button14.Text = "9"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(152, 210)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(98, 67)
        Me.Button15.TabIndex = 14
        Me.Button15.TabStop = False
        Me.Button15.Text = "8"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(34, 210)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(98, 67)
        Me.Button16.TabIndex = 13
        Me.Button16.TabStop = False
        Me.Button16.Text = "7"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'LAlterWert
        '
        Me.LAlterWert.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAlterWert.Location = New System.Drawing.Point(34, 84)
        Me.LAlterWert.Name = "LAlterWert"
        Me.LAlterWert.Size = New System.Drawing.Size(485, 45)
        Me.LAlterWert.TabIndex = 17
        Me.LAlterWert.Text = "Label1"
        Me.LAlterWert.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TLNeuerWert
        '
        Me.TLNeuerWert.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLNeuerWert.Location = New System.Drawing.Point(34, 132)
        Me.TLNeuerWert.Name = "TLNeuerWert"
        Me.TLNeuerWert.Size = New System.Drawing.Size(485, 62)
        Me.TLNeuerWert.TabIndex = 1
        Me.TLNeuerWert.Text = "-,-"
        Me.TLNeuerWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBezeichnung
        '
        Me.LBezeichnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBezeichnung.Location = New System.Drawing.Point(34, 24)
        Me.LBezeichnung.Name = "LBezeichnung"
        Me.LBezeichnung.Size = New System.Drawing.Size(485, 45)
        Me.LBezeichnung.TabIndex = 19
        Me.LBezeichnung.Text = "Label2"
        Me.LBezeichnung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'B_CLR
        '
        Me.B_CLR.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.B_CLR.Location = New System.Drawing.Point(421, 385)
        Me.B_CLR.Name = "B_CLR"
        Me.B_CLR.Size = New System.Drawing.Size(98, 67)
        Me.B_CLR.TabIndex = 20
        Me.B_CLR.TabStop = False
        Me.B_CLR.Text = "CLR"
        Me.B_CLR.UseVisualStyleBackColor = True
        '
        'F91Num
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(572, 562)
        Me.ControlBox = False
        Me.Controls.Add(Me.B_CLR)
        Me.Controls.Add(Me.LBezeichnung)
        Me.Controls.Add(Me.TLNeuerWert)
        Me.Controls.Add(Me.LAlterWert)
        Me.Controls.Add(Me.ETNeuerWert)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.B_Cancel)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Name = "F91Num"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Num"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents B_Cancel As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents ETNeuerWert As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents LAlterWert As System.Windows.Forms.Label
    Friend WithEvents TLNeuerWert As System.Windows.Forms.TextBox
    Friend WithEvents LBezeichnung As System.Windows.Forms.Label
    Friend WithEvents B_CLR As System.Windows.Forms.Button
End Class
