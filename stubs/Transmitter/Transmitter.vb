' Stand-in for a gas-measuring transmitter: it answers on the far end of a serial link the way
' ElneTra reads one. Once a second it sends a packet of 53-character records, CR LF after each:
' row 0 the gas reading (it changes over time), row 1 parameter 95 (the selected group), then the
' parameters of that group from parameters.csv. Every frame the program sends is printed;
' commands that carry a parameter number set that parameter, and 95 selects the group. The value of
' an nnxnn command (P) is divided by the parameter's scale column; that of the other forms (nnDnn,
' nnunn, AnnnA, TnnnT, BnnnB) by 1000 where the parameter's format is D, else by 1.
' Arguments: device letter (P), device code 2 (0), port (/dev/ttyS81).
Imports System.Globalization
Imports System.IO
Imports System.IO.Ports
Imports System.Threading

Module Transmitter
    Private Class Parameter
        Public Group As String
        Public Number As Integer
        Public Name As String
        Public Value As String
        Public Format As String
        Public Restore As String
        Public Scale As Double
    End Class

    Private ReadOnly parameters As New List(Of Parameter)
    Private selectedGroup As Integer = 0
    Private letter As String
    Private code As String

    Function Main(args As String()) As Integer
        letter = If(args.Length > 0, args(0), "P")
        code = If(args.Length > 1, args(1), "0")
        Dim portName = If(args.Length > 2, args(2), "/dev/ttyS81")
        For Each line In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "parameters.csv"))
            If line.StartsWith("#") OrElse line.Trim() = "" Then Continue For
            Dim f = line.Split(";"c)
            parameters.Add(New Parameter With {.Group = f(0), .Number = CInt(f(1)), .Name = f(2), .Value = f(3),
                           .Format = f(4), .Restore = f(5), .Scale = Double.Parse(f(6), CultureInfo.InvariantCulture)})
        Next

        Dim port As New SerialPort(portName, 9600, Parity.None, 8, StopBits.One) With {.WriteTimeout = 500}
        port.Open()
        Console.WriteLine("Transmitter " & letter & code & " on " & portName)
        Dim started = DateTime.Now
        Dim nextPacket = started
        Dim received = ""
        Do
            If DateTime.Now >= nextPacket Then
                Try
                    port.Write(Packet((DateTime.Now - started).TotalSeconds))
                Catch ex As TimeoutException
                    ' Nobody reads the other end; the packet is dropped.
                End Try
                nextPacket = nextPacket.AddSeconds(1)
            End If
            received &= port.ReadExisting()
            Dim ends = received.IndexOfAny({ChrW(10), ChrW(11)})
            While ends >= 0
                HandleFrame(received.Substring(0, ends))
                received = received.Substring(ends + 1)
                ends = received.IndexOfAny({ChrW(10), ChrW(11)})
            End While
            Thread.Sleep(50)
        Loop
    End Function

    Private Function Packet(seconds As Double) As String
        Dim text As New Text.StringBuilder
        Dim row = 0
        For Each p In parameters.Where(Function(x) x.Group = "all" OrElse x.Group = CStr(selectedGroup))
            Dim value = p.Value
            If p.Number = 0 Then
                value = (Double.Parse(p.Value, CultureInfo.InvariantCulture) * (1 + 0.3 * Math.Sin(seconds / 10))).ToString("0.000", CultureInfo.InvariantCulture)
            ElseIf p.Number = 95 Then
                value = CStr(selectedGroup)
            End If
            text.Append(">" & p.Number.ToString("000") & p.Restore & p.Name.PadRight(20) & code & value.PadRight(20).Substring(0, 20) &
                        letter & p.Format & row.ToString("00") & "  <" & vbCrLf)
            row += 1
        Next
        Return text.ToString()
    End Function

    ''' <summary>
    ''' A frame is a 3-digit number, a 5-character command and a 9-character value (or, for an IP
    ''' address, a 2-character command and 12 digits). A000A, T000T, B000B carry the parameter number
    ''' in the middle, 00D00, 00x00, 00u00 on both sides.
    ''' </summary>
    Private Sub HandleFrame(frame As String)
        Console.WriteLine("received " & frame)
        If frame.Length < 9 Then Return
        Dim command = frame.Substring(3, 5)
        Dim number As Integer
        Dim value As Long
        Dim scaled = command(2) = "x"c
        If Char.IsLetter(command(0)) AndAlso command(0) = command(4) AndAlso Integer.TryParse(command.Substring(1, 3), number) Then
        ElseIf Char.IsLetter(command(2)) AndAlso command.Substring(0, 2) = command.Substring(3, 2) AndAlso Integer.TryParse(command.Substring(0, 2), number) Then
        Else
            Return
        End If
        If Not Long.TryParse(frame.Substring(8), value) Then Return
        If number = 95 Then
            selectedGroup = CInt(value)
            Return
        End If
        For Each p In parameters.Where(Function(x) x.Number = number AndAlso x.Format <> "S")
            Dim scale = If(scaled, p.Scale, If(p.Format = "D", 1000, 1))
            p.Value = (value / scale).ToString(If(p.Format = "D", "0.000", "0"), CultureInfo.InvariantCulture)
        Next
    End Sub
End Module
