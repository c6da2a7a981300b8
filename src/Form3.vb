' Reads daily records for one chosen station from a comma-separated file, keeps the rows that fall
' in a chosen date range in a DataTable shown in a grid, and plots them with ZedGraph as bars and
' a curve. On load, the file path is taken from SystemSetup.xml beside the executable. The date
' pickers, table columns, grid bindings and an empty placeholder graph are then set up in that
' order, because the grid binds to column names the table must already have. Each click of the
' process button rereads the whole file, refills the table, writes the column totals to text boxes
' and rebuilds the graph series from the table.
Imports ZedGraph
Imports System.Globalization
Imports System.IO
Imports System.Xml
Imports System.Reflection

Partial Public Class Form3
    ''' <summary>
    ''' Holds the rows currently shown. The grid and the DataSourcePointList series all read from
    ''' this one table, so clearing or refilling it changes both.
    ''' </summary>
    Private dataTbl As New DataTable
    ''' <summary>
    ''' This default path is used only when SystemSetup.xml is missing. Otherwise Form3_Load
    ''' replaces it.
    ''' </summary>
    Private filePath = Application.StartupPath + "\\" & "123456MB.csv"
    ''' <summary>
    ''' The DataSourcePointList fields are rebuilt on each processing run, or set to Nothing when
    ''' their column total is not positive.
    ''' </summary>
    Private dspPWR As DataSourcePointList
    Private dspRainfallEff As DataSourcePointList
    Private dspIRR As DataSourcePointList
    Private dspCSWS As DataSourcePointList
    Private dspWaterUsed As DataSourcePointList
    Private pwrBar As BarItem
    Private effRainfallBar As BarItem
    Private irrBar As BarItem
    Private cswsCurve As CurveItem
    Private waterUsedBar As BarItem

    Public Sub New()
        InitializeComponent()
        ' Together with IsShowPointValues, this makes the chart's tooltips use the text returned
        ' by moistureGraph_PointValueEvent.
        AddHandler moistureGraph.PointValueEvent, AddressOf moistureGraph_PointValueEvent
    End Sub

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim directory = Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location)
        If File.Exists(directory + "\" & "SystemSetup.xml") Then
            Dim unitCode As String
            Dim ds As DataSet
            Dim reader2 As XmlReader
            reader2 = XmlReader.Create(directory + "\" & "SystemSetup.xml", New XmlReaderSettings())
            ds = New DataSet
            ds.ReadXml(reader2)
            ' Takes the fifth column of the first row of the first table in the XML, so that file
            ' must have at least one row with five columns. The value becomes the prefix of the
            ' CSV file name.
            unitCode = ds.Tables(0).Rows(0).Item(4)
            directory = directory + "\" & unitCode & "MB.csv"
            reader2.Close()
            filePath = directory
        Else
            MsgBox("ERROR: No SystemSetup.xml file")
        End If

        PrepareDateTimePickers()
        PrepareDataTable()
        PrepareGrid()
        PrepareGraph()
    End Sub

    Private Sub PrepareDateTimePickers()
        ' Adding zero days leaves only the date, so any time of day is dropped.
        dpEndDate.Value = dpEndDate.Value.Date.AddDays(0)
        dpStartDate.Value = dpEndDate.Value.Date.AddMonths(-1)
    End Sub

    Private Sub PrepareDataTable()
        ' Column order matters: tbProcessData_Click fills rows by index 0 to 5.
        dataTbl.Columns.Add("Date", Type.GetType("System.DateTime"))
        dataTbl.Columns.Add("PWR", Type.GetType("System.Decimal"))
        dataTbl.Columns.Add("EffRainfall", Type.GetType("System.Decimal"))
        dataTbl.Columns.Add("IRR", Type.GetType("System.Decimal"))
        dataTbl.Columns.Add("CSWS", Type.GetType("System.Decimal"))
        dataTbl.Columns.Add("Gals", Type.GetType("System.Decimal"))
    End Sub

    Private Sub PrepareGrid()
        ' With automatic columns off, only the designer's columns show, each bound by the names
        ' set below.
        grdData.AutoGenerateColumns = False
        DateCol.DataPropertyName = "Date"
        EffectiveRainfallCol.DataPropertyName = "EffRainfall"
        PWRCol.DataPropertyName = "PWR"
        IrrCol.DataPropertyName = "IRR"
        CSWSCol.DataPropertyName = "CSWS"
        WaterUsedCol.DataPropertyName = "Gals"
        grdData.DataSource = dataTbl
    End Sub

    Private Sub PrepareGraph()
        ' Graph and bar settings are reset here so that the empty-range path in
        ' tbProcessData_Click gets the same starting state as the load.
        RemoveCurves()
        moistureGraph.GraphPane.Chart.Fill = New Fill(Color.White, Color.LightGray, 45.0F)
        moistureGraph.IsShowPointValues = True
        moistureGraph.GraphPane.Title.Text = "Plant Water Requirement, Effective Rainfall, Irrigation, Current Soil Water Storage vs Time"
        moistureGraph.GraphPane.YAxis.Title.Text = "Plant Water Requirement, Effective Rainfall," & vbCrLf & _
                                                  "Irrigation, Current Soil Water Storage (inch)"

        moistureGraph.GraphPane.XAxis.Type = AxisType.Date
        moistureGraph.GraphPane.XAxis.Title.Text = "Time (date)"
        moistureGraph.GraphPane.BarSettings.Type = BarType.Stack

        ' These bars get no points. They only put the legend entries on an otherwise empty chart.
        pwrBar = moistureGraph.GraphPane.AddBar("Plant Water Requirement", Nothing, Color.Red)
        effRainfallBar = moistureGraph.GraphPane.AddBar("Effective Rainfall", Nothing, Color.Green)
        irrBar = moistureGraph.GraphPane.AddBar("Irrigation", Nothing, Color.Yellow)
        cswsCurve = moistureGraph.GraphPane.AddCurve("Current Soil Water Storage", Nothing, Color.OrangeRed)
        moistureGraph.AxisChange()
        moistureGraph.Refresh()

    End Sub

    Private Sub RemoveCurves()
        While moistureGraph.GraphPane.CurveList.Count > 0
            moistureGraph.GraphPane.CurveList.RemoveAt(0)
        End While
    End Sub

    Private Sub tbProcessData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbProcessData.Click

        ' Only the dates are compared, so the same day for both pickers is allowed.
        If dpStartDate.Value.Date > dpEndDate.Value.Date Then
            MsgBox("Start date should be less or equal end date.")
            Return
        End If
        If Not File.Exists(filePath) Then
            MsgBox("File ******MB.csv is not in place.")
            Return
        End If

        ' Removes the earlier run's rows, and the bound grid updates with them.
        dataTbl.Clear()
        moistureGraph.ZoomStepFraction = 0

        Dim pwr As Decimal
        Dim dateTimeInstance As Date = Nothing
        Dim eff As Decimal
        Dim irr As Decimal
        Dim recs() As String
        Dim cswsMin As Decimal
        Dim cswsCurrent As Decimal
        Dim barItem As BarItem
        Dim cswsPointList As PointPairList
        Dim littlePWR As Decimal = 0
        Dim littleRainfall As Decimal = 0
        Dim littleIRR As Decimal = 0
        Dim littleCSWS As Decimal = 0
        Dim litleWaterUsed As Decimal = 0
        Dim WaterUsed As Decimal
        Dim line As String
        Dim splitStr() As String
        Dim newRow As DataRow

        recs = System.IO.File.ReadAllLines(filePath)
        For Each line In recs

            ' Splits on every comma, so fields with commas inside them are not supported.
            splitStr = line.Split(",")
            ' The en-US culture keeps date and number parsing the same on every machine.
            dateTimeInstance = DateTime.Parse(splitStr(0), New CultureInfo("en-Us"))

            '2+(5*(n-1)) where n is station number
            Dim index = Convert.ToInt32(2 + (5 * (numStation.Value - 1)))
            cswsCurrent = Decimal.Parse(splitStr(index), New CultureInfo("en-Us"))
            If cswsCurrent > 0 Then
                ' Subtracting twice the value negates it, so the stored value is never positive.
                ' Example: 1.5 becomes 1.5 - 3.0 = -1.5.
                cswsCurrent = cswsCurrent - (2 * cswsCurrent)
            End If

            index = Convert.ToInt32(3 + (5 * (numStation.Value - 1)))
            pwr = Decimal.Parse(splitStr(index), New CultureInfo("en-Us"))

            index = Convert.ToInt32(4 + (5 * (numStation.Value - 1)))
            eff = Decimal.Parse(splitStr(index), New CultureInfo("en-Us"))

            index = Convert.ToInt32(5 + (5 * (numStation.Value - 1)))
            irr = Decimal.Parse(splitStr(index), New CultureInfo("en-Us"))

            ' Here each station has one field, not five. Example: station 3 reads fields 12 to 15
            ' above and field 43 here.
            index = Convert.ToInt32(41 + (numStation.Value - 1))
            WaterUsed = Decimal.Parse(splitStr(index), New CultureInfo("en-Us"))


            ' Stops at the first line past the end date, which assumes the file is sorted by date.
            ' Every earlier line was still fully parsed above, even if it falls outside the range.
            If dateTimeInstance.Date > dpEndDate.Value.Date Then
                Exit For
            End If

            ' Both ends of the range are inclusive.
            If (dateTimeInstance.Date >= dpStartDate.Value.Date) And (dateTimeInstance.Date <= dpEndDate.Value.Date) Then

                ' Only lines in the date range count. cswsMin starts at 0, so it is never above 0.
                ' It becomes the Y-axis minimum below.
                cswsMin = Math.Min(cswsCurrent, cswsMin)

                ' Each running total adds the same value that goes into one table column: PWR,
                ' EffRainfall, IRR, CSWS and Gals in turn. The text boxes and the series tests
                ' below use these totals.
                littleRainfall = littleRainfall + cswsCurrent
                littlePWR = littlePWR + pwr
                litleWaterUsed = litleWaterUsed + eff
                littleCSWS = littleCSWS + irr
                littleIRR = littleIRR + WaterUsed


                newRow = dataTbl.NewRow()
                newRow.Item(0) = dateTimeInstance
                newRow.Item(1) = cswsCurrent
                newRow.Item(2) = pwr
                newRow.Item(3) = eff
                newRow.Item(4) = irr
                newRow.Item(5) = WaterUsed
                dataTbl.Rows.Add(newRow)
            End If

        Next

        ' An empty range resets the graph to its placeholder bars and sets every total to zero.
        If dataTbl.Rows.Count = 0 Then
            MsgBox("There is no data in selected range")
            PrepareGraph()
            tbDays.Text = "0"
            tbPWR.Text = "0"
            tbEffRainfall.Text = "0"
            tbIRR.Text = "0"
            tbWaterUsed.Text = "0"
            Return
        End If

        ' Counts rows, not distinct dates, so a date repeated in the file counts twice.
        tbDays.Text = dataTbl.Rows.Count.ToString()
        ' Each text box gets the total of the table column of the same name.
        tbPWR.Text = littleRainfall.ToString()
        tbEffRainfall.Text = littlePWR.ToString()
        tbIRR.Text = litleWaterUsed.ToString()
        tbWaterUsed.Text = littleIRR.ToString()

        ' A series is built only when its column total is positive. Otherwise the bar added below
        ' gets Nothing and draws no points.
        If littlePWR > 0 Then
            dspRainfallEff = New DataSourcePointList()
            dspRainfallEff.DataSource = dataTbl
            dspRainfallEff.XDataMember = "Date"
            dspRainfallEff.YDataMember = "EffRainfall"
        Else
            dspRainfallEff = Nothing
        End If

        If litleWaterUsed > 0 Then
            dspIRR = New DataSourcePointList()
            dspIRR.DataSource = dataTbl
            dspIRR.XDataMember = "Date"
            dspIRR.YDataMember = "IRR"
        Else
            dspIRR = Nothing
        End If

        If littleCSWS > 0 Then
            dspCSWS = New DataSourcePointList()
            dspCSWS.DataSource = dataTbl
            dspCSWS.XDataMember = "Date"
            dspCSWS.YDataMember = "CSWS"
        Else
            dspCSWS = Nothing
        End If

        If littleIRR > 0 Then
            dspWaterUsed = New DataSourcePointList()
            dspWaterUsed.DataSource = dataTbl
            dspWaterUsed.XDataMember = "Date"
            dspWaterUsed.YDataMember = "Gals"
        Else
            dspWaterUsed = Nothing
        End If
        RemoveCurves()
        ' One day of padding on each side keeps the first and last bars from being cut at the axis
        ' edges.
        moistureGraph.GraphPane.XAxis.Scale.Min = New XDate(dpStartDate.Value.AddDays(-1)).XLDate
        moistureGraph.GraphPane.XAxis.Scale.Max = New XDate(dpEndDate.Value.AddDays(1)).XLDate


        ' When the EffRainfall or IRR total is zero, bars are drawn side by side instead of
        ' stacked.
        If littlePWR = 0 Or litleWaterUsed = 0 Then
            moistureGraph.GraphPane.BarSettings.Type = BarType.Cluster
        Else
            moistureGraph.GraphPane.BarSettings.Type = BarType.Stack
        End If

        ' The PWR bar uses its own point list with each date cut to midnight, rather than a
        ' table-bound source.
        cswsPointList = New PointPairList()
        For Each myRows As DataRow In dataTbl.Rows
            cswsPointList.Add(New XDate(DirectCast(myRows(0), Date).Date).XLDate, Convert.ToDouble(DirectCast(myRows.Item("PWR"), Decimal)))
        Next

        ' Makes room for the PWR values, which are never positive. Example: PWR values of -0.2 and
        ' -0.5 give a minimum of -0.5.
        moistureGraph.GraphPane.YAxis.Scale.Min = cswsMin
        barItem = moistureGraph.GraphPane.AddBar("Plant Water Requirement", cswsPointList, Color.Black)
        ' Each bar gets a fill running from its colour to white and back.
        barItem.Bar.Fill = New Fill(Color.Red, Color.White, Color.Red)

        Dim bi = moistureGraph.GraphPane.AddBar("Effective Rainfall", dspRainfallEff, Color.Green)
        bi.Bar.Fill = New Fill(Color.Green, Color.White, Color.Green)
        Dim bi2 = moistureGraph.GraphPane.AddBar("Irrigation", dspIRR, Color.Yellow)
        bi2.Bar.Fill = New Fill(Color.Yellow, Color.White, Color.Yellow)
        ' The soil water storage is drawn as a line curve over the bars, from the CSWS column.
        Dim ci = moistureGraph.GraphPane.AddCurve("Current Soil Water Storage", dspCSWS, Color.OrangeRed)
        moistureGraph.AxisChange()
        moistureGraph.Refresh()

    End Sub

    ''' <summary>
    ''' The tooltip of a chart point: the curve's label, the point's date and its own value.
    ''' </summary>
    Private Function moistureGraph_PointValueEvent(ByVal sender As ZedGraphControl, ByVal pane As GraphPane, ByVal curve As CurveItem, ByVal iPt As Integer) As String
        ' The index works for both PointPairList and DataSourcePointList curves.
        Dim pt As PointPair = curve.Points(iPt)
        ' The X value is a ZedGraph date number shown as MM/dd/yyyy. Y is shown to two decimal
        ' places, so 1.234 appears as 1.23.
        Return curve.Label.Text & ": " & XDate.ToString(pt.X, "MM/dd/yyyy") & ", " & pt.Y.ToString("0.00")
    End Function
End Class
