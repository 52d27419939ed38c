''' <summary>
''' Drives both EEPROM forms end to end: it fills the parameter list with fake packets, exports it
''' to CSV, and reads the sent commands back from the form's monitor text box. The U19-SB restore
''' runs on the form's Timer1 and the U15Digital230 restore on Timer1_Write_U15Digital230; each test
''' shortens that interval to 1 ms and sets it back to 200. The U15 read is stepped by hand through
''' Call_StateMaschineU15digital230, checking the state value after each step.
''' </summary>
Public Class EepromTests
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "ElneTraEeprom")

    Private Sub NewFolder()
        ' The folder is emptied each time so the " (1)" file naming starts fresh.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
    End Sub

    ''' <summary>Puts the rows into the parameter list as two packets of a transmitter do (the first sizes the list).</summary>
    Private Sub Packet(rows As String())
        For pass = 1 To 2
            For row = 0 To rows.Length - 1
                Dim f = rows(row).Split("|"c)
                ' Each row is "number|name|value|format|restore". The value goes in both as Val's
                ' number and as its text, and the row's index is its position in the array.
                M10EmpfangAuswerten_DDD.Call_ParameterListeAnzeigen(CInt(f(0)), Val(f(2)), f(2), f(1), row, f(3), f(4))
            Next
        Next
    End Sub

    Private Function Commands(monitor As String) As String()
        ' Cutting off the first three characters, the frame number, leaves command and value, e.g.
        ' "39x39000123456".
        Return monitor.Split({vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries).Select(Function(frame) frame.Substring(3)).ToArray()
    End Function

    ''' <summary>
    ''' U19-SB: the export writes the list to a CSV named after the serial number (" (1)" the second
    ''' time); the restore sends the "*" parameters from it as PPP frames, 39 last and only from its
    ''' own row, the skipped numbers not at all and 68 and 69 converted from their names.
    ''' </summary>
    Public Sub U19SBExportAndRestore()
        NewFolder()
        M99GV.ZugriffsLevel = 2
        ' These 15 numbers are left out of the packet. The export still writes all 100 lines,
        ' marking exactly these 15 with ";X;X".
        Dim skipped = {15, 16, 20, 23, 24, 33, 34, 35, 36, 37, 45, 46, 47, 48, 49}
        ' Row 39 holds the serial number, 68 and 69 carry their value in the name, 9 is the only
        ' unstarred row, and each other row is "*Par n" with value n.5 in format D.
        Packet(Enumerable.Range(0, 100).Where(Function(nr) Not skipped.Contains(nr)).Select(
            Function(nr) If(nr = 39, "39|*Serial number|123456|L|c",
                         If(nr = 68, "68|*Thrmax = 0.250|0|L|b",
                         If(nr = 69, "69|*Thrmin = 0.125|0|L|b",
                         If(nr = 8, "8|*EMF direct|0|L|a",
                         If(nr = 9, "9|EMF mV|-120.5|D|z", nr & "|*Par " & nr & "|" & nr & ".5|D|b")))))).ToArray())
        Dim form = F80EEPROM_U19SB
        ' Serial 123456 is padded to nine digits in the file name.
        Dim file = Path.Combine(folder, "U19-SB_SN000123456.CSV")
        Dim sent As String() = Nothing
        UserInput.WhileShown(form, Sub()
                                       form.LPath.Text = folder
                                       Check.ClosingDialog(Sub() UserInput.Click(form.EEPROM_READ))
                                       Check.Equal(file, form.TEffektiverDateiname.Text)
                                       Dim lines = IO.File.ReadAllLines(file)
                                       Check.Equal(100, lines.Length)
                                       Check.Equal(15, lines.Count(Function(l) l.EndsWith(";X;X")))
                                       ' Parameter 2's value 2.5 is written with a comma and three
                                       ' decimals.
                                       Check.Equal("2;*Par 2;2,500", lines(2))
                                       Check.ClosingDialog(Sub() UserInput.Click(form.EEPROM_READ))
                                       Check.Equal(Path.Combine(folder, "U19-SB_SN000123456 (1).CSV"), form.TEffektiverDateiname.Text)

                                       form.TDateiZumSchreibenInsEEPROM.Text = file
                                       form.Timer1.Interval = 1
                                       UserInput.Click(form.U19SBEEPROMSchreiben)
                                       ' Parameter 8 is the first command, sent as soon as the
                                       ' button is clicked.
                                       Check.Equal("08x08000000000" & vbLf, Parameterliste.TBefehlskontrolle.Text.Substring(3))
                                       Check.IsTrue(UserInput.WaitFor(Function() form.LRestoreStatus.Text.StartsWith("complete"), 20), "restore done")
                                       sent = Commands(form.TMonitor.Text)

                                       Dim no39 = Path.Combine(folder, "no39.CSV")
                                       ' Removing the star from the serial row must keep 39 out of
                                       ' the second restore.
                                       IO.File.WriteAllLines(no39, IO.File.ReadAllLines(file).Select(Function(l) l.Replace("*Serial", "Serial")))
                                       form.TDateiZumSchreibenInsEEPROM.Text = no39
                                       UserInput.Click(form.U19SBEEPROMSchreiben)
                                       Check.IsTrue(UserInput.WaitFor(Function() form.LRestoreStatus.Text.StartsWith("complete"), 20), "second restore done")
                                       Check.IsTrue(Not Commands(form.TMonitor.Text).Any(Function(c) c.StartsWith("39x")), "no 39 without its row")
                                       form.Timer1.Interval = 200
                                   End Sub)
        ' 39 comes last, with 123456 padded to nine digits.
        Check.Equal("39x39000123456", sent.Last())
        ' Here 2.5 becomes 250, i.e. hundredths.
        Check.IsTrue(sent.Contains("02x02000000250"), "offset in hundredths")
        ' "Thrmax = 0.250" and "Thrmin = 0.125" give 250000000 and 125000000, the number in the
        ' name times 10^9.
        Check.IsTrue(sent.Contains("68x68250000000"), "68 from its name")
        Check.IsTrue(sent.Contains("69x69125000000"), "69 from its name")
        ' These numbers are starred rows in the packet, yet the restore must not send them.
        For Each nr In {27, 28, 44, 52, 67, 81, 85, 86, 91, 95, 98}
            Check.IsTrue(Not sent.Any(Function(c) c.StartsWith(nr & "x")), "skipped " & nr)
        Next
        Check.Equal(True, F01Haupt.Timer1.Enabled)
    End Sub

    ''' <summary>
    ''' U15Digital230: the read requests each group, waits for its echo in row 1 and its packets,
    ''' and after the early stop writes header, rows and footer; the restore sends the a, then b,
    ''' then c parameters as TTT frames.
    ''' </summary>
    Public Sub U15Digital230ReadAndRestore()
        NewFolder()
        M99GV.ZugriffsLevel = 2
        M99GV.Gerätekennzeichen1 = "T"
        Dim form = F81EEPROM_U15Digital230
        UserInput.WhileShown(form, Sub()
                                       form.LPath.Text = folder
                                       UserInput.Click(form.EEPROM_READ)
                                       ' The read click only sets the state to 1. Each later step
                                       ' is made by an explicit Call_StateMaschineU15digital230.
                                       Check.Equal(1L, M99GV.EEpromReadStateMaschineU15digital230)
                                       form.Call_StateMaschineU15digital230()
                                       form.Call_StateMaschineU15digital230()
                                       Check.Equal("T095T000000000" & vbLf, Parameterliste.TBefehlskontrolle.Text.Substring(3))
                                       ' Row 1 echoes group 3, and one step later the state is
                                       ' expected to be 3.
                                       Packet({"0|O2 reading|42.5|D|z", "95|Parameter group|3|L|z"})
                                       form.Call_StateMaschineU15digital230()
                                       Check.Equal(3L, M99GV.EEpromReadStateMaschineU15digital230)
                                       ' The rows arrive in an order that is neither by number nor
                                       ' by restore letter, and row 104 has no star.
                                       Packet({"0|O2 reading|42.5|D|z", "95|Parameter group|0|L|z", "103|*Gamma|3.5|D|c",
                                               "102|*Beta|2|L|b", "101|*Alpha|1.25|D|a", "104|Plain|4|L|a"})
                                       form.Call_StateMaschineU15digital230()
                                       form.Call_StateMaschineU15digital230()
                                       form.Call_StateMaschineU15digital230()
                                       Check.Equal(5L, M99GV.EEpromReadStateMaschineU15digital230)
                                       ' After four steps with four packets expected, T095T asks
                                       ' for group 1.
                                       M99GV.AnzParPakete = 4
                                       For i = 1 To 4
                                           form.Call_StateMaschineU15digital230()
                                       Next
                                       Check.Equal("T095T000000001" & vbLf, Parameterliste.TBefehlskontrolle.Text.Substring(3))
                                       ' Button2 stops early. One more step writes the file and
                                       ' returns the state to 0.
                                       UserInput.Click(form.Button2)
                                       form.Call_StateMaschineU15digital230()
                                       Check.Equal(0L, M99GV.EEpromReadStateMaschineU15digital230)

                                       Dim lines = IO.File.ReadAllLines(form.TEffektiverDateiname.Text)
                                       Check.IsTrue(lines(0).StartsWith("ParNr;Bezeichnung;Wert;Format;Restore;Gruppe"), "header")
                                       ' As the checks show, lines(n + 1) holds parameter n.
                                       ' Header, 1000 parameter lines and 3 footer lines make
                                       ' 1004.
                                       Check.Equal(1004, lines.Length)
                                       Check.Equal("101;*Alpha;1,250;D;a;P0", lines(102))
                                       ' An unstarred parameter gets "/" as its restore letter,
                                       ' though its packet gave "a".
                                       Check.Equal("104;Plain;4;L;/;P0", lines(105))
                                       Check.Equal("95;Parameter group;0;L;/;P..", lines(96))
                                       ' A parameter never received is written as "nb".
                                       Check.Equal("500;nb;nb;nb;/;nb", lines(501))
                                       Check.IsTrue(lines(1001).StartsWith("Anzahl Parameter = 6 davon Einstellwerte = 3 davon Restor-Parameter = 3"), lines(1001))

                                       form.TDateiZumSchreibenInsEEPROM.Text = form.TEffektiverDateiname.Text
                                       form.Timer1_Write_U15Digital230.Interval = 1
                                       UserInput.Click(form.U19SBEEPROMSchreiben)
                                       Check.IsTrue(UserInput.WaitFor(Function() form.LRestoreStatus.Text.StartsWith("finished"), 20), "restore done")
                                       form.Timer1_Write_U15Digital230.Interval = 200
                                   End Sub)
        ' The restore sends the a, b, c parameters in that order. A D value is times 1000 (1.25
        ' gives 1250, 3.5 gives 3500), and the L value 2 is sent as is.
        Check.Equal(String.Join(",", {"T101T000001250", "T102T000000002", "T103T000003500"}), String.Join(",", Commands(form.TMonitor.Text)))
        Check.Equal(True, F01Haupt.Timer1.Enabled)
    End Sub
End Class
