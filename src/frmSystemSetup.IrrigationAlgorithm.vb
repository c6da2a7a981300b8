Imports System.IO
Imports System.Xml

Partial Public Class frmSystemSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once for each day's weather record. It returns early when weather.csv already ends
    ''' with yesterday's date. Otherwise it fetches the weather, appends it to weather.csv and
    ''' updates each station's moisture balance. It then uses the system setup to decide whether
    ''' watering runs today, and if so builds programs A, B and C and passes them to
    ''' UpDateTimer.
    ''' </summary>
    Private Sub RunIrrigationAlgorithm()
        Dim executerDIR As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Dim ET_WEATHER_EXECUTER As String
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
        dataYESTERDAY = dataYESTERDAY.AddDays(-1)
        historicaletodate = dataYESTERDAY.ToString("MM/dd/yyyy")

        Dim XmlReader2 As XmlReader = XmlReader.Create(executerDIR & "\SystemSetup.xml", New XmlReaderSettings)
        Dim RainGaugeSetup As New DataSet
        RainGaugeSetup.ReadXml(XmlReader2)

        Try
            ' When weather.csv is missing, or reading it throws (the error is logged), the run
            ' goes ahead.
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
                    line = filereader.ReadLine
                    LineCount = LineCount + 1
                    csvrecord.Add(line)
                End While
                filereader.Close()

                dateparts = Split(line, ",")
                'parse out the date of the last weather record
                temp1 = dateparts(0)

                ' temp1 is the date
                If temp1 = historicaletodate Then

                    filereader.Close()
                    XmlReader2.Close()
                    Return

                Else

                    filereader.Close()
                    XmlReader2.Close()

                End If
            End If
        Catch ex As Exception
            Main1.WriteLogFile(" ERROR: " & ex.Message)
        End Try

        MessageForm.Show()
        Main1.WriteLogFile("Starting irrigation algorithm ...")
        '----------------------------------------------------------------

        dataDIR = Path.GetDirectoryName(TextBox1.Text)
        ET_WEATHER_EXECUTER = TextBox1.Text

        Main1.WriteLogFile("STARTING process of getting weather data from weather application ...")

        Try
            Dim InitializeWeatherDataCollection As New Process

            InitializeWeatherDataCollection.StartInfo.FileName = ET_WEATHER_EXECUTER
            InitializeWeatherDataCollection.StartInfo.Arguments = "i"
            InitializeWeatherDataCollection.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            InitializeWeatherDataCollection.Start()
            ' Waiting here means the weather application has finished before data.txt is read.
            ' If the start fails, the error is logged and the run ends without reading data.txt.
            InitializeWeatherDataCollection.WaitForExit()
            InitializeWeatherDataCollection.Close()
        Catch ex As Exception
            Main1.WriteLogFile(" ERROR: " & ex.Message)
            XmlReader2.Close()
            MessageForm.Close()
            Return
        End Try
        Main1.WriteLogFile("Got weather data from weather application")

        'Read the data.txt file of the weather application

        Dim wholefile As String
        Dim dataparts() As String

        ' Only the first line of data.txt is read. Field 0 is the date, 1 is ETo, 2 is
        ' rainfall and 3 is effective rainfall; field 4 is copied to weather.csv unchanged.
        ' The text converts to Date and Decimal using the current culture.
        datafilereader = New StreamReader(dataDIR & "\" & "data.txt")
        wholefile = datafilereader.ReadLine
        dataparts = wholefile.Split(",")
        dataTODAY = dataparts(0)
        rainfall1 = dataparts(2)
        effectiverain1 = dataparts(3)
        datafilereader.Close()
        '---------------------------RAIN GAUGE---------------------------------------------
        Dim RainfallArray(1) As Decimal
        ' With the rain gauge enabled (item 29 is "1"), its two readings replace the rainfall
        ' and effective rainfall from data.txt, both in weather.csv and in the balance.
        ' ResetRainGauge runs only after both values are copied.
        If RainGaugeSetup.Tables(0).Rows(0).Item(29) = "1" Then
            Main1.WriteLogFile("Getting data from tipping bucket rain gauge ...")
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
        ' check at 64 compares against, written in the same MM/dd/yyyy format as 32.
        weatherfile = New StreamWriter(executerDIR & "\weather.csv", True)
        weatherfile.WriteLine(Format(dataTODAY, "MM/dd/yyyy") & "," & dataparts(1) & "," & rainfall1 & "," & effectiverain1 & "," & dataparts(4))
        Eto = dataparts(1)
        totalrainfall = rainfall1
        effectiverain = effectiverain1
        weatherfile.Close()

        XmlReader2.Close()
        Main1.WriteLogFile("Irrigation algorithm got weather data into weather.csv file")
        'Set up XML reader methods for the data tables
        Dim XmlReader1 As XmlReader
        XmlReader1 = XmlReader.Create(executerDIR & "\SoilTypes.xml", New XmlReaderSettings)
        Dim XmlReader3 As XmlReader
        XmlReader3 = XmlReader.Create(executerDIR & "\TimerSetup.xml", New XmlReaderSettings)
        Dim XmlReader4 As XmlReader
        XmlReader4 = XmlReader.Create(executerDIR & "\SystemSetup.xml", New XmlReaderSettings)
        Dim XmlReader5 As XmlReader
        XmlReader5 = XmlReader.Create(executerDIR & "\ks.xml", New XmlReaderSettings)
        'Set up data tables from input files

        Dim SoilType As New DataSet
        Dim SoilDepletion As New DataSet
        Dim SystemSetup As New DataSet
        Dim ks As New DataSet

        SoilType.ReadXml(XmlReader1)
        SoilDepletion.ReadXml(XmlReader3)
        SystemSetup.ReadXml(XmlReader4)
        ks.ReadXml(XmlReader5)

        Dim MBFilename As String
        Dim MBfile As StreamReader
        Dim soilgroup1 As String
        Dim soilgroup2 As String

        soilgroup1 = SystemSetup.Tables(0).Rows(0).Item(4)
        soilgroup2 = SystemSetup.Tables(0).Rows(0).Item(5)
        ' Opened and closed only to check that the balance file for the soil group in item 4
        ' exists. A missing file throws FileNotFoundException here, before any balance is
        ' written.
        MBFilename = SystemSetup.Tables(0).Rows(0).Item(4) & "MB.csv"
        MBfile = New StreamReader(executerDIR & "\" & MBFilename)
        MBfile.Close()

        'Get data from station tables corresponding to system setup data 

        Dim soilctrl(8) As String
        Dim skimcycver(8) As String
        Dim mbsoil(8) As Decimal
        Dim atcc(8) As Decimal
        Dim appl(8) As Decimal
        Dim adj3val(8) As Decimal
        Dim adj1(8) As String
        Dim adj1val(8) As Double
        Dim adj2(8) As String
        Dim kc(8) As Double
        Dim adj3(8) As String
        Dim ksval(8) As Double
        Dim kmc(8) As Double
        Dim mad(8) As Decimal
        Dim mbtemp(8) As Decimal

        adj1(1) = SoilDepletion.Tables(0).Rows(0).Item(96)
        adj1(2) = SoilDepletion.Tables(0).Rows(0).Item(97)
        adj1(3) = SoilDepletion.Tables(0).Rows(0).Item(98)
        adj1(4) = SoilDepletion.Tables(0).Rows(0).Item(99)
        adj1(5) = SoilDepletion.Tables(0).Rows(0).Item(100)
        adj1(6) = SoilDepletion.Tables(0).Rows(0).Item(101)
        adj1(7) = SoilDepletion.Tables(0).Rows(0).Item(102)
        adj1(8) = SoilDepletion.Tables(0).Rows(0).Item(103)

        Dim adjnameval As Integer
        Dim recordcount As Integer
        Dim x As Integer

        recordcount = ks.Tables(0).Rows.Count
        Dim ITsMonth As Integer
        Dim PETimer As DateTime
        PETimer = DateTime.Now

        ITsMonth = PETimer.Month

        For i = 1 To 8

            adj1val(i) = 0.0

            For x = 0 To recordcount - 1

                ' The ks table has the name in column 0 and one column per month, read by
                ' month number 1-12. Only stations whose enable flag (items 56-63) is "1" get
                ' a value. If several rows match, the last wins, and no match leaves 0.
                If ((adj1(i).ToString = ks.Tables(0).Rows(x).Item(0)) And (SoilDepletion.Tables(0).Rows(0).Item(55 + i) = "1")) Then
                    adj1val(i) = (ks.Tables(0).Rows(x).Item(ITsMonth))
                End If

            Next

        Next

        XmlReader5.Close()

        adj2(1) = SoilDepletion.Tables(0).Rows(0).Item(80)
        adj2(2) = SoilDepletion.Tables(0).Rows(0).Item(81)
        adj2(3) = SoilDepletion.Tables(0).Rows(0).Item(82)
        adj2(4) = SoilDepletion.Tables(0).Rows(0).Item(83)
        adj2(5) = SoilDepletion.Tables(0).Rows(0).Item(84)
        adj2(6) = SoilDepletion.Tables(0).Rows(0).Item(85)
        adj2(7) = SoilDepletion.Tables(0).Rows(0).Item(86)
        adj2(8) = SoilDepletion.Tables(0).Rows(0).Item(87)

        ' Without KmcKd.xml, kc and ksval stay 0 for all stations, so no demand is subtracted
        ' today.
        If (IO.File.Exists(executerDIR & "\KmcKd.xml")) Then
            Dim DataReader6 As XmlReader
            DataReader6 = XmlReader.Create(executerDIR & "\KmcKd.xml", New XmlReaderSettings)
            Dim kmckd As New DataSet
            kmckd.ReadXml(DataReader6)
            recordcount = kmckd.Tables(2).Rows.Count

            For i = 1 To 8

                kc(i) = 0.0

                For x = 0 To recordcount - 1

                    ' kc comes from table 2 and ksval from table 1 of KmcKd.xml. Each is
                    ' matched on column 0 and read from column 1, and the last matching row
                    ' wins.
                    If (adj2(i).ToString = kmckd.Tables(2).Rows(x).Item(0)) Then
                        kc(i) = (kmckd.Tables(2).Rows(x).Item(1))
                    End If

                Next

            Next

            adj3(1) = SoilDepletion.Tables(0).Rows(0).Item(88)
            adj3(2) = SoilDepletion.Tables(0).Rows(0).Item(89)
            adj3(3) = SoilDepletion.Tables(0).Rows(0).Item(90)
            adj3(4) = SoilDepletion.Tables(0).Rows(0).Item(91)
            adj3(5) = SoilDepletion.Tables(0).Rows(0).Item(92)
            adj3(6) = SoilDepletion.Tables(0).Rows(0).Item(93)
            adj3(7) = SoilDepletion.Tables(0).Rows(0).Item(94)
            adj3(8) = SoilDepletion.Tables(0).Rows(0).Item(95)

            recordcount = kmckd.Tables(1).Rows.Count

            For i = 1 To 8

                ksval(i) = 0.0

                For x = 0 To recordcount - 1

                    If (adj3(i).ToString = kmckd.Tables(1).Rows(x).Item(0)) Then
                        ksval(i) = (kmckd.Tables(1).Rows(x).Item(1))
                    End If

                Next

            Next

            DataReader6.Close()
        Else
            Main1.WriteLogFile("ERROR: Can't find fike:KmcKd.xml")
        End If

        For i = 1 To 8

            soilctrl(i) = SoilDepletion.Tables(0).Rows(0).Item(71 + i)
            x = 0

            ' SoilType row 0 holds one comma-separated soil record in each of columns 0-6,
            ' with the soil name first. If no column matches, adjnameval keeps the previous
            ' station's match, or 0 for station 1.
            Do While x <= 6

                skimcycver(i) = SoilType.Tables(0).Rows(0).Item(x)
                skimcycver(i) = skimcycver(i).Split(",").GetValue(0)

                If soilctrl(i) = skimcycver(i) Then

                    adjnameval = x
                    Exit Do

                End If

                x = x + 1

            Loop

            skimcycver(i) = SoilType.Tables(0).Rows(0).Item(adjnameval)
            adj3val(i) = SoilDepletion.Tables(0).Rows(0).Item(15 + i)
            ' Record field 1 is mad, fields 3 to 6 hold the values for the four slope classes,
            ' and field 7 is the base for atcc. Example: 0.15 times a multiplier of 6 from
            ' items 16-23 gives an atcc of 0.9.
            mbsoil(i) = skimcycver(i).Split(",").GetValue(7)
            atcc(i) = mbsoil(i) * adj3val(i)
            mad(i) = skimcycver(i).Split(",").GetValue(1)

            ' A slope value other than the four listed leaves mbtemp at 0.
            If SoilDepletion.Tables(0).Rows(0).Item(i + 64 - 1) = "0to3" Then

                mbtemp(i) = skimcycver(i).Split(",").GetValue(3)

            End If

            If SoilDepletion.Tables(0).Rows(0).Item(i + 64 - 1) = ">4to6" Then

                mbtemp(i) = skimcycver(i).Split(",").GetValue(4)

            End If

            If SoilDepletion.Tables(0).Rows(0).Item(i + 64 - 1) = ">7to12" Then
                mbtemp(i) = skimcycver(i).Split(",").GetValue(5)
            End If

            If SoilDepletion.Tables(0).Rows(0).Item(i + 64 - 1) = ">13" Then
                mbtemp(i) = skimcycver(i).Split(",").GetValue(6)
            End If

        Next

        Dim PEPet(8) As Double

        For i = 1 To 8

            ' Daily demand per station. Example: ETo 0.20 with factors 0.8, 1.0 and 0.5 gives
            ' 0.08. Any factor left at 0 removes that station's demand; this happens with an
            ' unmatched name, a disabled station or a missing KmcKd.xml.
            PEPet(i) = (Eto) * (adj1val(i)) * (kc(i)) * (ksval(i))

        Next

        'get the MB contents from the file

        Dim MBdata As String
        Dim MBRead As StreamReader
        Dim MBWrite As StreamWriter

        MBdata = ""
        MBRead = System.IO.File.OpenText(executerDIR & "\" & soilgroup1 & "MB.csv")

        Do While MBRead.EndOfStream <> True
            MBdata = MBRead.ReadLine
        Loop

        Dim mb(8) As Decimal
        ' The last row of the MB file carries the balances to start from. After the date, each
        ' station has five fields: start balance, demand, effective rain, the zero column and
        ' end balance. The end balances therefore sit at fields 5, 10, ..., 40, the layout
        ' written at 398. A file with no rows, or a last row with fewer fields, throws here.
        mb(1) = CDec(MBdata.Split(",").GetValue(5))
        mb(2) = CDec(MBdata.Split(",").GetValue(10))
        mb(3) = CDec(MBdata.Split(",").GetValue(15))
        mb(4) = CDec(MBdata.Split(",").GetValue(20))
        mb(5) = CDec(MBdata.Split(",").GetValue(25))
        mb(6) = CDec(MBdata.Split(",").GetValue(30))
        mb(7) = CDec(MBdata.Split(",").GetValue(35))
        mb(8) = CDec(MBdata.Split(",").GetValue(40))

        MBRead.Close()

        MBWrite = New StreamWriter(executerDIR & "\" & soilgroup1 & "MB.csv", True)

        Dim startbalance(8) As Decimal
        Dim rainfallzero(8) As Decimal
        rainfallzero(1) = 0
        rainfallzero(2) = 0
        rainfallzero(3) = 0
        rainfallzero(4) = 0
        rainfallzero(5) = 0
        rainfallzero(6) = 0
        rainfallzero(7) = 0
        rainfallzero(8) = 0

        x = 1
        Do While x <= 8
            startbalance(x) = mb(x)
            ' Subtracts the station's demand, adds the effective rain, then clips the result
            ' to the range 0 to atcc. Example: 0.50 - 0.08 + 0.10 = 0.52, which is stored as
            ' 0.45 if atcc is 0.45. startbalance keeps the value before the update for the log
            ' row.
            mb(x) = mb(x) - PEPet(x) + effectiverain

            If mb(x) > atcc(x) Then
                mb(x) = atcc(x)
            End If

            If mb(x) < 0 Then
                mb(x) = 0
            End If
            x = x + 1
        Loop

        MBWrite.WriteLine(Format(DateTime.Now, "MM/dd/yyyy") & "," & startbalance(1) & "," & PEPet(1) & "," & effectiverain & "," & rainfallzero(1) & "," & mb(1) & "," & _
                           startbalance(2) & "," & PEPet(2) & "," & effectiverain & "," & rainfallzero(2) & "," & mb(2) & "," & _
                           startbalance(3) & "," & PEPet(3) & "," & effectiverain & "," & rainfallzero(3) & "," & mb(3) & "," & _
                           startbalance(4) & "," & PEPet(4) & "," & effectiverain & "," & rainfallzero(4) & "," & mb(4) & "," & _
                           startbalance(5) & "," & PEPet(5) & "," & effectiverain & "," & rainfallzero(5) & "," & mb(5) & "," & _
                           startbalance(6) & "," & PEPet(6) & "," & effectiverain & "," & rainfallzero(6) & "," & mb(6) & "," & _
                           startbalance(7) & "," & PEPet(7) & "," & effectiverain & "," & rainfallzero(7) & "," & mb(7) & "," & _
                           startbalance(8) & "," & PEPet(8) & "," & effectiverain & "," & rainfallzero(8) & "," & mb(8) & "," & _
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

        RunToday = False
        PETimer = DateTime.Now
        TodayDate = PETimer.Day
        PETimer = DateTime.Now
        TodayDayofWeek = PETimer.DayOfWeek

        ' The run rules are OR-ed together. Item 6 covers even days, item 7 odd days, and item
        ' 9 every day when item 11 is "0". Item 12 with items 13-19 covers days of the week,
        ' with DayOfWeek 0 being Sunday. The 31st exclusion (item 8) only clears the odd-day
        ' result, so a later rule can still set RunToday.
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
        If SystemSetup.Tables(0).Rows(0).Item(9) = "True" And SystemSetup.Tables(0).Rows(0).Item(11) = "0" Then
            RunToday = True
        End If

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

        ' On a day without watering the balance row is already written, but no schedule is
        ' built and UpDateTimer is not called.
        If RunToday = False Then

            ' Closes the readers opened at 144-148 before the early exit.
            XmlReader4.Close()
            XmlReader3.Close()
            XmlReader1.Close()
            MessageForm.Close()
            Main1.WriteLogFile("Irrigation algorithm FINISHED! No watering today.")
            Exit Sub

        End If
        MessageForm.Close()

        MessageForm2.Show()
        Main1.WriteLogFile("Irrigation algorithm developing irrigation schedules")

        Dim Rr(8) As Decimal

        x = 1
        Do While x <= 8

            Rr(x) = SoilDepletion.Tables(0).Rows(0).Item(23 + x)

            x = x + 1

        Loop

        Dim sprate(8) As Decimal

        x = 1
        Do While x <= 8

            sprate(x) = SoilDepletion.Tables(0).Rows(0).Item(7 + x)
            x = x + 1

        Loop

        Dim dpr(8) As Decimal

        x = 1
        Do While x <= 8

            dpr(x) = SoilDepletion.Tables(0).Rows(0).Item(31 + x)
            x = x + 1

        Loop

        Dim skimcycverear(8) As String
        Dim cycdiff(8) As Decimal

        x = 1
        Do While x <= 8

            ' Equal to 96.25 × Rr × dpr × 0.01 ÷ sprate. Example: Rr 0.04, sprate 2.0 and dpr
            ' 80 give 96.25 × 0.04 ÷ 2.5 = 1.54. The × 60 conversions below treat the result
            ' as a per-hour rate.
            cycdiff(x) = (96.25 * Rr(x)) / ((sprate(x)) / ((dpr(x)) * 0.01))
            x = x + 1

        Loop

        Dim timeD(7) As Decimal

        ' Each pair of items 104-119 is one station's hours and minutes, turned into minutes.
        ' timeD is indexed 0 to 7 like watertimezero.
        timeD(0) = ((60 * SoilDepletion.Tables(0).Rows(0).Item(104)) + SoilDepletion.Tables(0).Rows(0).Item(105))
        timeD(1) = ((60 * SoilDepletion.Tables(0).Rows(0).Item(106)) + SoilDepletion.Tables(0).Rows(0).Item(107))
        timeD(2) = ((60 * SoilDepletion.Tables(0).Rows(0).Item(108)) + SoilDepletion.Tables(0).Rows(0).Item(109))
        timeD(3) = ((60 * SoilDepletion.Tables(0).Rows(0).Item(110)) + SoilDepletion.Tables(0).Rows(0).Item(111))
        timeD(4) = ((60 * SoilDepletion.Tables(0).Rows(0).Item(112)) + SoilDepletion.Tables(0).Rows(0).Item(113))
        timeD(5) = ((60 * SoilDepletion.Tables(0).Rows(0).Item(114)) + SoilDepletion.Tables(0).Rows(0).Item(115))
        timeD(6) = ((60 * SoilDepletion.Tables(0).Rows(0).Item(116)) + SoilDepletion.Tables(0).Rows(0).Item(117))
        timeD(7) = ((60 * SoilDepletion.Tables(0).Rows(0).Item(118)) + SoilDepletion.Tables(0).Rows(0).Item(119))

        Dim DeficientPercent As Decimal

        DeficientPercent = SoilDepletion.Tables(0).Rows(0).Item(120)

        ' Compute watering time

        Dim watertimezero(8) As Decimal

        x = 0

        Do While x <= 7

            If SoilDepletion.Tables(0).Rows(0).Item(56 + x) = "1" Then

                ' Minutes needed to refill from today's balance up to atcc at cycdiff per
                ' hour. Example: atcc 0.9, mb 0.52 and cycdiff 1.54 give 0.38 ÷ 1.54 × 60 ≈
                ' 14.8, which is truncated to 14 further down. Items 56-63 are the same enable
                ' flags that gate the month factor at 218.
                watertimezero(x) = ((atcc(x + 1) - mb(x + 1)) / (cycdiff(x + 1))) * 60

            Else 'no watering for this station

                watertimezero(x) = 0

            End If

            x = x + 1

        Loop

        Dim cycletime(8) As Double

        x = 0
        Do While x <= 7
            ' This is a Decimal division, so cycdiff must differ from mad for every station.
            ' If mad is larger, cycletime is negative and the station runs in one cycle.
            cycletime(x) = (60 * mbtemp(x + 1)) / (cycdiff(x + 1) - mad(x + 1))
            x = x + 1
        Loop

        Dim gallonsallow(8) As Decimal
        Dim tapplyrt(8) As Decimal

        x = 0
        Do While x <= 7
            ' Runs for all eight stations, enabled or not; a zero cycdiff, as from a zero flow
            ' on an unused station, gives 0. Example: mad 0.5 at 1.54 per hour gives about
            ' 19.5 minutes.
            If cycdiff(x + 1) = 0 Then
                tapplyrt(x) = 0
            Else
                tapplyrt(x) = (mad(x + 1) / cycdiff(x + 1)) * 60
            End If
            x = x + 1
        Loop

        x = 0
        Do While x <= 7
            watertimezero(x) = Int(watertimezero(x))
            x = x + 1
        Loop

        'handle deficit watering

        x = 0
        Do While x <= 7
            ' Item 120 is a percentage of each station's configured time. Example: 1 h 15 min
            ' is 75 minutes, and at 40 percent Int gives 30, which is added to the gross run
            ' time before the 599 cap.
            timeD(x) = Int(timeD(x) * (DeficientPercent / 100))
            x = x + 1
        Loop

        x = 0
        Do While x <= 7
            watertimezero(x) = watertimezero(x) + timeD(x)
            x = x + 1
        Loop

        x = 0
        Do While x <= 7
            ' 599 minutes is 9 h 59 min, the largest run time whose hour still fits the single
            ' digit after the "0" prefix at 743. This keeps the hour parse at 886 two
            ' characters wide; a single cycle of 600 minutes or more would not fit the layout.
            If watertimezero(x) > 599 Then
                watertimezero(x) = 599
            Else
                watertimezero(x) = watertimezero(x)
            End If
            x = x + 1
        Loop

        Main1.WriteLogFile("Station gross run times, 1->" & watertimezero(0) & " 2->" & watertimezero(1) & " 3->" & watertimezero(2) & " 4->" & watertimezero(3) & _
                           " 5->" & watertimezero(4) & " 6->" & watertimezero(5) & " 7->" & watertimezero(6) & " 8->" & watertimezero(7))

        Dim watertoapply(8) As Decimal

        For i = 1 To 8
            ' Format rounds to two decimals before the value is converted back to Decimal.
            ' Example: 14 minutes at Rr 0.04 gives 0.56.
            watertoapply(i) = Format(watertimezero(i - 1) * Rr(i), "0.00")
        Next

        Main1.WriteLogFile("Water used for staions, 1->" & watertoapply(1) & " 2->" & watertoapply(2) & " 3->" & watertoapply(3) & " 4->" & watertoapply(4) & _
                           " 5->" & watertoapply(5) & " 6->" & watertoapply(6) & " 7->" & watertoapply(7) & " 8->" & watertoapply(8))

        'handles watering allowances

        Dim waterallow(8) As Decimal

        x = 0
        Do While x <= 7
            ' A zero cycletime, from a slope value that matched none of the four classes,
            ' gives waterallow 0, which means a single cycle.
            If cycletime(x) = 0 Then
                waterallow(x) = 0
            Else
                waterallow(x) = watertimezero(x) / cycletime(x)
            End If
            x = x + 1
        Loop

        Dim delaymin As Short
        Dim delaysec As Short
        Dim Todayday As Integer
        Dim Todaytime As Integer

        delaymin = SystemSetup.Tables(0).Rows(0).Item(22)
        delaysec = SystemSetup.Tables(0).Rows(0).Item(23)
        Todayday = SystemSetup.Tables(0).Rows(0).Item(20)
        Todaytime = SystemSetup.Tables(0).Rows(0).Item(21)

        Dim mbstarttime As DateTime
        mbstarttime = New DateTime(0)
        mbstarttime = Convert.ToDateTime("01-01-2010 00:00:00")

        ' One array per program, A, B and C. Index 0 is the program start, 1 to 8 are the
        ' station cycle lengths written as "0H:MM:00", and 9 is the program end. Every later
        ' parse reads hours at characters 0-1, minutes at 3-4 and seconds at 6-7, so the
        ' strings must keep exactly this layout.
        Dim str5() As String = {"00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00"}
        Dim str6() As String = {"00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00"}
        Dim str7() As String = {"00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00"}

        Dim timeallow1() As Decimal = {0, 0, 0, 0, 0, 0, 0, 0}
        Dim timeallow2() As Decimal = {0, 0, 0, 0, 0, 0, 0, 0}
        Dim timeallow3() As Decimal = {0, 0, 0, 0, 0, 0, 0, 0}

        Dim allowance As Short
        Dim waterremainder As Decimal

        'split the watering time into one, two or three cycles

        x = 0
        Do While x <= 7

            ' waterallow is the number of cycletime-long cycles needed. Anything above two
            ' still gives three cycles, so a cycle can be longer than cycletime.
            If waterallow(x) <= 1 Then
                allowance = 1
            End If

            If (waterallow(x) > 1) And (waterallow(x) <= 2) Then
                allowance = 2
            End If

            If waterallow(x) > 2 Then
                allowance = 3
            End If

            Select Case allowance

                Case 1
                    timeallow1(x) = (watertimezero(x)) / 1

                Case 2
                    ' watertimezero is a whole number here, so the remainder is 0 or 0.5 and
                    ' the extra half minute goes to the first cycle. Example: 45 minutes
                    ' splits into 23 and 22.
                    waterremainder = ((watertimezero(x)) / 2) - Int((watertimezero(x)) / 2)
                    timeallow1(x) = ((watertimezero(x)) / 2) + (waterremainder)
                    timeallow2(x) = ((watertimezero(x)) / 2) - (waterremainder)

                Case 3
                    ' A whole number divided by three leaves 0, about 0.33 or about 0.67,
                    ' which the tests below cover. The first cycle takes the extra minute for
                    ' a third, and the first two cycles take one each for two thirds. Example:
                    ' 46 gives 16, 15, 15 and 47 gives 16, 16, 15.
                    waterremainder = ((watertimezero(x)) / 3) - Int((watertimezero(x)) / 3)

                    If waterremainder = 0 Then
                        timeallow1(x) = ((watertimezero(x)) / 3)
                    End If

                    If waterremainder > 0.3 And waterremainder < 0.4 Then
                        timeallow1(x) = (Int((watertimezero(x)) / 3) + 1)
                    End If

                    If waterremainder > 0.6 And waterremainder < 0.7 Then
                        timeallow1(x) = (Int((watertimezero(x)) / 3)) + 1
                    End If

                    If waterremainder = 0 Then
                        timeallow2(x) = ((watertimezero(x)) / 3)
                    End If

                    If waterremainder > 0.3 And waterremainder < 0.4 Then
                        timeallow2(x) = (Int((watertimezero(x)) / 3))
                    End If

                    If waterremainder > 0.6 And waterremainder < 0.7 Then
                        timeallow2(x) = (Int((watertimezero(x)) / 3)) + 1
                    End If

                    timeallow3(x) = (Int((watertimezero(x)) / 3))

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

            If timeallow1(x) >= 60 Then

                m1 = Int(timeallow1(x) / 60)

            End If

            If timeallow1(x) >= 60 Then

                s1 = timeallow1(x) - (m1 * 60)

            End If

            If (timeallow1(x) >= 60) And (s1 <= 9) Then

                str5(x + 1) = "0" & m1 & ":" & "0" & s1 & ":" & "00"

            End If

            If (timeallow1(x) >= 60) And (s1 > 9) Then

                str5(x + 1) = "0" & m1 & ":" & s1 & ":" & "00"

            End If
            If (timeallow1(x) < 60) And (timeallow1(x) <= 9) Then

                str5(x + 1) = "00" & ":" & "0" & Int(timeallow1(x)) & ":" & "00"

            End If
            If (timeallow1(x) < 60) And (timeallow1(x) > 9) Then

                str5(x + 1) = "00" & ":" & Int(timeallow1(x)) & ":" & "00"

            End If
            If timeallow1(x) = 0 Then

                str5(x + 1) = "00" & ":" & "00" & ":" & "00"

            End If

            '-------------------------------------------

            If timeallow2(x) >= 60 Then

                m1 = Int(timeallow2(x) / 60)

            End If

            If timeallow2(x) >= 60 Then

                s1 = timeallow2(x) - (m1 * 60)

            End If

            If (timeallow2(x) >= 60) And (s1 <= 9) Then

                str6(x + 1) = "0" & m1 & ":" & "0" & s1 & ":" & "00"

            End If

            If (timeallow2(x) >= 60) And (s1 > 9) Then

                str6(x + 1) = "0" & m1 & ":" & s1 & ":" & "00"

            End If
            If (timeallow2(x) < 60) And (timeallow2(x) <= 9) Then

                str6(x + 1) = "00" & ":" & "0" & Int(timeallow2(x)) & ":" & "00"

            End If
            If (timeallow2(x) < 60) And (timeallow2(x) > 9) Then

                str6(x + 1) = "00" & ":" & Int(timeallow2(x)) & ":" & "00"

            End If
            If timeallow2(x) = 0 Then

                str6(x + 1) = "00" & ":" & "00" & ":" & "00"

            End If

            '-------------------------------------------

            If timeallow3(x) >= 60 Then

                m1 = Int(timeallow3(x) / 60)

            End If

            If timeallow3(x) >= 60 Then

                s1 = timeallow3(x) - (m1 * 60)

            End If

            If (timeallow3(x) >= 60) And (s1 <= 9) Then

                str7(x + 1) = "0" & m1 & ":" & "0" & s1 & ":" & "00"

            End If

            If (timeallow3(x) >= 60) And (s1 > 9) Then

                str7(x + 1) = "0" & m1 & ":" & s1 & ":" & "00"

            End If
            If (timeallow3(x) < 60) And (timeallow3(x) <= 9) Then

                str7(x + 1) = "00" & ":" & "0" & Int(timeallow3(x)) & ":" & "00"

            End If
            If (timeallow3(x) < 60) And (timeallow3(x) > 9) Then

                str7(x + 1) = "00" & ":" & Int(timeallow3(x)) & ":" & "00"

            End If
            If timeallow3(x) = 0 Then

                str7(x + 1) = "00" & ":" & "00" & ":" & "00"

            End If

            x = x + 1

        Loop

        Dim timeCA As DateTime
        timeCA = New DateTime(0)

        ' Starts the running total at midnight. Only the time of day matters, because every
        ' result is formatted as HH:mm:ss.
        timeCA = timeCA.ToLongTimeString

        Dim timeCB As DateTime

        timeCB = New DateTime(0)

        timeCB = timeCB.ToLongTimeString

        Dim timeCC As DateTime

        timeCC = New DateTime(0)

        timeCC = timeCC.ToLongTimeString

        'GENERATE PROGRAM STARTING TIMES FOR ALL THREE PROGRAMS

        str5(0) = "00:00:00"
        x = 0

        Do While x <= 7

            Dim i3 As Short
            Dim i33 As Short
            Dim i333 As Short

            i3 = 0
            i33 = 0
            i333 = 0

            i3 = CShort(str5(x + 1).Substring(0, 2))
            i33 = CShort(str5(x + 1).Substring(3, 2))
            i333 = CShort(str5(x + 1).Substring(6, 2))

            ' Stations with a zero-length cycle get no delay between stations.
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
        ' midnight, since str5(0) is "00:00:00".
        str5(9) = timeCA.ToString("HH:mm:ss")

        ' Rounds the next program's start up to the first whole minute strictly after this
        ' program's end, and the lines below then drop the seconds. Example: an end of
        ' 01:23:30 becomes 01:23:31, then 01:24:31, and B starts at 01:24:00. An end of
        ' 01:23:59 becomes 01:24:00 and stays there.
        timeCA = timeCA.AddSeconds(1.0)

        If timeCA.Second <> 0 Then
            timeCA = timeCA.AddMinutes(1.0)
        End If

        'Compute next program start time

        timeCB = timeCA
        Dim timeCD As Int16
        timeCD = timeCB.Second
        timeCB = timeCB.AddSeconds(-timeCD)

        str6(0) = timeCB.ToString("HH:mm:ss")
        x = 0

        Do While x <= 7

            Dim o As Short
            Dim o1 As Short
            Dim o2 As Short

            o = 0
            o1 = 0
            o2 = 0

            o = str6(x + 1).Substring(0, 2)
            o1 = str6(x + 1).Substring(3, 2)
            o2 = str6(x + 1).Substring(6, 2)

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

        str6(9) = timeCB.ToString("HH:mm:ss")

        timeCB = timeCB.AddSeconds(1.0)

        If timeCB.Second <> 0 Then
            timeCB = timeCB.AddMinutes(1.0)
        End If

        'Compute next program start time

        timeCC = timeCB

        timeCD = timeCC.Second

        timeCC = timeCC.AddSeconds(-timeCD)

        str7(0) = timeCC.ToString("HH:mm:ss")
        x = 0

        Do While x <= 7

            Dim j As Short
            Dim j1 As Short
            Dim j2 As Short

            j = 0
            j1 = 0
            j2 = 0

            j = str7(x + 1).Substring(0, 2)
            j1 = str7(x + 1).Substring(3, 2)
            j2 = str7(x + 1).Substring(6, 2)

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

        str7(9) = timeCC.ToString("HH:mm:ss")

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

        startA(0) = str5(0)
        timeA = CDate(str5(0))

        Dim mm1 As Short
        Dim mm11 As Short
        Dim s11 As Short

        x = 1
        ' startA(x) ends up as the time station x's A cycle finishes, counted from str5(0). It
        ' is the sum of the durations of stations 1 to x plus the delays of stations 1 to x -
        ' 1. Stations whose length is 00:00 add neither time nor delay. The writes to startA(x
        ' + 1) are overwritten on the next pass.
        Do While x <= 8

            mm1 = 0
            mm11 = 0
            s11 = 0

            mm1 = str5(x).Substring(0, 2)
            mm11 = str5(x).Substring(3, 2)
            s11 = str5(x).Substring(6, 2)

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

        timeAA = CDate(str6(0))

        x = 1
        ' startB(x) is taken before station x's own delay and duration are added. It is
        ' therefore B's start plus the durations and delays of stations 1 to x - 1, and the
        ' check below compares it with startA(x).
        Do While x <= 8

            startB(x) = timeAA.ToString("HH:mm:ss")

            Dim mm2 As Short
            Dim mm22 As Short
            Dim s22 As Short

            mm2 = 0
            mm22 = 0
            s22 = 0

            mm2 = str6(x).Substring(0, 2)
            mm22 = str6(x).Substring(3, 2)
            s22 = str6(x).Substring(6, 2)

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
        ' of its A cycle (startA) and its slot in B (startB) must be at least tapplyrt. The
        ' largest shortfall becomes mshift2, and B and C are then moved later by that many
        ' whole minutes. Example: A ends at 00:40, the B slot is at 00:50 and tapplyrt is 25,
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

            If str6(x + 1) <> "00:00:00" Then
                delta = (timeAP - tapplyrt(x))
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

        ' Only the start and end entries of B and C need moving, because entries 1 to 8 are
        ' lengths, not times.
        timeUA = CDate(str6(0))
        timeUB = CDate(str6(9))
        timeUC = CDate(str7(0))
        timeUD = CDate(str7(9))

        timeUA = timeUA.AddMinutes(mshift2)
        str6(0) = timeUA.ToString("HH:mm:ss")

        timeUB = timeUB.AddMinutes(mshift2)
        str6(9) = timeUB.ToString("HH:mm:ss")

        timeUC = timeUC.AddMinutes(mshift2)
        str7(0) = timeUC.ToString("HH:mm:ss")

        timeUD = timeUD.AddMinutes(mshift2)
        str7(9) = timeUD.ToString("HH:mm:ss")

        startB2(0) = str6(0)
        timeAB = CDate(str6(0))

        ' Repeats the startA walk for B from its shifted start, so startB2(x) is when station
        ' x's B cycle finishes.
        x = 1
        Do While x <= 8

            Dim mm3 As Short
            Dim mm33 As Short
            Dim s33 As Short

            mm3 = 0
            mm33 = 0
            s33 = 0

            mm3 = str6(x).Substring(0, 2)
            mm33 = str6(x).Substring(3, 2)
            s33 = str6(x).Substring(6, 2)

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

        timeAC = CDate(str7(0))

        x = 1
        Do While x <= 8

            startC(x) = timeAC.ToString("HH:mm:ss")

            Dim b11 As Short
            Dim b22 As Short
            Dim b33 As Short

            b11 = 0
            b22 = 0
            b33 = 0

            b11 = str7(x).Substring(0, 2)
            b22 = str7(x).Substring(3, 2)
            b33 = str7(x).Substring(6, 2)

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

        mshift2 = 0

        x = 0

        ' Same rule between B and C, using startB2 (B's end times after its shift) and startC.
        ' Only C is moved this time. timeUC and timeUD already carry the first shift, so C
        ' ends up delayed by both.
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

            If str7(x + 1) <> "00:00:00" Then
                delta2 = (timeBP - tapplyrt(x))
            End If

            If delta2 < 0 Then
                timeBO = Math.Abs(delta2)
            End If

            If timeBO > mshift2 Then
                mshift2 = timeBO
            End If

            x = x + 1

        Loop

        timeUC = timeUC.AddMinutes(mshift2)
        str7(0) = timeUC.ToString("HH:mm:ss")

        timeUD = timeUD.AddMinutes(mshift2)
        str7(9) = timeUD.ToString("HH:mm:ss")

        Dim x1 As Integer

        Dim time11A As DateTime
        time11A = New DateTime(0)
        time11A = CDate(str5(0))

        ' x1 is 0 at this test, so each start and end time is moved from its midnight-based
        ' value by the configured hour (item 20) and minute (item 21). Only the time of day is
        ' kept, so a program running past midnight wraps. Example: A ending at 01:24:00 with 5
        ' and 30 becomes 06:54:00.
        If x1 = 0 Then
            time11A = time11A.AddHours(Todayday)
            time11A = time11A.AddMinutes(Todaytime)
        Else
            time11A = time11A.AddHours(mbstarttime.Hour)
            time11A = time11A.AddMinutes(mbstarttime.Minute)
        End If

        str5(0) = time11A.ToString("HH:mm:ss")

        Dim timeCX As DateTime
        timeCX = New DateTime(0)
        timeCX = CDate(str5(9))

        If x1 = 0 Then
            timeCX = timeCX.AddHours(Todayday)
            timeCX = timeCX.AddMinutes(Todaytime)
        Else
            timeCX = timeCX.AddHours(mbstarttime.Hour)
            timeCX = timeCX.AddMinutes(mbstarttime.Minute)
        End If

        str5(9) = timeCX.ToString("HH:mm:ss")

        Dim timeCY1 As DateTime
        timeCY1 = New DateTime(0)
        timeCY1 = CDate(str6(0))

        If x1 = 0 Then
            timeCY1 = timeCY1.AddHours(Todayday)
            timeCY1 = timeCY1.AddMinutes(Todaytime)
        Else
            timeCY1 = timeCY1.AddHours(mbstarttime.Hour)
            timeCY1 = timeCY1.AddMinutes(mbstarttime.Minute)
        End If

        str6(0) = timeCY1.ToString("HH:mm:ss")

        Dim timeCY2 As DateTime
        timeCY2 = New DateTime(0)
        timeCY2 = CDate(str6(9))

        If x1 = 0 Then
            timeCY2 = timeCY2.AddHours(Todayday)
            timeCY2 = timeCY2.AddMinutes(Todaytime)
        Else
            timeCY2 = timeCY2.AddHours(mbstarttime.Hour)
            timeCY2 = timeCY2.AddMinutes(mbstarttime.Minute)
        End If

        str6(9) = timeCY2.ToString("HH:mm:ss")

        Dim timeCZ As DateTime
        timeCZ = New DateTime(0)
        timeCZ = CDate(str7(0))

        If x1 = 0 Then
            timeCZ = timeCZ.AddHours(Todayday)
            timeCZ = timeCZ.AddMinutes(Todaytime)
        Else
            timeCZ = timeCZ.AddHours(mbstarttime.Hour)
            timeCZ = timeCZ.AddMinutes(mbstarttime.Minute)
        End If

        str7(0) = timeCZ.ToString("HH:mm:ss")

        Dim timeDA As DateTime
        timeDA = New DateTime(0)
        timeDA = CDate(str7(9))

        If x1 = 0 Then
            timeDA = timeDA.AddHours(Todayday)
            timeDA = timeDA.AddMinutes(Todaytime)
        Else
            timeDA = timeDA.AddHours(mbstarttime.Hour)
            timeDA = timeDA.AddMinutes(mbstarttime.Minute)
        End If

        str7(9) = timeDA.ToString("HH:mm:ss")

        '--------------------------------------------------------
        'Next start time follows the end of the last program
        '--------------------------------------------------------
        mbstarttime = CDate(str7(9))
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

        UpDateMB(soilgroup1, cycdiff, watertimezero, rainfallzero, mb, executerDIR, atcc, watertoapply)
        Main1.WriteLogFile("Irrigation algorithm updated moisture balance based on newly developed irrigation schedules")

        '-------------------------------
        Dim Programs As Byte = 0

        ' Later tests override earlier ones, so only one value is sent. It is 8 for item 12,
        ' else 4 for item 6, else 2 for item 7, else 1 for item 9, and 0 when none is "True".
        If SystemSetup.Tables(0).Rows(0).Item(9) = "True" Then
            Programs = 1
        End If

        If SystemSetup.Tables(0).Rows(0).Item(7) = "True" Then
            Programs = 2
        End If

        If SystemSetup.Tables(0).Rows(0).Item(6) = "True" Then
            Programs = 4
        End If
        If SystemSetup.Tables(0).Rows(0).Item(12) = "True" Then
            Programs = 8
        End If

        Dim day2Water As Boolean
        day2Water = SystemSetup.Tables(0).Rows(0).Item(13)
        Dim Sunday As Boolean
        Sunday = SystemSetup.Tables(0).Rows(0).Item(14)
        Dim Monday As Boolean
        Monday = SystemSetup.Tables(0).Rows(0).Item(15)
        Dim Tuesday As Boolean
        Tuesday = SystemSetup.Tables(0).Rows(0).Item(16)
        Dim Wednesday As Boolean
        Wednesday = SystemSetup.Tables(0).Rows(0).Item(17)
        Dim Thursday As Boolean
        Thursday = SystemSetup.Tables(0).Rows(0).Item(18)
        Dim Friday As Boolean
        Friday = SystemSetup.Tables(0).Rows(0).Item(19)

        ' Items 13 to 19 map to bits 1 to 7 (values 2 to 128); bit 0 is not set here.
        Dim Days As Byte = 0

        If day2Water = "1" Then
            Days += 2
        End If

        If Sunday = "1" Then
            Days += 4
        End If

        If Monday = "1" Then
            Days += 8
        End If

        If Tuesday = "1" Then
            Days += 16
        End If

        If Wednesday = "1" Then
            Days += 32
        End If

        If Thursday = "1" Then
            Days += 64
        End If

        If Friday = "1" Then
            Days += 128
        End If

        Dim RainDelay As Byte
        RainDelay = SystemSetup.Tables(0).Rows(0).Item(10)

        Dim SoakTime As Byte
        ' Item 11 is also the item that must be "0" for the every-day rule at 437.
        SoakTime = SystemSetup.Tables(0).Rows(0).Item(11)

        Dim StartTimeHr As Byte
        ' These read items 22 and 23, the same values used above as the delay between
        ' stations.
        StartTimeHr = SystemSetup.Tables(0).Rows(0).Item(22)

        Dim StartTimeMin As Byte
        StartTimeMin = SystemSetup.Tables(0).Rows(0).Item(23)

        Dim ST1 As Boolean
        ST1 = SoilDepletion.Tables(0).Rows(0).Item(40)

        Dim ST2 As Boolean
        ST2 = SoilDepletion.Tables(0).Rows(0).Item(41)

        Dim ST3 As Boolean
        ST3 = SoilDepletion.Tables(0).Rows(0).Item(42)

        Dim ST4 As Boolean
        ST4 = SoilDepletion.Tables(0).Rows(0).Item(43)

        Dim ST5 As Boolean
        ST5 = SoilDepletion.Tables(0).Rows(0).Item(44)

        Dim ST6 As Boolean
        ST6 = SoilDepletion.Tables(0).Rows(0).Item(45)

        Dim ST7 As Boolean
        ST7 = SoilDepletion.Tables(0).Rows(0).Item(46)

        Dim ST8 As Boolean
        ST8 = SoilDepletion.Tables(0).Rows(0).Item(47)

        ' Items 40-47 map station 1 to bit 0 through station 8 to bit 7.
        Dim AllStations As Byte = 0

        If ST1 = "1" Then
            AllStations += 1
        End If

        If ST2 = "1" Then
            AllStations += 2
        End If

        If ST3 = "1" Then
            AllStations += 4
        End If

        If ST4 = "1" Then
            AllStations += 8
        End If

        If ST5 = "1" Then
            AllStations += 16
        End If

        If ST6 = "1" Then
            AllStations += 32
        End If

        If ST7 = "1" Then
            AllStations += 64
        End If

        If ST8 = "1" Then
            AllStations += 128
        End If

        Dim Alpha1 As Boolean
        Alpha1 = SoilDepletion.Tables(0).Rows(0).Item(48)

        Dim Alpha2 As Boolean
        Alpha2 = SoilDepletion.Tables(0).Rows(0).Item(49)

        Dim Beta1 As Boolean
        Beta1 = SoilDepletion.Tables(0).Rows(0).Item(50)

        Dim Beta2 As Boolean
        Beta2 = SoilDepletion.Tables(0).Rows(0).Item(51)

        Dim Gamma1 As Boolean
        Gamma1 = SoilDepletion.Tables(0).Rows(0).Item(52)

        Dim Gamma2 As Boolean
        Gamma2 = SoilDepletion.Tables(0).Rows(0).Item(53)

        Dim Delta1 As Boolean
        Delta1 = SoilDepletion.Tables(0).Rows(0).Item(54)

        Dim Delta2Prog As Boolean
        Delta2Prog = SoilDepletion.Tables(0).Rows(0).Item(55)

        ' Items 48-55 map to bits 0 to 7 in the same way.
        Dim ALLProgram As Byte = 0

        If Alpha1 = "1" Then
            ALLProgram += 1
        End If

        If Alpha2 = "1" Then
            ALLProgram += 2
        End If

        If Beta1 = "1" Then
            ALLProgram += 4
        End If

        If Beta2 = "1" Then
            ALLProgram += 8
        End If

        If Gamma1 = "1" Then
            ALLProgram += 16
        End If

        If Gamma2 = "1" Then
            ALLProgram += 32
        End If

        If Delta1 = "1" Then
            ALLProgram += 64
        End If

        If Delta2Prog = "1" Then
            ALLProgram += 128
        End If

        Main1.WriteLogFile("Program start times for A / B / C -> " & str5(0) & " / " & str6(0) & " / " & str7(0))

        ' str5, str6 and str7 keep the layout described at 644, with their start and end times
        ' already offset to the configured time of day.
        UpDateTimer(soilgroup1, soilgroup2, str5, str6, str7, Programs, StartTimeHr, StartTimeMin, Days, AllStations, ALLProgram, RainDelay, SoakTime)

        Main1.WriteLogFile("Irrigation algorithm updated Timer with programs")

        XmlReader4.Close()
        XmlReader3.Close()
        XmlReader1.Close()
        MessageForm2.Close()

        Main1.WriteLogFile("Irrigation algorithm has FINISHED!")

    End Sub

End Class
