' Runs the main window of a serial-link monitor. It opens a COM port at 9600 baud, polls it from
' Timer1 and splits the incoming text into CRLF-terminated 53-character records. Each record is
' parsed by fixed column positions and passed, according to its device character, to an evaluation
' routine and to the parameter list. It also sends numbered command lines back to the device.
' M99GV holds the shared state, chiefly a connection countdown that every parsed record reloads
' and every tick decrements. That countdown drives the title-bar animation, the graph sampling and
' the "connection interrupted" dialog.
Imports System.IO.Ports

Public Class F01Haupt
    ''' <summary>
    ''' Prefix of the title bar and of LVersion; the trailing space separates it from the marker or
    ''' device character appended after it.
    ''' </summary>
    Public VersionsNr As String = "ElneTra V1.4.8 "
    Public Const SUB_ANZEIGEN As Boolean = True

    Private myPort As Array  'COMMPORT im Array
    Private t As Long
    ''' <summary>
    ''' Holds the unfinished tail of the stream between timer ticks, so a record split across two
    ''' reads is joined before it is parsed.
    ''' </summary>
    Private receivedData As String = String.Empty
    ''' <summary>
    ''' Keeps the latest record for each record number from 0 to 999, filled by ReceivedText; the
    ''' array has 1011 slots, so the top slots stay empty.
    ''' </summary>
    Private dataArray(1010) As String
    Private grafikstart As Boolean = False


    ' Startinitialisierungen
    Private Sub F01Haupt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        M99GV.LoggingGrundstellungsfarbe = LLogging.BackColor
        ' Hiding the monitor also sets both pause flags, so no traffic is echoed to F06ComMonitor
        ' until it is shown again.
        Call_ShowComMonitor(False)
        Call_LoadSettings()
        Call_Bildschirm_Einstellen(neustart_oder_nicht_verbunden_minus1)
        InitializeChart()

    End Sub
    '   Programmende:  Einstellungen Speichern
    Private Sub Haupt_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Call_SaveSettings()
    End Sub

    ''' <summary>
    ''' Switches the monitor label on this form and on Parameterliste together with the pause flags.
    ''' LAktComPort is 232 pixels wide when the monitor label is shown and 299 when it is hidden.
    ''' </summary>
    Public Sub Call_ShowComMonitor(show As Boolean)
        If show Then
            LShowComMonitor.Visible = True
            Parameterliste.LShowComMonitor.Visible = True
            LAktComPort.Width = 268 - 36
            M99GV.ComReadPause = False
            M99GV.ComWritePause = False
            Parameterliste.ListBox1.Visible = True
            Parameterliste.ListBox2.Visible = True
        Else
            M99GV.ComReadPause = True
            M99GV.ComWritePause = True
            LShowComMonitor.Visible = False
            Parameterliste.LShowComMonitor.Visible = False
            LAktComPort.Width = 268 + 31
            Parameterliste.ListBox1.Visible = False
            Parameterliste.ListBox2.Visible = False

        End If


    End Sub
    ' Öffnen der COM-Schnittstelle
    Private Sub ComPortÖffnen_Click(sender As Object, e As EventArgs) Handles ComPortÖffnen.Click
        Call_ComPortÖffnen()
    End Sub

    ''' <summary>
    ''' Works as a toggle: if the port is open, the screen is reset to its not-connected state
    ''' before the port closes. Otherwise the port is set to 9600 baud, 8 data bits and no parity;
    ''' stop bits keep the component's setting.
    ''' </summary>
    Public Sub Call_ComPortÖffnen()
        If SerialPort1.IsOpen Then
            Call_Bildschirm_Einstellen(neustart_oder_nicht_verbunden_minus1)
            SerialPort1.Close()
            ComPortÖffnen.Text = "connect"
            Exit Sub
        End If

        Try
            ComPortÖffnen.Text = "wait..."
            ' Repaints the button at once, so "wait..." is visible while Open blocks the UI
            ' thread.
            ComPortÖffnen.Refresh()
            SerialPort1.BaudRate = 9600
            SerialPort1.DataBits = 8
            SerialPort1.Parity = Parity.None

            Dim Result As String
            ' The selection label may carry a description after the port name, for example "COM5
            ' Bluetooth" gives the port name "COM5".
            Dim separatorIndex As Integer = LAktComPort.Text.IndexOf(" ")

            If separatorIndex <> -1 Then
                ' Teil vor dem Trennzeichen extrahieren
                Result = LAktComPort.Text.Substring(0, separatorIndex)
            Else
                ' Kein Leerzeichen gefunden, gesamten String verwenden
                Result = LAktComPort.Text
            End If
            SerialPort1.PortName = Result
            SerialPort1.Open()
            Call_Bildschirm_Einstellen(verbunden_aber_kein_Level_0)
            ComPortÖffnen.Text = "disconnect"
            ' Starts at -1 so that the first record numbered 000 brings the packet counter to 0 in
            ' Call_Datensatz_Auswerten.
            M99GV.BT_Paketzähler = -1
        Catch

            ' Any failure in setting the port name or opening the port ends here; the port stays
            ' closed and the button offers connect again.
            MsgBox("Connection to failed!  " & LAktComPort.Text & " Check Bluetooth connection!")
            ComPortÖffnen.Text = "connect"
        End Try
    End Sub

    ''' <summary>
    ''' Appends new text to the saved tail and splits on CRLF. Example: a tail of "" plus "A" CRLF
    ''' "B" splits into "A" and "B"; "B" is kept as the new tail and only "A" is processed. Text
    ''' ending in CRLF leaves an empty last element, which is dropped. An empty read yields no
    ''' records.
    ''' </summary>
    Private Sub ReceivedText(ByVal neuerText As String)
        Dim datasets() As String

        receivedData &= neuerText
        datasets = receivedData.Split(New String() {vbCrLf}, StringSplitOptions.None)

        If Not receivedData.EndsWith(vbCrLf) Then
            receivedData = datasets(datasets.Length - 1)
            Array.Resize(datasets, datasets.Length - 1)
        Else
            ' The split leaves an empty string after the last CRLF; it is no record.
            receivedData = String.Empty
            Array.Resize(datasets, datasets.Length - 1)
        End If

        For Each dataset As String In datasets
            ' Only records of exactly 53 characters are evaluated; character 0 is skipped and
            ' characters 1 to 3 give the record number. Blank lines from doubled CRLFs land in the
            ' too-short branch. The error label keeps only the last message.
            If dataset.Length = 53 Then
                Dim index As Integer

                If Integer.TryParse(dataset.Substring(1, 3), index) AndAlso index >= 0 AndAlso index <= 999 Then
                    dataArray(index) = dataset
                    Call_Datensatz_Auswerten(dataArray(index))
                End If
                ' The label text is converted to a number and incremented. This happens for every
                ' 53-character record, including those whose number does not parse.
                F99AppStatus.L_DSLänge_OK.Text = F99AppStatus.L_DSLänge_OK.Text + 1
            ElseIf dataset.Length < 53 Then
                F99AppStatus.LFehlerstatus.Text = "Datensatzlänge zu kurz " & dataset.Length
            Else
                F99AppStatus.LFehlerstatus.Text = "Datensatzlänge zu lang " & dataset.Length
            End If
        Next
    End Sub

    ' Empfang prüfen, NeuSatz updaten
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Runs on the UI thread. ReadExisting returns only what is already buffered and may return
        ' an empty string.
        If SerialPort1.IsOpen Then
            Dim comread As String = SerialPort1.ReadExisting
            ReceivedText(comread)
            Call_Verbindungsanzeige_Titelzeile()
            If M99GV.ComReadPause = False And F06ComMonitor.Visible Then
                F06ComMonitor.Call_ListComRead(comread)
            End If
            ' The COM selection stays disabled while a port is open, so the port name cannot
            ' change under an open connection.
            LComauswahl_öffnen.Enabled = False
        Else
            Text = VersionsNr & "...."
            LComauswahl_öffnen.Enabled = True
        End If

        ' The countdown is reloaded to Timeoutwartezeit_10sec by every evaluated record. Each tick
        ' decrements it, and graph points are only considered while it is positive.
        If M99GV.Timer_U15_ist_verbunden > 0 Then
            M99GV.Timer_U15_ist_verbunden = M99GV.Timer_U15_ist_verbunden - 1
            Call_Graph_neuen_messpunkt_Zeichnen()
        End If
        Call_Verbindung_UnterbrochenAnzeigen()
        If M99GV.EEpromReadStateMaschineU15digital230 Then
            F81EEPROM_U15Digital230.Call_StateMaschineU15digital230()
        End If

    End Sub

    ''' <summary>
    ''' Shows F98VerbindungUnterbrochen modally once the countdown has run out while the port is
    ''' open. ShowDialog runs its own message loop, so timer ticks keep firing. IsFormOpen stops a
    ''' second dialog from opening, and the else branch closes the dialog once records arrive again
    ''' or the port closes.
    ''' </summary>
    Public Sub Call_Verbindung_UnterbrochenAnzeigen()

        If M99GV.Timer_U15_ist_verbunden <= 0 And SerialPort1.IsOpen Then
            If Not IsFormOpen(GetType(F98VerbindungUnterbrochen)) Then
                Dim F98 As New F98VerbindungUnterbrochen()
                F98.ShowDialog()
            End If
        Else
            For Each frm As Form In Application.OpenForms
                If TypeOf frm Is F98VerbindungUnterbrochen Then
                    frm.Close()
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Compares exact types, so an open form of a derived type does not count.
    ''' </summary>
    Private Function IsFormOpen(formType As Type) As Boolean
        For Each frm As Form In Application.OpenForms
            If frm.GetType() Is formType Then
                Return True
            End If
        Next
        Return False
    End Function

    '---- Graphdaten-Sereialisieren ----
    Dim u As Integer

    ''' <summary>
    ''' Draws only after more than two parameter packets have been counted. The counter u spaces the
    ''' points by the selected interval. Example: with index 2, ticks 1 to 29 draw nothing, and at
    ''' 30 u resets to 0 and a point is drawn. With no selection (-1), or any other index, every
    ''' call draws.
    ''' </summary>
    Private Sub Call_Graph_neuen_messpunkt_Zeichnen()
        If M99GV.AnzParPakete > 2 Then
            u = u + 1
            Select Case F05Graph_Parameter.ListBox_X_intervall.SelectedIndex
                Case 0 'längstes graph-intervall? U15 ist ca. 1x/sec verbunden
                    If u >= 10 Then
                        u = 0
                    End If
                Case 1 'längstes graph-intervall? U15 ist ca. 1x/sec verbunden
                    If u >= 20 Then
                        u = 0
                    End If
                Case 2 'längstes graph-intervall? U15 ist ca. 1x/sec verbunden
                    If u >= 30 Then
                        u = 0
                    End If
                Case 3 'längstes graph-intervall? U15 ist ca. 1x/sec verbunden
                    If u >= 60 Then
                        u = 0
                    End If
                Case 4 'längstes graph-intervall? U15 ist ca. 1x/sec verbunden
                    If u >= 120 Then
                        u = 0
                    End If
                Case 5 'längstes graph-intervall? U15 ist ca. 1x/sec verbunden
                    If u >= 240 Then
                        u = 0
                    End If
                Case Else
                    u = 0
            End Select
            If u = 0 Then
                Zeichne(M99GV.AktO2Wert, M99GV.AktTemperatur)
            End If
        End If

    End Sub
    ' Zeichen in Titelzeile laufen lassen


    Dim v As Integer
    ''' <summary>
    ''' v runs through 0 to 12, and CInt rounds halves to even. So the marker stays at position 0
    ''' for v 0–2, at 1 for v 3–5, at 2 for v 6–10 (1.5 and 2.5 both round to 2), and at 3 for v
    ''' 11–12.
    ''' </summary>
    Public Sub Call_Verbindungsanzeige_Titelzeile()
        If M99GV.Timer_U15_ist_verbunden > 0 Then
            v = v + 1
            If v > 12 Then
                v = 0
            End If
            Select Case CInt(v / 4)
                Case 0
                    Text = VersionsNr & "=---"
                Case 1
                    Text = VersionsNr & "-=--"
                Case 2
                    Text = VersionsNr & "--=-"
                Case 3
                    Text = VersionsNr & "---="
            End Select
        Else
            ' Shown while no record has arrived within the countdown; a closed port instead gets
            ' "...." from Timer1_Tick.
            Text = VersionsNr & "-/--"
        End If

    End Sub
    ' Statusinfo anzeigen
    Private Sub B_Status_Info_Click(sender As Object, e As EventArgs) Handles B_Status_Info.Click
        F99AppStatus.Show()
    End Sub

    ''' <summary>
    ''' Each of these label clicks fills F91Num with a number, a caption, the current label text and
    ''' a one-character code, then opens it modally.
    ''' </summary>
    Private Sub LRemote_Enable_Click(sender As Object, e As EventArgs) Handles LRemote_Enable.Click
        F91Num.Ausfüllen(2, "Password", "0", "*"c)  'Datenlänge:  2=dezimal  r= Remote Enable
        F91Num.ShowDialog()
    End Sub

    Private Sub LOffset_Click(sender As Object, e As EventArgs) Handles LOffset.Click
        F91Num.Ausfüllen(2, "Reference Point", LOffset.Text, "D"c)
        F91Num.ShowDialog()
    End Sub

    Private Sub LFaktor_Click(sender As Object, e As EventArgs) Handles LFaktor.Click
        F91Num.Ausfüllen(3, "Operating Point", LFaktor.Text, "D"c)
        F91Num.ShowDialog()
    End Sub

    Private Sub LGrenzwertRelais_Click(sender As Object, e As EventArgs) Handles LGrenzwertRelais.Click
        F91Num.Ausfüllen(6, "Limit Value", LGrenzwertRelais.Text, "D"c)
        F91Num.ShowDialog()
    End Sub

    ''' <summary>
    ''' Wraps the command number in T characters, for example 5 gives "T005T".
    ''' </summary>
    Public Sub SendeBefehl_TxxxT(ByVal Befehlsnr As Long, wert As Long)
        Dim Befehlstext As String
        Befehlstext = "T" & Befehlsnr.ToString("000") & "T"
        SendeBefehl(Befehlstext, wert)
    End Sub

    Public Sub SendeBefehl_BxxxB(ByVal Befehlsnr As Long, wert As Long)
        Dim Befehlstext As String
        Befehlstext = "B" & Befehlsnr.ToString("000") & "B"
        SendeBefehl(Befehlstext, wert)
    End Sub
    ''' <summary>
    ''' Sends only the "SYSTE" command or, at any other time, only when the access level is above 0.
    ''' The sequence number wraps from 999 to 0. Example: with number 41, command "T005T" and value
    ''' 123 the line is "042T005T000000123" plus LF. For -123 the shorter format gives "-00000123",
    ''' so the value field stays nine characters wide.
    ''' </summary>
    Public Sub SendeBefehl(ByVal Befehl As String, wert As Long)
        Dim BefehlSatz As String
        If Befehl = "SYSTE" Or M99GV.ZugriffsLevel > 0 Then
            M99GV.Befehlsnummer = M99GV.Befehlsnummer + 1
            If M99GV.Befehlsnummer > 999 Then M99GV.Befehlsnummer = 0
            If wert >= 0 Then
                BefehlSatz = M99GV.Befehlsnummer.ToString("000") & Befehl & wert.ToString("000000000") & Chr(10)
            Else
                BefehlSatz = M99GV.Befehlsnummer.ToString("000") & Befehl & wert.ToString("00000000") & Chr(10)
            End If
            ' While either EEPROM form's timer runs, the outgoing line is also appended to that
            ' form's monitor text box.
            If F81EEPROM_U15Digital230.Timer1_Write_U15Digital230.Enabled Then
                F81EEPROM_U15Digital230.TMonitor.Text = F81EEPROM_U15Digital230.TMonitor.Text & BefehlSatz & vbCrLf

            End If
            If F80EEPROM_U19SB.Timer1.Enabled Then
                F80EEPROM_U19SB.TMonitor.Text = F80EEPROM_U19SB.TMonitor.Text & BefehlSatz & vbCrLf

            End If

            ' A write failure, such as a closed port, jumps past the write. The line is still
            ' echoed to the monitor and to TBefehlskontrolle, and the sequence number stays
            ' advanced.
            On Error GoTo fertig
            SerialPort1.Write(BefehlSatz)
