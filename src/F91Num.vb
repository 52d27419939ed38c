''' <summary>
''' A numeric input dialog with an on-screen keypad, used to edit one parameter value. Ausfüllen
''' fills the labels and the text box, and stores the format character and parameter number in
''' M99GV. The keypad handlers then edit TLNeuerWert through Call_TastendruckAuswerten, mostly by
''' sending keystrokes to the focused box. Pressing Enter or ETNeuerWert parses the text. Under the
''' "*" format the value goes to the access-level check; otherwise it goes to a device-specific
''' handler chosen by M99GV.Gerätekennzeichen1, and the dialog then closes.
''' </summary>
Public Class F91Num
    ''' <summary>
    ''' p holds the text that Call_TastendruckAuswertenalt builds before writing it back; n holds a
    ''' caret position.
    ''' </summary>
    Dim p As String = ""
    Dim n As Long
    '-----------------------------------------------------------------------------
    '1.
    ' TLNeuerWert ist ein Textfeld, Wert = 123,4
    '-----------------------------------------------------------------------------
    Private Sub B_Cancel_Click(sender As Object, e As EventArgs) Handles B_Cancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Selecting all on load means the first keypad entry replaces the old value instead of
    ''' appending to it.
    ''' </summary>
    Private Sub Num_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Focus()
        TLNeuerWert.Focus()
        TLNeuerWert.SelectAll()
    End Sub
    Public Sub Ausfüllen(ParNr As Integer, Bezeichnung As String, Wert As String, Formatierungszeichen As Char)

        ' For the "D" and "L" formats every dot is stripped before display, so "1.234" is shown as
        ' "1234".
        If Formatierungszeichen = "D" Or Formatierungszeichen = "L" Then
            Wert = Wert.Replace(".", "")
        End If
        LBezeichnung.Text = "(" & ParNr & ") " & Bezeichnung
        LAlterWert.Text = Wert
        TLNeuerWert.Text = Wert
        TLNeuerWert.Focus()
        ' The caret is put at the end so that keypad digits append to the existing value.
        TLNeuerWert.SelectionStart = TLNeuerWert.Text.Length
        ' ETNeuerWert_Click reads this format character later; "*" switches it into password mode.
        M99GV.FormatkennzeichnenDesBearbeitetenWertes = Formatierungszeichen
        M99GV.IndexDesBearbeitetenWerts = ParNr
        n = p.Length


    End Sub
    '-----------------------------------------------------------------------------
    '2.
    '-----------------------------------------------------------------------------

    '=======================================================================================================================
    Public Sub Call_TastendruckAuswerten(Z As String)
        n = TLNeuerWert.SelectionStart
        ' SendKeys delivers keys to the focused control, so the text box must have focus before
        ' any key is sent.
        TLNeuerWert.Focus()
        If Z = "<" Then
            SendKeys.SendWait("{BACKSPACE}")
        ElseIf Z = "<<" Then
            TLNeuerWert.Text = ""
        ElseIf Z = "." Or Z = "," Then
            If TLNeuerWert.Text.IndexOf(",", 0) = -1 Then
                SendKeys.Send(Z)
            End If
        ElseIf Z = "+/-" Then
            ' Every "-" is removed if one is present; otherwise a single "-" is prefixed. Either
            ' way the caret is moved to the end.
            If InStr(TLNeuerWert.Text, "-") Then
                TLNeuerWert.Text = Replace(TLNeuerWert.Text, "-", "")
            Else
                TLNeuerWert.Text = "-" & TLNeuerWert.Text
            End If
            TLNeuerWert.SelectionStart = TLNeuerWert.Text.Length
        Else
            SendKeys.SendWait(Z)
        End If
        ' Leading-zero strip: "05" becomes "5", while "0,5" keeps its zero. Errors from converting
        ' the text to a number, or from Substring on a one-character text, are suppressed here.
        On Error Resume Next
        If TLNeuerWert.Text > 1 Then
            If TLNeuerWert.Text.Substring(0, 1) = "0" Then
                If TLNeuerWert.Text.Substring(1, 1) <> "," Then
                    TLNeuerWert.Text = TLNeuerWert.Text.Substring(1)
                    TLNeuerWert.SelectionStart = TLNeuerWert.Text.Length
                End If
            End If
        End If
        On Error GoTo 0
    End Sub
    '=======================================================================================================================
    '3.
    '=======================================================================================================================
    Public Sub Call_TastendruckAuswertenalt(Z As String) 'unbrauchbar
        n = TLNeuerWert.SelectionStart
        If Z = "<" Then 'Backspace
            If (TLNeuerWert.Text.Length >= 1 AndAlso n >= 1) Then
                ' Backspace removes the character left of the caret. With "123" and the caret at
                ' 3, p becomes "12", n becomes 1 and the caret lands at 2.
                p = TLNeuerWert.Text.Remove(n - 1, 1)
                n = n - 2
            End If
        ElseIf Z = "<<" Then
            p = ""
        ElseIf Z = "." Or Z = "," Then
            If TLNeuerWert.Text.IndexOf(",", 0) = -1 Then ' Neuer Wert ist noch Ganzzahlig
                If TLNeuerWert.Text.Length = 0 Then 'Wert ist noch "Leer"
                    ' A separator typed into an empty box yields "0," so the value never starts
                    ' with a bare comma.
                    p = "0" & ","
                Else
                    p = TLNeuerWert.Text.Insert(TLNeuerWert.SelectionStart, ",")
                End If
            Else
                ' If a comma already exists, the text is unchanged and n is decremented so the
                ' caret does not advance.
                n = n - 1 'Beim Komma nicht weiter nach rechts gehen!
            End If
        ElseIf Z = "+/-" Then
            If TLNeuerWert.Text.Length > 0 Then
                If TLNeuerWert.Text.Substring(0, 1) = "-" Then
                    p = TLNeuerWert.Text.Substring(1)
                Else
                    p = "-" & TLNeuerWert.Text
                End If
            Else
                p = "-"
            End If
        Else
            ' With the caret at 0 the digit is appended at the end rather than inserted in front.
            If TLNeuerWert.SelectionStart = 0 Then
                p = TLNeuerWert.Text & Z
            Else
                p = TLNeuerWert.Text.Insert(TLNeuerWert.SelectionStart, Z)
            End If
        End If
        If p.Length > 1 Then
            If p.Substring(0, 1) = "0" Then
                If p.Substring(1, 1) <> "," Then
                    p = p.Substring(1)
                End If
            End If
        End If
        TLNeuerWert.Text = p
        TLNeuerWert.Focus()
        TLNeuerWert.SelectionStart = n + 1
        TLNeuerWert.SelectionLength = 0
    End Sub
    ''' <summary>
    ''' Digit buttons pass their own caption as the key; Button3 and B_CLR pass the fixed codes
    ''' "&lt;" and "&lt;&lt;".
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Call_TastendruckAuswerten(Button1.Text)
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Call_TastendruckAuswerten(Button2.Text)
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Call_TastendruckAuswerten("<")
    End Sub
    Private Sub B_CLR_Click(sender As Object, e As EventArgs) Handles B_CLR.Click
        Call_TastendruckAuswerten("<<")
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Call_TastendruckAuswerten(Button6.Text)
    End Sub
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Call_TastendruckAuswerten(Button7.Text)
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Call_TastendruckAuswerten(Button8.Text)
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Call_TastendruckAuswerten(Button12.Text)
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Call_TastendruckAuswerten(Button11.Text)
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Call_TastendruckAuswerten(Button10.Text)
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Call_TastendruckAuswerten(Button14.Text)
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Call_TastendruckAuswerten(Button15.Text)
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Call_TastendruckAuswerten(Button16.Text)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Call_TastendruckAuswerten(Button4.Text)
    End Sub
    Public Sub ETNeuerWert_Click(sender As Object, e As EventArgs) Handles ETNeuerWert.Click
        ' Val recognises only a period as the decimal separator and stops at the first invalid
        ' character. So "12,5" becomes "12.5", which gives 12.5, and "-" alone gives 0.
        Dim wertS As String = Me.TLNeuerWert.Text.Replace(",", ".")
        Dim wert As Double
        Try
            wert = Val(wertS)
        Catch ex As Exception
            wert = 0
        End Try

        'Schutz für den Aufruf von EEPROM- Werten:
        'Als Adresse wird nur ein Komma verwendet 
        If M99GV.FormatkennzeichnenDesBearbeitetenWertes = "*" Then
            M99GV.BT_Paketzähler_EEPROM = -2
            Call_Passwort_Überprüfen(CInt(wert))
            If M99GV.ZugriffsLevel = 1 Then
                'Normaler Benutzer:
                F01Haupt.SendeBefehl("SYSTE", 14)
            ElseIf M99GV.ZugriffsLevel = 2 Then
                'Inbetriebnehmer:
                F01Haupt.SendeBefehl("SYSTE", 55)
                F01Haupt.Call_ShowComMonitor(True)
            ElseIf M99GV.ZugriffsLevel = 3 Then
                'Werksleitung:
                F01Haupt.SendeBefehl("SYSTE", 15)
            ElseIf M99GV.ZugriffsLevel = 4 Then
                'Entwickler:
                F01Haupt.SendeBefehl("SYSTE", 16)
            End If
            If Not M99GV.ZugriffsLevel = 0 Then
                M98Screen.Call_Bildschirm_Einstellen(verbunden_und_ein_Level_1)
            End If
            Me.Close() 'Ausstieg,
            Exit Sub
        End If
        ' Each device character selects its own handler. The "i" handler also gets the raw
        ' dot-converted text, and "E" gets no value. An unknown character shows a message, and the
        ' dialog closes in every case.
        If M99GV.Gerätekennzeichen1 = "P" Then
            M12EmpfangAuswerten_PPP.ETNeuerWert_EnterPressed_PPP(wert)
        ElseIf M99GV.Gerätekennzeichen1 = "I" Then
            M11EmpfangAuswerten_III.ETNeuerWert_EnterPressed_U15_Digital_V10_III(wert)
        ElseIf M99GV.Gerätekennzeichen1 = "i" Then
            M16EmpfangAuswerten_iii.ETNeuerWert_EnterPressedU15_digital_24_V1_0_iii(wert, wertS)
        ElseIf M99GV.Gerätekennzeichen1 = "U" Then
            M15EmpfangAuswerten_UUU.ETNeuerWert_EnterPressed_UUU(wert)
        ElseIf M99GV.Gerätekennzeichen1 = "D" Then
            M10EmpfangAuswerten_DDD.ETNeuerWert_EnterPressed_DDD(wert)
        ElseIf M99GV.Gerätekennzeichen1 = "E" Then
            M13EmpfangAuswerten_EEE.ETNeuerWert_EnterPressed_EEE()
        ElseIf M99GV.Gerätekennzeichen1 = "T" Then
            M14EmpfangAuswerten_TTT.ETNeuerWert_EnterPressed_TTT(wert)
        ElseIf M99GV.Gerätekennzeichen1 = "A" Then
            M17EmpfangAuswerten_AAA.ETNeuerWert_EnterPressed_AAA(wert)
        ElseIf M99GV.Gerätekennzeichen1 = "B" Then
            M18EmpfangAuswerten_BBB_Incusense.ETNeuerWert_EnterPressed_BBB(wert)
        Else
            MsgBox("Unbekanntes Gerätekennzeichen1 >" & M99GV.Gerätekennzeichen1 & "<", , "Error")
        End If
        Close()
    End Sub
    ''' <summary>
    ''' The control, the EEPROM flag and the level are reset first, so a code that matches nothing
    ''' leaves level 0. Two codes are fixed; the other two are offset by today's day of month, so
    ''' they change daily. Only level 2 enables EEPROM access, and only level 4 shows
    ''' TBefehlskontrolle.
    ''' </summary>
    Public Sub Call_Passwort_Überprüfen(EPasswort As Integer)
        Parameterliste.TBefehlskontrolle.Visible = False
        M99GV.EEPROM_Freigeben = False
        M99GV.ZugriffsLevel = 0
        If EPasswort = 5678 Then
            M99GV.ZugriffsLevel = 1

        ElseIf EPasswort = 3142 + Date.Today.Day * 2 Then
            M99GV.ZugriffsLevel = 2
            M99GV.EEPROM_Freigeben = True

        ElseIf EPasswort = 8765 Then
            M99GV.ZugriffsLevel = 3

        ElseIf EPasswort = 7878 + Date.Today.Day Then
            M99GV.ZugriffsLevel = 4
            Parameterliste.TBefehlskontrolle.Visible = True

        End If
    End Sub


    Private Sub TLNeuerWert_KeyDown(sender As Object, e As KeyEventArgs) Handles TLNeuerWert.KeyDown
        ' Enter is marked handled and takes the same path as clicking ETNeuerWert, passing the key
        ' event's sender and args along.
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            ETNeuerWert_Click(sender, e)
        End If
    End Sub
End Class
