''' <summary>
''' Shows values received from the USB port on the main form and turns an edited value back into a
''' device command. EmpfangsdatenAuswerten2_UUU uses the received index to choose which label to
''' update. For indexes 0 and 1 it also stores the reading in the shared AktO2Wert and AktTemperatur
''' fields. ETNeuerWert_EnterPressed_UUU reads the edited index and its format letter from M99GV,
''' converts the value to a Long and hands it to F01Haupt.SendeBefehl.
''' </summary>
Module M15EmpfangAuswerten_UUU
    Sub EmpfangsdatenAuswerten2_UUU(index As Long, wert As Double, Wert_string As String, Bezeichnung As String)
        '================================================================================================================
        'Datenempfang aus dem USB Port auswerten
        Select Case index
            ' Index 0 shows the value with one decimal and a %V unit, clears or hides the other
            ' readout labels and keeps the value in AktO2Wert.
            Case 0
                F01Haupt.Lppm.Text = FormatNumber(wert, 1)
                F01Haupt.LEinheit.Text = " %V"
                F01Haupt.Label1.Text = ""
                F01Haupt.Label2_O2.Text = ""
                F01Haupt.Label4.Visible = False
                F01Haupt.LOffset.Visible = False
                F01Haupt.Label5.Visible = False
                F01Haupt.LFaktor.Visible = False
                F01Haupt.Label6.Text = "Leistung mW"
                F01Haupt.LabelAlarmLimit.Visible = False
                F01Haupt.LEMK.Visible = False
                F01Haupt.L0_20mA.Visible = False
                F01Haupt.LLedAlarmLimit.Visible = False
                AktO2Wert = wert
            Case 1
                F01Haupt.LTemperatur.Text = wert
                AktTemperatur = wert
            Case 9
                F01Haupt.LGrenzMin.Text = wert
            Case 10
                F01Haupt.LGrenzmax.Text = wert
            Case 16
                F01Haupt.LGrenzwertRelais.Text = FormatNumber(wert, 2)
            Case 8
                ' Values other than 1 to 4 leave the label unchanged, and index 13 writes the same
                ' label, so whichever index arrives last decides the text.
                If wert = 1 Then
                    F01Haupt.LabelSensorReady.Text = "Luft"
                ElseIf wert = 2 Then
                    F01Haupt.LabelSensorReady.Text = "Formiergas"
                ElseIf wert = 3 Then
                    F01Haupt.LabelSensorReady.Text = "Argon"
                ElseIf wert = 4 Then
                    F01Haupt.LabelSensorReady.Text = "H2"
                End If
            Case 13
                If wert = 1 Then
                    F01Haupt.LLedSensorReady.ForeColor = Color.Lime
                    F01Haupt.LabelSensorReady.Text = "Sensor ready (on)"
                Else
                    F01Haupt.LLedSensorReady.ForeColor = Color.Red
                    F01Haupt.LabelSensorReady.Text = "Sensor ready (off)"
                End If
        End Select
    End Sub
    Sub ETNeuerWert_EnterPressed_UUU(wert As Object)
        Dim wertL As Long
        Dim Befehlsschlüssel As String

        ' The key puts the two-digit edited index on both sides of a u, so index 7 gives 07u07.
        Befehlsschlüssel = IndexDesBearbeitetenWerts.ToString("00") + "u" + IndexDesBearbeitetenWerts.ToString("00")
        Select Case M99GV.FormatkennzeichnenDesBearbeitetenWertes
            Case "S"
                wertL = 123456
            Case "L"
                wertL = CLng(wert)
            Case "D"
                ' Format D sends thousandths as a whole number, so 1.25 becomes 1250; CLng rounds
                ' halves to even and throws on results outside the Long range.
                wertL = CLng(wert * 1000)
            Case Else
                wertL = 12345
        End Select
        F01Haupt.SendeBefehl(Befehlsschlüssel, wertL)
    End Sub
End Module
