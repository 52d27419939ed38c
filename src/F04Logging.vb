''' <summary>
''' Logging settings: folder, file name, interval and the start and end times picked in
''' F90Timepicker. SettingsModule keeps them in the settings file.
''' </summary>
Public Class F04Logging

    Private Sub LPath_DoubleClick(sender As Object, e As EventArgs) Handles LPath.DoubleClick
        Dim folderDialog As New FolderBrowserDialog()
        folderDialog.SelectedPath = LPath.Text
        If folderDialog.ShowDialog() = DialogResult.OK Then
            LPath.Text = folderDialog.SelectedPath
        End If
    End Sub

    Private Sub LStartzeit_Click(sender As Object, e As EventArgs) Handles LStartzeit.Click
        F90Timepicker.Text = "Start time"
        F90Timepicker.ShowDialog()
    End Sub

    Private Sub LEndezeit_Click(sender As Object, e As EventArgs) Handles LEndezeit.Click
        F90Timepicker.Text = "End time"
        F90Timepicker.ShowDialog()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
