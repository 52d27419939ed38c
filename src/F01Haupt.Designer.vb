<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F01Haupt
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.    
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F01Haupt))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.LEinheit = New System.Windows.Forms.Label()
        Me.Lppm = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.B_Status_Info = New System.Windows.Forms.Button()
        Me.LTemperatur = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LGrenzwertRelais = New System.Windows.Forms.Label()
        Me.LFaktor = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LOffset = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LGrenzMin = New System.Windows.Forms.Label()
        Me.LGrenzmax = New System.Windows.Forms.Label()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.LEMK = New System.Windows.Forms.Label()
        Me.LLedAlarmLimit = New System.Windows.Forms.Label()
        Me.LabelAlarmLimit = New System.Windows.Forms.Label()
        Me.LabelSensorReady = New System.Windows.Forms.Label()
        Me.LLedSensorReady = New System.Windows.Forms.Label()
        Me.L0_20mA = New System.Windows.Forms.Label()
        Me.LRemote_Enable = New System.Windows.Forms.Label()
        Me.ComPortÖffnen = New System.Windows.Forms.Label()
        Me.LOut1 = New System.Windows.Forms.Label()
        Me.LOut2 = New System.Windows.Forms.Label()
        Me.LParameterListe = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LGraphicSetting = New System.Windows.Forms.Label()
        Me.LLogging = New System.Windows.Forms.Label()
        Me.Label2_O2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LGraph_Y1Achse_einheit = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LmA_Out = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LAktComPort = New System.Windows.Forms.Label()
        Me.LLogStatusInfo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LComauswahl_öffnen = New System.Windows.Forms.Label()
        Me.LVersion = New System.Windows.Forms.Label()
        Me.LShowComMonitor = New System.Windows.Forms.Label()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.MediumBlue
        Me.Label1.Font = New System.Drawing.Font("AllisonBecker", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label1.Location = New System.Drawing.Point(20, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 31)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "melretro"
        '
        'SerialPort1
        '
        Me.SerialPort1.PortName = "COM6"
        '
        'LEinheit
        '
        Me.LEinheit.BackColor = System.Drawing.Color.MediumBlue
        Me.LEinheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEinheit.ForeColor = System.Drawing.Color.SkyBlue
        Me.LEinheit.Location = New System.Drawing.Point(348, 112)
        Me.LEinheit.Name = "LEinheit"
        Me.LEinheit.Size = New System.Drawing.Size(96, 41)
        Me.LEinheit.TabIndex = 12
        Me.LEinheit.Text = "ppm"
        '
        'Lppm
        '
        Me.Lppm.BackColor = System.Drawing.Color.MediumBlue
        Me.Lppm.Font = New System.Drawing.Font("Microsoft Sans Serif", 80.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lppm.ForeColor = System.Drawing.Color.SkyBlue
        Me.Lppm.Location = New System.Drawing.Point(12, 40)
        Me.Lppm.Name = "Lppm"
        Me.Lppm.Size = New System.Drawing.Size(366, 120)
        Me.Lppm.TabIndex = 13
        Me.Lppm.Text = "-99,99"
        Me.Lppm.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'B_Status_Info
        '
        Me.B_Status_Info.BackColor = System.Drawing.Color.Lavender
        Me.B_Status_Info.Location = New System.Drawing.Point(900, 592)
        Me.B_Status_Info.Name = "B_Status_Info"
        Me.B_Status_Info.Size = New System.Drawing.Size(141, 38)
        Me.B_Status_Info.TabIndex = 15
        Me.B_Status_Info.Text = "Status Info"
        Me.B_Status_Info.UseVisualStyleBackColor = False
        Me.B_Status_Info.Visible = False
        '
        'LTemperatur
        '
        Me.LTemperatur.BackColor = System.Drawing.Color.MediumBlue
        Me.LTemperatur.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTemperatur.ForeColor = System.Drawing.Color.Red
        Me.LTemperatur.Location = New System.Drawing.Point(204, 12)
        Me.LTemperatur.Name = "LTemperatur"
        Me.LTemperatur.Size = New System.Drawing.Size(86, 25)
        Me.LTemperatur.TabIndex = 16
        Me.LTemperatur.Text = "999 °C"
        Me.LTemperatur.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Silver
        Me.Label6.Location = New System.Drawing.Point(904, 238)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(148, 82)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Limit Value"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LGrenzwertRelais
        '
        Me.LGrenzwertRelais.BackColor = System.Drawing.Color.Lavender
        Me.LGrenzwertRelais.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LGrenzwertRelais.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LGrenzwertRelais.ForeColor = System.Drawing.Color.Black
        Me.LGrenzwertRelais.Location = New System.Drawing.Point(908, 256)
        Me.LGrenzwertRelais.Name = "LGrenzwertRelais"
        Me.LGrenzwertRelais.Size = New System.Drawing.Size(141, 43)
        Me.LGrenzwertRelais.TabIndex = 23
        Me.LGrenzwertRelais.Text = "9,9"
        Me.LGrenzwertRelais.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LFaktor
        '
        Me.LFaktor.BackColor = System.Drawing.Color.Lavender
        Me.LFaktor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LFaktor.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFaktor.ForeColor = System.Drawing.Color.Black
        Me.LFaktor.Location = New System.Drawing.Point(908, 183)
        Me.LFaktor.Name = "LFaktor"
        Me.LFaktor.Size = New System.Drawing.Size(141, 43)
        Me.LFaktor.TabIndex = 25
        Me.LFaktor.Text = "9,9"
        Me.LFaktor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.Silver
        Me.Label5.Location = New System.Drawing.Point(904, 166)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(148, 63)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Operating Point"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LOffset
        '
        Me.LOffset.BackColor = System.Drawing.Color.Lavender
        Me.LOffset.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LOffset.ForeColor = System.Drawing.Color.Black
        Me.LOffset.Location = New System.Drawing.Point(907, 112)
        Me.LOffset.Name = "LOffset"
        Me.LOffset.Size = New System.Drawing.Size(141, 43)
        Me.LOffset.TabIndex = 27
        Me.LOffset.Text = "999999"
        Me.LOffset.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Silver
        Me.Label7.Location = New System.Drawing.Point(904, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(148, 63)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "Reference Point"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LGrenzMin
        '
        Me.LGrenzMin.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LGrenzMin.ForeColor = System.Drawing.Color.Khaki
        Me.LGrenzMin.Location = New System.Drawing.Point(905, 304)
        Me.LGrenzMin.Name = "LGrenzMin"
        Me.LGrenzMin.Size = New System.Drawing.Size(62, 11)
        Me.LGrenzMin.TabIndex = 29
        Me.LGrenzMin.Text = "-"
        '
        'LGrenzmax
        '
        Me.LGrenzmax.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LGrenzmax.ForeColor = System.Drawing.Color.Khaki
        Me.LGrenzmax.Location = New System.Drawing.Point(992, 304)
        Me.LGrenzmax.Name = "LGrenzmax"
        Me.LGrenzmax.Size = New System.Drawing.Size(59, 11)
        Me.LGrenzmax.TabIndex = 30
        Me.LGrenzmax.Text = "-"
        Me.LGrenzmax.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Chart1
        '
        ChartArea1.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Me.Chart1.Location = New System.Drawing.Point(12, 172)
        Me.Chart1.Name = "Chart1"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Color = System.Drawing.Color.Blue
        Series1.Name = "Series1"
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.Color = System.Drawing.Color.Red
        Series2.Name = "Series2"
        Series2.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Series.Add(Series2)
        Me.Chart1.Size = New System.Drawing.Size(884, 500)
        Me.Chart1.TabIndex = 31
        Me.Chart1.Text = "Chart1"
        '
        'LEMK
        '
        Me.LEMK.BackColor = System.Drawing.Color.MediumBlue
        Me.LEMK.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEMK.ForeColor = System.Drawing.Color.SkyBlue
        Me.LEMK.Location = New System.Drawing.Point(296, 12)
        Me.LEMK.Name = "LEMK"
        Me.LEMK.Size = New System.Drawing.Size(144, 25)
        Me.LEMK.TabIndex = 32
        Me.LEMK.Text = "999"
        Me.LEMK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LLedAlarmLimit
        '
        Me.LLedAlarmLimit.BackColor = System.Drawing.Color.MediumBlue
        Me.LLedAlarmLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LLedAlarmLimit.Font = New System.Drawing.Font("Webdings", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.LLedAlarmLimit.ForeColor = System.Drawing.Color.White
        Me.LLedAlarmLimit.Location = New System.Drawing.Point(460, 24)
        Me.LLedAlarmLimit.Name = "LLedAlarmLimit"
        Me.LLedAlarmLimit.Size = New System.Drawing.Size(30, 31)
        Me.LLedAlarmLimit.TabIndex = 35
        Me.LLedAlarmLimit.Text = "n"
        Me.LLedAlarmLimit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelAlarmLimit
        '
        Me.LabelAlarmLimit.BackColor = System.Drawing.Color.MediumBlue
        Me.LabelAlarmLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelAlarmLimit.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAlarmLimit.ForeColor = System.Drawing.Color.SkyBlue
        Me.LabelAlarmLimit.Location = New System.Drawing.Point(488, 24)
        Me.LabelAlarmLimit.Name = "LabelAlarmLimit"
        Me.LabelAlarmLimit.Size = New System.Drawing.Size(236, 31)
        Me.LabelAlarmLimit.TabIndex = 36
        Me.LabelAlarmLimit.Text = "Alarm limit"
        Me.LabelAlarmLimit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelSensorReady
        '
        Me.LabelSensorReady.BackColor = System.Drawing.Color.MediumBlue
        Me.LabelSensorReady.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelSensorReady.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold)
        Me.LabelSensorReady.ForeColor = System.Drawing.Color.SkyBlue
        Me.LabelSensorReady.Location = New System.Drawing.Point(488, 56)
        Me.LabelSensorReady.Name = "LabelSensorReady"
        Me.LabelSensorReady.Size = New System.Drawing.Size(236, 31)
        Me.LabelSensorReady.TabIndex = 38
        Me.LabelSensorReady.Text = "Sensor ready"
        Me.LabelSensorReady.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LLedSensorReady
        '
        Me.LLedSensorReady.BackColor = System.Drawing.Color.MediumBlue
        Me.LLedSensorReady.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LLedSensorReady.Font = New System.Drawing.Font("Webdings", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.LLedSensorReady.ForeColor = System.Drawing.Color.White
        Me.LLedSensorReady.Location = New System.Drawing.Point(460, 56)
        Me.LLedSensorReady.Name = "LLedSensorReady"
        Me.LLedSensorReady.Size = New System.Drawing.Size(30, 31)
        Me.LLedSensorReady.TabIndex = 37
        Me.LLedSensorReady.Text = "n"
        Me.LLedSensorReady.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L0_20mA
        '
        Me.L0_20mA.BackColor = System.Drawing.Color.Transparent
        Me.L0_20mA.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L0_20mA.ForeColor = System.Drawing.Color.SkyBlue
        Me.L0_20mA.Location = New System.Drawing.Point(900, 560)
        Me.L0_20mA.Name = "L0_20mA"
        Me.L0_20mA.Size = New System.Drawing.Size(164, 28)
        Me.L0_20mA.TabIndex = 39
        Me.L0_20mA.Text = "0-20 mA"
        Me.L0_20mA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L0_20mA.Visible = False
        '
        'LRemote_Enable
        '
        Me.LRemote_Enable.BackColor = System.Drawing.Color.Lavender
        Me.LRemote_Enable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LRemote_Enable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LRemote_Enable.ForeColor = System.Drawing.Color.Black
        Me.LRemote_Enable.Location = New System.Drawing.Point(907, 48)
        Me.LRemote_Enable.Name = "LRemote_Enable"
        Me.LRemote_Enable.Size = New System.Drawing.Size(141, 43)
        Me.LRemote_Enable.TabIndex = 41
        Me.LRemote_Enable.Text = "Remote enable"
        Me.LRemote_Enable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComPortÖffnen
        '
        Me.ComPortÖffnen.BackColor = System.Drawing.Color.Lavender
        Me.ComPortÖffnen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ComPortÖffnen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComPortÖffnen.ForeColor = System.Drawing.Color.Black
        Me.ComPortÖffnen.Location = New System.Drawing.Point(748, 48)
        Me.ComPortÖffnen.Name = "ComPortÖffnen"
        Me.ComPortÖffnen.Size = New System.Drawing.Size(141, 43)
        Me.ComPortÖffnen.TabIndex = 42
        Me.ComPortÖffnen.Text = "connect"
        Me.ComPortÖffnen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LOut1
        '
        Me.LOut1.BackColor = System.Drawing.Color.MediumBlue
        Me.LOut1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LOut1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LOut1.ForeColor = System.Drawing.Color.SkyBlue
        Me.LOut1.Location = New System.Drawing.Point(460, 96)
        Me.LOut1.Name = "LOut1"
        Me.LOut1.Size = New System.Drawing.Size(264, 25)
        Me.LOut1.TabIndex = 43
        Me.LOut1.Text = "999"
        Me.LOut1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LOut2
        '
        Me.LOut2.BackColor = System.Drawing.Color.MediumBlue
        Me.LOut2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LOut2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LOut2.ForeColor = System.Drawing.Color.SkyBlue
        Me.LOut2.Location = New System.Drawing.Point(460, 124)
        Me.LOut2.Name = "LOut2"
        Me.LOut2.Size = New System.Drawing.Size(264, 25)
        Me.LOut2.TabIndex = 44
        Me.LOut2.Text = "999"
        Me.LOut2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LParameterListe
        '
        Me.LParameterListe.BackColor = System.Drawing.Color.Lavender
        Me.LParameterListe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LParameterListe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LParameterListe.ForeColor = System.Drawing.Color.Black
        Me.LParameterListe.Location = New System.Drawing.Point(907, 336)
        Me.LParameterListe.Name = "LParameterListe"
        Me.LParameterListe.Size = New System.Drawing.Size(141, 43)
        Me.LParameterListe.TabIndex = 46
        Me.LParameterListe.Text = "Parameter list"
        Me.LParameterListe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(980, 632)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 48
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'LGraphicSetting
        '
        Me.LGraphicSetting.BackColor = System.Drawing.Color.Lavender
        Me.LGraphicSetting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LGraphicSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LGraphicSetting.ForeColor = System.Drawing.Color.Black
        Me.LGraphicSetting.Location = New System.Drawing.Point(908, 384)
        Me.LGraphicSetting.Name = "LGraphicSetting"
        Me.LGraphicSetting.Size = New System.Drawing.Size(141, 43)
        Me.LGraphicSetting.TabIndex = 49
        Me.LGraphicSetting.Text = "Graphic setting"
        Me.LGraphicSetting.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LLogging
        '
        Me.LLogging.BackColor = System.Drawing.Color.Lavender
        Me.LLogging.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LLogging.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLogging.ForeColor = System.Drawing.Color.Black
        Me.LLogging.Location = New System.Drawing.Point(908, 448)
        Me.LLogging.Name = "LLogging"
        Me.LLogging.Size = New System.Drawing.Size(141, 43)
        Me.LLogging.TabIndex = 50
        Me.LLogging.Text = "Logging"
        Me.LLogging.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2_O2
        '
        Me.Label2_O2.BackColor = System.Drawing.Color.MediumBlue
        Me.Label2_O2.Font = New System.Drawing.Font("Arial Narrow", 39.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2_O2.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label2_O2.Location = New System.Drawing.Point(348, 36)
        Me.Label2_O2.Name = "Label2_O2"
        Me.Label2_O2.Size = New System.Drawing.Size(92, 66)
        Me.Label2_O2.TabIndex = 51
        Me.Label2_O2.Text = "O"
        Me.Label2_O2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.MediumBlue
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label4.Location = New System.Drawing.Point(420, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 28)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = "2"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.MediumBlue
        Me.Label8.Location = New System.Drawing.Point(12, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(432, 152)
        Me.Label8.TabIndex = 53
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.MediumBlue
        Me.Label9.Location = New System.Drawing.Point(452, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(280, 152)
        Me.Label9.TabIndex = 54
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(900, 640)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(108, 24)
        Me.Button2.TabIndex = 55
        Me.Button2.Text = "test graphinit"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(640, 176)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(164, 20)
        Me.Label10.TabIndex = 57
        Me.Label10.Text = "Sensor temperature °C"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LGraph_Y1Achse_einheit
        '
        Me.LGraph_Y1Achse_einheit.BackColor = System.Drawing.Color.White
        Me.LGraph_Y1Achse_einheit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LGraph_Y1Achse_einheit.ForeColor = System.Drawing.Color.Blue
        Me.LGraph_Y1Achse_einheit.Location = New System.Drawing.Point(96, 176)
        Me.LGraph_Y1Achse_einheit.Name = "LGraph_Y1Achse_einheit"
        Me.LGraph_Y1Achse_einheit.Size = New System.Drawing.Size(68, 20)
        Me.LGraph_Y1Achse_einheit.TabIndex = 58
        Me.LGraph_Y1Achse_einheit.Text = "O2 ppm"
        Me.LGraph_Y1Achse_einheit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.MediumBlue
        Me.Label11.Location = New System.Drawing.Point(740, 44)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(156, 116)
        Me.Label11.TabIndex = 59
        '
        'LmA_Out
        '
        Me.LmA_Out.BackColor = System.Drawing.Color.LimeGreen
        Me.LmA_Out.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LmA_Out.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LmA_Out.ForeColor = System.Drawing.Color.SkyBlue
        Me.LmA_Out.Location = New System.Drawing.Point(904, 536)
        Me.LmA_Out.Name = "LmA_Out"
        Me.LmA_Out.Size = New System.Drawing.Size(137, 25)
        Me.LmA_Out.TabIndex = 33
        Me.LmA_Out.Text = "999"
        Me.LmA_Out.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LmA_Out.Visible = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.MediumBlue
        Me.Label12.Location = New System.Drawing.Point(899, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(156, 288)
        Me.Label12.TabIndex = 60
        '
        'LAktComPort
        '
        Me.LAktComPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LAktComPort.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.LAktComPort.ForeColor = System.Drawing.Color.SkyBlue
        Me.LAktComPort.Location = New System.Drawing.Point(748, 12)
        Me.LAktComPort.Name = "LAktComPort"
        Me.LAktComPort.Size = New System.Drawing.Size(234, 24)
        Me.LAktComPort.TabIndex = 62
        Me.LAktComPort.Text = "COM?"
        Me.LAktComPort.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LLogStatusInfo
        '
        Me.LLogStatusInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LLogStatusInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLogStatusInfo.ForeColor = System.Drawing.Color.Silver
        Me.LLogStatusInfo.Location = New System.Drawing.Point(908, 496)
        Me.LLogStatusInfo.Name = "LLogStatusInfo"
        Me.LLogStatusInfo.Size = New System.Drawing.Size(141, 20)
        Me.LLogStatusInfo.TabIndex = 63
        Me.LLogStatusInfo.Text = "-"
        Me.LLogStatusInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Silver
        Me.Label3.Location = New System.Drawing.Point(904, 444)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(148, 74)
        Me.Label3.TabIndex = 65
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LComauswahl_öffnen
        '
        Me.LComauswahl_öffnen.BackColor = System.Drawing.Color.Lavender
        Me.LComauswahl_öffnen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LComauswahl_öffnen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.LComauswahl_öffnen.ForeColor = System.Drawing.Color.Black
        Me.LComauswahl_öffnen.Location = New System.Drawing.Point(748, 108)
        Me.LComauswahl_öffnen.Name = "LComauswahl_öffnen"
        Me.LComauswahl_öffnen.Size = New System.Drawing.Size(141, 43)
        Me.LComauswahl_öffnen.TabIndex = 66
        Me.LComauswahl_öffnen.Text = "Bluetooth select"
        Me.LComauswahl_öffnen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LVersion
        '
        Me.LVersion.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVersion.ForeColor = System.Drawing.Color.Silver
        Me.LVersion.Location = New System.Drawing.Point(908, 652)
        Me.LVersion.Name = "LVersion"
        Me.LVersion.Size = New System.Drawing.Size(141, 20)
        Me.LVersion.TabIndex = 67
        Me.LVersion.Text = "-"
        Me.LVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LShowComMonitor
        '
        Me.LShowComMonitor.BackColor = System.Drawing.Color.Lavender
        Me.LShowComMonitor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LShowComMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LShowComMonitor.ForeColor = System.Drawing.Color.Black
        Me.LShowComMonitor.Location = New System.Drawing.Point(980, 12)
        Me.LShowComMonitor.Name = "LShowComMonitor"
        Me.LShowComMonitor.Size = New System.Drawing.Size(67, 24)
        Me.LShowComMonitor.TabIndex = 68
        Me.LShowComMonitor.Text = "Monitor"
        Me.LShowComMonitor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'F01Haupt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Blue
        Me.ClientSize = New System.Drawing.Size(1064, 681)
        Me.Controls.Add(Me.LShowComMonitor)
        Me.Controls.Add(Me.LVersion)
        Me.Controls.Add(Me.LComauswahl_öffnen)
        Me.Controls.Add(Me.LLogStatusInfo)
        Me.Controls.Add(Me.LAktComPort)
        Me.Controls.Add(Me.LGraph_Y1Achse_einheit)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2_O2)
        Me.Controls.Add(Me.LLogging)
        Me.Controls.Add(Me.LGraphicSetting)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LParameterListe)
        Me.Controls.Add(Me.LOut2)
        Me.Controls.Add(Me.LOut1)
        Me.Controls.Add(Me.ComPortÖffnen)
        Me.Controls.Add(Me.LRemote_Enable)
        Me.Controls.Add(Me.LOffset)
        Me.Controls.Add(Me.L0_20mA)
        Me.Controls.Add(Me.LabelSensorReady)
        Me.Controls.Add(Me.LLedSensorReady)
        Me.Controls.Add(Me.LEinheit)
        Me.Controls.Add(Me.LabelAlarmLimit)
        Me.Controls.Add(Me.LLedAlarmLimit)
        Me.Controls.Add(Me.LmA_Out)
        Me.Controls.Add(Me.LEMK)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.LGrenzmax)
        Me.Controls.Add(Me.LGrenzMin)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.LFaktor)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LGrenzwertRelais)
        Me.Controls.Add(Me.LTemperatur)
        Me.Controls.Add(Me.B_Status_Info)
        Me.Controls.Add(Me.Lppm)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "F01Haupt"
        Me.Text = "ElneTra V1.0"
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents SerialPort1 As IO.Ports.SerialPort
    Friend WithEvents LEinheit As Label
    Friend WithEvents Lppm As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents B_Status_Info As Button
    Friend WithEvents LTemperatur As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents LGrenzwertRelais As Label
    Friend WithEvents LFaktor As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents LOffset As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents LGrenzMin As Label
    Friend WithEvents LGrenzmax As Label
    Friend WithEvents Chart1 As DataVisualization.Charting.Chart
    Friend WithEvents LEMK As Label
    Friend WithEvents LLedAlarmLimit As Label
    Friend WithEvents LabelAlarmLimit As Label
    Friend WithEvents LabelSensorReady As Label
    Friend WithEvents LLedSensorReady As Label
    Friend WithEvents L0_20mA As Label
    Friend WithEvents LRemote_Enable As Label
    Friend WithEvents ComPortÖffnen As Label
    Friend WithEvents LOut1 As Label
    Friend WithEvents LOut2 As Label
    Friend WithEvents LParameterListe As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents LGraphicSetting As Label
    Friend WithEvents LLogging As Label
    Friend WithEvents Label2_O2 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents LGraph_Y1Achse_einheit As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents LmA_Out As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents LAktComPort As Label
    Friend WithEvents LLogStatusInfo As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents LComauswahl_öffnen As Label
    Friend WithEvents LVersion As Label
    Friend WithEvents LShowComMonitor As Label
End Class