fertig:
            On Error GoTo 0
            If M99GV.ComWritePause = False And F06ComMonitor.Visible Then
                F06ComMonitor.Call_ListComWrite(BefehlSatz)
            End If
            Parameterliste.TBefehlskontrolle.Text = BefehlSatz
        End If
    End Sub

    ''' <summary>
    ''' Reads fixed columns: 1–3 record number, 4 Restorkennzeichen, 5–24 name, 25
    ''' Gerätekennzeichen2, 26–45 value text, 46 device character, 47 format character, 48–49 line
    ''' index. The countdown is reloaded first, so any record keeps the connection alive.
    ''' </summary>
    Public Sub Call_Datensatz_Auswerten(ByVal Epuffer2 As String)
        M99GV.Timer_U15_ist_verbunden = M99GV.Timeoutwartezeit_10sec
        Dim Feld As String = Epuffer2.Substring(1, 3)
        Dim index As Integer
        Try
            index = CInt(Feld)
            ' Record 000 marks the start of a packet and advances both packet counters.
            If index = 0 Then
                M99GV.BT_Paketzähler = M99GV.BT_Paketzähler + 1
                M99GV.BT_Paketzähler_EEPROM = M99GV.BT_Paketzähler_EEPROM + 1
            End If

        Catch
            ' ReceivedText only passes records whose number parses, so this fallback applies only
            ' to other callers.
            index = 99
        End Try
        M99GV.Restorkennzeichen = Epuffer2.Substring(4, 1)
        Dim Bezeichnung As String = Epuffer2.Substring(5, 20)
        M99GV.Gerätekennzeichen2 = Epuffer2.Substring(25, 1)
        Dim Wert_string As String = Epuffer2.Substring(26, 20)
        Dim wert As Double
        Try
            ' Val reads the leading number and stops at the first character that does not fit, so
            ' " 12.5 ppm" gives 12.5. Val always uses '.' as the decimal point, so "12,5" gives
            ' 12.
            wert = Val(Wert_string)
        Catch
            wert = 0.0
        End Try
        M99GV.Gerätekennzeichen1 = Epuffer2.Substring(46, 1)

        '#########  Hintegrundfarbe einstellen #######
        If M99GV.Gerätekennzeichen1alt <> M99GV.Gerätekennzeichen1 Then
            Call_Hintergrundfarbe_einstellen()
            M99GV.Gerätekennzeichen1alt = M99GV.Gerätekennzeichen1
        End If
        Dim Formatkennzeichen As String = Epuffer2.Substring(47, 1)
        Dim ZeilenIndex As Integer
        ' Device "I" uses the record number as the line index; every other device reads columns
        ' 48–49. A bad field gives 999 for "A"/"B" and 99 for the rest.
        If M99GV.Gerätekennzeichen1 = "I" Then
            ZeilenIndex = index
        ElseIf M99GV.Gerätekennzeichen1 = "A" Or
                M99GV.Gerätekennzeichen1 = "B" Then    ' Verstärker und Incusense U19SB Signal
            Feld = Epuffer2.Substring(48, 2)
            Try
                ZeilenIndex = CInt(Feld)
            Catch
                ZeilenIndex = 999
            End Try
        Else
            Feld = Epuffer2.Substring(48, 2)
            Try
                ZeilenIndex = CInt(Feld)
            Catch
                ZeilenIndex = 99
            End Try
        End If


        LVersion.Text = VersionsNr & M99GV.Gerätekennzeichen1
        ' "I" always passes "L" as its format code instead of column 47, and "E" and "T" share the
        ' EEE routine. Any other character only writes an error to LVersion.
        If M99GV.Gerätekennzeichen1 = "I" Then
            EmpfangsdatenAuswerten2_U15_Digital_V10_III(index, wert, Wert_string)
            Call_ParameterListeAnzeigen(index, wert, Wert_string, Bezeichnung, ZeilenIndex, "L", M99GV.Restorkennzeichen)  ' LÜftungsgerät
        ElseIf M99GV.Gerätekennzeichen1 = "i" Then
            EmpfangsdatenAuswerten2_U15_Digital_V10_III(index, wert, Wert_string)
            Call_ParameterListeAnzeigen(index, wert, Wert_string, Bezeichnung, ZeilenIndex, Formatkennzeichen, M99GV.Restorkennzeichen)  ' LÜftungsgerät U19S
        ElseIf M99GV.Gerätekennzeichen1 = "P" Then
            EmpfangsdatenAuswerten2_PPP(index, wert, Wert_string, Bezeichnung)
            Call_ParameterListeAnzeigen(index, wert, Wert_string, Bezeichnung, ZeilenIndex, Formatkennzeichen, M99GV.Restorkennzeichen)  ' PIermetrie U22P/U23P/u28P
        ElseIf M99GV.Gerätekennzeichen1 = "U" Then
            EmpfangsdatenAuswerten2_UUU(index, wert, Wert_string, Bezeichnung)
            Call_ParameterListeAnzeigen(index, wert, Wert_string, Bezeichnung, ZeilenIndex, Formatkennzeichen, M99GV.Restorkennzeichen)  ' UuU  Prozessmeter  U72A-U77
        ElseIf M99GV.Gerätekennzeichen1 = "D" Then
            EmpfangsdatenAuswerten2_DDD(index, wert, Wert_string, Bezeichnung)
            Call_ParameterListeAnzeigen(index, wert, Wert_string, Bezeichnung, ZeilenIndex, Formatkennzeichen, M99GV.Restorkennzeichen)  ' DDD VOC /Hydrocarbon 01xx
        ElseIf M99GV.Gerätekennzeichen1 = "E" Then
            EmpfangsdatenAuswerten2_EEE(index, wert, Wert_string, Bezeichnung)
            Call_ParameterListeAnzeigen(index, wert, Wert_string, Bezeichnung, ZeilenIndex, Formatkennzeichen, M99GV.Restorkennzeichen)  ' EeE Hygiene unit U80E
        ElseIf M99GV.Gerätekennzeichen1 = "T" Then
            EmpfangsdatenAuswerten2_EEE(index, wert, Wert_string, Bezeichnung)
            Call_ParameterListeAnzeigen(index, wert, Wert_string, Bezeichnung, ZeilenIndex, Formatkennzeichen, M99GV.Restorkennzeichen)  ' Txxx T10
        ElseIf M99GV.Gerätekennzeichen1 = "A" Then    ' Verstärker und Incusense U19SB Signal
            EmpfangsdatenAuswerten2_AAA(index, wert, Wert_string, Bezeichnung)
            Call_ParameterListeAnzeigen(index, wert, Wert_string, Bezeichnung, ZeilenIndex, Formatkennzeichen, M99GV.Restorkennzeichen)  ' Verstärker U19SB
        ElseIf M99GV.Gerätekennzeichen1 = "B" Then    ' Verstärker und Incusense U19SB Signal
            EmpfangsdatenAuswerten2_BBB(index, wert, Wert_string, Bezeichnung)
            Call_ParameterListeAnzeigen(index, wert, Wert_string, Bezeichnung, ZeilenIndex, Formatkennzeichen, M99GV.Restorkennzeichen)   ' Incusense U30SB
        Else
            LVersion.Text = VersionsNr & M99GV.Gerätekennzeichen1 & "Error: Gerät unbekannt!"
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        grafikstart = True
    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs)
        F05Graph_Parameter.ShowDialog()
    End Sub

    Private Sub LLogging_Click(sender As Object, e As EventArgs) Handles LLogging.Click
        F04Logging.ShowDialog()
    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        InitializeChart()
    End Sub

    Private Sub LGraphicSetting_Click(sender As Object, e As EventArgs) Handles LGraphicSetting.Click
        F05Graph_Parameter.ShowDialog()
    End Sub

    Private Sub LParameterListe_Click(sender As Object, e As EventArgs) Handles LParameterListe.Click
        Parameterliste.ShowDialog()
    End Sub
    Private Sub Label1_DoubleClick(sender As Object, e As EventArgs) Handles Label1.DoubleClick
        F99AppStatus.ShowDialog()
    End Sub

    Private Sub LComauswahl_öffnen_Click(sender As Object, e As EventArgs) Handles LComauswahl_öffnen.Click
        ComAuswahl.ShowDialog()
    End Sub

    Private Sub LmA_Out_Click(sender As Object, e As EventArgs) Handles LmA_Out.Click

    End Sub

    Private Sub LAktComPort_Click(sender As Object, e As EventArgs) Handles LAktComPort.Click

    End Sub

    Private Sub LOut1_Click(sender As Object, e As EventArgs) Handles LOut1.Click

    End Sub

    Private Sub LShowComMonitor_Click(sender As Object, e As EventArgs) Handles LShowComMonitor.Click
        F06ComMonitor.Show() ' Read-Devices minimieren

    End Sub
    ''' <summary>
    ''' Only device "B" switches to the brown CO2 layout and hides the limit controls; every other
    ''' character restores the blue O2 layout.
    ''' </summary>
    Private Sub Call_Hintergrundfarbe_einstellen()
        Select Case M99GV.Gerätekennzeichen1
            Case "B"
                LAktComPort.BackColor = Color.Brown
                Label2_O2.Text = "CO"
                LGraph_Y1Achse_einheit.Text = "CO2 ppm"
                Label6.Visible = False
                LGrenzwertRelais.Visible = False
                LGrenzmax.Visible = False
                LGrenzMin.Visible = False

            Case Else
                LAktComPort.BackColor = Color.Blue
                Label2_O2.Text = "O"
                LGraph_Y1Achse_einheit.Text = "O2 ppm"
                Label6.Visible = True
                LGrenzwertRelais.Visible = True
                LGrenzmax.Visible = True
                LGrenzMin.Visible = True
        End Select
    End Sub

End Class
