Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' Checks that the graph dialog's ranges reach Chart1's axes, that Timer1 adds points at the chosen
''' X span, and that the chart keeps a fixed window of the newest points.
''' </summary>
Public Class GraphTests
    ''' <summary>Graph settings: the values given in F05Graph_Parameter reach Chart1's axes when OK is clicked.</summary>
    Public Sub GraphSettingsReachTheChartAxes()
        Dim area = F01Haupt.Chart1.ChartAreas("ChartArea1")
        F05Graph_Parameter.Ymin_ppm.Text = "100"
        F05Graph_Parameter.Ymax_ppm.Text = "900"
        F05Graph_Parameter.Ymin_log.Text = "-5"
        F05Graph_Parameter.Ymax_log.Text = "-1"
        F05Graph_Parameter.Ymin_Temp.Text = "20"
        F05Graph_Parameter.Ymax_Temp.Text = "450"
        ' Index 1 is the 20-minute span, shown by the last custom label "minutes 20".
        F05Graph_Parameter.ListBox_X_intervall.SelectedIndex = 1
        M10EmpfangAuswerten_DDD.AnzeigeInPPm = True
        UserInput.WhileShown(F05Graph_Parameter, Sub() UserInput.Click(F05Graph_Parameter.LOK))
        Check.Equal(100.0, area.AxisY.Minimum)
        Check.Equal(900.0, area.AxisY.Maximum)
        ' The temperature range goes to the second Y axis in either display mode.
        Check.Equal(20.0, area.AxisY2.Minimum)
        Check.Equal(450.0, area.AxisY2.Maximum)
        Check.Equal("minutes 20", area.AxisX.CustomLabels.Last().Text)

        ' In Log display the Log range applies.
        M10EmpfangAuswerten_DDD.AnzeigeInPPm = False
        UserInput.WhileShown(F05Graph_Parameter, Sub() UserInput.Click(F05Graph_Parameter.LOK))
        Check.Equal(-5.0, area.AxisY.Minimum)
        Check.Equal(-1.0, area.AxisY.Maximum)
        M10EmpfangAuswerten_DDD.AnzeigeInPPm = True
    End Sub

    ''' <summary>With a connection, Timer1 draws a point every 10 ticks for the 10-minute span, every 20 for 20 minutes.</summary>
    Public Sub PointsAtTheSelectedInterval()
        Dim points = F01Haupt.Chart1.Series("Series1").Points
        M99GV.AnzParPakete = 3
        M99GV.EEpromReadStateMaschineU15digital230 = 0
        ' Each case is "index|ticks|new points": 30 ticks at every 10th give 3, and 40 ticks at
        ' every 20th give 2.
        For Each c In {"0|30|3", "1|40|2"}
            Dim f = c.Split("|"c)
            F05Graph_Parameter.ListBox_X_intervall.SelectedIndex = CInt(f(0))
            Dim before = points.Count
            For i = 1 To CInt(f(1))
                ' The counter is reset before each tick so that every tick counts as connected.
                M99GV.Timer_U15_ist_verbunden = 100
                UserInput.Raise(F01Haupt.Timer1, "OnTick", EventArgs.Empty)
            Next
            Check.Equal(before + CInt(f(2)), points.Count, "span " & f(0))
        Next
        M99GV.Timer_U15_ist_verbunden = 0
    End Sub

    ''' <summary>The chart keeps the newest XAchseMax points, oldest at 0.</summary>
    Public Sub WindowKeepsXAchseMaxPoints()
        M02Graph.XAchseMax = 5
        Dim points = F01Haupt.Chart1.Series("Series1").Points
        ' Calling UpdateChart repeatedly trims the series to the 5-point window before new points
        ' are added.
        While points.Count > 5
            M02Graph.UpdateChart()
        End While
        For i = 1 To 8
            ' Eight points into a window of 5 keep values 4 to 8, renumbered 0 to 4 on X. Series2
            ' gets 600 + i, so 608 comes last.
            M02Graph.Zeichne(i, 600 + i)
        Next
        Check.Equal(5, points.Count)
        Check.Equal(4.0, points(0).Y)
        Check.Equal(8.0, points(4).Y)
        Check.Equal(4.0, points(4).X)
        Check.Equal(608.0, F01Haupt.Chart1.Series("Series2").Points(4).Y)
        M02Graph.XAchseMax = 600
    End Sub
End Class
