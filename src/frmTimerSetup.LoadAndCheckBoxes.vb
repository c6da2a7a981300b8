' Fills this setup form for eight stations from saved files beside the running assembly, and keeps
' each station's check boxes consistent. The load handler reads TimerSetup.xml into a DataSet and
' copies the 120 cells of the first row of its first table into controls by fixed position. The
' cells come in blocks of eight, one cell per station, and end with hour and minute pairs placed
' on frmManualTime. Between the Kmc and Ks blocks it rebuilds the eight Ks combo lists from
' ks.csv, so those lists are filled before the saved Ks values are selected. The CheckedChanged
' handlers clear a station's master valve when its pump start is checked, and the reverse, and
' they draw checked boxes in green.
Imports System.Xml
Imports System.IO


Partial Public Class frmTimerSetup
    Inherits System.Windows.Forms.Form
#Region "Form Code"

    ''' <summary>
    ''' Each cell index is block * 8 + (station - 1). The blocks are names 0–7, area 8–15, root
    ''' depth 16–23, flow 24–31, efficiency 32–39, pump start 40–47, master valve 48–55, ET 56–63,
    ''' slope 64–71, soil type 72–79, Kd 80–87, Kmc 88–95 and Ks 96–103, followed by manual times
    ''' 104–119. For example, station 3's flow is 24 + 2 = 26. Nothing is looked up by column name,
    ''' so the saved file must keep this exact column order.
    ''' </summary>
    Private Sub btnLoadFormData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadFormData.Click

        ' TimerSetup.xml, SoilTypes.xml and ks.csv are all looked for in the folder that holds the
        ' executing assembly, not in the current working directory.
        Dim path As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)

        ' XmlReader.Create opens the file right away, so if either XML file is missing it throws
        ' here, before any control on the form is changed.
        Dim timerSetupReader As XmlReader = XmlReader.Create(path & "\TimerSetup.xml", New XmlReaderSettings())
        Dim soilTypesReader As XmlReader = XmlReader.Create(path & "\SoilTypes.xml", New XmlReaderSettings())
        Dim formDataSet As New DataSet()
        Dim soilDataSet As New DataSet()
        ' Without a schema, ReadXml infers the tables from the elements and gives them string
        ' columns. Every assignment below therefore converts text at run time, and a value that
        ' won't convert throws and leaves the remaining controls unchanged.
        formDataSet.ReadXml(timerSetupReader)
        soilDataSet.ReadXml(soilTypesReader)
        ' The soil reader is closed as soon as its file is read, while timerSetupReader stays open
        ' until the end of the handler.
        soilTypesReader.Close()

        ' Only the first row of the first table is used, and an empty table makes Rows(0) throw.
        txtStationName1.Text = formDataSet.Tables(0).Rows(0).Item(0)
        txtStationName2.Text = formDataSet.Tables(0).Rows(0).Item(1)
        txtStationName3.Text = formDataSet.Tables(0).Rows(0).Item(2)
        txtStationName4.Text = formDataSet.Tables(0).Rows(0).Item(3)
        txtStationName5.Text = formDataSet.Tables(0).Rows(0).Item(4)
        txtStationName6.Text = formDataSet.Tables(0).Rows(0).Item(5)
        txtStationName7.Text = formDataSet.Tables(0).Rows(0).Item(6)
        txtStationName8.Text = formDataSet.Tables(0).Rows(0).Item(7)

        ' Assigning to Value converts the cell text to that property's type. Non-numeric text
        ' throws, and so does a number the control rejects as out of its range.
        txtArea1.Value = formDataSet.Tables(0).Rows(0).Item(8)
        txtArea2.Value = formDataSet.Tables(0).Rows(0).Item(9)
        txtArea3.Value = formDataSet.Tables(0).Rows(0).Item(10)
        txtArea4.Value = formDataSet.Tables(0).Rows(0).Item(11)
        txtArea5.Value = formDataSet.Tables(0).Rows(0).Item(12)
        txtArea6.Value = formDataSet.Tables(0).Rows(0).Item(13)
        txtArea7.Value = formDataSet.Tables(0).Rows(0).Item(14)
        txtArea8.Value = formDataSet.Tables(0).Rows(0).Item(15)

        txtRootDepth1.Value = formDataSet.Tables(0).Rows(0).Item(16)
        txtRootDepth2.Value = formDataSet.Tables(0).Rows(0).Item(17)
        txtRootDepth3.Value = formDataSet.Tables(0).Rows(0).Item(18)
        txtRootDepth4.Value = formDataSet.Tables(0).Rows(0).Item(19)
        txtRootDepth5.Value = formDataSet.Tables(0).Rows(0).Item(20)
        txtRootDepth6.Value = formDataSet.Tables(0).Rows(0).Item(21)
        txtRootDepth7.Value = formDataSet.Tables(0).Rows(0).Item(22)
        txtRootDepth8.Value = formDataSet.Tables(0).Rows(0).Item(23)

        txtFlow1.Value = formDataSet.Tables(0).Rows(0).Item(24)
        txtFlow2.Value = formDataSet.Tables(0).Rows(0).Item(25)
        txtFlow3.Value = formDataSet.Tables(0).Rows(0).Item(26)
        txtFlow4.Value = formDataSet.Tables(0).Rows(0).Item(27)
        txtFlow5.Value = formDataSet.Tables(0).Rows(0).Item(28)
        txtFlow6.Value = formDataSet.Tables(0).Rows(0).Item(29)
        txtFlow7.Value = formDataSet.Tables(0).Rows(0).Item(30)
        txtFlow8.Value = formDataSet.Tables(0).Rows(0).Item(31)

        txtEfficiency1.Value = formDataSet.Tables(0).Rows(0).Item(32)
        txtEfficiency2.Value = formDataSet.Tables(0).Rows(0).Item(33)
        txtEfficiency3.Value = formDataSet.Tables(0).Rows(0).Item(34)
        txtEfficiency4.Value = formDataSet.Tables(0).Rows(0).Item(35)
        txtEfficiency5.Value = formDataSet.Tables(0).Rows(0).Item(36)
        txtEfficiency6.Value = formDataSet.Tables(0).Rows(0).Item(37)
        txtEfficiency7.Value = formDataSet.Tables(0).Rows(0).Item(38)
        txtEfficiency8.Value = formDataSet.Tables(0).Rows(0).Item(39)

        ' Text such as True or False converts to Boolean. Each Checked assignment that changes the
        ' box raises the CheckedChanged handlers below, so loading also recolors the boxes and
        ' applies the pump/master clearing.
        chkPumpStart1.Checked = formDataSet.Tables(0).Rows(0).Item(40)
        chkPumpStart2.Checked = formDataSet.Tables(0).Rows(0).Item(41)
        chkPumpStart3.Checked = formDataSet.Tables(0).Rows(0).Item(42)
        chkPumpStart4.Checked = formDataSet.Tables(0).Rows(0).Item(43)
        chkPumpStart5.Checked = formDataSet.Tables(0).Rows(0).Item(44)
        chkPumpStart6.Checked = formDataSet.Tables(0).Rows(0).Item(45)
        chkPumpStart7.Checked = formDataSet.Tables(0).Rows(0).Item(46)
        chkPumpStart8.Checked = formDataSet.Tables(0).Rows(0).Item(47)

        ' Master valves load after pump starts, so a station saved with both True ends with only
        ' the master valve checked. For example, with items 40 and 48 both True, setting
        ' chkPumpStart1 clears chkMasterValve1, and then setting chkMasterValve1 here clears
        ' chkPumpStart1.
        chkMasterValve1.Checked = formDataSet.Tables(0).Rows(0).Item(48)
        chkMasterValve2.Checked = formDataSet.Tables(0).Rows(0).Item(49)
        chkMasterValve3.Checked = formDataSet.Tables(0).Rows(0).Item(50)
        chkMasterValve4.Checked = formDataSet.Tables(0).Rows(0).Item(51)
        chkMasterValve5.Checked = formDataSet.Tables(0).Rows(0).Item(52)
        chkMasterValve6.Checked = formDataSet.Tables(0).Rows(0).Item(53)
        chkMasterValve7.Checked = formDataSet.Tables(0).Rows(0).Item(54)
        chkMasterValve8.Checked = formDataSet.Tables(0).Rows(0).Item(55)

        ' ET boxes have no partner box, so loading them only triggers the recoloring.
        chkETEnabled1.Checked = formDataSet.Tables(0).Rows(0).Item(56)
        chkETEnabled2.Checked = formDataSet.Tables(0).Rows(0).Item(57)
        chkETEnabled3.Checked = formDataSet.Tables(0).Rows(0).Item(58)
        chkETEnabled4.Checked = formDataSet.Tables(0).Rows(0).Item(59)
        chkETEnabled5.Checked = formDataSet.Tables(0).Rows(0).Item(60)
        chkETEnabled6.Checked = formDataSet.Tables(0).Rows(0).Item(61)
        chkETEnabled7.Checked = formDataSet.Tables(0).Rows(0).Item(62)
        chkETEnabled8.Checked = formDataSet.Tables(0).Rows(0).Item(63)

        ' SelectedItem only selects an object already in the combo's Items that is equal to the
        ' cell's string. A saved value that is not in the list leaves the current selection as it
        ' was.
        cbSlope1.SelectedItem = formDataSet.Tables(0).Rows(0).Item(64)
        cbSlope2.SelectedItem = formDataSet.Tables(0).Rows(0).Item(65)
        cbSlope3.SelectedItem = formDataSet.Tables(0).Rows(0).Item(66)
        cbSlope4.SelectedItem = formDataSet.Tables(0).Rows(0).Item(67)
        cbSlope5.SelectedItem = formDataSet.Tables(0).Rows(0).Item(68)
        cbSlope6.SelectedItem = formDataSet.Tables(0).Rows(0).Item(69)
        cbSlope7.SelectedItem = formDataSet.Tables(0).Rows(0).Item(70)
        cbSlope8.SelectedItem = formDataSet.Tables(0).Rows(0).Item(71)

        cbSoilType1.SelectedItem = formDataSet.Tables(0).Rows(0).Item(72)
        cbSoilType2.SelectedItem = formDataSet.Tables(0).Rows(0).Item(73)
        cbSoilType3.SelectedItem = formDataSet.Tables(0).Rows(0).Item(74)
        cbSoilType4.SelectedItem = formDataSet.Tables(0).Rows(0).Item(75)
        cbSoilType5.SelectedItem = formDataSet.Tables(0).Rows(0).Item(76)
        cbSoilType6.SelectedItem = formDataSet.Tables(0).Rows(0).Item(77)
        cbSoilType7.SelectedItem = formDataSet.Tables(0).Rows(0).Item(78)
        cbSoilType8.SelectedItem = formDataSet.Tables(0).Rows(0).Item(79)

        cbKd1.SelectedItem = formDataSet.Tables(0).Rows(0).Item(80)
        cbKd2.SelectedItem = formDataSet.Tables(0).Rows(0).Item(81)
        cbKd3.SelectedItem = formDataSet.Tables(0).Rows(0).Item(82)
        cbKd4.SelectedItem = formDataSet.Tables(0).Rows(0).Item(83)
        cbKd5.SelectedItem = formDataSet.Tables(0).Rows(0).Item(84)
        cbKd6.SelectedItem = formDataSet.Tables(0).Rows(0).Item(85)
        cbKd7.SelectedItem = formDataSet.Tables(0).Rows(0).Item(86)
        cbKd8.SelectedItem = formDataSet.Tables(0).Rows(0).Item(87)

        cbKmc1.SelectedItem = formDataSet.Tables(0).Rows(0).Item(88)
        cbKmc2.SelectedItem = formDataSet.Tables(0).Rows(0).Item(89)
        cbKmc3.SelectedItem = formDataSet.Tables(0).Rows(0).Item(90)
        cbKmc4.SelectedItem = formDataSet.Tables(0).Rows(0).Item(91)
        cbKmc5.SelectedItem = formDataSet.Tables(0).Rows(0).Item(92)
        cbKmc6.SelectedItem = formDataSet.Tables(0).Rows(0).Item(93)
        cbKmc7.SelectedItem = formDataSet.Tables(0).Rows(0).Item(94)
        cbKmc8.SelectedItem = formDataSet.Tables(0).Rows(0).Item(95)

#Region "Ks Table"
        ' This 2-by-2 starting size is replaced by ReDim whenever ks.csv exists. Without the file
        ' the Ks lists keep whatever items they already hold.
        Dim ksList(,) As String = New String(1, 1) {}
        If File.Exists(path & "\ks.csv") Then
            Dim kS_Text As StreamReader = File.OpenText(path & "\ks.csv")   'Open the file as a stream
            'Read the entire stream into an array for processing
            ' Lines may end in CR LF or LF, and empty lines, as after a final newline, are dropped.
            Dim kS_Items As String() = kS_Text.ReadToEnd.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            ' The whole text has already been split into lines, so the stream is closed before
            ' parsing starts.
            kS_Text.Close()
            ' UBound gives the last index, so rowCount is the line count minus one. A file holding
            ' only empty lines gives -1, and the next read of kS_Items(0) then throws.
            Dim rowCount As Long = UBound(kS_Items)

            'Get a reference to the first item. Used to find number of types in the kS_Items item
            Dim firstItem As String = kS_Items(0)
            'get the number of types 
            Dim itemTypes() As String = firstItem.Split(",")
            ' The first line fixes the column count. For example, a first line with three
            ' comma-separated fields gives colCount 2 and a ksList sized (rowCount, 2). Extra
            ' fields on later lines are ignored.
            Dim colCount As Long = UBound(itemTypes)
            ReDim ksList(rowCount, colCount)
            'Now get the next item, this is the first record of data. Can split it with the colCount.
            'The kS_Items are separated with a comma, so the new types are gotten and then the Record is created with its ListIndex
            For row As Integer = 0 To rowCount
                ' The loop starts at row 0, so the first line is stored and later listed just like
                ' the lines after it.
                Dim node As String = kS_Items(row)
                ' Each line must split into at least colCount + 1 fields, or itemTypes(i) throws.
                itemTypes = node.Split(",")
                For i As Integer = 0 To colCount
                    ksList(row, i) = itemTypes(i)

                Next
            Next
            'Now populate combo boxes
            cbKs1.Items.Clear()
            cbKs2.Items.Clear()
            cbKs3.Items.Clear()
            cbKs4.Items.Clear()
            cbKs5.Items.Clear()
            cbKs6.Items.Clear()
            cbKs7.Items.Clear()
            cbKs8.Items.Clear()
            ' Clearing first stops repeated loads from adding the entries twice. All eight Ks
            ' lists get the same entries, namely column 0 of every line in file order; for
            ' example, three lines give three items. The other columns stay only in ksList.
            For row As Integer = 0 To rowCount

                cbKs1.Items.Add(ksList(row, 0))
                cbKs2.Items.Add(ksList(row, 0))
                cbKs3.Items.Add(ksList(row, 0))
                cbKs4.Items.Add(ksList(row, 0))
                cbKs5.Items.Add(ksList(row, 0))
                cbKs6.Items.Add(ksList(row, 0))
                cbKs7.Items.Add(ksList(row, 0))
                cbKs8.Items.Add(ksList(row, 0))


            Next

        End If

#End Region
        ' These selections run after the Ks lists are rebuilt, so the saved Ks text is matched
        ' against the fresh items. Placed before the Ks region, they would be matched against the
        ' old lists, which are then cleared.
        cbKs1.SelectedItem = formDataSet.Tables(0).Rows(0).Item(96)
        cbKs2.SelectedItem = formDataSet.Tables(0).Rows(0).Item(97)
        cbKs3.SelectedItem = formDataSet.Tables(0).Rows(0).Item(98)
        cbKs4.SelectedItem = formDataSet.Tables(0).Rows(0).Item(99)
        cbKs5.SelectedItem = formDataSet.Tables(0).Rows(0).Item(100)
        cbKs6.SelectedItem = formDataSet.Tables(0).Rows(0).Item(101)
        cbKs7.SelectedItem = formDataSet.Tables(0).Rows(0).Item(102)
        cbKs8.SelectedItem = formDataSet.Tables(0).Rows(0).Item(103)

        ' Manual times are stored as hour/minute pairs, with station n's hour at 104 + 2(n - 1)
        ' and its minute in the next column; for example, station 8 uses 118 and 119. They are
        ' written to the controls of frmManualTime, not to this form.
        frmManualTime.Hour1.Value = formDataSet.Tables(0).Rows(0).Item(104)
        frmManualTime.Min1.Value = formDataSet.Tables(0).Rows(0).Item(105)

        frmManualTime.Hour2.Value = formDataSet.Tables(0).Rows(0).Item(106)
        frmManualTime.Min2.Value = formDataSet.Tables(0).Rows(0).Item(107)

        frmManualTime.Hour3.Value = formDataSet.Tables(0).Rows(0).Item(108)
        frmManualTime.Min3.Value = formDataSet.Tables(0).Rows(0).Item(109)

        frmManualTime.Hour4.Value = formDataSet.Tables(0).Rows(0).Item(110)
        frmManualTime.Min4.Value = formDataSet.Tables(0).Rows(0).Item(111)

        frmManualTime.Hour5.Value = formDataSet.Tables(0).Rows(0).Item(112)
        frmManualTime.Min5.Value = formDataSet.Tables(0).Rows(0).Item(113)

        frmManualTime.Hour6.Value = formDataSet.Tables(0).Rows(0).Item(114)
        frmManualTime.Min6.Value = formDataSet.Tables(0).Rows(0).Item(115)

        frmManualTime.Hour7.Value = formDataSet.Tables(0).Rows(0).Item(116)
        frmManualTime.Min7.Value = formDataSet.Tables(0).Rows(0).Item(117)

        frmManualTime.Hour8.Value = formDataSet.Tables(0).Rows(0).Item(118)
        frmManualTime.Min8.Value = formDataSet.Tables(0).Rows(0).Item(119)

        ' By this point the DataSet already holds every value, so closing the reader does not
        ' affect the assignments above.
        timerSetupReader.Close()
    End Sub

    ''' <summary>
    ''' Checking clears the same station's master valve. That assignment raises
    ''' chkMasterValve1_CheckedChanged, which sees its own box unchecked and only sets its color to
    ''' black, so the two handlers do not keep calling each other. Unchecking leaves the other box
    ''' alone, so both boxes can end up unchecked.
    ''' </summary>
    Private Sub chkPumpStart1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPumpStart1.CheckedChanged
        If chkPumpStart1.Checked Then
            chkMasterValve1.Checked = False
        End If

        If chkPumpStart1.Checked Then
            chkPumpStart1.ForeColor = Color.Green
        Else
            chkPumpStart1.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Works like the pump-start handler in reverse: checking the master valve clears pump start,
    ''' whose handler then only resets its own color to black.
    ''' </summary>
    Private Sub chkMasterValve1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMasterValve1.CheckedChanged
        If chkMasterValve1.Checked Then
            chkPumpStart1.Checked = False
        End If
        If chkMasterValve1.Checked Then
            chkMasterValve1.ForeColor = Color.Green
        Else
            chkMasterValve1.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' The color always follows the box's current state, green when checked and black when not,
    ''' whether the change came from the user or from loading.
    ''' </summary>
    Private Sub chkETEnabled1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkETEnabled1.CheckedChanged
        If chkETEnabled1.Checked Then
            chkETEnabled1.ForeColor = Color.Green
        Else
            chkETEnabled1.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Same coloring rule as station 1's ET box, applied to station 2.
    ''' </summary>
    Private Sub chkETEnabled2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkETEnabled2.CheckedChanged
        If chkETEnabled2.Checked Then
            chkETEnabled2.ForeColor = Color.Green
        Else
            chkETEnabled2.ForeColor = Color.Black
        End If
    End Sub

    Private Sub chkETEnabled3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkETEnabled3.CheckedChanged
        If chkETEnabled3.Checked Then
            chkETEnabled3.ForeColor = Color.Green
        Else
            chkETEnabled3.ForeColor = Color.Black
        End If
    End Sub

    Private Sub chkETEnabled4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkETEnabled4.CheckedChanged
        If chkETEnabled4.Checked Then
            chkETEnabled4.ForeColor = Color.Green
        Else
            chkETEnabled4.ForeColor = Color.Black
        End If
    End Sub

    Private Sub chkETEnabled5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkETEnabled5.CheckedChanged
        If chkETEnabled5.Checked Then
            chkETEnabled5.ForeColor = Color.Green
        Else
            chkETEnabled5.ForeColor = Color.Black
        End If
    End Sub

    Private Sub chkETEnabled6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkETEnabled6.CheckedChanged
        If chkETEnabled6.Checked Then
            chkETEnabled6.ForeColor = Color.Green
        Else
            chkETEnabled6.ForeColor = Color.Black
        End If
    End Sub

    Private Sub chkETEnabled7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkETEnabled7.CheckedChanged
        If chkETEnabled7.Checked Then
            chkETEnabled7.ForeColor = Color.Green
        Else
            chkETEnabled7.ForeColor = Color.Black
        End If
    End Sub

    Private Sub chkETEnabled8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkETEnabled8.CheckedChanged
        If chkETEnabled8.Checked Then
            chkETEnabled8.ForeColor = Color.Green
        Else
            chkETEnabled8.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Station 2 repeats station 1's pairing with its own boxes. Each station's pump start and
    ''' master valve affect only each other, never another station's boxes.
    ''' </summary>
    Private Sub chkPumpStart2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPumpStart2.CheckedChanged
        If chkPumpStart2.Checked Then
            chkMasterValve2.Checked = False
        End If

        If chkPumpStart2.Checked Then
            chkPumpStart2.ForeColor = Color.Green
        Else
            chkPumpStart2.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' The color is set after any clearing of the partner, so it reflects this box's final state.
    ''' </summary>
    Private Sub chkMasterValve2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMasterValve2.CheckedChanged
        If chkMasterValve2.Checked Then
            chkPumpStart2.Checked = False
        End If
        If chkMasterValve2.Checked Then
            chkMasterValve2.ForeColor = Color.Green
        Else
            chkMasterValve2.ForeColor = Color.Black
        End If
    End Sub

    Private Sub chkPumpStart3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPumpStart3.CheckedChanged
        If chkPumpStart3.Checked Then
            chkMasterValve3.Checked = False
        End If

        If chkPumpStart3.Checked Then
            chkPumpStart3.ForeColor = Color.Green
        Else
            chkPumpStart3.ForeColor = Color.Black
        End If
    End Sub

    Private Sub chkMasterValve3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMasterValve3.CheckedChanged
        If chkMasterValve3.Checked Then
            chkPumpStart3.Checked = False
        End If
        If chkMasterValve3.Checked Then
            chkMasterValve3.ForeColor = Color.Green
        Else
            chkMasterValve3.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Station 4's pair follows the same rule: checking either box clears the other, and unchecking
    ''' changes nothing but the color.
    ''' </summary>
    Private Sub chkPumpStart4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPumpStart4.CheckedChanged
        If chkPumpStart4.Checked Then
            chkMasterValve4.Checked = False
        End If

        If chkPumpStart4.Checked Then
            chkPumpStart4.ForeColor = Color.Green
        Else
            chkPumpStart4.ForeColor = Color.Black
        End If
    End Sub

    Private Sub chkMasterValve4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMasterValve4.CheckedChanged
        If chkMasterValve4.Checked Then
            chkPumpStart4.Checked = False
        End If
        If chkMasterValve4.Checked Then
            chkMasterValve4.ForeColor = Color.Green
        Else
            chkMasterValve4.ForeColor = Color.Black
        End If
    End Sub

    Private Sub chkPumpStart5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPumpStart5.CheckedChanged
        If chkPumpStart5.Checked Then
            chkMasterValve5.Checked = False
        End If

        If chkPumpStart5.Checked Then
            chkPumpStart5.ForeColor = Color.Green
        Else
            chkPumpStart5.ForeColor = Color.Black
        End If
    End Sub

    Private Sub chkMasterValve5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMasterValve5.CheckedChanged
        If chkMasterValve5.Checked Then
            chkPumpStart5.Checked = False
        End If
        If chkMasterValve5.Checked Then
            chkMasterValve5.ForeColor = Color.Green
        Else
            chkMasterValve5.ForeColor = Color.Black
        End If
    End Sub

    Private Sub chkPumpStart6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPumpStart6.CheckedChanged
        If chkPumpStart6.Checked Then
            chkMasterValve6.Checked = False
        End If

        If chkPumpStart6.Checked Then
            chkPumpStart6.ForeColor = Color.Green
        Else
            chkPumpStart6.ForeColor = Color.Black
        End If
    End Sub

    Private Sub chkMasterValve6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMasterValve6.CheckedChanged
        If chkMasterValve6.Checked Then
            chkPumpStart6.Checked = False
        End If
        If chkMasterValve6.Checked Then
            chkMasterValve6.ForeColor = Color.Green
        Else
            chkMasterValve6.ForeColor = Color.Black
        End If
    End Sub

    Private Sub chkPumpStart7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPumpStart7.CheckedChanged
        If chkPumpStart7.Checked Then
            chkMasterValve7.Checked = False
        End If

        If chkPumpStart7.Checked Then
            chkPumpStart7.ForeColor = Color.Green
        Else
            chkPumpStart7.ForeColor = Color.Black
        End If
    End Sub

    Private Sub chkMasterValve7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMasterValve7.CheckedChanged
        If chkMasterValve7.Checked Then
            chkPumpStart7.Checked = False
        End If
        If chkMasterValve7.Checked Then
            chkMasterValve7.ForeColor = Color.Green
        Else
            chkMasterValve7.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Station 8 completes the eight pairs. Adding a station would need its own pair of handlers
    ''' and would shift every later column index in the saved row, because each block holds exactly
    ''' eight cells.
    ''' </summary>
    Private Sub chkPumpStart8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPumpStart8.CheckedChanged
        If chkPumpStart8.Checked Then
            chkMasterValve8.Checked = False
        End If

        If chkPumpStart8.Checked Then
            chkPumpStart8.ForeColor = Color.Green
        Else
            chkPumpStart8.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' As in the other master-valve handlers, clearing pump start runs that box's handler first,
    ''' and then this box's own color is set.
    ''' </summary>
    Private Sub chkMasterValve8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMasterValve8.CheckedChanged
        If chkMasterValve8.Checked Then
            chkPumpStart8.Checked = False
        End If
        If chkMasterValve8.Checked Then
            chkMasterValve8.ForeColor = Color.Green
        Else
            chkMasterValve8.ForeColor = Color.Black
        End If
    End Sub

#End Region   'Form Code

End Class
