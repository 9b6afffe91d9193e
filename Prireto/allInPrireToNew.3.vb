' Sets up the ZedGraph panes for two temperature charts: the live trend chart zg1, reached through
' myPane, and the record chart zg_recordview, reached through OfflinePane. Zg1_Settings_OnFormLoad
' assigns myPane and creates two rolling curves, so it must run before
' Set_Graph_Auto_Scale_offlineTrendNew reads myPane. The two record-chart routines differ: one
' gives the X axis an automatic range in hour units, and the other gives it a fixed five-minute
' window counted in seconds and minutes. All three setup routines read the Y range from txtMin and
' txtMax, and take their background colour from color4.
Imports System.Data.OleDb
Imports System.Threading.Thread
Imports ZedGraph

Partial Public Class allInPrireToNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leaves the axis limits already on myPane in place and lets ZedGraph pick the Y minimum, the
    ''' step sizes and the label formats. The Y maximum keeps whatever value was set before, such as
    ''' the txtMax value or 1300.
    ''' </summary>
    Private Sub Set_Graph_Auto_Scale_offlineTrendNew()
        With myPane.YAxis
            .Scale.MinAuto = True
            .Scale.MaxAuto = False
            .Scale.MajorStepAuto = True
            .Scale.MinorStepAuto = True
            .CrossAuto = True
            .Scale.MagAuto = False
            .Scale.FormatAuto = True

        End With


        ' The X minimum and maximum stay fixed, so the time window set elsewhere survives this
        ' call. Only the X major step is recomputed.
        With myPane.XAxis
            .Scale.MinAuto = False
            .Scale.MaxAuto = False
            .Scale.MajorStepAuto = True
            .Scale.MinorStepAuto = False
            .CrossAuto = True
            .Scale.MagAuto = False
            .Scale.FormatAuto = True

        End With
        ' AxisChange recomputes the scales from the flags above, and it has to run before
        ' Invalidate so that the repaint uses the new scales.
        zg1.AxisChange()
        zg1.Invalidate()
    End Sub
   Private Sub Zg1_Settings_OnFormLoad()
        userDefMinute = 120
        txt_minutes.Value = 2
        timespan = Now
        timespan = timespan.AddMinutes(1)
        ' myPane keeps zg1's pane so that later code and the auto-scale routine can change the
        ' same pane.
        myPane = zg1.GraphPane

        myPane.Title.Text = ""
        myPane.XAxis.Title.Text = ""

        myPane.YAxis.Title.Text = "Temperature/°C"
        myPane.XAxis.Type = (AxisType.Date)
        myPane.XAxis.Scale.Format = "HH:mm:ss"

        ' The locals go out of scope at the end of the routine, but the curves added below stay
        ' reachable through myPane's curve list.
        Dim myCurve As LineItem = Nothing
        Dim myCurve1 As LineItem = Nothing
        Dim myCurve2 As LineItem = Nothing
        Dim myCurve3 As LineItem = Nothing
        Dim myCurve4 As LineItem = Nothing

        Dim mylist1 As RollingPointPairList = Nothing
        Dim mylist2 As RollingPointPairList = Nothing
        Dim mylist3 As RollingPointPairList = Nothing
        Dim mylist4 As RollingPointPairList = Nothing
        Dim mylist5 As RollingPointPairList = Nothing

        myCurve = Nothing
        myCurve1 = Nothing
        myCurve2 = Nothing
        myCurve3 = Nothing
        myCurve4 = Nothing
       
        ' A RollingPointPairList with capacity 10000 keeps only the most recent 10000 points and
        ' drops the oldest ones as new points arrive. Only two curves are added: mylist1 in blue
        ' and mylist2 in red.
        mylist1 = New RollingPointPairList(10000)
        myCurve = myPane.AddCurve("", mylist1, Color.Blue, SymbolType.None)

        mylist2 = New RollingPointPairList(10000)
        myCurve1 = myPane.AddCurve("", mylist2, Color.Red, SymbolType.None)

        ' color4 is read as red, green and blue at indexes 0 to 2, so it needs at least three
        ' entries.
        zg1.GraphPane.Fill.Color = Color.FromArgb(color4(0), color4(1), color4(2))
        myPane.Border.IsVisible = False
        myPane.Chart.Fill = New Fill(Color.FromArgb(color4(0), color4(1), color4(2)))
        ' The initial visible window runs from now to five seconds later.
        myPane.XAxis.Scale.Min = New XDate(Date.Now)
        myPane.XAxis.Scale.Max = New XDate(Date.Now.AddSeconds(5))
        myPane.XAxis.Scale.MinorUnit = DateUnit.Second
        myPane.XAxis.Scale.MajorUnit = DateUnit.Minute

        ' A non-numeric entry falls back to the default. For example, txtMin "abc" gives 300, and
        ' "250" gives 250.0. Nothing checks that the minimum stays below the maximum.
        If IsNumeric(txtMin.Text) Then
            myPane.YAxis.Scale.Min = CDbl(txtMin.Text)
        Else
            myPane.YAxis.Scale.Min = 300.0
        End If

        If IsNumeric(txtMax.Text) Then
            myPane.YAxis.Scale.Max = CDbl(txtMax.Text)
        Else
            myPane.YAxis.Scale.Max = 1300.0
        End If
        ' Under the units set above, MinorStep 1 means one second and MajorStep 50 means fifty
        ' minutes.
        myPane.XAxis.Scale.MinorStep = 1
        myPane.XAxis.Scale.MajorStep = 50
        myPane.XAxis.Scale.LabelGap = 0.2
        myPane.XAxis.Scale.MinGrace = 0
        myPane.XAxis.Scale.MaxGrace = 0
        myPane.XAxis.Scale.FontSpec.Size = 7.5
        myPane.YAxis.Scale.FontSpec.Size = 8

        myPane.LineType = LineType.Normal
        myPane.YAxis.MajorGrid.IsVisible = True
        myPane.YAxis.MinorGrid.IsVisible = True
        myPane.YAxis.MajorTic.IsOpposite = False
        myPane.YAxis.MinorTic.IsOpposite = False
        myPane.YAxis.MajorGrid.IsZeroLine = False
        myPane.Y2Axis.MinorGrid.IsVisible = True
        myPane.X2Axis.MinorGrid.IsVisible = True
        myPane.XAxis.MajorGrid.Color = Color.DarkGreen
        myPane.XAxis.MajorGrid.DashOff = 10
        myPane.X2Axis.MajorTic.Size = 5
        myPane.YAxis.MajorGrid.Color = Color.DarkGreen
        myPane.YAxis.MajorGrid.DashOff = 15
        myPane.YAxis.MajorTic.Size = 5
        myPane.XAxis.Scale.IsPreventLabelOverlap = False
        zg1.AxisChange()
        ' Records Environment.TickCount, the milliseconds since system start, after the pane setup
        ' has finished.
        tickStart = Environment.TickCount

    End Sub
    ''' <summary>
    ''' Sets up the record chart for long spans. The X range comes from the data, and ticks are
    ''' spaced in hours.
    ''' </summary>
    Private Sub Zg_Reocrd_Graph_BasicSettingsNew()
        zg_recordview.GraphPane.Fill.Color = Color.FromArgb(color4(0), color4(1), color4(2))
        OfflinePane = zg_recordview.GraphPane


        OfflinePane.Border.IsVisible = False
        OfflinePane.Chart.Fill = New Fill(Color.FromArgb(color4(0), color4(1), color4(2)))
        OfflinePane.Title.Text = ""
        OfflinePane.XAxis.Title.Text = ""
        OfflinePane.YAxis.Title.Text = "Temperature/°C"
        ' An angle of 180 rotates the Y title to the opposite orientation from ZedGraph's default.
        OfflinePane.YAxis.Title.FontSpec.Angle = 180
        OfflinePane.YAxis.Title.FontSpec.Family = "Microsoft Sans Serif"
        OfflinePane.YAxis.Title.FontSpec.IsBold = False
        OfflinePane.YAxis.Title.FontSpec.Size = 11

        OfflinePane.XAxis.Title.Text = "Time"
        OfflinePane.XAxis.Title.FontSpec.Angle = 0
        OfflinePane.XAxis.Title.FontSpec.Family = "Microsoft Sans Serif"
        OfflinePane.XAxis.Title.FontSpec.IsBold = False
        OfflinePane.XAxis.Title.FontSpec.Size = 11
        If IsNumeric(txtMin.Text) Then
            OfflinePane.YAxis.Scale.Min = CDbl(txtMin.Text)
        Else
            OfflinePane.YAxis.Scale.Min = 300.0
        End If

        If IsNumeric(txtMax.Text) Then
            OfflinePane.YAxis.Scale.Max = CDbl(txtMax.Text)
        Else
            OfflinePane.YAxis.Scale.Max = 1300.0
        End If

        OfflinePane.YAxis.MinorGrid.IsVisible = True
        OfflinePane.XAxis.MinorGrid.IsVisible = True


        'settings
        OfflinePane.XAxis.MajorGrid.IsVisible = True
        OfflinePane.XAxis.MajorGrid.Color = Color.DarkGreen
        ' DashOn and DashOff of 2 draw short, evenly spaced dashes, which are denser than the 10
        ' and 15 spacings on the live chart.
        OfflinePane.XAxis.MajorGrid.DashOff = 2
        OfflinePane.XAxis.MajorGrid.DashOn = 2
        OfflinePane.X2Axis.MajorTic.Size = 5

        OfflinePane.YAxis.MajorGrid.IsVisible = True
        OfflinePane.YAxis.MajorGrid.Color = Color.DarkGreen
        OfflinePane.YAxis.MajorGrid.DashOff = 2
        OfflinePane.YAxis.MajorGrid.DashOn = 2
        OfflinePane.YAxis.MajorTic.Size = 5

        OfflinePane.XAxis.Type = (AxisType.Date)
        OfflinePane.XAxis.Scale.MinorUnit = (DateUnit.Hour)
        OfflinePane.XAxis.Scale.MajorUnit = (DateUnit.Hour)

        ' With automatic limits, AxisChange fits the X range to whatever points the curves hold.
        OfflinePane.XAxis.Scale.MinAuto = True
        OfflinePane.XAxis.Scale.MaxAuto = True

        OfflinePane.XAxis.Scale.LabelGap = 0.2
        OfflinePane.XAxis.Scale.MinGrace = 0
        OfflinePane.XAxis.Scale.MaxGrace = 0
        ' With Hour units, this gives a major tick every 24 hours and a minor tick every 4 hours.
        OfflinePane.XAxis.Scale.MajorStep = 24
        OfflinePane.XAxis.Scale.MinorStep = 4
        ' The lowercase "hh" is a 12-hour clock without an AM/PM marker, so 13:05:00 shows as
        ' 01:05:00. The other charts use "HH".
        OfflinePane.XAxis.Scale.Format = "hh:mm:ss"
        OfflinePane.XAxis.Scale.FontSpec.Size = 7.5
        OfflinePane.YAxis.Scale.FontSpec.Size = 8
        OfflinePane.LineType = LineType.Normal

        zg_recordview.AxisChange()
        zg_recordview.Invalidate()
    End Sub
    ''' <summary>
    ''' Sets up the record chart with a fixed X window from now to five minutes later. Y ticks are
    ''' spaced 10 and 20 degrees apart.
    ''' </summary>
    Private Sub Zg_Reocrd_Graph_BasicSettings()
        zg_recordview.GraphPane.Fill.Color = Color.FromArgb(color4(0), color4(1), color4(2))
        OfflinePane = zg_recordview.GraphPane


        OfflinePane.Border.IsVisible = False
        OfflinePane.Chart.Fill = New Fill(Color.FromArgb(color4(0), color4(1), color4(2)))
        OfflinePane.Title.Text = ""
        OfflinePane.XAxis.Title.Text = ""
        OfflinePane.YAxis.Title.Text = "Temperature/°C"
        If IsNumeric(txtMin.Text) Then
            OfflinePane.YAxis.Scale.Min = CDbl(txtMin.Text)
        Else
            OfflinePane.YAxis.Scale.Min = 300.0
        End If

        If IsNumeric(txtMax.Text) Then
            OfflinePane.YAxis.Scale.Max = CDbl(txtMax.Text)
        Else
            OfflinePane.YAxis.Scale.Max = 1300.0
        End If
        OfflinePane.YAxis.Scale.MinorStep = 10
        OfflinePane.YAxis.Scale.MajorStep = 20
        OfflinePane.YAxis.MinorGrid.IsVisible = True
        OfflinePane.XAxis.MinorGrid.IsVisible = True
        OfflinePane.YAxis.MajorTic.IsOpposite = False
        OfflinePane.YAxis.MinorTic.IsOpposite = False
        OfflinePane.YAxis.MajorGrid.IsZeroLine = False
        OfflinePane.Y2Axis.MinorGrid.IsVisible = True
        OfflinePane.X2Axis.MinorGrid.IsVisible = True
        OfflinePane.XAxis.MajorGrid.Color = Color.DarkGreen
        OfflinePane.XAxis.MajorGrid.DashOff = 10
        OfflinePane.X2Axis.MajorTic.Size = 5
        OfflinePane.YAxis.MajorGrid.IsVisible = True
        OfflinePane.YAxis.MajorGrid.Color = Color.DarkGreen
        OfflinePane.YAxis.MajorGrid.DashOff = 15
        OfflinePane.YAxis.MajorTic.Size = 5
        OfflinePane.XAxis.Scale.IsPreventLabelOverlap = False
        OfflinePane.XAxis.Type = (AxisType.Date)
        OfflinePane.XAxis.Scale.Format = "HH:mm:ss"
        ' These units are set again a few lines below, and the later values win: seconds for minor
        ' ticks and minutes for major ticks.
        OfflinePane.XAxis.Scale.MinorUnit = (DateUnit.Second)
        OfflinePane.XAxis.Scale.MajorUnit = (DateUnit.Second)
        OfflinePane.XAxis.Scale.MinAuto = False
        OfflinePane.XAxis.Scale.MaxAuto = False
        ' The window is taken from the clock at call time. Data outside from now to now plus five
        ' minutes is not shown until the limits change.
        OfflinePane.XAxis.Scale.Min = New XDate(Date.Now)
        OfflinePane.XAxis.Scale.Max = New XDate(Date.Now.AddMinutes(5))
        OfflinePane.XAxis.Scale.MinorUnit = DateUnit.Second
        OfflinePane.XAxis.Scale.MajorUnit = DateUnit.Minute
        OfflinePane.XAxis.Scale.LabelGap = 0.2
        OfflinePane.XAxis.Scale.MinGrace = 0
        OfflinePane.XAxis.Scale.MaxGrace = 0
        OfflinePane.XAxis.Scale.MinorStep = 1
        OfflinePane.XAxis.Scale.MajorStep = 50
        OfflinePane.XAxis.Scale.FontSpec.Size = 7.5
        OfflinePane.YAxis.Scale.FontSpec.Size = 8

        ' This runs after the Max assignment above, so the Y maximum ends up recomputed from the
        ' data on AxisChange. The minimum keeps the txtMin value or 300.
        OfflinePane.YAxis.Scale.MinAuto = False
        OfflinePane.YAxis.Scale.MaxAuto = True

        zg_recordview.AxisChange()

    End Sub
End Class
