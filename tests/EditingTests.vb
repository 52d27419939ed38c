Public Class EditingTests
    Private Function Edit(letter As String, index As Integer, format As Char, entered As String) As String
        M99GV.Gerätekennzeichen1 = letter
        M99GV.ZugriffsLevel = 1
        F91Num.Ausfüllen(index, "*Setting", "0", format)
        F91Num.TLNeuerWert.Text = entered
        Check.Equal(Nothing, Check.ClosingDialog(Sub() UserInput.Click(F91Num.ETNeuerWert)), "no message for " & letter)
        Return Parameterliste.TBefehlskontrolle.Text.Substring(3)
    End Function

    ''' <summary>Each device letter sends an edited value under its own command and scale.</summary>
    Public Sub EachDeviceLetterSendsItsCommand()
        Check.Equal("02x02000000125" & vbLf, Edit("P", 2, "D"c, "1,25"))
        Check.Equal("FAKTO000001250" & vbLf, Edit("I", 3, "D"c, "1,25"))
        Check.Equal("OFFSE000000125" & vbLf, Edit("i", 2, "D"c, "1,25"))
        Check.Equal("07u07000001250" & vbLf, Edit("U", 7, "D"c, "1,25"))
        Check.Equal("07D07000001250" & vbLf, Edit("D", 7, "D"c, "1,25"))
        Check.Equal("T007T000001250" & vbLf, Edit("T", 7, "D"c, "1,25"))
        Check.Equal("A007A000000042" & vbLf, Edit("A", 7, "L"c, "42"))
        Check.Equal("B007B-00001250" & vbLf, Edit("B", 7, "D"c, "-1,25"))
    End Sub

    ''' <summary>An E device's edit goes through M13's routine with the number entered: "1,25" for parameter 7 in format D; text that is no number is refused.</summary>
    Public Sub EDeviceEditSendsTheEnteredValue()
        Check.Equal("07D07000001250" & vbLf, Edit("E", 7, "D"c, "1,25"))
        ' Text that is no number is refused, not sent as 0.
        Parameterliste.TBefehlskontrolle.Text = ""
        F91Num.Ausfüllen(7, "*Setting", "0", "D"c)
        F91Num.TLNeuerWert.Text = "abc"
        Check.Equal("Error|OK", Check.ClosingDialog(Sub() UserInput.Click(F91Num.ETNeuerWert)))
        Check.Equal("", Parameterliste.TBefehlskontrolle.Text)
    End Sub

    ''' <summary>The group lists send command 95: the first as B095B to a B device, else T095T; the second always T095T.</summary>
    Public Sub GroupSelectionFromTheLists()
        M99GV.ZugriffsLevel = 1
        Dim click As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        For Each c In {"B|ListBox1|B095B", "P|ListBox1|T095T", "B|ListBox2|T095T"}
            Dim f = c.Split("|"c)
            M99GV.Gerätekennzeichen1 = f(0)
            Dim list = If(f(1) = "ListBox1", Parameterliste.ListBox1, Parameterliste.ListBox2)
            list.SelectedIndex = 2
            Dim group = Val(list.SelectedItem.ToString())
            UserInput.Raise(list, "OnMouseClick", click)
            Check.Equal(f(2) & group.ToString("000000000") & vbLf, Parameterliste.TBefehlskontrolle.Text.Substring(3), c)
            Check.Equal(-1, list.SelectedIndex)
        Next
    End Sub
End Class
