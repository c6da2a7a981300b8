Imports System.Reflection
Imports WindowsApplication1

''' <summary>The daily irrigation run and Get Weather Now, on files the tests write.</summary>
Public Class DailyRunTests

    ''' <summary>
    ''' Yesterday's date in the MM/dd/yyyy form that starts each row of readings.csv and
    ''' weather.csv, so the tests can compare whole rows against it.
    ''' </summary>
    Private Shared ReadOnly Yesterday As String = Date.Today.AddDays(-1).ToString("MM/dd/yyyy")

    ''' <summary>Eight ET stations on loam with known factors, and a balance row to start from.</summary>
    Private Shared Sub WriteStations()
        ' Each item is a Name=Value pair that later becomes one element under Settings; only the
        ' text between the first and second '=' is kept as the value, so no value may contain '='.
        Dim items As New List(Of String)
        ' Each template is formatted once per station, with {0} standing for 1 to 8 (Area3=1000
        ' and so on), so every station gets the same known factors.
        For Each block In {"Station{0}Name=Station {0}", "Area{0}=1000", "RootDepth{0}=6", "Flow{0}=8", "Eff{0}=75",
                           "Pump{0}=0", "Master{0}=0", "ET{0}=1", "Slope{0}=0to3", "SoilType{0}=Loam", "Kd{0}=Average",
                           "Kmc{0}=Full sun", "Ks{0}=Cool season turf"}
            For n = 1 To 8
                items.Add(String.Format(block, n))
            Next
        Next
        For n = 1 To 8
            items.Add("Hour" & n & "=0")
            items.Add("Min" & n & "=0")
        Next
        items.Add("SeasonalAdjustment=100")
        ' Turns each pair into one element, for example "Flow2=8" into <Flow2>8</Flow2>, all
        ' inside TimerSetup/Settings.
        WriteAppFile("TimerSetup.xml", "<TimerSetup><Settings>" & String.Concat(items.Select(
            Function(i) "<" & i.Split("="c)(0) & ">" & i.Split("="c)(1) & "</" & i.Split("="c)(0) & ">")) & "</Settings></TimerSetup>")
        ' Seeds the balance file with one row dated two days back: the date, then 8 groups of
        ' 0.5,0,0,0,0.5, then 8 values of 0.00. That is 1 + 40 + 8 = 49 fields, the width the
        ' tests expect on each new row.
        WriteAppFile("0A1B2CMB.csv", Date.Today.AddDays(-2).ToString("MM/dd/yyyy") &
                     String.Concat(Enumerable.Repeat(",0.5,0,0,0,0.5", 8)) & String.Concat(Enumerable.Repeat(",0.00", 8)) & vbCrLf)
        DeleteAppFile("weather.csv")
        DeleteAppFile("data.txt")
        WriteAppFile("readings.csv", Yesterday & ",0.25,0.10,0.05,OK" & vbLf)
    End Sub

    ''' <summary>Starts the program and fires the System Setup page's Timer1 at the page's run time.</summary>
    Private Shared Function RunAtRunTime(ParamArray setup() As String) As frmSystemSetup
        ' WeatherProgram comes first, and the caller's settings follow it, so a test can add Port,
        ' RainGauge or its own weather program.
        WriteSystemSetup({"WeatherProgram=" & Path.Combine(AppDir, "WeatherStandIn.exe")}.Concat(setup).ToArray())
        AppForms.Main1.Show()
        Dim page = AppForms.frmSystemSetup
        ' Puts the page's run time at the present moment, so the single tick below falls on it.
        page.DateTimePicker1.Value = Date.Now
        ' OnTick is not public, so it is called through reflection to raise Timer1's Tick once,
        ' without waiting for its interval.
        GetType(Timer).GetMethod("OnTick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(page.Timer1, {EventArgs.Empty})
        Return page
    End Function

    Private Shared Function AppLines(ByVal name As String) As String()
        Return File.ReadAllLines(Path.Combine(AppDir, name))
    End Function

    Private Shared Function WaitWindowsOpen() As Boolean
        ' True while either wait window is open. The tests use it to check that a run left no
        ' window behind.
        Return Application.OpenForms.Cast(Of Form).Any(Function(f) TypeOf f Is MessageForm OrElse TypeOf f Is MessageForm2)
    End Function

    <Fact>
    Public Sub RunAtTheRunTimeAppendsTheDayAndSendsProgramsOnceADay()
        Ui.Run(Sub()
                   WriteStations()
                   Using timer As New TimerStandIn(), answers As New Dialogs()
                       RunAtRunTime("Port=" & timer.Port)
                       timer.WaitFor("wrote program C")
                       Assert.Equal({Yesterday & ",0.25,0.10,0.05,OK"}, AppLines("weather.csv"))
                       Dim balance = AppLines("0A1B2CMB.csv")
                       Assert.Equal(2, balance.Length)
                       Assert.Equal(49, balance(1).Split(","c).Length)
                       Assert.Equal(Date.Today.ToString("MM/dd/yyyy"), balance(1).Split(","c)(0))
                       Assert.Single(timer.Frames(&H20))
                       For Each program As Byte In {&H14, &H15, &H16}
                           ' Commands 0x14 to 0x16 write programs A to C. Each frame is 3 unit
                           ' bytes, the command, a length and 39 program bytes: 5 + 39 = 45.
                           Assert.Equal(45, Assert.Single(timer.Frames(program)).Length)
                       Next
                       Assert.False(WaitWindowsOpen())
                       Assert.Equal("", answers.All)

                       ' A second tick on the same day must change nothing: weather.csv keeps one
                       ' row, the balance file is unchanged and no second program A frame arrives.
                       AppForms.frmSystemSetup.DateTimePicker1.Value = Date.Now
                       GetType(Timer).GetMethod("OnTick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(AppForms.frmSystemSetup.Timer1, {EventArgs.Empty})
                       Pump(500)
                       Assert.Single(AppLines("weather.csv"))
                       Assert.Equal(balance, AppLines("0A1B2CMB.csv"))
                       Assert.Single(timer.Frames(&H14))
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub InstalledRainGaugeReplacesTheDaysRainAndIsReset()
        Ui.Run(Sub()
                   WriteStations()
                   Using timer As New TimerStandIn("--tips", "300"), answers As New Dialogs()
                       RunAtRunTime("Port=" & timer.Port, "RainGauge=1", "Interval=False", "Weekly=True")
                       timer.WaitFor("reset rain gauge")
                       Dim row = AppLines("weather.csv").Single().Split(","c)
                       ' The gauge's 300 tips give rain of 3, replacing the 0.10 in readings.csv,
                       ' which makes 0.01 per tip.
                       Assert.Equal(3D, CDec(row(2)))
                       Assert.Equal(2.36D, CDec(row(3)))
                       ' Field 3 of the new balance row carries the same effective rain, 2.36
                       ' rather than the 0.05 in readings.csv.
                       Assert.Equal(2.36D, CDec(AppLines("0A1B2CMB.csv")(1).Split(","c)(3)))
                       Assert.Equal("", answers.All)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub DayWithoutWateringWritesTheDayAndSendsNothing()
        Ui.Run(Sub()
                   WriteStations()
                   Using timer As New TimerStandIn(), answers As New Dialogs()
                       ' Weekly watering instead of interval watering gives a day on which nothing
                       ' is sent, yet the day is still written.
                       RunAtRunTime("Port=" & timer.Port, "Interval=False", "Weekly=True")
                       Pump(500)
                       Assert.Equal({Yesterday & ",0.25,0.10,0.05,OK"}, AppLines("weather.csv"))
                       Assert.Equal(49, AppLines("0A1B2CMB.csv")(1).Split(","c).Length)
                       Assert.DoesNotContain(" got ", timer.Log)
                       Assert.False(WaitWindowsOpen())
                       Assert.Equal("", answers.All)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub AnUnusedStationWithNoFlowSoilOrSlopeIsScheduledByBothPaths()
        Ui.Run(Sub()
                   WriteStations()
                   Dim setup = File.ReadAllText(Path.Combine(AppDir, "TimerSetup.xml"))
                   ' Station 1 loses ET, flow, soil type and slope, leaving those elements empty,
                   ' to check that both paths still schedule it.
                   WriteAppFile("TimerSetup.xml", setup.Replace("<ET1>1</ET1>", "<ET1>0</ET1>").Replace("<Flow1>8</Flow1>", "<Flow1>0</Flow1>").
                                Replace("<SoilType1>Loam</SoilType1>", "<SoilType1></SoilType1>").Replace("<Slope1>0to3</Slope1>", "<Slope1></Slope1>"))
                   ' Kept so that the second path starts from the same one-row balance file as the
                   ' first.
                   Dim seed = AppLines("0A1B2CMB.csv")
                   Using timer As New TimerStandIn(), answers As New Dialogs()
                       RunAtRunTime("Port=" & timer.Port)
                       timer.WaitFor("wrote program C")
                       Assert.Equal("", answers.All)
                   End Using
                   ' Restoring both files lets Get Weather Now write the day from the same start
                   ' as the timed run.
                   DeleteAppFile("weather.csv")
                   File.WriteAllLines(Path.Combine(AppDir, "0A1B2CMB.csv"), seed)
                   Using timer As New TimerStandIn(), answers As New Dialogs()
                       WriteSystemSetup("Port=" & timer.Port, "WeatherProgram=" & Path.Combine(AppDir, "WeatherStandIn.exe"))
                       AppForms.frmSystemSetup.btnWeatherAccess.PerformClick()
                       timer.WaitFor("wrote program C")
                       Assert.Equal("", answers.All)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub AWeatherProgramThatCannotStartLeavesTheDayUnwritten()
        Ui.Run(Sub()
                   WriteStations()
                   ' A data.txt from another date stays in place. Because the weather program
                   ' cannot start, this row must never reach weather.csv.
                   WriteAppFile("data.txt", "01/02/2020,0.30,0.20,0.10,OK" & vbCrLf)
                   Using answers As New Dialogs()
                       RunAtRunTime("WeatherProgram=" & Path.Combine(AppDir, "NoSuchWeather.exe"))
                       Pump(500)
                       Assert.False(WaitWindowsOpen())
                       ' On the same missing program, Get Weather Now shows exactly one dialog,
                       ' while the timed run above showed none.
                       AppForms.frmSystemSetup.btnWeatherAccess.PerformClick()
                       Assert.Single(answers.Seen)
                   End Using
                   ' Neither path writes the day: weather.csv is never created, and the balance
                   ' file keeps only its seed row.
                   Assert.False(File.Exists(Path.Combine(AppDir, "weather.csv")))
                   Assert.Single(AppLines("0A1B2CMB.csv"))
               End Sub)
    End Sub

    <Fact>
    Public Sub KsFileWithWindowsLineEndsAndAFinalNewlineIsReadByTheTimerSetupPageAndGetWeatherNow()
        Ui.Run(Sub() KeepingFile("ks.csv", Sub()
                   WriteStations()
                   ' Rewrites ks.csv with CRLF line ends and a final CRLF, which is the case this
                   ' test checks.
                   WriteAppFile("ks.csv", String.Join(vbCrLf, File.ReadAllLines(Path.Combine(AppDir, "ks.csv"))) & vbCrLf)
                   Using timer As New TimerStandIn(), answers As New Dialogs()
                       WriteSystemSetup("Port=" & timer.Port, "WeatherProgram=" & Path.Combine(AppDir, "WeatherStandIn.exe"))
                       AppForms.Main1.Show()
                       AppForms.Main1.btnTimerSetup.PerformClick()
                       Dim page = AppForms.frmTimerSetup
                       ' Clearing the list first means the count below comes only from loading the
                       ' form data.
                       page.cbKs1.Items.Clear()
                       ClickHidden(page.btnLoadFormData)
                       ' Five Ks entries are expected; the final newline must not add a sixth.
                       Assert.Equal(5, page.cbKs1.Items.Count)
                       Assert.Equal("Cool season turf", page.cbKs1.SelectedItem)
                       AppForms.frmSystemSetup.btnWeatherAccess.PerformClick()
                       timer.WaitFor("wrote program C")
                       Assert.Equal("", answers.All)
                   End Using
               End Sub))
    End Sub

    <Fact>
    Public Sub GetWeatherNowUpdatesTheDayAndSendsPrograms()
        Ui.Run(Sub()
                   WriteStations()
                   Using timer As New TimerStandIn(), answers As New Dialogs()
                       WriteSystemSetup("Port=" & timer.Port, "WeatherProgram=" & Path.Combine(AppDir, "WeatherStandIn.exe"))
                       AppForms.Main1.Show()
                       AppForms.frmSystemSetup.btnWeatherAccess.PerformClick()
                       timer.WaitFor("wrote program C")
                       Assert.Equal({Yesterday & ",0.25,0.10,0.05,OK"}, AppLines("weather.csv"))
                       Dim row = AppLines("0A1B2CMB.csv")(1).Split(","c)
                       Assert.Equal(49, row.Length)
                       Assert.Equal(Date.Today.ToString("MM/dd/yyyy"), row(0))
                       ' With no rain gauge set, the effective rain 0.05 comes straight from the
                       ' readings.csv row.
                       Assert.Equal(0.05D, CDec(row(3)))
                       Assert.Equal("", answers.All)
                   End Using
               End Sub)
    End Sub
End Class
