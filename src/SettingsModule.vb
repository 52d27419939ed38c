' Saves and restores the settings shown on the main, graph, logging and EEPROM forms as a plain
' UTF-8 text file with one key=value pair per line. Loading first applies the defaults, then fixes
' the file path under the application's user data folder and overwrites each control whose key it
' finds. Saving reads the same controls back and rewrites the whole file at the current path. That
' path only points into the user data folder once loading has run, so loading must come before
' saving.
Imports System.IO

Module SettingsModule
    ''' <summary>
    ''' Placeholder path that Call_LoadSettings replaces; a save made before any load writes here.
    ''' </summary>
    Private configFilePath As String = "Pfad/Zur/Konfigurationsdatei.ini"
    ''' <summary>
    ''' Also runs at the start of every load, so any key the file lacks keeps the value set here.
    ''' </summary>
    Public Sub Call_StandardwerteSetzen()
        F01Haupt.LAktComPort.Text = "COM1"
        F05Graph_Parameter.Ymax_ppm.Text = "250000"
        F05Graph_Parameter.Ymin_ppm.Text = "0"
        F05Graph_Parameter.Ymax_log.Text = "0"
        F05Graph_Parameter.Ymin_log.Text = "-10"
        F05Graph_Parameter.Ymax_Temp.Text = "700"
        F05Graph_Parameter.Ymin_Temp.Text = "0"
        F05Graph_Parameter.ListBox_X_intervall.SelectedIndex = 0

        F04Logging.LPath.Text = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
        F04Logging.TFilename1.Text = "Melretro_O2"
        F04Logging.CheckBox1_TimestampVerwenden.Checked = True
        F04Logging.TSpeicherintervall.Text = "10"
        F04Logging.LStartzeit.Text = "immediately"
        F04Logging.LEndezeit.Text = "endless"
        F04Logging.CheckBox_Täglich.Checked = False

        F80EEPROM_U19SB.LPath.Text = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    End Sub
    Public Sub Call_SaveSettings()
        Try
            Dim settings As New List(Of String)

            ' Writes COM1 only when the selection collection itself is Nothing; otherwise it
            ' stores whatever the main form's port label shows.
            If IsNothing(ComAuswahl.LBAuswComPort.SelectedItems) Then
                settings.Add("ComPort=COM1")
            Else
                settings.Add("ComPort=" & F01Haupt.LAktComPort.Text)
            End If

            settings.Add("Ymax_ppm=" & F05Graph_Parameter.Ymax_ppm.Text)
            settings.Add("Ymin_ppm=" & F05Graph_Parameter.Ymin_ppm.Text)
            settings.Add("Ymax_log=" & F05Graph_Parameter.Ymax_log.Text)
            settings.Add("Ymin_log=" & F05Graph_Parameter.Ymin_log.Text)
            settings.Add("Ymax_Temp=" & F05Graph_Parameter.Ymax_Temp.Text)
            settings.Add("Ymin_Temp=" & F05Graph_Parameter.Ymin_Temp.Text)
            ' Stores the list index rather than the item text; loading assigns it straight back to
            ' SelectedIndex.
            settings.Add("X_intervall=" & F05Graph_Parameter.ListBox_X_intervall.SelectedIndex)

            settings.Add("Path=" & F04Logging.LPath.Text)
            settings.Add("Filename=" & F04Logging.TFilename1.Text)
            ' A Boolean concatenates as True or False, which loading converts back to Checked.
            settings.Add("UseTimestamp=" & F04Logging.CheckBox1_TimestampVerwenden.Checked)
            settings.Add("Speicherintervall=" & F04Logging.TSpeicherintervall.Text)
            settings.Add("LStartzeit=" & F04Logging.LStartzeit.Text)
            settings.Add("LEndezeit=" & F04Logging.LEndezeit.Text)
            settings.Add("CheckBox_Täglich=" & F04Logging.CheckBox_Täglich.Checked)

            settings.Add("EEPROM_PFAD_U19-SB=" & F80EEPROM_U19SB.LPath.Text)
            ' Rewrites the whole file with one key=value pair per line. A failed save shows its
            ' message.
            File.WriteAllLines(configFilePath, settings, System.Text.Encoding.UTF8)

        Catch ex As Exception
            MsgBox("Settings were not saved: " & ex.Message, , "Error")
        End Try
    End Sub
    Public Sub Call_LoadSettings()
        Dim settingsLoaded As Boolean = False
        Call_StandardwerteSetzen()
        ' Fixed here on every load and then also used by later saves.
        configFilePath = Application.UserAppDataPath & "\F01Haupt.Ini"
        Try
            If File.Exists(configFilePath) Then
                For Each line As String In File.ReadAllLines(configFilePath, System.Text.Encoding.UTF8)
                    ' Skips blank lines and lines without an equals sign.
                    If Not String.IsNullOrWhiteSpace(line) AndAlso line.Contains("=") Then
                        Dim parts = line.Split("="c)
                        ' A value that itself contains an equals sign splits into more parts and
                        ' the whole line is dropped, e.g. Path=C:\a=b gives three parts. An empty
                        ' value such as Filename= still gives two parts and sets an empty text.
                        If parts.Length = 2 Then
                            Dim key = parts(0).Trim()
                            Dim value = parts(1).Trim()
                            ' Keys match without regard to case, so Ymax_ppm and ymax_ppm are the
                            ' same; unknown keys match no case and are ignored.
                            Select Case key.ToLower()
                                Case "comport"
                                    F01Haupt.LAktComPort.Text = value
                                    ' The port also goes into Com_Nr, not just the label.
                                    Com_Nr = value
                                Case "ymax_ppm"
                                    F05Graph_Parameter.Ymax_ppm.Text = value
                                Case "ymin_ppm"
                                    F05Graph_Parameter.Ymin_ppm.Text = value
                                Case "ymax_log"
                                    F05Graph_Parameter.Ymax_log.Text = value
                                Case "ymin_log"
                                    F05Graph_Parameter.Ymin_log.Text = value
                                Case "ymax_temp"
                                    F05Graph_Parameter.Ymax_Temp.Text = value
                                Case "ymin_temp"
                                    F05Graph_Parameter.Ymin_Temp.Text = value
                                Case "x_intervall"
                                    ' The text converts implicitly to an integer; a non-numeric
                                    ' value or an index outside the list throws, and the Catch
                                    ' below then stops the loop, so later lines are not read.
                                    F05Graph_Parameter.ListBox_X_intervall.SelectedIndex = value
                                Case "path"
                                    F04Logging.LPath.Text = value
                                Case "filename"
                                    F04Logging.TFilename1.Text = value
                                Case "usetimestamp"
                                    F04Logging.CheckBox1_TimestampVerwenden.Checked = value
                                Case "speicherintervall"
                                    F04Logging.TSpeicherintervall.Text = value
                                Case "lstartzeit"
                                    F04Logging.LStartzeit.Text = value
                                Case "lendezeit"
                                    F04Logging.LEndezeit.Text = value
                                Case "checkbox_täglich"
                                    F04Logging.CheckBox_Täglich.Checked = value

                                Case "eeprom_pfad_u19-sb"
                                    F80EEPROM_U19SB.LPath.Text = value
                            End Select
                            ' Any line with exactly two parts counts, even one whose key is
                            ' unknown.
                            settingsLoaded = True
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
        ' Defaults are reapplied only when no line was accepted; if an error stops reading
        ' partway, the values read before it stay in place.
        If settingsLoaded = False Then
            Call_StandardwerteSetzen()
        End If
    End Sub

End Module
