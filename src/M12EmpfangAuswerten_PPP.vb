''' <summary>
''' Shows a measuring device's replies on the main form and sends values edited by the user back to
''' the device. EmpfangsdatenAuswerten2_PPP handles one received value per call, selected by index.
''' It writes that value into labels on F01Haupt and updates shared module state: AnzeigeInPPm,
''' JumperGelesen, Flag_EMK_Anzeigen, Flag_EMK_Direkt, AktO2Wert and AktTemperatur.
''' ETNeuerWert_EnterPressed_PPP works in the other direction: it scales a typed value, chosen by
''' IndexDesBearbeitetenWerts, to an integer and passes it with a command code to
''' F01Haupt.SendeBefehl. Both methods read the same flags, so the jumper reply (index 7) and the
''' EMF mode reply (index 8) decide the units that later displays and sent values use.
''' </summary>
Module M12EmpfangAuswerten_PPP

    ''' <summary>
    ''' Runs once for each received value: index picks the label, wert is the parsed number,
    ''' Wert_string is the raw reply text used to detect the "000" placeholder, and Bezeichnung is
    ''' read only for index 80. An index not listed in the Select changes nothing.
    ''' </summary>
    Sub EmpfangsdatenAuswerten2_PPP(index As Int64, wert As Double, Wert_string As String, Bezeichnung As String)


        Select Case index

            Case 0 'O2 vol
                ' In ppm mode the unit follows the magnitude. Below 100 the value is shown in ppm
                ' with one decimal, from 100 to 10000 inclusive in whole ppm, and above 10000 it
                ' is divided by 10000 and shown in percent. For example, 50 shows 50.0 ppm, 10000
                ' stays in ppm, and 25000 shows 2.50 %.
                If AnzeigeInPPm = True Then
                    If wert < 100 Then
                        ' A reply text of "000" shows dashes instead of a number in every branch,
                        ' but the unit label is still set.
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
                    ' Outside ppm mode the number is shown with two decimals and the unit label
                    ' reads Log.
                    F01Haupt.LEinheit.Text = "Log"
                    If Wert_string.Trim = "000" Then
                        F01Haupt.Lppm.Text = "---"
                    Else
                        F01Haupt.Lppm.Text = FormatNumber(wert, 2)
                    End If
                End If
                ' Stored whatever was displayed, so AktO2Wert still receives wert when dashes were
                ' shown.
                AktO2Wert = wert


            Case 1 'Temperatur
                If Wert_string.Trim = "000" Then
                    F01Haupt.LTemperatur.Text = "---"
                Else
                    ' The Double goes into Text by implicit conversion, so it appears unformatted,
                    ' with the current culture's decimal separator.
                    F01Haupt.LTemperatur.Text = wert
                End If
                ' Like AktO2Wert, this is updated even when dashes are shown.
                AktTemperatur = wert


            Case 2 'Offset
                F01Haupt.LOffset.Text = wert


            Case 3 'Faktor
                F01Haupt.LFaktor.Text = wert


            Case 4 'minimum Grenzwert
                F01Haupt.LGrenzMin.Text = wert


            Case 5 'maximum Grenzwert
                F01Haupt.LGrenzmax.Text = wert


            Case 6 'Hysteresezeit
                ' The ppm flag sets the decimals here: whole numbers in ppm mode and three
                ' decimals otherwise. This matches the factor 1000 that
                ' ETNeuerWert_EnterPressed_PPP applies to index 6 outside ppm mode.
                If AnzeigeInPPm = True Then
                    F01Haupt.LGrenzwertRelais.Text = FormatNumber(wert, 0)
                Else
                    F01Haupt.LGrenzwertRelais.Text = FormatNumber(wert, 3)
                End If


            Case 7
                ' The reply is kept as a row of flag characters read by position; index 80 later
                ' checks its length as well.
                JumperGelesen = Wert_string.Trim
                ' A reply shorter than 15 characters, such as the 8-character form, leaves the flags
                ' as they are.
                If JumperGelesen.Length < 15 Then Exit Select

                'Bit 14: 4-20mA / 0-20mA
                If JumperGelesen.Substring(14, 1) = "1" Then
                    F01Haupt.L0_20mA.Text = "4-20mA"
                Else
                    F01Haupt.L0_20mA.Text = "0-20mA"
                End If

                'Bit 13: %-Anzeige
                If JumperGelesen.Substring(13, 1) = "1" Then
                    ' The AnzeigeInPPm value set here controls the O2 formatting for index 0, the
                    ' decimals for index 6 and the scaling of limits sent from the edit box, so
                    ' every reply and entry after this one uses the new setting.
                    AnzeigeInPPm = True
                Else
                    AnzeigeInPPm = False
                End If

                'Grnzwert an oder abschaltren
                If JumperGelesen.Substring(8, 1) = "0" Then '0x0300 ist aus
                    F01Haupt.LabelAlarmLimit.Text = "Alarm O2 disabled"
                    F01Haupt.LLedAlarmLimit.ForeColor = Color.LightGray
                Else
                    If JumperGelesen.Substring(11, 1) = "1" Then
                        F01Haupt.LabelAlarmLimit.Text = "Alarm limit (on)"
                        F01Haupt.LLedAlarmLimit.Visible = True
                        F01Haupt.LLedAlarmLimit.ForeColor = Color.Green
                    Else
                        F01Haupt.LabelAlarmLimit.Text = "Alarm limit (off)"
                        F01Haupt.LLedAlarmLimit.Visible = True
                        F01Haupt.LLedAlarmLimit.ForeColor = Color.Red
                    End If
                End If

                ' Character 9 lets index 9 show the EMF voltage even when direct EMF mode is off.
                If JumperGelesen.Substring(9, 1) = "1" Then
                    Flag_EMK_Anzeigen = True
                Else
                    Flag_EMK_Anzeigen = False
                End If

            Case 8
                ' Any nonzero value turns direct EMF mode on. That flag affects indexes 9 and 10
                ' and how limits typed in the edit box are scaled.
                If wert = 0 Then
                    Flag_EMK_Direkt = False
                    F01Haupt.Label6.Text = "Limit Value"
                Else
                    Flag_EMK_Direkt = True
                    F01Haupt.Label6.Text = "Limit mV EMF"
                End If


            Case 9
                'EMK-Spannung in mV anzeigen
                If Flag_EMK_Direkt = True Or Flag_EMK_Anzeigen = True Then
                    F01Haupt.LEMK.Visible = True
                    F01Haupt.LEMK.Text = FormatNumber(wert, 1) & " mV EMF"
                Else
                    F01Haupt.LEMK.Visible = False
                End If


            Case 10
                'mA-Ausgang = mit EMK-Funktion
                If Flag_EMK_Direkt = True Then
                    F01Haupt.LmA_Out.Visible = True
                    F01Haupt.LmA_Out.Text = FormatNumber(wert, 1) & " mA Output"
                Else
                    F01Haupt.LmA_Out.Visible = False
                End If


            Case 80
                ' A jumper reply of exactly 8 characters leaves the sensor-ready display
                ' untouched. With any other length, character 8 of Bezeichnung picks green (on) or
                ' red (off), and the trimmed reply text becomes the label.
                If JumperGelesen.Length = 8 Then
                    'Warten auf Linearisierungstabelle
                Else
                    If Bezeichnung.Substring(8, 1) = "1" Then
                        F01Haupt.LLedSensorReady.ForeColor = Color.Green
                        F01Haupt.LabelSensorReady.Text = Wert_string.Trim & " (on)"
                    Else
                        F01Haupt.LLedSensorReady.ForeColor = Color.Red
                        F01Haupt.LabelSensorReady.Text = Wert_string.Trim & " (off)"
                    End If
                End If


        End Select

    End Sub

    '==========================================================================================================
    Sub ETNeuerWert_EnterPressed_PPP(wert As Double)
        'Die neuen Daten werden aus dem TextFeld verarbeitet.
        'Dieser Wert wird nun zum Meßumformer geschickt


        Dim Parameter As Int64


        ' The module-level IndexDesBearbeitetenWerts picks the command code, which repeats the
        ' index around an x (index 25 sends 25x25). Assigning wert times a factor to the Int64
        ' Parameter rounds to the nearest integer, with halves going to even, so the device
        ' receives fixed-point integers. For example, an offset of 1.234 times 100 sends 123, and
        ' a factor of 1.5 times 1000 sends 1500.
        Select Case IndexDesBearbeitetenWerts

            Case 2  'Offset
                Parameter = wert * 100
                F01Haupt.SendeBefehl("02x02", Parameter)

            Case 3 'Faktor
                Parameter = wert * 1000
                F01Haupt.SendeBefehl("03x03", Parameter)

            Case 4 'minimum Grenzwert
                ' Limits are sent unscaled in ppm mode or in direct EMF mode, and in thousandths
                ' otherwise, so 0.5 becomes 500. The same typed number therefore means different
                ' units depending on the last replies to indexes 7 and 8.
                If AnzeigeInPPm = True Or Flag_EMK_Direkt Then
                    Parameter = wert
                Else
                    Parameter = wert * 1000
                End If
                F01Haupt.SendeBefehl("04x04", Parameter)

            Case 5 'maximum Grenzwert
                If AnzeigeInPPm = True Or Flag_EMK_Direkt Then
                    Parameter = wert
                Else
                    Parameter = wert * 1000
                End If
                F01Haupt.SendeBefehl("05x05", Parameter)

            Case 6 'Hysteresezeit
                If AnzeigeInPPm = True Or Flag_EMK_Direkt Then
                    Parameter = wert
                Else
                    Parameter = wert * 1000
                End If
                F01Haupt.SendeBefehl("06x06", Parameter)

            Case 8 ' grenzwerte in EMK
                Parameter = wert
                F01Haupt.SendeBefehl("08x08", Parameter)

            Case 12 'grenzwerte schalten ein
                ' The switch-on and switch-off limits check only the ppm flag, not direct EMF
                ' mode. In direct EMF mode with the percent display they are still multiplied by
                ' 1000.
                If AnzeigeInPPm = True Then
                    Parameter = wert
                Else
                    Parameter = wert * 1000
                End If
                F01Haupt.SendeBefehl("12x12", Parameter)

            Case 13 'grenzwerte schalten aus
                If AnzeigeInPPm = True Then
                    Parameter = wert
                Else
                    Parameter = wert * 1000
                End If
                F01Haupt.SendeBefehl("13x13", Parameter)

            Case 14 'hysterese
                ' In direct EMF mode the hysteresis is always sent in thousandths; otherwise the
                ' same ppm rule as for the limits applies.
                If Flag_EMK_Direkt = False Then
                    If AnzeigeInPPm = True Or Flag_EMK_Direkt Then
                        Parameter = wert
                    Else
                        Parameter = wert * 1000
                    End If
                Else
                    Parameter = wert * 1000
                End If
                F01Haupt.SendeBefehl("14x14", Parameter)

            Case 17 'Acetyleen Offset
                ' Acetylene values use a factor of one million, so 0.000012 becomes 12.
                Parameter = wert * 1000000
                F01Haupt.SendeBefehl("17x17", Parameter)

            Case 18 'Acetyleen Grenzwert 1
                Parameter = wert * 1000000
                F01Haupt.SendeBefehl("18x18", Parameter)

            Case 19 'Acetyleen Grenzwert 2
                Parameter = wert * 1000000
                F01Haupt.SendeBefehl("19x19", Parameter)


            ' Sent in thousandths, so 1.5 becomes 1500.
            Case 25
                'Drucklev
                Parameter = wert * 1000
                F01Haupt.SendeBefehl("25x25", Parameter)
            ' The date and time fields from here to index 30 are sent unscaled; a fractional entry
            ' is rounded by the Int64 assignment, so 7.5 becomes 8.
            Case 26
                'Monat
                Parameter = wert
                F01Haupt.SendeBefehl("26x26", Parameter)
            Case 27
                'Tag
                Parameter = wert
                F01Haupt.SendeBefehl("27x27", Parameter)
            Case 28
                'jahr
                Parameter = wert
                F01Haupt.SendeBefehl("28x28", Parameter)
            Case 29
                'Stunde
                Parameter = wert
                F01Haupt.SendeBefehl("29x29", Parameter)
            Case 30
                'Minute
                Parameter = wert
                F01Haupt.SendeBefehl("30x30", Parameter)

            ' The values from here down to index 57 are sent as whole numbers without any factor.
            Case 39
                'Darstellung 4stellig bei Proz
                Parameter = wert
                F01Haupt.SendeBefehl("39x39", Parameter)

            Case 43
                'Laenge Saugschlauch
                Parameter = wert
                F01Haupt.SendeBefehl("43x43", Parameter)

            Case 44
                'Rohrakt
                Parameter = wert
                F01Haupt.SendeBefehl("44x44", Parameter)


            Case 51
                'offset analog channel 1
                Parameter = wert
                F01Haupt.SendeBefehl("51x51", Parameter)

            Case 52
                'Delay analog channel 1
                Parameter = wert
                F01Haupt.SendeBefehl("52x52", Parameter)

            Case 53
                'offset analog channel 2
                Parameter = wert
                F01Haupt.SendeBefehl("53x53", Parameter)

            Case 54
                'Delay analog channel 2
                Parameter = wert
                F01Haupt.SendeBefehl("54x54", Parameter)

            Case 57
                'Hysterese in mV direkt
                Parameter = wert
                F01Haupt.SendeBefehl("57x57", Parameter)


            Case 58
                'Sensor Sensitivity
                ' The command receives wert times 1000 rounded, e.g. 2.5 becomes 2500.
                F01Haupt.SendeBefehl("58x58", CLng(wert * 1000))

            ' Uses the same rounding to thousandths as index 58.
            Case 59
                'Sensor Zero
                F01Haupt.SendeBefehl("59x59", CLng(wert * 1000))

            Case 60
                'Hoehe Berg
                Parameter = wert
                F01Haupt.SendeBefehl("60x60", Parameter)


            Case 61
                'Fotozellen Geschlossen Mittelwert
                'EntryAfterReset Time
                Parameter = wert
                F01Haupt.SendeBefehl("61x61", Parameter)

            Case 62
                'Spannung korrekt
                'Air low limit
                Parameter = wert * 1000
                F01Haupt.SendeBefehl("62x62", Parameter)

            ' The low and high air limits are both sent in thousandths.
            Case 63
                'Air high Limit
                Parameter = wert * 1000
                F01Haupt.SendeBefehl("63x63", Parameter)

            Case 64
                'Spannung kurzschluss
                'Driver 3 holding current
                Parameter = wert
                F01Haupt.SendeBefehl("64x64", Parameter)

            Case 65
                'First Start Speed
                Parameter = wert
                F01Haupt.SendeBefehl("65x65", Parameter)

            Case 66
                'Count Steps
                Parameter = wert
                F01Haupt.SendeBefehl("66x66", Parameter)

            Case 67
                'BemasungsL-Over-EIngangsspannung
                Parameter = wert
                F01Haupt.SendeBefehl("67x67", Parameter)

            ' Both current correction values are sent in thousandths, so 1.25 becomes 1250.
            Case 68
                'Korrekturwert 100 % 20mA
                Parameter = wert * 1000
                F01Haupt.SendeBefehl("68x68", Parameter)

            Case 69
                'Korrekturwert 0% 4mA
                Parameter = wert * 1000
                F01Haupt.SendeBefehl("69x69", Parameter)

            ' Like most of the later indexes, this one sends wert unscaled apart from rounding to
            ' an integer.
            Case 77
                'Calibration in CO TYP: GCD200CO

                Parameter = wert
                F01Haupt.SendeBefehl("77x77", Parameter)

            Case 81
                'MinimunFarbenDruck
                Parameter = wert
                F01Haupt.SendeBefehl("81x81", Parameter)

            Case 82
                'MaximumFarbenDruck
                Parameter = wert
                F01Haupt.SendeBefehl("82x82", Parameter)

            Case 84
                'Q10p_Low_Limit_C30p
                Parameter = wert
                F01Haupt.SendeBefehl("84x84", Parameter)


            ' The boiler level limits are sent in thousandths, so 0.75 becomes 750.
            Case 85
                'Low Level Boiler off
                Parameter = wert * 1000
                F01Haupt.SendeBefehl("85x85", Parameter)

            Case 86
                'High Level Boiler On
                Parameter = wert * 1000
                F01Haupt.SendeBefehl("86x86", Parameter)

            Case 89
                'maximum air pressure
                Parameter = wert
                F01Haupt.SendeBefehl("89x89", Parameter)

            Case 91
                'feuermittel_index_ok
                Parameter = wert
                F01Haupt.SendeBefehl("91x91", Parameter)

            Case 92
                'feuermittel_menge_l_1h_Hund
                Parameter = wert
                F01Haupt.SendeBefehl("92x92", Parameter)


            Case 95
                'brennerstufen_Selektion
                Parameter = wert
                F01Haupt.SendeBefehl("95x95", Parameter)

            ' An index that reaches this Case sends no command from this method.
            Case 40, 41, 42, 21, 22, 31, 32, 73, 44   'Spezialbefehl, wird separat gesendet
                'Pump Down Time
                'Pump up time
                'Boiler Timeout
                'Start Temp Change over
                'Start Temp Change over
                'Filter Down time
                'Filter up time
                'description line1
                'description line2
                'Hoehe Berg

            Case 98

                ' Index 98 sends the typed value unscaled and rounded; any index not listed in the
                ' Select sends nothing.
                Parameter = wert
                F01Haupt.SendeBefehl("98x98", Parameter)


        End Select


    End Sub

End Module
