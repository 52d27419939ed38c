Public Class F98VerbindungUnterbrochen

    Private Sub F98VerbindungUnterbrochen_Load(sender As Object, e As EventArgs) Handles MyBase.Load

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
