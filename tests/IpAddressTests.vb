Public Class IpAddressTests
    ''' <summary>FormatiereIP gives 12 digits, or "-" after a message for a part above 255 or a missing dot.</summary>
    Public Sub AddressIsFormattedOrRefused()
        Check.Equal("010000000001", M16EmpfangAuswerten_iii.FormatiereIP("10.0.0.1"))
        Dim result As String = Nothing
        Check.IsTrue(Check.ClosingDialog(Sub() result = M16EmpfangAuswerten_iii.FormatiereIP("10.0.0.256")) IsNot Nothing, "message for 256")
        Check.Equal("-", result)
        Check.IsTrue(Check.ClosingDialog(Sub() result = M16EmpfangAuswerten_iii.FormatiereIP("10.0.1")) IsNot Nothing, "message for a missing dot")
        Check.Equal("-", result)
    End Sub

    ''' <summary>An "i" device's address (parameters 54-56) goes out as number, "ip"/"sm"/"ga", 12 digits and Chr(11); a bad one sends nothing.</summary>
    Public Sub AddressFrameReachesTheTransmitter()
        Dim transmitter = Link.Connect()
        M99GV.Gerätekennzeichen1 = "i"
        M99GV.Befehlsnummer = 40
        F91Num.Ausfüllen(55, "*Subnet mask", "", "S"c)
        F91Num.TLNeuerWert.Text = "255.255.255.0"
        UserInput.Click(F91Num.ETNeuerWert)
        Check.IsTrue(UserInput.WaitFor(Function() transmitter.BytesToRead >= 18, 3), "frame at the transmitter")
        Check.Equal("041sm255255255000" & Chr(11), transmitter.ReadExisting())
        F91Num.Ausfüllen(54, "*IP address", "", "S"c)
        F91Num.TLNeuerWert.Text = "300.1.1.1"
        Check.ClosingDialog(Sub() UserInput.Click(F91Num.ETNeuerWert))
        UserInput.WaitFor(Function() transmitter.BytesToRead > 0, 0.5)
        Check.Equal(0, transmitter.BytesToRead)
        Link.Disconnect(transmitter)
    End Sub
End Class
