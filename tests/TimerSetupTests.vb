Imports WindowsApplication1

''' <summary>The Timer Setup page and the four buttons on it, through Main1 as the program starts it.</summary>
Public Class TimerSetupTests

    ''' <summary>Shows Main1 on the Timer Setup page and returns the page.</summary>
    Private Shared Function OpenPage() As frmTimerSetup
        ' Main1 has to be shown before its Timer Setup button is clicked, and the page is then
        ' read back through the AppForms default instance rather than a new form object.
        AppForms.Main1.Show()
        AppForms.Main1.btnTimerSetup.PerformClick()
        Return AppForms.frmTimerSetup
    End Function

    <Fact>
    Public Sub EditKsValuesOpensTheEditorAndANewSpeciesSavedThereIsInKsXml()
        Ui.Run(Sub()
                   WriteSystemSetup()
                   KeepingFile("ks.xml",
                       Sub()
                           OpenPage().btnEditKs.PerformClick()
                           Dim editor = AppForms.frmPlantSpecies
                           Assert.True(editor.Visible)
                           ' The editor opens with 5 grid rows; after one species is added and
                           ' saved, ks.xml holds 6 rows and the new species sits at index 5.
                           Assert.Equal(5, editor.DataGridView1.Rows.Count)
                           editor.tbPlantSpecies.Text = "Roses"
                           Using answers As New Dialogs()
                               ' An edit not yet saved stays when a species is added.
                               editor.DataGridView1.CurrentCell = editor.DataGridView1(3, 1)
                               editor.DataGridView1.BeginEdit(True)
                               editor.DataGridView1.EditingControl.Text = "0.85"
                               editor.DataGridView1.EndEdit()
                               ' Single() throws unless GroupBox2 holds exactly one Button, so a
                               ' change to that group's buttons fails the test here instead of
                               ' clicking the wrong one.
                               editor.GroupBox2.Controls.OfType(Of Button).Single().PerformClick()
                               editor.btnSave.PerformClick()
                               Assert.Contains("File updated!", answers.All)
                           End Using
                           Dim ds As New DataSet
                           ds.ReadXml(Path.Combine(AppDir, "ks.xml"))
                           Assert.Equal(6, ds.Tables(0).Rows.Count)
                           Assert.Equal("Roses", ds.Tables(0).Rows(5).Item(0))
                           ' Item 12 is the thirteenth column, the last of the thirteen values a
                           ' row takes in the reload test below; the saved file holds it as the
                           ' text "0.5".
                           Assert.Equal("0.5", ds.Tables(0).Rows(5).Item(12))
                           ' Row 0 keeps its first species, so adding "Roses" appends it after the
                           ' existing rows instead of replacing one.
                           Assert.Equal("Cool season turf", ds.Tables(0).Rows(0).Item(0))
                           Assert.Equal("0.85", ds.Tables(0).Rows(1).Item(3))
                       End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub KsCellCheckRejectsOnePointFiveAndTenAndTakesPointEightFive()
        Ui.Run(Sub()
                   WriteSystemSetup()
                   OpenPage().btnEditKs.PerformClick()
                   Dim grid = AppForms.frmPlantSpecies.DataGridView1
                   ' The Dialogs object is declared outside the Using block so its texts and count
                   ' can still be read after it is disposed.
                   Dim answers As New Dialogs()
                   Using answers
                       For Each typed In {"1.5", "10.00", "0.85"}
                           grid.CurrentCell = grid(3, 1)
                           grid.BeginEdit(True)
                           grid.EditingControl.Text = typed
                           ' EndEdit returns False when the cell check refuses the value, so only
                           ' "0.85" should commit; "1.5" and "10.00" must both be turned back.
                           Assert.Equal(typed = "0.85", grid.EndEdit())
                       Next
                   End Using
                   Assert.Contains("No Two Decimal places", answers.All)
                   Assert.Contains("Value out of range (0.00 to 9.99)", answers.All)
                   ' Exactly two dialogs means each rejected value raised one message and the
                   ' accepted "0.85" raised none.
                   Assert.Equal(2, answers.Seen.Count)
                   ' After the two refusals and one accepted edit, the cell holds the string
                   ' "0.85".
                   Assert.Equal("0.85", grid(3, 1).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub ManualExtraTimeSavesItsHoursWithoutLosingTheStationSettings()
        Ui.Run(Sub()
                   WriteSystemSetup()
                   KeepingFile("TimerSetup.xml",
                       Sub()
                           ' Items 0 to 103 are captured before saving so the final check can show
                           ' that the manual-time save changed none of them.
                           Dim before = Enumerable.Range(0, 104).Select(Function(n) XmlItem("TimerSetup.xml", n)).ToList()
                           OpenPage().btnManualTime.PerformClick()
                           Dim manual = AppForms.frmManualTime
                           Assert.True(manual.Visible)
                           ' Index 2 is the third station, so the manual page's lblStationName3
                           ' must show the name stored in item 2.
                           Assert.Equal(before(2), manual.lblStationName3.Text)
                           manual.Hour3.Value = 2
                           manual.Min3.Value = 15
                           ' A newly created TimerSetup.xml holds "100" in item 120, so writing
                           ' 120 here shows that the manual page itself saved that item.
                           manual.txtSeasonalAdjustment.Value = 120
                           Using answers As New Dialogs()
                               manual.btnSave.PerformClick()
                               Assert.Contains("Manual / Extra Times Saved!", answers.All)
                           End Using
                           Assert.Equal("2", XmlItem("TimerSetup.xml", 108))
                           Assert.Equal("15", XmlItem("TimerSetup.xml", 109))
                           Assert.Equal("120", XmlItem("TimerSetup.xml", 120))
                           Assert.Equal(before, Enumerable.Range(0, 104).Select(Function(n) XmlItem("TimerSetup.xml", n)).ToList())
                       End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReadTimerStatusShowsTipsRainfallAndEffectiveRainForTheTipsTheTimerHolds()
        Ui.Run(Sub()
                   Using timer As New TimerStandIn("--tips", "300")
                       ' The asserted results agree with 300 tips × 0.01 = 3.00 inches of rainfall
                       ' and (3.00 − 0.05) × 80% = 2.36 inches of effective rain.
                       WriteSystemSetup("Port=" & timer.Port, "BucketCapacity=0.01", "Threshold=0.05", "EffectiveRate=80")
                       Using answers As New Dialogs()
                           OpenPage().btnReadTimerStatus.PerformClick()
                           ' A successful read must raise no dialog, so the collected text stays
                           ' empty.
                           Assert.Equal("", answers.All)
                       End Using
                       Dim results = AppForms.RainGauge
                       Assert.True(results.Visible)
                       Assert.Equal("300", results.TextBox_Tips.Text)
                       Assert.Equal("3.00", results.TextBox_Rainfall.Text)
                       Assert.Equal("2.36", results.TextBox_EffectiveRain.Text)
                       Assert.Equal("inches", results.Label_RFUnits.Text)
                       ' Only the RainGauge results form may stay open; no frmReadRainGauge form
                       ' is left behind.
                       Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is frmReadRainGauge)
                       Assert.Contains("read rain gauge: 300 tips", timer.Log)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub ReadTimerStatusReportsWhenNoTimerAnswersAndShowsNoResults()
        Ui.Run(Sub()
                   ' The port path names no device, so opening the serial port fails and the read
                   ' takes its error path.
                   WriteSystemSetup("Port=/tmp/no-such-et-port")
                   Dim page = OpenPage()
                   Using answers As New Dialogs()
                       page.btnReadTimerStatus.PerformClick()
                       Assert.Contains("Serial Port Read Error", answers.All)
                       ' Saving System Setup still succeeds right after the failed read.
                       AppForms.frmSystemSetup.btnSave.PerformClick()
                       Assert.Contains("System Setup Saved!", answers.All)
                   End Using
                   Dim open = Application.OpenForms.Cast(Of Form).ToList()
                   ' A failed read must leave neither the results form nor the read form open.
                   Assert.DoesNotContain(open, Function(f) TypeOf f Is RainGauge OrElse TypeOf f Is frmReadRainGauge)
               End Sub)
    End Sub

    <Fact>
    Public Sub TimerSetupPageShowsAndSavesTimerSetupXml()
        Ui.Run(Sub()
                   WriteSystemSetup()
                   KeepingFile("TimerSetup.xml",
                       Sub()
                           Dim page = OpenPage()
                           Assert.Equal(XmlItem("TimerSetup.xml", 0), page.txtStationName1.Text)
                           ' CDec turns the stored text into a Decimal to match the numeric
                           ' control's Value type, because Assert.Equal compares values of the
                           ' same type.
                           Assert.Equal(CDec(XmlItem("TimerSetup.xml", 9)), page.txtArea2.Value)
                           Assert.Equal(5, page.cbKs1.Items.Count)
                           page.txtStationName2.Text = "Back lawn"
                           page.chkMasterValve4.Checked = True
                           page.cbKs1.SelectedItem = "Trees"
                           Using answers As New Dialogs()
                               page.btnSave.PerformClick()
                               Assert.Contains("Timer Setup Saved!", answers.All)
                           End Using
                           Assert.Equal("Back lawn", XmlItem("TimerSetup.xml", 1))
                           ' The checked master valve box is saved as "1" in item 51, and an
                           ' unchecked box is saved as "0", as item 43 shows.
                           Assert.Equal("1", XmlItem("TimerSetup.xml", 51))
                           Assert.Equal("0", XmlItem("TimerSetup.xml", 43))
                           ' The Ks choice for station 1 is saved by its species name, in item 96.
                           Assert.Equal("Trees", XmlItem("TimerSetup.xml", 96))
                           Assert.Equal("100", XmlItem("TimerSetup.xml", 120))
                       End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub TimerSetupPageCreatesTimerSetupXmlWhenMissing()
        Ui.Run(Sub()
                   WriteSystemSetup()
                   KeepingFile("TimerSetup.xml",
                       Sub()
                           ' The file is deleted first, so opening the page has to create
                           ' TimerSetup.xml itself.
                           DeleteAppFile("TimerSetup.xml")
                           Dim page = OpenPage()
                           Dim ds As New DataSet
                           ds.ReadXml(Path.Combine(AppDir, "TimerSetup.xml"))
                           ' A new file has 121 columns, items 0 to 120, so item 120 is the last
                           ' one.
                           Assert.Equal(121, ds.Tables(0).Columns.Count)
                           Assert.Equal(page.txtStationName1.Text, XmlItem("TimerSetup.xml", 0))
                           Assert.Equal("100", XmlItem("TimerSetup.xml", 120))
                           Assert.Equal(5, page.cbKs1.Items.Count)
                       End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub CreateTableWritesTheSevenSoilsUnderTheNamesThePageLists()
        Ui.Run(Sub()
                   WriteSystemSetup()
                   KeepingFile("SoilTypes.xml",
                       Sub()
                           Dim page = OpenPage()
                           ' PerformClick raises no Click on a button that cannot be selected,
                           ' such as a hidden one, so this click goes through ClickHidden.
                           ClickHidden(page.btnCreateTable)
                           ' Each of items 0 to 6 starts with the soil name before its first
                           ' comma, and these names must match the soil list in the same order.
                           Dim names = Enumerable.Range(0, 7).Select(Function(n) XmlItem("SoilTypes.xml", n).Split(","c)(0))
                           Assert.Equal(page.cbSoilType1.Items.Cast(Of String), names)
                       End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub LoadKsDataReloadsTheKsListsFromKsXml()
        Ui.Run(Sub()
                   WriteSystemSetup()
                   KeepingFile("ks.xml",
                       Sub()
                           Dim page = OpenPage()
                           Dim ds As New DataSet
                           ds.ReadXml(Path.Combine(AppDir, "ks.xml"))
                           ' The new row takes a name plus twelve numbers, thirteen values in all,
                           ' matching the table's columns.
                           ds.Tables(0).Rows.Add("Vegetables", 0.5, 0.5, 0.5, 0.5, 0.5, 0.5, 0.5, 0.5, 0.5, 0.5, 0.5, 0.5)
                           ds.WriteXml(Path.Combine(AppDir, "ks.xml"))
                           ClickHidden(page.btnTestKsLoad)
                           ' The items are Objects, so CStr turns them into strings first; finding
                           ' "Vegetables" in cbKs8 shows the reload refilled the lists beyond the
                           ' first.
                           Assert.Contains("Vegetables", page.cbKs8.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                       End Sub)
               End Sub)
    End Sub
End Class
