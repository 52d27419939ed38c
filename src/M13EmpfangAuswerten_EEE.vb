''' <summary>
''' Turns the text typed into F91Num into a command for the value being edited, and shows the
''' device's decoded replies on F01Haupt. Sending reads the edited index and format code from M99GV,
''' converts the text by that code and passes a key and a Long to F01Haupt.SendeBefehl. Replies
''' arrive one index at a time. Indexes 7 and 8 set AnzeigeInPPm, JumperGelesen and the EMK flags,
''' and later replies for indexes 0, 9, 10 and 80 read them, so what those indexes show depends on
''' which replies came first.
''' </summary>
Module M13EmpfangAuswerten_EEE

    'Empfang auswerten und beschreiben'____________________________________________________________________________________________________________________
    Public Sub ETNeuerWert_EnterPressed_EEE()

        Dim Gesendeter_Wert_dez As Long
        Dim Wert As Double
        Try
            ' The string-to-Double assignment follows the current culture. Text that is not a
            ' number, empty text included, throws here and lands in the Catch.
            Wert = F91Num.TLNeuerWert.Text
        Catch
            ' Only "L" and "D" send the number, so only they refuse bad text. The other codes go
            ' on with Wert at 0, which they never send.
            If M99GV.FormatkennzeichnenDesBearbeitetenWertes = "L" Or M99GV.FormatkennzeichnenDesBearbeitetenWertes = "D" Then
                MsgBox("Invalid value >" & F91Num.TLNeuerWert.Text & "<", , "Error")
                Exit Sub
            End If
            Wert = 0
        End Try
        Dim Befehlskennung As String
        ' The key is built as in the M17 copy, so index 7 gives "07D07".
        Befehlskennung = M99GV.IndexDesBearbeitetenWerts.ToString("00") & "D" & M99GV.IndexDesBearbeitetenWerts.ToString("00")
        'https://msdn.microsoft.com/de-de/library/s14hww2c(v=vs.80).aspx
        If M99GV.FormatkennzeichnenDesBearbeitetenWertes = "S" Then
            Gesendeter_Wert_dez = 123456
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)
        ElseIf M99GV.FormatkennzeichnenDesBearbeitetenWertes = "L" Then
            ' CLng rounds to nearest with ties to even, so 2.5 sends 2 and 3.5 sends 4. A value
            ' beyond the Long range throws, with no Try around it.
            Gesendeter_Wert_dez = CLng(Wert)
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)
        ElseIf M99GV.FormatkennzeichnenDesBearbeitetenWertes = "D" Then
            ' Sent in thousandths: 1.25 becomes 1250, and anything finer than a thousandth is
            ' rounded away by CLng.
            Gesendeter_Wert_dez = CLng(Wert * 1000)
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)
        Else
            ' Like "S" with its 123456, any other code sends a fixed value, here 12345, not the
            ' input.
            Gesendeter_Wert_dez = 12345
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)

        End If
    End Sub
    'Empfang auswerten und anzeigen'__________________________________________________________________________________________________________________________



    Public Sub EmpfangsdatenAuswerten2_EEE(index As Long, wert As Double, Wert_string As String, Bezeichnung As String)

        ' This mapping matches EmpfangsdatenAuswerten2_AAA, so a change to one leaves the other as
        ' it is.
        Select Case index

            ' O2 reading. In ppm mode the size of wert picks the format: 56.78 shows 56.8 ppm,
            ' 2500 shows a whole number of ppm, and 20900, being above 10000, shows 2.09 %.
            Case 0
                If AnzeigeInPPm = True Then 'AnzeigeInPPm ist ein BOOLEAN-Wert, der auf TRUE gestellt ist, wenn die Sensoren EUB10 etc. Eingebaut sind.
                    If wert < 100 Then
                        ' A raw "000" shows "---", yet the unit is still set and AktO2Wert below
                        ' still takes wert.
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
                    F01Haupt.LEinheit.Text = "Log"
                    If Wert_string.Trim = "000" Then
                        F01Haupt.Lppm.Text = "---"
                    Else
                        F01Haupt.Lppm.Text = FormatNumber(wert, 2)
                    End If
                End If
                AktO2Wert = wert

            Case 1
                If Wert_string.Trim = "000" Then
                    F01Haupt.LTemperatur.Text = "---"
                Else
                    ' Shown by implicit conversion, with no fixed number of decimals, unlike the
                    ' formatted O2 value.
                    F01Haupt.LTemperatur.Text = wert
                End If
                AktTemperatur = wert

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

                ' Same positions as in the A variant; a shorter reply leaves the flags as they are.
                If JumperGelesen.Length < 15 Then Exit Select
                ' Example: "000000001010011" gives 4-20mA (14), ppm (13), alarm enabled (8), red
                ' "off" (11) and no mV flag (9). Any character but "1" counts as off.
                If JumperGelesen.Substring(14, 1) = "1" Then F01Haupt.L0_20mA.Text = "4-20mA" Else F01Haupt.L0_20mA.Text = "0-20mA"
                ' Index 0 reads this flag on its next reply. The O2 label now shown is not
                ' redrawn.
                If JumperGelesen.Substring(13, 1) = "1" Then AnzeigeInPPm = True Else AnzeigeInPPm = False
                If JumperGelesen.Substring(8, 1) = "0" Then
                    F01Haupt.LabelAlarmLimit.Text = "Alarm O2 disabled"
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
                    Flag_EMK_Anzeigen = True
                Else
                    Flag_EMK_Anzeigen = False
                End If

            Case 8 'NEU M3:
                ' Only exactly 0 means limit-value mode. Any other value turns on mV mode, which
                ' both index 9 and index 10 read.
                If wert = 0 Then
                    Flag_EMK_Direkt = False
                    F01Haupt.Label6.Text = "Limit Value"
                Else
                    Flag_EMK_Direkt = True
                    F01Haupt.Label6.Text = "Limit mV EMF"
                End If
            Case 9 'NEU M3: mV des Sensors anzeigen
                ' Either flag is enough, so jumper position 9 at 1 shows mV even in limit-value
                ' mode, where index 10 hides the output current.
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
                ' Skipped when the stored jumper string is exactly 8 characters. Otherwise
                ' Bezeichnung needs at least 9 characters, as Substring(8, 1) throws on a shorter
                ' one.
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

End Module
