''' <summary>
''' Sends the value being edited as a command keyed "T", its index in three digits, then "T". It
''' converts wert by the format code in M99GV and passes the result to F01Haupt.SendeBefehl.
''' </summary>
Module M14EmpfangAuswerten_TTT

    Public Sub ETNeuerWert_EnterPressed_TTT(wert As Object)

        Dim Gesendeter_Wert_dez As Long
        Dim Befehlskennung As String
        ' Index 7 gives "T007T". The format codes convert wert as in the A variant, with "D" sent
        ' in thousandths.
        Befehlskennung = "T" + M99GV.IndexDesBearbeitetenWerts.ToString("000") & "T"
        'https://msdn.microsoft.com/de-de/library/s14hww2c(v=vs.80).aspx
        If M99GV.FormatkennzeichnenDesBearbeitetenWertes = "S" Then
            ' Unlike ETNeuerWert_EnterPressed_EEE, "S" sends wert itself, rounded by CLng.
            Gesendeter_Wert_dez = CLng(wert)
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)
        ElseIf M99GV.FormatkennzeichnenDesBearbeitetenWertes = "L" Then
            Gesendeter_Wert_dez = CLng(wert)
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)
        ElseIf M99GV.FormatkennzeichnenDesBearbeitetenWertes = "D" Then
            Gesendeter_Wert_dez = CLng(wert * 1000)
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)
        Else
            ' Unknown format codes still send, with 909090 in place of wert.
            Gesendeter_Wert_dez = 909090
            F01Haupt.SendeBefehl(Befehlskennung, Gesendeter_Wert_dez)
        End If
    End Sub

End Module
