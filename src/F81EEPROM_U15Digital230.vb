' Reads a device's parameters group by group into the shared EP entries, saves them as a
' semicolon-separated CSV, and can write starred values from such a CSV back to the device.
' Reading is a step-wise state machine: EEPROM_READ_Click picks a free file name and writes the
' header, then sets EEpromReadStateMaschineU15digital230 to 1, and each call of
' Call_StateMaschineU15digital230 advances one step until all groups are collected and appended to
' the file. Writing loads the CSV into EP, pauses F01Haupt.Timer1, and lets
' Timer1_Write_U15Digital230 send values in three passes ordered by restore class a, b, then c.
' Both directions share EP, Parameterliste.ParListe and the global state variables.
Imports System.IO
Public Class F81EEPROM_U15Digital230

    Dim Warten As Long
    Dim Index_array As Long
    Public StatusLogging As Integer
    Public DateinameMitPfad As String
    Dim filePath As String
    Dim fileName As String
    Dim Sekunden_BisZumSchreiben As Integer
    Dim RecNr As Integer
    Dim Startzeit_Array() As Date = Enumerable.Repeat(Date.Today.Add(New TimeSpan(23, 59, 0)), 366).ToArray()
    Dim Endezeit_Array() As Date = Enumerable.Repeat(Date.Today.Add(New TimeSpan(23, 59, 0)), 366).ToArray()
    Dim IndexLogTage As Integer
    Dim wartezeitTS As TimeSpan
    Dim läuft As Boolean = False
    Dim SN As Integer
    Dim aktPGr As Long 'Aktueller Parametergruppe U15Digital230 Nachrichten schreiben

    Private Sub F81EEPROM_U15Digital230_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Call_seriennummer_suchen(Parameterliste.ParListe)
        ' The serial number is padded to nine digits, e.g. SN 1234 gives
        ' "U15Digital230_SN000001234.CSV", and 999999 when no matching row exists.
        TFilename1.Text = "U15Digital230_SN" & SN.ToString("D9") & ".CSV"
        Lok.Visible = False
        FertigUndSchließen.Visible = False
    End Sub

    ''' <summary>
    ''' Scans every filled row of the grid for one whose first cell equals 39 and takes the third
    ''' cell as SN; if several rows match, the last one wins.
    ''' </summary>
    Sub Call_seriennummer_suchen(ByVal dataGridView As DataGridView)
        SN = 999999
        For Each row As DataGridViewRow In dataGridView.Rows

            ' Gehe durch jede Zeile des DataGridView
            If Not row.IsNewRow Then
                ' Hole die Werte aller Zellen
                Dim cellValues = row.Cells.Cast(Of DataGridViewCell)().Select(Function(cell) If(cell.Value IsNot Nothing, cell.Value.ToString(), ""))

                ' Überprüfe, ob der Wert in der ersten Zelle nicht null ist
                If CStr(row.Cells(0).Value) & "X" <> "X" AndAlso CDbl(cellValues.ElementAtOrDefault(0)) = 39 Then
                    ' Registrierte Zeile auswerten oder speichern
                    SN = cellValues.ElementAtOrDefault(2)
                End If
            End If
        Next
        Exit Sub
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub LPath_DoubleClick(sender As Object, e As EventArgs) Handles LPath.DoubleClick
        Dim fbd As New FolderBrowserDialog()
        fbd.SelectedPath = LPath.Text
        If fbd.ShowDialog() = DialogResult.OK Then
            LPath.Text = fbd.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' The header must be written first: the state machine later only appends, and a failed header
    ''' write leaves the machine idle.
    ''' </summary>
    Private Sub EEPROM_READ_Click(sender As Object, e As EventArgs) Handles EEPROM_READ.Click
        Call Call_DateinamePrüfen(LPath.Text, TFilename1.Text)
        If Funktion_Schreibe_Kopf() = True Then
            EEpromReadStateMaschineU15digital230 = 1
        End If
    End Sub

    ''' <summary>
    ''' Each call does one step and returns, so the caller must keep calling it until the state
    ''' returns to 0; h is Static so the wait count survives between calls.
    ''' </summary>
    Public Sub Call_StateMaschineU15digital230()
        Static h As Long

        Select Case EEpromReadStateMaschineU15digital230

            Case 1 'EEPROM lesen
                ' Every entry is reset to "nb" so that Call_Pargruppe_Ins_Array can tell first
                ' sightings apart and the CSV marks unread parameters.
                For i As Long = 0 To 1000
                    EP(i).PNr = i
                    EP(i).Bez = "nb"
                    EP(i).Wert = "nb"
                    EP(i).Format = "nb"
                    EP(i).Restore = "nb"
                    EP(i).Gruppe = "nb"
                Next
                aktPGr = 0
                Anz_EEPROM_par = 0
                EEpromReadStateMaschineU15digital230 = 2
                LAnzStatusStatemaschine.Text = "Status: Init"

            Case 2    'Parametergruppe anfordern
                ' Requests group aktPGr; the reply is expected in the second grid row with 95 in
                ' the first cell and the group number in the third.
                F01Haupt.SendeBefehl_TxxxT(95, aktPGr)
                h = 0
                EEpromReadStateMaschineU15digital230 = 3

            Case 3 'Warten auf Antwort
                Dim x = Parameterliste.ParListe.Rows(1).Cells(0).Value
                Dim y = Parameterliste.ParListe.Rows(1).Cells(2).Value
                If x = 95 And y = aktPGr Then
                    EEpromReadStateMaschineU15digital230 = 4
                    h = 0
                Else
                    h = h + 1
                    ' After 21 calls without a matching reply the request is sent again by
                    ' returning to state 2, with no limit on retries.
                    If h > 20 Then
                        EEpromReadStateMaschineU15digital230 = 2
                    End If
                End If
                LAnzStatusStatemaschine.Text = "Status: Request par. group " & h

            Case 4 ' 3 Pakete empfangen und auswerten (Wird weiter oben schon ausgeführt)
                AnzParPakete = 0
                EEpromReadStateMaschineU15digital230 = 5

            Case 5 'Warten auf Antwort
                ' AnzParPakete is zeroed in state 4, and the group is copied only once it exceeds
                ' 3, so at least four packets must have arrived.
                If AnzParPakete > 3 Then
                    Call Call_Pargruppe_Ins_Array(aktPGr)
                    EEpromReadStateMaschineU15digital230 = 6
                End If
                LAnzStatusStatemaschine.Text = "Status: Read parameters " & h

            Case 6
                aktPGr = aktPGr + 1
                EEpromReadStateMaschineU15digital230 = 7

            Case 7 'Soll entscheiden, ob alle Pargruppen abgearbeitet sind.
                ' Groups 0 through 29 are read, so 30 requests in total; then the machine stops at
                ' 0 before the file is written.
                If aktPGr > 29 Then
                    EEpromReadStateMaschineU15digital230 = 0
                    Call Call_Array_in_CSV_speichern()
                    Media.SystemSounds.Hand.Play()
                    LAnzStatusStatemaschine.Text = "Status: finished!"
                Else
                    EEpromReadStateMaschineU15digital230 = 2
                End If
        End Select

        LAnzParGruppe.Text = "Parameter group: " & aktPGr
        LAnz_Parameter.Text = "Number of parameters: " & Anz_EEPROM_par

    End Sub

    ''' <summary>
    ''' Uses each row's parameter number as the EP index and copies name, value, format and restore
    ''' flag from the grid.
    ''' </summary>
    Sub Call_Pargruppe_Ins_Array(aktPGr As Long)

        Dim i As Long

        For Each row As DataGridViewRow In Parameterliste.ParListe.Rows

            ' Rows with an empty first cell are skipped, since they give no index.
            If Not row.IsNewRow AndAlso Not String.IsNullOrEmpty(CStr(row.Cells(0).Value)) Then
                'Parameternummer, wird als Arrayzeile genutzt
                i = CLng(row.Cells(0).Value)

                'Übersetzen
                EP(i).PNr = CStr(i)

                'Anzahl EEPROM-Variablen
                If EP(i).Bez = "nb" Then Anz_EEPROM_par = Anz_EEPROM_par + 1

                'Bezeichnung
                EP(i).Bez = CStr(row.Cells(1).Value)

                'Wert
                EP(i).Wert = CStr(row.Cells(2).Value)

                'Format
                EP(i).Format = CStr(row.Cells(3).Value)

                'Restore-Backup
                EP(i).Restore = CStr(row.Cells(4).Value)


                'Gruppierung der Parameter für das CSV-File
                If i = 0 Or i = 1 Or i = 95 Then
                    EP(i).Gruppe = "P.."
                ElseIf EP(i).Gruppe = "nb" Then
                    EP(i).Gruppe = "P" & aktPGr
                Else
                    EP(i).Gruppe = EP(i).Gruppe & " / P" & aktPGr
                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Opens with append False, so an existing file at that path is emptied; any exception, such as
    ''' a locked file, shows the message and returns False.
    ''' </summary>
    Function Funktion_Schreibe_Kopf() As Boolean

        Try
            Using writer As New StreamWriter(TEffektiverDateiname.Text, False) 'Overwrite if exist

                writer.WriteLine("ParNr;Bezeichnung;Wert;Format;Restore;Gruppe;Erstellt " & Date.Now())
                Return True
            End Using
        Catch
            MessageBox.Show(TEffektiverDateiname.Text & " is locked! (Path wrong or opened in Excel?)", "Data was not saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Appends entries 0 to 999 to the file that Funktion_Schreibe_Kopf created, then three summary
    ''' lines, and counts parameters on the way.
    ''' </summary>
    Sub Call_Array_in_CSV_speichern()

        Dim AnzP1000neu As Long
        Dim AnzP1000bez As Long
        Dim AnzPorg As Long
        Dim AnzzRestore As Long

        Try
            Using writer As New StreamWriter(TEffektiverDateiname.Text, True)
                For i As Integer = 0 To 999

                    'Restore-Backup löschen, wenn das Flag z durch ein vorhergehendens Flag bereits gesetzt wurde.
                    If EP(i).Bez(0) <> "*" Then EP(i).Restore = "/"

                    writer.WriteLine(EP(i).PNr & ";" & EP(i).Bez & ";" & EP(i).Wert & ";" & EP(i).Format & ";" & EP(i).Restore & ";" & EP(i).Gruppe)

                    'Statistik
                    If EP(i).Bez = "nb" Then
                        AnzP1000neu = AnzP1000neu + 1
                    ElseIf EP(i).Bez(0) = "*" Then
                        AnzP1000bez = AnzP1000bez + 1
                        If EP(i).Restore = "a" Or EP(i).Restore = "b" Or EP(i).Restore = "c" Then 'Noch kein z eintrag statt / ist benötigt wird / Restore ausgeschaltet für z?
                            AnzzRestore = AnzzRestore + 1
                        End If
                    Else
                        AnzPorg = AnzPorg + 1
                    End If

                Next
                ' The + binds tighter than &, so the sum is numeric: 120 plain and 40 starred, 25
                ' of them with a, b or c, give "Anzahl Parameter = 160 davon Einstellwerte = 40
                ' davon Restor-Parameter = 25".
                writer.WriteLine("Anzahl Parameter = " & AnzPorg + AnzP1000bez & " davon Einstellwerte = " & AnzP1000bez & " davon Restor-Parameter = " & AnzzRestore)
                writer.WriteLine("Format:D=Zahl mit 3 Nachkommastellen / L=Ganzzahl / S=String")
                writer.WriteLine("Restore: a=Zuerst / b=Normal /c=Zuletzt / z=Kein Restore")
            End Using
        Catch
            MessageBox.Show(TEffektiverDateiname.Text & " is locked! (Path wrong or opened in Excel?)", "Data was not saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End Try
        LAnzRestoreParameter.Text = "Number of restore parameters:" & AnzzRestore
        Exit Sub
    End Sub

    Private Sub U19SBEEPROMSchreiben_Click(sender As Object, e As EventArgs) Handles U19SBEEPROMSchreiben.Click
        'Einlesen des Excel-Leseblatts
        If Call_ReadCSVIntoArray(TDateiZumSchreibenInsEEPROM.Text) = True Then
            ' The main timer stays off for the whole write and is switched back on in state 7 of
            ' the write timer.
            F01Haupt.Timer1.Enabled = False
            Index_array = 0
            EEpromWriteStateMaschineU15digital230 = 1
            Timer1_Write_U15Digital230.Enabled = True
            TMonitor.Text = ""
            LRestoreStatus.Text = "start"
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Skips the header and fills EP from up to 1010 rows that split into at least three fields;
    ''' the summary lines written at the end of a saved file contain no semicolon and are therefore
    ''' skipped.
    ''' </summary>
    Function Call_ReadCSVIntoArray(filePath As String) As Boolean
        Try
            Using reader As New StreamReader(filePath)
                Dim Zeile As Integer = 0
                'Kopfzeile überlesen
                reader.ReadLine().Split(";")
                Do While Not reader.EndOfStream AndAlso Zeile < 1010

                    Dim row As String() = reader.ReadLine().Split(";")
                    If row.Length >= 3 Then ' Sicherstellen, dass die Zeile genügend Werte enthält

                        Dim I As Long
                        ' The first field becomes the EP index through implicit conversion, so the
                        ' CSV decides which entries are overwritten; Gruppe keeps whatever it held
                        ' before.
                        I = row(0)

                        EP(I).PNr = I
                        EP(I).Bez = row(1)
                        EP(I).Wert = row(2)
                        EP(I).Format = row(3)
                        EP(I).Restore = row(4)

                        Zeile = Zeile + 1
                    End If
                Loop
            End Using
            Return True
        Catch
            ' Any exception lands here, and the message only distinguishes an empty path from all
            ' other failures.
            If filePath & "X" = "X" Then
                MessageBox.Show(filePath & "No file selected", "Error opening file", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(filePath & " file does not exist or is locked! (opened in Excel?)", "Error opening file", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds the target path, falling back to the working directory when no folder is given, and
    ''' numbers it until the name is free: with X.CSV and "X (1).CSV" present the result is "X
    ''' (2).CSV".
    ''' </summary>
    Sub Call_DateinamePrüfen(ByVal folderPath As String, ByVal baseFileName As String)
        Dim filePath As String

        ' Erstellen des vollständigen Pfads zur Datei mit dem Verzeichnispfad
        If folderPath = "" Then
            filePath = Path.Combine(Environment.CurrentDirectory, baseFileName) ' Fallback auf das Ausführungsverzeichnis des Programms
        Else
            filePath = Path.Combine(folderPath, baseFileName)
        End If

        ' Suchen einer nicht existierenden Dateibezeichnung
        Dim Index As Long = 1
        Dim effektiverPfad As String = filePath
        While File.Exists(effektiverPfad)
            effektiverPfad = Path.Combine(Path.GetDirectoryName(filePath), Path.GetFileNameWithoutExtension(filePath) & " (" & Index & ")" & Path.GetExtension(filePath))
            Index = Index + 1
        End While

        ' Setzen des TextBoxes auf den effektiven Dateinamen
        TEffektiverDateiname.Text = effektiverPfad

        ' Send filename to seperate textbox for writing functionality
        TDateiZumSchreibenInsEEPROM.Text = effektiverPfad

    End Sub

    Private Sub LExplorerÖffnen_Click(sender As Object, e As EventArgs) Handles LExplorerÖffnen.Click
        System.Diagnostics.Process.Start("explorer.exe", LPath.Text)
    End Sub

    ''' <summary>
    ''' Each tick sends at most one value, so the write advances one parameter per timer interval; j
    ''' counts all values sent across the three passes.
    ''' </summary>
    Private Sub Timer1_WriteU15digital230_Tick(sender As Object, e As EventArgs) Handles Timer1_Write_U15Digital230.Tick
        Static j As Long = 0

        Select Case EEpromWriteStateMaschineU15digital230
            Case 1
                IndexDesBearbeitetenWerts = 0
                j = 0
                EEpromWriteStateMaschineU15digital230 = 2

            Case 2 'Resore a
                ' The scan increments before testing and resumes from the last found index on the
                ' next tick, so indices 1 to 999 are checked once per pass and index 0 never is.
                Do
                    If IndexDesBearbeitetenWerts <= 998 Then
                        IndexDesBearbeitetenWerts = IndexDesBearbeitetenWerts + 1
                    Else
                        EEpromWriteStateMaschineU15digital230 = 3
                        Return
                    End If
                Loop Until (EP(IndexDesBearbeitetenWerts).Bez(0) = "*" And EP(IndexDesBearbeitetenWerts).Restore = "a")

                ' The format is placed in the shared FormatkennzeichnenDesBearbeitetenWertes
                ' before the value is passed on.
                FormatkennzeichnenDesBearbeitetenWertes = EP(IndexDesBearbeitetenWerts).Format
                j = j + 1
                LRestoreStatus.Text = "Write a: " & j
                ' Double.Parse uses the current culture, so Wert must be written in that number
                ' format or the tick throws.
                ETNeuerWert_EnterPressed_TTT(Double.Parse(EP(IndexDesBearbeitetenWerts).Wert))

            Case 3
                ' The index is reset between passes so the b pass starts again from the beginning.
                IndexDesBearbeitetenWerts = 0
                EEpromWriteStateMaschineU15digital230 = 4

            Case 4 'Resore b
                Do
                    If IndexDesBearbeitetenWerts <= 998 Then
                        IndexDesBearbeitetenWerts = IndexDesBearbeitetenWerts + 1
                    Else
                        EEpromWriteStateMaschineU15digital230 = 5
                        Return
                    End If
                Loop Until (EP(IndexDesBearbeitetenWerts).Bez(0) = "*" And EP(IndexDesBearbeitetenWerts).Restore = "b")

                FormatkennzeichnenDesBearbeitetenWertes = EP(IndexDesBearbeitetenWerts).Format
                j = j + 1
                LRestoreStatus.Text = "Write b: " & j
                ETNeuerWert_EnterPressed_TTT(Double.Parse(EP(IndexDesBearbeitetenWerts).Wert))

            Case 5
                IndexDesBearbeitetenWerts = 0
                EEpromWriteStateMaschineU15digital230 = 6

            Case 6 'Resore c
                Do
                    If IndexDesBearbeitetenWerts <= 998 Then
                        IndexDesBearbeitetenWerts = IndexDesBearbeitetenWerts + 1
                    Else
                        EEpromWriteStateMaschineU15digital230 = 7
                        Return
                    End If
                Loop Until (EP(IndexDesBearbeitetenWerts).Bez(0) = "*" And EP(IndexDesBearbeitetenWerts).Restore = "c")

                FormatkennzeichnenDesBearbeitetenWertes = EP(IndexDesBearbeitetenWerts).Format
                j = j + 1
                LRestoreStatus.Text = "Write c: " & j
                ETNeuerWert_EnterPressed_TTT(Double.Parse(EP(IndexDesBearbeitetenWerts).Wert))

            Case 7
                IndexDesBearbeitetenWerts = 0
                ' Setting state 0 makes further ticks fall through the Select without effect.
                EEpromWriteStateMaschineU15digital230 = 0
                LRestoreStatus.Text = "finished, nr of parameters: " & j
                ' Restores the main timer that U19SBEEPROMSchreiben_Click switched off.
                F01Haupt.Timer1.Enabled = True

        End Select

    End Sub

    Private Sub Timer1_Tick_alt(sender As Object, e As EventArgs) Handles Timer1_Write_U15Digital230.Tick

    End Sub

    Private Sub TDateiZumSchreibenInsEEPROM_TextChanged(sender As Object, e As EventArgs) Handles TDateiZumSchreibenInsEEPROM.TextChanged

    End Sub

    Private Sub TDateiZumSchreibenInsEEPROM_DoubleClick(sender As Object, e As EventArgs) Handles TDateiZumSchreibenInsEEPROM.DoubleClick
        Dim OpenFileDialog1 As New OpenFileDialog()

        ' Optional: Set properties for the dialog
        OpenFileDialog1.Title = "Open EEPROM-File"
        OpenFileDialog1.Filter = "CSV (*.CSV)|*.CSV|   (*.*)|*.*" ' nur .csv Dateien werden gezeigt
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.InitialDirectory = LPath.Text

        ' Dialog anzeigen und auf OK Klick warten
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Benutzer hat OK geklickt
            TDateiZumSchreibenInsEEPROM.Text = OpenFileDialog1.FileName
        Else
            ' Benutzer hat Abbrechen geklickt oder die Dialogbox wurde geschlossen

        End If
    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click

    End Sub
    Private Sub FertigUndSchließen_Click(sender As Object, e As EventArgs) Handles FertigUndSchließen.Click

    End Sub
    ''' <summary>
    ''' Closes both forms before F01Haupt.Call_ComPortÖffnen runs.
    ''' </summary>
    Private Sub Lok_Click(sender As Object, e As EventArgs) Handles Lok.Click
        Me.Close()
        Parameterliste.Close()
        F01Haupt.Call_ComPortÖffnen()
    End Sub
    Private Sub Timer_U15Digital24_Write_EEPROM_Tick(sender As Object, e As EventArgs)

    End Sub
    Private Sub Label11_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub TMonitor_TextChanged(sender As Object, e As EventArgs) Handles TMonitor.TextChanged

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Jumping to state 7 with a group number above 29 makes the next state machine call end
        ' the read and save what has been collected so far.
        aktPGr = 30
        EEpromReadStateMaschineU15digital230 = 7

    End Sub

End Class
