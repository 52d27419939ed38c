' Turns an edited value into a numeric command for the device, and turns each received value into
' text on the main form, chosen by a reply index. The reply handler shares module-level state
' between its cases. The jumper reply (index 7) sets AnzeigeInPPm and Flag_EMK_Anzeigen, and index
' 8 sets Flag_EMK_Direkt. Later replies for indices 0, 9 and 10 then read those flags. The
' flag-setting replies must therefore arrive before the oxygen and mV readings are shown in the
' intended mode. Both send routines pick the scaling by the same format letter held in M99GV.
Imports System.IO.Ports
Imports System.Runtime.CompilerServices

Module M17EmpfangAuswerten_AAA

    'Empfang auswerten und beschreiben'____________________________________________________________________________________________________________________
    Public Sub ETNeuerWert_EnterPressed_AAA(wert As Object)

        Dim Gesendeter_Wert_dez As Long
        Dim Befehlskennung As String
        ' The command id is the edited index padded to three digits between two "A"s, so index 7
        ' gives "A007A".
        Befehlskennung = "A" + M99GV.IndexDesBearbeitetenWerts.ToString("000") & "A"

        'http://msdn.microsoft.com/de-de/library/s14hww2c(v=vs.80).aspx
        If M99GV.FormatkennzeichnenDesBearbeitetenWertes = "S" Then
            ' For "S" and "L", CLng rounds to the nearest whole number, with halves going to the
            ' even neighbour: 2.5 sends 2 and 3.5 sends 4.
            Gesendeter_Wert_dez = CLng(wert)
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)
        ElseIf M99GV.FormatkennzeichnenDesBearbeitetenWertes = "L" Then
            Gesendeter_Wert_dez = CLng(wert)
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)
        ElseIf M99GV.FormatkennzeichnenDesBearbeitetenWertes = "D" Then
            ' The "D" format sends thousandths, so 1.25 becomes 1250. A third decimal half such as
            ' 1.2345 gives 1234.5, which rounds to 1234.
            Gesendeter_Wert_dez = CLng(wert * 1000)
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)
        Else
            ' Any other format letter sends the fixed value 909090 under the same command id.
            Gesendeter_Wert_dez = 909090
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)
        End If
    End Sub

    'Empfang auswerten und anzeigen'__________________________________________________________________________________________________________________________
    Public Sub EmpfangsdatenAuswerten2_AAA(index As Long, wert As Double, Wert_string As String, Bezeichnung As String)

        ' The index picks which field a reply describes. Indices not listed here are ignored.
        Select Case index

            Case 0
                If AnzeigeInPPm = True Then 'AnzeigeInPPm ist ein BOOLEAN-Wert, der auf TRUE gestellt ist, wenn die Sensoren EUB10 etc. Eingebaut sind.
                    ' Ranges: below 100 shows one decimal and 10000 or less shows whole ppm. Above
                    ' 10000 the value is divided by 10000 and shown as percent, so 25000 shows
                    ' "2.50" with "%". A raw "000" string shows "---" in every range.
                    If wert < 100 Then
                        If Wert_string.Trim = "000" Then
                            F01Haupt.Lppm.Text = "---"
                        Else
                            F01Haupt.Lppm.Text = FormatNumber(wert, 1)
                        End If
                        F01Haupt.LEinheit.Text = "ppm"
                    ElseIf wert <= 10000 Then
                        If Wert_string.Trim = "000" Then
                            F01Haupt.Lppm.Text = "---"
                        Else
                            F01Haupt.Lppm.Text = FormatNumber(wert, 0)
                        End If
                        F01Haupt.LEinheit.Text = "ppm"

                    Else
                        If Wert_string.Trim = "000" Then
                            F01Haupt.Lppm.Text = "---"
                        Else
                            F01Haupt.Lppm.Text = FormatNumber(wert / 10000, 2)
                        End If
                        F01Haupt.LEinheit.Text = "%"
                    End If
                Else
                    ' Without the ppm jumper, the reading is shown with two decimals and the unit
                    ' "Log".
                    F01Haupt.LEinheit.Text = "Log"
                    If Wert_string.Trim = "000" Then
                        F01Haupt.Lppm.Text = "---"
                    Else
                        F01Haupt.Lppm.Text = FormatNumber(wert, 2)
                    End If
                End If
                ' AktO2Wert keeps the numeric value even when the label shows "---".
                AktO2Wert = wert

            Case 1
                If Wert_string.Trim = "000" Then
                    F01Haupt.LTemperatur.Text = "---"
                Else
                    ' The Double is assigned to Text through default conversion, with no fixed
                    ' number of decimals.
                    F01Haupt.LTemperatur.Text = wert
                End If
                AktTemperatur = wert

            ' Indices 2 to 6 are display-only. 2 shows one decimal, 6 shows two, and 3 to 5 use
            ' default conversion.
            Case 2
                F01Haupt.LOffset.Text = FormatNumber(wert, 1)
            Case 3
                F01Haupt.LFaktor.Text = wert
            Case 4
                F01Haupt.LGrenzMin.Text = wert
            Case 5
                F01Haupt.LGrenzmax.Text = wert
            Case 6
                F01Haupt.LGrenzwertRelais.Text = FormatNumber(wert, 2)
            Case 7 'Beim Index=7 (= SendeJumperLesen_A00A) werden die Positionen der Jumper auf der Leitplatte zurückgemeldet (alle Jumper)
                JumperGelesen = Wert_string.Trim 'NEU: M4

                ' The jumper reply is read by character position: 14 picks 4-20mA or 0-20mA, 13
                ' the ppm display, 8 whether the alarm is enabled, 11 its state and 9 the mV
                ' display. A reply shorter than 15 characters leaves the flags as they are.
                If JumperGelesen.Length < 15 Then Exit Select
                If JumperGelesen.Substring(14, 1) = "1" Then F01Haupt.L0_20mA.Text = "4-20mA" Else F01Haupt.L0_20mA.Text = "0-20mA"
                If JumperGelesen.Substring(13, 1) = "1" Then AnzeigeInPPm = True Else AnzeigeInPPm = False
                If JumperGelesen.Substring(8, 1) = "0" Then
                    F01Haupt.LabelAlarmLimit.Text = "Alarm O2 disabled"
                    ' Disabling only greys the LED. Its Visible setting is left as it was, and
                    ' only the enabled branch sets it visible.
                    F01Haupt.LLedAlarmLimit.ForeColor = Color.LightGray
                Else
                    F01Haupt.LLedAlarmLimit.Visible = True
                    If JumperGelesen.Substring(11, 1) = "1" Then
                        F01Haupt.LLedAlarmLimit.ForeColor = Color.Green
                        F01Haupt.LabelAlarmLimit.Text = "Alarm limit (on)"
                    Else
                        F01Haupt.LLedAlarmLimit.ForeColor = Color.Red
                        F01Haupt.LabelAlarmLimit.Text = "Alarm limit (off)"
                    End If
                End If

                If JumperGelesen.Substring(9, 1) = "1" Then 'Entscheidung: einen Wert in mV EMK des Sensors anzeigen, oder einen Wert in mA des ULT10-Outputs anzeigen
                    ' Index 9 reads this flag when it decides whether to show the mV value.
                    Flag_EMK_Anzeigen = True
                Else
                    Flag_EMK_Anzeigen = False
                End If

            Case 8 'NEU M3:
                ' Zero means the limit is a plain value; any other value switches to a limit in mV
                ' EMF. Flag_EMK_Direkt then gates both index 9 and index 10.
                If wert = 0 Then
                    Flag_EMK_Direkt = False
                    F01Haupt.Label6.Text = "Limit Value"
                Else
                    Flag_EMK_Direkt = True
                    F01Haupt.Label6.Text = "Limit mV EMF"
                End If
            Case 9 'NEU M3: mV des Sensors anzeigen
                ' The mV value shows if either flag is set, whereas the mA output under index 10
                ' needs Flag_EMK_Direkt alone.
                If Flag_EMK_Direkt Or Flag_EMK_Anzeigen Then
                    F01Haupt.LEMK.Visible = True
                    F01Haupt.LEMK.Text = FormatNumber(wert, 1) & " mV EMF"
                Else
                    F01Haupt.LEMK.Visible = False
                End If
            Case 10
                If Flag_EMK_Direkt Then
                    F01Haupt.LmA_Out.Visible = True
                    F01Haupt.LmA_Out.Text = FormatNumber(wert, 1) & " mA Output"
                Else
                    F01Haupt.LmA_Out.Visible = False
                End If

            Case 80

                ' Index 80 reads the ninth character of Bezeichnung, so that text needs at least
                ' nine characters. The label shows the trimmed value string with "(on)" or
                ' "(off)".
                If JumperGelesen.Length <> 8 Then
                    If Bezeichnung.Substring(8, 1) = "1" Then
                        F01Haupt.LLedSensorReady.ForeColor = Color.Green
                        F01Haupt.LabelSensorReady.Text = Wert_string.Trim & " (on)"
                    Else
                        F01Haupt.LLedSensorReady.ForeColor = Color.Red
                        F01Haupt.LabelSensorReady.Text = Wert_string.Trim & " (off)"
                    End If
                End If
                'Neu M4

        End Select
    End Sub

    'Empfang auswerten und beschreiben'____________________________________________________________________________________________________________________
    Public Sub ETNeuerWert_EnterPressed_EEE()

        Dim Gesendeter_Wert_dez As Long
        Dim Wert As Double
        Try
            ' Text that can't convert to Double, empty text included, is refused for the "L" and
            ' "D" formats, which send it. The conversion follows the current culture's decimal
            ' separator.
            Wert = F91Num.TLNeuerWert.Text
        Catch
            ' For "S" and other formats, Wert falls back to 0 on failed conversion. Those branches
            ' send fixed numbers and don't read Wert.
            If M99GV.FormatkennzeichnenDesBearbeitetenWertes = "L" Or M99GV.FormatkennzeichnenDesBearbeitetenWertes = "D" Then
                MsgBox("Invalid value >" & F91Num.TLNeuerWert.Text & "<", , "Error")
                Exit Sub
            End If
            Wert = 0
        End Try
        Dim Befehlskennung As String
        ' The id is the two-digit index, then "D", then the index again, so 7 gives "07D07".
        ' Indices above 99 give three digits on each side.
        Befehlskennung = M99GV.IndexDesBearbeitetenWerts.ToString("00") & "D" & M99GV.IndexDesBearbeitetenWerts.ToString("00")
        'https://msdn.microsoft.com/de-de/library/s14hww2c(v=vs.80).aspx
        If M99GV.FormatkennzeichnenDesBearbeitetenWertes = "S" Then
            ' "S" sends the fixed value 123456 rather than the typed text.
            Gesendeter_Wert_dez = 123456
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)
        ElseIf M99GV.FormatkennzeichnenDesBearbeitetenWertes = "L" Then
            ' "L" rounds to a whole number, so 12.6 sends 13.
            Gesendeter_Wert_dez = CLng(Wert)
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)
        ElseIf M99GV.FormatkennzeichnenDesBearbeitetenWertes = "D" Then
            ' "D" sends thousandths: "0.5" sends 500, and 1.2345 becomes 1234.5, which rounds half
            ' to even as 1234.
            Gesendeter_Wert_dez = CLng(Wert * 1000)
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)
        Else
            ' Any other format letter sends the fixed value 12345 under the same id.
            Gesendeter_Wert_dez = 12345
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)

        End If
    End Sub

End Module
