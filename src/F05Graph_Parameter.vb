''' <summary>
''' Graph settings: the Y ranges for ppm, Log and temperature and the span of the X axis. The
''' values are kept in the settings file by SettingsModule.
''' </summary>
Public Class F05Graph_Parameter

    Private Sub LOK_Click(sender As Object, e As EventArgs) Handles LOK.Click
        InitializeChart()
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
