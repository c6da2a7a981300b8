' Keeps the setup form for eight stations in step with TimerSetup.xml, which sits in the folder of
' the running assembly. When that file exists, its single settings record is read into a DataSet
' and copied into the form's text, numeric, check and combo controls by column position. Before
' the saved Kd, Kmc and Ks choices are applied, their combo lists are rebuilt from KmcKd.xml and
' ks.xml so those choices can be selected. When the file is missing, a new one is written from
' whatever the controls hold, with zeroed start times and a seasonal value of 100, and the method
' calls itself to load it back. The element order in the writer fixes the column indices the
' reader uses, so both halves must change together.
Imports System.IO
Imports System.Xml

Partial Public Class frmTimerSetup
    Inherits Form

#Region "BRILAVAN"

    ''' <summary>
    ''' Takes no arguments and works only through the form's controls and the files beside the
    ''' executable. Each call reads every file again, so calling it a second time overwrites any
    ''' edits made in the controls since the last load.
    ''' </summary>
    Public Sub UpDateTimerSetupForm()

        ' Folder of the running assembly. Every file this method touches is found by appending a
        ' backslash and a fixed name to this path, so all of the files must sit beside the
        ' program.
        Dim strDBPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'If the file alread exists...
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If File.Exists(strDBPath & "\TimerSetup.xml") Then
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' Create an xmlreader 
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Dim xmlFile As XmlReader
            ' Both readers are opened before any parsing and stay open until the end of the read
            ' branch. SoilTypes.xml is opened whenever TimerSetup.xml exists, so it is required as
            ' well, and XmlReader.Create throws if it cannot be found.
            xmlFile = XmlReader.Create(strDBPath & "\TimerSetup.xml", New XmlReaderSettings())
            Dim xmlFileST As XmlReader
            xmlFileST = XmlReader.Create(strDBPath & "\SoilTypes.xml", New XmlReaderSettings())
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' Create a new dataset and load with the data
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Dim DSAreaSettings As New DataSet
            Dim DSSoilTypes As New DataSet
            ' ReadXml with no schema infers one from the elements. The Settings element becomes
            ' Tables(0), with one column per child element in document order and one row. Inferred
            ' columns hold strings, so each assignment below relies on Visual Basic's implicit
            ' conversion to the control property's type.
            DSAreaSettings.ReadXml(xmlFile)
            DSSoilTypes.ReadXml(xmlFileST)
            ' Columns are read by position in blocks of eight, one per station: names 0-7, areas
            ' 8-15, root depths 16-23, flows 24-31, efficiencies 32-39, pump flags 40-47, master
            ' flags 48-55, ET flags 56-63, slopes 64-71, soil types 72-79, Kd 80-87, Kmc 88-95 and
            ' Ks 96-103. For example, station 3's flow is 24 + (3 - 1) = 26. Columns from 104 on,
            ' holding the hours, minutes and seasonal value, are not read here.
            txtStationName1.Text = DSAreaSettings.Tables(0).Rows(0).Item(0)
            txtStationName2.Text = DSAreaSettings.Tables(0).Rows(0).Item(1)
            txtStationName3.Text = DSAreaSettings.Tables(0).Rows(0).Item(2)
            txtStationName4.Text = DSAreaSettings.Tables(0).Rows(0).Item(3)
            txtStationName5.Text = DSAreaSettings.Tables(0).Rows(0).Item(4)
            txtStationName6.Text = DSAreaSettings.Tables(0).Rows(0).Item(5)
            txtStationName7.Text = DSAreaSettings.Tables(0).Rows(0).Item(6)
            txtStationName8.Text = DSAreaSettings.Tables(0).Rows(0).Item(7)
            ' The string is converted to the Value property's type at run time. Text that cannot
            ' be converted raises an exception and stops the load part-way, leaving the earlier
            ' controls already updated.
            txtArea1.Value = DSAreaSettings.Tables(0).Rows(0).Item(8)
            txtArea2.Value = DSAreaSettings.Tables(0).Rows(0).Item(9)
            txtArea3.Value = DSAreaSettings.Tables(0).Rows(0).Item(10)
            txtArea4.Value = DSAreaSettings.Tables(0).Rows(0).Item(11)
            txtArea5.Value = DSAreaSettings.Tables(0).Rows(0).Item(12)
            txtArea6.Value = DSAreaSettings.Tables(0).Rows(0).Item(13)
            txtArea7.Value = DSAreaSettings.Tables(0).Rows(0).Item(14)
            txtArea8.Value = DSAreaSettings.Tables(0).Rows(0).Item(15)
            txtRootDepth1.Value = DSAreaSettings.Tables(0).Rows(0).Item(16)
            txtRootDepth2.Value = DSAreaSettings.Tables(0).Rows(0).Item(17)
            txtRootDepth3.Value = DSAreaSettings.Tables(0).Rows(0).Item(18)
            txtRootDepth4.Value = DSAreaSettings.Tables(0).Rows(0).Item(19)
            txtRootDepth5.Value = DSAreaSettings.Tables(0).Rows(0).Item(20)
            txtRootDepth6.Value = DSAreaSettings.Tables(0).Rows(0).Item(21)
            txtRootDepth7.Value = DSAreaSettings.Tables(0).Rows(0).Item(22)
            txtRootDepth8.Value = DSAreaSettings.Tables(0).Rows(0).Item(23)
            txtFlow1.Value = DSAreaSettings.Tables(0).Rows(0).Item(24)
            txtFlow2.Value = DSAreaSettings.Tables(0).Rows(0).Item(25)
            txtFlow3.Value = DSAreaSettings.Tables(0).Rows(0).Item(26)
            txtFlow4.Value = DSAreaSettings.Tables(0).Rows(0).Item(27)
            txtFlow5.Value = DSAreaSettings.Tables(0).Rows(0).Item(28)
            txtFlow6.Value = DSAreaSettings.Tables(0).Rows(0).Item(29)
            txtFlow7.Value = DSAreaSettings.Tables(0).Rows(0).Item(30)
            txtFlow8.Value = DSAreaSettings.Tables(0).Rows(0).Item(31)
            txtEfficiency1.Value = DSAreaSettings.Tables(0).Rows(0).Item(32)
            txtEfficiency2.Value = DSAreaSettings.Tables(0).Rows(0).Item(33)
            txtEfficiency3.Value = DSAreaSettings.Tables(0).Rows(0).Item(34)
            txtEfficiency4.Value = DSAreaSettings.Tables(0).Rows(0).Item(35)
            txtEfficiency5.Value = DSAreaSettings.Tables(0).Rows(0).Item(36)
            txtEfficiency6.Value = DSAreaSettings.Tables(0).Rows(0).Item(37)
            txtEfficiency7.Value = DSAreaSettings.Tables(0).Rows(0).Item(38)
            txtEfficiency8.Value = DSAreaSettings.Tables(0).Rows(0).Item(39)
            ' The file stores each CheckState as its number. The conversion to Boolean turns "0"
            ' into False and any other number, such as "1" for checked, into True.
            chkPumpStart1.Checked = DSAreaSettings.Tables(0).Rows(0).Item(40)
            chkPumpStart2.Checked = DSAreaSettings.Tables(0).Rows(0).Item(41)
            chkPumpStart3.Checked = DSAreaSettings.Tables(0).Rows(0).Item(42)
            chkPumpStart4.Checked = DSAreaSettings.Tables(0).Rows(0).Item(43)
            chkPumpStart5.Checked = DSAreaSettings.Tables(0).Rows(0).Item(44)
            chkPumpStart6.Checked = DSAreaSettings.Tables(0).Rows(0).Item(45)
            chkPumpStart7.Checked = DSAreaSettings.Tables(0).Rows(0).Item(46)
            chkPumpStart8.Checked = DSAreaSettings.Tables(0).Rows(0).Item(47)
            chkMasterValve1.Checked = DSAreaSettings.Tables(0).Rows(0).Item(48)
            chkMasterValve2.Checked = DSAreaSettings.Tables(0).Rows(0).Item(49)
            chkMasterValve3.Checked = DSAreaSettings.Tables(0).Rows(0).Item(50)
            chkMasterValve4.Checked = DSAreaSettings.Tables(0).Rows(0).Item(51)
            chkMasterValve5.Checked = DSAreaSettings.Tables(0).Rows(0).Item(52)
            chkMasterValve6.Checked = DSAreaSettings.Tables(0).Rows(0).Item(53)
            chkMasterValve7.Checked = DSAreaSettings.Tables(0).Rows(0).Item(54)
            chkMasterValve8.Checked = DSAreaSettings.Tables(0).Rows(0).Item(55)
            chkETEnabled1.Checked = DSAreaSettings.Tables(0).Rows(0).Item(56)
            chkETEnabled2.Checked = DSAreaSettings.Tables(0).Rows(0).Item(57)
            chkETEnabled3.Checked = DSAreaSettings.Tables(0).Rows(0).Item(58)
            chkETEnabled4.Checked = DSAreaSettings.Tables(0).Rows(0).Item(59)
            chkETEnabled5.Checked = DSAreaSettings.Tables(0).Rows(0).Item(60)
            chkETEnabled6.Checked = DSAreaSettings.Tables(0).Rows(0).Item(61)
            chkETEnabled7.Checked = DSAreaSettings.Tables(0).Rows(0).Item(62)
            chkETEnabled8.Checked = DSAreaSettings.Tables(0).Rows(0).Item(63)
            ' SelectedItem only takes effect when the combo box already holds an equal item, so
            ' the slope and soil type lists must be filled before this method runs. A saved value
            ' that is not in the list cannot be selected.
            cbSlope1.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(64)
            cbSlope2.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(65)
            cbSlope3.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(66)
            cbSlope4.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(67)
            cbSlope5.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(68)
            cbSlope6.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(69)
            cbSlope7.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(70)
            cbSlope8.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(71)
            cbSoilType1.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(72)
            cbSoilType2.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(73)
            cbSoilType3.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(74)
            cbSoilType4.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(75)
            cbSoilType5.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(76)
            cbSoilType6.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(77)
            cbSoilType7.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(78)
            cbSoilType8.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(79)
            ' The Kd lists are emptied even if KmcKd.xml turns out to be missing. In that case
            ' they stay empty, and the Kd selections below match nothing.
            cbKd1.Items.Clear()
            cbKd2.Items.Clear()
            cbKd3.Items.Clear()
            cbKd4.Items.Clear()
            cbKd5.Items.Clear()
            cbKd6.Items.Clear()
            cbKd7.Items.Clear()
            cbKd8.Items.Clear()
            If File.Exists(strDBPath & "\KmcKd.xml") Then
                Dim xmlFile2 As XmlReader
                ' The KmcKd file must infer at least three tables. Tables(2) feeds the Kd lists
                ' and Tables(1) feeds the Kmc lists, each taking the first column of every row,
                ' while Tables(0) is not used.
                xmlFile2 = XmlReader.Create(strDBPath & "\KmcKd.xml", New XmlReaderSettings())
                Dim DSImportCropCoeff As New DataSet
                DSImportCropCoeff.ReadXml(xmlFile2)
                Dim I As Integer
                ' All eight Kd lists receive the same entries in the same order. With zero rows
                ' the loop body never runs and the lists stay empty.
                For I = 0 To DSImportCropCoeff.Tables(2).Rows.Count - 1
                    cbKd1.Items.Add(DSImportCropCoeff.Tables(2).Rows(I).Item(0))
                    cbKd2.Items.Add(DSImportCropCoeff.Tables(2).Rows(I).Item(0))
                    cbKd3.Items.Add(DSImportCropCoeff.Tables(2).Rows(I).Item(0))
                    cbKd4.Items.Add(DSImportCropCoeff.Tables(2).Rows(I).Item(0))
                    cbKd5.Items.Add(DSImportCropCoeff.Tables(2).Rows(I).Item(0))
                    cbKd6.Items.Add(DSImportCropCoeff.Tables(2).Rows(I).Item(0))
                    cbKd7.Items.Add(DSImportCropCoeff.Tables(2).Rows(I).Item(0))
                    cbKd8.Items.Add(DSImportCropCoeff.Tables(2).Rows(I).Item(0))
                Next

                ' Unlike the Kd lists, the Kmc lists are cleared only inside this branch. When
                ' KmcKd.xml is missing, they keep whatever items they held before this call.
                cbKmc1.Items.Clear()
                cbKmc2.Items.Clear()
                cbKmc3.Items.Clear()
                cbKmc4.Items.Clear()
                cbKmc5.Items.Clear()
                cbKmc6.Items.Clear()
                cbKmc7.Items.Clear()
                cbKmc8.Items.Clear()
                For I = 0 To DSImportCropCoeff.Tables(1).Rows.Count - 1
                    cbKmc1.Items.Add(DSImportCropCoeff.Tables(1).Rows(I).Item(0))
                    cbKmc2.Items.Add(DSImportCropCoeff.Tables(1).Rows(I).Item(0))
                    cbKmc3.Items.Add(DSImportCropCoeff.Tables(1).Rows(I).Item(0))
                    cbKmc4.Items.Add(DSImportCropCoeff.Tables(1).Rows(I).Item(0))
                    cbKmc5.Items.Add(DSImportCropCoeff.Tables(1).Rows(I).Item(0))
                    cbKmc6.Items.Add(DSImportCropCoeff.Tables(1).Rows(I).Item(0))
                    cbKmc7.Items.Add(DSImportCropCoeff.Tables(1).Rows(I).Item(0))
                    cbKmc8.Items.Add(DSImportCropCoeff.Tables(1).Rows(I).Item(0))
                Next
                ' Releases the KmcKd file once both lists are built; the DataSet already holds all
                ' of its data.
                xmlFile2.Close()
            Else
                ' Only a log entry is written and loading continues. The Kd and Kmc selections
                ' that follow are then applied to whatever the lists hold.
                Main1.WriteLogFile("ERROR: ks.xml file found!")
            End If
            ' Selections are applied only after the lists are rebuilt, because clearing Items
            ' drops the current selection and a value can only be selected once an equal item is
            ' present.
            cbKd1.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(80)
            cbKd2.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(81)
            cbKd3.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(82)
            cbKd4.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(83)
            cbKd5.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(84)
            cbKd6.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(85)
            cbKd7.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(86)
            cbKd8.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(87)
            cbKmc1.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(88)
            cbKmc2.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(89)
            cbKmc3.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(90)
            cbKmc4.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(91)
            cbKmc5.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(92)
            cbKmc6.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(93)
            cbKmc7.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(94)
            cbKmc8.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(95)

            ' The Ks lists are cleared before the existence check. A missing ks.xml therefore
            ' leaves them empty, and the Ks selections below find no match.
            cbKs1.Items.Clear()
            cbKs2.Items.Clear()
            cbKs3.Items.Clear()
            cbKs4.Items.Clear()
            cbKs5.Items.Clear()
            cbKs6.Items.Clear()
            cbKs7.Items.Clear()
            cbKs8.Items.Clear()
            If File.Exists(strDBPath & "\ks.xml") Then
                Dim xmlFile2 As XmlReader
                xmlFile2 = XmlReader.Create(strDBPath & "\ks.xml", New XmlReaderSettings())
                Dim DSImportCropCoeff As New DataSet
                DSImportCropCoeff.ReadXml(xmlFile2)
                Dim I As Integer
                ' ks.xml is read from its first inferred table. The first column of each row
                ' becomes one entry in all eight Ks lists.
                For I = 0 To DSImportCropCoeff.Tables(0).Rows.Count - 1
                    cbKs1.Items.Add(DSImportCropCoeff.Tables(0).Rows(I).Item(0))
                    cbKs2.Items.Add(DSImportCropCoeff.Tables(0).Rows(I).Item(0))
                    cbKs3.Items.Add(DSImportCropCoeff.Tables(0).Rows(I).Item(0))
                    cbKs4.Items.Add(DSImportCropCoeff.Tables(0).Rows(I).Item(0))
                    cbKs5.Items.Add(DSImportCropCoeff.Tables(0).Rows(I).Item(0))
                    cbKs6.Items.Add(DSImportCropCoeff.Tables(0).Rows(I).Item(0))
                    cbKs7.Items.Add(DSImportCropCoeff.Tables(0).Rows(I).Item(0))
                    cbKs8.Items.Add(DSImportCropCoeff.Tables(0).Rows(I).Item(0))
                Next
                xmlFile2.Close()
            Else
                Main1.WriteLogFile("ERROR: ks.xml file found!")
            End If
            ' Ks values occupy columns 96-103, the last block this branch reads from the settings
            ' record.
            cbKs1.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(96)
            cbKs2.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(97)
            cbKs3.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(98)
            cbKs4.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(99)
            cbKs5.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(100)
            cbKs6.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(101)
            cbKs7.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(102)
            cbKs8.SelectedItem = DSAreaSettings.Tables(0).Rows(0).Item(103)

            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' Close the file
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            xmlFile.Close()
            ' Releases the two file handles taken at the start of this branch, after all values
            ' have been copied out of the DataSets.
            xmlFileST.Close()
        Else '(TimerSetup.xml does not exit) Write a new file
            ' Passing Nothing as the encoding makes XmlTextWriter write UTF-8. The constructor
            ' creates the file, and this branch runs only when TimerSetup.xml is absent.
            Dim writer As XmlTextWriter = New XmlTextWriter(strDBPath & "\TimerSetup.xml", Nothing)
            With writer
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' Setup the file for formatting
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                .Formatting = Formatting.Indented

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' 2 spaces as an indent which is standard
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                .Indentation = 2

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' Start the document
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                .WriteStartDocument()

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' Start the Root Element.... TimerSetup
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                .WriteStartElement("TimerSetup")
                ' Settings is the only element inside the root. On reload it becomes the
                ' single-row Tables(0) that the read branch indexes.
                .WriteStartElement("Settings")
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' Create a child element
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                .WriteElementString("Station1Name", txtStationName1.Text)
                ' The element order here defines the column indices used by the read branch.
                ' Inserting or moving an element shifts every later index.
                .WriteElementString("Station2Name", txtStationName2.Text)
                .WriteElementString("Station3Name", txtStationName3.Text)
                .WriteElementString("Station4Name", txtStationName4.Text)
                .WriteElementString("Station5Name", txtStationName5.Text)
                .WriteElementString("Station6Name", txtStationName6.Text)
                .WriteElementString("Station7Name", txtStationName7.Text)
                .WriteElementString("Station8Name", txtStationName8.Text)
                ' Numeric values are passed where a string is expected and are converted
                ' implicitly using the current culture's number format. The read branch converts
                ' them back by the same rules.
                .WriteElementString("Area1", txtArea1.Value)
                .WriteElementString("Area2", txtArea2.Value)
                .WriteElementString("Area3", txtArea3.Value)
                .WriteElementString("Area4", txtArea4.Value)
                .WriteElementString("Area5", txtArea5.Value)
                .WriteElementString("Area6", txtArea6.Value)
                .WriteElementString("Area7", txtArea7.Value)
                .WriteElementString("Area8", txtArea8.Value)
                .WriteElementString("RootDepth1", txtRootDepth1.Value)
                .WriteElementString("RootDepth2", txtRootDepth2.Value)
                .WriteElementString("RootDepth3", txtRootDepth3.Value)
                .WriteElementString("RootDepth4", txtRootDepth4.Value)
                .WriteElementString("RootDepth5", txtRootDepth5.Value)
                .WriteElementString("RootDepth6", txtRootDepth6.Value)
                .WriteElementString("RootDepth7", txtRootDepth7.Value)
                .WriteElementString("RootDepth8", txtRootDepth8.Value)
                .WriteElementString("Flow1", txtFlow1.Value)
                .WriteElementString("Flow2", txtFlow2.Value)
                .WriteElementString("Flow3", txtFlow3.Value)
                .WriteElementString("Flow4", txtFlow4.Value)
                .WriteElementString("Flow5", txtFlow5.Value)
                .WriteElementString("Flow6", txtFlow6.Value)
                .WriteElementString("Flow7", txtFlow7.Value)
                .WriteElementString("Flow8", txtFlow8.Value)
                .WriteElementString("Eff1", txtEfficiency1.Value)
                .WriteElementString("Eff2", txtEfficiency2.Value)
                .WriteElementString("Eff3", txtEfficiency3.Value)
                .WriteElementString("Eff4", txtEfficiency4.Value)
                .WriteElementString("Eff5", txtEfficiency5.Value)
                .WriteElementString("Eff6", txtEfficiency6.Value)
                .WriteElementString("Eff7", txtEfficiency7.Value)
                .WriteElementString("Eff8", txtEfficiency8.Value)
                ' CheckState is an enumeration, so it is written as its number: 0 for unchecked, 1
                ' for checked and 2 for indeterminate.
                .WriteElementString("Pump1", chkPumpStart1.CheckState)
                .WriteElementString("Pump2", chkPumpStart2.CheckState)
                .WriteElementString("Pump3", chkPumpStart3.CheckState)
                .WriteElementString("Pump4", chkPumpStart4.CheckState)
                .WriteElementString("Pump5", chkPumpStart5.CheckState)
                .WriteElementString("Pump6", chkPumpStart6.CheckState)
                .WriteElementString("Pump7", chkPumpStart7.CheckState)
                .WriteElementString("Pump8", chkPumpStart8.CheckState)
                .WriteElementString("Master1", chkMasterValve1.CheckState)
                .WriteElementString("Master2", chkMasterValve2.CheckState)
                .WriteElementString("Master3", chkMasterValve3.CheckState)
                .WriteElementString("Master4", chkMasterValve4.CheckState)
                .WriteElementString("Master5", chkMasterValve5.CheckState)
                .WriteElementString("Master6", chkMasterValve6.CheckState)
                .WriteElementString("Master7", chkMasterValve7.CheckState)
                .WriteElementString("Master8", chkMasterValve8.CheckState)
                .WriteElementString("ET1", chkETEnabled1.CheckState)
                .WriteElementString("ET2", chkETEnabled2.CheckState)
                .WriteElementString("ET3", chkETEnabled3.CheckState)
                .WriteElementString("ET4", chkETEnabled4.CheckState)
                .WriteElementString("ET5", chkETEnabled5.CheckState)
                .WriteElementString("ET6", chkETEnabled6.CheckState)
                .WriteElementString("ET7", chkETEnabled7.CheckState)
                .WriteElementString("ET8", chkETEnabled8.CheckState)

                ' Each selected item is converted to a string and written as it is. A combo box
                ' with no selection produces an empty element.
                .WriteElementString("Slope1", cbSlope1.SelectedItem)
                .WriteElementString("Slope2", cbSlope2.SelectedItem)
                .WriteElementString("Slope3", cbSlope3.SelectedItem)
                .WriteElementString("Slope4", cbSlope4.SelectedItem)
                .WriteElementString("Slope5", cbSlope5.SelectedItem)
                .WriteElementString("Slope6", cbSlope6.SelectedItem)
                .WriteElementString("Slope7", cbSlope7.SelectedItem)
                .WriteElementString("Slope8", cbSlope8.SelectedItem)
                .WriteElementString("SoilType1", cbSoilType1.SelectedItem)
                .WriteElementString("SoilType2", cbSoilType2.SelectedItem)
                .WriteElementString("SoilType3", cbSoilType3.SelectedItem)
                .WriteElementString("SoilType4", cbSoilType4.SelectedItem)
                .WriteElementString("SoilType5", cbSoilType5.SelectedItem)
                .WriteElementString("SoilType6", cbSoilType6.SelectedItem)
                .WriteElementString("SoilType7", cbSoilType7.SelectedItem)
                .WriteElementString("SoilType8", cbSoilType8.SelectedItem)

                ' Whatever the Kd, Kmc and Ks boxes hold at this point is saved. The read branch
                ' that rebuilds their lists has not yet run in this call.
                .WriteElementString("Kd1", cbKd1.SelectedItem)
                .WriteElementString("Kd2", cbKd2.SelectedItem)
                .WriteElementString("Kd3", cbKd3.SelectedItem)
                .WriteElementString("Kd4", cbKd4.SelectedItem)
                .WriteElementString("Kd5", cbKd5.SelectedItem)
                .WriteElementString("Kd6", cbKd6.SelectedItem)
                .WriteElementString("Kd7", cbKd7.SelectedItem)
                .WriteElementString("Kd8", cbKd8.SelectedItem)

                .WriteElementString("Kmc1", cbKmc1.SelectedItem)
                .WriteElementString("Kmc2", cbKmc2.SelectedItem)
                .WriteElementString("Kmc3", cbKmc3.SelectedItem)
                .WriteElementString("Kmc4", cbKmc4.SelectedItem)
                .WriteElementString("Kmc5", cbKmc5.SelectedItem)
                .WriteElementString("Kmc6", cbKmc6.SelectedItem)
                .WriteElementString("Kmc7", cbKmc7.SelectedItem)
                .WriteElementString("Kmc8", cbKmc8.SelectedItem)

                .WriteElementString("Ks1", cbKs1.SelectedItem)
                .WriteElementString("Ks2", cbKs2.SelectedItem)
                .WriteElementString("Ks3", cbKs3.SelectedItem)
                .WriteElementString("Ks4", cbKs4.SelectedItem)
                .WriteElementString("Ks5", cbKs5.SelectedItem)
                .WriteElementString("Ks6", cbKs6.SelectedItem)
                .WriteElementString("Ks7", cbKs7.SelectedItem)
                .WriteElementString("Ks8", cbKs8.SelectedItem)

                ' Each station's start hour and minute default to zero. These columns follow Ks8
                ' and are not loaded into the form by the read branch.
                .WriteElementString("Hour1", 0)
                .WriteElementString("Min1", 0)
                .WriteElementString("Hour2", 0)
                .WriteElementString("Min2", 0)
                .WriteElementString("Hour3", 0)
                .WriteElementString("Min3", 0)
                .WriteElementString("Hour4", 0)
                .WriteElementString("Min4", 0)
                .WriteElementString("Hour5", 0)
                .WriteElementString("Min5", 0)
                .WriteElementString("Hour6", 0)
                .WriteElementString("Min6", 0)
                .WriteElementString("Hour7", 0)
                .WriteElementString("Min7", 0)
                .WriteElementString("Hour8", 0)
                .WriteElementString("Min8", 0)

                ' The seasonal value defaults to 100 and is the last column of the record.
                .WriteElementString("SeasonalAdjustment", 100)

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' Close the child and root elements
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                .WriteEndElement()
                ' The previous WriteEndElement closed Settings; this one closes the TimerSetup
                ' root.
                .WriteEndElement()
                ' Ends the document, closing any elements still open, so the file is well formed
                ' before it is flushed.
                .WriteEndDocument()

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' Clean it up...
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                .Flush()
                ' Flushing and closing before the reload is required. The recursive call opens
                ' this same file for reading, so the complete content must be on disk and the
                ' writer's handle released.
                .Close()
            End With
            ' The recursion happens only once. Because the file now exists, the nested call takes
            ' the read branch and loads the values just written back into the controls.
            UpDateTimerSetupForm()
        End If 'Timer setup file exists


    End Sub

#End Region
End Class
