Public Class ReceiveTests
    Private Sub Receive(nr As Integer, value As String, letter As String, Optional format As String = "D", Optional name As String = "Value")
        F01Haupt.Call_Datensatz_Auswerten(Link.Record(nr, name, value, letter, format, 2))
    End Sub

    ''' <summary>A reading from each device letter reaches the main form, in that module's format.</summary>
    Public Sub EachDeviceLetterShowsItsReading()
        If Not F01Haupt.Visible Then F01Haupt.Show()
        M10EmpfangAuswerten_DDD.AnzeigeInPPm = True
        For Each c In {"I42,4", "i42,4", "U42,4", "D42", "E42,4", "T42,4", "A42,4", "B42", "P42,4"}
            Dim letter = c.Substring(0, 1)
            M99GV.AktO2Wert = 0
            Receive(0, "42.4", letter)
            Check.Equal(c.Substring(1), F01Haupt.Lppm.Text, "device " & letter)
            Check.Equal(42.4, M99GV.AktO2Wert, "device " & letter)
            Check.Equal(F01Haupt.VersionsNr & letter, F01Haupt.LVersion.Text)
            Receive(1, "650.5", letter)
            Check.Equal(650.5, M99GV.AktTemperatur, "device " & letter)
            Check.Equal(M99GV.Timeoutwartezeit_10sec, M99GV.Timer_U15_ist_verbunden, "connection timeout reloaded")
            M99GV.Timer_U15_ist_verbunden = 0
        Next
        Receive(0, "42.4", "X")
        Check.Equal(F01Haupt.VersionsNr & "XError: Gerät unbekannt!", F01Haupt.LVersion.Text)
    End Sub

    ''' <summary>Below 100 ppm one decimal, up to 10000 none, above that percent; Log with two decimals; "000" is "---".</summary>
    Public Sub ReadingDisplayRules()
        M10EmpfangAuswerten_DDD.AnzeigeInPPm = True
        For Each c In {"42.44|42,4|ppm", "5000|5.000|ppm", "25000|2,50|%", "000|---|ppm"}
            Dim f = c.Split("|"c)
            Receive(0, f(0), "P")
            Check.Equal(f(1), F01Haupt.Lppm.Text, "reading " & f(0))
            Check.Equal(f(2), F01Haupt.LEinheit.Text, "unit of " & f(0))
        Next
        M10EmpfangAuswerten_DDD.AnzeigeInPPm = False
        Receive(0, "-3.256", "P")
        Check.Equal("-3,26", F01Haupt.Lppm.Text)
        Check.Equal("Log", F01Haupt.LEinheit.Text)
        M10EmpfangAuswerten_DDD.AnzeigeInPPm = True
    End Sub

    ''' <summary>The jumper word's flags: 14 is 4-20 mA, 13 ppm, 8 alarm enabled, 11 alarm on, 9 EMF shown.</summary>
    Public Sub JumperWordFlags()
        Receive(7, "0000000010010110", "P", "S")
        Check.Equal("4-20mA", F01Haupt.L0_20mA.Text)
        Check.Equal(True, M10EmpfangAuswerten_DDD.AnzeigeInPPm)
        Check.Equal("Alarm limit (on)", F01Haupt.LabelAlarmLimit.Text)
        Check.Equal(False, M99GV.Flag_EMK_Anzeigen)
        Receive(7, "0000000011000000", "P", "S")
        Check.Equal("0-20mA", F01Haupt.L0_20mA.Text)
        Check.Equal(False, M10EmpfangAuswerten_DDD.AnzeigeInPPm)
        Check.Equal("Alarm limit (off)", F01Haupt.LabelAlarmLimit.Text)
        Check.Equal(True, M99GV.Flag_EMK_Anzeigen)
        Receive(7, "0000000000000110", "P", "S")
        Check.Equal("Alarm O2 disabled", F01Haupt.LabelAlarmLimit.Text)
        ' A reply shorter than 15 characters, such as the 8-character form, leaves the flags as they are.
        For Each letter In {"A", "E", "D", "B", "P"}
            Receive(7, "00000000", letter, "S")
        Next
        Check.Equal("4-20mA", F01Haupt.L0_20mA.Text)
    End Sub

    ''' <summary>A D device's jumper word: position 8 = "0" disables the alarm; 15 characters are enough.</summary>
    Public Sub DJumperWordAlarmFlag()
        M10EmpfangAuswerten_DDD.EmpfangsdatenAuswerten2_DDD(7, 0, "0000000000010110", "Jumper")
        Check.Equal("Alarm O2 disabled", F01Haupt.LabelAlarmLimit.Text)
        M10EmpfangAuswerten_DDD.EmpfangsdatenAuswerten2_DDD(7, 0, "000000001001011", "Jumper")
        Check.Equal("Alarm limit (on)", F01Haupt.LabelAlarmLimit.Text)
    End Sub

    ''' <summary>A B device switches the main form to CO2 and shows output 2 until the next packet; another letter switches it back.</summary>
    Public Sub BDeviceShowsCO2()
        If Not F01Haupt.Visible Then F01Haupt.Show()
        Receive(0, "400", "B")
        Check.Equal("CO", F01Haupt.Label2_O2.Text)
        Check.Equal("CO2 ppm", F01Haupt.LGraph_Y1Achse_einheit.Text)
        Check.Equal(False, F01Haupt.LGrenzwertRelais.Visible)
        Receive(11, "4.0", "B")
        Check.Equal("4,0 mA     Value", F01Haupt.LOut2.Text)
        Receive(0, "400", "B")
        Check.Equal(" -     ", F01Haupt.LOut2.Text)
        Receive(0, "400", "P")
        Check.Equal("O", F01Haupt.Label2_O2.Text)
        Check.Equal(True, F01Haupt.LGrenzwertRelais.Visible)
    End Sub
End Class
