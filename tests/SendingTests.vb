''' <summary>
''' Checks the frames that SendeBefehl and its BxxxB and TxxxT helpers build, read back from
''' Parameterliste's command echo, and how Befehlsnummer and the access level change them.
''' </summary>
Public Class SendingTests
    ''' <summary>A frame: 3-digit number, command, 9-character value (sign first), LF; the number wraps after 999; level 0 sends only SYSTE.</summary>
    Public Sub FrameNumberCommandAndValue()
        M99GV.ZugriffsLevel = 1
        M99GV.Befehlsnummer = 6
        F01Haupt.SendeBefehl("T012T", 42)
        ' Befehlsnummer 6 gives frame number 007, so the number is raised before it is written.
        Check.Equal("007T012T000000042" & vbLf, Parameterliste.TBefehlskontrolle.Text)
        F01Haupt.SendeBefehl("T012T", -42)
        Check.Equal("008T012T-00000042" & vbLf, Parameterliste.TBefehlskontrolle.Text)
        M99GV.Befehlsnummer = 999
        F01Haupt.SendeBefehl_BxxxB(7, 5)
        ' From 999 the number wraps to 000.
        Check.Equal("000B007B000000005" & vbLf, Parameterliste.TBefehlskontrolle.Text)
        M99GV.ZugriffsLevel = 0
        F01Haupt.SendeBefehl_TxxxT(12, 1)
        ' At level 0 the T command is not sent, so the echo still holds the previous frame.
        Check.Equal("000B007B000000005" & vbLf, Parameterliste.TBefehlskontrolle.Text)
        F01Haupt.SendeBefehl("SYSTE", 14)
        Check.Equal("001SYSTE000000014" & vbLf, Parameterliste.TBefehlskontrolle.Text)
    End Sub
End Class
