' Converts a value the user has just entered into a device command sent over the serial port. The
' edited index in M99GV.IndexDesBearbeitetenWerts selects a five-letter command and a scale
' factor, and the Long result goes through F01Haupt.SendeBefehl. Indexes 0 and 1 only update the
' shared readings and send nothing. The three address indexes instead check the text with
' FormatiereIP and send it with SendeBefehl_IPAdr. That method numbers each frame with the shared
' Befehlsnummer counter and echoes it to the COM monitor while that window is open.
Imports System.IO.Ports

Module M16EmpfangAuswerten_iii
    ''' <summary>
    ''' wert is used for the numeric settings and wertS only for the address entries; indexes
    ''' without a case send nothing.
    ''' </summary>
    Sub ETNeuerWert_EnterPressedU15_digital_24_V1_0_iii(wert As Double, wertS As String)
        Dim wertL As Long
        Select Case M99GV.IndexDesBearbeitetenWerts
            Case 0
                M99GV.AktO2Wert = wert
            Case 1
                M99GV.AktTemperatur = wert
            Case 2
                ' The offset is sent in hundredths, so 0.37 goes out as 37; CLng rounds to the
                ' nearest value, halves to even, and throws if the result exceeds the Long range.
                wertL = CLng(wert * 100)
                F01Haupt.SendeBefehl("OFFSE", wertL)
            Case 3
                wertL = CLng(wert * 1000)
                F01Haupt.SendeBefehl("FAKTO", wertL)
            Case 4
                ' In ppm display, or when EMK is shown directly, the value is sent as entered;
                ' otherwise it is scaled by 1000, so 0.5 becomes 500. Cases 5, 6 and 14 use the
                ' same rule.
                If AnzeigeInPPm = True Or M99GV.Flag_EMK_Direkt Then
                    wertL = CLng(wert)
                Else
                    wertL = CLng(wert * 1000)
                End If
                F01Haupt.SendeBefehl("DA0MI", wertL)
            Case 5
                If AnzeigeInPPm = True Or M99GV.Flag_EMK_Direkt Then
                    wertL = CLng(wert)
                Else
                    wertL = CLng(wert * 1000)
                End If
                F01Haupt.SendeBefehl("DA0MA", wertL)
            Case 6
                If AnzeigeInPPm = True Or M99GV.Flag_EMK_Direkt Then
                    wertL = CLng(wert)
                Else
                    wertL = CLng(wert * 1000)
                End If
                F01Haupt.SendeBefehl("GRENZ", wertL)
            Case 8
                wertL = CLng(wert)
                F01Haupt.SendeBefehl("EMKDI", wertL)
            Case 12
                ' Unlike cases 4 to 6 and 14, this test only checks AnzeigeInPPm, so
                ' Flag_EMK_Direkt does not prevent the scaling by 1000 here.
                If AnzeigeInPPm = True Then
                    wertL = CLng(wert)
                Else
                    wertL = CLng(wert * 1000)
                End If
                F01Haupt.SendeBefehl("DA1MI", wertL)
            Case 13
                If AnzeigeInPPm = True Then
                    wertL = CLng(wert)
                Else
                    wertL = CLng(wert * 1000)
                End If
                F01Haupt.SendeBefehl("DA1MA", wertL)
            Case 14
                If AnzeigeInPPm = True Or M99GV.Flag_EMK_Direkt Then
                    wertL = CLng(wert)
                Else
                    wertL = CLng(wert * 1000)
                End If
                F01Haupt.SendeBefehl("HYSTE", wertL)
            Case 27
                wertL = CLng(wert)
                F01Haupt.SendeBefehl("TSOLL", wertL)
            Case 28
                wertL = CLng(wert)
                F01Haupt.SendeBefehl("THYST", wertL)
            Case 29
                wertL = CLng(wert)
                F01Haupt.SendeBefehl("FestT", wertL)
            Case 39 'Sensornummer
                wertL = CLng(wert)
                F01Haupt.SendeBefehl("SNumm", wertL)
            Case 43
                wertL = CLng(wert)
                F01Haupt.SendeBefehl("AMit0", wertL)
            Case 44
                wertL = CLng(wert)
                F01Haupt.SendeBefehl("AMit1", wertL)
            Case 51
                wertL = CLng(wert)
                F01Haupt.SendeBefehl("BT_ON", wertL)
            Case 52
                wertL = CLng(wert)
                F01Haupt.SendeBefehl("RESET", wertL)
            Case 53
                wertL = CLng(wert)
                F01Haupt.SendeBefehl("ALAR0", wertL)
            Case 54 'IP Adresse
                ' FormatiereIP has already shown a message for an invalid address, so the handler
                ' leaves without sending; cases 55 and 56 do the same.
                Dim IPAdresse As String = FormatiereIP(wertS)
                If IPAdresse = "-" Then
                    Exit Sub
                End If
                ' The two-letter codes ip, sm and ga tell the device which of its three addresses
                ' the twelve-digit text sets.
                SendeBefehl_IPAdr("ip", IPAdresse)
            Case 55 'IP Adresse
                Dim IPAdresse As String = FormatiereIP(wertS)
                If IPAdresse = "-" Then
                    Exit Sub
                End If
                SendeBefehl_IPAdr("sm", IPAdresse)
            Case 56 'IP Adresse
                Dim IPAdresse As String = FormatiereIP(wertS)
                If IPAdresse = "-" Then
                    Exit Sub
                End If
                SendeBefehl_IPAdr("ga", IPAdresse)
            Case 59 'Lizenz löschen
                ' This entry ignores the typed value and always sends 0.
                wertL = 0
                F01Haupt.SendeBefehl("MODRE", wertL)
            Case 71
                wertL = CLng(wert * 1000)
                F01Haupt.SendeBefehl("HeFak", wertL)
            Case 75
                wertL = CLng(wert)
                F01Haupt.SendeBefehl("PWMMi", wertL)
            Case 76
                wertL = CLng(wert)
                F01Haupt.SendeBefehl("PWMMa", wertL)
            Case 81
                wertL = CLng(wert)
                F01Haupt.SendeBefehl("HeiR1", wertL)
            Case 82
                wertL = CLng(wert)
                F01Haupt.SendeBefehl("HeiR3", wertL)
            Case 83
                wertL = CLng(wert)
                F01Haupt.SendeBefehl("HeiR4", wertL)
            Case 84
                wertL = CLng(wert * 1000)
                F01Haupt.SendeBefehl("Hei2o", wertL)
            Case 85
                wertL = CLng(wert * 1000)
                F01Haupt.SendeBefehl("HeiPF", wertL)
            Case 86
                wertL = CLng(wert * 1000)
                F01Haupt.SendeBefehl("HeiIF", wertL)
            ' Indexes not listed, such as 7 and 9 to 11, are ignored.
            Case Else
        End Select
    End Sub 'ETNeuerWert_EnterPressedU15_digital_24

    Public Sub SendeBefehl_IPAdr(Befehl As String, SWert As String)
        'Auffüllen eines Strings mit den
        'Nutzdaten für die binäre Datenübertragung
        '--------------------------------------
        Befehlsnummer = Befehlsnummer + 1
        If Befehlsnummer > 999 Then
            Befehlsnummer = 0
        End If
        ' A frame is the three-digit counter, the code, the value and a Chr(11) end mark; counter
        ' 42 with code ip gives 042ip, then twelve digits, then the end mark.
        Dim BefehlSatz As String = Befehlsnummer.ToString("000") & Befehl & SWert & Chr(11)
        ' If the port is not open, Write throws InvalidOperationException, which propagates to the
        ' caller.
        F01Haupt.SerialPort1.Write(BefehlSatz)
        ' The frame is mirrored to the monitor list only while that window is visible and writing
        ' is not paused.
        If ComWritePause = False And F06ComMonitor.Visible = True Then
            F06ComMonitor.Call_ListComWrite(BefehlSatz)
        End If
    End Sub 'SendeBefehl

    ''' <summary>
    ''' Returns the four parts as twelve zero-padded digits. If the text is not four dot-separated
    ''' numbers from 0 to 255, it shows a message and returns -.
    ''' </summary>
    Public Function FormatiereIP(A As String) As String
        Try
            Dim Teil1 As Integer
            Dim Teil2 As Integer
            Dim Teil3 As Integer
            Dim Teil4 As Integer
            Dim Position1BP As Integer
            Dim Position2BP As Integer
            Dim Position3BP As Integer


            'Prüfen und zerlegen der IP adresse
            'im String A

            Position1BP = A.IndexOf(".")
            Position2BP = A.IndexOf(".", Position1BP + 1)
            Position3BP = A.IndexOf(".", Position2BP + 1)

            ' CInt throws on non-numeric text, which is also caught; negative numbers do parse and
            ' are then rejected by the range test.
            Teil1 = CInt(A.Substring(0, Position1BP))
            If Teil1 < 0 Or Teil1 > 255 Then
                MsgBox("Invalid address, 0 to 255")
                Return "-"
            End If

            Teil2 = CInt(A.Substring(Position1BP + 1, Position2BP - Position1BP - 1))
            If Teil2 < 0 Or Teil2 > 255 Then
                MsgBox("Invalid address, 0 to 255")
                Return "-"
            End If

            Teil3 = CInt(A.Substring(Position2BP + 1, Position3BP - Position2BP - 1))
            If Teil3 < 0 Or Teil3 > 255 Then
                MsgBox("Invalid address, 0 to 255")
                Return "-"
            End If

            ' The last part takes the rest of the string, so everything after the third dot must
            ' convert as a single number.
            Teil4 = CInt(A.Substring(Position3BP + 1))
            If Teil4 < 0 Or Teil4 > 255 Then
                MsgBox("Invalid address, 0 to 255")
                Return "-"
            End If
            'Formatieren

            Return Teil1.ToString("000") & Teil2.ToString("000") & Teil3.ToString("000") & Teil4.ToString("000")
        Catch
            MsgBox("Invalid address 000.000.000.000")
            Return "-"
        End Try
    End Function 'FormatiereIP

End Module
