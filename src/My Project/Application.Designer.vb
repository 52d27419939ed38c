Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ElneTra.F01Haupt
        End Sub
    End Class
End Namespace
