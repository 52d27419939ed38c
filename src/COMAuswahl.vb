' Fills a list box with the sorted serial port names and appends, to each port that WMI reports as
' a Bluetooth serial link, the caption of the paired device. GetPortAndIDNames reads
' Win32_PnPEntity, and Zeige_Aktuelle_Bluetoothverbindung matches its strings against the list
' items. Alle_COM_Suchen annotates before it refreshes VerbundenesBluetoothGerät, so it uses the
' array from the previous query; that is why Call_Form_COMAuswahl_Ausfüllen annotates again after
' querying. The check button probes each listed port and tags it, and the select button hands the
' chosen item to F01Haupt and has it open the port.
Imports System.Timers

Imports System.DateTime
Public Class ComAuswahl
    Dim VerbundenesBluetoothGerät() As String
    Private myPort() As String 'Array to hold names of COM Ports'
    Dim IDGekoppeltesBluetoothGerät As String
    Private Sub ComAuswahl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call_Form_COMAuswahl_Ausfüllen()
    End Sub
    ''' <summary>
    ''' On the first load the array is still Nothing, so the annotation inside Alle_COM_Suchen does
    ''' nothing; the list is annotated only by the second Zeige_Aktuelle_Bluetoothverbindung call
    ''' after the query.
    ''' </summary>
    Public Sub Call_Form_COMAuswahl_Ausfüllen()
        Alle_COM_Suchen()

        VerbundenesBluetoothGerät = GetPortAndIDNames()
        Zeige_Aktuelle_Bluetoothverbindung()
        Call_ZeigeAktuelleComAuswahl_in_Listbox(LBAuswComPort, Com_Nr)
        For Each device As String In VerbundenesBluetoothGerät

        Next
    End Sub
    Public Sub Alle_COM_Suchen()
        Array.Resize(myPort, 0)
        myPort = IO.Ports.SerialPort.GetPortNames() 'alle COM ports ermitteln
        ' The sort compares strings, not port numbers, so "COM10" comes before "COM2".
        Array.Sort(myPort)
        LBAuswComPort.Items.Clear()
        LBAuswComPort.Items.AddRange(myPort) 'in die Listbox eintragen

        Zeige_Aktuelle_Bluetoothverbindung()
        Call_ZeigeAktuelleComAuswahl_in_Listbox(LBAuswComPort, Com_Nr)

        VerbundenesBluetoothGerät = GetPortAndIDNames()

    End Sub
    Public Sub Zeige_Aktuelle_Bluetoothverbindung()
        If IsNothing(VerbundenesBluetoothGerät) = False Then
            For TmpndxPort As Integer = 0 To VerbundenesBluetoothGerät.Length - 1
                Dim index As Integer
                For index = 0 To LBAuswComPort.Items.Count - 1
                    ' An item matches when the stored string holds the port name followed by ")",
                    ' e.g. "COM5)" inside "MyDevice (COM5) KEY"; "COM15)" does not contain
                    ' "COM5)".
                    If VerbundenesBluetoothGerät(TmpndxPort).Contains(LBAuswComPort.Items(index) & ")") Then
                        ' The device caption is the text before the first " (", so the example
                        ' item "COM5" becomes "COM5 MyDevice".
                        LBAuswComPort.Items(index) = LBAuswComPort.Items(index) & " " & VerbundenesBluetoothGerät(TmpndxPort).Substring(0, VerbundenesBluetoothGerät(TmpndxPort).IndexOf(" ("))
                        IDGekoppeltesBluetoothGerät = VerbundenesBluetoothGerät(TmpndxPort)
                    End If
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Deletes every "{", "}" and space, e.g. "{AB CD}" gives "ABCD".
    ''' </summary>
    Public Function RemoveChars(ByVal input As String) As String
        Dim pattern As Char() = {"{"c, "}"c, " "c}
        For Each ch As Char In pattern
            input = input.Replace(ch, "")
        Next
        Return input
    End Function
    ''' <summary>
    ''' Returns the first "(" through the first ")" inclusive, e.g. "Link (COM5) x" gives "(COM5)";
    ''' if either is missing or ")" comes first, it returns "".
    ''' </summary>
    Public Function ExtractTextBetween(ByVal input As String) As String
        Dim startChar As Char = "("c
        Dim endChar As Char = ")"c

        Dim startIndex As Integer = input.IndexOf(startChar)
        Dim endIndex As Integer = input.IndexOf(endChar)

        If startIndex <> -1 AndAlso endIndex <> -1 AndAlso startIndex < endIndex Then
            Return input.Substring(startIndex, endIndex - startIndex + 1)
        End If

        Return ""
    End Function
    ''' <summary>
    ''' Pairs Bluetooth port entries with Bluetooth ID entries by a shared key and returns one
    ''' "caption (COMn) key" string per pair, or an empty array when nothing matches.
    ''' </summary>
    Public Function GetPortAndIDNames() As String()
        Dim w As Object
        Dim DeviceName As String
        Dim PortName(9999) As String
        Dim ID(9999) As String
        Dim ResultList As New List(Of String)
        Dim Anzahl(5) As Integer

        ' Any error during the WMI query ends the enumeration silently and keeps only the entries
        ' collected so far.
        Try
            'This allows you to search for a device based on the WMI class
            'You can add more,remove or change the WMI class as per your need
            'For example, instead of searching for Win32_PnPEntity, you may want to search for Win32_Processor
            For Each w In GetObject("winmgmts:\\.\root\cimv2").ExecQuery("Select * From Win32_PnPEntity")
                ' "{" joins caption and device ID so that the later Split("{") can separate them
                ' again.
                DeviceName = w.Caption & "{" & w.DeviceID
                ' The entry must contain "BTHENUM", and also "Seriell", "Serial" or "BTHENUM\DEV";
                ' the parentheses make the Or terms group before the And.
                If (InStr(1, DeviceName, "Seriell") > 0 Or InStr(1, DeviceName, "Serial") > 0 Or InStr(1, DeviceName, "BTHENUM\DEV") > 0) And InStr(1, DeviceName, "BTHENUM") > 0 Then
                    ' Entries whose text contains "COM" are treated as port entries, the rest as
                    ' device ID entries.
                    If InStr(1, DeviceName, "COM") > 0 Then
                        PortName(Anzahl(0)) = DeviceName
                        Anzahl(0) = Anzahl(0) + 1
                    Else
                        ID(Anzahl(1)) = DeviceName
                        Anzahl(1) = Anzahl(1) + 1
                    End If
                End If
            Next

        Catch
        End Try


        Dim PortToken() As String
        Dim Schlüssel() As String
        Dim Caption() As String
        For i As Integer = 0 To Anzahl(1) - 1
            Schlüssel = ID(i).Split("{")
            ' The third "_"-separated piece of the device ID is the key, so the ID must contain at
            ' least two underscores.
            Schlüssel = Schlüssel(1).Split("_")
            For j As Integer = 0 To Anzahl(0) - 1
                ' A port entry belongs to this device when its full text contains the key; one ID
                ' can match several ports, and each match adds a result.
                If InStr(1, PortName(j), Schlüssel(2)) > 0 Then
                    PortToken = PortName(j).Split(" ")
                    ' The last space-separated token is cut at "{", e.g. "(COM5){BTHENUM…" gives
                    ' "(COM5)", which keeps the parentheses that
                    ' Zeige_Aktuelle_Bluetoothverbindung looks for.
                    PortToken = PortToken(PortToken.Length - 1).Split("{")
                    Caption = ID(i).Split("{")
                    ResultList.Add(Caption(0) & " " & PortToken(0) & " " & Schlüssel(2))
                    Anzahl(3) = Anzahl(3) + 1
                End If
            Next

        Next
        Return ResultList.ToArray

    End Function
    ''' <summary>
    ''' Same query and pairing as GetPortAndIDNames, but each entry is only "caption (COMn)" without
    ''' the key, and the result is returned as a List.
    ''' </summary>
    Public Function GetPortAndIDNamesList() As List(Of String)
        Dim w As Object
        Dim DeviceName As String
        Dim PortName(9999) As String
        Dim ID(9999) As String
        Dim ResultList As New List(Of String)
        Dim Anzahl(5) As Integer

        Try
            'This allows you to search for a device based on the WMI class
            'You can add more,remove or change the WMI class as per your need
            'For example, instead of searching for Win32_PnPEntity, you may want to search for Win32_Processor
            For Each w In GetObject("winmgmts:\\.\root\cimv2").ExecQuery("Select * From Win32_PnPEntity")
                DeviceName = w.Caption & "{" & w.DeviceID
                If (InStr(1, DeviceName, "Seriell") > 0 Or InStr(1, DeviceName, "Serial") > 0 Or InStr(1, DeviceName, "BTHENUM\DEV") > 0) And InStr(1, DeviceName, "BTHENUM") > 0 Then
                    If InStr(1, DeviceName, "COM") > 0 Then
                        PortName(Anzahl(0)) = DeviceName
                        Anzahl(0) = Anzahl(0) + 1
                    Else
                        ID(Anzahl(1)) = DeviceName
                        Anzahl(1) = Anzahl(1) + 1
                    End If
                End If
            Next

        Catch
        End Try


        Dim PortToken() As String
        Dim Schlüssel() As String
        Dim Caption() As String
        For i As Integer = 0 To Anzahl(1) - 1
            Schlüssel = ID(i).Split("{")
            Schlüssel = Schlüssel(1).Split("_")
            For j As Integer = 0 To Anzahl(0) - 1
                If InStr(1, PortName(j), Schlüssel(2)) > 0 Then
                    PortToken = PortName(j).Split(" ")
                    PortToken = PortToken(PortToken.Length - 1).Split("{")
                    Caption = ID(i).Split("{")
                    ResultList.Add(Caption(0) & " " & PortToken(0))
                    Anzahl(3) = Anzahl(3) + 1
                End If
            Next

        Next
        Return ResultList

    End Function


    ''' <summary>
    ''' The selection is saved before the list is cleared, so
    ''' Call_ZeigeAktuelleComAuswahl_in_Listbox can select it again afterwards.
    ''' </summary>
    Private Sub LComListe_aktualisieren_Click(sender As Object, e As EventArgs) Handles LComListe_aktualisieren.Click
        Com_Nr = LBAuswComPort.SelectedItem
        Alle_COM_Suchen()
    End Sub

    Private Sub LBAuswComPort_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' FindStringExact ignores case but needs the whole item text; on no match the select button's
    ''' visibility is left as it was.
    ''' </summary>
    Public Sub Call_ZeigeAktuelleComAuswahl_in_Listbox(ByVal listBox As ListBox, ByVal searchText As String)
        Dim index As Integer = listBox.FindStringExact(searchText)

        If index <> -1 Then
            listBox.SelectedIndex = index
            LSelect_and_close.Visible = True
        Else
            Console.WriteLine("Kein Element mit dem vorgegebenen Text gefunden.")
        End If
    End Sub

