''' <summary>
''' Closes the main form, writes an ini file and reopens the form to check that each setting reaches
''' its control on the main, graph and logging forms. It then edits two fields and closes again,
''' checking that the file is rewritten with them and with the settings it was loaded with.
''' </summary>
Public Class StartTests
    Private ReadOnly ini As String = Path.Combine(Application.UserAppDataPath, "F01Haupt.Ini")

    ''' <summary>Start: the main form takes its settings from F01Haupt.Ini and writes them back on closing.</summary>
    Public Sub SettingsComeFromTheIniAndAreWrittenBackOnClose()
        ' Closing first means the Show below starts the form again and reads the file written
        ' here.
        F01Haupt.Close()
        File.WriteAllLines(ini, {"ComPort=/dev/ttyS80", "Ymax_ppm=5000", "Ymin_log=-7", "X_intervall=3",
                                 "Path=/tmp", "Filename=Ofen", "UseTimestamp=False", "Speicherintervall=4",
                                 "LStartzeit=08:00:00", "CheckBox_Täglich=True"})
        M10EmpfangAuswerten_DDD.AnzeigeInPPm = True
        F01Haupt.Show()
        Check.Equal("/dev/ttyS80", F01Haupt.LAktComPort.Text)
        Check.Equal("5000", F05Graph_Parameter.Ymax_ppm.Text)
        Check.Equal("-7", F05Graph_Parameter.Ymin_log.Text)
        ' The stored 3 becomes the list box's selected index.
        Check.Equal(3, F05Graph_Parameter.ListBox_X_intervall.SelectedIndex)
        Check.Equal("Ofen", F04Logging.TFilename1.Text)
        Check.Equal(False, F04Logging.CheckBox1_TimestampVerwenden.Checked)
        Check.Equal("08:00:00", F04Logging.LStartzeit.Text)
        ' The file gives no end time, and the end time shows as endless.
        Check.Equal("endless", F04Logging.LEndezeit.Text)
        Check.Equal(True, F04Logging.CheckBox_Täglich.Checked)
        ' With AnzeigeInPPm set before Show, the chart's Y axis maximum takes the 5000 from
        ' Ymax_ppm.
        Check.Equal(5000.0, F01Haupt.Chart1.ChartAreas("ChartArea1").AxisY.Maximum)

        F05Graph_Parameter.Ymax_Temp.Text = "300"
        F04Logging.TSpeicherintervall.Text = "30"
        F01Haupt.Close()
        ' The loaded port and X interval must come back alongside the two edited values.
        Dim saved = File.ReadAllLines(ini)
        Check.IsTrue(saved.Contains("Ymax_Temp=300"), "Ymax_Temp saved")
        Check.IsTrue(saved.Contains("Speicherintervall=30"), "interval saved")
        Check.IsTrue(saved.Contains("ComPort=/dev/ttyS80"), "port saved")
        Check.IsTrue(saved.Contains("X_intervall=3"), "X interval saved")
    End Sub
End Class
