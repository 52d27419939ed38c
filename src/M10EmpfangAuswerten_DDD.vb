''' <summary>
''' Turns received parameter records into display state. Call_ParameterListeAnzeigen writes each
''' record into a row of the parameter grid, and a DatenIndex of 0 marks the start of a new packet.
''' EmpfangsdatenAuswerten2_DDD updates the labels on F01Haupt according to the record index.
''' ETNeuerWert_EnterPressed_DDD builds and sends a command for a value the user has edited. The
''' records depend on each other through shared flags: the index 7 jumper word sets AnzeigeInPPm and
''' Flag_EMK_Anzeigen, and index 8 sets Flag_EMK_Direkt. These flags change how later records of
''' index 0, 4 to 6, 9 and 10 are shown, and a change of AnzeigeInPPm rebuilds the chart at the next
''' packet start.
''' </summary>
Module M10EmpfangAuswerten_DDD

    '----------------------------------------------------------------------------
    '-                  EMPFANGSDATEN AUSWERTEN        DDD                     -
    '----------------------------------------------------------------------------

    Public AnzeigeInPPm As Boolean = True
    ''' <summary>
    ''' Holds the display mode the chart was last set up for. It starts False while AnzeigeInPPm
    ''' starts True, so the first DatenIndex 0 call always runs InitializeChart.
    ''' </summary>
    Private AnzeigeInPPm_alt As Boolean

    Sub Call_ParameterListeAnzeigen(DatenIndex As Integer, Wert_Double As Double, Wert_String As String, Bezeichnung As String, ZeilenIndex As Integer, Formatkennzeichen As String, Restorkennzeichen As String)

        ' When DatenIndex is 0, AnzParameter still holds the record count of the previous packet.
        ' For a packet with indexes 0 to 11 it reads 12, and that count is shown. If the count
        ' differs from the last one seen, the grid is reinitialized to that size and the chart is
        ' rebuilt. The counter is then reset to 1 to count the current record.
        If DatenIndex = 0 Then
            F99AppStatus.L_AnzParameter.Text = AnzParameter
            If AnzParameter_alt <> AnzParameter Then
                AnzParameter_alt = AnzParameter
                Parameterliste.Call_Initialisieren(AnzParameter)
                InitializeChart()
            End If

            If AnzeigeInPPm <> AnzeigeInPPm_alt Then
                InitializeChart()
                AnzeigeInPPm_alt = AnzeigeInPPm
            End If
            AnzParameter = 1
            AnzParPakete = AnzParPakete + 1
        Else
            AnzParameter = AnzParameter + 1

        End If
        ' Grows the grid when a row is addressed beyond its end. For example, ZeilenIndex 12 on a
        ' grid of 12 rows reinitializes it with 13 rows.
        If ZeilenIndex + 1 > Parameterliste.ParListe.RowCount Then
            Parameterliste.Call_Initialisieren(ZeilenIndex + 1)
        End If

        ' Alternates the colour of the index cell between packets (odd packet counts use
        ' RoyalBlue, even ones Blue), so the rows of a new packet can be told apart from the
        ' previous one.
        If AnzParPakete Mod 2 = 1 Then
            Parameterliste.ParListe.Rows(ZeilenIndex).Cells(0).Style.BackColor = Color.RoyalBlue
        Else
            Parameterliste.ParListe.Rows(ZeilenIndex).Cells(0).Style.BackColor = Color.Blue
        End If

        Parameterliste.ParListe.Rows(ZeilenIndex).Cells(0).Value = DatenIndex
        Parameterliste.ParListe.Rows(ZeilenIndex).Cells(1).Value = Bezeichnung
        ' "D" shows three decimals, so 1.5 becomes "1.500". "L" shows no decimals. Any other code
        ' shows the received string unchanged.
        If Formatkennzeichen = "D" Then
            Parameterliste.ParListe.Rows(ZeilenIndex).Cells(2).Value = Wert_Double.ToString("0.000")
        ElseIf Formatkennzeichen = "L" Then
            Parameterliste.ParListe.Rows(ZeilenIndex).Cells(2).Value = Wert_Double.ToString("0")
        Else
            Parameterliste.ParListe.Rows(ZeilenIndex).Cells(2).Value = Wert_String
        End If
        Parameterliste.ParListe.Rows(ZeilenIndex).Cells(3).Value = Formatkennzeichen
        ' Reads the first character of Bezeichnung, so an empty Bezeichnung raises an exception
        ' here. "And" evaluates both sides. Names that start with "*" get a white value cell when
        ' ZugriffsLevel is above 0; otherwise the value cell copies the colours of the name cell.
        If Bezeichnung(0) = "*" And ZugriffsLevel > 0 Then
            Parameterliste.ParListe.Rows(ZeilenIndex).Cells(2).Style.BackColor = Color.White
            Parameterliste.ParListe.Rows(ZeilenIndex).Cells(2).Style.ForeColor = Color.Black
        Else
            Parameterliste.ParListe.Rows(ZeilenIndex).Cells(2).Style.BackColor = Parameterliste.ParListe.Rows(ZeilenIndex).Cells(1).Style.BackColor
            Parameterliste.ParListe.Rows(ZeilenIndex).Cells(2).Style.ForeColor = Parameterliste.ParListe.Rows(ZeilenIndex).Cells(1).Style.ForeColor
        End If
        Parameterliste.ParListe.Rows(ZeilenIndex).Cells(4).Value = Restorkennzeichen


    End Sub



    ''' <summary>
    ''' Dispatches one received value by its index to the matching labels on F01Haupt. Indexes with
    ''' no Case are ignored.
    ''' </summary>
    Sub EmpfangsdatenAuswerten2_DDD(index As Long, wert As Double, Wert_string As String, Bezeichnung As String)


        Select Case index
            ' In ppm mode, values below 100 show no decimals and values up to 10000 show one
            ' decimal. Larger values are divided by 10000 and shown as percent, so 25000 becomes
            ' "2.50" %. A Wert_string of "000" shows "---". AktO2Wert always keeps the raw value.
            Case 0
                'AktO2 muss ppm bedeuten+++++++++++++++++++++
                If AnzeigeInPPm Then
                    If wert < 100 Then
                        If Wert_string.Trim() = "000" Then
                            F01Haupt.Lppm.Text = "---"
                        Else
                            F01Haupt.Lppm.Text = FormatNumber(wert, 0)
                        End If
                        F01Haupt.LEinheit.Text = "ppm"
                    ElseIf wert <= 10000 Then
                        If Wert_string.Trim() = "000" Then
                            F01Haupt.Lppm.Text = "---"
                        Else
                            F01Haupt.Lppm.Text = FormatNumber(wert, 1)
                        End If
                        F01Haupt.LEinheit.Text = "ppm"
                    Else
                        If Wert_string.Trim() = "000" Then
                            F01Haupt.Lppm.Text = "---"
                        Else
                            F01Haupt.Lppm.Text = FormatNumber(wert / 10000, 2)
                        End If
                        F01Haupt.LEinheit.Text = "%"
                    End If
                    F01Haupt.LGraph_Y1Achse_einheit.Text = "O2 ppm"

                Else
                    F01Haupt.LEinheit.Text = "Log"
                    If Wert_string.Trim() = "000" Then
                        F01Haupt.Lppm.Text = "---"
                    Else
                        F01Haupt.Lppm.Text = FormatNumber(wert, 2)
                    End If
                    F01Haupt.LGraph_Y1Achse_einheit.Text = "O2 Log"

                End If
                AktO2Wert = wert

            Case 1
                If Wert_string.Trim() = "000" Then
                    F01Haupt.LTemperatur.Text = "---"
                Else
                    ' Concatenates the Double with its default text form, so the number of
                    ' decimals follows the received value.
                    F01Haupt.LTemperatur.Text = wert & "°C"
                End If

                AktTemperatur = wert
            Case 2
                F01Haupt.LOffset.Text = FormatNumber(wert, 3)
            Case 3
                F01Haupt.LFaktor.Text = FormatNumber(wert, 3)
            ' Limits 4 to 6 follow the current AnzeigeInPPm: whole numbers in ppm mode, three
            ' decimals in log mode.
            Case 4 ' Grenzwert min
                If AnzeigeInPPm Then
                    F01Haupt.LGrenzMin.Text = FormatNumber(wert, 0)
                Else
                    F01Haupt.LGrenzMin.Text = FormatNumber(wert, 3)
                End If

            Case 5 ' Grenzwert Max
                If AnzeigeInPPm Then
                    F01Haupt.LGrenzmax.Text = FormatNumber(wert, 0)
                Else
                    F01Haupt.LGrenzmax.Text = FormatNumber(wert, 3)
                End If

            Case 6 ' Grenzwert Relais
                If AnzeigeInPPm Then
                    F01Haupt.LGrenzwertRelais.Text = FormatNumber(wert, 0)
                Else
                    F01Haupt.LGrenzwertRelais.Text = FormatNumber(wert, 3)

                End If

            Case 7

                ' A jumper word shorter than 15 characters after trimming leaves the flags as they
                ' are. Character 14 selects 4-20 or 0-20 mA, 13 ppm or log display, 8 whether
                ' the alarm is enabled, 11 the alarm state and 9 the EMF display.
                JumperGelesen = Wert_string.Trim
                If JumperGelesen.Length < 15 Then Exit Select



                ' Positions are zero-based, so Substring(14, 1) is the fifteenth character, which
                ' the length check above guarantees exists.
                If JumperGelesen.Substring(14, 1) = "1" Then
                    F01Haupt.L0_20mA.Text = "4-20mA"
                Else
                    F01Haupt.L0_20mA.Text = "0-20mA"
                End If

                ' The new mode applies to index 0 and index 4 to 6 records processed after this
                ' one. The chart follows at the next Call_ParameterListeAnzeigen call with
                ' DatenIndex 0.
                If JumperGelesen.Substring(13, 1) = "1" Then
                    AnzeigeInPPm = True
                Else
                    AnzeigeInPPm = False
                End If

                ' A "0" at position 8 overrides position 11, so the alarm state is only shown when
                ' the alarm is enabled.
                If JumperGelesen.Substring(8, 1) = "0" Then
                    F01Haupt.LabelAlarmLimit.Text = "Alarm O2 disabled"
                    F01Haupt.LLedAlarmLimit.ForeColor = Color.LightGray
                Else
                    If JumperGelesen.Substring(11, 1) = "1" Then
                        F01Haupt.LLedAlarmLimit.ForeColor = Color.Lime
                        F01Haupt.LabelAlarmLimit.Text = "Alarm limit (on)"

                    Else
                        F01Haupt.LLedAlarmLimit.ForeColor = Color.Red
                        F01Haupt.LabelAlarmLimit.Text = "Alarm limit (off)"

                    End If
                End If
                If JumperGelesen.Substring(9, 1) = "1" Then
                    Flag_EMK_Anzeigen = True
                Else
                    Flag_EMK_Anzeigen = False
                End If

            Case 8
                ' Any nonzero value selects direct mode. The flag is read by the index 9 and 10
                ' records that follow.
                If wert = 0 Then
                    Flag_EMK_Direkt = False
                    F01Haupt.Label6.Text = "Limit value"
                Else
                    Flag_EMK_Direkt = True
                    F01Haupt.Label6.Text = "Limit mV EMF"
                End If

            ' The flags come from the most recent index 7 and index 8 records, so the label's
            ' visibility lags until both have arrived.
            Case 9
                If Flag_EMK_Direkt Or Flag_EMK_Anzeigen Then ' wir sind im Direktmodus (Schieber auf 401) oder Anzeigen on (Jumper 1-16 gesetzt (EMK wert direkt anzeigen))
                    F01Haupt.LEMK.Visible = True
                    F01Haupt.LEMK.Text = FormatNumber(wert, 1) & " " & "mV EMF"
                Else
                    F01Haupt.LEMK.Visible = False
                End If
            Case 10
                F01Haupt.LOut1.Text = FormatNumber(wert, 1) & " " & "mA     " & Bezeichnung.Trim
                If Flag_EMK_Direkt Then ' wir sind im Direktmodus (Schieber auf 401) 
                    F01Haupt.LmA_Out.Visible = True
                    F01Haupt.LmA_Out.Text = FormatNumber(wert, 1) & " " & "mA Output"

                Else
                    F01Haupt.LmA_Out.Visible = False
                End If
            Case 11
                F01Haupt.LOut2.Text = FormatNumber(wert, 1) & " " & "mA     " & Bezeichnung.Trim

            Case 80 ' SensorReady
                ' The text set from Wert_string is replaced right away by the ready state read
                ' from character 8 of Bezeichnung. Bezeichnung needs at least 9 characters, or
                ' Substring throws.
                F01Haupt.LabelSensorReady.Text = Wert_string.Trim

                'Ermitteln ob der Sensor schon ready ist.
                If Bezeichnung.Substring(8, 1) = "1" Then
                    F01Haupt.LLedSensorReady.ForeColor = Color.Lime
                    F01Haupt.LabelSensorReady.Text = "Sensor ready (on)"
                Else
                    F01Haupt.LLedSensorReady.ForeColor = Color.Red
                    F01Haupt.LabelSensorReady.Text = "Sensor ready (off)"
                End If
        End Select

    End Sub


    ''' <summary>
    ''' Sends the edited value using the index and format code stored when editing began.
    ''' </summary>
    Sub ETNeuerWert_EnterPressed_DDD(wert As Double)

        Dim Gesendeter_Wert_dez As Long
        Dim Befehlskennung As String
        ' The index is written twice around "D" with two digits each, so index 5 gives "05D05".
        Befehlskennung = IndexDesBearbeitetenWerts.ToString("00") & "D" & IndexDesBearbeitetenWerts.ToString("00")
        ' Assigning the Double to a Long rounds it to the nearest whole number, with halves going
        ' to the even neighbour. For "D", 1.2345 is scaled to 1234.5 and sent as 1234. "S" and
        ' unknown codes send the fixed numbers 123456 and 12345.
        If FormatkennzeichnenDesBearbeitetenWertes = "S" Then
            Gesendeter_Wert_dez = 123456
        ElseIf FormatkennzeichnenDesBearbeitetenWertes = "L" Then
            Gesendeter_Wert_dez = wert
        ElseIf FormatkennzeichnenDesBearbeitetenWertes = "D" Then
            Gesendeter_Wert_dez = 1000 * wert
        Else
            Gesendeter_Wert_dez = 12345
        End If
        F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)

    End Sub


End Module