#Region "Form"



    Private Sub LLogging_Click(sender As Object, e As EventArgs) Handles LLogging.Click
        Close()

    End Sub

    ''' <summary>
    ''' With no item selected the form only closes and nothing is passed on.
    ''' </summary>
    Private Sub LSelect_and_close_Click(sender As Object, e As EventArgs) Handles LSelect_and_close.Click
        If LBAuswComPort.SelectedIndex = -1 Then
            Close()
            Refresh()
            Exit Sub
        End If

        ' The full item text is passed, including any device caption or check tag added to it.
        F01Haupt.LAktComPort.Text = LBAuswComPort.SelectedItem.ToString
        Close()
        Refresh()
        F01Haupt.Call_ComPortÖffnen()
    End Sub

#End Region

    Private Sub LBluetooth_Suchen_Click(sender As Object, e As EventArgs)



    End Sub

    Private Sub LComListe_Check_Click(sender As Object, e As EventArgs) Handles LComListe_Check.Click
        Cursor = Cursors.WaitCursor
        For n As Integer = 0 To LBAuswComPort.Items.Count - 1
            Dim text As String = LBAuswComPort.Items(n).ToString()
            ' The port name is the text before the first space, because captions and tags are
            ' always added after a space.
            Dim index As Integer = text.IndexOf(" ")

            Dim comView As String
            If index > 0 Then
                comView = text.Substring(0, index)
            Else
                comView = text
            End If
            ' Drops an earlier " [..]" tag so repeated checks replace the tag, e.g. "COM5 MyDevice
            ' [A]" becomes "COM5 MyDevice [B]".
            index = text.IndexOf(" [")
            If index > 0 Then
                text = text.Substring(0, index)
            End If

            If IsNothing(text) = False Then
                Try
                    ' Uses 9600 baud, 8 data bits and no parity; the stop bits keep their current
                    ' setting.
                    SerialPortCheck.BaudRate = 9600
                    SerialPortCheck.DataBits = 8
                    SerialPortCheck.Parity = IO.Ports.Parity.None ' Parity.None
                    SerialPortCheck.PortName = comView
                    SerialPortCheck.Open()
                    Dim rcvCheck As String = ""
                    Dim Sendi As Integer = 0
                    Const stellenBeiSNWegwerfen As Integer = 46
                    Dim ausgabe As String = "?"
                    ' At most 11 reads 200 ms apart, collected; a reply needs a ">" and the
                    ' character 46 places after it, else the tag stays "?".
                    Do
                        rcvCheck &= SerialPortCheck.ReadExisting()
                        If rcvCheck.IndexOf(">") >= 0 Then
                            If rcvCheck.Length > rcvCheck.IndexOf(">") + stellenBeiSNWegwerfen Then
                                ' One character 46 places after ">" is shown.
                                ausgabe = rcvCheck.Substring(rcvCheck.IndexOf(">") + stellenBeiSNWegwerfen, 1)
                                Exit Do
                            End If
                        End If
                        Threading.Thread.Sleep(200)
                        ' A silent port ends with "?" after about 11 × 200 ms, roughly 2.2
                        ' seconds.
                        Sendi = Sendi + 1 'Sendi je nach Gerät eventuell erhöhen
                    Loop Until Sendi > 10 'Sendi je nach Gerät eventuell erhöhen

                    text = text & " [" & ausgabe & "]"
                    SerialPortCheck.Close()
                Catch
                    ' The port is closed again, so that the next entry can be checked.
                    SerialPortCheck.Close()
                    ' "[x]" marks a port that could not be opened or read.
                    text = text & " [x]"
                End Try
                ' The item is written back on success and on failure alike, so each checked entry
                ' ends with one tag.
                LBAuswComPort.Items(n) = text
            End If
        Next
        ' The wait cursor stays for the whole loop, since every port is probed one after another
        ' on this thread.
        Cursor = Cursors.Default

    End Sub
End Class
