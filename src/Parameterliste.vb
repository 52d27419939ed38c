''' <summary>
''' Shows a grid of device parameters that Call_Initialisieren sizes with empty rows, and lets a
''' user whose M99GV.ZugriffsLevel is above 0 open F91Num for rows whose description starts with
''' "*". A timer reads shared M99GV flags to show the EEPROM backup area and enable the button for
''' the detected device type. Clicks in the two list boxes send command 95 with the clicked item's
''' leading number through F01Haupt. ShowCustomInputBox builds a throwaway modal dialog with an
''' on-screen keypad and returns the text typed into it.
''' </summary>
Public Class Parameterliste
    Private Warten As Long
    Private Index_array As Long
    Public Sub Call_Initialisieren(ByVal AnzahlZeilen As Integer)
        ' Clearing first keeps repeated calls from piling up rows; Rows.Add(count) then adds
        ' AnzahlZeilen + 1 blank rows, so a call with 10 yields 11 rows.
        ParListe.Rows.Clear()
        ParListe.Rows.Add(AnzahlZeilen + 1)
        ParListe.Refresh()
    End Sub

    'Parameterliste - Parameter onclick *******************************************************************************************************************
    Private Sub ParListe_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles ParListe.CellDoubleClick, ParListe.CellContentClick
        ' Clicking a column header reports RowIndex -1, and reading Rows(-1) would throw.
        If e.RowIndex < 0 Then Exit Sub

        Dim TE_Nr As Long = ParListe.Rows(e.RowIndex).Cells(0).Value
        Dim TE_Bez As String = ParListe.Rows(e.RowIndex).Cells(1).Value
        Dim TE_Wert As String = ParListe.Rows(e.RowIndex).Cells(2).Value
        Dim TE_Format As String = ParListe.Rows(e.RowIndex).Cells(3).Value
        ' The description cell doubles as the edit flag: only a leading "*" marks a row as
        ' editable. Because And does not short-circuit, both tests are always evaluated.
        If Mid(TE_Bez, 1, 1) = "*" And M99GV.ZugriffsLevel > 0 Then
                ' The dialog is filled with the row's number, description, value and format before
                ' it is shown modally.
                F91Num.Ausfüllen(CInt(TE_Nr), TE_Bez, TE_Wert, TE_Format)
                F91Num.ShowDialog()
        End If
    End Sub


    ''' <summary>
    ''' Returns the box text when OK or Enter closes the dialog and "" otherwise, so a cancel cannot
    ''' be told apart from an empty entry. Keyboard typing into the box works alongside the keypad.
    ''' </summary>
    Public Function ShowCustomInputBox(prompt As String, Optional title As String = "", Optional defaultResponse As String = "") As String
        Dim form As New Form()
        form.FormBorderStyle = FormBorderStyle.FixedDialog
        form.StartPosition = FormStartPosition.CenterScreen
        form.AutoSize = True ' Automatische Größenanpassung

        Dim promptLabel As New Label()
        promptLabel.Text = prompt
        promptLabel.AutoSize = True
        promptLabel.Location = New Point(10, 10)

        Dim responseTextBox As New TextBox()
        responseTextBox.Text = defaultResponse
        responseTextBox.Location = New Point(10, 30)
        responseTextBox.Width = 200

        ' FlowLayoutPanel für Zifferntasten
        Dim numPadPanel As New FlowLayoutPanel()
        numPadPanel.FlowDirection = FlowDirection.LeftToRight
        numPadPanel.WrapContents = False
        numPadPanel.Location = New Point(10, 60)
        ' The panel takes the size of its one row of keys, so all show and OK and Cancel below stay free.
        numPadPanel.AutoSize = True
        numPadPanel.AutoSizeMode = AutoSizeMode.GrowAndShrink

        Dim numButtons As New List(Of Button)

        For i As Integer = 0 To 9
            Dim numButton As New Button()
            numButton.Text = i.ToString()
            numButton.Width = 30
            numPadPanel.Controls.Add(numButton)
            numButtons.Add(numButton)

            ' numButton is declared inside the loop, so each lambda captures its own button and
            ' appends that button's digit, e.g. "7".
            AddHandler numButton.Click, Sub(sender As Object, e As EventArgs)
                                            responseTextBox.Text &= numButton.Text
                                        End Sub
        Next

        ' Zusätzliche Zeichen hinzufügen
        Dim plusButton As New Button()
        plusButton.Text = "+"
        plusButton.Width = 30
        numPadPanel.Controls.Add(plusButton)
        AddHandler plusButton.Click, Sub(sender As Object, e As EventArgs)
                                         responseTextBox.Text &= "+"
                                     End Sub

        Dim minusButton As New Button()
        minusButton.Text = "-"
        minusButton.Width = 30
        numPadPanel.Controls.Add(minusButton)
        AddHandler minusButton.Click, Sub(sender As Object, e As EventArgs)
                                          responseTextBox.Text &= "-"
                                      End Sub

        Dim dotButton As New Button()
        dotButton.Text = "."
        dotButton.Width = 30
        numPadPanel.Controls.Add(dotButton)
        AddHandler dotButton.Click, Sub(sender As Object, e As EventArgs)
                                        responseTextBox.Text &= "."
                                    End Sub

        Dim okButton As New Button()
        okButton.Text = "OK"
        okButton.DialogResult = DialogResult.OK
        okButton.Location = New Point(10, 90)

        Dim cancelButton As New Button()
        cancelButton.Text = "Cancel"
        cancelButton.DialogResult = DialogResult.Cancel
        cancelButton.Location = New Point(90, 90)

        form.Text = title
        ' Enter and Escape now close the dialog with OK and Cancel through the buttons'
        ' DialogResult values.
        form.AcceptButton = okButton
        form.CancelButton = cancelButton
        form.Controls.AddRange(New Control() {promptLabel, responseTextBox, numPadPanel, okButton, cancelButton})

        If form.ShowDialog() = DialogResult.OK Then
            Return responseTextBox.Text
        Else
            Return ""
        End If
    End Function

    Private Sub ParListe_CellStateChanged(sender As Object, e As DataGridViewCellStateChangedEventArgs) Handles ParListe.CellStateChanged

        ' Überprüfe, ob die Zelle selektiert wurde
        If e.StateChanged = DataGridViewElementStates.Selected Then
            ' A selected cell whose own background is not white is deselected again at once. A
            ' cell with no back colour set reports Color.Empty, which also differs from White, so
            ' only cells explicitly styled white stay selectable.
            Dim cell As DataGridViewCell = e.Cell

            ' Überprüfe die Hintergrundfarbe der selektierten Zelle
            If cell.Style.BackColor <> Color.White Then
                ' Wenn die Zelle nicht weiß ist, setze die Selektion auf false
                cell.Selected = False
            End If
        End If
    End Sub

    Private Sub LLogging_Click(sender As Object, e As EventArgs) Handles LLogging.Click
        F04Logging.ShowDialog()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every tick, so the backup controls follow the shared flags without further calls.
    ''' With a packet count of 0 the label reads "0 (wait until 1)" and backup stays disabled until
    ''' the count reaches 1.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If M99GV.EEPROM_Freigeben Then
            EEPROM_Backup.Visible = True
            If M99GV.BT_Paketzähler_EEPROM >= 1 Then
                LPaketzähler.Text = M99GV.BT_Paketzähler_EEPROM
                EEPROM_Backup.Enabled = True
            Else
                LPaketzähler.Text = M99GV.BT_Paketzähler_EEPROM & " (wait until 1)"
                EEPROM_Backup.Enabled = False
            End If

            ' Exactly one of the two EEPROM buttons is enabled, chosen by whether the device
            ' identifier equals the U15Digital230_A constant.
            If M99GV.Gerätekennzeichen2 = M99GV.Gerät_U15Digital230_A Then
                UModul_EPROM.Enabled = True
                U19SB_EEPROM.Enabled = False
            Else
                U19SB_EEPROM.Enabled = True
                UModul_EPROM.Enabled = False
            End If
        Else
            EEPROM_Backup.Visible = False
        End If
    End Sub

    Private Sub U19SB_EEPROM_Click(sender As Object, e As EventArgs) Handles U19SB_EEPROM.Click
        F80EEPROM_U19SB.ShowDialog()
    End Sub
    Private Sub U15Digital230_EPROM_Click(sender As Object, e As EventArgs) Handles UModul_EPROM.Click
        F81EEPROM_U15Digital230.ShowDialog()
    End Sub

    Private Sub Parameterliste_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox2.SelectedIndexChanged

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    Private Sub ListBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles ListBox1.MouseClick
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        ' Val reads only the leading number of the item text, so "12 abc" gives 12 and text
        ' without a leading number gives 0, which is still sent.
        Dim cVal As Long = Val(ListBox1.SelectedItem.ToString())
        ' Device identifier "B" sends through SendeBefehl_BxxxB; any other value goes through
        ' SendeBefehl_TxxxT, both with 95 and the parsed value.
        Select Case M99GV.Gerätekennzeichen1
            Case "B"
                F01Haupt.SendeBefehl_BxxxB(95, cVal)
            Case Else
                F01Haupt.SendeBefehl_TxxxT(95, cVal)
        End Select
        ' Clearing the selection makes a later click on empty list space find SelectedItem Nothing
        ' and return without resending the last value.
        ListBox1.SelectedIndex = -1
    End Sub

    Private Sub ListBox2_MouseClick(sender As Object, e As MouseEventArgs) Handles ListBox2.MouseClick
        If ListBox2.SelectedItem Is Nothing Then Exit Sub
        Dim cVal As Long = Val(ListBox2.SelectedItem.ToString())
        ' Unlike ListBox1, this list always uses the TxxxT path whatever the device identifier.
        F01Haupt.SendeBefehl_TxxxT(95, cVal)
        ListBox2.SelectedIndex = -1
    End Sub

    Private Sub LShowComMonitor_Click(sender As Object, e As EventArgs) Handles LShowComMonitor.Click
        ' Show is non-modal, unlike the other dialogs here, so the monitor can stay open while
        ' this form is used.
        F06ComMonitor.Show()
    End Sub
End Class
