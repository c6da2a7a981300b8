' Each test drives the app through Main1 the way a user would: it writes the files the pages read
' (SystemSetup, TimerSetup.xml, TEST6MB.csv, weather.csv), clicks Main1's button for a page, and
' then checks the page's fields, colours and graph curves, the files it writes, and the dialog
' texts gathered by Dialogs. ShowBalancePage and OpenGraph set up the unit code TEST6, which gives
' TEST6MB.csv its name. Every test body runs inside Ui.Run, and the balance tests also run inside
' KeepingFile for TimerSetup.xml, because they overwrite that file.
Imports System.Globalization
Imports System.Reflection
Imports WindowsApplication1

''' <summary>The Moisture Balance page and the Graphs page's Weather Graph and Moisture Graph, through Main1.</summary>
Public Class GraphAndBalanceTests

    ''' <summary>
    ''' Fixed en-US formatting keeps dates as MM/dd/yyyy and decimals with a point, whatever the
    ''' machine's culture is.
    ''' </summary>
    Private Shared ReadOnly Us As New CultureInfo("en-US")

    ''' <summary>One `MB.csv` row of 49 fields: field k (1-48) holds v + k/100.</summary>
    Private Shared Function MbRow(ByVal day As Date, ByVal v As Decimal) As String
        ' With v = 1, fields 5, 10 and 40 hold 1.05, 1.10 and 1.40. The balance tests read station
        ' n's balance from field 5n, and the moisture-graph test reads station 2's columns from
        ' fields 7 to 10 and field 42.
        Return day.ToString("MM/dd/yyyy", Us) & String.Concat(Enumerable.Range(1, 48).Select(Function(k) "," & (v + k / 100D).ToString("0.00", Us)))
    End Function

    ''' <summary>TimerSetup.xml's 121 items: stations "Lawn n", root depth 12, soil Loam (PAW 2.04, AD 1.22).</summary>
    Private Shared Sub WriteTimerSetup()
        ' Index 0-7 holds the station names, 16-23 the root depths and 72-79 the soil, and every
        ' other item is "0".
        Dim items = Enumerable.Range(0, 121).Select(Function(i) If(i < 8, "Lawn " & (i + 1), If(i >= 16 And i < 24, "12", If(i >= 72 And i < 80, "Loam", "0"))))
        WriteAppFile("TimerSetup.xml", "<TimerSetup><Settings>" & String.Concat(items.Select(Function(v, i) "<T" & i & ">" & v & "</T" & i & ">")) & "</Settings></TimerSetup>")
    End Sub

    Private Shared Function ShowBalancePage() As frmMoistureBalance
        WriteSystemSetup("UnitCode=TEST6")
        WriteTimerSetup()
        AppForms.Main1.Show()
        ' The page reads TimerSetup.xml and the MB file when it is shown, so both files must be
        ' written before this click.
        AppForms.Main1.btnMoistureBalance.PerformClick()
        Return AppForms.frmMoistureBalance
    End Function

    Private Shared Function OpenGraph(Of T As Form)(ByVal weather As Boolean) As T
        WriteSystemSetup("UnitCode=TEST6")
        AppForms.Main1.Show()
        AppForms.Main1.btnGraph.PerformClick()
        If weather Then AppForms.frmGraph.btnWeatherGraph.PerformClick() Else AppForms.frmGraph.btnMoistureGraph.PerformClick()
        ' The graph buttons open a new Form2 or Form3 window each time, so the window is found
        ' among the open forms. Single fails if none is open or if more than one is.
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    <Fact>
    Public Sub MoistureBalancePageShowsTheLastRowAndUpdateWritesAMovedTrackBar()
        Ui.Run(Sub() KeepingFile("TimerSetup.xml", Sub()
                    WriteAppFile("TEST6MB.csv", MbRow(#6/1/2024#, 0) & vbCrLf & MbRow(#6/2/2024#, 1) & vbCrLf)
                    Dim page = ShowBalancePage()
                    Assert.Equal("Lawn 3", page.LabelStn3.Text)
                    Assert.Equal("2.04", page.txtPAW1.Text)
                    Assert.Equal("1.22", page.txtAD1.Text)
                    ' The last row has v = 1, so station 1's field 5 gives 1.05, which is below AD
                    ' 1.22 and so red. Station 8's 1.40 is above AD, so it is green and TrackBar8
                    ' reads 140.
                    Assert.Equal("1.05", page.txtCSWS1.Text)
                    Assert.Equal(140, page.TrackBar8.Value)
                    Assert.Equal(Drawing.Color.Red, page.txtCSWS1.ForeColor)
                    Assert.Equal(Drawing.Color.Green, page.txtCSWS8.ForeColor)

                    page.TrackBar3.Value = 180
                    ' Setting Value does not raise Scroll, so the protected OnScroll is called
                    ' through reflection, as a drag would call it.
                    GetType(TrackBar).GetMethod("OnScroll", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(page.TrackBar3, {EventArgs.Empty})
                    Assert.Equal("1.80", page.txtCSWS3.Text)
                    Assert.Equal(Drawing.Color.Green, page.txtCSWS3.ForeColor)
                    Using answers As New Dialogs()
                        page.Button1.PerformClick()
                        Assert.Contains("Moisture Balance Updated!", answers.All)
                    End Using
                    Dim lines = File.ReadAllLines(Path.Combine(AppDir, "TEST6MB.csv"))
                    Assert.Equal(MbRow(#6/1/2024#, 0), lines(0))
                    ' Only station 3 (field 15) takes the moved 1.80. Stations 2 and 4 (fields 10
                    ' and 20) keep 1.10 and 1.20, which are written back without the trailing
                    ' zero.
                    Assert.Equal({"1.1", "1.8", "1.2"}, {10, 15, 20}.Select(Function(k) lines(1).Split(","c)(k)))
                End Sub))
    End Sub

    <Fact>
    Public Sub HiddenLoadButtonShowsTheSavedBalanceAsThePageDoes()
        Ui.Run(Sub() KeepingFile("TimerSetup.xml", Sub()
                    ' Station 7's 2.05 and station 8's 2.10 are above the stations' PAW of 2.04.
                    WriteAppFile("TEST6MB.csv", MbRow(#6/2/2024#, 1.7D) & vbCrLf)
                    Dim page = ShowBalancePage()
                    ' With v = 1.7, station 1's field 5 gives 1.75 and station 8's field 40 gives
                    ' 2.10, which is shown capped at PAW as 2.04.
                    Dim shown = {page.txtPAW1.Text, page.txtAD1.Text, page.txtCSWS1.Text, page.txtCSWS8.Text}
                    Dim adAt = page.txtAD1.Location
                    ' The box is moved and the balances are cleared so the assertions below can
                    ' show that the hidden button's load puts all of them back.
                    page.txtAD1.Location = Drawing.Point.Empty
                    page.txtCSWS1.Text = ""
                    page.txtCSWS8.Text = ""
                    Using answers As New Dialogs()
                        ' The button is hidden, so it is clicked through ClickHidden rather than
                        ' PerformClick, which does nothing on a control that cannot be selected.
                        ClickHidden(page.btnFormLoad)
                        Assert.Contains("There is a weather file", answers.All)
                    End Using
                    Assert.Equal({"2.04", "1.22", "1.75", "2.04"}, shown)
                    Assert.Equal(shown, {page.txtPAW1.Text, page.txtAD1.Text, page.txtCSWS1.Text, page.txtCSWS8.Text})
                    Assert.Equal(204, page.TrackBar8.Value)
                    Assert.Equal(adAt, page.txtAD1.Location)
                    Assert.Equal(Drawing.Color.Green, page.txtCSWS1.ForeColor)
                End Sub))
    End Sub

    <Fact>
    Public Sub UpdateReportsAFileItCannotWriteInsteadOfUpdated()
        Ui.Run(Sub() KeepingFile("TimerSetup.xml", Sub()
                    DeleteAppFile("TEST6MB.csv")
                    Dim page = ShowBalancePage()
                    ' The file is written after the page has loaded with no file. Its row has only
                    ' three fields, so Update must fail, report an error and leave the file as it
                    ' was.
                    WriteAppFile("TEST6MB.csv", "06/02/2024,1.00,0.10" & vbCrLf)
                    Using answers As New Dialogs()
                        page.Button1.PerformClick()
                        Assert.Contains("Error writing moisture balance file", answers.All)
                        Assert.DoesNotContain("Updated", answers.All)
                    End Using
                    Assert.Equal("06/02/2024,1.00,0.10", File.ReadAllText(Path.Combine(AppDir, "TEST6MB.csv")).Trim())
                End Sub))
    End Sub

    <Fact>
    Public Sub UpdateSeedsAMissingMoistureBalanceFileDatedYesterday()
        Ui.Run(Sub() KeepingFile("TimerSetup.xml", Sub()
                    DeleteAppFile("TEST6MB.csv")
                    Dim page = ShowBalancePage()
                    Assert.Equal("1.22", page.txtCSWS2.Text)
                    Using answers As New Dialogs()
                        page.Button1.PerformClick()
                        Assert.Contains("no moisture balance file", answers.All)
                    End Using
                    Dim fields = File.ReadAllLines(Path.Combine(AppDir, "TEST6MB.csv")).Single().Split(","c)
                    Assert.Equal(49, fields.Length)
                    Assert.Equal(Date.Today.AddDays(-1).ToString("MM/dd/yyyy", Us), fields(0))
                    ' With no file, station 2 shows AD 1.22, and the seeded row keeps that value
                    ' in field 10.
                    Assert.Equal("1.22", fields(10))
                End Sub))
    End Sub

    <Fact>
    Public Sub WeatherGraphTotalsARangeAndDrawsBothRainBars()
        Ui.Run(Sub()
                WriteAppFile("weather.csv", "06/01/2024,0.20,0.00,0.00,0" & vbCrLf & "06/02/2024,0.21,0.50,0.36,0" & vbCrLf &
                             "06/03/2024,0.22,1.00,0.76,0" & vbCrLf & "06/04/2024,0.23,0.10,0.04,0" & vbCrLf & "06/05/2024,0.24,2.00,1.56,0" & vbCrLf)
                Dim graph = OpenGraph(Of Form2)(True)
                graph.dpStartDate.Value = #6/2/2024#
                graph.dpEndDate.Value = #6/4/2024#
                Using answers As New Dialogs()
                    graph.tbProcessData.PerformClick()
                    Assert.Equal("", answers.All)
                End Using
                ' The range 6/2 to 6/4 spans three rows. ETo is 0.21 + 0.22 + 0.23 = 0.66, rain is
                ' 0.50 + 1.00 + 0.10 = 1.60, and effective rain is 0.36 + 0.76 + 0.04 = 1.16. The
                ' grid's first row is 6/2.
                Assert.Equal({"3", "0.66", "1.60", "1.16"}, {graph.tbDays.Text, graph.tbET.Text, graph.tbRainfall.Text, graph.tbEffRainfall.Text})
                Assert.Equal({"0.21", "0.50", "0.36"}, {1, 2, 3}.Select(Function(c) CStr(graph.grdData.Rows(0).Cells(c).FormattedValue)))
                Dim pane = graph.weatherGraph.GraphPane
                Assert.Equal(3, pane.CurveList("Rainfall").Points.Count)
                Assert.Equal(3, pane.CurveList("Effective Rainfall").Points.Count)
                ' Without the legend's swatch, green pixels are the effective-rainfall bars in front of the rainfall bars.
                pane.Legend.IsVisible = False
                Using image = CType(graph.weatherGraph.GetImage(), Drawing.Bitmap)
                    Dim green = Enumerable.Range(0, image.Width).SelectMany(Function(x) Enumerable.Range(0, image.Height).Select(Function(y) image.GetPixel(x, y))).
                        Count(Function(p) p.G > 100 And p.R < 60 And p.B < 60)
                    Assert.True(green > 50, "green pixels: " & green)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub WeatherGraphSaysWhenTheStartIsAfterTheEndOrTheFileIsMissing()
        Ui.Run(Sub()
                DeleteAppFile("weather.csv")
                Dim graph = OpenGraph(Of Form2)(True)
                Using answers As New Dialogs()
                    graph.tbProcessData.PerformClick()
                    graph.dpStartDate.Value = graph.dpEndDate.Value.AddDays(1)
                    graph.tbProcessData.PerformClick()
                    ' The missing file is reported on the first click, and the reversed dates on
                    ' the second, in that order.
                    Assert.Equal(2, answers.Seen.Count)
                    Assert.Contains("weather.csv is not in place", answers.Seen(0))
                    Assert.Contains("Start date should be less or equal end date", answers.Seen(1))
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub MoistureGraphTotalsAStationOverARangeWithOwnValueTooltips()
        Ui.Run(Sub()
                WriteAppFile("TEST6MB.csv", String.Join(vbCrLf, Enumerable.Range(0, 4).Select(Function(v) MbRow(#6/1/2024#.AddDays(v), v))))
                Dim graph = OpenGraph(Of Form3)(False)
                graph.numStation.Value = 2
                graph.dpStartDate.Value = #6/2/2024#
                graph.dpEndDate.Value = #6/4/2024#
                graph.tbProcessData.PerformClick()
                ' Rows v = 1 to 3 are in range. The negated field 7 totals -(1.07 + 2.07 + 3.07) =
                ' -6.21, field 8 totals 6.24, field 9 totals 6.27, and field 42 totals 1.42 + 2.42
                ' + 3.42 = 7.26.
                Assert.Equal({"3", "-6.21", "6.24", "6.27", "7.26"}, {graph.tbDays.Text, graph.tbPWR.Text, graph.tbEffRainfall.Text, graph.tbIRR.Text, graph.tbWaterUsed.Text})
                Assert.Equal({"-1.07", "1.08", "1.09", "1.10", "1.42"}, {1, 2, 3, 4, 5}.Select(Function(c) CStr(graph.grdData.Rows(0).Cells(c).FormattedValue)))

                ' The mouse over 06/04's irrigation bar, stacked on 3.08 of effective rain, shows its own 3.09.
                Dim pane = graph.moistureGraph.GraphPane
                ' On 06/04 (v = 3), effective rain is 3.08 and irrigation is 3.09. This point lies
                ' three quarters of the way up the irrigation bar stacked on top of it, so the hit
                ' is on that bar and not on the rain bar.
                Dim at = pane.GeneralTransform(New ZedGraph.XDate(#6/4/2024#).XLDate, 3.08 + 3.09 * 0.75, ZedGraph.CoordType.AxisXYScale)
                GetType(Control).GetMethod("OnMouseMove", BindingFlags.Instance Or BindingFlags.NonPublic).
                    Invoke(graph.moistureGraph, {New MouseEventArgs(MouseButtons.None, 0, CInt(at.X), CInt(at.Y), 0)})
                ' The point tooltip is held in a private ZedGraphControl field, so it is read
                ' through reflection. The expected text carries 3.09, the bar's own value, not the
                ' stacked top of 6.17.
                Dim tip = CType(GetType(ZedGraph.ZedGraphControl).GetField("pointToolTip", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(graph.moistureGraph), ToolTip)
                Assert.Equal("Irrigation: 06/04/2024, 3.09", tip.GetToolTip(graph.moistureGraph))
            End Sub)
    End Sub
End Class
