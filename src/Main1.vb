' Main window of the application: a column of buttons switches the right-hand pane of
' SplitContainer1 between the Panel1 controls borrowed from other forms. Whichever button is
' current is disabled and drawn flat while the rest are re-enabled and drawn standard. Load shows
' the system setup panel and starts a midnight timer that refreshes that panel once a day and
' re-arms itself. With the AutoRun setting on, Load shows the About panel and the tray icon, and
' Shown arms a one-shot timer that minimises the window into the tray. Closing by the user can
' hide to the tray instead, and the tray menu restores the window or exits. WriteLogFile appends
' timestamped lines to a log beside the executable.
Imports System.IO
Imports System.Reflection
Public Class Main1

    ''' <summary>
    ''' One-shot timer for the AutoRun minimise: only Main1_Shown enables it and its Tick disables
    ''' it again, and the 1 ms interval makes it fire as soon as the message loop runs after the
    ''' window is shown.
    ''' </summary>
    Private WithEvents AutoRunTimer As New Timer With {.Interval = 1}

    ''' <summary>
    ''' Appends one line to ET_Log.txt. Both branches open the writer in append mode, so the only
    ''' difference is the header line written when the file did not yet exist. LogString has no
    ''' declared type and is taken as Object.
    ''' </summary>
    Public Sub WriteLogFile(ByVal LogString)
        ' The log always lives in the folder of the running assembly, not the current working
        ' directory.
        Dim strDir As String = IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location)
        Dim FileToWrite As String = "ET_Log.txt"
        Dim DateNow As String
        Dim TodaysDate As Date
        ' HH gives a 24-hour hour, yet tt still appends the AM/PM designator, and fff adds
        ' milliseconds.
        DateNow = Format(DateTime.Now, "MM/dd/yyyy HH:mm:ss.fff tt")
        TodaysDate = DateTime.Now()
        'Check to see if log file exists 
        If File.Exists(strDir + "\ET_Log.txt") = True Then
            'True file exists, append to file

            Dim myWriter As New System.IO.StreamWriter(strDir + "\" + FileToWrite, True)
            'True append string to existing file 
            myWriter.WriteLine(DateNow + " --> " + LogString)
            myWriter.Close()
        Else
            'No file, create new file and add updated string
            Dim myWriter As New System.IO.StreamWriter(strDir + "\" + FileToWrite, True)
            ' Written only on the first write after the log file is missing, marking where a new
            ' log starts.
            myWriter.WriteLine(DateNow + " ----- START OF NEW LOG FILE FOR ET BASIC -----")
            myWriter.WriteLine(DateNow + " --> " + LogString)
            myWriter.Close()
        End If
    End Sub

    Public Sub SerialPortSetup()

    End Sub

    ''' <summary>
    ''' Every navigation handler follows the same pattern: disable the chosen button so it cannot be
    ''' clicked again, flatten it as the visible marker, restore the others, then move the target
    ''' form's Panel1 into the right pane.
    ''' </summary>
    Private Sub btnSystemSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSystemSetup.Click
        btnSystemSetup.Enabled = False
        btnTimerSetup.Enabled = True
        btnMoistureBalance.Enabled = True
        btnGraph.Enabled = True
        btnTimerInterface.Enabled = True
        btnAbout.Enabled = True

        btnSystemSetup.FlatStyle = Windows.Forms.FlatStyle.Flat
        btnTimerSetup.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnMoistureBalance.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnGraph.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnTimerInterface.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnAbout.FlatStyle = Windows.Forms.FlatStyle.Standard

        ' Clear detaches the panel shown before without disposing it, so it can be added back on a
        ' later click.
        SplitContainer1.Panel2.Controls.Clear()
        SplitContainer1.Panel2.Controls.Add(frmSystemSetup.Panel1)

        ' Refresh runs after the panel is placed, so the values shown are reloaded each time this
        ' view is opened.
        frmSystemSetup.UpDateSetUpForm()

    End Sub

    Private Sub btnTimerSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimerSetup.Click

        btnTimerSetup.Enabled = False
        btnMoistureBalance.Enabled = True
        btnGraph.Enabled = True
        btnTimerInterface.Enabled = True
        btnSystemSetup.Enabled = True
        btnAbout.Enabled = True

        btnSystemSetup.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnTimerSetup.FlatStyle = Windows.Forms.FlatStyle.Flat
        btnMoistureBalance.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnGraph.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnTimerInterface.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnAbout.FlatStyle = Windows.Forms.FlatStyle.Standard

        SplitContainer1.Panel2.Controls.Clear()
        ' Adding Panel1 here moves it out of its own form and into this window.
        SplitContainer1.Panel2.Controls.Add(frmTimerSetup.Panel1)

        frmTimerSetup.UpDateTimerSetupForm()

    End Sub

    Private Sub btnMoistureBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoistureBalance.Click

        btnTimerSetup.Enabled = True
        btnMoistureBalance.Enabled = False
        btnGraph.Enabled = True
        btnTimerInterface.Enabled = True
        btnSystemSetup.Enabled = True
        btnAbout.Enabled = True

        btnSystemSetup.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnTimerSetup.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnMoistureBalance.FlatStyle = Windows.Forms.FlatStyle.Flat
        btnGraph.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnTimerInterface.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnAbout.FlatStyle = Windows.Forms.FlatStyle.Standard

        SplitContainer1.Panel2.Controls.Clear()
        SplitContainer1.Panel2.Controls.Add(frmMoistureBalance.Panel1)

        frmMoistureBalance.UpDateMoistureBalanceForm()

    End Sub

    Private Sub btnTimerInterface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimerInterface.Click

        btnTimerSetup.Enabled = True
        btnMoistureBalance.Enabled = True
        btnGraph.Enabled = True
        btnTimerInterface.Enabled = False
        btnSystemSetup.Enabled = True
        btnAbout.Enabled = True

        btnSystemSetup.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnTimerSetup.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnMoistureBalance.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnGraph.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnTimerInterface.FlatStyle = Windows.Forms.FlatStyle.Flat
        btnAbout.FlatStyle = Windows.Forms.FlatStyle.Standard

        SplitContainer1.Panel2.Controls.Clear()
        ' Unlike the setup views, this panel gets no refresh call when shown.
        SplitContainer1.Panel2.Controls.Add(frmTimerInterface.Panel1)


    End Sub

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click

        btnTimerSetup.Enabled = True
        btnMoistureBalance.Enabled = True
        btnGraph.Enabled = True
        btnTimerInterface.Enabled = True
        btnSystemSetup.Enabled = True
        btnAbout.Enabled = False

        btnSystemSetup.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnTimerSetup.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnMoistureBalance.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnGraph.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnTimerInterface.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnAbout.FlatStyle = Windows.Forms.FlatStyle.Flat

        SplitContainer1.Panel2.Controls.Clear()
        SplitContainer1.Panel2.Controls.Add(frmAbout.Panel1)

    End Sub

    ''' <summary>
    ''' Startup path: system setup view first, then the midnight timer, then a refresh of that view.
    ''' btnGraph is not touched before the AutoRun branch and keeps its designer state.
    ''' </summary>
    Private Sub Main1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        btnSystemSetup.Enabled = False
        btnTimerSetup.Enabled = True
        btnMoistureBalance.Enabled = True
        btnTimerInterface.Enabled = True
        btnAbout.Enabled = True

        btnSystemSetup.FlatStyle = Windows.Forms.FlatStyle.Flat
        btnTimerSetup.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnMoistureBalance.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnTimerInterface.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnAbout.FlatStyle = Windows.Forms.FlatStyle.Standard

        SplitContainer1.Panel2.Controls.Clear()
        SplitContainer1.Panel2.Controls.Add(frmSystemSetup.Panel1)

        ' Arms the daily refresh before the first refresh of the setup panel.
        StartTimer()

        frmSystemSetup.UpDateSetUpForm()

        ' AutoRun replaces the start view with About and shows the tray icon; the minimise itself
        ' is left to Main1_Shown and AutoRunTimer.
        If My.Settings.AutoRun = True Then

            btnTimerSetup.Enabled = True
            btnMoistureBalance.Enabled = True
            btnGraph.Enabled = True
            btnTimerInterface.Enabled = True
            btnSystemSetup.Enabled = True
            btnAbout.Enabled = False

            btnSystemSetup.FlatStyle = Windows.Forms.FlatStyle.Standard
            btnTimerSetup.FlatStyle = Windows.Forms.FlatStyle.Standard
            btnMoistureBalance.FlatStyle = Windows.Forms.FlatStyle.Standard
            btnGraph.FlatStyle = Windows.Forms.FlatStyle.Standard
            btnTimerInterface.FlatStyle = Windows.Forms.FlatStyle.Standard
            btnAbout.FlatStyle = Windows.Forms.FlatStyle.Flat

            SplitContainer1.Panel2.Controls.Clear()
            SplitContainer1.Panel2.Controls.Add(frmAbout.Panel1)

            TaskBarIcon.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' The AutoRun start minimises the window at the timer's first tick after it is shown: under
    ''' Mono a window manager ignores a minimise made before the window is mapped. Shown comes once,
    ''' where Load comes again each time ShowInTaskbar recreates the window.
    ''' </summary>
    Private Sub Main1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Arms the one-shot minimise only when AutoRun is set; otherwise the window stays as
        ' shown.
        AutoRunTimer.Enabled = My.Settings.AutoRun
    End Sub

    Private Sub AutoRunTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoRunTimer.Tick
        ' Disabled first so the minimise happens once even though the interval is 1 ms.
        AutoRunTimer.Enabled = False
        Me.WindowState = FormWindowState.Minimized
        ' Removing the taskbar button leaves the tray icon, made visible in Load, as the way back.
        Me.ShowInTaskbar = False
    End Sub

    Private Sub Main1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' AndAlso short-circuits, so the question is asked only when the close was not caused by a
        ' system shutdown or Application.Exit; those two always fall to the Else branch and the
        ' form closes.
        If e.CloseReason <> CloseReason.WindowsShutDown AndAlso e.CloseReason <> CloseReason.ApplicationExitCall AndAlso _
           MessageBox.Show("Do you want to leave the application running in the background?", "ET Basic says", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            btnTimerSetup.Enabled = True
            btnMoistureBalance.Enabled = True
            btnGraph.Enabled = True
            btnTimerInterface.Enabled = True
            btnSystemSetup.Enabled = True
            btnAbout.Enabled = False

            btnSystemSetup.FlatStyle = Windows.Forms.FlatStyle.Standard
            btnTimerSetup.FlatStyle = Windows.Forms.FlatStyle.Standard
            btnMoistureBalance.FlatStyle = Windows.Forms.FlatStyle.Standard
            btnGraph.FlatStyle = Windows.Forms.FlatStyle.Standard
            btnTimerInterface.FlatStyle = Windows.Forms.FlatStyle.Standard
            btnAbout.FlatStyle = Windows.Forms.FlatStyle.Flat

            SplitContainer1.Panel2.Controls.Clear()
            SplitContainer1.Panel2.Controls.Add(frmAbout.Panel1)

            ' Cancelling keeps the form and its timers alive; the window is only hidden to the
            ' tray, showing About.
            e.Cancel = True
            Me.WindowState = FormWindowState.Minimized
            Me.ShowInTaskbar = False
            TaskBarIcon.Visible = True

        Else
            ' Under Mono the tray icon is not among the form's components, so it is disposed here,
            ' where the form really closes; left in a desktop's tray, its finalizer stops the
            ' program from ending.
            TaskBarIcon.Dispose()
        End If
    End Sub

    Private Sub TaskBarMenu_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TaskBarMenu.Opening

    End Sub

    ''' <summary>
    ''' Items are matched by Name. Clicking Open also fires mnuOpen_Click, so the window is restored
    ''' here and the system setup view is reset there.
    ''' </summary>
    Private Sub taskBarMenu_ItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles TaskBarMenu.ItemClicked
        If e.ClickedItem.Name = mnuOpen.Name Then
            Me.WindowState = FormWindowState.Normal
            Me.ShowInTaskbar = True
        ElseIf e.ClickedItem.Name = mnuClose.Name Then
            ' Application.Exit then raises FormClosing with ApplicationExitCall, so no question is
            ' asked.
            TaskBarIcon.Dispose()
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' The timer is re-armed rather than left running, because its interval is recomputed from the
    ''' current time for each day.
    ''' </summary>
    Private Sub MidNightTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MidNightTimer.Tick
        MidNightTimer.Enabled = False
        frmSystemSetup.UpDateSetUpForm()
        StartTimer()
    End Sub

    ''' <summary>
    ''' Sets MidNightTimer to fire at the next midnight. TimeString and the literal both become
    ''' Dates on the same default day, so DateDiff gives the seconds left until 23:59:59, and one
    ''' more second reaches midnight. Example: at 23:00:00 DateDiff gives 3599, plus 1 is 3600, so
    ''' the interval is 3,600,000 ms. At 00:00:00 it is 86,400,000 ms, which still fits in Integer.
    ''' </summary>
    Private Sub StartTimer()
        Dim secondsToMidnight As Integer
        Dim TimeNow As Date
        Dim LongTimeDifference As Long
        TimeNow = TimeString
        LongTimeDifference = DateDiff("s", TimeNow, "11:59:59 PM")
        secondsToMidnight = LongTimeDifference + 1
        ' Disabling before setting the interval and enabling again restarts the countdown from now
        ' instead of continuing an older one.
        MidNightTimer.Enabled = False
        MidNightTimer.Interval = 1000 * secondsToMidnight
        MidNightTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Same navigation pattern as the other buttons, showing the graph form's panel with no refresh
    ''' call.
    ''' </summary>
    Private Sub btnGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGraph.Click

        btnSystemSetup.Enabled = True
        btnTimerSetup.Enabled = True
        btnMoistureBalance.Enabled = True
        btnGraph.Enabled = False
        btnTimerInterface.Enabled = True
        btnAbout.Enabled = True


        btnSystemSetup.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnTimerSetup.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnMoistureBalance.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnGraph.FlatStyle = Windows.Forms.FlatStyle.Flat
        btnTimerInterface.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnAbout.FlatStyle = Windows.Forms.FlatStyle.Standard

        SplitContainer1.Panel2.Controls.Clear()
        SplitContainer1.Panel2.Controls.Add(frmGraph.Panel1)

    End Sub

    ''' <summary>
    ''' Runs with the tray menu's ItemClicked handler and always returns the restored window to the
    ''' system setup view, refreshed.
    ''' </summary>
    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click


        btnSystemSetup.Enabled = False
        btnTimerSetup.Enabled = True
        btnMoistureBalance.Enabled = True
        btnGraph.Enabled = True
        btnTimerInterface.Enabled = True
        btnAbout.Enabled = True

        btnSystemSetup.FlatStyle = Windows.Forms.FlatStyle.Flat
        btnTimerSetup.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnMoistureBalance.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnGraph.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnTimerInterface.FlatStyle = Windows.Forms.FlatStyle.Standard
        btnAbout.FlatStyle = Windows.Forms.FlatStyle.Standard

        SplitContainer1.Panel2.Controls.Clear()
        SplitContainer1.Panel2.Controls.Add(frmSystemSetup.Panel1)
        frmSystemSetup.UpDateSetUpForm()
    End Sub

End Class
