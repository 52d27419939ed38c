Public Class EditingTests
    ''' <summary>An E device's edit goes through M13's routine with the number entered: "1,25" for parameter 7 in format D.</summary>
    Public Sub EDeviceEditSendsTheEnteredValue()
        M99GV.Gerätekennzeichen1 = "E"
        M99GV.ZugriffsLevel = 1
        F91Num.Ausfüllen(7, "*Setting", "0,5", "D"c)
        F91Num.TLNeuerWert.Text = "1,25"
        Check.Equal(Nothing, Check.ClosingDialog(Sub() UserInput.Click(F91Num.ETNeuerWert)))
        Check.Equal("07D07000001250" & vbLf, Parameterliste.TBefehlskontrolle.Text.Substring(3))
    End Sub
End Class
