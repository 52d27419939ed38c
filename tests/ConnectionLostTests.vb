''' <summary>
''' Lets the connection countdown run out while a stub transmitter is connected, then answers the
''' dialog that opens with a single gas record.
''' </summary>
Public Class ConnectionLostTests
    ''' <summary>When the countdown runs out on an open port the connection-lost dialog opens; the next record closes it.</summary>
    Public Sub DialogOpensAndARecordClosesIt()
        Dim transmitter = Link.Connect()
        Dim dialogSeen = False
        ' The timer polls every 100 ms and stops itself once the dialog is seen, so exactly one
        ' record is written.
        Dim sender As New Timer With {.Interval = 100}
        AddHandler sender.Tick, Sub()
                                    If Application.OpenForms.OfType(Of F98VerbindungUnterbrochen).Any() Then
                                        dialogSeen = True
                                        sender.Stop()
                                        transmitter.Write(Link.Record(0, "O2 reading", "42.4", "P", "D", 0) & vbCrLf)
                                    End If
                                End Sub
        sender.Start()
        ' A countdown of 3 runs out quickly. Requiring it to be above 10 again shows that the
        ' record reset it.
        M99GV.Timer_U15_ist_verbunden = 3
        Dim closed = UserInput.WaitFor(Function() dialogSeen AndAlso M99GV.Timer_U15_ist_verbunden > 10 AndAlso
                                           Not Application.OpenForms.OfType(Of F98VerbindungUnterbrochen).Any(), 5)
        sender.Stop()
        Link.Disconnect(transmitter)
        Check.IsTrue(dialogSeen, "dialog opened")
        Check.IsTrue(closed, "dialog closed by the record")
    End Sub
End Class
