' Reads daily ETo, rainfall and effective rainfall from weather.csv, keeps the days inside the
' picked date range, and shows them in a grid, as totals, and on a ZedGraph chart. Load runs four
' setup steps in order: the pickers, the table columns, the grid bindings and an empty graph. Each
' Process click clears and refills the same DataTable, then rebuilds the curves. The curves read
' their points straight from that table through DataSourcePointList objects held in fields.
Imports System.Globalization
Imports ZedGraph

Public Class Form2

    Dim dataTbl As DataTable = New DataTable()
    ''' <summary>
    ''' The path comes from the folder of the running assembly, not the working directory, so the
    ''' CSV must sit beside the executable.
    ''' </summary>
    Dim filePath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "\\" & "weather.csv"

    ''' <summary>
    ''' Each list is bound to dataTbl columns; the click handler sets one to Nothing when its column
    ''' total is zero, and the curve then has no points.
    ''' </summary>
    Dim dspEt As DataSourcePointList
    Dim dspRainfall As DataSourcePointList
    Dim dspRainfallEff As DataSourcePointList

    Dim etCurve As CurveItem
    Dim rainfallBar As BarItem
    Dim effRainfallBar As BarItem

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        PrepareDateTimePickers()
        PrepareDataTable()
        PrepareGrid()
        PrepareGraph()

    End Sub

    Private Sub PrepareDateTimePickers()

        ' End date defaults to yesterday and start to one month before it; for example, on the
        ' 15th the end is the 14th and the start is the 14th of the previous month.
        dpEndDate.Value = dpEndDate.Value.Date.AddDays(-1)
        dpStartDate.Value = dpEndDate.Value.Date.AddMonths(-1)

    End Sub

    Private Sub PrepareDataTable()

        ' The click handler fills rows by index 0 to 3, so these first four columns must keep this
        ' order; Code is never written and stays DBNull.
        dataTbl.Columns.Add("Date", System.Type.GetType("System.DateTime"))
        dataTbl.Columns.Add("ET", System.Type.GetType("System.Decimal"))
        dataTbl.Columns.Add("Rainfall", System.Type.GetType("System.Decimal"))
        dataTbl.Columns.Add("EffRainfall", System.Type.GetType("System.Decimal"))
        dataTbl.Columns.Add("Code", System.Type.GetType("System.Decimal"))

    End Sub

    Private Sub PrepareGrid()

        ' Only the designer columns are shown, which keeps the Code column out of the grid.
        grdData.AutoGenerateColumns = False

        DateCol.DataPropertyName = "Date"
        ETCol.DataPropertyName = "ET"
        RainfallCol.DataPropertyName = "Rainfall"
        EffectiveRainfallCol.DataPropertyName = "EffRainfall"
        grdData.DataSource = dataTbl

    End Sub

    Private Sub PrepareGraph()

        ' This also runs after a search that finds no rows, so earlier curves must be cleared
        ' before the empty ones are added.
        RemoveCurves()

        ' This sets the graph to filled with a light gray color, and fill angle of 45 degrees
        ' Just to make it look nicer.
        weatherGraph.GraphPane.Chart.Fill = New Fill(Color.White, Color.LightGray, 45.0F)

        ' Tell ZedGraph to show point values as tooltips
        weatherGraph.IsShowPointValues = True

        ' Setup a title for the graph and axes
        weatherGraph.GraphPane.Title.Text = "ETo, Rainfall, Effective Rainfall vs Time"
        weatherGraph.GraphPane.YAxis.Title.Text = "ETo (inch)"
        weatherGraph.GraphPane.Y2Axis.IsVisible = True
        weatherGraph.GraphPane.Y2Axis.Scale.Min = 0
        weatherGraph.GraphPane.Y2Axis.Title.Text = "Rainfall, Effective Rainfall (inch)"
        weatherGraph.GraphPane.XAxis.Type = ZedGraph.AxisType.Date
        weatherGraph.GraphPane.XAxis.Title.Text = "Time (date)"

        ' Bars for the same date overlap instead of standing side by side, and they are drawn by
        ' value so the shorter bar is not hidden.
        weatherGraph.GraphPane.BarSettings.Type = ZedGraph.BarType.SortedOverlay


        ' Add empty curves
        etCurve = weatherGraph.GraphPane.AddCurve("ETo", Nothing, Color.Red)
        rainfallBar = weatherGraph.GraphPane.AddBar("Rainfall", Nothing, Color.Blue)
        effRainfallBar = weatherGraph.GraphPane.AddBar("Effective Rainfall", Nothing, Color.Green)

        weatherGraph.AxisChange()
        weatherGraph.Refresh()

    End Sub

    Private Sub RemoveCurves()

        ' Removing index 0 until the count is zero empties the list one item at a time.
        While weatherGraph.GraphPane.CurveList.Count > 0
            weatherGraph.GraphPane.CurveList.RemoveAt(0)
        End While

    End Sub

    Private Sub tbProcessData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbProcessData.Click

        ' Only the date parts are compared, so the time in the pickers is ignored.
        If dpStartDate.Value.Date > dpEndDate.Value.Date Then
            MsgBox("Start date should be less or equal end date.")
            Exit Sub
        End If

        If Not System.IO.File.Exists(filePath) Then
            MsgBox("File weather.csv is not in place.")
            Exit Sub
        End If

        dataTbl.Clear()

        ' A step fraction of 0 makes a mouse-wheel step change the scale by nothing.
        weatherGraph.ZoomStepFraction = 0

        Dim currentDate As DateTime = Nothing
        Dim rainFall As Decimal
        Dim et As Decimal
        Dim effRainFall As Decimal
        Dim newRainfallBar As BarItem
        Dim newEffRainfallBar As BarItem

        Dim yearsList As String() = System.IO.File.ReadAllLines(filePath)

        Dim totalEt As Decimal = 0
        Dim totalRainfall As Decimal = 0
        Dim totalEffRainfall As Decimal = 0

        Dim maxRainfall As Decimal = 0

        ' Each line must hold the date, ETo, rainfall and effective rainfall, parsed as en-US text
        ' whatever the machine's culture; a short or malformed line throws and ends the handler.
        For Each y As String In yearsList
            Dim yearData As String() = y.Split(",")
            currentDate = DateTime.Parse(yearData(0), New CultureInfo("en-Us"))
            et = Decimal.Parse(yearData(1), New CultureInfo("en-Us"))
            rainFall = Decimal.Parse(yearData(2), New CultureInfo("en-Us"))
            effRainFall = Decimal.Parse(yearData(3), New CultureInfo("en-Us"))

            ' data is sorted by date
            If currentDate.Date > dpEndDate.Value.Date Then
                Exit For
            End If

            If currentDate.Date >= dpStartDate.Value.Date And currentDate.Date <= dpEndDate.Value.Date Then

                totalEt += et
                totalRainfall += rainFall
                totalEffRainfall += effRainFall

                Dim newRow As DataRow = dataTbl.NewRow()
                newRow(0) = currentDate
                newRow(1) = et
                newRow(2) = rainFall
                newRow(3) = effRainFall
                dataTbl.Rows.Add(newRow)

                ' The maximum starts at 0 and later sets the Y2 scale maximum.
                maxRainfall = Math.Max(maxRainfall, rainFall)

            End If

        Next

        ' An empty range resets the graph to empty curves and zeroes the totals.
        If dataTbl.Rows.Count = 0 Then
            MsgBox("There is no data in selected range")
            PrepareGraph()
            tbDays.Text = "0"
            tbET.Text = "0"
            tbRainfall.Text = "0"
            tbEffRainfall.Text = "0"

            Exit Sub
        Else
            tbDays.Text = dataTbl.Rows.Count.ToString()
            tbET.Text = totalEt.ToString()
            tbRainfall.Text = totalRainfall.ToString()
            tbEffRainfall.Text = totalEffRainfall.ToString()
        End If

        ' A zero total means the point list is Nothing. For example, if every ETo in range is 0,
        ' the ETo curve is added with no points.
        If totalEt > 0 Then
            dspEt = New DataSourcePointList()
            dspEt.DataSource = dataTbl
            dspEt.XDataMember = "Date"
            dspEt.YDataMember = "ET"
        Else
            dspEt = Nothing
        End If

        If totalRainfall > 0 Then
            dspRainfall = New DataSourcePointList()
            dspRainfall.DataSource = dataTbl
            dspRainfall.XDataMember = "Date"
            dspRainfall.YDataMember = "Rainfall"
        Else
            dspRainfall = Nothing
        End If

        If totalEffRainfall > 0 Then
            dspRainfallEff = New DataSourcePointList()
            dspRainfallEff.DataSource = dataTbl
            dspRainfallEff.XDataMember = "Date"
            dspRainfallEff.YDataMember = "EffRainfall"
        Else
            dspRainfallEff = Nothing
        End If

        RemoveCurves()


        ' to set base series in the middle of interval
        weatherGraph.GraphPane.XAxis.Scale.Min = New XDate(dpStartDate.Value.AddDays(-1)).XLDate
        weatherGraph.GraphPane.XAxis.Scale.Max = New XDate(dpEndDate.Value.AddDays(1)).XLDate

        etCurve = weatherGraph.GraphPane.AddCurve("ETo", dspEt, Color.OrangeRed)

        ' The tallest daily rainfall bar reaches the top of Y2; when no day has rain, the previous
        ' maximum is kept. The minimum stays at 0 from PrepareGraph.
        If maxRainfall > 0 Then
            weatherGraph.GraphPane.Y2Axis.Scale.Max = maxRainfall
        End If

        newRainfallBar = weatherGraph.GraphPane.AddBar("Rainfall", dspRainfall, Color.Blue)
        ' The three-colour Fill shades each bar blue to white to blue.
        newRainfallBar.Bar.Fill = New Fill(Color.Blue, Color.White, Color.Blue)
        ' Both bar series use the right axis, while the ETo curve stays on the left axis.
        newRainfallBar.IsY2Axis = True

        newEffRainfallBar = weatherGraph.GraphPane.AddBar("Effective Rainfall", dspRainfallEff, Color.Green)
        newEffRainfallBar.Bar.Fill = New Fill(Color.Green, Color.White, Color.Green)
        newEffRainfallBar.IsY2Axis = True

        ' AxisChange recalculates the scales that are not fixed before Refresh redraws the
        ' control.
        weatherGraph.AxisChange()
        weatherGraph.Refresh()

    End Sub

End Class
