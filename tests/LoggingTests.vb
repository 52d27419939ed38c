''' <summary>
''' Runs F04Logging's start/stop button against a temp folder and checks the written CSV lines,
''' StatusLogging, and the state and status shown on F01Haupt. These runs depend on real time: they
''' wait whole seconds and compare against times of day that are a few seconds or an hour ahead.
''' </summary>
Public Class LoggingTests
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "ElneTraLog")

    Private Sub Settings(interval As String, start As String, timestamp As Boolean)
        ' Each call starts from an empty folder, so line counts and file existence reflect only
        ' the current test.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        F04Logging.LPath.Text = folder
        F04Logging.TFilename1.Text = "Ofen"
        F04Logging.CheckBox1_TimestampVerwenden.Checked = timestamp
        F04Logging.TSpeicherintervall.Text = interval
        F04Logging.LStartzeit.Text = start
        F04Logging.LEndezeit.Text = "endless"
        F04Logging.CheckBox_Täglich.Checked = False
    End Sub

    Private Sub Wait(seconds As Double)
        ' The condition is never true, so this always waits the full time.
        UserInput.WaitFor(Function() False, seconds)
    End Sub

    ''' <summary>A short run writes the readings the program holds, a line each interval, into the named file.</summary>
    Public Sub RunWritesTheReadingsIntoTheNamedFile()
        ' The base color is stored so the run's color change, and its reset on stop, can be
        ' compared against it.
        M99GV.LoggingGrundstellungsfarbe = F01Haupt.LLogging.BackColor
        M99GV.AktO2Wert = 20.5
        M99GV.AktTemperatur = 650
        Settings("1", "immediately", False)
        UserInput.Click(F04Logging.LStartStop)
        Check.IsTrue(F01Haupt.LLogging.BackColor <> M99GV.LoggingGrundstellungsfarbe, "LLogging shows the run")
        ' 1.5 s at a 1-second interval must leave at least two lines.
        Wait(1.5)
        UserInput.Click(F04Logging.LStartStop)
        Dim file = Path.Combine(folder, "Ofen.csv")
        Check.Equal(file, M99GV.Logdatei_Path)
        Dim lines = IO.File.ReadAllLines(file)
        Check.IsTrue(lines.Length >= 2, "a record each second, got " & lines.Length)
        ' O2 and temperature come last, written with a decimal comma.
        Check.IsTrue(lines(0).EndsWith(";20,5;650"), "record " & lines(0))
        Check.IsTrue(IsDate(lines(0).Split(";"c)(0)), "date and time first")
        Check.Equal(M99GV.LoggingGrundstellungsfarbe, F01Haupt.LLogging.BackColor)
        Check.Equal("-", F01Haupt.LLogStatusInfo.Text)

        ' Without timestamp a second run appends to the same file; with it, each run has its own.
        UserInput.Click(F04Logging.LStartStop)
        UserInput.Click(F04Logging.LStartStop)
        ' A run that is started and stopped at once adds exactly one line to the existing file.
        Check.Equal(lines.Length + 1, IO.File.ReadAllLines(file).Length)
        F04Logging.CheckBox1_TimestampVerwenden.Checked = True
        UserInput.Click(F04Logging.LStartStop)
        UserInput.Click(F04Logging.LStartStop)
        Check.IsTrue(IO.Path.GetFileName(M99GV.Logdatei_Path) Like "Ofen_####-##-##_##-##-##.csv", "timestamped name " & M99GV.Logdatei_Path)
        ' A timestamped run gets a new file holding only its own single line.
        Check.Equal(1, IO.File.ReadAllLines(M99GV.Logdatei_Path).Length)
    End Sub

    ''' <summary>A start time ahead waits and writes nothing; daily, the end time leads back to waiting.</summary>
    Public Sub StartTimeAheadWaits()
        ' With the start an hour ahead, StatusLogging stays 1 (waiting) and no file is created.
        Settings("1", Now.AddHours(1).ToString("T"), False)
        UserInput.Click(F04Logging.LStartStop)
        Wait(1.2)
        Check.Equal(1, F04Logging.StatusLogging)
        Check.IsTrue(F01Haupt.LLogStatusInfo.Text.StartsWith("waiting"), "status " & F01Haupt.LLogStatusInfo.Text)
        Check.IsTrue(Not File.Exists(Path.Combine(folder, "Ofen.csv")), "nothing written")
        UserInput.Click(F04Logging.LStartStop)
        Check.Equal(0, F04Logging.StatusLogging)

        ' Ending a second after the start: without daily the run stops, daily it waits again.
        Settings("1", "immediately", False)
        F04Logging.LEndezeit.Text = Now.AddSeconds(1).ToString("T")
        UserInput.Click(F04Logging.LStartStop)
        ' With the end one second after the start, the run has ended by 2.2 s.
        Wait(2.2)
        Check.Equal(0, F04Logging.StatusLogging)
        F04Logging.LEndezeit.Text = Now.AddSeconds(1).ToString("T")
        F04Logging.CheckBox_Täglich.Checked = True
        UserInput.Click(F04Logging.LStartStop)
        ' With daily set, the same end returns the run to waiting (1) instead of stopping it.
        Wait(2.2)
        Check.Equal(1, F04Logging.StatusLogging)
        UserInput.Click(F04Logging.LStartStop)
    End Sub

    ''' <summary>An interval that is not a positive whole number starts nothing; a file that can't be written stops the run.</summary>
    Public Sub BadIntervalOrFileIsRefused()
        ' Zero and "2,5" each raise a message and leave StatusLogging at 0.
        For Each interval In {"0", "2,5"}
            Settings(interval, "immediately", False)
            Dim message = Check.ClosingDialog(Sub() UserInput.Click(F04Logging.LStartStop))
            Check.IsTrue(message IsNot Nothing, "message for " & interval)
            Check.Equal(0, F04Logging.StatusLogging, "interval " & interval)
        Next
        Settings("1", "immediately", False)
        ' A folder that doesn't exist makes the write fail, which stops the run and resets the
        ' button text.
        F04Logging.LPath.Text = Path.Combine(folder, "missing", "folder")
        Dim locked = Check.ClosingDialog(Sub() UserInput.Click(F04Logging.LStartStop))
        Check.IsTrue(locked.StartsWith("Data was not saved"), "message " & locked)
        Check.Equal(0, F04Logging.StatusLogging)
        Check.Equal("Start logging", F04Logging.LStartStop.Text)
    End Sub
End Class
