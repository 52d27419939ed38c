Module M18EmpfangAuswerten_BBB_Incusense
    Public Sub ETNeuerWert_EnterPressed_BBB(wert As Object)

        ' Hier wurde Enter gedrückt. Dieselbe Prozedur wird auch beim Verlassen des Feldes
        ' mit dem Focus aufgerufen, weshalb die Moeglichkeit hinzugefügt wurde 
        ' Zu beachten ist, daß der Ausdruck "wert(s)" korrekten Formats vorliegen muss. 
        ' 1. Format feststellen

        Dim Gesendeter_Wert_dez As Long
        Dim Befehlskennung As String
        ' Example: index 7 gives "B007B".
        Befehlskennung = "B" & IndexDesBearbeitetenWerts.ToString("000") & "B"

        If FormatkennzeichnenDesBearbeitetenWertes = "S" Then

            ' Werte feste Längen, hier als String

            Gesendeter_Wert_dez = CLng(wert)

            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)

        ElseIf FormatkennzeichnenDesBearbeitetenWertes = "L" Then  ' Für long, auch int und Byte


            ' CLng on the entered object rounds half to even, e.g. 12.5 gives 12. Non-numeric text
            ' throws here, because this method has no Try.
            Gesendeter_Wert_dez = CLng(wert)
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)

        ElseIf FormatkennzeichnenDesBearbeitetenWertes = "D" Then

            ' Zeit- oder Datumswert, sekundenangabe mit Millisek. Auflösung  hier umrechnen
            Gesendeter_Wert_dez = CLng(wert * 1000)
            ' Seconds become milliseconds, e.g. 2.5 gives 2500.
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)

        Else

            Gesendeter_Wert_dez = 909090 ' Dummywert
            ' "S" <= Sendebestätigung ist ein 4 stelliger Dezimalwert und ein quasi Ping

            ' "F" <= Wie L
            ' "W" <= Verknüpfung des Unterprogrammes bestimmt Aufbau des Arbeitsringes (Wp = 3 Byte)
            '    "G" <= Wie W
            '    "P" <= Wie W

            ' "M"  <= Chip muss mit Firmware bestückt (gebrannt) werden

            ' "C" Kontroll oder Kalibrierstrings
            ' "u" Wp und "V" Vp <= Aufbau wie beschrieben
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)


        End If

    End Sub
    Public Sub EmpfangsdatenAuswerten2_BBB(index As Long, wert As Double, Wert_string As String, Bezeichnung As String)

        ' Static locals keep the last heater, index 17 and index 217 values between calls. The
        ' status block below can therefore combine values that arrived in separate calls.
        Static Eingangs_Value_17 As Short
        Static Eingangs_Value_15 As Short
        Static Eingangs_Value_217 As Short

        ' Alle über "normale" Valueparameter kommenden  Empfangsdaten 
        ' auswerten. Access and analyze all incoming batches
        ' and show them

        Select Case index


            Case 0  ' "CO2 Wert"
                If M10EmpfangAuswerten_DDD.AnzeigeInPPm = True Then
                    ' Below 100 ppm the value gets no decimals and up to 10000 ppm it gets one.
                    ' Above that it is shown in percent, e.g. 25000 ppm / 10000 = "2.50" %.
                    ' FormatNumber uses the regional digit grouping.
                    If wert < 100 Then
                        ' A trimmed "000" marks no reading and shows "---". Other zero spellings
                        ' such as "0" are formatted as numbers.
                        If Wert_string.Trim = "000" Then
                            F01Haupt.Lppm.Text = "---"
                        Else
                            F01Haupt.Lppm.Text = FormatNumber(wert, 0)
                        End If
                        F01Haupt.LEinheit.Text = "ppm"
                    ElseIf wert <= 10000 Then
                        If Wert_string.Trim = "000" Then
                            F01Haupt.Lppm.Text = "---"
                        Else
                            F01Haupt.Lppm.Text = FormatNumber(wert, 1)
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
                    F01Haupt.LGraph_Y1Achse_einheit.Text = "CO2 ppm"
                Else
                    F01Haupt.LEinheit.Text = "Log"
                    If Wert_string.Trim = "000" Then
                        F01Haupt.Lppm.Text = "---"
                    Else
                        F01Haupt.Lppm.Text = FormatNumber(wert, 2)
                    End If
                    F01Haupt.LGraph_Y1Achse_einheit.Text = "CO2 Log"
                End If

                ' The unscaled value is stored, also when the display shows percent or log.
                AktO2Wert = wert ' for messwert ausgabe in Kennlinie

            Case 1 ' "Temperatur Sensor"

                If Wert_string.Trim = "000" Then
                    F01Haupt.LTemperatur.Text = "---"
                Else
                    ' The Double is concatenated with default formatting, so the number of
                    ' decimals is not fixed.
                    F01Haupt.LTemperatur.Text = wert & "°C"
                End If

                AktTemperatur = wert

            Case 2 ' OFFSET

                F01Haupt.LOffset.Text = FormatNumber(wert, 3)

            Case 3 ' FAKTOR LAMBDA

                F01Haupt.LFaktor.Text = FormatNumber(wert, 3)

            Case 4 ' Grenze MIN

                If M10EmpfangAuswerten_DDD.AnzeigeInPPm Then
                    F01Haupt.LGrenzMin.Text = FormatNumber(wert, 0)
                Else
                    F01Haupt.LGrenzMin.Text = FormatNumber(wert, 3)
                End If

            Case 5 ' Grenze MAX

                If M10EmpfangAuswerten_DDD.AnzeigeInPPm Then
                    F01Haupt.LGrenzmax.Text = FormatNumber(wert, 0)
                Else
                    F01Haupt.LGrenzmax.Text = FormatNumber(wert, 3)
                End If

            Case 6  'Grenzwert Relais

                If M10EmpfangAuswerten_DDD.AnzeigeInPPm Then
                    F01Haupt.LGrenzwertRelais.Text = FormatNumber(wert, 0)
                Else
                    F01Haupt.LGrenzwertRelais.Text = FormatNumber(wert, 3)
                End If


            Case 7 ' Jumper Zustand

                ' A trimmed string shorter than 15 characters leaves the flags as they are.
                ' Positions 14, 13 and 9 are zero-based.
                JumperGelesen = Wert_string.Trim
                If JumperGelesen.Length < 15 Then Exit Select
                ' Flagauswerten
                ' Analogausgang 0-20 mA
                If JumperGelesen.Substring(14, 1) = "1" Then
                    F01Haupt.L0_20mA.Text = "4-20mA"
                Else
                    F01Haupt.L0_20mA.Text = "0-20mA"
                End If

                ' Analog in ppm
                If JumperGelesen.Substring(13, 1) = "1" Then
                    M10EmpfangAuswerten_DDD.AnzeigeInPPm = True
                Else
                    M10EmpfangAuswerten_DDD.AnzeigeInPPm = False
                End If
                ' Anzeigemodus Latchwert oder Echtwert

                If JumperGelesen.Substring(9, 1) = "1" Then
                    Flag_EMK_Anzeigen = True
                Else
                    Flag_EMK_Anzeigen = False
                End If


            Case 8 'Flag ob Direkt oder Pulsbetrieb
                ' Only exactly 0 selects limit-value mode. Any other value, including fractions,
                ' selects EMF mode.
                If wert = 0 Then
                    Flag_EMK_Direkt = False
                    F01Haupt.Label6.Text = "Limit value"  ' Grenzwert setzten
                Else
                    Flag_EMK_Direkt = True
                    F01Haupt.Label6.Text = "Limit mV EMF" ' EMK Messwert
                End If

            Case 9 'Aktuelle EMK

                ' The EMF is shown if either flag is set. Flag_EMK_Anzeigen comes from index 7 and
                ' Flag_EMK_Direkt from index 8, each from their most recent message.
                If Flag_EMK_Direkt = True Or Flag_EMK_Anzeigen = True Then ' Bei EMK-Anzeige oder Pulsbetrieb die EMK anzeigen siehe oben Jumper und index 7
                    F01Haupt.LEMK.Visible = True
                    F01Haupt.LEMK.Text = FormatNumber(wert, 1) & " mV EMF"
                Else
                    F01Haupt.LEMK.Visible = False
                End If

            Case 11 ' Out 2 Anzeigen

                F01Haupt.LOut2.Text = FormatNumber(wert, 1) & " mA" & "     " & Bezeichnung.Trim

            Case 15 ' Heizungsstatus

                ' CShort rounds to the nearest integer and throws OverflowException outside -32768
                ' to 32767.
                Eingangs_Value_15 = CShort(wert)

            Case 17

                Eingangs_Value_17 = CShort(wert)

            Case 217 ' Sensor betriebsbereit 

                Eingangs_Value_217 = CShort(wert)

                F01Haupt.LabelSensorReady.Text = Wert_string.Trim
                ' Bezeichnung must be at least 9 characters long, or Substring throws. The flag is
                ' the character at zero-based position 8.
                If Bezeichnung.Substring(8, 1) = "1" Then
                    F01Haupt.LLedSensorReady.ForeColor = Drawing.Color.Lime
                    F01Haupt.LabelSensorReady.Text = "Sensor ready (on)" & wert
                Else
                    F01Haupt.LLedSensorReady.ForeColor = Drawing.Color.Red
                    F01Haupt.LabelSensorReady.Text = "Sensor ready (off)" & wert
                End If

        End Select


        ' This block runs after every index, not only 15, 17 or 217. It therefore replaces the
        ' LabelSensorReady text and colour set under index 217 in the same call. The Static values
        ' start at 0, so before index 15 arrives the test is already true and the label shows
        ' "Initialize heater".
        If Eingangs_Value_17 = 1 Or Eingangs_Value_15 <> -1 Then
            Select Case Eingangs_Value_15
                Case -1
                    F01Haupt.LLedSensorReady.ForeColor = Drawing.Color.Red
                    F01Haupt.LabelSensorReady.Text = "Heater is off"
                Case 0
                    F01Haupt.LLedSensorReady.ForeColor = Drawing.Color.Red
                    F01Haupt.LabelSensorReady.Text = "Initialize heater"
                Case 1
                    F01Haupt.LLedSensorReady.ForeColor = Drawing.Color.Red
                    F01Haupt.LabelSensorReady.Text = "Preheat active " & Eingangs_Value_217
                Case 3
                    F01Haupt.LLedSensorReady.ForeColor = Drawing.Color.Lime
                    F01Haupt.LabelSensorReady.Text = "Sensor ready"
                Case Else
                    F01Haupt.LLedSensorReady.ForeColor = Drawing.Color.Red
                    F01Haupt.LabelSensorReady.Text = "Unknown status (" & Eingangs_Value_15 & ")"

            End Select



        Else
            F01Haupt.LLedSensorReady.ForeColor = Drawing.Color.Yellow
            F01Haupt.LabelSensorReady.Text = "Waiting for start"
        End If


        ' Anzeige "resetten" um Platz für Anzeige Limit 1 oder 2 zu füllen
        F01Haupt.LabelAlarmLimit.Text = "Alarm CO2 disabled"
        ' These resets run after every call, LOut2's only with index 0, which starts every packet,
        ' so the LOut2 text written under index 11 stays until the next packet.
        F01Haupt.LLedAlarmLimit.ForeColor = Drawing.Color.LightGray
        F01Haupt.LOut1.Text = " -     "
        If index = 0 Then F01Haupt.LOut2.Text = " -     "


    End Sub

    Public Sub ETNeuerWert_EnterPressed_EEE()

        ' Hier wurde Enter gedrückt. Dieselbe Prozedur wird auch beim Verlassen des Feldes
        ' mit dem Focus aufgerufen, weshalb die Moeglichkeit hinzugefügt wurde 
        ' Zu beachten ist, daß der Ausdruck "wert(s)" korrekten Formats vorliegen muss. 
        ' 1. Format feststellen

        Dim Gesendeter_Wert_dez As Long
        Dim Wert As Double
        Dim Befehlskennung As String
        Try
            ' Text that cannot be converted is refused in the "L" and "D" branches.
            Wert = F91Num.TLNeuerWert.Text

        Catch
            If FormatkennzeichnenDesBearbeitetenWertes = "L" Or FormatkennzeichnenDesBearbeitetenWertes = "D" Then
                MsgBox("Invalid value >" & F91Num.TLNeuerWert.Text & "<", , "Error")
                Exit Sub
            End If
            Wert = 0.0
        End Try
        ' Example: index 7 gives "07D07". An index of 100 or more yields three digits on each
        ' side.
        Befehlskennung = IndexDesBearbeitetenWerts.ToString("00") + "D" + IndexDesBearbeitetenWerts.ToString("00")


        If FormatkennzeichnenDesBearbeitetenWertes = "S" Then

            ' Werte feste Längen, hier als String

            Gesendeter_Wert_dez = 123456

            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)

        ElseIf FormatkennzeichnenDesBearbeitetenWertes = "L" Then  ' Für long, auch int und Byte


            Gesendeter_Wert_dez = CLng(Wert)
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)

        ElseIf FormatkennzeichnenDesBearbeitetenWertes = "D" Then

            ' Zeit- oder Datumswert, sekundenangabe mit Millisek. Auflösung  hier umrechnen
            Gesendeter_Wert_dez = CLng(Wert * 1000)
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)

        Else

            Gesendeter_Wert_dez = 12345 ' Dummywert
            ' "S" <= Sendebestätigung ist ein 4 stelliger Dezimalwert und ein quasi Ping

            ' "F" <= Wie L
            ' "W" <= Verknüpfung des Unterprogrammes bestimmt Aufbau des Arbeitsringes (Wp = 3 Byte)
            '    "G" <= Wie W
            '    "P" <= Wie W

            ' "M"  <= Chip muss mit Firmware bestückt (gebrannt) werden

            ' "C" Kontroll oder Kalibrierstrings
            ' "u" Wp und "V" Vp <= Aufbau wie beschrieben
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)


        End If

    End Sub


End Module
