''' <summary>
''' Turns values received from the device into label text on the main form, and turns a value the
''' user confirmed into a five-letter command with an integer argument. The receive routine picks
''' the target label by index. At index 7 it reads a jumper string whose flags set the shared
''' AnzeigeInPPm, which then decides how the gas value and the limits at indices 0, 4, 5 and 6 are
''' formatted on later calls. It also keeps the last gas and temperature values in AktO2Wert and
''' AktTemperatur. The send routine reads the shared IndexDesBearbeitetenWerts to choose the
''' command, and uses AnzeigeInPPm and Flag_EMK_Direkt to decide whether the value is sent as is or
''' multiplied by 1000.
''' </summary>
Module M11EmpfangAuswerten_III
    ' Übergibt den empfangen Wert dem entsprechenden Feld 
    Public Sub EmpfangsdatenAuswerten2_U15_Digital_V10_III(index As Long, wert As Double, Wert_string As String)

        ' Indices 8 and 9, and any index without a Case, change nothing; Wert_string is only read
        ' at index 7.
        Select Case index
            Case 0
                ' In ppm mode the number of decimals falls as the value grows. A value of 5.25
                ' keeps one decimal and 100 shows as "100" ppm. A value of 12345 exceeds 10000, so
                ' it is divided to 1.2345 and shown as "1.23" %. Outside ppm mode the value gets
                ' two decimals under "Log".
                If AnzeigeInPPm = True Then
                    If (wert < 100) Then
                        F01Haupt.Lppm.Text = FormatNumber(wert, 1) ' Damit werden auch 10.5 ppm anstatt 10 angezeigt
                        F01Haupt.LEinheit.Text = "ppm"
                    ElseIf (wert <= 10000) Then
                        F01Haupt.Lppm.Text = FormatNumber(wert, 0)
                        F01Haupt.LEinheit.Text = "ppm"
                    Else
                        F01Haupt.Lppm.Text = FormatNumber(wert / 10000, 2)
                        F01Haupt.LEinheit.Text = "%"
                    End If

                Else
                    F01Haupt.LEinheit.Text = "Log"
                    F01Haupt.Lppm.Text = FormatNumber(wert, 2)
                End If
                AktO2Wert = wert ' Variable füllen zur Berechnung, wenn DA1 im Grenzwertbereich
            Case 1
                F01Haupt.LTemperatur.Text = FormatNumber(wert, 0)
                AktTemperatur = wert

            Case 2
                F01Haupt.LOffset.Text = FormatNumber(wert, 3)

            Case 3
                F01Haupt.LFaktor.Text = FormatNumber(wert, 3)

            Case 4
                ' Limits are whole numbers in ppm mode and get three decimals otherwise, which
                ' matches the send routine multiplying non-ppm limits by 1000.
                If AnzeigeInPPm = True Then
                    F01Haupt.LGrenzMin.Text = FormatNumber(wert, 0)
                Else
                    F01Haupt.LGrenzMin.Text = FormatNumber(wert, 3)
                End If

            Case 5
                If AnzeigeInPPm = True Then
                    F01Haupt.LGrenzmax.Text = FormatNumber(wert, 0)
                Else
                    F01Haupt.LGrenzmax.Text = FormatNumber(wert, 3)
                End If
            Case 6
                If AnzeigeInPPm = True Then
                    F01Haupt.LGrenzwertRelais.Text = FormatNumber(wert, 0)
                Else
                    F01Haupt.LGrenzwertRelais.Text = FormatNumber(wert, 3)
                End If
            ' The trimmed string must have at least eight characters, because zero-based positions
            ' 3 to 7 are read with Substring; a shorter string throws, and this routine has no
            ' handler. Position 7 "0" gives "Sensor Ready", any other character "Temp. Limit".
            Case 7

                ' Dieser JUMPER String hat die Bedeutung: V10V20V30V40V50V60K11K12 
                JumperGelesen = Wert_string.Trim
                ' oder auch J.., die K's werden hier nicht ausgewertet
                If JumperGelesen.Substring(7, 1) = "0" Then
                    F01Haupt.LabelSensorReady.Text = "Sensor Ready"
                Else
                    F01Haupt.LabelSensorReady.Text = "Temp. Limit"
                End If

                ' Position 6 "1" means 4-20mA output; any other character means 0-20mA.
                If JumperGelesen.Substring(6, 1) = "1" Then
                    F01Haupt.L0_20mA.Text = "4-20mA"
                Else
                    F01Haupt.L0_20mA.Text = "0-20mA"
                End If

                ' Position 5 sets the ppm mode used by later calls at indices 0, 4, 5 and 6 and by
                ' the send routine; values already on screen are not reformatted here.
                If JumperGelesen.Substring(5, 1) = "1" Then
                    AnzeigeInPPm = True
                Else
                    AnzeigeInPPm = False
                End If

                ' Position 4 is active-low ("0" turns the sensor-ready LED lime), while position 3
                ' below is active-high for the alarm LED.
                If JumperGelesen.Substring(4, 1) = "0" Then
                    F01Haupt.LLedSensorReady.ForeColor = Color.Lime
                    F01Haupt.LabelSensorReady.Text = "Sensor ready (on)"
                Else
                    F01Haupt.LLedSensorReady.ForeColor = Color.Red
                    F01Haupt.LabelSensorReady.Text = "Sensor ready (off)"

                End If

                If JumperGelesen.Substring(3, 1) = "1" Then
                    F01Haupt.LLedAlarmLimit.ForeColor = Color.Lime
                    F01Haupt.LabelAlarmLimit.Text = "Alarm limit (on)"
                Else
                    F01Haupt.LLedAlarmLimit.ForeColor = Color.Red
                    F01Haupt.LabelAlarmLimit.Text = "Alarm limit (off)"
                End If

            Case 10
                ' The mA output label is visible only while Flag_EMK_Direkt is set; otherwise the
                ' received value is not shown.
                If Flag_EMK_Direkt = True Then
                    F01Haupt.LmA_Out.Visible = True
                    F01Haupt.LmA_Out.Text = FormatNumber(wert, 1) & " mA Output"
                Else
                    F01Haupt.LmA_Out.Visible = False
                End If

            ' Accepted without any effect.
            Case 8, 9

        End Select
    End Sub


    ''' <summary>
    ''' Sends the edited value to the device as an integer. The command word comes from
    ''' IndexDesBearbeitetenWerts, so that index must name the edited field before this is called.
    ''' </summary>
    Public Sub ETNeuerWert_EnterPressed_U15_Digital_V10_III(wert As Double)
   
        ' Assigning the Double to this Long rounds to the nearest integer, so any fraction left
        ' after scaling is lost; for example, a ppm limit of 12.6 is sent as 13.
        Dim wert_ganz As Long

        Try

            ' Indices not listed send nothing. Any exception, including a Long overflow from a
            ' very large value, ends the call without a command and shows its message.
            Select Case (IndexDesBearbeitetenWerts)

                ' The offset keeps two decimals: 1.234 becomes 123.4 and is sent as 123.
                Case 2
                    wert_ganz = wert * 100
                    F01Haupt.SendeBefehl("OFFSE", wert_ganz)
                Case 3
                    ' The factor keeps three decimals: 1.5 is sent as 1500.
                    wert_ganz = wert * 1000
                    F01Haupt.SendeBefehl("FAKTO", wert_ganz)
                Case 4

                    ' Limits are sent unscaled in ppm or direct-EMK mode; otherwise three decimals
                    ' are kept, so 0.125 becomes 125.
                    If AnzeigeInPPm Or Flag_EMK_Direkt Then
                        wert_ganz = wert
                    Else
                        wert_ganz = wert * 1000
                    End If
                    F01Haupt.SendeBefehl("DA0MI", wert_ganz)
                Case 5
                    If AnzeigeInPPm Or Flag_EMK_Direkt Then
                        wert_ganz = wert
                    Else
                        wert_ganz = wert * 1000
                    End If
                    F01Haupt.SendeBefehl("DA0MA", wert_ganz)
                Case 6
                    If AnzeigeInPPm Or Flag_EMK_Direkt Then
                        wert_ganz = wert
                    Else
                        wert_ganz = wert * 1000
                    End If
                    F01Haupt.SendeBefehl("GRENZ", wert_ganz)
                Case 8
                    wert_ganz = wert
                    F01Haupt.SendeBefehl("EMKDI", wert_ganz)

                ' The DA1 limits check only AnzeigeInPPm, so with Flag_EMK_Direkt alone they are
                ' still multiplied by 1000.
                Case 12
                    If AnzeigeInPPm Then
                        wert_ganz = wert
                    Else
                        wert_ganz = wert * 1000
                    End If
                    F01Haupt.SendeBefehl("DA1MI", wert_ganz)
                Case 13
                    If AnzeigeInPPm Then
                        wert_ganz = wert
                    Else
                        wert_ganz = wert * 1000
                    End If
                    F01Haupt.SendeBefehl("DA1MA", wert_ganz)
                Case 14
                    If (AnzeigeInPPm Or Flag_EMK_Direkt) Then
                        wert_ganz = wert
                    Else
                        wert_ganz = wert * 1000
                    End If
                    F01Haupt.SendeBefehl("HYSTE", wert_ganz)

                ' From here on each value is only rounded to a whole number, with no scaling.
                Case 27
                    wert_ganz = wert
                    F01Haupt.SendeBefehl("TSOLL", wert_ganz)

                Case 28
                    wert_ganz = wert
                    F01Haupt.SendeBefehl("THYST", wert_ganz)

                Case 29
                    wert_ganz = wert
                    F01Haupt.SendeBefehl("FestT", wert_ganz)

                Case 39
                    wert_ganz = wert
                    F01Haupt.SendeBefehl("SNumm", wert_ganz)
                Case 43
                    wert_ganz = wert
                    F01Haupt.SendeBefehl("AMit0", wert_ganz)
                Case 44
                    wert_ganz = wert
                    F01Haupt.SendeBefehl("AMit1", wert_ganz)

                Case 51
                    wert_ganz = wert
                    F01Haupt.SendeBefehl("BT_ON", wert_ganz)
                Case 52
                    wert_ganz = wert
                    F01Haupt.SendeBefehl("RESET", wert_ganz)
                Case 53
                    wert_ganz = wert
                    F01Haupt.SendeBefehl("ALAR0", wert_ganz)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, , "Error")
        End Try
    End Sub

End Module
