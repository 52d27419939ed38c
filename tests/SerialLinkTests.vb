Public Class SerialLinkTests
    ''' <summary>Connect and receive: records from the far end of the link reach the main form through Timer1, a record split between two reads once.</summary>
    Public Sub RecordFromTheTransmitterReachesTheMainForm()
        M10EmpfangAuswerten_DDD.AnzeigeInPPm = True
        Dim transmitter = Link.Connect()
        Check.IsTrue(F01Haupt.SerialPort1.IsOpen, "port opened")
        Check.Equal("disconnect", F01Haupt.ComPortÖffnen.Text)
        Dim record = Link.Record(0, "O2 reading", "42.4", "P", "D", 0)
        Dim ok = CInt(F99AppStatus.L_DSLänge_OK.Text)
        transmitter.Write(record.Substring(0, 30))
        UserInput.WaitFor(Function() False, 0.4)
        transmitter.Write(record.Substring(30) & vbCrLf)
        Check.IsTrue(UserInput.WaitFor(Function() F01Haupt.Lppm.Text = "42,4", 3), "reading shown, was " & F01Haupt.Lppm.Text)
        Check.Equal(ok + 1, CInt(F99AppStatus.L_DSLänge_OK.Text))

        ' Records of another length than 53 are counted as faults.
        transmitter.Write(record.Substring(0, 50) & vbCrLf)
        Check.IsTrue(UserInput.WaitFor(Function() F99AppStatus.LFehlerstatus.Text = "Datensatzlänge zu kurz 50", 3), "short record")
        transmitter.Write(record & "xx" & vbCrLf)
        Check.IsTrue(UserInput.WaitFor(Function() F99AppStatus.LFehlerstatus.Text = "Datensatzlänge zu lang 55", 3), "long record")
        Check.Equal(ok + 1, CInt(F99AppStatus.L_DSLänge_OK.Text))

        ' A command the program sends reaches the transmitter.
        M99GV.ZugriffsLevel = 1
        F01Haupt.SendeBefehl("T012T", 42)
        Check.IsTrue(UserInput.WaitFor(Function() transmitter.BytesToRead >= 18, 3), "frame at the transmitter")
        Check.Equal("T012T000000042" & vbLf, transmitter.ReadExisting().Substring(3))
        Link.Disconnect(transmitter)
        Check.Equal("connect", F01Haupt.ComPortÖffnen.Text)
    End Sub
End Class
