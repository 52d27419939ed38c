Public Class ReceiveTests
    ''' <summary>A D device's jumper word: position 8 = "0" disables the alarm; 15 characters are enough.</summary>
    Public Sub DJumperWordAlarmFlag()
        M10EmpfangAuswerten_DDD.EmpfangsdatenAuswerten2_DDD(7, 0, "0000000000010110", "Jumper")
        Check.Equal("Alarm O2 disabled", F01Haupt.LabelAlarmLimit.Text)
        M10EmpfangAuswerten_DDD.EmpfangsdatenAuswerten2_DDD(7, 0, "000000001001011", "Jumper")
        Check.Equal("Alarm limit (on)", F01Haupt.LabelAlarmLimit.Text)
    End Sub
End Class
