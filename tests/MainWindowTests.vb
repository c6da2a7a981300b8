Imports WindowsApplication1

''' <summary>Start, pages, tray, log and the System Setup page, through Main1 as the program starts it.</summary>
Public Class MainWindowTests

    Private Shared Function PageShown(ByVal main As Main1) As Control
        Return main.SplitContainer1.Panel2.Controls(0)
    End Function

    <Fact>
    Public Sub StartShowsSystemSetupPageArmsMidnightTimerAndWritesMissingSetup()
        Ui.Run(Sub()
                   DeleteAppFile("SystemSetup.xml")
                   Dim main = AppForms.Main1
                   main.Show()
                   Pump(200)
                   Assert.Same(AppForms.frmSystemSetup.Panel1, PageShown(main))
                   Assert.False(main.btnSystemSetup.Enabled)
                   Assert.True(main.MidNightTimer.Enabled)
                   Dim untilMidnight = Date.Today.AddDays(1) - Date.Now
                   Assert.InRange(main.MidNightTimer.Interval, untilMidnight.TotalMilliseconds - 5000, untilMidnight.TotalMilliseconds + 5000)
                   Assert.Equal("COM1", XmlItem("SystemSetup.xml", 5))
                   Assert.Equal("05:00", XmlItem("SystemSetup.xml", 25))
                   Dim ds As New DataSet
                   ds.ReadXml(Path.Combine(AppDir, "SystemSetup.xml"))
                   Assert.Equal(30, ds.Tables(0).Columns.Count)
               End Sub)
    End Sub

    ''' <summary>The WM_STATE of each window titled ET Basic that the desktop's window manager keeps.</summary>
    Private Shared Function DesktopStates() As String()
        Return Xprop("-root _NET_CLIENT_LIST").Split("#"c).Last().Split(","c).
            Select(Function(id) Xprop("-id " & id.Trim() & " WM_NAME WM_STATE")).
            Where(Function(p) p.Contains("""ET Basic""")).
            Select(Function(p) Text.RegularExpressions.Regex.Match(p, "window state: (\w+)").Groups(1).Value).ToArray()
    End Function

    Private Shared Function Xprop(ByVal args As String) As String
        Using p = Process.Start(New ProcessStartInfo("xprop", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Return p.StandardOutput.ReadToEnd()
        End Using
    End Function

    ''' <summary>On a desktop as a user has it: icewm, Debian's, manages the windows and holds the tray.</summary>
    <Fact>
    Public Sub AutoRunStartsMinimisedOnTheAboutPageAndTrayOpenBringsItBack()
        Ui.Run(Sub()
                   WriteSystemSetup()
                   WindowsApplication1.My.MySettings.Default.AutoRun = True
                   Dim icewm = Process.Start(New ProcessStartInfo("icewm") With {.UseShellExecute = False})
                   Dim main = AppForms.Main1
                   Try
                       Dim stopAt = DateTime.Now.AddSeconds(10)
                       While Not Xprop("-root _NET_SUPPORTING_WM_CHECK").Contains("window id") AndAlso DateTime.Now < stopAt
                           Pump(100)
                       End While
                       main.Show()
                       Pump(1500)
                       Assert.Same(AppForms.frmAbout.Panel1, PageShown(main))
                       Assert.False(main.ShowInTaskbar)
                       Assert.True(main.TaskBarIcon.Visible)
                       Assert.Contains("ET Basic", AppForms.frmAbout.lblName.Text)
                       Assert.StartsWith("Version ", AppForms.frmAbout.lblVersion.Text)
                       Assert.Equal({"Iconic"}, DesktopStates())

                       ' A click on the tray menu's Open item raises the menu's ItemClicked, then the item's Click.
                       GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                           Invoke(main.TaskBarMenu, {New ToolStripItemClickedEventArgs(main.mnuOpen)})
                       main.mnuOpen.PerformClick()
                       Pump(1500)
                       Assert.Equal({"Normal"}, DesktopStates())
                       Assert.True(main.ShowInTaskbar)
                       Assert.Same(AppForms.frmSystemSetup.Panel1, PageShown(main))
                   Finally
                       WindowsApplication1.My.MySettings.Default.AutoRun = False
                       ' Under Mono the tray icon is not among the form's components, so the form's Dispose leaves
                       ' it in icewm's tray, where its finalizer would wait forever for the test thread.
                       main.TaskBarIcon.Dispose()
                       icewm.Kill()
                       icewm.WaitForExit()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub EachPageButtonShowsItsPage()
        Ui.Run(Sub()
                   WriteSystemSetup()
                   Dim main = AppForms.Main1
                   main.Show()
                   Using New Dialogs()
                       main.btnTimerSetup.PerformClick()
                       Assert.Same(AppForms.frmTimerSetup.Panel1, PageShown(main))
                       main.btnMoistureBalance.PerformClick()
                       Assert.Same(AppForms.frmMoistureBalance.Panel1, PageShown(main))
                       main.btnGraph.PerformClick()
                       Assert.Same(AppForms.frmGraph.Panel1, PageShown(main))
                       main.btnTimerInterface.PerformClick()
                       Assert.Same(AppForms.frmTimerInterface.Panel1, PageShown(main))
                       main.btnAbout.PerformClick()
                       Assert.Same(AppForms.frmAbout.Panel1, PageShown(main))
                       main.btnSystemSetup.PerformClick()
                       Assert.Same(AppForms.frmSystemSetup.Panel1, PageShown(main))
                       Assert.False(main.btnSystemSetup.Enabled)
                       Assert.True(main.btnAbout.Enabled)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub ClosePromptYesKeepsRunningInTheTrayAndNoEnds()
        Ui.Run(Sub()
                   WriteSystemSetup()
                   Dim main = AppForms.Main1
                   main.Show()
                   Using answers As New Dialogs("Yes")
                       main.Close()
                       Pump(200)
                   End Using
                   Assert.False(main.IsDisposed)
                   Assert.False(main.ShowInTaskbar)
                   Assert.True(main.TaskBarIcon.Visible)
                   Assert.Same(AppForms.frmAbout.Panel1, PageShown(main))
                   ' A tray icon left undisposed keeps the program's process from ending on a desktop.
                   Dim iconDisposed = False
                   AddHandler main.TaskBarIcon.Disposed, Sub() iconDisposed = True
                   Using answers As New Dialogs("No")
                       main.Close()
                       Pump(200)
                       Assert.Contains("leave the application running", answers.All)
                   End Using
                   Assert.True(main.IsDisposed)
                   Assert.True(iconDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub WriteLogFileStartsTheLogThenAppends()
        Ui.Run(Sub()
                   DeleteAppFile("ET_Log.txt")
                   AppForms.Main1.WriteLogFile("first")
                   AppForms.Main1.WriteLogFile("second")
                   Dim lines = File.ReadAllLines(Path.Combine(AppDir, "ET_Log.txt"))
                   Assert.Equal(3, lines.Length)
                   Assert.Contains("START OF NEW LOG FILE", lines(0))
                   Assert.EndsWith(" --> first", lines(1))
                   Assert.EndsWith(" --> second", lines(2))
               End Sub)
    End Sub

    <Fact>
    Public Sub SystemSetupPageShowsTheFileAndSavesAnEdit()
        Ui.Run(Sub()
                   WriteSystemSetup("UnitCode=123ABC", "Port=/tmp/ttyET", "OddDays=True", "Interval=False", "Skip31st=1",
                                    "Tuesday=1", "StartHour=6", "StartMinute=30", "WeatherProgram=/opt/weather.exe",
                                    "RunTime=23:15", "Threshold=0.10", "RainGauge=1")
                   Dim main = AppForms.Main1
                   main.Show()
                   Dim page = AppForms.frmSystemSetup
                   Assert.Equal("123ABC", page.txtUnitCode.Text)
                   Assert.Equal("/tmp/ttyET", page.txtPort.Text)
                   Assert.True(page.rdoOdd.Checked)
                   Assert.False(page.rdoInterval.Checked)
                   Assert.True(page.chkSkip31.Checked)
                   Assert.True(page.chkTuesday.Checked)
                   Assert.False(page.chkMonday.Checked)
                   Assert.Equal(6D, page.numStartHour.Value)
                   Assert.Equal("/opt/weather.exe", page.TextBox1.Text)
                   Assert.Equal("23:15", Format(page.DateTimePicker1.Value, "HH:mm"))
                   Assert.Equal(0.1D, page.Numeric_Threshold.Value)
                   Assert.True(page.chkRainGauge.Checked)

                   page.rdoWeekly.Checked = True
                   page.chkSaturday.Checked = True
                   page.numDelaySeconds.Value = 45
                   Using answers As New Dialogs()
                       page.btnSave.PerformClick()
                       Assert.Contains("Saved", answers.All)
                   End Using
                   Assert.Equal("True", XmlItem("SystemSetup.xml", 12))
                   Assert.Equal("False", XmlItem("SystemSetup.xml", 7))
                   Assert.Equal("1", XmlItem("SystemSetup.xml", 19))
                   Assert.Equal("45", XmlItem("SystemSetup.xml", 23))
                   Assert.Equal("123ABC", XmlItem("SystemSetup.xml", 4))
                   Assert.Equal("23:15", XmlItem("SystemSetup.xml", 25))
                   Assert.Equal("1", XmlItem("SystemSetup.xml", 29))
               End Sub)
    End Sub
End Class
