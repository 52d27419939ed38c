''' <summary>
''' Displays, once when the form loads, the application's startup folder and the log file path held
''' in M99GV.Logdatei_Path, each in its own text box.
''' </summary>
Public Class F99AppStatus
    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click

    End Sub

    ''' <summary>
    ''' Both paths are read only on load; later changes appear after reopening.
    ''' </summary>
    Private Sub F99AppStatus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' StartupPath is the folder holding the executable, not the current working directory.
        TAppPath.Text = Application.StartupPath
        TLogdatei_Path.Text = M99GV.Logdatei_Path
    End Sub

    Private Sub LLogPath_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Sub TLogdatei_Path_TextChanged(sender As Object, e As EventArgs) Handles TLogdatei_Path.TextChanged

    End Sub
End Class
