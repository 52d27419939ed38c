Imports System.IO

''' <summary>
''' Logging settings: folder, file name, interval and the start and end times picked in
''' F90Timepicker. SettingsModule keeps them in the settings file. "Start logging" runs a log of
''' the readings that goes on after the dialog is closed: every interval a line "date time;
''' AktO2Wert; AktTemperatur" is appended to the .csv file.
''' </summary>
Public Class F04Logging

    ''' <summary>0 stopped, 1 waiting for the start time, 2 writing.</summary>
    Public StatusLogging As Integer
    Public DateinameMitPfad As String
    Private Sekunden_BisZumSchreiben As Integer
    Private Speicherintervall As Integer
    Private RecNr As Integer
    Private Startzeitpunkt As Date
    Private Endezeitpunkt As Date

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

    Private Sub LStartStop_Click(sender As Object, e As EventArgs) Handles LStartStop.Click
        If StatusLogging <> 0 Then
            Call_LoggingBeenden()
            Exit Sub
        End If
        If Not Integer.TryParse(TSpeicherintervall.Text, Speicherintervall) OrElse Speicherintervall <= 0 Then
            MsgBox("The interval must be a whole number of seconds above 0.")
            Exit Sub
        End If
        ' The start and end times are the next times of day after now; "immediately" starts now.
        If LStartzeit.Text = "immediately" Then
            Startzeitpunkt = Date.Now
        Else
            Startzeitpunkt = Call_NächsterZeitpunkt(LStartzeit.Text, Date.Now)
        End If
        Call_EndezeitpunktSetzen()
        StatusLogging = 1
        LStartStop.Text = "Stop logging"
        F01Haupt.LLogging.BackColor = Color.LimeGreen
        Timer1.Enabled = True
        Call_LoggingSchritt()
    End Sub

    Private Function Call_NächsterZeitpunkt(Uhrzeit As String, ab As Date) As Date
        Dim Zeitpunkt As Date = ab.Date.Add(CDate(Uhrzeit).TimeOfDay)
        If Zeitpunkt < ab Then Zeitpunkt = Zeitpunkt.AddDays(1)
        Return Zeitpunkt
    End Function

    Private Sub Call_EndezeitpunktSetzen()
        If LEndezeit.Text = "endless" Then
            Endezeitpunkt = Date.MaxValue
        Else
            Endezeitpunkt = Call_NächsterZeitpunkt(LEndezeit.Text, Startzeitpunkt)
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Call_LoggingSchritt()
    End Sub

    ''' <summary>
    ''' One step a second: waits for the start time, opens the file and writes a record every
    ''' interval until the end time. Daily, the run then waits for the next day's start time.
    ''' </summary>
    Private Sub Call_LoggingSchritt()
        Dim jetzt As Date = Date.Now
        If StatusLogging = 1 Then
            If jetzt < Startzeitpunkt Then
                F01Haupt.LLogStatusInfo.Text = "waiting for " & Startzeitpunkt.ToString("t")
                Exit Sub
            End If
            DateinameMitPfad = Path.Combine(LPath.Text, TFilename1.Text &
                If(CheckBox1_TimestampVerwenden.Checked, "_" & jetzt.ToString("yyyy-MM-dd_HH-mm-ss"), "") & ".csv")
            M99GV.Logdatei_Path = DateinameMitPfad
            RecNr = 0
            Sekunden_BisZumSchreiben = 0
            StatusLogging = 2
        End If
        If jetzt >= Endezeitpunkt Then
            If CheckBox_Täglich.Checked Then
                Startzeitpunkt = Call_NächsterZeitpunkt(Startzeitpunkt.ToString("T"), jetzt)
                Call_EndezeitpunktSetzen()
                StatusLogging = 1
                F01Haupt.LLogStatusInfo.Text = "waiting for " & Startzeitpunkt.ToString("t")
            Else
                Call_LoggingBeenden()
            End If
            Exit Sub
        End If
        Sekunden_BisZumSchreiben = Sekunden_BisZumSchreiben - 1
        If Sekunden_BisZumSchreiben > 0 Then Exit Sub
        Sekunden_BisZumSchreiben = Speicherintervall
        Try
            File.AppendAllText(DateinameMitPfad, jetzt & ";" & M99GV.AktO2Wert & ";" & M99GV.AktTemperatur & vbCrLf)
        Catch ex As Exception
            Call_LoggingBeenden()
            MessageBox.Show(DateinameMitPfad & " is locked! (Path wrong or opened in Excel?)", "Data was not saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End Try
        RecNr = RecNr + 1
        F01Haupt.LLogStatusInfo.Text = "records: " & RecNr
    End Sub

    Private Sub Call_LoggingBeenden()
        Timer1.Enabled = False
        StatusLogging = 0
        LStartStop.Text = "Start logging"
        F01Haupt.LLogging.BackColor = M99GV.LoggingGrundstellungsfarbe
        F01Haupt.LLogStatusInfo.Text = "-"
    End Sub
End Class
