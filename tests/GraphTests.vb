Imports System.Windows.Forms.DataVisualization.Charting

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
        F05Graph_Parameter.ListBox_X_intervall.SelectedIndex = 1
        M10EmpfangAuswerten_DDD.AnzeigeInPPm = True
        UserInput.WhileShown(F05Graph_Parameter, Sub() UserInput.Click(F05Graph_Parameter.LOK))
        Check.Equal(100.0, area.AxisY.Minimum)
        Check.Equal(900.0, area.AxisY.Maximum)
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
End Class
