' Backs up and restores a device's parameter table through a CSV file, with the module-level array
' EEPROMArrayU19 as the shared store. On load the form fills that array from the grid
' Parameterliste.ParListe and builds a default file name from the serial number found there.
' Export fills the array again from the grid, writes rows 0 to 99 as "index;name;value" to a file
' name made unique beforehand, and checks how many rows stayed empty. Restore reads a CSV back
' into the array and lets this form's Timer1 send one starred parameter per tick through
' ETNeuerWert_EnterPressed_PPP. While the array is being filled or sent, the main form's Timer1 is
' switched off and switched back on afterwards.
Imports System.IO
Imports System.IO.Ports
Imports ElneTra.M99GV

Public Class F80EEPROM_U19SB

    Private Warten As Long
    ''' <summary>
    ''' Row cursor into EEPROMArrayU19 for the restore pass; the write button sets it to 0 and each
    ''' Timer1 tick moves it on until it passes 99.
    ''' </summary>
    Private Index_array As Long

    Public StatusLogging As Integer
    Public DateinameMitPfad As String
    Private filePath As String
    Private fileName As String
    Private Sekunden_BisZumSchreiben As Integer
    Private RecNr As Integer

    ''' <summary>
    ''' Each of the 366 entries starts as today at 23:59.
    ''' </summary>
    Private Startzeit_Array() As Date = Enumerable.Repeat(Date.Today.Add(New TimeSpan(23, 59, 0)), 366).ToArray()
    Private Endezeit_Array() As Date = Enumerable.Repeat(Date.Today.Add(New TimeSpan(23, 59, 0)), 366).ToArray()

    Private IndexLogTage As Integer
    Private wartezeitTS As TimeSpan
    Private läuft As Boolean = False
    Private Sub F80EEPROM_U19SB_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'EEPROM-Werten lesen
        Call_seriennummer_suchen(Parameterliste.ParListe)  '-> Call_seriennummer_suchen()
        ' SN is padded to nine digits, so without a row 39 the name becomes
        ' "U19-SB_SN000999999.CSV".
        TFilename1.Text = "U19-SB_SN" + SN.ToString("D9") + ".CSV"
        Lok.Visible = False
        FertigUndSchließen.Visible = False
    End Sub

    Private SN As Integer
    ''' <summary>
    ''' Takes the serial number from the third cell of the row whose first cell is 39, or keeps
    ''' 999999 if no such row exists. The same pass copies the second and third cells of each row
    ''' into columns 1 and 2 of EEPROMArrayU19, with the first cell as the row index.
    ''' </summary>
    Public Sub Call_seriennummer_suchen(dataGridView As DataGridView)
        SN = 999999
        For Each row As DataGridViewRow In dataGridView.Rows
            If Not row.IsNewRow Then
                Dim values = row.Cells.Cast(Of DataGridViewCell)().Select(Function(cell) If(cell.Value IsNot Nothing, cell.Value.ToString(), ""))
                ' Appending "X" makes an empty value compare equal to "X", so the check below runs
                ' only for rows with a first cell.
                If values(0) & "X" <> "X" Then
                    If values(0) = 39 Then
                        SN = values(2)
                    End If
                End If
                If Not String.IsNullOrEmpty(values(0)) Then
                    EEPROMArrayU19(1, values(0)) = values(1)
                    EEPROMArrayU19(2, values(0)) = values(2)
                End If
            End If
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub LPath_DoubleClick(sender As Object, e As EventArgs) Handles LPath.DoubleClick
        Dim folderDialog As New FolderBrowserDialog()
        folderDialog.SelectedPath = LPath.Text
        If folderDialog.ShowDialog() = DialogResult.OK Then
            LPath.Text = folderDialog.SelectedPath
        End If
    End Sub

    Private Sub EEPROM_READ_Click(sender As Object, e As EventArgs) Handles EEPROM_READ.Click
        ' Picks a free file name first, which also fills TEffektiverDateiname, the text the export
        ' then writes to.
        Call_DateinamePrüfen(LPath.Text, TFilename1.Text)
        CALL_ExportToCSV(Parameterliste.ParListe, TEffektiverDateiname.Text)
    End Sub

    ''' <summary>
    ''' Resets rows 0 to 100 to their own index in column 0 and "X" in columns 1 to 4, then overlays
    ''' names and values from the grid. Grid rows whose first cell is empty leave their slots at
    ''' "X", and the X count later checks the result.
    ''' </summary>
    Public Sub CALL_ExportToCSV(dataGridView As DataGridView, filePath As String)
        ' The main timer stays off while the shared array is rebuilt and comes back on before the
        ' file is written.
        F01Haupt.Timer1.Enabled = False

        For index As Long = 0 To 100
            EEPROMArrayU19(0, index) = index
            EEPROMArrayU19(1, index) = "X"
            EEPROMArrayU19(2, index) = "X"
            EEPROMArrayU19(3, index) = "X"
            EEPROMArrayU19(4, index) = "X"
        Next
        '============================================================================================
        For Each row As DataGridViewRow In dataGridView.Rows
            If Not row.IsNewRow Then
                Dim values = row.Cells.Cast(Of DataGridViewCell)().Select(Function(cell) If(cell.Value IsNot Nothing, cell.Value.ToString(), ""))
                If Not String.IsNullOrEmpty(values(0)) Then
                    EEPROMArrayU19(1, values(0)) = values(1)
                    EEPROMArrayU19(2, values(0)) = values(2)
                End If
            End If
        Next
        '============================================================================================
        F01Haupt.Timer1.Enabled = True
        '--------------------------------------------------------
        Dim anzahlXwerte As Long = 0
        Dim anzahlParameter As Long = 0
        Dim anzahlSternchenParameter As Long = 0

        Try
            Using writer As New StreamWriter(filePath) ' Die Datei wird standardmäßig geöffnet oder überschrieben
                ' Only rows 0 to 99 go to the file, although row 100 was also reset above.
                For index As Long = 0 To 99
                    writer.WriteLine(EEPROMArrayU19(0, index) & ";" &
                                     EEPROMArrayU19(1, index) & ";" &
                                     EEPROMArrayU19(2, index))
                    ' A row still at "X" had no grid entry. Every other row counts as a parameter,
                    ' and those whose name starts with "*" also count as configuration parameters.
                    If EEPROMArrayU19(1, index) = "X" Then
                        anzahlXwerte = anzahlXwerte + 1
                    Else
                        If EEPROMArrayU19(1, index).StartsWith("*") Then
                            anzahlSternchenParameter = anzahlSternchenParameter + 1
                        End If
                        anzahlParameter = anzahlParameter + 1
                    End If
                Next
            End Using

            ' Success requires 15, 16, 84 or 85 empty rows; for example 85 named rows and 15 empty
            ' rows give the success message, while 80 and 20 give the error message.
            If anzahlXwerte = 15 Or anzahlXwerte = 85 Or anzahlXwerte = 16 Or anzahlXwerte = 84 Then
                MsgBox("Data has been successfully exported to the CSV file. (" & anzahlSternchenParameter & " configuration parameters.)")
            Else
                MsgBox("Error number parameters!, Parameter = " & anzahlParameter & "(85) ,Empty parameters = " & anzahlXwerte & "(15)")
            End If

        Catch ex As Exception
            ' Every exception from opening or writing the file lands here, not only a locked file,
            ' so its own message is shown too.
            MessageBox.Show(filePath & " is locked! (opened in Excel?)" & vbNewLine & ex.Message, "Data was not saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Restores a CSV into the device: the array is loaded, the value in row 7 goes out first as
    ''' parameter 8, and then Timer1 walks the rest.
    ''' </summary>
    Private Sub U19SBEEPROMSchreiben_Click(sender As Object, e As EventArgs) Handles U19SBEEPROMSchreiben.Click
        If Call_ReadCSVIntoArray(TDateiZumSchreibenInsEEPROM.Text) Then
            F01Haupt.Timer1.Enabled = False ' Timer (Msg-senden/empfangen) ausschalten
            ' Column 2 of row 7 is parsed as a Double and stored in a Long, so a fraction is
            ' rounded. A zero clears Flag_EMK_Direkt and any other value sets it, before that
            ' value is sent.
            Dim WertEMKDirekt As Long = Double.Parse(EEPROMArrayU19(2, 7))
            If WertEMKDirekt = 0 Then
                Flag_EMK_Direkt = False
            Else
                Flag_EMK_Direkt = True
            End If
            IndexDesBearbeitetenWerts = 8
            ETNeuerWert_EnterPressed_PPP(WertEMKDirekt)
            ' Restarting at row 0 begins a fresh pass for the Timer1 tick handler.
            Index_array = 0
            Timer1.Enabled = True
            TMonitor.Text = ""
            LRestoreStatus.Text = "start"
        End If
    End Sub

    ''' <summary>
    ''' Fills columns 0 to 2 of EEPROMArrayU19 with the first three fields of each line. Rows are
    ''' filled in file order, not by the index in the first field, and at most 100 are read. Returns
    ''' False and shows a message on any exception, so callers start nothing on failure.
    ''' </summary>
    Public Function Call_ReadCSVIntoArray(filePath As String) As Boolean
        Try

            Using reader As New StreamReader(filePath)
                Dim rowIndex As Integer = 0

                ' Kopfzeile überspringen
                reader.ReadLine().Split(";"c)

                ' Datenzeilen lesen
                While Not reader.EndOfStream AndAlso rowIndex < 100
                    ' A line with fewer than three fields is skipped without moving rowIndex, so
                    ' the next valid line takes its slot.
                    Dim line As String = reader.ReadLine()
                    Dim values As String() = line.Split(";"c)

                    ' Sicherstellen, dass mindestens 3 Werte vorhanden sind
                    If values.Length >= 3 Then
                        For colIndex = 0 To 2
                            EEPROMArrayU19(colIndex, rowIndex) = values(colIndex)
                        Next
                        rowIndex += 1
                    End If
                End While
            End Using


            Return True

        Catch ex As Exception
            ' Appending "X" turns an empty or missing path into exactly "X", which picks the "No
            ' file selected" message.
            If filePath & "X" = "X" Then
                MessageBox.Show(filePath & "No file selected", "Error opening file", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(filePath & " file does not exist or is locked! (opened in Excel?)", "Error opening file", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Finds a path that does not exist yet by adding " (1)", " (2)" and so on before the
    ''' extension. For example, if "A.CSV" and "A (1).CSV" exist, the result is "A (2).CSV".
    ''' </summary>
    Public Sub Call_DateinamePrüfen(folderPath As String, baseFileName As String)
        Dim filePath As String = Path.Combine(folderPath, baseFileName)
        Dim counter As Long = 1
        Dim NewFilePath As String

        ' Überprüfen, ob die Datei bereits existiert
        NewFilePath = filePath
        While System.IO.File.Exists(NewFilePath)
            ' Wenn die Datei existiert, einen Zähler vor der Endung anfügen
            Dim baseFileNameWithoutExtension As String = Path.GetFileNameWithoutExtension(filePath)
            Dim fileExtension As String = Path.GetExtension(filePath)
            ' The counter is always applied to the original name, so names do not pile up as "A
            ' (1) (2)".
            NewFilePath = Path.Combine(Path.GetDirectoryName(filePath), baseFileNameWithoutExtension & " (" & counter & ")" & fileExtension)
            counter += 1
        End While
        TEffektiverDateiname.Text = NewFilePath
        ' The new file also becomes the restore source, so a file just exported can be written
        ' back without choosing it again.
        TDateiZumSchreibenInsEEPROM.Text = NewFilePath
    End Sub

    Private Sub LExplorerÖffnen_Click(sender As Object, e As EventArgs) Handles LExplorerÖffnen.Click
        ' Pfad an den Explorer übergeben und starten
        Process.Start("explorer.exe", LPath.Text)
    End Sub

    ''' <summary>
    ''' Sends at most one parameter per tick. The loop skips rows without a name or without a
    ''' leading "*" until it reaches one to send. ParameterCount and SternchenIndex are Static, so
    ''' they keep their values between ticks and are reset only when the pass ends.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Static ParameterCount As Long = 0
        Static SternchenIndex As Long = -1
        Dim dZahl As Double

        Do
            ' Parameter 39 is held back during the pass and written last, from the row remembered
            ' in SternchenIndex, if the file has one. After that the main timer is switched back on.
            If Index_array > 99 Then
                IndexDesBearbeitetenWerts = 39
                If SternchenIndex >= 0 Then ETNeuerWert_EnterPressed_PPP(Double.Parse(EEPROMArrayU19(2, SternchenIndex)))
                Timer1.Enabled = False
                LRestoreStatus.Text = "complete " & Index_array
                FertigUndSchließen.Text = vbNewLine & ParameterCount & vbNewLine & " Parameter was written into the device EEPROM!"
                FertigUndSchließen.Visible = True
                Lok.Visible = True
                ParameterCount = 0
                SternchenIndex = -1
                F01Haupt.Timer1.Enabled = True
                Exit Sub
            End If
            LRestoreStatus.Text = "write " & Index_array
            If String.IsNullOrEmpty(EEPROMArrayU19(1, Index_array)) Then
                Index_array = Index_array + 1
            Else
                If EEPROMArrayU19(1, Index_array).StartsWith("*") Then
                    ' Counted before the checks below, so starred rows that are skipped or held
                    ' back are included in the final count as well.
                    ParameterCount += 1
                    ' The parameter number comes from column 0 of the row, not from the row
                    ' position.
                    IndexDesBearbeitetenWerts = EEPROMArrayU19(0, Index_array)
                    '-------------------------------------------------------------------------------------
                    If IndexDesBearbeitetenWerts = 39 Then
                        SternchenIndex = Index_array
                        Index_array = Index_array + 1
                        Continue Do
                    End If
                    '-------------------------------------------------------------------------------------
                    If IndexDesBearbeitetenWerts = 27 Then ''rt100 eigene Marke 1='1'  2='2'
                        Index_array = Index_array + 1
                        Continue Do
                    End If
                    '-------------------------------------------------------------------------------------
                    If IndexDesBearbeitetenWerts = 28 Then ''rt100 eigene Marke 1W=PHYWERT1W  2W=PHYWERT2W
                        Index_array = Index_array + 1
                        Continue Do
                    End If
                    '-------------------------------------------------------------------------------------
                    If IndexDesBearbeitetenWerts = 42 Then ''TP FILTER '@'usb printer
                        Index_array = Index_array + 1
                        Continue Do
                    End If
                    '-------------------------------------------------------------------------------------
                    If IndexDesBearbeitetenWerts = 44 Then ''DISPLAY FILTER '@'usb printer
                        Index_array = Index_array + 1
                        Continue Do
                    End If
                    '-------------------------------------------------------------------------------------

                    If IndexDesBearbeitetenWerts = 52 Then ''Datum_anpassen
                        Index_array = Index_array + 1
                        Continue Do
                    End If
                    '-------------------------------------------------------------------------------------
                    If IndexDesBearbeitetenWerts = 67 Then ''Beep normal/alarm
                        Index_array = Index_array + 1
                        Continue Do
                    End If
                    '-------------------------------------------------------------------------------------
                    'Schwellenwert_max is umgerechnet in Widerstand (float)
                    If IndexDesBearbeitetenWerts = 68 Then ''Schwellenwert_max 
                        ' The value is taken from column 1 from the tenth character on, with "."
                        ' replaced by ",". TryParse uses the current culture, so with a comma
                        ' decimal separator the text "2.5" becomes 2.5, and after the
                        ' multiplication below 2500000. If parsing fails, dZahl is 0.
                        Double.TryParse(EEPROMArrayU19(1, Index_array).Substring(9).Replace(".", ","), dZahl)

                        dZahl = dZahl * 1000000  '-> eeprom-wert
                        ETNeuerWert_EnterPressed_PPP(dZahl)
                        Index_array = Index_array + 1
                        ' Exit Do ends the tick after one send, so the next parameter goes out on
                        ' the next tick.
                        Exit Do

                    End If
                    '-------------------------------------------------------------------------------------
                    'Schwellenwert_min is umgerechnet in Widerstand (float)
                    If IndexDesBearbeitetenWerts = 69 Then ''Schwellenwert_min
                        ' Same conversion as for 68: with a comma culture the text "0.1" becomes
                        ' 100000 after the multiplication.
                        Double.TryParse(EEPROMArrayU19(1, Index_array).Substring(9).Replace(".", ","), dZahl)

                        dZahl = dZahl * 1000000  '-> eeprom-wert
                        ETNeuerWert_EnterPressed_PPP(dZahl)
                        Index_array = Index_array + 1
                        Exit Do
                    End If
                    '-------------------------------------------------------------------------------------
                    If IndexDesBearbeitetenWerts = 81 Then ''PPP_ERWEITERUNG1
                        Index_array = Index_array + 1
                        Continue Do
                    End If
                    '-------------------------------------------------------------------------------------
                    If IndexDesBearbeitetenWerts = 85 Then ''x_winkel_anpassen
                        Index_array = Index_array + 1
                        Continue Do
                    End If
                    '-------------------------------------------------------------------------------------
                    If IndexDesBearbeitetenWerts = 86 Then ''y_winkel_anpassen
                        Index_array = Index_array + 1
                        Continue Do
                    End If
                    '-------------------------------------------------------------------------------------

                    If IndexDesBearbeitetenWerts = 91 Then ''RAUSCHUNTERDRÜCKUNG TABELLE SPEICHERN
                        Index_array = Index_array + 1
                        Continue Do
                    End If
                    '-------------------------------------------------------------------------------------
                    If IndexDesBearbeitetenWerts = 95 Then ''T1_POINTER
                        Index_array = Index_array + 1
                        Continue Do
                    End If
                    '-------------------------------------------------------------------------------------
                    If IndexDesBearbeitetenWerts = 98 Then ''Minute_alt
                        Index_array = Index_array + 1
                        Continue Do
                    End If
                    '-------------------------------------------------------------------------------------
                    ETNeuerWert_EnterPressed_PPP(Double.Parse(EEPROMArrayU19(2, Index_array)))
                    Index_array = Index_array + 1
                    Exit Do

                Else
                    Index_array = Index_array + 1
                End If
            End If

        Loop
    End Sub

    Private Sub TDateiZumSchreibenInsEEPROM_TextChanged(sender As Object, e As EventArgs) Handles TDateiZumSchreibenInsEEPROM.TextChanged

    End Sub

    ''' <summary>
    ''' Lets the user choose the restore file, starting in the folder shown in LPath.
    ''' </summary>
    Private Sub TDateiZumSchreibenInsEEPROM_DoubleClick(sender As Object, e As EventArgs) Handles TDateiZumSchreibenInsEEPROM.DoubleClick
        Dim dialog As New OpenFileDialog()
        dialog.Title = "Open EEPROM-File"
        dialog.Filter = "CSV (*.CSV)|*.CSV|   (*.*)|*.*"
        dialog.FilterIndex = 1
        dialog.InitialDirectory = LPath.Text
        If dialog.ShowDialog() = DialogResult.OK Then
            TDateiZumSchreibenInsEEPROM.Text = dialog.FileName
        End If
    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click

    End Sub

    Private Sub FertigUndSchließen_Click(sender As Object, e As EventArgs) Handles FertigUndSchließen.Click

    End Sub

    ''' <summary>
    ''' Closes this form and the parameter list, then has the main form open the COM port again.
    ''' </summary>
    Private Sub Lok_Click(sender As Object, e As EventArgs) Handles Lok.Click
        Me.Close()
        Parameterliste.Close()
        F01Haupt.Call_ComPortÖffnen()
    End Sub
End Class
