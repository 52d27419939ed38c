Imports System.Reflection

''' <summary>
''' Runs every public method of the classes named ...Tests, one after another on this thread, as
''' the forms' default instances belong to the thread that made them. An argument picks the tests
''' whose "Class.Method" contains it.
''' </summary>
Module TestRunner
    <STAThread>
    Function Main(args As String()) As Integer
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
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Modal Then
                                       caught = f.Text & "|" & String.Join("|", f.Controls.Cast(Of Control).Select(Function(c) c.Text))
                                       t.Stop()
                                       f.Close()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        action()
        t.Stop()
        Return caught
    End Function
End Module

''' <summary>Raises a control's own Click or DoubleClick event, as a user's click does.</summary>
Module UserInput
    Sub Click(c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Shows the form modally, as the program does, does the action once it is up and returns when it is closed.</summary>
    Sub WhileShown(f As Form, action As Action)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If Not f.Visible Then Return
                               t.Stop()
                               action()
                               If f.Visible Then f.Close()
                           End Sub
        t.Start()
        f.ShowDialog()
        t.Stop()
    End Sub

    Sub DoubleClick(c As Control)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub
End Module
