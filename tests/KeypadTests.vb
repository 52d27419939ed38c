Public Class KeypadTests
    ''' <summary>CLR empties the value, +/- switches the sign with the caret left at the end, and a leading zero before a digit is dropped.</summary>
    Public Sub ClearSignAndLeadingZero()
        F91Num.TLNeuerWert.Text = "12,5"
        F91Num.Call_TastendruckAuswerten("<<")
        Check.Equal("", F91Num.TLNeuerWert.Text)
        F91Num.TLNeuerWert.Text = "12,5"
        F91Num.Call_TastendruckAuswerten("+/-")
        Check.Equal("-12,5", F91Num.TLNeuerWert.Text)
        Check.Equal(5, F91Num.TLNeuerWert.SelectionStart)
        F91Num.Call_TastendruckAuswerten("+/-")
        Check.Equal("12,5", F91Num.TLNeuerWert.Text)
        F91Num.TLNeuerWert.Text = "-07"
        F91Num.Call_TastendruckAuswerten("+/-")
        Check.Equal("7", F91Num.TLNeuerWert.Text)
    End Sub
End Class
