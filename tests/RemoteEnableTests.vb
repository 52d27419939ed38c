''' <summary>
''' Enters codes in the password dialog as a user would, checking the SYSTE command each one sends
''' and the access level and controls it unlocks. Password fills the dialog, clears the command
''' echo, clicks the confirm button and returns the echoed frame without its three-digit number. The
''' main form and Parameterliste are shown first, and the codes run in a fixed order because each
''' check reads the state the previous code left.
''' </summary>
Public Class RemoteEnableTests
    Private Function Password(code As Integer) As String
        F91Num.Ausfüllen(2, "Password", "0", "*"c)
        F91Num.TLNeuerWert.Text = CStr(code)
        ' With the echo cleared, a code that sends nothing leaves it empty, and Substring(3) then
        ' throws.
        Parameterliste.TBefehlskontrolle.Text = ""
        UserInput.Click(F91Num.ETNeuerWert)
        Return Parameterliste.TBefehlskontrolle.Text.Substring(3)
    End Function

    ''' <summary>The password sets the access level: its SYSTE command, the labels unlocked and each level's extras.</summary>
    Public Sub PasswordsSetTheAccessLevel()
        If Not F01Haupt.Visible Then F01Haupt.Show()
        Parameterliste.Show()
        M98Screen.Call_Bildschirm_Einstellen(0)
        F01Haupt.Call_ShowComMonitor(False)
        Check.Equal(False, F01Haupt.LOffset.Enabled)

        ' 1234 is not a valid code, so the level stays 0 and LOffset stays disabled.
        F91Num.Ausfüllen(2, "Password", "0", "*"c)
        F91Num.TLNeuerWert.Text = "1234"
        UserInput.Click(F91Num.ETNeuerWert)
        Check.Equal(0, M99GV.ZugriffsLevel)
        Check.Equal(False, F01Haupt.LOffset.Enabled)

        Check.Equal("SYSTE000000014" & vbLf, Password(5678))
        Check.Equal(1, M99GV.ZugriffsLevel)
        Check.Equal(True, F01Haupt.LOffset.Enabled)
        Check.Equal(False, M99GV.EEPROM_Freigeben)

        ' This code changes with the day of the month: on the 10th it is 3142 + 20 = 3162.
        Check.Equal("SYSTE000000055" & vbLf, Password(3142 + Date.Today.Day * 2))
        Check.Equal(True, M99GV.EEPROM_Freigeben)
        Check.Equal(True, F01Haupt.LShowComMonitor.Visible)
        Check.Equal(False, M99GV.ComWritePause)
        ' The backup button is checked after one Timer1 tick, raised by hand instead of waiting
        ' for the timer.
        UserInput.Raise(Parameterliste.Timer1, "OnTick", EventArgs.Empty)
        Check.Equal(True, Parameterliste.EEPROM_Backup.Visible)

        Check.Equal("SYSTE000000015" & vbLf, Password(8765))
        Check.Equal(False, M99GV.EEPROM_Freigeben)
        Check.Equal(False, Parameterliste.TBefehlskontrolle.Visible)
        ' This code is 7878 plus the day: on the 10th, 7888.
        Check.Equal("SYSTE000000016" & vbLf, Password(7878 + Date.Today.Day))
        Check.Equal(True, Parameterliste.TBefehlskontrolle.Visible)
        Parameterliste.Hide()
        F01Haupt.Call_ShowComMonitor(False)
    End Sub
End Class
