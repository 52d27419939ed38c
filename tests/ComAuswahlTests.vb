Public Class ComAuswahlTests
    ''' <summary>
    ''' Check COM Ports: a reply cut short leaves "?" and the port free for the next entry, and a
    ''' transmitter that answers a moment after the port opens gets its device letter.
    ''' </summary>
    Public Sub CheckTagsEachPortWithItsDevice()
        If F01Haupt.SerialPort1.IsOpen Then F01Haupt.Call_ComPortÖffnen()
        Dim transmitter As New IO.Ports.SerialPort("/dev/ttyS91", 9600)
        transmitter.Open()
        Dim record = Link.Record(0, "O2 reading", "42.4", "P", "D", 0)
        transmitter.Write(New String(" "c, 20) & record.Substring(0, 36))
        Dim late As New Threading.Thread(Sub()
                                             Threading.Thread.Sleep(3200)
                                             transmitter.Write(record & vbCrLf)
                                         End Sub)
        ComAuswahl.LBAuswComPort.Items.Clear()
        ComAuswahl.LBAuswComPort.Items.AddRange({"/dev/ttyS90 [x]", "/dev/ttyS90"})
        late.Start()
        UserInput.Click(ComAuswahl.LComListe_Check)
        late.Join()
        transmitter.Close()
        Check.Equal("/dev/ttyS90 [?]", ComAuswahl.LBAuswComPort.Items(0))
        Check.Equal("/dev/ttyS90 [P]", ComAuswahl.LBAuswComPort.Items(1))
        Check.Equal(False, ComAuswahl.SerialPortCheck.IsOpen)
    End Sub
End Class
