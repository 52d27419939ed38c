Public Class SerialLinkTests
    ''' <summary>Connect and receive: a record written at the far end of the link reaches the main form through Timer1.</summary>
    Public Sub RecordFromTheTransmitterReachesTheMainForm()
        M10EmpfangAuswerten_DDD.AnzeigeInPPm = True
        F01Haupt.LAktComPort.Text = "/dev/ttyS90"
        F01Haupt.Call_ComPortÖffnen()
        Check.IsTrue(F01Haupt.SerialPort1.IsOpen, "port opened")
        Using transmitter As New IO.Ports.SerialPort("/dev/ttyS91", 9600)
            transmitter.Open()
            transmitter.Write(">000z" & "O2 reading".PadRight(20) & "0" & "42.5".PadRight(20) & "PD00  <" & vbCrLf)
            Dim until = Now.AddSeconds(5)
            While F01Haupt.Lppm.Text <> "42,5" AndAlso Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
        End Using
        F01Haupt.Call_ComPortÖffnen()
        Check.Equal("42,5", F01Haupt.Lppm.Text)
        Check.Equal("ppm", F01Haupt.LEinheit.Text)
        Check.Equal("connect", F01Haupt.ComPortÖffnen.Text)
    End Sub
End Class
