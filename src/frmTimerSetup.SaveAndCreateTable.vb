' Saves the form's irrigation station settings to TimerSetup.xml in the program's folder, and can
' write a fixed table of soil properties to SoilTypes.xml in the same folder. Saving first reads
' the existing TimerSetup.xml to keep its start times and seasonal adjustment, then closes it and
' rewrites the whole file. The rewritten file has the form's per-station values followed by those
' carried-over values. Creating the soil table takes nothing from the form and simply replaces
' SoilTypes.xml.
Imports System.Xml

Partial Public Class frmTimerSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the existing file and then overwrites it, so TimerSetup.xml must already exist, hold
    ''' at least one Settings row and have at least 121 columns; otherwise the indexing below throws
    ''' and nothing is written.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'First get the timer setup items
        Dim ApplicationPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Dim xmlFILE As XmlReader
        Dim ds As DataSet
        ' The file is read completely before any writing, because the writer below opens and
        ' truncates this same path.
        xmlFILE = XmlReader.Create(ApplicationPath & "\TimerSetup.xml", New XmlReaderSettings())
        '
        ds = New DataSet()
        '
        ds.ReadXml(xmlFILE)
        ' Ordinals 104–120 follow the element order this method writes: 13 groups of 8 station
        ' fields fill columns 0–103, so Hour1 is 104, Min1 is 105, and so on up to Min8 at 119,
        ' with SeasonalAdjustment at 120. Reordering or adding elements in the writer shifts these
        ' positions on the next save. Each cell is converted implicitly to Integer, and a value
        ' that cannot convert throws.
        Dim Hour1 As Integer = ds.Tables(0).Rows(0)(104)
        Dim Min1 As Integer = ds.Tables(0).Rows(0)(105)
        Dim Hour2 As Integer = ds.Tables(0).Rows(0)(106)
        Dim Min2 As Integer = ds.Tables(0).Rows(0)(107)
        Dim Hour3 As Integer = ds.Tables(0).Rows(0)(108)
        Dim Min3 As Integer = ds.Tables(0).Rows(0)(109)
        Dim Hour4 As Integer = ds.Tables(0).Rows(0)(110)
        Dim Min4 As Integer = ds.Tables(0).Rows(0)(111)
        Dim Hour5 As Integer = ds.Tables(0).Rows(0)(112)
        Dim Min5 As Integer = ds.Tables(0).Rows(0)(113)
        Dim Hour6 As Integer = ds.Tables(0).Rows(0)(114)
        Dim Min6 As Integer = ds.Tables(0).Rows(0)(115)
        Dim Hour7 As Integer = ds.Tables(0).Rows(0)(116)
        Dim Min7 As Integer = ds.Tables(0).Rows(0)(117)
        Dim Hour8 As Integer = ds.Tables(0).Rows(0)(118)
        Dim Min8 As Integer = ds.Tables(0).Rows(0)(119)
        Dim SeasonalAdjustment As Integer = ds.Tables(0).Rows(0)(120)
        ' Closing the reader releases the file handle before XmlTextWriter reopens the path for
        ' writing; if the reader were left open, creating the writer could fail because the file
        ' is in use.
        xmlFILE.Close()
        '
        'Open an XML file
        Dim xDoc As XmlTextWriter = New XmlTextWriter(ApplicationPath & "\TimerSetup.xml", Nothing)

        ' The output is one TimerSetup root with one Settings element that holds flat, uniquely
        ' named children, which ReadXml turns into a single table with one row on the next load.
        With xDoc
            .Formatting = Formatting.Indented
            .Indentation = 2
            .WriteStartDocument()
            .WriteStartElement("TimerSetup")
            .WriteStartElement("Settings")
            ' Station names are written as raw text; XmlTextWriter escapes any markup characters,
            ' so names containing '<' or '&' still produce well-formed XML.
            .WriteElementString("Station1Name", Me.txtStationName1.Text)
            .WriteElementString("Station2Name", Me.txtStationName2.Text)
            .WriteElementString("Station3Name", Me.txtStationName3.Text)
            .WriteElementString("Station4Name", Me.txtStationName4.Text)
            .WriteElementString("Station5Name", Me.txtStationName5.Text)
            .WriteElementString("Station6Name", Me.txtStationName6.Text)
            .WriteElementString("Station7Name", Me.txtStationName7.Text)
            .WriteElementString("Station8Name", Me.txtStationName8.Text)
            ' Each Value is converted implicitly to a string for the element text.
            .WriteElementString("Area1", Me.txtArea1.Value)
            .WriteElementString("Area2", Me.txtArea2.Value)
            .WriteElementString("Area3", Me.txtArea3.Value)
            .WriteElementString("Area4", Me.txtArea4.Value)
            .WriteElementString("Area5", Me.txtArea5.Value)
            .WriteElementString("Area6", Me.txtArea6.Value)
            .WriteElementString("Area7", Me.txtArea7.Value)
            .WriteElementString("Area8", Me.txtArea8.Value)
            .WriteElementString("RootDepth1", Me.txtRootDepth1.Value)
            .WriteElementString("RootDepth2", Me.txtRootDepth2.Value)
            .WriteElementString("RootDepth3", Me.txtRootDepth3.Value)
            .WriteElementString("RootDepth4", Me.txtRootDepth4.Value)
            .WriteElementString("RootDepth5", Me.txtRootDepth5.Value)
            .WriteElementString("RootDepth6", Me.txtRootDepth6.Value)
            .WriteElementString("RootDepth7", Me.txtRootDepth7.Value)
            .WriteElementString("RootDepth8", Me.txtRootDepth8.Value)
            .WriteElementString("Flow1", Me.txtFlow1.Value)
            .WriteElementString("Flow2", Me.txtFlow2.Value)
            .WriteElementString("Flow3", Me.txtFlow3.Value)
            .WriteElementString("Flow4", Me.txtFlow4.Value)
            .WriteElementString("Flow5", Me.txtFlow5.Value)
            .WriteElementString("Flow6", Me.txtFlow6.Value)
            .WriteElementString("Flow7", Me.txtFlow7.Value)
            .WriteElementString("Flow8", Me.txtFlow8.Value)
            .WriteElementString("Eff1", Me.txtEfficiency1.Value)
            .WriteElementString("Eff2", Me.txtEfficiency2.Value)
            .WriteElementString("Eff3", Me.txtEfficiency3.Value)
            .WriteElementString("Eff4", Me.txtEfficiency4.Value)
            .WriteElementString("Eff5", Me.txtEfficiency5.Value)
            .WriteElementString("Eff6", Me.txtEfficiency6.Value)
            .WriteElementString("Eff7", Me.txtEfficiency7.Value)
            .WriteElementString("Eff8", Me.txtEfficiency8.Value)
            ' CheckState is an enum, so the implicit string conversion writes its numeric value: 0
            ' for Unchecked, 1 for Checked and 2 for Indeterminate. The same holds for the Master
            ' and ET groups below.
            .WriteElementString("Pump1", Me.chkPumpStart1.CheckState)
            .WriteElementString("Pump2", Me.chkPumpStart2.CheckState)
            .WriteElementString("Pump3", Me.chkPumpStart3.CheckState)
            .WriteElementString("Pump4", Me.chkPumpStart4.CheckState)
            .WriteElementString("Pump5", Me.chkPumpStart5.CheckState)
            .WriteElementString("Pump6", Me.chkPumpStart6.CheckState)
            .WriteElementString("Pump7", Me.chkPumpStart7.CheckState)
            .WriteElementString("Pump8", Me.chkPumpStart8.CheckState)
            .WriteElementString("Master1", Me.chkMasterValve1.CheckState)
            .WriteElementString("Master2", Me.chkMasterValve2.CheckState)
            .WriteElementString("Master3", Me.chkMasterValve3.CheckState)
            .WriteElementString("Master4", Me.chkMasterValve4.CheckState)
            .WriteElementString("Master5", Me.chkMasterValve5.CheckState)
            .WriteElementString("Master6", Me.chkMasterValve6.CheckState)
            .WriteElementString("Master7", Me.chkMasterValve7.CheckState)
            .WriteElementString("Master8", Me.chkMasterValve8.CheckState)
            .WriteElementString("ET1", Me.chkETEnabled1.CheckState)
            .WriteElementString("ET2", Me.chkETEnabled2.CheckState)
            .WriteElementString("ET3", Me.chkETEnabled3.CheckState)
            .WriteElementString("ET4", Me.chkETEnabled4.CheckState)
            .WriteElementString("ET5", Me.chkETEnabled5.CheckState)
            .WriteElementString("ET6", Me.chkETEnabled6.CheckState)
            .WriteElementString("ET7", Me.chkETEnabled7.CheckState)
            .WriteElementString("ET8", Me.chkETEnabled8.CheckState)
            ' SelectedItem is an Object and is converted to its string form, so the element text
            ' is whatever the combo box item holds.
            .WriteElementString("Slope1", Me.cbSlope1.SelectedItem)
            .WriteElementString("Slope2", Me.cbSlope2.SelectedItem)
            .WriteElementString("Slope3", Me.cbSlope3.SelectedItem)
            .WriteElementString("Slope4", Me.cbSlope4.SelectedItem)
            .WriteElementString("Slope5", Me.cbSlope5.SelectedItem)
            .WriteElementString("Slope6", Me.cbSlope6.SelectedItem)
            .WriteElementString("Slope7", Me.cbSlope7.SelectedItem)
            .WriteElementString("Slope8", Me.cbSlope8.SelectedItem)
            .WriteElementString("SoilType1", Me.cbSoilType1.SelectedItem)
            .WriteElementString("SoilType2", Me.cbSoilType2.SelectedItem)
            .WriteElementString("SoilType3", Me.cbSoilType3.SelectedItem)
            .WriteElementString("SoilType4", Me.cbSoilType4.SelectedItem)
            .WriteElementString("SoilType5", Me.cbSoilType5.SelectedItem)
            .WriteElementString("SoilType6", Me.cbSoilType6.SelectedItem)
            .WriteElementString("SoilType7", Me.cbSoilType7.SelectedItem)
            .WriteElementString("SoilType8", Me.cbSoilType8.SelectedItem)
            .WriteElementString("Kd1", Me.cbKd1.SelectedItem)
            .WriteElementString("Kd2", Me.cbKd2.SelectedItem)
            .WriteElementString("Kd3", Me.cbKd3.SelectedItem)
            .WriteElementString("Kd4", Me.cbKd4.SelectedItem)
            .WriteElementString("Kd5", Me.cbKd5.SelectedItem)
            .WriteElementString("Kd6", Me.cbKd6.SelectedItem)
            .WriteElementString("Kd7", Me.cbKd7.SelectedItem)
            .WriteElementString("Kd8", Me.cbKd8.SelectedItem)
            .WriteElementString("Kmc1", Me.cbKmc1.SelectedItem)
            .WriteElementString("Kmc2", Me.cbKmc2.SelectedItem)
            .WriteElementString("Kmc3", Me.cbKmc3.SelectedItem)
            .WriteElementString("Kmc4", Me.cbKmc4.SelectedItem)
            .WriteElementString("Kmc5", Me.cbKmc5.SelectedItem)
            .WriteElementString("Kmc6", Me.cbKmc6.SelectedItem)
            .WriteElementString("Kmc7", Me.cbKmc7.SelectedItem)
            .WriteElementString("Kmc8", Me.cbKmc8.SelectedItem)
            .WriteElementString("Ks1", Me.cbKs1.SelectedItem)
            .WriteElementString("Ks2", Me.cbKs2.SelectedItem)
            .WriteElementString("Ks3", Me.cbKs3.SelectedItem)
            .WriteElementString("Ks4", Me.cbKs4.SelectedItem)
            .WriteElementString("Ks5", Me.cbKs5.SelectedItem)
            .WriteElementString("Ks6", Me.cbKs6.SelectedItem)
            .WriteElementString("Ks7", Me.cbKs7.SelectedItem)
            .WriteElementString("Ks8", Me.cbKs8.SelectedItem)
            ' The schedule values read at the top are written back unchanged. This keeps a save
            ' from this form from altering the start times, and it keeps them at ordinals 104–119
            ' for the next read.
            .WriteElementString("Hour1", Hour1)
            .WriteElementString("Min1", Min1)
            .WriteElementString("Hour2", Hour2)
            .WriteElementString("Min2", Min2)
            .WriteElementString("Hour3", Hour3)
            .WriteElementString("Min3", Min3)
            .WriteElementString("Hour4", Hour4)
            .WriteElementString("Min4", Min4)
            .WriteElementString("Hour5", Hour5)
            .WriteElementString("Min5", Min5)
            .WriteElementString("Hour6", Hour6)
            .WriteElementString("Min6", Min6)
            .WriteElementString("Hour7", Hour7)
            .WriteElementString("Min7", Min7)
            .WriteElementString("Hour8", Hour8)
            .WriteElementString("Min8", Min8)
            ' SeasonalAdjustment must remain the last Settings child so that it stays at ordinal
            ' 120.
            .WriteElementString("SeasonalAdjustment", SeasonalAdjustment)
            ' The first call closes Settings and the second closes TimerSetup. WriteEndDocument
            ' would also close any open elements, but the explicit calls keep the nesting easy to
            ' read.
            .WriteEndElement()
            .WriteEndElement()
            .WriteEndDocument()
            ' Close completes and releases the file. If an exception occurs partway through the
            ' writes, the file is left truncated or incomplete, because the old contents were
            ' already replaced when the writer was created.
            .Flush()
            .Close()
        End With
        ' This confirmation appears only when every step above finished without an exception.
        MsgBox("Timer Setup Saved!")
    End Sub

    ''' <summary>
    ''' Replaces SoilTypes.xml with seven fixed soil rows whenever the button is clicked, with no
    ''' prompt and no input from the form, so any manual edits to that file are lost.
    ''' </summary>
    Private Sub btnCreateTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateTable.Click
        'Open an XML file with default soil properties
        Dim ApplicationPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        ' Passing Nothing as the encoding makes XmlTextWriter write UTF-8.
        Dim xDoc As XmlTextWriter = New XmlTextWriter(ApplicationPath & "\SoilTypes.xml", Nothing)
        With xDoc
            .Formatting = Formatting.Indented
            .Indentation = 2
            .WriteStartDocument()
            .WriteStartElement("SoilType")
            .WriteStartElement("Soils")
            ' Each soil is a single element whose text packs eight comma-separated fields, so a
            ' consumer has to split the text to use it. Following the field order in the trailing
            ' comment, the Clay row has total available water 0.10, Ks 0.10, Kmc 0.10, Kd 0.30 and
            ' depth 0.15.
            .WriteElementString("Clay", "Clay, 0.10, 0.2, 0.15, 0.10, 0.10, 0.30, 0.15") 'Soil Name, Total Avail Water, Water Holding Capacity, Management Allowed Deficit, Ks, Kmc, Kd, Depth
            ' The element name has no spaces, but the first field keeps the display name, for
            ' example SiltyClay versus "Silty Clay", so code that matches by name must choose
            ' which of the two it compares.
            .WriteElementString("SiltyClay", "Silty Clay, 0.15, 0.23, 0.19, 0.16, 0.13, 0.35, 0.16")
            .WriteElementString("ClayLoam", "Clay Loam, 0.20, 0.26, 0.22, 0.18, 0.15, 0.40, 0.20")
            .WriteElementString("Loam", "Loam, 0.35, 0.30, 0.25, 0.21, 0.17, 0.40, 0.17")
            .WriteElementString("SandyLoam", "Sandy Loam, 0.40, 0.33, 0.29, 0.24, 0.20, 0.45, 0.12")
            .WriteElementString("LoamySand", "Loamy Sand, 0.50, 0.36, 0.30, 0.26, 0.22, 0.45, 0.07")
            ' Down the table the soils run from Clay to Sand. Total available water rises from
            ' 0.10 to 0.60 while depth falls from 0.15 to 0.02; for Sand, Ks is 0.30, Kmc 0.25 and
            ' Kd 0.50.
            .WriteElementString("Sand", "Sand, 0.60, 0.40, 0.35, 0.30, 0.25, 0.50, 0.02")
            ' These calls close Soils and then the SoilType root, giving the same two-level shape
            ' as TimerSetup.xml.
            .WriteEndElement()
            .WriteEndElement()
            .WriteEndDocument()
            .Flush()
            ' Unlike the save handler, this one shows no confirmation, so the only sign of success
            ' is the rewritten file.
            .Close()
        End With
    End Sub

End Class
