' Stand-in for Windows Explorer: ElneTra's "Explorer" buttons call
' Process.Start("explorer.exe", folder), and Mono runs the explorer.exe it finds on PATH. This one
' shows a window listing the files of the folder it is given.
Module Explorer
    Sub Main(args As String())
        Dim folder = If(args.Length > 0, String.Join(" ", args), Environment.CurrentDirectory)
        Dim list As New ListBox With {.Dock = DockStyle.Fill}
        If IO.Directory.Exists(folder) Then
            list.Items.AddRange(IO.Directory.GetFileSystemEntries(folder).Select(Function(f) IO.Path.GetFileName(f)).OrderBy(Function(f) f).ToArray())
        End If
        Dim window As New Form With {.Text = folder, .Width = 500, .Height = 400}
        window.Controls.Add(list)
        Application.Run(window)
    End Sub
End Module
