''' <summary>
''' Asks for a time and writes it, or the text "immediately" or "endless", into the start or end
''' label on F04Logging, then closes. The form's Text decides which label is written.
''' </summary>
Public Class F90Timepicker

    Private Sub F90Timepicker_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DateTimePicker.Format = DateTimePickerFormat.Time
        DateTimePicker.ShowUpDown = True


    End Sub

    Private Sub LOK_Click(sender As Object, e As EventArgs) Handles LOK.Click
        ' Anything other than the exact caption "Start time" counts as the end-time case.
        If Text = "Start time" Then
            F04Logging.LStartzeit.Text = DateTimePicker.Text
        Else
            F04Logging.LEndezeit.Text = DateTimePicker.Text
        End If
        Me.Close()
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        If Text = "Start time" Then
            F04Logging.LStartzeit.Text = "immediately"
        Else
            F04Logging.LEndezeit.Text = "endless"
        End If
        Me.Close()
    End Sub

    Private Sub LClose_Click(sender As Object, e As EventArgs) Handles LClose.Click
        Me.Close()
    End Sub
End Class
