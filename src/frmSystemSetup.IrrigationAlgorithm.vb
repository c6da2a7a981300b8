' Runs a moisture-balance irrigation scheduler for eight stations. Unless weather.csv already ends
' with a row for yesterday, it runs the weather program named in TextBox1, reads data.txt, lets an
' enabled rain gauge replace the rain figures and appends the day to weather.csv. It then loads
' the XML settings tables, subtracts each station's demand from the last balances in the unit's MB
' file, adds effective rain and appends the new balances. Only when today's watering rules match
' does it build run times, split them across programs A, B and C with soak gaps, and pass them to
' UpDateMB and then UpDateTimer.
Imports System.IO
Imports System.Xml

Partial Public Class frmSystemSetup
    Inherits System.Windows.Forms.Form

    Private Sub RunIrrigationAlgorithm()
        ' All XML and CSV files are read from and written to the folder holding the running
        ' assembly. The one exception is data.txt, which is taken from the weather program's own
        ' folder.
        Dim executerDIR As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Dim weatherProgram As String
        Dim dataDIR As String
        Dim filereader As StreamReader
        Dim datafilereader As StreamReader
        Dim temp1 As String
        Dim historicaletodate As String
        Dim line As String
        Dim lines As String
        Dim dataYESTERDAY As DateTime
        Dim dataTODAY As DateTime
        Dim Eto As Decimal
        Dim totalrainfall As Decimal
        Dim effectiverain As Decimal
        Dim seperator As String = " "

        'Weather data are checked for the previous day
        dataYESTERDAY = Date.Now
        ' AddDays handles month and year rollover, so a run on the first of a month compares
        ' against the last day of the previous month.
        dataYESTERDAY = dataYESTERDAY.AddDays(-1)
        ' Must match the MM/dd/yyyy text written into column 0 of weather.csv further down. Both
        ' use the current culture's date separator, so the comparison only holds while that
        ' culture stays the same between runs.
        historicaletodate = dataYESTERDAY.ToString("MM/dd/yyyy")

        ' This copy of SystemSetup.xml is read only for the rain-gauge flag. The same file is read
        ' again into SystemSetup for every other setting.
        Dim XmlReader2 As XmlReader = XmlReader.Create(executerDIR & "\SystemSetup.xml", New XmlReaderSettings)
        Dim RainGaugeSetup As New DataSet
        RainGaugeSetup.ReadXml(XmlReader2)

        Try
            ' With no weather.csv the check is skipped and the full run goes ahead.
            If IO.File.Exists(executerDIR & "\weather.csv") Then
                filereader = New StreamReader(executerDIR & "\weather.csv")
                Dim dateparts() As String
                lines = ""
                temp1 = ""
                Dim aa As Integer
                aa = 0
                line = ""
                Dim LineCount As Integer
                LineCount = 0
                Dim csvrecord As New ArrayList
                ' Read the lines from the file until the end 
                ' of the file is reached.
                While filereader.EndOfStream <> True
                    ' Every row is read so that, after the loop, line holds the last one; only
                    ' that row matters for the date check below.
                    line = filereader.ReadLine
                    LineCount = LineCount + 1
                    csvrecord.Add(line)
                End While
                filereader.Close()

                ' An empty file leaves line as "", so temp1 is "" and never equals the date, and
                ' the run proceeds.
                dateparts = Split(line, ",")
                'parse out the date of the last weather record
                temp1 = dateparts(0)

                ' temp1 is the date
                If temp1 = historicaletodate Then

                    ' A last row dated yesterday ends the method here. This happens before the
                    ' weather program runs and before any row is appended to weather.csv or the MB
                    ' file.
                    filereader.Close()
                    XmlReader2.Close()
                    Return

                Else

                    filereader.Close()
                    XmlReader2.Close()

                End If
            End If
        Catch ex As Exception
            ' Any error while reading weather.csv is only logged. Control then falls through and
            ' the full run goes ahead as if no row for yesterday existed.
            Main1.WriteLogFile(" ERROR: " & ex.Message)
        End Try

        ' MessageForm stays open through the weather and balance steps. It is closed on each early
        ' exit, or just before MessageForm2 takes over for scheduling.
        MessageForm.Show()
        Main1.WriteLogFile("Starting irrigation algorithm ...")
        '----------------------------------------------------------------

        dataDIR = Path.GetDirectoryName(TextBox1.Text)
        weatherProgram = TextBox1.Text

        Main1.WriteLogFile("STARTING process of getting weather data from weather application ...")

        Try
            Dim InitializeWeatherDataCollection As New Process

            InitializeWeatherDataCollection.StartInfo.FileName = weatherProgram
            ' The single argument "i" is passed, and the window is hidden, so nothing appears on
            ' screen while the program runs.
            InitializeWeatherDataCollection.StartInfo.Arguments = "i"
            InitializeWeatherDataCollection.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            InitializeWeatherDataCollection.Start()
            ' Waiting here means the weather application has finished before data.txt is read.
            ' If the start fails, the error is logged and the run ends without reading data.txt.
            InitializeWeatherDataCollection.WaitForExit()
            InitializeWeatherDataCollection.Close()
        Catch ex As Exception
            ' A failure to start or wait for the program ends the run here. No weather row,
            ' balance row or schedule is then written for this pass.
            Main1.WriteLogFile(" ERROR: " & ex.Message)
            XmlReader2.Close()
            MessageForm.Close()
            Return
        End Try
        Main1.WriteLogFile("Got weather data from weather application")

        'Read the data.txt file of the weather application

        Dim wholefile As String
        Dim dataparts() As String

        ' Only the first line of data.txt is read. Its comma-separated fields are used as the
        ' date, Eto, total rain, effective rain, and a fifth field copied unchanged into
        ' weather.csv. No Try covers this, so a missing file or a line with fewer than five fields
        ' throws out of the method.
        datafilereader = New StreamReader(dataDIR & "\" & "data.txt")
        wholefile = datafilereader.ReadLine
        dataparts = wholefile.Split(",")
        ' The conversion from text to DateTime follows the current culture's date format.
        dataTODAY = dataparts(0)
        rainfall1 = dataparts(2)
        effectiverain1 = dataparts(3)
        datafilereader.Close()
        '---------------------------RAIN GAUGE---------------------------------------------
        Dim RainfallArray(1) As Decimal
        ' Column 29 of the first SystemSetup row set to "1" selects the rain gauge. Its two
        ' readings then replace both rain figures from data.txt before weather.csv is written.
        If RainGaugeSetup.Tables(0).Rows(0).Item(29) = "1" Then
            Main1.WriteLogFile("Getting data from tipping bucket rain gauge ...")
            ' RainfallArray has indices 0 and 1. After GetRainData, index 0 is taken as total rain
            ' and index 1 as effective rain. ResetRainGauge is called only after both have been
            ' read.
            GetRainData(RainfallArray)
            Main1.WriteLogFile("Got data from tipping bucket rain gauge")
            rainfall1 = RainfallArray(0)
            effectiverain1 = RainfallArray(1)
            ResetRainGauge()
            XmlReader2.Close()
        End If
        XmlReader2.Close()
        '---------------------------rain gauge end------------------------------------------

        'Saves to ETo weather file: weather.csv

        Dim weatherfile As StreamWriter
        ' Opened for appending, so weather.csv gains one row per run. Column 0 is what the
        ' check at the start of the run compares against, in the same MM/dd/yyyy format.
        weatherfile = New StreamWriter(executerDIR & "\weather.csv", True)
        ' The date written here comes from data.txt, not from the clock. The skip check at the
        ' start therefore only fires on a later run when data.txt's date was yesterday.
        weatherfile.WriteLine(Format(dataTODAY, "MM/dd/yyyy") & "," & dataparts(1) & "," & rainfall1 & "," & effectiverain1 & "," & dataparts(4))
        ' Eto and effectiverain are the two weather inputs used by the balance update below.
        ' effectiverain is the same amount for every station.
        Eto = dataparts(1)
        totalrainfall = rainfall1
        effectiverain = effectiverain1
        weatherfile.Close()

        XmlReader2.Close()
        Main1.WriteLogFile("Irrigation algorithm got weather data into weather.csv file")
        'Set up XML reader methods for the data tables
        Dim XmlReader1 As XmlReader
        ' All four readers are created before any is used. The ks reader is closed after the Ks
        ' lookup; the other three are closed at the no-watering exit or at the end.
        XmlReader1 = XmlReader.Create(executerDIR & "\SoilTypes.xml", New XmlReaderSettings)
        Dim XmlReader3 As XmlReader
        XmlReader3 = XmlReader.Create(executerDIR & "\TimerSetup.xml", New XmlReaderSettings)
        Dim XmlReader4 As XmlReader
        XmlReader4 = XmlReader.Create(executerDIR & "\SystemSetup.xml", New XmlReaderSettings)
        Dim XmlReader5 As XmlReader
        XmlReader5 = XmlReader.Create(executerDIR & "\ks.xml", New XmlReaderSettings)
        'Set up data tables from input files

        Dim SoilType As New DataSet
        Dim TimerSetup As New DataSet
        Dim SystemSetup As New DataSet
        Dim ks As New DataSet

        ' In each DataSet, row 0 of the first table holds the single settings record that all the
        ' Item(n) lookups below read by column position. Inserting or reordering a column in
        ' TimerSetup.xml or SystemSetup.xml therefore shifts every index after it.
        SoilType.ReadXml(XmlReader1)
        TimerSetup.ReadXml(XmlReader3)
        SystemSetup.ReadXml(XmlReader4)
        ks.ReadXml(XmlReader5)

        Dim MBFilename As String
        Dim MBfile As StreamReader
        Dim unitCode As String
        Dim timerPort As String

        ' Item 4 names the unit, and so also the balance file (the unit code followed by MB.csv).
        ' Item 5 is passed unchanged to UpDateTimer as the timer port.
        unitCode = SystemSetup.Tables(0).Rows(0).Item(4)
        timerPort = SystemSetup.Tables(0).Rows(0).Item(5)
        ' Opened and closed only to check that the balance file for the unit code in item 4
        ' exists. A missing file throws FileNotFoundException here, before any balance is
        ' written.
        MBFilename = SystemSetup.Tables(0).Rows(0).Item(4) & "MB.csv"
        MBfile = New StreamReader(executerDIR & "\" & MBFilename)
        MBfile.Close()

        'Get data from station tables corresponding to system setup data 

        Dim soilName(8) As String
        Dim soilRecord(8) As String
        Dim mbsoil(8) As Decimal
        Dim atcc(8) As Decimal
        Dim appl(8) As Decimal
        Dim rootDepth(8) As Decimal
        Dim ksName(8) As String
        Dim ksValue(8) As Double
        Dim kdName(8) As String
        Dim kdFactor(8) As Double
        Dim kmcName(8) As String
        Dim kmcFactor(8) As Double
        Dim mad(8) As Decimal
        Dim slopeFactor(8) As Decimal

        ' Items 96 to 103 hold each station's Ks name, which is looked up in column 0 of the ks
        ' table.
        ksName(1) = TimerSetup.Tables(0).Rows(0).Item(96)
        ksName(2) = TimerSetup.Tables(0).Rows(0).Item(97)
        ksName(3) = TimerSetup.Tables(0).Rows(0).Item(98)
        ksName(4) = TimerSetup.Tables(0).Rows(0).Item(99)
        ksName(5) = TimerSetup.Tables(0).Rows(0).Item(100)
        ksName(6) = TimerSetup.Tables(0).Rows(0).Item(101)
        ksName(7) = TimerSetup.Tables(0).Rows(0).Item(102)
        ksName(8) = TimerSetup.Tables(0).Rows(0).Item(103)

        Dim soilIndex As Integer
        Dim recordcount As Integer
        Dim x As Integer

        ' thisMonth runs from 1 to 12 and is used directly as a column index. The ks table must
        ' therefore have the name in column 0 and the twelve monthly values in columns 1 to 12.
        recordcount = ks.Tables(0).Rows.Count
        Dim thisMonth As Integer
        Dim timeNow As DateTime
        timeNow = DateTime.Now

        thisMonth = timeNow.Month

        For i = 1 To 8

            ' ksValue starts at 0 for each station. It stays 0 if the station's enable flag (items
            ' 56 to 63) is not "1" or if no row name matches, which makes that station's demand 0.
            ' If several rows match, the last one wins.
            ksValue(i) = 0.0

            For x = 0 To recordcount - 1

                If ((ksName(i).ToString = ks.Tables(0).Rows(x).Item(0)) And (TimerSetup.Tables(0).Rows(0).Item(55 + i) = "1")) Then
                    ksValue(i) = (ks.Tables(0).Rows(x).Item(thisMonth))
                End If

            Next

        Next

        XmlReader5.Close()

        ' Items 80 to 87 hold each station's Kd name, which is matched in table 2 of KmcKd.xml.
        kdName(1) = TimerSetup.Tables(0).Rows(0).Item(80)
        kdName(2) = TimerSetup.Tables(0).Rows(0).Item(81)
        kdName(3) = TimerSetup.Tables(0).Rows(0).Item(82)
        kdName(4) = TimerSetup.Tables(0).Rows(0).Item(83)
        kdName(5) = TimerSetup.Tables(0).Rows(0).Item(84)
        kdName(6) = TimerSetup.Tables(0).Rows(0).Item(85)
        kdName(7) = TimerSetup.Tables(0).Rows(0).Item(86)
        kdName(8) = TimerSetup.Tables(0).Rows(0).Item(87)

        ' Without KmcKd.xml, kdFactor and kmcFactor stay 0 for all stations, so no demand is
        ' subtracted today.
        If (IO.File.Exists(executerDIR & "\KmcKd.xml")) Then
            Dim DataReader6 As XmlReader
            DataReader6 = XmlReader.Create(executerDIR & "\KmcKd.xml", New XmlReaderSettings)
            Dim kmckd As New DataSet
            kmckd.ReadXml(DataReader6)
            ' Because table 2 is indexed, KmcKd.xml must yield at least three tables.
            recordcount = kmckd.Tables(2).Rows.Count

            For i = 1 To 8

                kdFactor(i) = 0.0

                For x = 0 To recordcount - 1

                    ' kdFactor comes from table 2 and kmcFactor from table 1 of KmcKd.xml. Each is
                    ' matched on column 0 and read from column 1, and the last matching row
                    ' wins.
                    If (kdName(i).ToString = kmckd.Tables(2).Rows(x).Item(0)) Then
                        kdFactor(i) = (kmckd.Tables(2).Rows(x).Item(1))
                    End If

                Next

            Next

            ' Items 88 to 95 hold each station's Kmc name, which is matched in table 1.
            kmcName(1) = TimerSetup.Tables(0).Rows(0).Item(88)
            kmcName(2) = TimerSetup.Tables(0).Rows(0).Item(89)
            kmcName(3) = TimerSetup.Tables(0).Rows(0).Item(90)
            kmcName(4) = TimerSetup.Tables(0).Rows(0).Item(91)
            kmcName(5) = TimerSetup.Tables(0).Rows(0).Item(92)
            kmcName(6) = TimerSetup.Tables(0).Rows(0).Item(93)
            kmcName(7) = TimerSetup.Tables(0).Rows(0).Item(94)
            kmcName(8) = TimerSetup.Tables(0).Rows(0).Item(95)

            recordcount = kmckd.Tables(1).Rows.Count

            For i = 1 To 8

                kmcFactor(i) = 0.0

                For x = 0 To recordcount - 1

                    If (kmcName(i).ToString = kmckd.Tables(1).Rows(x).Item(0)) Then
                        kmcFactor(i) = (kmckd.Tables(1).Rows(x).Item(1))
                    End If

                Next

            Next

            DataReader6.Close()
        Else
            Main1.WriteLogFile("ERROR: Can't find fike:KmcKd.xml")
        End If

        For i = 1 To 8

            ' Items 72 to 79 hold each station's soil name.
            soilName(i) = TimerSetup.Tables(0).Rows(0).Item(71 + i)
            x = 0

            ' SoilType row 0 holds one comma-separated soil record in each of columns 0-6,
            ' with the soil name first. If no column matches, soilIndex keeps the previous
            ' station's match, or 0 for station 1.
            Do While x <= 6

                soilRecord(i) = SoilType.Tables(0).Rows(0).Item(x)
                soilRecord(i) = soilRecord(i).Split(",").GetValue(0)

                If soilName(i) = soilRecord(i) Then

                    soilIndex = x
                    Exit Do

                End If

                x = x + 1

            Loop

            ' After splitting on commas, the soil record is read by position: field 0 is the name,
            ' field 1 gives mad, fields 3 to 6 are the four slope-class factors, and field 7 times
            ' rootDepth (items 16 to 23) gives atcc. Example: field 7 of 0.15 with rootDepth 6
            ' gives atcc 0.9, the ceiling on the balance.
            soilRecord(i) = SoilType.Tables(0).Rows(0).Item(soilIndex)
            rootDepth(i) = TimerSetup.Tables(0).Rows(0).Item(15 + i)
            mbsoil(i) = soilRecord(i).Split(",").GetValue(7)
            atcc(i) = mbsoil(i) * rootDepth(i)
            mad(i) = soilRecord(i).Split(",").GetValue(1)

            ' A slope value other than the four listed leaves slopeFactor at 0.
            If TimerSetup.Tables(0).Rows(0).Item(i + 64 - 1) = "0to3" Then

                ' Items 64 to 71 hold each station's slope class; "0to3" takes field 3 of the soil
                ' record.
                slopeFactor(i) = soilRecord(i).Split(",").GetValue(3)

            End If

            If TimerSetup.Tables(0).Rows(0).Item(i + 64 - 1) = ">4to6" Then

                slopeFactor(i) = soilRecord(i).Split(",").GetValue(4)

            End If

            If TimerSetup.Tables(0).Rows(0).Item(i + 64 - 1) = ">7to12" Then
                slopeFactor(i) = soilRecord(i).Split(",").GetValue(5)
            End If

            If TimerSetup.Tables(0).Rows(0).Item(i + 64 - 1) = ">13" Then
                slopeFactor(i) = soilRecord(i).Split(",").GetValue(6)
            End If

        Next

        Dim etDemand(8) As Double

        For i = 1 To 8

            ' Demand is Eto times the three factors, so a zero in any factor zeroes it. Example:
            ' Eto 0.2, Ks 0.8, Kd 1.0 and Kmc 1.2 give 0.192.
            etDemand(i) = (Eto) * (ksValue(i)) * (kdFactor(i)) * (kmcFactor(i))

        Next

        'get the MB contents from the file

        Dim MBdata As String
        Dim MBRead As StreamReader
        Dim MBWrite As StreamWriter

        MBdata = ""
        ' The whole file is scanned so that MBdata ends up holding the last row; earlier rows
        ' serve only as history.
        MBRead = System.IO.File.OpenText(executerDIR & "\" & unitCode & "MB.csv")

        Do While MBRead.EndOfStream <> True
            MBdata = MBRead.ReadLine
        Loop

        Dim mb(8) As Decimal
        ' The last row of the MB file carries the balances to start from. After the date, each
        ' station has five fields: start balance, demand, effective rain, the zero column and
        ' end balance. The end balances therefore sit at fields 5, 10, ..., 40, the layout
        ' written below. A file with no rows, or a last row with fewer fields, throws here.
        mb(1) = CDec(MBdata.Split(",").GetValue(5))
        mb(2) = CDec(MBdata.Split(",").GetValue(10))
        mb(3) = CDec(MBdata.Split(",").GetValue(15))
        mb(4) = CDec(MBdata.Split(",").GetValue(20))
        mb(5) = CDec(MBdata.Split(",").GetValue(25))
        mb(6) = CDec(MBdata.Split(",").GetValue(30))
        mb(7) = CDec(MBdata.Split(",").GetValue(35))
        mb(8) = CDec(MBdata.Split(",").GetValue(40))

        MBRead.Close()

        ' Opened for appending after the reader is closed, so each run adds one row below the row
        ' just read.
        MBWrite = New StreamWriter(executerDIR & "\" & unitCode & "MB.csv", True)

        Dim startbalance(8) As Decimal
        Dim irrigation(8) As Decimal
        ' irrigation stays 0 for every station here, so the irrigation column of the row written
        ' below is always 0. The same array is later passed to UpDateMB.
        irrigation(1) = 0
        irrigation(2) = 0
        irrigation(3) = 0
        irrigation(4) = 0
        irrigation(5) = 0
        irrigation(6) = 0
        irrigation(7) = 0
        irrigation(8) = 0

        ' Each new balance is the last end balance minus today's demand plus effective rain,
        ' clamped to the range 0 to atcc. Example: 0.6 - 0.192 + 0.1 = 0.508, which is kept with
        ' atcc 0.9; rain of 0.6 instead would give 1.008, cut to 0.9. Subtracting the Double
        ' demand computes in Double before the result is stored back as Decimal.
        x = 1
        Do While x <= 8
            startbalance(x) = mb(x)
            mb(x) = mb(x) - etDemand(x) + effectiverain

            If mb(x) > atcc(x) Then
                mb(x) = atcc(x)
            End If

            If mb(x) < 0 Then
                mb(x) = 0
            End If
            x = x + 1
        Loop

        ' The row is dated by the clock and ends with eight extra "0.00" fields, giving 49 fields
        ' in all. It is appended before the watering decision, so balances advance on every day
        ' the weather step runs, whether or not watering follows.
        MBWrite.WriteLine(Format(DateTime.Now, "MM/dd/yyyy") & "," & startbalance(1) & "," & etDemand(1) & "," & effectiverain & "," & irrigation(1) & "," & mb(1) & "," & _
                           startbalance(2) & "," & etDemand(2) & "," & effectiverain & "," & irrigation(2) & "," & mb(2) & "," & _
                           startbalance(3) & "," & etDemand(3) & "," & effectiverain & "," & irrigation(3) & "," & mb(3) & "," & _
                           startbalance(4) & "," & etDemand(4) & "," & effectiverain & "," & irrigation(4) & "," & mb(4) & "," & _
                           startbalance(5) & "," & etDemand(5) & "," & effectiverain & "," & irrigation(5) & "," & mb(5) & "," & _
                           startbalance(6) & "," & etDemand(6) & "," & effectiverain & "," & irrigation(6) & "," & mb(6) & "," & _
                           startbalance(7) & "," & etDemand(7) & "," & effectiverain & "," & irrigation(7) & "," & mb(7) & "," & _
                           startbalance(8) & "," & etDemand(8) & "," & effectiverain & "," & irrigation(8) & "," & mb(8) & "," & _
                           "0.00,0.00,0.00,0.00,0.00,0.00,0.00,0.00")

        MBWrite.Close()
        Main1.WriteLogFile("Irrigation algorithm update moisture balance based on weather data. Now checking to see if irrigation will run today?")
        '----------------------------------------------------------
        'Determine if irrigation cycle will run today
        'via system setup values
        '----------------------------------------------------------

        Dim RunToday As Boolean
        Dim TodayDate As Integer
        Dim TodayDayofWeek As Integer

        ' Each rule below can only turn RunToday on, with one exception: the 31st-day check turns
        ' off what the odd-day rule set. Rules tested after that check can still turn it back on.
        RunToday = False
        timeNow = DateTime.Now
        TodayDate = timeNow.Day
        timeNow = DateTime.Now
        TodayDayofWeek = timeNow.DayOfWeek

        ' Item 6 "True" waters on even days of the month and item 7 on odd days. Example: on the
        ' 14th, 14 Mod 2 is 0, so only the even-day rule can match.
        If SystemSetup.Tables(0).Rows(0).Item(6) = "True" And TodayDate Mod 2 = 0 Then
            RunToday = True
        End If
        If SystemSetup.Tables(0).Rows(0).Item(7) = "True" And TodayDate Mod 2 = 1 Then
            RunToday = True
            'Watering on the 31st day of the month is prevented if the optional setting is turned on
            If TodayDate = 31 And SystemSetup.Tables(0).Rows(0).Item(8) = "1" Then
                RunToday = False
                InitializeTimer()
            End If

        End If
        ' Item 9 "True" together with item 11 "0" waters every day.
        If SystemSetup.Tables(0).Rows(0).Item(9) = "True" And SystemSetup.Tables(0).Rows(0).Item(11) = "0" Then
            RunToday = True
        End If

        ' With item 12 "True", items 13 to 19 are weekday flags for Sunday through Saturday. They
        ' are matched against DayOfWeek, which counts from 0 for Sunday to 6 for Saturday.
        If SystemSetup.Tables(0).Rows(0).Item(12) = "True" And SystemSetup.Tables(0).Rows(0).Item(13) = "1" And TodayDayofWeek = "0" Then
            RunToday = True
        End If
        If SystemSetup.Tables(0).Rows(0).Item(12) = "True" And SystemSetup.Tables(0).Rows(0).Item(14) = "1" And TodayDayofWeek = "1" Then
            RunToday = True
        End If
        If SystemSetup.Tables(0).Rows(0).Item(12) = "True" And SystemSetup.Tables(0).Rows(0).Item(15) = "1" And TodayDayofWeek = "2" Then
            RunToday = True
        End If
        If SystemSetup.Tables(0).Rows(0).Item(12) = "True" And SystemSetup.Tables(0).Rows(0).Item(16) = "1" And TodayDayofWeek = "3" Then
            RunToday = True
        End If
        If SystemSetup.Tables(0).Rows(0).Item(12) = "True" And SystemSetup.Tables(0).Rows(0).Item(17) = "1" And TodayDayofWeek = "4" Then
            RunToday = True
        End If
        If SystemSetup.Tables(0).Rows(0).Item(12) = "True" And SystemSetup.Tables(0).Rows(0).Item(18) = "1" And TodayDayofWeek = "5" Then
            RunToday = True
        End If
        If SystemSetup.Tables(0).Rows(0).Item(12) = "True" And SystemSetup.Tables(0).Rows(0).Item(19) = "1" And TodayDayofWeek = "6" Then
            RunToday = True
        End If

        If RunToday = False Then

            ' Closes the readers opened above before the early exit.
            XmlReader4.Close()
            XmlReader3.Close()
            XmlReader1.Close()
            MessageForm.Close()
            ' On this exit the balance row has already been appended. No schedule is built, and
            ' neither UpDateMB nor UpDateTimer is called.
            Main1.WriteLogFile("Irrigation algorithm FINISHED! No watering today.")
            Exit Sub

        End If
        MessageForm.Close()

        ' MessageForm2 stays open for the scheduling phase and is closed after the timer update.
        MessageForm2.Show()
        Main1.WriteLogFile("Irrigation algorithm developing irrigation schedules")

        Dim flow(8) As Decimal

        x = 1
        Do While x <= 8

            ' Items 24 to 31 hold each station's flow, which also scales watertoapply further
            ' down.
            flow(x) = TimerSetup.Tables(0).Rows(0).Item(23 + x)

            x = x + 1

        Loop

        Dim area(8) As Decimal

        x = 1
        Do While x <= 8

            ' Items 8 to 15 hold area and items 32 to 39 efficiency. Both are divisors in
            ' precipRate for all eight stations, enabled or not, so neither may be 0 or the
            ' Decimal division throws.
            area(x) = TimerSetup.Tables(0).Rows(0).Item(7 + x)
            x = x + 1

        Loop

        Dim efficiency(8) As Decimal

        x = 1
        Do While x <= 8

            ' Efficiency is a percentage; the 0.01 factor below turns 80 into 0.8.
            efficiency(x) = TimerSetup.Tables(0).Rows(0).Item(31 + x)
            x = x + 1

        Loop

        Dim precipRate(8) As Decimal

        x = 1
        Do While x <= 8

            ' Equal to 96.25 × flow × efficiency × 0.01 ÷ area. Example: flow 0.04, area 2.0
            ' and efficiency 80 give 96.25 × 0.04 ÷ 2.5 = 1.54. The × 60 conversions below
            ' treat the result as a per-hour rate.
            precipRate(x) = (96.25 * flow(x)) / ((area(x)) / ((efficiency(x)) * 0.01))
            x = x + 1

        Loop

        Dim extraMinutes(7) As Decimal

        ' Each pair of items 104-119 is one station's hours and minutes, turned into minutes.
        ' extraMinutes is indexed 0 to 7 like runMinutes.
        extraMinutes(0) = ((60 * TimerSetup.Tables(0).Rows(0).Item(104)) + TimerSetup.Tables(0).Rows(0).Item(105))
        extraMinutes(1) = ((60 * TimerSetup.Tables(0).Rows(0).Item(106)) + TimerSetup.Tables(0).Rows(0).Item(107))
        extraMinutes(2) = ((60 * TimerSetup.Tables(0).Rows(0).Item(108)) + TimerSetup.Tables(0).Rows(0).Item(109))
        extraMinutes(3) = ((60 * TimerSetup.Tables(0).Rows(0).Item(110)) + TimerSetup.Tables(0).Rows(0).Item(111))
        extraMinutes(4) = ((60 * TimerSetup.Tables(0).Rows(0).Item(112)) + TimerSetup.Tables(0).Rows(0).Item(113))
        extraMinutes(5) = ((60 * TimerSetup.Tables(0).Rows(0).Item(114)) + TimerSetup.Tables(0).Rows(0).Item(115))
        extraMinutes(6) = ((60 * TimerSetup.Tables(0).Rows(0).Item(116)) + TimerSetup.Tables(0).Rows(0).Item(117))
        extraMinutes(7) = ((60 * TimerSetup.Tables(0).Rows(0).Item(118)) + TimerSetup.Tables(0).Rows(0).Item(119))

        Dim seasonalAdjustment As Decimal

        ' Item 120 is a percentage applied only to the extra minutes, not to the computed refill
        ' time. Example: 30 extra minutes at 50 give 15.
        seasonalAdjustment = TimerSetup.Tables(0).Rows(0).Item(120)

        ' Compute watering time

        Dim runMinutes(8) As Decimal

        x = 0

        Do While x <= 7

            ' The clamp above keeps mb at or below atcc, so the refill time is never negative. An
            ' enabled station with precipRate 0 makes this division throw.
            If TimerSetup.Tables(0).Rows(0).Item(56 + x) = "1" Then

                ' Minutes needed to refill from today's balance up to atcc at precipRate per
                ' hour. Example: atcc 0.9, mb 0.52 and precipRate 1.54 give 0.38 ÷ 1.54 × 60 ≈
                ' 14.8, which is truncated to 14 further down. Items 56-63 are the same enable
                ' flags that gate the monthly Ks above.
                runMinutes(x) = ((atcc(x + 1) - mb(x + 1)) / (precipRate(x + 1))) * 60

            Else 'no watering for this station

                runMinutes(x) = 0

            End If

            x = x + 1

        Loop

        ' cycletime is the longest a single cycle may run, derived from the slope factor and the
        ' gap between precipRate and mad. Example: slopeFactor 0.3, precipRate 1.54 and mad 0.5
        ' give 18 ÷ 1.04 ≈ 17.3 minutes.
        Dim cycletime(8) As Double

        x = 0
        Do While x <= 7
            ' This is a Decimal division, so precipRate must differ from mad for every station.
            ' If mad is larger, cycletime is negative and the station runs in one cycle.
            cycletime(x) = (60 * slopeFactor(x + 1)) / (precipRate(x + 1) - mad(x + 1))
            x = x + 1
        Loop

        Dim gallonsallow(8) As Decimal
        Dim soakMinutes(8) As Decimal

        x = 0
        Do While x <= 7
            ' Runs for all eight stations, enabled or not; a zero precipRate, as from a zero flow
            ' on an unused station, gives 0. Example: mad 0.5 at 1.54 per hour gives about
            ' 19.5 minutes.
            If precipRate(x + 1) = 0 Then
                soakMinutes(x) = 0
            Else
                soakMinutes(x) = (mad(x + 1) / precipRate(x + 1)) * 60
            End If
            x = x + 1
        Loop

        x = 0
        Do While x <= 7
            ' Int drops the fractional minute. A refill time under one minute therefore becomes 0,
            ' and the station then runs only for its extra minutes, if it has any.
            runMinutes(x) = Int(runMinutes(x))
            x = x + 1
        Loop

        'handle deficit watering

        x = 0
        Do While x <= 7
            ' The scaled allowance is also truncated, and it is computed for all eight stations
            ' regardless of the enable flags. Example: 45 extra minutes at 90 give 40.5, which is
            ' kept as 40.
            extraMinutes(x) = Int(extraMinutes(x) * (seasonalAdjustment / 100))
            x = x + 1
        Loop

        x = 0
        Do While x <= 7
            ' Example: 14 refill minutes plus 15 extra minutes give 29.
            runMinutes(x) = runMinutes(x) + extraMinutes(x)
            x = x + 1
        Loop

        x = 0
        Do While x <= 7
            ' 599 minutes is 9 h 59 min, the largest run time whose hour still fits the single
            ' digit after the "0" prefix below. This keeps the later hour parse two
            ' characters wide; a single cycle of 600 minutes or more would not fit the layout.
            If runMinutes(x) > 599 Then
                runMinutes(x) = 599
            Else
                runMinutes(x) = runMinutes(x)
            End If
            x = x + 1
        Loop

        Main1.WriteLogFile("Station gross run times, 1->" & runMinutes(0) & " 2->" & runMinutes(1) & " 3->" & runMinutes(2) & " 4->" & runMinutes(3) & _
                           " 5->" & runMinutes(4) & " 6->" & runMinutes(5) & " 7->" & runMinutes(6) & " 8->" & runMinutes(7))

        Dim watertoapply(8) As Decimal

        For i = 1 To 8
            ' Format rounds to two decimals before the value is converted back to Decimal.
            ' Example: 14 minutes at flow 0.04 gives 0.56.
            watertoapply(i) = Format(runMinutes(i - 1) * flow(i), "0.00")
        Next

        Main1.WriteLogFile("Water used for staions, 1->" & watertoapply(1) & " 2->" & watertoapply(2) & " 3->" & watertoapply(3) & " 4->" & watertoapply(4) & _
                           " 5->" & watertoapply(5) & " 6->" & watertoapply(6) & " 7->" & watertoapply(7) & " 8->" & watertoapply(8))

        'handles watering allowances

        Dim cycleCount(8) As Decimal

        x = 0
        Do While x <= 7
            ' A zero cycletime, from a slope value that matched none of the four classes,
            ' gives cycleCount 0, which means a single cycle.
            If cycletime(x) = 0 Then
                cycleCount(x) = 0
            Else
                ' Example: 45 minutes with a cycletime of 17.3 gives about 2.6, which the split
                ' below turns into three cycles.
                cycleCount(x) = runMinutes(x) / cycletime(x)
            End If
            x = x + 1
        Loop

        Dim delaymin As Short
        Dim delaysec As Short
        Dim startHour As Integer
        Dim startMinute As Integer

        ' Items 22 and 23 give the delay between stations in minutes and seconds. Items 20 and 21
        ' give the start hour and minute that are added to every program start and end time at the
        ' end. Non-numeric text in any of these throws on conversion.
        delaymin = SystemSetup.Tables(0).Rows(0).Item(22)
        delaysec = SystemSetup.Tables(0).Rows(0).Item(23)
        startHour = SystemSetup.Tables(0).Rows(0).Item(20)
        startMinute = SystemSetup.Tables(0).Rows(0).Item(21)

        Dim mbstarttime As DateTime
        mbstarttime = New DateTime(0)
        mbstarttime = Convert.ToDateTime("01-01-2010 00:00:00")

        ' Each program array holds ten "HH:MM:SS" strings. Index 0 is the program's start time,
        ' indices 1 to 8 are the run lengths of stations 1 to 8 in that cycle (seconds always 00),
        ' and index 9 is the program's end time. A holds first cycles, B second cycles and C third
        ' cycles, and "00:00:00" means the station does not run in that cycle.
        Dim programA() As String = {"00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00"}
        Dim programB() As String = {"00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00"}
        Dim programC() As String = {"00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00"}

        ' These arrays are indexed 0 to 7 like runMinutes. A station keeps 0 in every cycle it
        ' does not use.
        Dim cycle1Minutes() As Decimal = {0, 0, 0, 0, 0, 0, 0, 0}
        Dim cycle2Minutes() As Decimal = {0, 0, 0, 0, 0, 0, 0, 0}
        Dim cycle3Minutes() As Decimal = {0, 0, 0, 0, 0, 0, 0, 0}

        Dim cycles As Short
        Dim waterremainder As Decimal

        'split the watering time into one, two or three cycles

        x = 0
        Do While x <= 7

            ' cycleCount is the number of cycletime-long cycles needed. Anything above two
            ' still gives three cycles, so a cycle can be longer than cycletime.
            If cycleCount(x) <= 1 Then
                cycles = 1
            End If

            If (cycleCount(x) > 1) And (cycleCount(x) <= 2) Then
                cycles = 2
            End If

            If cycleCount(x) > 2 Then
                cycles = 3
            End If

            Select Case cycles

                Case 1
                    ' The whole run goes into cycle 1, and cycles 2 and 3 stay 0.
                    cycle1Minutes(x) = (runMinutes(x)) / 1

                Case 2
                    ' runMinutes is a whole number here, so the remainder is 0 or 0.5 and
                    ' the extra half minute goes to the first cycle. Example: 45 minutes
                    ' splits into 23 and 22.
                    waterremainder = ((runMinutes(x)) / 2) - Int((runMinutes(x)) / 2)
                    cycle1Minutes(x) = ((runMinutes(x)) / 2) + (waterremainder)
                    cycle2Minutes(x) = ((runMinutes(x)) / 2) - (waterremainder)

                Case 3
                    ' runMinutes is a whole number, so the remainder after dividing by three is 0,
                    ' about 0.333 or about 0.667, and the windows below pick these out. The extra
                    ' minutes go to the earlier cycles. Example: 47 splits into 16, 16 and 15, and
                    ' 46 into 16, 15 and 15.
                    waterremainder = ((runMinutes(x)) / 3) - Int((runMinutes(x)) / 3)

                    If waterremainder = 0 Then
                        cycle1Minutes(x) = ((runMinutes(x)) / 3)
                    End If

                    If waterremainder > 0.3 And waterremainder < 0.4 Then
                        cycle1Minutes(x) = (Int((runMinutes(x)) / 3) + 1)
                    End If

                    If waterremainder > 0.6 And waterremainder < 0.7 Then
                        cycle1Minutes(x) = (Int((runMinutes(x)) / 3)) + 1
                    End If

                    If waterremainder = 0 Then
                        cycle2Minutes(x) = ((runMinutes(x)) / 3)
                    End If

                    If waterremainder > 0.3 And waterremainder < 0.4 Then
                        cycle2Minutes(x) = (Int((runMinutes(x)) / 3))
                    End If

                    If waterremainder > 0.6 And waterremainder < 0.7 Then
                        cycle2Minutes(x) = (Int((runMinutes(x)) / 3)) + 1
                    End If

                    cycle3Minutes(x) = (Int((runMinutes(x)) / 3))

            End Select

            x = x + 1
        Loop

        Dim m1 As Short
        Dim s1 As Short

        x = 0
        Do While x <= 7

            m1 = 0
            s1 = 0

            'convert to hh:mm:ss format for irrigation registers

            '-------------------------------------------

            If cycle1Minutes(x) >= 60 Then

                ' m1 gets the whole hours and s1 the minutes left over, and the third field is
                ' always 00. Example: 75 minutes gives 1 and 15, written as "01:15:00"; 8 minutes
                ' takes the under-sixty branch and gives "00:08:00".
                m1 = Int(cycle1Minutes(x) / 60)

            End If

            If cycle1Minutes(x) >= 60 Then

                s1 = cycle1Minutes(x) - (m1 * 60)

            End If

            If (cycle1Minutes(x) >= 60) And (s1 <= 9) Then

                programA(x + 1) = "0" & m1 & ":" & "0" & s1 & ":" & "00"

            End If

            If (cycle1Minutes(x) >= 60) And (s1 > 9) Then

                programA(x + 1) = "0" & m1 & ":" & s1 & ":" & "00"

            End If
            If (cycle1Minutes(x) < 60) And (cycle1Minutes(x) <= 9) Then

                programA(x + 1) = "00" & ":" & "0" & Int(cycle1Minutes(x)) & ":" & "00"

            End If
            If (cycle1Minutes(x) < 60) And (cycle1Minutes(x) > 9) Then

                programA(x + 1) = "00" & ":" & Int(cycle1Minutes(x)) & ":" & "00"

            End If
            ' For a zero cycle this produces the same text as the under-ten branch above.
            If cycle1Minutes(x) = 0 Then

                programA(x + 1) = "00" & ":" & "00" & ":" & "00"

            End If

            '-------------------------------------------

            If cycle2Minutes(x) >= 60 Then

                ' Cycles B and C use the same conversion. m1 and s1 carry over from the previous
                ' cycle, but they are read only when this cycle is 60 minutes or more, and in that
                ' case both are set first.
                m1 = Int(cycle2Minutes(x) / 60)

            End If

            If cycle2Minutes(x) >= 60 Then

                s1 = cycle2Minutes(x) - (m1 * 60)

            End If

            If (cycle2Minutes(x) >= 60) And (s1 <= 9) Then

                programB(x + 1) = "0" & m1 & ":" & "0" & s1 & ":" & "00"

            End If

            If (cycle2Minutes(x) >= 60) And (s1 > 9) Then

                programB(x + 1) = "0" & m1 & ":" & s1 & ":" & "00"

            End If
            If (cycle2Minutes(x) < 60) And (cycle2Minutes(x) <= 9) Then

                programB(x + 1) = "00" & ":" & "0" & Int(cycle2Minutes(x)) & ":" & "00"

            End If
            If (cycle2Minutes(x) < 60) And (cycle2Minutes(x) > 9) Then

                programB(x + 1) = "00" & ":" & Int(cycle2Minutes(x)) & ":" & "00"

            End If
            If cycle2Minutes(x) = 0 Then

                programB(x + 1) = "00" & ":" & "00" & ":" & "00"

            End If

            '-------------------------------------------

            If cycle3Minutes(x) >= 60 Then

                m1 = Int(cycle3Minutes(x) / 60)

            End If

            If cycle3Minutes(x) >= 60 Then

                s1 = cycle3Minutes(x) - (m1 * 60)

            End If

            If (cycle3Minutes(x) >= 60) And (s1 <= 9) Then

                programC(x + 1) = "0" & m1 & ":" & "0" & s1 & ":" & "00"

            End If

            If (cycle3Minutes(x) >= 60) And (s1 > 9) Then

                programC(x + 1) = "0" & m1 & ":" & s1 & ":" & "00"

            End If
            If (cycle3Minutes(x) < 60) And (cycle3Minutes(x) <= 9) Then

                programC(x + 1) = "00" & ":" & "0" & Int(cycle3Minutes(x)) & ":" & "00"

            End If
            If (cycle3Minutes(x) < 60) And (cycle3Minutes(x) > 9) Then

                programC(x + 1) = "00" & ":" & Int(cycle3Minutes(x)) & ":" & "00"

            End If
            If cycle3Minutes(x) = 0 Then

                programC(x + 1) = "00" & ":" & "00" & ":" & "00"

            End If

            x = x + 1

        Loop

        ' The three running clocks start at midnight. Only their time of day matters, because they
        ' are read back with ToString("HH:mm:ss").
        Dim timeCA As DateTime
        timeCA = New DateTime(0)

        timeCA = timeCA.ToLongTimeString

        Dim timeCB As DateTime

        timeCB = New DateTime(0)

        timeCB = timeCB.ToLongTimeString

        Dim timeCC As DateTime

        timeCC = New DateTime(0)

        timeCC = timeCC.ToLongTimeString

        'GENERATE PROGRAM STARTING TIMES FOR ALL THREE PROGRAMS

        programA(0) = "00:00:00"
        x = 0

        Do While x <= 7

            Dim i3 As Short
            Dim i33 As Short
            Dim i333 As Short

            i3 = 0
            i33 = 0
            i333 = 0

            ' The fields are read back by position: characters 0-1 are hours, 3-4 minutes and 6-7
            ' seconds. This relies on the two-digit hour that the cap guarantees.
            i3 = programA(x + 1).Substring(0, 2)
            i33 = programA(x + 1).Substring(3, 2)
            i333 = programA(x + 1).Substring(6, 2)

            ' The station delay is added after every station with a nonzero length, including the
            ' last one. Example: runs of 15 and 20 minutes with a 1 min 30 s delay end at
            ' 00:38:00.
            If i3 <> 0 Or i33 <> 0 Then

                i33 = i33 + delaymin

            End If

            If i3 <> 0 Or i33 <> 0 Then

                i333 = i333 + delaysec

            End If

            timeCA = timeCA.AddHours(i3)
            timeCA = timeCA.AddMinutes(i33)
            timeCA = timeCA.AddSeconds(i333)

            x = x + 1

        Loop

        ' Until the offset applied further down, start and end times are counted from
        ' midnight, since programA(0) is "00:00:00".
        programA(9) = timeCA.ToString("HH:mm:ss")

        ' Adding one second, then a minute if the seconds are nonzero, and then dropping the
        ' seconds makes B start at the first whole minute strictly after A's end. Example: an end
        ' of 00:38:00 becomes 00:39:00, and so does an end of 00:38:59.
        timeCA = timeCA.AddSeconds(1.0)

        If timeCA.Second <> 0 Then
            timeCA = timeCA.AddMinutes(1.0)
        End If

        'Compute next program start time

        timeCB = timeCA
        Dim timeCD As Int16
        timeCD = timeCB.Second
        timeCB = timeCB.AddSeconds(-timeCD)

        ' B's start, like A's, is still a time of day counted from midnight until the final offset
        ' is applied.
        programB(0) = timeCB.ToString("HH:mm:ss")
        x = 0

        Do While x <= 7

            Dim o As Short
            Dim o1 As Short
            Dim o2 As Short

            o = 0
            o1 = 0
            o2 = 0

            o = programB(x + 1).Substring(0, 2)
            o1 = programB(x + 1).Substring(3, 2)
            o2 = programB(x + 1).Substring(6, 2)

            ' This is the same length-plus-delay sum as for A, taken over B's station lengths.
            If o <> 0 Or o1 <> 0 Then

                o1 = o1 + delaymin

            End If

            If o <> 0 Or o1 <> 0 Then

                o2 = o2 + delaysec

            End If

            timeCB = timeCB.AddHours(o)
            timeCB = timeCB.AddMinutes(o1)
            timeCB = timeCB.AddSeconds(o2)

            x = x + 1

        Loop

        programB(9) = timeCB.ToString("HH:mm:ss")

        ' C's start follows B's end with the same whole-minute rounding.
        timeCB = timeCB.AddSeconds(1.0)

        If timeCB.Second <> 0 Then
            timeCB = timeCB.AddMinutes(1.0)
        End If

        'Compute next program start time

        timeCC = timeCB

        timeCD = timeCC.Second

        timeCC = timeCC.AddSeconds(-timeCD)

        programC(0) = timeCC.ToString("HH:mm:ss")
        x = 0

        Do While x <= 7

            Dim j As Short
            Dim j1 As Short
            Dim j2 As Short

            j = 0
            j1 = 0
            j2 = 0

            ' This is the same sum again, over C's station lengths.
            j = programC(x + 1).Substring(0, 2)
            j1 = programC(x + 1).Substring(3, 2)
            j2 = programC(x + 1).Substring(6, 2)

            If j <> 0 Or j1 <> 0 Then

                j1 = j1 + delaymin

            End If

            If j <> 0 Or j1 <> 0 Then

                j2 = j2 + delaysec

            End If

            timeCC = timeCC.AddHours(j)
            timeCC = timeCC.AddMinutes(j1)
            timeCC = timeCC.AddSeconds(j2)

            x = x + 1
        Loop

        ' At this point the three programs run back to back. The soak checks below can only move B
        ' and C later.
        programC(9) = timeCC.ToString("HH:mm:ss")

        '----------------------------------------------------------------
        'Re-compute station starting times for each program in sequence so that it accounts for
        'time required by previous station watering cycle and the delay between stations

        Dim timeA As DateTime
        Dim timeAA As DateTime
        Dim timeAB As DateTime
        Dim timeAC As DateTime

        timeA = New DateTime(0)
        timeAA = New DateTime(0)
        timeAB = New DateTime(0)
        timeAC = New DateTime(0)

        Dim startA() As String = {"00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00"}
        Dim startB() As String = {"00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00"}
        Dim startB2() As String = {"00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00"}
        Dim startC() As String = {"00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00"}

        ' startA, startB, startB2 and startC are station-level times (indices 1 to 8) used only to
        ' measure soak gaps. They never get the final start-time offset, but they are only
        ' compared with each other, so the gaps are unaffected.
        startA(0) = programA(0)
        timeA = CDate(programA(0))

        Dim mm1 As Short
        Dim mm11 As Short
        Dim s11 As Short

        x = 1
        ' startA(x) ends up as the time station x's A cycle finishes, counted from programA(0). It
        ' is the sum of the durations of stations 1 to x plus the delays of stations 1 to x -
        ' 1. Stations whose length is 00:00 add neither time nor delay. The writes to startA(x
        ' + 1) are overwritten on the next pass.
        Do While x <= 8

            mm1 = 0
            mm11 = 0
            s11 = 0

            mm1 = programA(x).Substring(0, 2)
            mm11 = programA(x).Substring(3, 2)
            s11 = programA(x).Substring(6, 2)

            If (mm1 + mm11) <> 0 Then
                timeA = timeA.AddHours(mm1)
            End If

            If (mm1 + mm11) <> 0 Then
                timeA = timeA.AddMinutes(mm11)
            End If

            startA(x) = timeA.ToString("HH:mm:ss")

            'add the delay between stations before computing the next station start time

            If (mm1 + mm11) <> 0 Then
                timeA = timeA.AddMinutes(delaymin)
            End If
            If (mm1 + mm11) <> 0 Then
                timeA = timeA.AddSeconds(delaysec)
            End If

            If x <> 8 Then
                startA(x + 1) = timeA.ToString("HH:mm:ss")
            End If

            If x = 7 Then
                startA(x + 1) = startA(x)
            End If

            x = x + 1
        Loop

        timeAA = CDate(programB(0))

        x = 1
        Do While x <= 8

            ' startB(x) is the time station x's B cycle begins: programB(0) plus the lengths and
            ' delays of stations 1 to x - 1.
            startB(x) = timeAA.ToString("HH:mm:ss")

            Dim mm2 As Short
            Dim mm22 As Short
            Dim s22 As Short

            mm2 = 0
            mm22 = 0
            s22 = 0

            mm2 = programB(x).Substring(0, 2)
            mm22 = programB(x).Substring(3, 2)
            s22 = programB(x).Substring(6, 2)

            If (mm2 + mm22) <> 0 Then
                timeAA = timeAA.AddMinutes(delaymin)
            End If

            If (mm2 + mm22) <> 0 Then
                timeAA = timeAA.AddSeconds(delaysec)
            End If

            timeAA = timeAA.AddHours(mm2)
            timeAA = timeAA.AddMinutes(mm22)

            x = x + 1
        Loop

        Dim timeAL As TimeSpan
        Dim timeAM As DateTime
        Dim timeAN As DateTime
        Dim timeAO As Int16
        Dim timeAP As Int16
        Dim delta As Int16
        Dim mshift2 As Int16

        mshift2 = 0

        x = 0

        ' Applies to each station that has a second cycle. The gap in minutes between the end
        ' of its A cycle (startA) and its slot in B (startB) must be at least soakMinutes. The
        ' largest shortfall becomes mshift2, and B and C are then moved later by that many
        ' whole minutes. Example: A ends at 00:40, the B slot is at 00:50 and soakMinutes is 25,
        ' so delta is -15 and B starts 15 minutes later. The gap is an absolute value, and
        ' TotalMinutes is rounded into an Int16.
        Do While x <= 7

            timeAL = New TimeSpan
            timeAN = New DateTime
            timeAM = New DateTime
            timeAO = 0
            delta = 0

            timeAN = CDate(startB(x + 1))
            timeAM = CDate(startA(x + 1))
            timeAL = timeAM.Subtract(timeAN)
            timeAP = Math.Abs(timeAL.TotalMinutes())

            If programB(x + 1) <> "00:00:00" Then
                delta = (timeAP - soakMinutes(x))
            End If

            If delta < 0 Then
                timeAO = Math.Abs(delta)
            End If

            If timeAO > mshift2 Then
                mshift2 = timeAO
            End If

            x = x + 1

        Loop

        Dim timeUA As DateTime
        Dim timeUB As DateTime
        Dim timeUC As DateTime
        Dim timeUD As DateTime

        ' The shift moves B's start and end and C's start and end by the same amount, so C stays
        ' right after B; station lengths are unchanged. Example: a shift of 15 moves a B start of
        ' 00:39:00 to 00:54:00.
        timeUA = CDate(programB(0))
        timeUB = CDate(programB(9))
        timeUC = CDate(programC(0))
        timeUD = CDate(programC(9))

        timeUA = timeUA.AddMinutes(mshift2)
        programB(0) = timeUA.ToString("HH:mm:ss")

        timeUB = timeUB.AddMinutes(mshift2)
        programB(9) = timeUB.ToString("HH:mm:ss")

        timeUC = timeUC.AddMinutes(mshift2)
        programC(0) = timeUC.ToString("HH:mm:ss")

        timeUD = timeUD.AddMinutes(mshift2)
        programC(9) = timeUD.ToString("HH:mm:ss")

        startB2(0) = programB(0)
        ' startB2 is rebuilt from the shifted B start by the same rule as startA, so startB2(x) is
        ' the time station x's B cycle ends.
        timeAB = CDate(programB(0))

        x = 1
        Do While x <= 8

            Dim mm3 As Short
            Dim mm33 As Short
            Dim s33 As Short

            mm3 = 0
            mm33 = 0
            s33 = 0

            mm3 = programB(x).Substring(0, 2)
            mm33 = programB(x).Substring(3, 2)
            s33 = programB(x).Substring(6, 2)

            If (mm3 + mm33) <> 0 Then
                timeAB = timeAB.AddHours(mm3)
            End If

            If (mm3 + mm33) <> 0 Then
                timeAB = timeAB.AddMinutes(mm33)
            End If

            startB2(x) = timeAB.ToString("HH:mm:ss")

            If (mm3 + mm33) <> 0 Then
                timeAB = timeAB.AddMinutes(delaymin)
            End If

            If (mm3 + mm33) <> 0 Then
                timeAB = timeAB.AddSeconds(delaysec)
            End If

            If x <> 8 Then
                startB2(x + 1) = timeAB.ToString("HH:mm:ss")
            End If

            If x = 7 Then
                startB2(x + 1) = startB2(x)
            End If

            x = x + 1
        Loop

        timeAC = CDate(programC(0))

        x = 1
        ' startC(x) is the time station x's C cycle begins, built like startB from C's shifted
        ' start.
        Do While x <= 8

            startC(x) = timeAC.ToString("HH:mm:ss")

            Dim b11 As Short
            Dim b22 As Short
            Dim b33 As Short

            b11 = 0
            b22 = 0
            b33 = 0

            b11 = programC(x).Substring(0, 2)
            b22 = programC(x).Substring(3, 2)
            b33 = programC(x).Substring(6, 2)

            If (b11 + b22) <> 0 Then
                timeAC = timeAC.AddMinutes(delaymin)
            End If

            If (b11 + b22) <> 0 Then
                timeAC = timeAC.AddSeconds(delaysec)
            End If

            timeAC = timeAC.AddHours(b11)
            timeAC = timeAC.AddMinutes(b22)

            x = x + 1
        Loop

        Dim timeBL As TimeSpan
        Dim timeBM As DateTime
        Dim timeBN As DateTime
        Dim timeBO As Int16
        Dim timeBP As Int16
        Dim delta2 As Int16

        ' In the second soak check, for stations that have a C cycle, the gap from the end of the
        ' B cycle to the start of the C cycle must reach soakMinutes. The largest shortfall moves
        ' only C.
        mshift2 = 0

        x = 0

        Do While x <= 7

            timeBL = New TimeSpan
            timeBN = New DateTime
            timeBM = New DateTime
            timeBO = 0
            delta2 = 0

            timeBN = CDate(startC(x + 1))
            timeBM = CDate(startB2(x + 1))
            timeBL = timeBM.Subtract(timeBN)
            timeBP = Math.Abs(timeBL.TotalMinutes())

            If programC(x + 1) <> "00:00:00" Then
                delta2 = (timeBP - soakMinutes(x))
            End If

            If delta2 < 0 Then
                timeBO = Math.Abs(delta2)
            End If

            If timeBO > mshift2 Then
                mshift2 = timeBO
            End If

            x = x + 1

        Loop

        ' timeUC and timeUD already include the first shift, so C ends up moved by both
        ' shortfalls.
        timeUC = timeUC.AddMinutes(mshift2)
        programC(0) = timeUC.ToString("HH:mm:ss")

        timeUD = timeUD.AddMinutes(mshift2)
        programC(9) = timeUD.ToString("HH:mm:ss")

        Dim x1 As Integer

        Dim time11A As DateTime
        time11A = New DateTime(0)
        time11A = CDate(programA(0))

        ' Adding startHour and startMinute turns all six start and end strings from offsets into
        ' times of day. Times past midnight wrap around, since only HH:mm:ss is kept. Example: a
        ' 05:30 start turns an A end of 00:38:00 into 06:08:00.
        If x1 = 0 Then
            time11A = time11A.AddHours(startHour)
            time11A = time11A.AddMinutes(startMinute)
        Else
            time11A = time11A.AddHours(mbstarttime.Hour)
            time11A = time11A.AddMinutes(mbstarttime.Minute)
        End If

        programA(0) = time11A.ToString("HH:mm:ss")

        Dim timeCX As DateTime
        timeCX = New DateTime(0)
        timeCX = CDate(programA(9))

        If x1 = 0 Then
            timeCX = timeCX.AddHours(startHour)
            timeCX = timeCX.AddMinutes(startMinute)
        Else
            timeCX = timeCX.AddHours(mbstarttime.Hour)
            timeCX = timeCX.AddMinutes(mbstarttime.Minute)
        End If

        programA(9) = timeCX.ToString("HH:mm:ss")

        Dim timeCY1 As DateTime
        timeCY1 = New DateTime(0)
        timeCY1 = CDate(programB(0))

        If x1 = 0 Then
            timeCY1 = timeCY1.AddHours(startHour)
            timeCY1 = timeCY1.AddMinutes(startMinute)
        Else
            timeCY1 = timeCY1.AddHours(mbstarttime.Hour)
            timeCY1 = timeCY1.AddMinutes(mbstarttime.Minute)
        End If

        programB(0) = timeCY1.ToString("HH:mm:ss")

        Dim timeCY2 As DateTime
        timeCY2 = New DateTime(0)
        timeCY2 = CDate(programB(9))

        If x1 = 0 Then
            timeCY2 = timeCY2.AddHours(startHour)
            timeCY2 = timeCY2.AddMinutes(startMinute)
        Else
            timeCY2 = timeCY2.AddHours(mbstarttime.Hour)
            timeCY2 = timeCY2.AddMinutes(mbstarttime.Minute)
        End If

        programB(9) = timeCY2.ToString("HH:mm:ss")

        Dim timeCZ As DateTime
        timeCZ = New DateTime(0)
        timeCZ = CDate(programC(0))

        If x1 = 0 Then
            timeCZ = timeCZ.AddHours(startHour)
            timeCZ = timeCZ.AddMinutes(startMinute)
        Else
            timeCZ = timeCZ.AddHours(mbstarttime.Hour)
            timeCZ = timeCZ.AddMinutes(mbstarttime.Minute)
        End If

        programC(0) = timeCZ.ToString("HH:mm:ss")

        Dim timeDA As DateTime
        timeDA = New DateTime(0)
        timeDA = CDate(programC(9))

        If x1 = 0 Then
            timeDA = timeDA.AddHours(startHour)
            timeDA = timeDA.AddMinutes(startMinute)
        Else
            timeDA = timeDA.AddHours(mbstarttime.Hour)
            timeDA = timeDA.AddMinutes(mbstarttime.Minute)
        End If

        programC(9) = timeDA.ToString("HH:mm:ss")

        '--------------------------------------------------------
        'Next start time follows the end of the last program
        '--------------------------------------------------------
        mbstarttime = CDate(programC(9))
        mbstarttime = mbstarttime.AddSeconds(1.0)

        If mbstarttime.Second <> 0 Then
            mbstarttime = mbstarttime.AddMinutes(1.0)
        End If

        timeCD = mbstarttime.Second
        mbstarttime = mbstarttime.AddSeconds(-timeCD)
        mbstarttime = CDate(mbstarttime.ToString("HH:mm:ss"))

        '----------------------------------------------------------------------------------
        'Update moisture balances based on newly developed irrigation schedules
        '----------------------------------------------------------------------------------

        UpDateMB(unitCode, precipRate, runMinutes, irrigation, mb, executerDIR, atcc, watertoapply)
        ' UpDateMB has been given the balances just appended, the capped run minutes indexed 0 to
        ' 7, precipRate, atcc and watertoapply. It is called before the timer is programmed.
        Main1.WriteLogFile("Irrigation algorithm updated moisture balance based on newly developed irrigation schedules")

        '-------------------------------
        Dim ProgramType As Byte = 0

        ' Because these are checked in order, the last mode that is on wins: weekday (item 12)
        ' over even days (item 6) over odd days (item 7) over item 9. The result is one of 0, 1,
        ' 2, 4 or 8, never a combination.
        If SystemSetup.Tables(0).Rows(0).Item(9) = "True" Then
            ProgramType = 1
        End If

        If SystemSetup.Tables(0).Rows(0).Item(7) = "True" Then
            ProgramType = 2
        End If

        If SystemSetup.Tables(0).Rows(0).Item(6) = "True" Then
            ProgramType = 4
        End If
        If SystemSetup.Tables(0).Rows(0).Item(12) = "True" Then
            ProgramType = 8
        End If

        Dim Sunday As Boolean
        Sunday = SystemSetup.Tables(0).Rows(0).Item(13)
        Dim Monday As Boolean
        Monday = SystemSetup.Tables(0).Rows(0).Item(14)
        Dim Tuesday As Boolean
        Tuesday = SystemSetup.Tables(0).Rows(0).Item(15)
        Dim Wednesday As Boolean
        Wednesday = SystemSetup.Tables(0).Rows(0).Item(16)
        Dim Thursday As Boolean
        Thursday = SystemSetup.Tables(0).Rows(0).Item(17)
        Dim Friday As Boolean
        Friday = SystemSetup.Tables(0).Rows(0).Item(18)
        Dim Saturday As Boolean
        Saturday = SystemSetup.Tables(0).Rows(0).Item(19)

        ' Each weekday flag adds its own bit, from 2 for Sunday up to 128 for Saturday, and the
        ' bit value 1 is never set. Example: Monday and Thursday give 4 + 32 = 36.
        Dim WeeklyBits As Byte = 0

        If Sunday = "1" Then
            WeeklyBits += 2
        End If

        If Monday = "1" Then
            WeeklyBits += 4
        End If

        If Tuesday = "1" Then
            WeeklyBits += 8
        End If

        If Wednesday = "1" Then
            WeeklyBits += 16
        End If

        If Thursday = "1" Then
            WeeklyBits += 32
        End If

        If Friday = "1" Then
            WeeklyBits += 64
        End If

        If Saturday = "1" Then
            WeeklyBits += 128
        End If

        Dim WaterEvery As Byte
        ' Items 10 and 11 are converted to Byte, so they must be whole numbers from 0 to 255.
        WaterEvery = SystemSetup.Tables(0).Rows(0).Item(10)

        Dim StartIn As Byte
        ' Item 11 is also the item that must be "0" for the every-day rule above.
        StartIn = SystemSetup.Tables(0).Rows(0).Item(11)

        Dim Pump1 As Boolean
        Pump1 = TimerSetup.Tables(0).Rows(0).Item(40)

        Dim Pump2 As Boolean
        Pump2 = TimerSetup.Tables(0).Rows(0).Item(41)

        Dim Pump3 As Boolean
        Pump3 = TimerSetup.Tables(0).Rows(0).Item(42)

        Dim Pump4 As Boolean
        Pump4 = TimerSetup.Tables(0).Rows(0).Item(43)

        Dim Pump5 As Boolean
        Pump5 = TimerSetup.Tables(0).Rows(0).Item(44)

        Dim Pump6 As Boolean
        Pump6 = TimerSetup.Tables(0).Rows(0).Item(45)

        Dim Pump7 As Boolean
        Pump7 = TimerSetup.Tables(0).Rows(0).Item(46)

        Dim Pump8 As Boolean
        Pump8 = TimerSetup.Tables(0).Rows(0).Item(47)

        ' Station n's flag in items 40 to 47 adds 2 to the power n - 1. Example: flags on stations
        ' 1 and 3 give 1 + 4 = 5.
        Dim PumpStartBits As Byte = 0

        If Pump1 = "1" Then
            PumpStartBits += 1
        End If

        If Pump2 = "1" Then
            PumpStartBits += 2
        End If

        If Pump3 = "1" Then
            PumpStartBits += 4
        End If

        If Pump4 = "1" Then
            PumpStartBits += 8
        End If

        If Pump5 = "1" Then
            PumpStartBits += 16
        End If

        If Pump6 = "1" Then
            PumpStartBits += 32
        End If

        If Pump7 = "1" Then
            PumpStartBits += 64
        End If

        If Pump8 = "1" Then
            PumpStartBits += 128
        End If

        Dim Master1 As Boolean
        Master1 = TimerSetup.Tables(0).Rows(0).Item(48)

        Dim Master2 As Boolean
        Master2 = TimerSetup.Tables(0).Rows(0).Item(49)

        Dim Master3 As Boolean
        Master3 = TimerSetup.Tables(0).Rows(0).Item(50)

        Dim Master4 As Boolean
        Master4 = TimerSetup.Tables(0).Rows(0).Item(51)

        Dim Master5 As Boolean
        Master5 = TimerSetup.Tables(0).Rows(0).Item(52)

        Dim Master6 As Boolean
        Master6 = TimerSetup.Tables(0).Rows(0).Item(53)

        Dim Master7 As Boolean
        Master7 = TimerSetup.Tables(0).Rows(0).Item(54)

        Dim Master8 As Boolean
        Master8 = TimerSetup.Tables(0).Rows(0).Item(55)

        ' Items 48 to 55 follow the same bit layout as PumpStartBits, station 1 adding 1 and
        ' station 8 adding 128.
        Dim MasterValveBits As Byte = 0

        If Master1 = "1" Then
            MasterValveBits += 1
        End If

        If Master2 = "1" Then
            MasterValveBits += 2
        End If

        If Master3 = "1" Then
            MasterValveBits += 4
        End If

        If Master4 = "1" Then
            MasterValveBits += 8
        End If

        If Master5 = "1" Then
            MasterValveBits += 16
        End If

        If Master6 = "1" Then
            MasterValveBits += 32
        End If

        If Master7 = "1" Then
            MasterValveBits += 64
        End If

        If Master8 = "1" Then
            MasterValveBits += 128
        End If

        ' The logged start times already include the configured time of day.
        Main1.WriteLogFile("Program start times for A / B / C -> " & programA(0) & " / " & programB(0) & " / " & programC(0))

        ' programA, programB and programC keep the layout described where they are declared,
        ' with their start and end times already offset to the configured time of day.
        UpDateTimer(unitCode, timerPort, programA, programB, programC, ProgramType, delaymin, delaysec, WeeklyBits, PumpStartBits, MasterValveBits, WaterEvery, StartIn)

        Main1.WriteLogFile("Irrigation algorithm updated Timer with programs")

        ' On the watering path, the three settings readers still open are closed here.
        XmlReader4.Close()
        XmlReader3.Close()
        XmlReader1.Close()
        MessageForm2.Close()

        Main1.WriteLogFile("Irrigation algorithm has FINISHED!")

    End Sub

End Class
