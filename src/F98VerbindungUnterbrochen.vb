Public Class F98VerbindungUnterbrochen

    ''' <summary>
    ''' Mono fires no tick of a timer while an earlier tick of it still runs, so F01Haupt.Timer1, whose
    ''' tick shows this dialog, stands still while it is open and cannot close it when records come
    ''' again. This timer watches the port in its place and closes the dialog once data is waiting.
    ''' </summary>
    Private WithEvents TimerPortPrüfen As New Timer With {.Interval = 100}

    Private Sub F98VerbindungUnterbrochen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TimerPortPrüfen.Start()
    End Sub

    Private Sub TimerPortPrüfen_Tick(sender As Object, e As EventArgs) Handles TimerPortPrüfen.Tick
        If Not F01Haupt.SerialPort1.IsOpen OrElse F01Haupt.SerialPort1.BytesToRead > 0 Then
            Close()
        End If
    End Sub

    Private Sub F98VerbindungUnterbrochen_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        TimerPortPrüfen.Stop()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Timer_U15_ist_verbunden is reloaded with Timeoutwartezeit_10sec before Close, so the
        ' counter restarts from its full value.
        Timer_U15_ist_verbunden = Timeoutwartezeit_10sec
        Close()

    End Sub

    Private Sub Lppm_Click(sender As Object, e As EventArgs) Handles Lppm.Click

    End Sub
End Class
