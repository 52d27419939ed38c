' Plots two value streams on F01Haupt.Chart1: Series1 gets the O2 values and Series2 the
' temperature values. The streams are held in two queues capped at XAchseMax points. Zeichne
' appends one pair, trims and redraws. UpdateChart only trims and redraws. InitializeChart sets
' the axes from the F05Graph_Parameter text boxes and list box, then redraws. The chart area must
' be named "ChartArea1" and the series "Series1" and "Series2".
Imports System.Windows.Forms.DataVisualization.Charting

Public Module M02Graph

    ''' <summary>
    ''' Y1 and Y2 are always enqueued together in Zeichne and dequeued together, so they stay the
    ''' same length, and only Y1.Count is checked when trimming.
    ''' </summary>
    Private Y1 As New Queue(Of Double)
    Private Y2 As New Queue(Of Double)

    ''' <summary>
    ''' Sets both the most points kept per queue and the X axis maximum. With 600, the tick loops
    ''' place labels at 0, 120, 240, 360, 480 and 600.
    ''' </summary>
    Public XAchseMax As Integer = 600

    ''' <summary>
    ''' Axes must be configured before UpdateChart redraws, so the X axis is done first, then the
    ''' primary Y range, then the secondary Y2 range.
    ''' </summary>
    Public Sub InitializeChart()
        Call_X_Achse_Skalieren_u_Beschriften()

        Try
            If M10EmpfangAuswerten_DDD.AnzeigeInPPm = True Then
                F01Haupt.Chart1.ChartAreas("ChartArea1").AxisY.Minimum = Val(F05Graph_Parameter.Ymin_ppm.Text)
                F01Haupt.Chart1.ChartAreas("ChartArea1").AxisY.Maximum = Val(F05Graph_Parameter.Ymax_ppm.Text)
            Else
                F01Haupt.Chart1.ChartAreas("ChartArea1").AxisY.Minimum = Val(F05Graph_Parameter.Ymin_log.Text)
                F01Haupt.Chart1.ChartAreas("ChartArea1").AxisY.Maximum = Val(F05Graph_Parameter.Ymax_log.Text)
            End If
        Catch

            ' If anything in the Try block throws, fixed ranges are used instead: 0 to 250000 in
            ' ppm mode, -0.7 to 0 otherwise.
            If M10EmpfangAuswerten_DDD.AnzeigeInPPm = True Then

                F01Haupt.Chart1.ChartAreas("ChartArea1").AxisY.Minimum = 0
                F01Haupt.Chart1.ChartAreas("ChartArea1").AxisY.Maximum = 250000
            Else
                F01Haupt.Chart1.ChartAreas("ChartArea1").AxisY.Minimum = -0.7
                F01Haupt.Chart1.ChartAreas("ChartArea1").AxisY.Maximum = 0
            End If

        End Try

        ' Val yields 0 for empty or non-numeric text, so blank temperature boxes give a Y2 range
        ' of 0 to 0.
        F99AppStatus.RichTextBox1.Text = Val(F05Graph_Parameter.Ymin_Temp.Text) & " " & Val(F05Graph_Parameter.Ymax_Temp.Text)
        F01Haupt.Chart1.ChartAreas("ChartArea1").AxisY2.Enabled = AxisEnabled.True
        F01Haupt.Chart1.ChartAreas("ChartArea1").AxisY2.Minimum = Val(F05Graph_Parameter.Ymin_Temp.Text)
        F01Haupt.Chart1.ChartAreas("ChartArea1").AxisY2.Maximum = Val(F05Graph_Parameter.Ymax_Temp.Text)


        F01Haupt.Chart1.Series("Series1").BorderWidth = 3
        F01Haupt.Chart1.Series("Series2").BorderWidth = 3


        UpdateChart()

    End Sub

    Public Sub Call_X_Achse_Skalieren_u_Beschriften()
        With F01Haupt.Chart1.ChartAreas("ChartArea1").AxisX
            .MajorGrid.Interval = 120
            .MajorGrid.IntervalOffset = 0
            .MajorGrid.LineColor = Color.Gray
            .MajorGrid.LineDashStyle = ChartDashStyle.Dash
            .LabelStyle.Interval = 120
            .LabelStyle.IntervalOffset = 0
            .LabelStyle.Enabled = True
            .Minimum = 0
            .Maximum = XAchseMax
            .IntervalType = DateTimeIntervalType.Number
            .CustomLabels.Clear()
            .IsLabelAutoFit = False

            ' Each case labels ticks every 120 X units with (X \ 60) times a factor. For example,
            ' with case 2 at X = 360, the label is (360 \ 60) * 3 = 18. Any index outside 0 to 5,
            ' including -1 when nothing is selected, leaves the custom labels cleared.
            Select Case F05Graph_Parameter.ListBox_X_intervall.SelectedIndex
                Case 0 ' h
                    For X = 0 To XAchseMax Step 120
                        Dim Xstunden = X \ 60
                        ' The last tick gets a wider span, X - 50 to X + 10, and a text prefix.
                        ' The loop only reaches X = XAchseMax when XAchseMax is a multiple of 120.
                        If X < XAchseMax Then
                            .CustomLabels.Add(X - 5, X + 5, Xstunden.ToString)
                        Else
                            .CustomLabels.Add(X - 50, X + 10, "minutes " & Xstunden.ToString)
                        End If

                    Next
                Case 1 '2h
                    For X = 0 To XAchseMax Step 120
                        Dim Xstunden = (X \ 60) * 2
                        If X < XAchseMax Then
                            .CustomLabels.Add(X - 10, X + 10, Xstunden.ToString)
                        Else
                            .CustomLabels.Add(X - 50, X + 10, "minutes " & Xstunden.ToString)
                        End If

                    Next
                Case 2 '3h
                    For X = 0 To XAchseMax Step 120
                        Dim Xstunden = (X \ 60) * 3
                        If X < XAchseMax Then
                            .CustomLabels.Add(X - 10, X + 10, Xstunden.ToString)
                        Else
                            .CustomLabels.Add(X - 50, X + 10, "minutes " & Xstunden.ToString)
                        End If

                    Next
                Case 3 '6h
                    For X = 0 To XAchseMax Step 120
                        Dim Xstunden = (X \ 60) * 6
                        If X < XAchseMax Then
                            .CustomLabels.Add(X - 10, X + 10, Xstunden.ToString)
                        Else
                            .CustomLabels.Add(X - 50, X + 10, "minutes " & Xstunden.ToString)
                        End If

                    Next
                Case 4 '12h
                    For X = 0 To XAchseMax Step 120
                        Dim Xstunden = (X \ 60) * 12
                        If X < XAchseMax Then
                            .CustomLabels.Add(X - 10, X + 10, Xstunden.ToString)
                        Else
                            .CustomLabels.Add(X - 50, X + 10, "minutes " & Xstunden.ToString)
                        End If

                    Next
                Case 5 '24h
                    For X = 0 To XAchseMax Step 120
                        Dim Xstunden = (X \ 60) * 24
                        If X < XAchseMax Then
                            .CustomLabels.Add(X - 10, X + 10, Xstunden.ToString)
                        Else
                            .CustomLabels.Add(X - 50, X + 10, "minutes " & Xstunden.ToString)
                        End If

                    Next
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Works on the chart passed in. It puts grid and labels every 100 units and adds no custom
    ''' labels.
    ''' </summary>
    Public Sub Call_X_Achse_Skalieren_u_Beschriften_alt(chart1 As DataVisualization.Charting.Chart)
        With chart1.ChartAreas("ChartArea1").AxisX
            .MajorGrid.Interval = 100
            .MajorGrid.IntervalOffset = 0
            .MajorGrid.LineColor = Color.Gray
            .MajorGrid.LineDashStyle = ChartDashStyle.Dash
            .LabelStyle.Interval = 100
            .LabelStyle.IntervalOffset = 0
            .LabelStyle.Enabled = True
            .Minimum = 0

            .Maximum = XAchseMax
            .IntervalType = DateTimeIntervalType.Number
        End With
    End Sub

    ''' <summary>
    ''' Redraws the stored values without adding any. At most one pair is removed here, even if the
    ''' queues are longer than XAchseMax.
    ''' </summary>
    Public Sub UpdateChart()
        ' Only keep the most recent n data points in the Chart
        If Y1.Count > XAchseMax Then
            Y1.Dequeue()
            Y2.Dequeue()

        End If

        ' Clear all data points
        F01Haupt.Chart1.Series("Series1").Points.Clear()
        F01Haupt.Chart1.Series("Series2").Points.Clear()
        ' Draw new data points onto Chart1
        Dim Xouter As Integer = 0

        ' The X value is the queue position, so the oldest point sits at 0 and the newest at Count
        ' - 1. With full queues, the curve shifts left by one unit per new pair.
        For Each Out1 In Y1
            F01Haupt.Chart1.Series("Series1").Points.AddXY(Xouter, Out1)
            Xouter += 1

        Next
        Xouter = 0
        For Each Out2 In Y2
            F01Haupt.Chart1.Series("Series2").Points.AddXY(Xouter, Out2)
            Xouter += 1

        Next

    End Sub
    ''' <summary>
    ''' Each call clears both series and re-adds every stored point, so the work per call grows with
    ''' the queue length, up to XAchseMax.
    ''' </summary>
    Public Sub Zeichne(ByVal O2 As Double, ByVal Temp As Double)


        Y1.Enqueue(O2)
        Y2.Enqueue(Temp)

        ' Only keep the most recent n data points in the Chart
        If Y1.Count > XAchseMax Then
            ' Adding one pair raises the count by one, so a single dequeue brings a full queue
            ' back to the limit. For example, 601 points drop back to 600.
            Y1.Dequeue()
            Y2.Dequeue()
        End If

        ' Clear all data points
        F01Haupt.Chart1.Series("Series1").Points.Clear()
        F01Haupt.Chart1.Series("Series2").Points.Clear()
        ' Draw new data points onto Chart1
        Dim Xouter As Integer = 0

        For Each Out1 In Y1
            F01Haupt.Chart1.Series("Series1").Points.AddXY(Xouter, Out1)
            Xouter += 1

        Next
        Xouter = 0
        For Each Out2 In Y2
            F01Haupt.Chart1.Series("Series2").Points.AddXY(Xouter, Out2)
            Xouter += 1

        Next

    End Sub

End Module
