''' <summary>
''' Tests the COM monitor's read and write lists and its pause flags. The lists are fed both
''' directly, through Call_ListComRead and Call_ListComWrite, and indirectly, through
''' F01Haupt.SendeBefehl. The pause tests set the global flags first, because closing the form
''' leaves both of them set.
''' </summary>
Public Class ComMonitorTests
    ''' <summary>Read lines are listed only as "&gt;...&lt;", written frames always; the lists keep 400 lines.</summary>
    Public Sub LinesListedAndLimited()
        F06ComMonitor.ComListRead.Items.Clear()
        F06ComMonitor.ComListWrite.Items.Clear()
        ' Of the three CR LF lines, "noise" lacks the ">" and "<" ends, so only two read items are
        ' expected.
        F06ComMonitor.Call_ListComRead(">000zO2<" & vbCrLf & "noise" & vbCrLf & ">001z<" & vbCrLf)
        Check.Equal(2, F06ComMonitor.ComListRead.Items.Count)
        Check.Equal(">001z<", F06ComMonitor.ComListRead.Items(1).Text)
        F06ComMonitor.Call_ListComWrite("001SYSTE000000014" & vbLf & "002T095T000000003" & vbLf)
        Check.Equal(2, F06ComMonitor.ComListWrite.Items.Count)
        ' With 2 frames already listed, 405 more make 407, and 7 are dropped. The last piece has
        ' no closing LF but still counts, which is why "frame 6" and not "frame 5" comes first.
        F06ComMonitor.Call_ListComWrite(String.Join(vbLf, Enumerable.Range(1, 405).Select(Function(i) "frame " & i)))
        Check.Equal(400, F06ComMonitor.ComListWrite.Items.Count)
        Check.Equal("frame 6", F06ComMonitor.ComListWrite.Items(0).Text)
    End Sub

    ''' <summary>While the monitor is open, sent frames are listed unless writing is paused; closing it pauses both lists.</summary>
    Public Sub PauseFlags()
        M99GV.ComWritePause = False
        M99GV.ComReadPause = False
        ' These flags are set before Show, so the listing seen below depends only on the clicks.
        M99GV.ZugriffsLevel = 1
        F06ComMonitor.Show()
        F06ComMonitor.ComListWrite.Items.Clear()
        F01Haupt.SendeBefehl("T012T", 1)
        Check.Equal(1, F06ComMonitor.ComListWrite.Items.Count)
        UserInput.Click(F06ComMonitor.LWritePause)
        Check.Equal(True, M99GV.ComWritePause)
        Check.Equal("Continue", F06ComMonitor.LWritePause.Text)
        F01Haupt.SendeBefehl("T012T", 2)
        ' While writing is paused, the second command leaves the list at its one earlier item.
        Check.Equal(1, F06ComMonitor.ComListWrite.Items.Count)
        UserInput.Click(F06ComMonitor.LReadPause)
        Check.Equal(True, M99GV.ComReadPause)
        UserInput.Click(F06ComMonitor.LReadPause)
        Check.Equal(False, M99GV.ComReadPause)
        Check.Equal("Pause", F06ComMonitor.LReadPause.Text)
        ' Closing the form sets both flags, whatever state they were in before.
        F06ComMonitor.Close()
        Check.Equal(True, M99GV.ComReadPause)
        Check.Equal(True, M99GV.ComWritePause)
    End Sub
End Class
