Imports System.Reflection

''' <summary>
''' Runs every public method of the classes named ...Tests, one after another on this thread, as
''' the forms' default instances belong to the thread that made them. An argument picks the tests
''' whose "Class.Method" contains it.
''' </summary>
Module TestRunner
    <STAThread>
    Function Main(args As String()) As Integer
        ' An exception in a handler fails the test instead of opening Mono's error dialog.
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
        Dim passed, failed As Integer
        For Each t In GetType(TestRunner).Assembly.GetTypes().Where(Function(x) x.Name.EndsWith("Tests")).OrderBy(Function(x) x.Name)
            For Each m In t.GetMethods(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
                If args.Length > 0 AndAlso Not (t.Name & "." & m.Name).Contains(args(0)) Then Continue For
                Try
                    m.Invoke(Activator.CreateInstance(t), Nothing)
                    passed += 1
                    Console.WriteLine("ok   " & t.Name & "." & m.Name)
                Catch ex As TargetInvocationException
                    failed += 1
                    Console.WriteLine("FAIL " & t.Name & "." & m.Name & ": " & ex.InnerException.ToString())
                End Try
            Next
        Next
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0, 0, 1)
    End Function
End Module

''' <summary>The checks the tests make; a failed one throws with what was expected.</summary>
Module Check
    Sub Equal(expected As Object, actual As Object, Optional what As String = "")
        If Not Object.Equals(expected, actual) Then
            Throw New Exception(what & " expected <" & CStr(expected) & "> but was <" & CStr(actual) & ">")
        End If
    End Sub

    Sub IsTrue(condition As Boolean, what As String)
        If Not condition Then Throw New Exception(what)
    End Sub

    ''' <summary>Closes the next dialog that the code under test opens modally (MsgBox, ShowDialog) and returns its text.</summary>
    Function ClosingDialog(action As Action) As String
        Dim caught As String = Nothing
        Dim closed As Form = Nothing
        Dim outer = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal)
                               If f Is Nothing OrElse f Is outer Then Return
                               caught = f.Text & "|" & String.Join("|", f.Controls.Cast(Of Control).Select(Function(c) c.Text))
                               t.Stop()
                               f.Close()
                               closed = f
                           End Sub
        t.Start()
        action()
        t.Stop()
        ' Disposed now: Mono's finalizer of a message box whose owner is gone fails at exit.
        If closed IsNot Nothing Then closed.Dispose()
        Return caught
    End Function
End Module

''' <summary>What a user does: clicks, a modal dialog, the message loop running.</summary>
Module UserInput
    Sub Click(c As Control)
        Raise(c, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Shows the form modally, as the program does, does the action once it is up and returns when it is closed.</summary>
    Sub WhileShown(f As Form, action As Action)
        Dim failure As Exception = Nothing
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If Not f.Visible Then Return
                               t.Stop()
                               Try
                                   action()
                               Catch ex As Exception
                                   failure = ex
                               End Try
                               If f.Visible Then f.Close()
                           End Sub
        t.Start()
        f.ShowDialog()
        t.Stop()
        If failure IsNot Nothing Then Throw New Exception("while shown", failure)
    End Sub

    ''' <summary>Raises one of a control's or component's own events through its protected On... method.</summary>
    Sub Raise(target As Object, onMethod As String, e As EventArgs)
        target.GetType().GetMethod(onMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ''' <summary>Lets the message loop run, timers included, until the condition holds or the seconds are up.</summary>
    Function WaitFor(condition As Func(Of Boolean), seconds As Double) As Boolean
        Dim until = Now.AddSeconds(seconds)
        While Not condition() AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return condition()
    End Function
End Module

''' <summary>
''' The test's serial link: F01Haupt.SerialPort1 connects to /dev/ttyS90, and the test plays the
''' transmitter at /dev/ttyS91 (tests/run starts socat for them).
''' </summary>
Module Link
    Function Connect() As IO.Ports.SerialPort
        ' As if a record had just come, so that the connection-lost dialog waits its ten seconds.
        M99GV.Timer_U15_ist_verbunden = M99GV.Timeoutwartezeit_10sec
        F01Haupt.LAktComPort.Text = "/dev/ttyS90"
        If Not F01Haupt.SerialPort1.IsOpen Then F01Haupt.Call_ComPortÖffnen()
        Dim transmitter As New IO.Ports.SerialPort("/dev/ttyS91", 9600)
        transmitter.Open()
        Return transmitter
    End Function

    Sub Disconnect(transmitter As IO.Ports.SerialPort)
        transmitter.Close()
        If F01Haupt.SerialPort1.IsOpen Then F01Haupt.Call_ComPortÖffnen()
    End Sub

    ''' <summary>A record as a transmitter sends it, 53 characters without CR LF.</summary>
    Function Record(nr As Integer, name As String, value As String, letter As String, format As String, row As Integer,
                    Optional restore As String = "z", Optional code As String = "0") As String
        Return ">" & nr.ToString("000") & restore & name.PadRight(20) & code & value.PadRight(20) & letter & format & row.ToString("00") & "  <"
    End Function
End Module
