''' <summary>
''' Shows serial traffic in two list views, one for received data and one for sent data, and stamps
''' each line with the time of day. Callers pass raw text to the public read and write entry points.
''' Both share one routine that splits the text into lines, filters them, appends them, trims each
''' list to 400 rows and scrolls toward the newest row. Labels toggle the shared flags ComReadPause
''' and ComWritePause and redraw their captions. Buttons copy a list to the clipboard as
''' tab-separated text or clear it.
''' </summary>
Public Class F06ComMonitor
#Region "declarations"

#End Region

#Region "Initalizator"
    Private Sub F06ComMonitor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Captions are drawn from the current flag values on load, so they match a pause state
        ' that was set before the form opened.
        Call SetLReadPause()
        Call SetLWritePause()
    End Sub
    Public Sub Call_Initialisieren(lView As ListView)
        lView.Items.Clear()
    End Sub
#End Region

#Region "logic functions"
    Public Sub Call_ListComRead(comData As String)
        Call Call_SetListItem(comData, Me.ComListRead, 0)
    End Sub
    Public Sub Call_ListComWrite(comData As String)
        Call Call_SetListItem(comData, Me.ComListWrite, 1)
    End Sub
    Private Sub Call_SetListItem(comData As String, lView As ListView, type As Int16)
        Dim separator As String
        Dim comLines() As String
        ' Type 0 (read) splits on CR LF and any other type splits on LF alone; empty pieces are
        ' dropped, so "a" CR LF CR LF "b" yields two lines.
        If type = 0 Then separator = vbCrLf Else separator = vbLf
        'new read data have to start with > and end with < 
        comLines = comData.Split(New String() {separator}, StringSplitOptions.RemoveEmptyEntries)
        For Each x As String In comLines
            ' And binds tighter than Or, so read lines are kept only when framed by > and <, while
            ' every write line (type 1) is kept.
            If (x.EndsWith("<") And x.StartsWith(">") Or type = 1) Then 'write list next line
                'insert list dimensionedVariable
                Dim lItem(2) As String
                lItem(0) = x
                lItem(1) = Date.Now.TimeOfDay.ToString
                lView.Items.Add(New ListViewItem(lItem))
                'remove oldest item when limit reached
                If lView.Items.Count > 400 Then
                    lView.Items.RemoveAt(0)
                End If
            End If
        Next
        ' Once more than 20 rows exist, TopItem is set to the last row so the view follows new
        ' entries.
        If lView.Items.Count > 20 Then
            lView.TopItem = lView.Items.Item(lView.Items.Count - 1)
        End If
    End Sub
    Private Sub Call_DeleteItems(lView As ListView, count As Integer)
        ' If count exceeds the rows present, RemoveAt throws and the catch clears the whole list
        ' instead.
        Try
            For x As Integer = 0 To count - 1
                lView.Items.RemoveAt(0)
            Next
        Catch ex As Exception
            Call Call_Initialisieren(lView)
        End Try
    End Sub
    Private Sub Call_CopyToClipboard(lView As ListView)
        Dim lbData As String = ""
        For x As Integer = 0 To lView.Items.Count - 1
            ' Each row becomes text, tab, time, CR LF; reading subitem 1 needs every row to have
            ' its time column.
            lbData = lbData & lView.Items(x).SubItems.Item(0).Text & vbTab & lView.Items(x).SubItems.Item(1).Text & vbCrLf
        Next
        ' An empty list leaves the clipboard unchanged.
        If Not lbData = "" Then My.Computer.Clipboard.SetText(lbData)
    End Sub
#End Region

#Region "action and button functions"
    Private Sub LReadPause_Click(sender As Object, e As EventArgs) Handles LReadPause.Click
        ' Flips the flag; the caption shows the action a click will take next.
        If ComReadPause = True Then ComReadPause = False Else ComReadPause = True
        Call SetLReadPause()
    End Sub
    Private Sub SetLReadPause()
        If ComReadPause = False Then
            Me.LReadPause.Text = "Pause"
            Me.LReadPause.ForeColor = System.Drawing.Color.Black
        Else
            Me.LReadPause.Text = "Continue"
            Me.LReadPause.ForeColor = System.Drawing.Color.OrangeRed
        End If
    End Sub
    Private Sub LWritePause_Click(sender As Object, e As EventArgs) Handles LWritePause.Click
        If ComWritePause = True Then ComWritePause = False Else ComWritePause = True
        Call SetLWritePause()
    End Sub
    Private Sub SetLWritePause()
        If ComWritePause = False Then
            Me.LWritePause.Text = "Pause"
            Me.LWritePause.ForeColor = System.Drawing.Color.Black
        Else
            Me.LWritePause.Text = "Continue"
            Me.LWritePause.ForeColor = System.Drawing.Color.OrangeRed
        End If
    End Sub
    Private Sub BReadCopy_Click(sender As Object, e As EventArgs) Handles BReadCopy.Click
        Call Call_CopyToClipboard(Me.ComListRead)
    End Sub
    Private Sub BWriteCopy_Click(sender As Object, e As EventArgs) Handles BWriteCopy.Click
        Call Call_CopyToClipboard(Me.ComListWrite)
    End Sub
    Private Sub LReadClear_Click(sender As Object, e As EventArgs) Handles LReadClear.Click
        Me.ComListRead.Items.Clear()
    End Sub
    Private Sub LWriteClear_Click(sender As Object, e As EventArgs) Handles LWriteClear.Click
        Me.ComListWrite.Items.Clear()
    End Sub
    Private Sub F06ComMonitor_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closing the form sets both flags to true, so both lists start paused the next time the
        ' form opens.
        ComWritePause = True : ComReadPause = True
    End Sub
#End Region

End Class
