' Sets up two ZedGraph charts on the form: the live chart zg1, reached through the pane field
' myPane, and the recorded-data chart zg_recordview, reached through OfflinePane.
' Zg1_Settings_OnFormLoad and the two Zg_Reocrd_Graph_BasicSettings routines build each pane. They
' apply the color4 background, a date-typed X axis, a Y range read from txtMin and txtMax with
' fallbacks of 300 and 1300, grids and fonts. The Set_Graph_Auto_Scale routines then choose which
' scale limits ZedGraph works out from the data. The setup routines assign myPane and OfflinePane,
' so they must run before any auto-scale routine uses those fields.
Imports System.Data.SqlClient
Imports ZedGraph


Partial Public Class frmPrireto
    Inherits System.Windows.Forms.Form

    'Grid Color-Dimension

#Region "AutoScale_GridPattern"

#End Region

#Region "AutoScale"

#End Region

#Region "NoAutoScale"

#End Region


#Region "NewTrendGraph"
#Region "Offline_trend"

#Region "Graph_Scale_Value"

    ''' <summary>
    ''' The Y axis follows the data completely, but the X axis keeps its fixed time window and only
    ''' has its major step worked out. AxisChange recalculates the scales under the new flags, and
    ''' Invalidate repaints.
    ''' </summary>
    Private Sub Set_Graph_Auto_Scale()
        With myPane.YAxis
            .Scale.MinAuto = True
            .Scale.MaxAuto = True
            .Scale.MajorStepAuto = True
            .Scale.MinorStepAuto = True
            .CrossAuto = True
            ' Turning MagAuto off stops ZedGraph from dividing tick labels by a power of ten, so a
            ' reading such as 1300 is labelled as is.
            .Scale.MagAuto = False
            .Scale.FormatAuto = True
        End With

        With myPane.XAxis
            ' Min and max stay manual here, so the window set elsewhere survives AxisChange, for
            ' example the load-time window of now to now plus 5 seconds.
            .Scale.MinAuto = False
            .Scale.MaxAuto = False
            .Scale.MajorStepAuto = True
            .Scale.MinorStepAuto = False
            .CrossAuto = True
            .Scale.MagAuto = False
            .Scale.FormatAuto = True

        End With
        zg1.AxisChange()
        zg1.Invalidate()
    End Sub

    ''' <summary>
    ''' The offline (recorded) chart follows its data on both axes; FitToScale_offlinetrend then
    ''' pads the Y range.
    ''' </summary>
    Private Sub Set_Graph_Auto_Scale_OfflineTrend()
        With OfflinePane.YAxis
            .Scale.MinAuto = True
            .Scale.MaxAuto = True
            .Scale.MajorStepAuto = True
            .Scale.MinorStepAuto = True
        End With
        With OfflinePane.XAxis
            .Scale.MinAuto = True
            .Scale.MaxAuto = True
            .Scale.MajorStepAuto = True
            .Scale.MinorStepAuto = True
        End With
        zg_recordview.AxisChange()
        zg_recordview.Invalidate()
    End Sub

    ''' <summary>
    ''' Acts on the live pane myPane, not OfflinePane. Unlike Set_Graph_Auto_Scale, only the Y
    ''' minimum follows the data. The Y maximum stays at its last value, such as txtMax or 1300, so
    ''' the top of the chart does not move while the bottom fits the readings.
    ''' </summary>
    Private Sub Set_Graph_Auto_Scale_offlineTrendNew()
        Dim i As YAxis
        i = Me.myPane.YAxis

        i.Scale.MinAuto = True
        i.Scale.MaxAuto = False
        i.Scale.MajorStepAuto = True
        i.Scale.MinorStepAuto = True
        i.CrossAuto = True
        i.Scale.MagAuto = False
        i.Scale.FormatAuto = True

        Dim j As XAxis
        j = Me.myPane.XAxis
        j.Scale.MinAuto = False
        j.Scale.MaxAuto = False
        j.Scale.MajorStepAuto = True
        j.Scale.MinorStepAuto = False
        j.CrossAuto = True
        j.Scale.MagAuto = False
        j.Scale.FormatAuto = True

        Me.zg1.AxisChange()
        Me.zg1.Invalidate()

    End Sub

    Private Sub Zg1_Settings_OnFormLoad()
        ' Stores 120 in userDefMinute and shows 2 in txt_minutes.
        Me.userDefMinute = 120
        txt_minutes.Value = 2
        Me.timespan = Now
        Me.timespan = Me.timespan.AddMinutes(1)

        myPane = Me.zg1.GraphPane
        myPane.Title.Text = ""
        myPane.XAxis.Title.Text = ""
        myPane.YAxis.Title.Text = "Temperature/°C"
        myPane.XAxis.Type = AxisType.Date

        myPane.XAxis.Scale.Format = "HH:mm:ss"

        Dim myCurve As LineItem = Nothing
        Dim myCurve1 As LineItem = Nothing
        Dim myCurve2 As LineItem = Nothing
        Dim myCurve3 As LineItem = Nothing
        Dim myCurve4 As LineItem = Nothing
        Dim list As RollingPointPairList = Nothing
        Dim list1 As RollingPointPairList = Nothing
        Dim list2 As RollingPointPairList = Nothing
        Dim list3 As RollingPointPairList = Nothing
        Dim list4 As RollingPointPairList = Nothing
        ' Each RollingPointPairList holds up to 10000 points, and once it is full new points
        ' overwrite the oldest, so curve memory stays bounded. The blue curve is added first and
        ' the red one second, which sets their order in the pane's curve list; their empty labels
        ' leave no legend text.
        list = New RollingPointPairList(10000)
        myCurve = myPane.AddCurve("", list, Drawing.Color.Blue, SymbolType.None)
        list1 = New RollingPointPairList(10000)
        myCurve1 = myPane.AddCurve("", list1, Drawing.Color.Red, SymbolType.None)


        ' color4 is read as an RGB triple at indexes 0 to 2. Filling both the pane and the chart
        ' area with it makes the plot region blend with its surround.
        Me.zg1.GraphPane.Fill.Color = Color.FromArgb(color4(0), color4(1), color4(2))
        myPane.Border.IsVisible = False
        myPane.Chart.Fill = New Fill(Color.FromArgb(color4(0), color4(1), color4(2)))
        myPane.XAxis.Scale.Min = _
        New XDate(DateTime.Now)
        myPane.XAxis.Scale.Max = New XDate(DateTime.Now.AddSeconds(5))
        myPane.XAxis.Scale.MinorUnit = DateUnit.Second
        myPane.XAxis.Scale.MajorUnit = ZedGraph.DateUnit.Minute

        ' A numeric txtMin is converted from text to the axis Double; anything else falls back to
        ' 300. For example, "250" gives a minimum of 250, while "" or "abc" gives 300.
        If (IsNumeric(txtMin.Text)) Then
            myPane.YAxis.Scale.Min = txtMin.Text
        Else
            myPane.YAxis.Scale.Min = 300
        End If

        If (IsNumeric(Me.txtMax.Text)) Then
            myPane.YAxis.Scale.Max = Me.txtMax.Text
        Else
            myPane.YAxis.Scale.Max = 1300
        End If


        ' On a date axis these steps count in the units set above: a minor tick every 1 second and
        ' a major tick every 50 minutes. Across the initial 5-second window, that means five minor
        ' intervals and no major one.
        myPane.XAxis.Scale.MinorStep = 1
        myPane.XAxis.Scale.MajorStep = 50

        myPane.XAxis.Scale.LabelGap = 0.2
        ' Zero grace adds no margin beyond min and max, so the first and last points sit on the
        ' chart edges.
        myPane.XAxis.Scale.MinGrace = 0
        myPane.XAxis.Scale.MaxGrace = 0

        myPane.XAxis.Scale.FontSpec.Size = 7.5F
        myPane.YAxis.Scale.FontSpec.Size = 8
        ' Normal mode draws each curve at its own values, so the red line shows only its own
        ' reading.
        myPane.LineType = ZedGraph.LineType.Normal
        myPane.YAxis.MajorGrid.IsVisible = True
        myPane.YAxis.MinorGrid.IsVisible = True

        myPane.YAxis.MajorTic.IsOpposite = False
        myPane.YAxis.MinorTic.IsOpposite = False

        myPane.YAxis.MajorGrid.IsZeroLine = False

        myPane.Y2Axis.MinorGrid.IsVisible = True
        myPane.X2Axis.MinorGrid.IsVisible = True
        myPane.XAxis.MajorGrid.Color = Drawing.Color.DarkGreen
        myPane.XAxis.MajorGrid.DashOff = 10
        myPane.X2Axis.MajorTic.Size = 5

        myPane.YAxis.MajorGrid.Color = Drawing.Color.DarkGreen
        myPane.YAxis.MajorGrid.DashOff = 15

        myPane.YAxis.MajorTic.Size = 5
        ' With overlap prevention off, ZedGraph draws every time label even when labels collide,
        ' instead of skipping some.
        myPane.XAxis.Scale.IsPreventLabelOverlap = False
        zg1.AxisChange()
        ' Environment.TickCount is milliseconds since system start, held in an Int32 that wraps
        ' after about 24.9 days. It is captured once setup is complete.
        tickStart = Environment.TickCount
    End Sub

    ''' <summary>
    ''' Builds the recorded-data pane for long spans: the X range comes from the data, and ticks are
    ''' counted in hours. It finishes with AxisChange and Invalidate so the new layout is shown at
    ''' once.
    ''' </summary>
    Private Sub Zg_Reocrd_Graph_BasicSettingsNew()

        Me.zg_recordview.GraphPane.Fill.Color = Color.FromArgb(color4(0), color4(1), color4(2))

        Me.OfflinePane = zg_recordview.GraphPane
        OfflinePane.Border.IsVisible = False
        OfflinePane.Chart.Fill = New Fill(Color.FromArgb(color4(0), color4(1), color4(2)))

        OfflinePane.Title.Text = ""
        OfflinePane.XAxis.Title.Text = ""
        OfflinePane.YAxis.Title.Text = "Temperature/°C"
        OfflinePane.YAxis.Title.FontSpec.Angle = 180
        OfflinePane.YAxis.Title.FontSpec.Family = "Microsoft Sans Serif"
        OfflinePane.YAxis.Title.FontSpec.IsBold = False
        OfflinePane.YAxis.Title.FontSpec.Size = 11

        OfflinePane.XAxis.Title.Text = "Time"
        OfflinePane.XAxis.Title.FontSpec.Angle = 0
        OfflinePane.XAxis.Title.FontSpec.Family = "Microsoft Sans Serif"
        OfflinePane.XAxis.Title.FontSpec.IsBold = False
        OfflinePane.XAxis.Title.FontSpec.Size = 11

        If (IsNumeric(txtMin.Text)) Then
            OfflinePane.YAxis.Scale.Min = txtMin.Text
        Else
            OfflinePane.YAxis.Scale.Min = 300
        End If

        If (IsNumeric(Me.txtMax.Text)) Then
            OfflinePane.YAxis.Scale.Max = Me.txtMax.Text
        Else
            OfflinePane.YAxis.Scale.Max = 1300
        End If

        OfflinePane.YAxis.MinorGrid.IsVisible = True
        OfflinePane.XAxis.MinorGrid.IsVisible = True
        OfflinePane.XAxis.MajorGrid.IsVisible = True
        OfflinePane.XAxis.MajorGrid.Color = Drawing.Color.DarkGreen
        ' Equal DashOn and DashOff of 2 give short, even dashes, compared with the longer gaps of
        ' 10 and 15 in the other setups.
        OfflinePane.XAxis.MajorGrid.DashOff = 2
        OfflinePane.XAxis.MajorGrid.DashOn = 2
        OfflinePane.X2Axis.MajorTic.Size = 5

        OfflinePane.YAxis.MajorGrid.IsVisible = True
        OfflinePane.YAxis.MajorGrid.Color = Drawing.Color.DarkGreen
        OfflinePane.YAxis.MajorGrid.DashOff = 2
        OfflinePane.YAxis.MajorGrid.DashOn = 2
        OfflinePane.YAxis.MajorTic.Size = 5
        OfflinePane.XAxis.Type = AxisType.Date



        OfflinePane.XAxis.Scale.MinorUnit = ZedGraph.DateUnit.Hour
        OfflinePane.XAxis.Scale.MajorUnit = ZedGraph.DateUnit.Hour
        ' Auto min and max let the time range fit whatever records are loaded, unlike the live
        ' chart's fixed window.
        OfflinePane.XAxis.Scale.MinAuto = True
        OfflinePane.XAxis.Scale.MaxAuto = True

        OfflinePane.XAxis.Scale.LabelGap = 0.2
        OfflinePane.XAxis.Scale.MinGrace = 0
        OfflinePane.XAxis.Scale.MaxGrace = 0

        ' With hour units, a major step of 24 marks one day, and a minor step of 4 splits it into
        ' 6 parts of 4 hours each.
        OfflinePane.XAxis.Scale.MajorStep = 24
        OfflinePane.XAxis.Scale.MinorStep = 4

        ' HH is 24-hour, so times 12 hours apart get distinct labels.
        OfflinePane.XAxis.Scale.Format = "HH:mm:ss"

        OfflinePane.XAxis.Scale.FontSpec.Size = 7.5F
        OfflinePane.YAxis.Scale.FontSpec.Size = 8
        OfflinePane.LineType = ZedGraph.LineType.Normal

        Me.zg_recordview.AxisChange()
        Me.zg_recordview.Invalidate()
    End Sub
    ''' <summary>
    ''' Sets up the recorded-data pane with a fixed 5-minute window starting now and fixed Y steps.
    ''' The tick units are assigned twice, and the later lines win: minor ticks are 1 second and
    ''' major ticks are 50 minutes.
    ''' </summary>
    Private Sub Zg_Reocrd_Graph_BasicSettings()


        Me.zg_recordview.GraphPane.Fill.Color = Color.FromArgb(color4(0), color4(1), color4(2))

        Me.OfflinePane = zg_recordview.GraphPane
        OfflinePane.Border.IsVisible = False
        OfflinePane.Chart.Fill = New Fill(Color.FromArgb(color4(0), color4(1), color4(2)))

        OfflinePane.Title.Text = ""
        OfflinePane.XAxis.Title.Text = ""
        OfflinePane.YAxis.Title.Text = "Temperature/°C"

        If (IsNumeric(txtMin.Text)) Then
            OfflinePane.YAxis.Scale.Min = txtMin.Text
        Else
            OfflinePane.YAxis.Scale.Min = 300
        End If

        If (IsNumeric(Me.txtMax.Text)) Then
            OfflinePane.YAxis.Scale.Max = Me.txtMax.Text
        Else
            OfflinePane.YAxis.Scale.Max = 1300
        End If

        ' Y gridlines fall every 10 degrees, with major ones every 20. For the default 300 to 1300
        ' range, that gives 50 major intervals.
        OfflinePane.YAxis.Scale.MinorStep = 10
        OfflinePane.YAxis.Scale.MajorStep = 20
        OfflinePane.YAxis.MinorGrid.IsVisible = True
        OfflinePane.XAxis.MinorGrid.IsVisible = True

        OfflinePane.YAxis.MajorTic.IsOpposite = False
        OfflinePane.YAxis.MinorTic.IsOpposite = False

        OfflinePane.YAxis.MajorGrid.IsZeroLine = False

        OfflinePane.Y2Axis.MinorGrid.IsVisible = True
        OfflinePane.X2Axis.MinorGrid.IsVisible = True
        OfflinePane.XAxis.MajorGrid.Color = Drawing.Color.DarkGreen
        OfflinePane.XAxis.MajorGrid.DashOff = 10
        OfflinePane.X2Axis.MajorTic.Size = 5

        OfflinePane.YAxis.MajorGrid.IsVisible = True
        OfflinePane.YAxis.MajorGrid.Color = Drawing.Color.DarkGreen
        OfflinePane.YAxis.MajorGrid.DashOff = 15

        OfflinePane.YAxis.MajorTic.Size = 5
        OfflinePane.XAxis.Scale.IsPreventLabelOverlap = False
        OfflinePane.XAxis.Type = AxisType.Date

        OfflinePane.XAxis.Scale.Format = "HH:mm:ss"
        OfflinePane.XAxis.Scale.MinorUnit = ZedGraph.DateUnit.Second
        OfflinePane.XAxis.Scale.MajorUnit = ZedGraph.DateUnit.Second

        ' With auto off, the explicit window of now to now plus 5 minutes set next is kept by
        ' AxisChange instead of being fitted to the data.
        OfflinePane.XAxis.Scale.MinAuto = False
        OfflinePane.XAxis.Scale.MaxAuto = False
        OfflinePane.XAxis.Scale.Min = New ZedGraph.XDate(DateTime.Now)
        OfflinePane.XAxis.Scale.Max = New ZedGraph.XDate(DateTime.Now.AddMinutes(5))

        OfflinePane.XAxis.Scale.MinorUnit = ZedGraph.DateUnit.Second
        OfflinePane.XAxis.Scale.MajorUnit = ZedGraph.DateUnit.Minute
        OfflinePane.XAxis.Scale.LabelGap = 0.2
        OfflinePane.XAxis.Scale.MinGrace = 0
        OfflinePane.XAxis.Scale.MaxGrace = 0
        OfflinePane.XAxis.Scale.MinorStep = 1
        OfflinePane.XAxis.Scale.MajorStep = 50

        OfflinePane.XAxis.Scale.FontSpec.Size = 7.5F
        OfflinePane.YAxis.Scale.FontSpec.Size = 8
        ' Keeps the txtMin value, or the 300 fallback, as the fixed bottom of this chart.
        OfflinePane.YAxis.Scale.MinAuto = False
        ' With MaxAuto off, AxisChange keeps the maximum, so the txtMax value
        ' assigned above holds on this chart.
        OfflinePane.YAxis.Scale.MaxAuto = False
        ' Only recalculates the axes; unlike the New variant, this routine does not call
        ' Invalidate.
        Me.zg_recordview.AxisChange()
    End Sub

#End Region
#End Region

#End Region

End Class
