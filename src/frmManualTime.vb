' Lets the user view the single settings record in TimerSetup.xml, kept in the executable's
' folder, and edit only the eight start times and the seasonal adjustment. On load, the file is
' read into a DataSet, and fixed column positions in its first row fill the name labels, the ET
' indicators and the time controls. On save, the file is read again, the first 104 columns are
' copied unchanged, and the whole document is rewritten with those values followed by the edited
' control values. Both handlers rely on the same column layout: 0–103 are the preserved settings,
' 104–119 are alternating hour and minute values, and 120 is the seasonal adjustment. Save must
' finish reading before it opens the writer, because the writer replaces the same file.
Imports System.IO
Imports System.Reflection
Imports System.Xml
Public Class frmManualTime

    ''' <summary>
    ''' Reads the settings file that sits next to the running assembly and copies chosen columns
    ''' into the form. ReadXml turns the repeated child elements under Settings into one table with
    ''' one row. Its column indexes follow the element order that btnSave writes.
    ''' </summary>
    Private Sub frmManualTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Dim xrXmlFileReader As XmlReader
        ' The path is built by joining the folder and a backslash-prefixed file name, so the file
        ' must already exist in the assembly's folder or opening it throws.
        xrXmlFileReader = XmlReader.Create(strPath & "\TimerSetup.xml", New XmlReaderSettings())
        Dim ds As New DataSet
        ds.ReadXml(xrXmlFileReader)
        ' Columns 0–7 are the station names and are shown as plain label text. This form only
        ' displays them and never edits them.
        lblStationName1.Text = ds.Tables(0).Rows(0).Item(0)
        lblStationName2.Text = ds.Tables(0).Rows(0).Item(1)
        lblStationName3.Text = ds.Tables(0).Rows(0).Item(2)
        lblStationName4.Text = ds.Tables(0).Rows(0).Item(3)
        lblStationName5.Text = ds.Tables(0).Rows(0).Item(4)
        lblStationName6.Text = ds.Tables(0).Rows(0).Item(5)
        lblStationName7.Text = ds.Tables(0).Rows(0).Item(6)
        lblStationName8.Text = ds.Tables(0).Rows(0).Item(7)

        ' Columns 56–63 are the ET1–ET8 flags, each compared as the string "0". Only an exact "0"
        ' shows False in red. Any other value, such as "1", shows True in green.
        If (ds.Tables(0).Rows(0).Item(56) = "0") Then
            lblETEnabled1.Text = "False"
            lblETEnabled1.ForeColor = Color.Red
        Else
            lblETEnabled1.Text = "True"
            lblETEnabled1.ForeColor = Color.Green
        End If
        If (ds.Tables(0).Rows(0).Item(57) = "0") Then
            lblETEnabled2.Text = "False"
            lblETEnabled2.ForeColor = Color.Red
        Else
            lblETEnabled2.Text = "True"
            lblETEnabled2.ForeColor = Color.Green
        End If
        If (ds.Tables(0).Rows(0).Item(58) = "0") Then
            lblETEnabled3.Text = "False"
            lblETEnabled3.ForeColor = Color.Red
        Else
            lblETEnabled3.Text = "True"
            lblETEnabled3.ForeColor = Color.Green
        End If
        If (ds.Tables(0).Rows(0).Item(59) = "0") Then
            lblETEnabled4.Text = "False"
            lblETEnabled4.ForeColor = Color.Red
        Else
            lblETEnabled4.Text = "True"
            lblETEnabled4.ForeColor = Color.Green
        End If
        If (ds.Tables(0).Rows(0).Item(60) = "0") Then
            lblETEnabled5.Text = "False"
            lblETEnabled5.ForeColor = Color.Red
        Else
            lblETEnabled5.Text = "True"
            lblETEnabled5.ForeColor = Color.Green
        End If
        If (ds.Tables(0).Rows(0).Item(61) = "0") Then
            lblETEnabled6.Text = "False"
            lblETEnabled6.ForeColor = Color.Red
        Else
            lblETEnabled6.Text = "True"
            lblETEnabled6.ForeColor = Color.Green
        End If
        If (ds.Tables(0).Rows(0).Item(62) = "0") Then
            lblETEnabled7.Text = "False"
            lblETEnabled7.ForeColor = Color.Red
        Else
            lblETEnabled7.Text = "True"
            lblETEnabled7.ForeColor = Color.Green
        End If
        If (ds.Tables(0).Rows(0).Item(63) = "0") Then
            lblETEnabled8.Text = "False"
            lblETEnabled8.ForeColor = Color.Red
        Else
            lblETEnabled8.Text = "True"
            lblETEnabled8.ForeColor = Color.Green
        End If
        ' Station n's hour is at column 104 + 2(n−1) and its minute at 105 + 2(n−1). For example,
        ' station 3 reads its hour from 108 and its minute from 109. Each cell is converted
        ' implicitly to the control's Value type.
        Hour1.Value = ds.Tables(0).Rows(0).Item(104)
        Min1.Value = ds.Tables(0).Rows(0).Item(105)
        Hour2.Value = ds.Tables(0).Rows(0).Item(106)
        Min2.Value = ds.Tables(0).Rows(0).Item(107)
        Hour3.Value = ds.Tables(0).Rows(0).Item(108)
        Min3.Value = ds.Tables(0).Rows(0).Item(109)
        Hour4.Value = ds.Tables(0).Rows(0).Item(110)
        Min4.Value = ds.Tables(0).Rows(0).Item(111)
        Hour5.Value = ds.Tables(0).Rows(0).Item(112)
        Min5.Value = ds.Tables(0).Rows(0).Item(113)
        Hour6.Value = ds.Tables(0).Rows(0).Item(114)
        Min6.Value = ds.Tables(0).Rows(0).Item(115)
        Hour7.Value = ds.Tables(0).Rows(0).Item(116)
        Min7.Value = ds.Tables(0).Rows(0).Item(117)
        Hour8.Value = ds.Tables(0).Rows(0).Item(118)
        Min8.Value = ds.Tables(0).Rows(0).Item(119)
        ' Column 120 is the last one that save writes, so the seasonal adjustment always comes
        ' after the sixteen time values.
        txtSeasonalAdjustment.Value = ds.Tables(0).Rows(0).Item(120)
        ' Closing the reader releases the file so that btnSave can open it again. This line runs
        ' only if every assignment above succeeded.
        xrXmlFileReader.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds TimerSetup.xml from scratch. Columns 0–103 come from the current file, and the time
    ''' and seasonal values come from the controls. None of the other settings can change here.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim path As String
        ' VB array bounds are inclusive, so this holds 104 strings, indexes 0 to 103, one for each
        ' preserved column.
        Dim rString(103) As String
        Dim i As Integer

        path = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Dim xrXmlFileReader As XmlReader
        xrXmlFileReader = XmlReader.Create(path & "\TimerSetup.xml", New XmlReaderSettings())
        Dim ds As New DataSet
        ds.ReadXml(xrXmlFileReader)
        ' Copies every column before the time values as text. Columns 104–120 are skipped here
        ' because the controls supply them below.
        For i = 0 To 103
            rString(i) = ds.Tables(0).Rows(0).Item(i)
        Next
        ' The reader must be closed before the writer opens the same path. Otherwise the file
        ' would still be in use when the writer tries to replace it.
        xrXmlFileReader.Close()

        ' Passing Nothing as the encoding makes XmlTextWriter use UTF-8. Opening by file name
        ' overwrites the existing file at once, so the old contents survive only in rString.
        Dim writer As New XmlTextWriter(path & "\TimerSetup.xml", Nothing)

        With writer
            ' Indented output with two spaces keeps the file readable. ReadXml ignores the
            ' whitespace.
            .Formatting = Formatting.Indented
            .Indentation = 2
            .WriteStartDocument()
            ' The TimerSetup root and its single Settings child are the structure that ReadXml
            ' turns into table 0 with one row on the next load.
            .WriteStartElement("TimerSetup")
            .WriteStartElement("Settings")

            ' The order of these calls defines the column indexes that both handlers read. ET1,
            ' written from rString(56), comes back as Item(56) in the load handler. Inserting or
            ' reordering an element would shift every later index.
            .WriteElementString("Station1Name", rString(0))
            .WriteElementString("Station2Name", rString(1))
            .WriteElementString("Station3Name", rString(2))
            .WriteElementString("Station4Name", rString(3))
            .WriteElementString("Station5Name", rString(4))
            .WriteElementString("Station6Name", rString(5))
            .WriteElementString("Station7Name", rString(6))
            .WriteElementString("Station8Name", rString(7))
            .WriteElementString("Area1", rString(8))
            .WriteElementString("Area2", rString(9))
            .WriteElementString("Area3", rString(10))
            .WriteElementString("Area4", rString(11))
            .WriteElementString("Area5", rString(12))
            .WriteElementString("Area6", rString(13))
            .WriteElementString("Area7", rString(14))
            .WriteElementString("Area8", rString(15))
            .WriteElementString("RootDepth1", rString(16))
            .WriteElementString("RootDepth2", rString(17))
            .WriteElementString("RootDepth3", rString(18))
            .WriteElementString("RootDepth4", rString(19))
            .WriteElementString("RootDepth5", rString(20))
            .WriteElementString("RootDepth6", rString(21))
            .WriteElementString("RootDepth7", rString(22))
            .WriteElementString("RootDepth8", rString(23))
            .WriteElementString("Flow1", rString(24))
            .WriteElementString("Flow2", rString(25))
            .WriteElementString("Flow3", rString(26))
            .WriteElementString("Flow4", rString(27))
            .WriteElementString("Flow5", rString(28))
            .WriteElementString("Flow6", rString(29))
            .WriteElementString("Flow7", rString(30))
            .WriteElementString("Flow8", rString(31))
            .WriteElementString("Eff1", rString(32))
            .WriteElementString("Eff2", rString(33))
            .WriteElementString("Eff3", rString(34))
            .WriteElementString("Eff4", rString(35))
            .WriteElementString("Eff5", rString(36))
            .WriteElementString("Eff6", rString(37))
            .WriteElementString("Eff7", rString(38))
            .WriteElementString("Eff8", rString(39))
            .WriteElementString("Pump1", rString(40))
            .WriteElementString("Pump2", rString(41))
            .WriteElementString("Pump3", rString(42))
            .WriteElementString("Pump4", rString(43))
            .WriteElementString("Pump5", rString(44))
            .WriteElementString("Pump6", rString(45))
            .WriteElementString("Pump7", rString(46))
            .WriteElementString("Pump8", rString(47))
            .WriteElementString("Master1", rString(48))
            .WriteElementString("Master2", rString(49))
            .WriteElementString("Master3", rString(50))
            .WriteElementString("Master4", rString(51))
            .WriteElementString("Master5", rString(52))
            .WriteElementString("Master6", rString(53))
            .WriteElementString("Master7", rString(54))
            .WriteElementString("Master8", rString(55))
            .WriteElementString("ET1", rString(56))
            .WriteElementString("ET2", rString(57))
            .WriteElementString("ET3", rString(58))
            .WriteElementString("ET4", rString(59))
            .WriteElementString("ET5", rString(60))
            .WriteElementString("ET6", rString(61))
            .WriteElementString("ET7", rString(62))
            .WriteElementString("ET8", rString(63))
            .WriteElementString("Slope1", rString(64))
            .WriteElementString("Slope2", rString(65))
            .WriteElementString("Slope3", rString(66))
            .WriteElementString("Slope4", rString(67))
            .WriteElementString("Slope5", rString(68))
            .WriteElementString("Slope6", rString(69))
            .WriteElementString("Slope7", rString(70))
            .WriteElementString("Slope8", rString(71))
            .WriteElementString("SoilType1", rString(72))
            .WriteElementString("SoilType2", rString(73))
            .WriteElementString("SoilType3", rString(74))
            .WriteElementString("SoilType4", rString(75))
            .WriteElementString("SoilType5", rString(76))
            .WriteElementString("SoilType6", rString(77))
            .WriteElementString("SoilType7", rString(78))
            .WriteElementString("SoilType8", rString(79))
            .WriteElementString("Kd1", rString(80))
            .WriteElementString("Kd2", rString(81))
            .WriteElementString("Kd3", rString(82))
            .WriteElementString("Kd4", rString(83))
            .WriteElementString("Kd5", rString(84))
            .WriteElementString("Kd6", rString(85))
            .WriteElementString("Kd7", rString(86))
            .WriteElementString("Kd8", rString(87))
            .WriteElementString("Kmc1", rString(88))
            .WriteElementString("Kmc2", rString(89))
            .WriteElementString("Kmc3", rString(90))
            .WriteElementString("Kmc4", rString(91))
            .WriteElementString("Kmc5", rString(92))
            .WriteElementString("Kmc6", rString(93))
            .WriteElementString("Kmc7", rString(94))
            .WriteElementString("Kmc8", rString(95))
            .WriteElementString("Ks1", rString(96))
            .WriteElementString("Ks2", rString(97))
            .WriteElementString("Ks3", rString(98))
            .WriteElementString("Ks4", rString(99))
            .WriteElementString("Ks5", rString(100))
            .WriteElementString("Ks6", rString(101))
            .WriteElementString("Ks7", rString(102))
            .WriteElementString("Ks8", rString(103))
            ' Hours and minutes are written in pairs per station, matching the interleaved layout
            ' at columns 104–119 on the next load. Each control value is converted implicitly to a
            ' string.
            .WriteElementString("Hour1", Hour1.Value)
            .WriteElementString("Min1", Min1.Value)
            .WriteElementString("Hour2", Hour2.Value)
            .WriteElementString("Min2", Min2.Value)
            .WriteElementString("Hour3", Hour3.Value)
            .WriteElementString("Min3", Min3.Value)
            .WriteElementString("Hour4", Hour4.Value)
            .WriteElementString("Min4", Min4.Value)
            .WriteElementString("Hour5", Hour5.Value)
            .WriteElementString("Min5", Min5.Value)
            .WriteElementString("Hour6", Hour6.Value)
            .WriteElementString("Min6", Min6.Value)
            .WriteElementString("Hour7", Hour7.Value)
            .WriteElementString("Min7", Min7.Value)
            .WriteElementString("Hour8", Hour8.Value)
            .WriteElementString("Min8", Min8.Value)
            ' Written last so that it lands at column 120, the index the load handler reads.
            .WriteElementString("SeasonalAdjustment", txtSeasonalAdjustment.Value)


            ' The first call closes Settings and the second closes TimerSetup. WriteEndDocument
            ' then closes anything still open.
            .WriteEndElement()
            .WriteEndElement()
            .WriteEndDocument()
            ' Flush pushes buffered output to disk, and Close releases the file so that the next
            ' load or save can open it.
            .Flush()
            .Close()
        End With
        ' The confirmation is shown only after the writer has closed, so the new values are
        ' already on disk.
        MsgBox("Manual / Extra Times Saved!")
        ' A log entry is written on every save, whether or not any value actually changed, because
        ' nothing here compares the old and new times.
        Main1.WriteLogFile("User may have adjusted Manual / Extra Times")
    End Sub
End Class
