' Runs a daily weather and watering step for an eight-zone timer, and keeps the settings page that
' step reads. The weather button starts the program named in TextBox1 and logs the first line of
' data.txt to weather.csv. It then moves each zone's balance in the unitCode MB.csv file by demand
' and effective rain. On a watering day it splits each zone's run time into up to three cycles,
' laid out as passes programA, programB and programC, and hands them to UpDateTimer. Its inputs
' are SystemSetup.xml, TimerSetup.xml, SoilTypes.xml and ks.csv beside the executable, all read by
' fixed column position. WriteSetUpFile fixes the element order those positions depend on,
' UpDateSetUpForm loads the file back into the page (writing it first when absent), and
' btnSave_Click saves the page.
Imports System.IO

Partial Public Class frmSystemSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The handler can return early at three points: when weather.csv's last record is dated
    ''' yesterday, when the weather program cannot be started, and when today is not a watering day.
    ''' The weather.csv and moisture-file appends both come before the watering-day test, so they
    ''' happen on every run that gets past the first two checks.
    ''' </summary>
    Private Sub btnWeatherAccess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeatherAccess.Click
        ' Every file this method opens is looked up in the folder of the running assembly, not in
        ' the current working directory.
        Dim strDirectory As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        Dim dateToday As Date
        Dim dateYesterday As Date
        ' Format followed by CDate drops the time of day, so dateYesterday is yesterday at
        ' midnight. strYesterday then has the same MM/dd/yyyy layout that weather.csv lines are
        ' written with further down.
        dateYesterday = CDate(Format(Date.Now, "yyyy-MM-dd"))
        dateYesterday = dateYesterday.AddDays(-1)
        Dim strYesterday As String = dateYesterday.ToString("MM/dd/yyyy")
        Dim reader As System.Xml.XmlReader
        ' ds holds SystemSetup.xml. Only item 29 of its first row is read from it, for the rain
        ' gauge test after data.txt is parsed.
        reader = System.Xml.XmlReader.Create(strDirectory + "\SystemSetup.xml", New System.Xml.XmlReaderSettings())

        Dim ds As System.Data.DataSet
        ds = New System.Data.DataSet
        ds.ReadXml(reader)

        With ds
            Try
                ' weather.csv is read in full only to find its last line. If that line's first
                ' field equals yesterday's date, the method returns before the weather program
                ' runs. Any exception in this block is caught and ignored, so an unreadable file
                ' lets the run go on.
                If File.Exists(strDirectory + "\weather.csv") Then
                    Dim sr As StreamReader
                    sr = New StreamReader(strDirectory + "\weather.csv")
                    Dim strVer1 As String
                    Dim strVer2 As String
                    strVer1 = ""
                    strVer2 = Format(dateToday, "MM/dd/yyyy")
                    Dim counter As Integer = 0
                    Dim line As String = ""
                    Dim listA As New ArrayList
                    Dim lineCount As Integer = 0
                    ' When the loop ends, line holds the last line read. An empty file leaves it
                    ' as "", whose first field never matches a date string.
                    While (sr.EndOfStream <> True)
                        line = sr.ReadLine()
                        lineCount = lineCount + 1
                        listA.Add(line)
                    End While
                    'Close file
                    sr.Close()
                    Dim strArray As String()
                    strArray = Split(line, ",")
                    strVer2 = strArray(0)
                    If strVer2 = strYesterday Then
                        sr.Close()
                        reader.Close()
                        Exit Sub
                    End If
                    sr.Close()
                    reader.Close()
                End If
            Catch ex As Exception

            End Try
            'gets the rain gauge level
            Dim weatherProgram As String = TextBox1.Text
            Try
                ' Starts the program named in TextBox1 with the argument " i" and waits for it to
                ' leave data.txt. A failure shows a message and the method ends without reading
                ' data.txt.
                Process.Start(weatherProgram, " i").WaitForExit()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                reader.Close()
                Exit Sub
            End Try

            Dim dataReader As StreamReader
            ' data.txt is opened only after the weather program has exited, and only its first
            ' line is read.
            dataReader = New StreamReader(strDirectory + "\data.txt")
            Dim firstLine As String
            firstLine = dataReader.ReadLine
            Dim separators As Char() = New Char(0) {","c}
            ' The first line of data.txt needs five comma fields. Field 0 is the date, fields 1 to
            ' 3 become etoToday, rainToday and effRainToday, and field 4 is only copied to
            ' weather.csv.
            Dim word As String() = firstLine.Split(separators)

            ' CDate and CDec parse with the current culture's rules. Fields 2 and 3 are also kept
            ' in rainfall1 and effectiverain1, which are not local to this method.
            dateToday = CDate(word(0))
            rainfall1 = CDec(word(2))
            effectiverain1 = CDec(word(3))
            dataReader.Close()
            ' Item 29 is stored as "1" or "0", and the comparison with True converts it to a
            ' Boolean. When it is set, ResetRainGauge runs before the weather line is logged.
            If .Tables(0).Rows(0).Item(29) = True Then
                ResetRainGauge()
                reader.Close()
            End If


            reader.Close()

            Dim sw As StreamWriter
            ' Opened in append mode, so each run that gets this far adds one line: the data.txt
            ' date rewritten as MM/dd/yyyy, followed by fields 1 to 4 exactly as read. This last
            ' line is the one the yesterday check at the top of the method compares.
            sw = New StreamWriter(strDirectory + "\weather.csv", True)
            sw.WriteLine(Format(dateToday, "MM/dd/yyyy") + "," + word(1) + "," + word(2) + "," + word(3) + "," + word(4))
            Dim etoToday As Decimal
            Dim rainToday As Decimal
            Dim effRainToday As Decimal
            ' etoToday scales each zone's demand below, and effRainToday is added to every zone's
            ' balance.
            etoToday = CDec(word(1))
            rainToday = CDec(word(2))
            effRainToday = CDec(word(3))
            sw.Close()
            reader.Close()
            Dim ksTable(,) = New String(1, 1) {}
            'open Kimberly level break file
            Dim sr2 As StreamReader
            ' ks.csv stays open in sr2 until one of the two exits at the end of the method, where
            ' it is closed together with the three XML readers opened here.
            sr2 = File.OpenText(strDirectory + "\ks.csv")
            Dim reader2 As System.Xml.XmlReader
            reader2 = System.Xml.XmlReader.Create(strDirectory + "\SoilTypes.xml", New System.Xml.XmlReaderSettings())

            Dim reader3 As System.Xml.XmlReader
            reader3 = System.Xml.XmlReader.Create(strDirectory + "\TimerSetup.xml", New System.Xml.XmlReaderSettings())

            Dim reader4 As System.Xml.XmlReader
            ' SystemSetup.xml is read a second time into dsSystem. Every schedule flag, day bit,
            ' start time and gap below comes from this copy.
            reader4 = System.Xml.XmlReader.Create(strDirectory + "\SystemSetup.xml", New System.Xml.XmlReaderSettings())

            Dim dsSoils As New System.Data.DataSet
            Dim dsTimerSetup As New System.Data.DataSet
            Dim dsSystem As New System.Data.DataSet

            dsSoils.ReadXml(reader2)

            dsTimerSetup.ReadXml(reader3)

            dsSystem.ReadXml(reader4)

            Dim unitCode As String
            Dim timerPort As String
            ' unitCode names the moisture file and, together with timerPort, is passed to
            ' UpDateTimer at the end.
            unitCode = dsSystem.Tables(0).Rows(0).Item(4)
            timerPort = dsSystem.Tables(0).Rows(0).Item(5)

            'get the moisture bank

            Dim strFileIn As String

            ' Column 4 of SystemSetup is both the moisture file prefix and unitCode, which is sent
            ' to the timer.
            strFileIn = dsSystem.Tables(0).Rows(0).Item(4) & "MB.csv"

            Dim fsMB As StreamReader

            ' Opening the file and closing it at once makes a missing unitCode MB.csv throw here,
            ' outside any Try, before the ks.csv table is built.
            fsMB = New StreamReader(strDirectory + "\" + strFileIn)
            fsMB.Close()

            ' These per-zone arrays run from 0 to 8 and are used from index 1, so zone n sits at
            ' index n. The run-time arrays further down switch to index 0 for zone 1.
            Dim soilName(8) As String
            Dim soilRecord(8) As String
            Dim doubSetPercent(8) As Decimal
            Dim doubTankChosen(8) As Decimal
            Dim rootDepth(8) As Decimal
            Dim ksName(8) As String
            Dim doubKs(8) As Double
            Dim kdName(8) As String
            Dim kdFactor(8) As Double
            Dim kmcName(8) As String
            Dim kmcFactor(8) As Double
            Dim mad(8) As Decimal
            Dim slopeFactor(8) As Decimal


            ' Items 96 to 103 name each zone's plant species, matched against column 0 of
            ' ks.csv.
            ksName(1) = dsTimerSetup.Tables(0).Rows(0).Item(96)

            ksName(2) = dsTimerSetup.Tables(0).Rows(0).Item(97)
            ksName(3) = dsTimerSetup.Tables(0).Rows(0).Item(98)
            ksName(4) = dsTimerSetup.Tables(0).Rows(0).Item(99)
            ksName(5) = dsTimerSetup.Tables(0).Rows(0).Item(100)

            ksName(6) = dsTimerSetup.Tables(0).Rows(0).Item(101)

            ksName(7) = dsTimerSetup.Tables(0).Rows(0).Item(102)
            ksName(8) = dsTimerSetup.Tables(0).Rows(0).Item(103)

            Dim value As String


            ' The whole file is split on Environment.NewLine, so a file whose line endings differ
            ' from the platform's stays a single record.
            value = sr2.ReadToEnd()
            Dim newline(0) As String
            newline(0) = System.Environment.NewLine
            ' Every line must have at least as many comma fields as the first, because the column
            ' count comes from the first line. Empty lines, as after a final newline, are dropped.
            Dim strRecord As String() = value.Split(newline, StringSplitOptions.RemoveEmptyEntries)
            Dim intArraySize1 As Long
            ' intArraySize1 is the last row index, and intArraySize2 the last field index of the
            ' first line. Example: 10 lines of 13 fields give ksTable(9, 12).
            intArraySize1 = UBound(strRecord, 1)



            Dim ksLine As String = strRecord(0)

            Dim separators1 As Char() = New Char(0) {","c}
            Dim word1 As String() = ksLine.Split(separators1)

            Dim intArraySize2 As Long
            intArraySize2 = UBound(word1, 1)


            'set up multi dimensional array
            ReDim ksTable(intArraySize1, intArraySize2)

            Dim intX As Integer
            Dim intY As Integer

            ' Every line goes into ksTable, the first line included, so a heading line is matched
            ' against zone names like any other row.
            For intX = 0 To intArraySize1
                ksLine = strRecord(intX)

                separators1 = New Char(0) {","c}
                word1 = ksLine.Split(separators1)


                For intY = 0 To intArraySize2
                    ksTable(intX, intY) = word1(intY)
                Next
                'this is the end of the loop
            Next


            Dim rodCurrentDate As Date = Date.Now()
            ' intMonth runs from 1 for January to 12 for December and picks the ks.csv column.
            ' Column 0 is therefore the name, and columns 1 to 12 are the monthly values.
            Dim intMonth As Integer = rodCurrentDate.Month() 'Variable to store the current month


            ' doubKs stays 0 for a zone whose name matches no row, or whose enable flag
            ' (TimerSetup items 56 to 63) is not "1", and its demand is then 0. When several rows
            ' match, the last one wins.
            For zone = 1 To 8
                doubKs(zone) = 0


                For row = 0 To intArraySize1
                    If ksName(zone).ToString = ksTable(row, 0) And dsTimerSetup.Tables(0).Rows(0).Item(55 + zone) = "1" Then
                        ' The text cell for the current month is converted to Double using the
                        ' current culture.
                        doubKs(zone) = ksTable(row, intMonth)
                    End If


                Next row
            Next

            kdName(1) = dsTimerSetup.Tables(0).Rows(0).Item(80)

            kdName(2) = dsTimerSetup.Tables(0).Rows(0).Item(81)
            kdName(3) = dsTimerSetup.Tables(0).Rows(0).Item(82)
            kdName(4) = dsTimerSetup.Tables(0).Rows(0).Item(83)
            kdName(5) = dsTimerSetup.Tables(0).Rows(0).Item(84)

            kdName(6) = dsTimerSetup.Tables(0).Rows(0).Item(85)

            kdName(7) = dsTimerSetup.Tables(0).Rows(0).Item(86)
            kdName(8) = dsTimerSetup.Tables(0).Rows(0).Item(87)

            ' Items 80 to 87 map seven named levels to factors from 1.3 down to 0.7 in steps of
            ' 0.1. Text that matches none of them leaves the factor at its default 0, which makes
            ' that zone's demand 0.
            For zone = 1 To 8
                If kdName(zone) = "Extremely high" Then
                    kdFactor(zone) = 1.3
                End If

                If kdName(zone) = "Very high" Then
                    kdFactor(zone) = 1.2
                End If

                If kdName(zone) = "High" Then
                    kdFactor(zone) = 1.1
                End If

                If kdName(zone) = "Average" Then
                    kdFactor(zone) = 1.0
                End If

                If kdName(zone) = "Low" Then
                    kdFactor(zone) = 0.9
                End If

                If kdName(zone) = "Very low" Then
                    kdFactor(zone) = 0.8
                End If

                If kdName(zone) = "Extremely low" Then
                    kdFactor(zone) = 0.7
                End If
            Next



            kmcName(1) = dsTimerSetup.Tables(0).Rows(0).Item(88)

            kmcName(2) = dsTimerSetup.Tables(0).Rows(0).Item(89)
            kmcName(3) = dsTimerSetup.Tables(0).Rows(0).Item(90)
            kmcName(4) = dsTimerSetup.Tables(0).Rows(0).Item(91)
            kmcName(5) = dsTimerSetup.Tables(0).Rows(0).Item(92)

            kmcName(6) = dsTimerSetup.Tables(0).Rows(0).Item(93)

            kmcName(7) = dsTimerSetup.Tables(0).Rows(0).Item(94)
            kmcName(8) = dsTimerSetup.Tables(0).Rows(0).Item(95)

            ' Items 88 to 95 use the same seven-step scale, from "Full sun and wind" at 1.3 to "No
            ' sun" at 0.7. Unmatched text again leaves 0.
            For zone = 1 To 8
                If kmcName(zone) = "Full sun and wind" Then
                    kmcFactor(zone) = 1.3
                End If

                If kmcName(zone) = "Full sun" Then
                    kmcFactor(zone) = 1.2

                End If

                If kmcName(zone) = "Most sun" Then
                    kmcFactor(zone) = 1.1
                End If

                If kmcName(zone) = "Half sun" Then
                    kmcFactor(zone) = 1.0
                End If


                If kmcName(zone) = "Some sun" Then
                    kmcFactor(zone) = 0.9
                End If
                If kmcName(zone) = "Little sun" Then
                    kmcFactor(zone) = 0.8
                End If

                If kmcName(zone) = "No sun" Then
                    kmcFactor(zone) = 0.7
                End If
            Next


            'find the crop coefs
            Dim cntr As Integer
            Dim cntr2 As Integer
            ' With no matching soil name, station 1 takes the first soil entry and a later
            ' station the previous station's, as the daily run does.
            intY = 0
            For cntr = 1 To 8
                ' Soil entries are comma lists in columns 0 to 6 of SoilTypes.xml. Field 0 is the
                ' name matched against items 72 to 79, field 1 feeds mad, field 2 the set
                ' percent, and fields 3 to 6 the crop coefficient for each age band.
                soilName(cntr) = dsTimerSetup.Tables(0).Rows(0).Item(71 + cntr)
                ' Only columns 0 to 6 of the first SoilTypes row are searched, and Exit For keeps
                ' the first column whose field 0 matches.
                For cntr2 = 0 To 6


                    soilRecord(cntr) = dsSoils.Tables(0).Rows(0).Item(cntr2)
                    soilRecord(cntr) = soilRecord(cntr).Split(","c).GetValue(0)
                    If soilName(cntr) = soilRecord(cntr) Then

                        intY = cntr2
                    End If

                    If soilName(cntr) = soilRecord(cntr) Then

                        Exit For

                    End If
                Next cntr2

                ' soilRecord is reloaded with the full comma list of the chosen column, because
                ' the search loop left it holding only a field 0.
                soilRecord(cntr) = dsSoils.Tables(0).Rows(0).Item(intY)

                ' Root depth comes from TimerSetup items 16 to 23.
                rootDepth(cntr) = dsTimerSetup.Tables(0).Rows(0).Item(15 + cntr)


                'get the crop coefficients




                doubSetPercent(cntr) = soilRecord(cntr).Split(","c).GetValue(2)

                ' The tank is the ceiling on the zone's balance and the level each watering
                ' refills to. Example: a set percent of 0.15 and a root depth of 10 give a tank of
                ' 1.5.
                doubTankChosen(cntr) = doubSetPercent(cntr) * rootDepth(cntr)

                ' mad is used twice further down: as the numerator of the soak time, and
                ' subtracted from precipRate in the cycle-time divisor.
                mad(cntr) = soilRecord(cntr).Split(","c).GetValue(1)

                ' Items 64 to 71 name the slope band: "0to3", ">4to6", ">7to12" and ">13" pick
                ' fields 3 to 6 of the soil list. Any other text leaves slopeFactor at 0.
                If dsTimerSetup.Tables(0).Rows(0).Item(cntr + 64 - 1) = "0to3" Then
                    slopeFactor(cntr) = soilRecord(cntr).Split(","c).GetValue(3)
                End If

                If dsTimerSetup.Tables(0).Rows(0).Item(cntr + 64 - 1) = ">4to6" Then
                    slopeFactor(cntr) = soilRecord(cntr).Split(","c).GetValue(4)
                End If

                If dsTimerSetup.Tables(0).Rows(0).Item(cntr + 64 - 1) = ">7to12" Then
                    slopeFactor(cntr) = soilRecord(cntr).Split(","c).GetValue(5)
                End If

                If dsTimerSetup.Tables(0).Rows(0).Item(cntr + 64 - 1) = ">13" Then
                    slopeFactor(cntr) = soilRecord(cntr).Split(","c).GetValue(6)
                End If

            Next cntr


            'calculating the crop coefficient, chilling factor, and sun exposure
            'factor
            Dim x As Integer
            Dim etDemand(8) As Double
            For x = 1 To 8
                ' Example: etoToday 0.20, Ks 0.8 and factors of 1.0 and 1.2 give a demand of
                ' 0.192. A 0 in any factor makes that zone's demand 0.
                etDemand(x) = etoToday * doubKs(x) * kdFactor(x) * kmcFactor(x)

            Next x

            Dim lastBalanceLine As String = ""

            Dim fsMB1 As StreamReader

            ' The file is read to its end only to keep the last line, which holds the ending
            ' balances written by the previous run.
            fsMB1 = File.OpenText(strDirectory + "\" + unitCode + "MB.csv")
            While fsMB1.EndOfStream <> True
                lastBalanceLine = fsMB1.ReadLine()
            End While
            Dim doubMb(8) As Decimal
            ' Each record is a date followed by five fields per zone (start, demand, effective
            ' rain, irrigation, end), so the ending balances sit at fields 5, 10 and so on up to
            ' 40. An empty file leaves lastBalanceLine as "", and the first GetValue throws.
            doubMb(1) = lastBalanceLine.Split(","c).GetValue(5)
            doubMb(2) = lastBalanceLine.Split(","c).GetValue(10)
            doubMb(3) = lastBalanceLine.Split(","c).GetValue(15)
            doubMb(4) = lastBalanceLine.Split(","c).GetValue(20)
            doubMb(5) = lastBalanceLine.Split(","c).GetValue(25)
            doubMb(6) = lastBalanceLine.Split(","c).GetValue(30)
            doubMb(7) = lastBalanceLine.Split(","c).GetValue(35)
            doubMb(8) = lastBalanceLine.Split(","c).GetValue(40)
            fsMB1.Close()

            Dim swMB As StreamWriter
            ' Append mode: one line is added on every run that reaches here, whether or not the
            ' zones are watered today.
            swMB = New StreamWriter(strDirectory + "\" + unitCode + "MB.csv", True)
            Dim i As Integer

            Dim startBalance(8) As Decimal
            Dim irrigation(8) As Decimal
            irrigation(1) = 0
            irrigation(2) = 0
            irrigation(3) = 0
            irrigation(4) = 0
            irrigation(5) = 0
            irrigation(6) = 0
            irrigation(7) = 0
            irrigation(8) = 0

            ' startBalance keeps the value read from the file, so the new record holds both the
            ' start and the end. Example: a start of 1.00, a demand of 0.192 and effective rain of
            ' 0.10 give 0.908, and a tank of 1.5 leaves it uncapped. The result always ends
            ' between 0 and the zone's tank.
            For i = 1 To 8
                startBalance(i) = doubMb(i)
                doubMb(i) = doubMb(i) - etDemand(i) + effRainToday

                If doubMb(i) > doubTankChosen(i) Then
                    doubMb(i) = doubTankChosen(i)
                End If

                If doubMb(i) < 0 Then
                    doubMb(i) = 0
                End If

            Next i
            ' Writes the same five-field-per-zone layout the reader above expects, then eight 0.00
            ' fields, so the next run finds the new ending balances at fields 5 to 40. The same
            ' effRainToday value is written for every zone.
            swMB.WriteLine(Format(Date.Now, "MM/dd/yyyy") + "," + CStr(startBalance(1)) + "," + CStr(etDemand(1)) + "," + CStr(effRainToday) + "," + CStr(irrigation(1)) + "," + CStr(doubMb(1)) + "," + CStr(startBalance(2)) + "," + CStr(etDemand(2)) + "," + CStr(effRainToday) + "," + CStr(irrigation(2)) + "," + CStr(doubMb(2)) + "," + CStr(startBalance(3)) + "," + CStr(etDemand(3)) + "," + CStr(effRainToday) + "," + CStr(irrigation(3)) + "," + CStr(doubMb(3)) + "," + CStr(startBalance(4)) + "," + CStr(etDemand(4)) + "," + CStr(effRainToday) + "," + CStr(irrigation(4)) + "," + CStr(doubMb(4)) + "," + CStr(startBalance(5)) + "," + CStr(etDemand(5)) + "," + CStr(effRainToday) + "," + CStr(irrigation(5)) + "," + CStr(doubMb(5)) + "," + CStr(startBalance(6)) + "," + CStr(etDemand(6)) + "," + CStr(effRainToday) + "," + CStr(irrigation(6)) + "," + CStr(doubMb(6)) + "," + CStr(startBalance(7)) + "," + CStr(etDemand(7)) + "," + CStr(effRainToday) + "," + CStr(irrigation(7)) + "," + CStr(doubMb(7)) + "," + CStr(startBalance(8)) + "," + CStr(etDemand(8)) + "," + CStr(effRainToday) + "," + CStr(irrigation(8)) + "," + CStr(doubMb(8)) + ",0.00,0.00,0.00,0.00,0.00,0.00,0.00,0.00")

            swMB.Close()
            Dim runToday As Boolean = False

            Dim intToday As Integer
            Dim rodTimeToday As Date = Date.Now()
            intToday = rodTimeToday.Day
            Dim intToday2 As Integer
            Dim rodTimeToday2 As Date = Date.Now()
            intToday2 = rodTimeToday2.DayOfWeek
            ' Items 6, 7, 9 and 12 are the radio choices, stored as "True" or "False". Even-days
            ' mode runs on even day-of-month numbers and odd-days mode on odd ones.
            If dsSystem.Tables(0).Rows(0).Item(6) = "True" And intToday Mod 2 = 0 Then
                runToday = True
            End If

            If dsSystem.Tables(0).Rows(0).Item(7) = "True" And intToday Mod 2 = 1 Then
                runToday = True

                ' On the 31st, with item 8 (the skip box, stored as "1") set, the odd-day run is
                ' cancelled and InitializeTimer is called instead. The 31st is odd, so this only
                ' matters in odd-days mode.
                If intToday = 31 And dsSystem.Tables(0).Rows(0).Item(8) = "1" Then
                    runToday = False
                    InitializeTimer()
                End If

            End If

            'go by minutes
            If dsSystem.Tables(0).Rows(0).Item(9) = "True" Then
                ' Interval mode sets runToday on every day. The interval itself (items 10 and 11)
                ' is only passed on to UpDateTimer.
                runToday = True
            End If

            ' DayOfWeek gives 0 for Sunday through 6 for Saturday, so items 13 to 19 are the
            ' Sunday to Saturday flags. The same columns are read again as the weekday bits further
            ' down.
            If dsSystem.Tables(0).Rows(0).Item(12) = "True" And dsSystem.Tables(0).Rows(0).Item(13) = "1" And intToday2 = "0" Then
                runToday = True
            End If

            If dsSystem.Tables(0).Rows(0).Item(12) = "True" And dsSystem.Tables(0).Rows(0).Item(14) = "1" And intToday2 = "1" Then
                runToday = True
            End If

            If dsSystem.Tables(0).Rows(0).Item(12) = "True" And dsSystem.Tables(0).Rows(0).Item(15) = "1" And intToday2 = "2" Then
                runToday = True
            End If

            If dsSystem.Tables(0).Rows(0).Item(12) = "True" And dsSystem.Tables(0).Rows(0).Item(16) = "1" And intToday2 = "3" Then
                runToday = True
            End If

            If dsSystem.Tables(0).Rows(0).Item(12) = "True" And dsSystem.Tables(0).Rows(0).Item(17) = "1" And intToday2 = "4" Then
                runToday = True
            End If

            If dsSystem.Tables(0).Rows(0).Item(12) = "True" And dsSystem.Tables(0).Rows(0).Item(18) = "1" And intToday2 = "5" Then
                runToday = True
            End If

            If dsSystem.Tables(0).Rows(0).Item(12) = "True" And dsSystem.Tables(0).Rows(0).Item(19) = "1" And intToday2 = "6" Then
                runToday = True
            End If

            ' A non-watering day ends here, after the weather and moisture lines have been
            ' written. The balances then carry forward to the next run.
            If runToday = False Then
                sr2.Close()
                reader4.Close()
                reader3.Close()
                reader2.Close()
                Exit Sub
            End If
            Dim flow(8) As Decimal

            ' Items 24 to 31 hold flow, 8 to 15 area, and 32 to 39 efficiency as a percentage,
            ' with zone 1 at the lowest index of each group.
            For intX = 1 To 8
                flow(intX) = dsTimerSetup.Tables(0).Rows(0).Item(23 + intX)
            Next
            Dim area(8) As Decimal

            For intX = 1 To 8
                area(intX) = dsTimerSetup.Tables(0).Rows(0).Item(7 + intX)
            Next

            Dim efficiency(8) As Decimal

            For intX = 1 To 8
                efficiency(intX) = dsTimerSetup.Tables(0).Rows(0).Item(31 + intX)
            Next

            Dim precipRate(8) As Decimal

            For intX = 1 To 8
                ' Rewritten, the rate is 96.25 × flow × efficiency / 100 / area. Example: flow 10,
                ' area 1000 and efficiency 80 give 962.5 / 1250 = 0.77. All eight zones are
                ' computed whether enabled or not, so an area or efficiency of 0 on any zone makes
                ' this Decimal division throw, while a flow of 0 gives a rate of 0.
                precipRate(intX) = 96.25 * flow(intX) / (area(intX) / (efficiency(intX) * 0.01))
            Next
            Dim extraMinutes(7) As Decimal

            ' Each zone's extra time is hours × 60 + minutes, read from items 104 to 119 in pairs.
            ' extraMinutes(0) belongs to zone 1.
            extraMinutes(0) = 60 * dsTimerSetup.Tables(0).Rows(0).Item(104) + dsTimerSetup.Tables(0).Rows(0).Item(105)
            extraMinutes(1) = 60 * dsTimerSetup.Tables(0).Rows(0).Item(106) + dsTimerSetup.Tables(0).Rows(0).Item(107)
            extraMinutes(2) = 60 * dsTimerSetup.Tables(0).Rows(0).Item(108) + dsTimerSetup.Tables(0).Rows(0).Item(109)
            extraMinutes(3) = 60 * dsTimerSetup.Tables(0).Rows(0).Item(110) + dsTimerSetup.Tables(0).Rows(0).Item(111)
            extraMinutes(4) = 60 * dsTimerSetup.Tables(0).Rows(0).Item(112) + dsTimerSetup.Tables(0).Rows(0).Item(113)
            extraMinutes(5) = 60 * dsTimerSetup.Tables(0).Rows(0).Item(114) + dsTimerSetup.Tables(0).Rows(0).Item(115)
            extraMinutes(6) = 60 * dsTimerSetup.Tables(0).Rows(0).Item(116) + dsTimerSetup.Tables(0).Rows(0).Item(117)
            extraMinutes(7) = 60 * dsTimerSetup.Tables(0).Rows(0).Item(118) + dsTimerSetup.Tables(0).Rows(0).Item(119)

            ' Item 120 is a percentage that scales the extra time only, never the refill minutes.
            Dim seasonalAdjustment As Decimal = dsTimerSetup.Tables(0).Rows(0).Item(120)

            Dim runMinutes(8) As Decimal
            For zone = 0 To 7
                ' Enabled zones run long enough to bring today's balance back up to the tank.
                ' Example: tank 1.5, balance 0.908 and rate 0.77 give 0.592 / 0.77 × 60 ≈ 46.1
                ' minutes. An enabled zone with a rate of 0 throws here.
                If dsTimerSetup.Tables(0).Rows(0).Item(56 + zone) = "1" Then
                    runMinutes(zone) = (doubTankChosen(zone + 1) - doubMb(zone + 1)) / precipRate(zone + 1) * 60
                Else
                    runMinutes(zone) = 0
                End If
            Next

            Dim cycletime(8) As Double
            For zone = 0 To 7
                ' precipRate must differ from mad for every zone, or this Decimal division
                ' throws.
                cycletime(zone) = 60 * slopeFactor(zone + 1) / (precipRate(zone + 1) - mad(zone + 1))
            Next


            Dim soakMinutes(8) As Decimal
            For zone = 0 To 7
                ' Soak time in minutes, checked below against the gap between cycles. Example: 0.5
                ' / 9.625 × 60 ≈ 3.1. A zero rate, as from a zero flow on an unused zone, gives 0.
                If precipRate(zone + 1) = 0 Then
                    soakMinutes(zone) = 0
                Else
                    soakMinutes(zone) = (mad(zone + 1) / precipRate(zone + 1)) * 60
                End If
            Next

            For zone = 0 To 7
                ' The refill minutes are truncated before the extra time is added, so 46.1 becomes
                ' 46.
                runMinutes(zone) = Int(runMinutes(zone))
            Next


            For zone = 0 To 7
                ' Example: 1 h 30 min of extra time at 120% gives Int(90 × 1.2) = 108 minutes.
                extraMinutes(zone) = Int(extraMinutes(zone) * (seasonalAdjustment / 100))
            Next

            For zone = 0 To 7
                If extraMinutes(zone) > 599 Then
                    extraMinutes(zone) = 599
                Else
                    extraMinutes(zone) = extraMinutes(zone)
                End If
            Next

            For zone = 0 To 7
                ' A disabled zone still gets its scaled extra time here, added to a refill time of
                ' 0.
                runMinutes(zone) = runMinutes(zone) + extraMinutes(zone)
            Next

            Dim cycleCount(8) As Decimal
            For zone = 0 To 7
                ' A zero rate, as from a slope that matched none of the four bands, gives 0: one
                ' cycle.
                If cycletime(zone) = 0 Then
                    cycleCount(zone) = 0
                Else
                    ' Example: 154 minutes with a cycle time of 60 give a count of about 2.57,
                    ' which the split below turns into three cycles.
                    cycleCount(zone) = runMinutes(zone) / cycletime(zone)
                End If
            Next

            Dim intHour As Short
            Dim intMin As Short
            Dim intGapMin As Short
            Dim intGapSec As Short
            Dim intStartHour As Integer
            Dim intStartMin As Integer

            intGapMin = dsSystem.Tables(0).Rows(0).Item(22)
            intGapSec = dsSystem.Tables(0).Rows(0).Item(23)


            intStartHour = dsSystem.Tables(0).Rows(0).Item(20)
            intStartMin = dsSystem.Tables(0).Rows(0).Item(21)

            Dim rodStopDate As Date = New Date(0)
            rodStopDate = Convert.ToDateTime("01-01-2010 00:00:00")

            ' Each program array has ten slots: slot 0 is the pass start, slots 1 to 8 are the
            ' zone cycle lengths, and slot 9 is the pass end. All slots start as 00:00:00, so an
            ' unfilled slot reads as an empty cycle.
            Dim programA() As String = New String(9) {"00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00"}
            Dim programB() As String = New String(9) {"00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00"}
            Dim programC() As String = New String(9) {"00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00"}

            ' Cycle minutes are indexed from 0 for zone 1, one below the matching program slot.
            Dim cycle1Minutes() As Decimal = New Decimal(7) {0, 0, 0, 0, 0, 0, 0, 0}
            Dim cycle2Minutes() As Decimal = New Decimal(7) {0, 0, 0, 0, 0, 0, 0, 0}
            Dim cycle3Minutes() As Decimal = New Decimal(7) {0, 0, 0, 0, 0, 0, 0, 0}

            'This section splits the run time into one, two or three cycles
            Dim decFraction As Decimal
            Dim intSplit As Short
            For inc = 0 To 7
                ' A count up to 1 gives one cycle, above 1 up to 2 gives two, and anything larger
                ' gives three. A negative count, as when precipRate is below mad, falls in the
                ' first case.
                If cycleCount(inc) <= 1 Then
                    intSplit = 1
                End If
                If cycleCount(inc) > 1 And cycleCount(inc) <= 2 Then
                    intSplit = 2
                End If
                If cycleCount(inc) > 2 Then
                    intSplit = 3
                End If

                Select Case intSplit
                    Case 1
                        ' One cycle takes every minute. cycle2Minutes and cycle3Minutes stay 0,
                        ' which the later passes treat as no cycle for this zone.
                        cycle1Minutes(inc) = runMinutes(inc) / 1
                    Case 2
                        ' runMinutes is whole after Int, so the fraction is 0 or 0.5, and the
                        ' first cycle takes the extra minute. Example: 7 minutes splits into 4 and
                        ' 3.
                        decFraction = runMinutes(inc) / 2 - Int(runMinutes(inc) / 2)
                        cycle1Minutes(inc) = runMinutes(inc) / 2 + decFraction
                        cycle2Minutes(inc) = runMinutes(inc) / 2 - decFraction
                    Case 3
                        ' The fraction is 0, about 0.333 or about 0.667, which the range tests
                        ' below pick out. The cycles always sum to runMinutes: 10 gives 4, 3, 3
                        ' and 11 gives 4, 4, 3.
                        decFraction = runMinutes(inc) / 3 - Int(runMinutes(inc) / 3)
                        If decFraction = 0 Then
                            cycle1Minutes(inc) = runMinutes(inc) / 3
                        End If
                        If decFraction > 0.3 And decFraction < 0.4 Then
                            cycle1Minutes(inc) = Int(runMinutes(inc) / 3) + 1
                        End If
                        If decFraction > 0.6 And decFraction < 0.7 Then
                            cycle1Minutes(inc) = Int(runMinutes(inc) / 3) + 1
                        End If
                        If decFraction = 0 Then
                            cycle2Minutes(inc) = runMinutes(inc) / 3
                        End If
                        If decFraction > 0.3 And decFraction < 0.4 Then
                            cycle2Minutes(inc) = Int(runMinutes(inc) / 3)
                        End If
                        If decFraction > 0.6 And decFraction < 0.7 Then
                            cycle2Minutes(inc) = Int(runMinutes(inc) / 3) + 1
                        End If
                        cycle3Minutes(inc) = Int(runMinutes(inc) / 3)
                End Select
            Next

            For inc = 0 To 7

                intHour = 0
                intMin = 0
                ' Each cycle's minutes become an HH:MM:00 string in slot inc + 1. The hour gets a
                ' single leading zero, so the HH:mm:ss layout that later Substring calls read
                ' holds only for cycles under 600 minutes. Example: 75 minutes gives 01:15:00 and
                ' 7 minutes gives 00:07:00.
                If cycle1Minutes(inc) >= 60 Then
                    intHour = Int(cycle1Minutes(inc) / 60)
                End If

                If cycle1Minutes(inc) >= 60 Then
                    intMin = cycle1Minutes(inc) - intHour * 60
                End If
                If cycle1Minutes(inc) >= 60 And intMin <= 9 Then programA(inc + 1) = "0" + CStr(intHour) + ":0" + CStr(intMin) + ":00"
                If cycle1Minutes(inc) >= 60 And intMin > 9 Then programA(inc + 1) = "0" + CStr(intHour) + ":" + CStr(intMin) + ":00"

                If cycle1Minutes(inc) < 60 And cycle1Minutes(inc) <= 9 Then programA(inc + 1) = "00:0" + CStr(Int(cycle1Minutes(inc))) + ":00"
                If cycle1Minutes(inc) < 60 And cycle1Minutes(inc) > 9 Then programA(inc + 1) = "00:" + CStr(Int(cycle1Minutes(inc))) + ":00"
                If cycle1Minutes(inc) = 0 Then programA(inc + 1) = "00:00:00"

                If cycle2Minutes(inc) >= 60 Then
                    intHour = Int(cycle2Minutes(inc) / 60)
                End If

                If cycle2Minutes(inc) >= 60 Then
                    intMin = cycle2Minutes(inc) - intHour * 60
                End If
                If cycle2Minutes(inc) >= 60 And intMin <= 9 Then programB(inc + 1) = "0" + CStr(intHour) + ":0" + CStr(intMin) + ":00"
                If cycle2Minutes(inc) >= 60 And intMin > 9 Then programB(inc + 1) = "0" + CStr(intHour) + ":" + CStr(intMin) + ":00"

                If cycle2Minutes(inc) < 60 And cycle2Minutes(inc) <= 9 Then programB(inc + 1) = "00:0" + CStr(Int(cycle2Minutes(inc))) + ":00"
                If cycle2Minutes(inc) < 60 And cycle2Minutes(inc) > 9 Then programB(inc + 1) = "00:" + CStr(Int(cycle2Minutes(inc))) + ":00"
                If cycle2Minutes(inc) = 0 Then programB(inc + 1) = "00:00:00"

                If cycle3Minutes(inc) >= 60 Then
                    intHour = Int(cycle3Minutes(inc) / 60)
                End If

                If cycle3Minutes(inc) >= 60 Then
                    intMin = cycle3Minutes(inc) - intHour * 60
                End If
                If cycle3Minutes(inc) >= 60 And intMin <= 9 Then programC(inc + 1) = "0" + CStr(intHour) + ":0" + CStr(intMin) + ":00"
                If cycle3Minutes(inc) >= 60 And intMin > 9 Then programC(inc + 1) = "0" + CStr(intHour) + ":" + CStr(intMin) + ":00"

                If cycle3Minutes(inc) < 60 And cycle3Minutes(inc) <= 9 Then programC(inc + 1) = "00:0" + CStr(Int(cycle3Minutes(inc))) + ":00"
                If cycle3Minutes(inc) < 60 And cycle3Minutes(inc) > 9 Then programC(inc + 1) = "00:" + CStr(Int(cycle3Minutes(inc))) + ":00"
                If cycle3Minutes(inc) = 0 Then programC(inc + 1) = "00:00:00"

            Next

            Dim rodBase As New Date(0)
            ' Assigning the time string back to the Date leaves it at midnight on day 0001-01-01.
            ' All pass arithmetic below runs on that day and is formatted back as HH:mm:ss.
            rodBase = rodBase.ToLongTimeString

            Dim rodRatioStart As New Date(0)
            rodRatioStart = rodRatioStart.ToLongTimeString

            Dim rodPURMStart As New Date(0)
            rodPURMStart = rodPURMStart.ToLongTimeString

            'This section adds the cycle times to the base time

            programA(0) = "00:00:00"

            ' Adds up pass A's length from 00:00: each non-empty zone adds its cycle plus the gap
            ' from SystemSetup items 22 and 23, and empty zones add nothing.
            For inc = 0 To 7

                Dim strSplitBaseHour As Short = 0
                Dim strSplitBaseMin As Short = 0
                Dim strSplitBaseSec As Short = 0
                ' Fixed positions 0, 3 and 6 hold hours, minutes and seconds, so every slot must
                ' keep the HH:mm:ss layout written above.
                strSplitBaseHour = programA(inc + 1).Substring(0, 2)
                strSplitBaseMin = programA(inc + 1).Substring(3, 2)
                strSplitBaseSec = programA(inc + 1).Substring(6, 2)


                ' <> binds tighter than Or, so the test is hour Or (minute <> 0). That is nonzero
                ' whenever the cycle has any hours or minutes, so only those cycles get the gap
                ' added.
                If strSplitBaseHour Or strSplitBaseMin <> 0 Then strSplitBaseMin = strSplitBaseMin + intGapMin
                If strSplitBaseHour Or strSplitBaseMin <> 0 Then strSplitBaseSec = strSplitBaseSec + intGapSec
                rodBase = rodBase.AddHours(strSplitBaseHour)
                rodBase = rodBase.AddMinutes(strSplitBaseMin)
                rodBase = rodBase.AddSeconds(strSplitBaseSec)


            Next

            ' programA(9) is pass A's end offset, including the gap after the last zone. Example:
            ' zones of 4 and 3 minutes with a 1:00 gap end at 00:09:00.
            programA(9) = rodBase.ToString("HH:mm:ss")


            ' Rounds the end up to the next whole minute, always at least one second later, to get
            ' pass B's start. Example: 00:09:00 becomes 00:10:00, and 00:09:30 also becomes
            ' 00:10:00.
            rodBase = rodBase.AddSeconds(1)
            If rodBase.Second <> 0 Then
                rodBase = rodBase.AddMinutes(1)
            End If
            rodRatioStart = rodBase
            Dim intSecTest As Short
            intSecTest = rodRatioStart.Second
            rodRatioStart = rodRatioStart.AddSeconds(-intSecTest)


            programB(0) = rodRatioStart.ToString("HH:mm:ss")

            'End First work area


            For inc = 0 To 7

                Dim strSplitBaseHour As Short = 0
                Dim strSplitBaseMin As Short = 0
                Dim strSplitBaseSec As Short = 0
                strSplitBaseHour = programB(inc + 1).Substring(0, 2)
                strSplitBaseMin = programB(inc + 1).Substring(3, 2)
                strSplitBaseSec = programB(inc + 1).Substring(6, 2)


                If strSplitBaseHour Or strSplitBaseMin <> 0 Then strSplitBaseMin = strSplitBaseMin + intGapMin
                If strSplitBaseHour Or strSplitBaseMin <> 0 Then strSplitBaseSec = strSplitBaseSec + intGapSec
                rodRatioStart = rodRatioStart.AddHours(strSplitBaseHour)
                rodRatioStart = rodRatioStart.AddMinutes(strSplitBaseMin)
                rodRatioStart = rodRatioStart.AddSeconds(strSplitBaseSec)


            Next
            programB(9) = rodRatioStart.ToString("HH:mm:ss")

            ' The same rounding places pass C's start on the whole minute after pass B's end.
            rodRatioStart = rodRatioStart.AddSeconds(1)
            If rodRatioStart.Second <> 0 Then
                rodRatioStart = rodRatioStart.AddMinutes(1)
            End If

            rodPURMStart = rodRatioStart
            intSecTest = rodPURMStart.Second
            rodPURMStart = rodPURMStart.AddSeconds(-intSecTest)

            programC(0) = rodPURMStart.ToString("HH:mm:ss")

            'End Second work Area


            For inc = 0 To 7

                Dim strSplitBaseHour As Short = 0
                Dim strSplitBaseMin As Short = 0
                Dim strSplitBaseSec As Short = 0
                strSplitBaseHour = programC(inc + 1).Substring(0, 2)
                strSplitBaseMin = programC(inc + 1).Substring(3, 2)
                strSplitBaseSec = programC(inc + 1).Substring(6, 2)


                If strSplitBaseHour Or strSplitBaseMin <> 0 Then strSplitBaseMin = strSplitBaseMin + intGapMin
                If strSplitBaseHour Or strSplitBaseMin <> 0 Then strSplitBaseSec = strSplitBaseSec + intGapSec
                rodPURMStart = rodPURMStart.AddHours(strSplitBaseHour)
                rodPURMStart = rodPURMStart.AddMinutes(strSplitBaseMin)
                rodPURMStart = rodPURMStart.AddSeconds(strSplitBaseSec)


            Next
            programC(9) = rodPURMStart.ToString("HH:mm:ss")


            Dim rodStartBase As New Date(0)
            Dim rodStopRatio As New Date(0)
            Dim rodStartRatio As New Date(0)
            Dim rodStopPURM As New Date(0)

            Dim startA() As String = New String(8) {"00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00"}
            Dim startB() As String = New String(8) {"00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00"}
            Dim startB2() As String = New String(8) {"00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00"}
            Dim startC() As String = New String(8) {"00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00", "00:00:00"}

            startA(0) = programA(0)

            ' After this loop startA(k) holds the time zone k's first cycle ends, counted
            ' from 00:00. The slot inc + 1 written ahead is overwritten on the next pass. Example
            ' with a 1:00 gap: zone 1 at 4 minutes gives slot 1 = 00:04:00 and slot 2 = 00:05:00.
            ' Zone 2 at 3 minutes then sets slot 2 to 00:08:00. Seconds in programA are not read
            ' here.
            rodStartBase = programA(0)
            'This section sets the start stop times for the base
            For inc = 1 To 8
                Dim strSplitBaseHour1 As Short = 0
                Dim strSplitBaseMin1 As Short = 0
                Dim intSecUp As Short = 0
                strSplitBaseHour1 = programA(inc).Substring(0, 2)
                strSplitBaseMin1 = programA(inc).Substring(3, 2)
                intSecUp = programA(inc).Substring(6, 2)


                If strSplitBaseHour1 + strSplitBaseMin1 <> 0 Then rodStartBase = rodStartBase.AddHours(strSplitBaseHour1)
                If strSplitBaseHour1 + strSplitBaseMin1 <> 0 Then rodStartBase = rodStartBase.AddMinutes(strSplitBaseMin1)
                startA(inc) = rodStartBase.ToString("HH:mm:ss")

                If strSplitBaseHour1 + strSplitBaseMin1 <> 0 Then rodStartBase = rodStartBase.AddMinutes(intGapMin)
                If strSplitBaseHour1 + strSplitBaseMin1 <> 0 Then rodStartBase = rodStartBase.AddSeconds(intGapSec)
                If inc <> 8 Then
                    startA(inc + 1) = rodStartBase.ToString("HH:mm:ss")
                End If
                If inc = 7 Then
                    startA(inc + 1) = startA(inc)
                End If


            Next
            ' startB(k) is recorded before zone k is added. It is therefore where zone
            ' k's second cycle begins: programB(0) plus every earlier non-empty cycle and its gap.
            rodStopRatio = programB(0)
            For inc = 1 To 8
                startB(inc) = rodStopRatio.ToString("HH:mm:ss")
                Dim strSplitBaseHour3 As Short = 0
                Dim strSplitBaseMin3 As Short = 0
                Dim intSecUp3 As Short = 0
                strSplitBaseHour3 = programB(inc).Substring(0, 2)
                strSplitBaseMin3 = programB(inc).Substring(3, 2)
                intSecUp3 = programB(inc).Substring(6, 2)


                ' Adding the gap before the cycle instead of after gives the same startB values,
                ' because each one is recorded before its own zone's additions.
                If strSplitBaseHour3 + strSplitBaseMin3 <> 0 Then rodStopRatio = rodStopRatio.AddMinutes(intGapMin)
                If strSplitBaseHour3 + strSplitBaseMin3 <> 0 Then rodStopRatio = rodStopRatio.AddSeconds(intGapSec)

                rodStopRatio = rodStopRatio.AddHours(strSplitBaseHour3)
                rodStopRatio = rodStopRatio.AddMinutes(strSplitBaseMin3)

            Next

            'This section finds the largest shortfall of the soak time
            Dim intMaxShift As Short
            intMaxShift = 0
            ' For each zone with a second cycle, the soak time between its first-cycle end and its
            ' second-cycle start is compared with soakMinutes. The largest shortfall in whole
            ' minutes then delays the second and third passes together, so each such zone gets at
            ' least that soak time.
            For inc = 0 To 7
                Dim tsGap As New TimeSpan
                Dim rodStopTime As New Date
                Dim rodStartTime As New Date
                Dim intAbsShort As Short = 0
                Dim intShortfall As Short = 0
                ' startB holds where the second cycle begins and startA where the first cycle
                ' ends, so their difference is the soak time that zone gets. Example: a first
                ' cycle ending at 00:08:00 and a second starting at 00:14:00 give 6 minutes, and a
                ' soak of 3.1 leaves no shortfall.
                rodStopTime = startB(inc + 1)
                rodStartTime = startA(inc + 1)
                tsGap = rodStartTime.Subtract(rodStopTime)
                Dim intDiffMin As Short
                ' TotalMinutes is rounded into a Short, and Math.Abs makes the order of the two
                ' times irrelevant.
                intDiffMin = Math.Abs(tsGap.TotalMinutes)
                ' Zones without a second cycle keep a shortfall of 0. Example: a 2-minute gap
                ' against a soak of 3.1 gives −1.1, rounded to −1 in the Short, so the shift
                ' becomes 1.
                If programB(inc + 1) <> "00:00:00" Then
                    intShortfall = intDiffMin - soakMinutes(inc)
                End If
                If intShortfall < 0 Then
                    intAbsShort = Math.Abs(intShortfall)
                End If
                If intAbsShort > intMaxShift Then
                    intMaxShift = intAbsShort
                End If
            Next

            Dim rodRMStart As Date = programB(0)
            Dim rodRMStop As Date = programB(9)
            Dim rodPURMBegin As Date = programC(0)
            Dim rodPURMEnd As Date = programC(9)
            ' Pass B and pass C move by the same whole minutes, which keeps pass C the same
            ' distance after pass B. The zone slots hold lengths, not times, so they need no
            ' change.
            rodRMStart = rodRMStart.AddMinutes(intMaxShift)
            programB(0) = rodRMStart.ToString("HH:mm:ss")
            rodRMStop = rodRMStop.AddMinutes(intMaxShift)
            programB(9) = rodRMStop.ToString("HH:mm:ss")
            rodPURMBegin = rodPURMBegin.AddMinutes(intMaxShift)
            programC(0) = rodPURMBegin.ToString("HH:mm:ss")
            rodPURMEnd = rodPURMEnd.AddMinutes(intMaxShift)
            programC(9) = rodPURMEnd.ToString("HH:mm:ss")

            'This section sets the start stop times for the rationing
            startB2(0) = programB(0)
            ' Rebuilt from the shifted programB(0). As in the base loop, startB2(k) ends
            ' up as the time zone k's second cycle ends.
            rodStartRatio = programB(0)
            For inc = 1 To 8
                Dim strSplitBaseHour2 As Short = 0
                Dim strSplitBaseMin2 As Short = 0
                Dim intSecUp2 As Short = 0
                strSplitBaseHour2 = programB(inc).Substring(0, 2)
                strSplitBaseMin2 = programB(inc).Substring(3, 2)
                intSecUp2 = programB(inc).Substring(6, 2)


                If strSplitBaseHour2 + strSplitBaseMin2 <> 0 Then rodStartRatio = rodStartRatio.AddHours(strSplitBaseHour2)
                If strSplitBaseHour2 + strSplitBaseMin2 <> 0 Then rodStartRatio = rodStartRatio.AddMinutes(strSplitBaseMin2)
                startB2(inc) = rodStartRatio.ToString("HH:mm:ss")

                If strSplitBaseHour2 + strSplitBaseMin2 <> 0 Then rodStartRatio = rodStartRatio.AddMinutes(intGapMin)
                If strSplitBaseHour2 + strSplitBaseMin2 <> 0 Then rodStartRatio = rodStartRatio.AddSeconds(intGapSec)
                If inc <> 8 Then
                    startB2(inc + 1) = rodStartRatio.ToString("HH:mm:ss")
                End If
                If inc = 7 Then
                    startB2(inc + 1) = startB2(inc)
                End If


            Next

            'This section sets the stop times for the pulsed rationing
            rodStopPURM = programC(0)
            ' startC(k) is where zone k's third cycle begins, measured from the
            ' once-shifted programC(0).
            For inc = 1 To 8
                startC(inc) = rodStopPURM.ToString("HH:mm:ss")
                Dim strSplitBaseHour5 As Short = 0
                Dim strSplitBaseMin5 As Short = 0
                Dim intSecUp5 As Short = 0
                strSplitBaseHour5 = programC(inc).Substring(0, 2)
                strSplitBaseMin5 = programC(inc).Substring(3, 2)
                intSecUp5 = programC(inc).Substring(6, 2)


                If strSplitBaseHour5 + strSplitBaseMin5 <> 0 Then rodStopPURM = rodStopPURM.AddMinutes(intGapMin)
                If strSplitBaseHour5 + strSplitBaseMin5 <> 0 Then rodStopPURM = rodStopPURM.AddSeconds(intGapSec)

                rodStopPURM = rodStopPURM.AddHours(strSplitBaseHour5)
                rodStopPURM = rodStopPURM.AddMinutes(strSplitBaseMin5)

            Next

            ' This second check compares, for each zone with a third cycle, the end of its second
            ' cycle (startB2) with the start of its third (startC). The largest shortfall delays
            ' pass C only.
            intMaxShift = 0
            For inc = 0 To 7
                Dim tsGap As New TimeSpan
                Dim rodStopTime As New Date
                Dim rodStartTime As New Date
                Dim intAbsShort As Short = 0
                Dim intShortfall As Short = 0
                rodStopTime = startC(inc + 1)
                rodStartTime = startB2(inc + 1)
                tsGap = rodStartTime.Subtract(rodStopTime)
                Dim intDiffMin As Short
                intDiffMin = Math.Abs(tsGap.TotalMinutes)
                If programC(inc + 1) <> "00:00:00" Then
                    intShortfall = intDiffMin - soakMinutes(inc)
                End If
                If intShortfall < 0 Then
                    intAbsShort = Math.Abs(intShortfall)
                End If
                If intAbsShort > intMaxShift Then
                    intMaxShift = intAbsShort
                End If
            Next

            ' rodPURMBegin and rodPURMEnd already include the first shift, so both shifts add up
            ' in pass C, while pass B keeps the start it got from the first shift.
            rodPURMBegin = rodPURMBegin.AddMinutes(intMaxShift)
            programC(0) = rodPURMBegin.ToString("HH:mm:ss")
            rodPURMEnd = rodPURMEnd.AddMinutes(intMaxShift)
            programC(9) = rodPURMEnd.ToString("HH:mm:ss")


            Dim intPI As Integer

            'This section adds the start time to the base time
            Dim rodPIBase As New Date(0)
            ' Until here every pass time is an offset from 00:00. Adding the start time from items
            ' 20 and 21 turns each pass start and end into a clock time. Example: a start of 05:30
            ' turns an end offset of 00:09:00 into 05:39:00. Only HH:mm:ss is kept, so a pass that
            ' ends after midnight shows an early-morning time.
            rodPIBase = programA(0)

            If intPI = 0 Then
                rodPIBase = rodPIBase.AddHours(intStartHour)
                rodPIBase = rodPIBase.AddMinutes(intStartMin)
            Else
                rodPIBase = rodPIBase.AddHours(rodStopDate.Hour)
                rodPIBase = rodPIBase.AddMinutes(rodStopDate.Minute)
            End If
            programA(0) = rodPIBase.ToString("HH:mm:ss")

            Dim rodPIBase9 As New Date(0)
            rodPIBase9 = programA(9)

            If intPI = 0 Then
                rodPIBase9 = rodPIBase9.AddHours(intStartHour)
                rodPIBase9 = rodPIBase9.AddMinutes(intStartMin)
            Else
                rodPIBase9 = rodPIBase9.AddHours(rodStopDate.Hour)
                rodPIBase9 = rodPIBase9.AddMinutes(rodStopDate.Minute)
            End If
            programA(9) = rodPIBase9.ToString("HH:mm:ss")


            'Second section
            Dim rodPIRatio As New Date(0)

            ' Pass B's start and end, already moved for soak time, are shifted by the same start
            ' time.
            rodPIRatio = programB(0)

            If intPI = 0 Then
                rodPIRatio = rodPIRatio.AddHours(intStartHour)
                rodPIRatio = rodPIRatio.AddMinutes(intStartMin)
            Else
                rodPIRatio = rodPIRatio.AddHours(rodStopDate.Hour)
                rodPIRatio = rodPIRatio.AddMinutes(rodStopDate.Minute)
            End If
            programB(0) = rodPIRatio.ToString("HH:mm:ss")

            Dim rodPIRatio9 As New Date(0)
            rodPIRatio9 = programB(9)

            If intPI = 0 Then
                rodPIRatio9 = rodPIRatio9.AddHours(intStartHour)
                rodPIRatio9 = rodPIRatio9.AddMinutes(intStartMin)
            Else
                rodPIRatio9 = rodPIRatio9.AddHours(rodStopDate.Hour)
                rodPIRatio9 = rodPIRatio9.AddMinutes(rodStopDate.Minute)
            End If
            programB(9) = rodPIRatio9.ToString("HH:mm:ss")


            'Third section
            Dim rodPIPURM As New Date(0)

            rodPIPURM = programC(0)

            If intPI = 0 Then
                rodPIPURM = rodPIPURM.AddHours(intStartHour)
                rodPIPURM = rodPIPURM.AddMinutes(intStartMin)
            Else
                rodPIPURM = rodPIPURM.AddHours(rodStopDate.Hour)
                rodPIPURM = rodPIPURM.AddMinutes(rodStopDate.Minute)
            End If
            programC(0) = rodPIPURM.ToString("HH:mm:ss")

            Dim rodPIPURM9 As New Date(0)
            rodPIPURM9 = programC(9)

            If intPI = 0 Then
                rodPIPURM9 = rodPIPURM9.AddHours(intStartHour)
                rodPIPURM9 = rodPIPURM9.AddMinutes(intStartMin)
            Else
                rodPIPURM9 = rodPIPURM9.AddHours(rodStopDate.Hour)
                rodPIPURM9 = rodPIPURM9.AddMinutes(rodStopDate.Minute)
            End If
            programC(9) = rodPIPURM9.ToString("HH:mm:ss")


            'add 1 second to the end of program C

            rodStopDate = programC(9)
            rodStopDate = rodStopDate.AddSeconds(1)
            If rodStopDate.Second <> 0 Then
                rodStopDate = rodStopDate.AddMinutes(1)
            End If
            intSecTest = rodStopDate.Second
            rodStopDate = rodStopDate.AddSeconds(-intSecTest)
            rodStopDate = rodStopDate.ToString("HH:mm:ss")


            Dim ProgramType As Byte
            ProgramType = 0
            ' The tests run in order, and a later match overwrites an earlier one: 1 for interval,
            ' 2 for odd days, 4 for even days, 8 for weekly. With none set, ProgramType stays 0.
            If dsSystem.Tables(0).Rows(0).Item(9) = "True" Then ProgramType = 1
            If dsSystem.Tables(0).Rows(0).Item(7) = "True" Then ProgramType = 2
            If dsSystem.Tables(0).Rows(0).Item(6) = "True" Then ProgramType = 4
            If dsSystem.Tables(0).Rows(0).Item(12) = "True" Then ProgramType = 8

            'default PI
            Dim Sunday As Boolean
            Dim Monday As Boolean
            Dim Tuesday As Boolean
            Dim Wednesday As Boolean
            Dim Thursday As Boolean
            Dim Friday As Boolean
            Dim Saturday As Boolean

            ' The stored "1" or "0" strings convert to Boolean. Comparing a Boolean with "1" then
            ' converts "1" back to True, so each checked day sets its bit.
            Sunday = dsSystem.Tables(0).Rows(0).Item(13)
            Monday = dsSystem.Tables(0).Rows(0).Item(14)
            Tuesday = dsSystem.Tables(0).Rows(0).Item(15)
            Wednesday = dsSystem.Tables(0).Rows(0).Item(16)
            Thursday = dsSystem.Tables(0).Rows(0).Item(17)
            Friday = dsSystem.Tables(0).Rows(0).Item(18)
            Saturday = dsSystem.Tables(0).Rows(0).Item(19)

            'Option check boxes
            Dim WeeklyBits As Byte
            WeeklyBits = 0
            ' Sunday takes value 2 through Saturday at 128, and value 1 is never added. Example:
            ' Monday and Thursday give 4 + 32 = 36.
            If Sunday = "1" Then WeeklyBits = WeeklyBits + 2
            If Monday = "1" Then WeeklyBits = WeeklyBits + 4
            If Tuesday = "1" Then WeeklyBits = WeeklyBits + 8
            If Wednesday = "1" Then WeeklyBits = WeeklyBits + 16
            If Thursday = "1" Then WeeklyBits = WeeklyBits + 32
            If Friday = "1" Then WeeklyBits = WeeklyBits + 64
            If Saturday = "1" Then WeeklyBits = WeeklyBits + 128

            ' Items 10 and 11 come from the numeric boxes. A value above 255 cannot fit in a Byte
            ' and throws.
            Dim WaterEvery As Byte = dsSystem.Tables(0).Rows(0).Item(10)

            Dim StartIn As Byte = dsSystem.Tables(0).Rows(0).Item(11)

            Dim Pump1 As Boolean
            Dim Pump2 As Boolean
            Dim Pump3 As Boolean
            Dim Pump4 As Boolean
            Dim Pump5 As Boolean
            Dim Pump6 As Boolean
            Dim Pump7 As Boolean
            Dim Pump8 As Boolean
            ' Items 40 to 47 are the per-zone pump flags, with zone 1 at value 1. Example: zones 1
            ' and 3 give 1 + 4 = 5.
            Pump1 = dsTimerSetup.Tables(0).Rows(0).Item(40)
            Pump2 = dsTimerSetup.Tables(0).Rows(0).Item(41)
            Pump3 = dsTimerSetup.Tables(0).Rows(0).Item(42)
            Pump4 = dsTimerSetup.Tables(0).Rows(0).Item(43)
            Pump5 = dsTimerSetup.Tables(0).Rows(0).Item(44)
            Pump6 = dsTimerSetup.Tables(0).Rows(0).Item(45)
            Pump7 = dsTimerSetup.Tables(0).Rows(0).Item(46)
            Pump8 = dsTimerSetup.Tables(0).Rows(0).Item(47)

            Dim PumpStartBits As Byte
            PumpStartBits = 0
            If Pump1 = "1" Then PumpStartBits = PumpStartBits + 1
            If Pump2 = "1" Then PumpStartBits = PumpStartBits + 2
            If Pump3 = "1" Then PumpStartBits = PumpStartBits + 4
            If Pump4 = "1" Then PumpStartBits = PumpStartBits + 8
            If Pump5 = "1" Then PumpStartBits = PumpStartBits + 16
            If Pump6 = "1" Then PumpStartBits = PumpStartBits + 32
            If Pump7 = "1" Then PumpStartBits = PumpStartBits + 64
            If Pump8 = "1" Then PumpStartBits = PumpStartBits + 128


            Dim Master1 As Boolean
            Dim Master2 As Boolean
            Dim Master3 As Boolean
            Dim Master4 As Boolean
            Dim Master5 As Boolean
            Dim Master6 As Boolean
            Dim Master7 As Boolean
            Dim Master8 As Boolean

            ' Items 48 to 55 build the master valve mask the same way, with zone 1 at value 1.
            Master1 = dsTimerSetup.Tables(0).Rows(0).Item(48)
            Master2 = dsTimerSetup.Tables(0).Rows(0).Item(49)
            Master3 = dsTimerSetup.Tables(0).Rows(0).Item(50)
            Master4 = dsTimerSetup.Tables(0).Rows(0).Item(51)
            Master5 = dsTimerSetup.Tables(0).Rows(0).Item(52)
            Master6 = dsTimerSetup.Tables(0).Rows(0).Item(53)
            Master7 = dsTimerSetup.Tables(0).Rows(0).Item(54)
            Master8 = dsTimerSetup.Tables(0).Rows(0).Item(55)

            Dim MasterValveBits As Byte
            MasterValveBits = 0
            If Master1 = "1" Then MasterValveBits = MasterValveBits + 1
            If Master2 = "1" Then MasterValveBits = MasterValveBits + 2
            If Master3 = "1" Then MasterValveBits = MasterValveBits + 4
            If Master4 = "1" Then MasterValveBits = MasterValveBits + 8
            If Master5 = "1" Then MasterValveBits = MasterValveBits + 16
            If Master6 = "1" Then MasterValveBits = MasterValveBits + 32
            If Master7 = "1" Then MasterValveBits = MasterValveBits + 64
            If Master8 = "1" Then MasterValveBits = MasterValveBits + 128
            ' Hands UpDateTimer the three passes (slot 0 start, slots 1 to 8 zone lengths, slot 9
            ' end), the schedule type, the gap, the weekly, pump and master masks, and the
            ' interval settings.
            UpDateTimer(unitCode, timerPort, programA, programB, programC, ProgramType, intGapMin, intGapSec, WeeklyBits, PumpStartBits, MasterValveBits, WaterEvery, StartIn)


            ' Closes the ks.csv reader and the three XML readers from the scheduling part. The
            ' StreamWriters were already closed after their appends.
            sr2.Close()

            reader4.Close()
            reader3.Close()
            reader2.Close()

        End With
    End Sub

    ''' <summary>
    ''' Shows SystemSetup.xml on the page. When the file is missing it is first written from the
    ''' page's current values, as UpDateTimerSetupForm does for TimerSetup.xml.
    ''' </summary>
    Public Sub UpDateSetUpForm()
        Dim strDirectory As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        ' A missing file is first written from the controls as they stand, so the read below finds
        ' one.
        If Not File.Exists(strDirectory + "\SystemSetup.xml") Then
            WriteSetUpFile()
        End If
        Dim reader As System.Xml.XmlReader
        reader = System.Xml.XmlReader.Create(strDirectory + "\SystemSetup.xml", New System.Xml.XmlReaderSettings())
        Dim ds As New System.Data.DataSet
        ' ReadXml infers one table from the Settings element, with a column per child element in
        ' file order. That is why UnitCode is item 4, after the four Spare elements.
        ds.ReadXml(reader)
        reader.Close()
        ' Items are read by position, in the order WriteSetUpFile writes them, so both methods
        ' must change together.
        With ds.Tables(0).Rows(0)
            txtUnitCode.Text = .Item(4)
            txtPort.Text = .Item(5)
            ' Check-box items hold "1" or "0" and radio items hold "True" or "False". Both convert
            ' to Boolean on assignment.
            rdoEven.Checked = .Item(6)
            rdoOdd.Checked = .Item(7)
            chkSkip31.Checked = .Item(8)
            rdoInterval.Checked = .Item(9)
            ' A NumericUpDown throws when a stored value lies outside its Minimum and Maximum.
            numWaterEvery.Value = .Item(10)
            numStartIn.Value = .Item(11)
            rdoWeekly.Checked = .Item(12)
            chkSunday.Checked = .Item(13)
            chkMonday.Checked = .Item(14)
            chkTuesday.Checked = .Item(15)
            chkWednesday.Checked = .Item(16)
            chkThursday.Checked = .Item(17)
            chkFriday.Checked = .Item(18)
            chkSaturday.Checked = .Item(19)
            numStartHour.Value = .Item(20)
            numStartMinute.Value = .Item(21)
            numDelayMinutes.Value = .Item(22)
            numDelaySeconds.Value = .Item(23)
            TextBox1.Text = .Item(24)
            ' RunTime is saved as HH:mm, which TimeSpan.Parse reads as hours and minutes. Example:
            ' "05:30" gives today at 05:30 in the picker.
            DateTimePicker1.Value = Date.Today.Add(TimeSpan.Parse(.Item(25)))
            Numeric_BucketCapacity.Value = .Item(26)
            Numeric_EffectiveRate.Value = .Item(27)
            Numeric_Threshold.Value = .Item(28)
            chkRainGauge.Checked = .Item(29)
        End With
    End Sub

    ''' <summary>
    ''' Writes SystemSetup.xml from the page, one element per item in the order the readers use.
    ''' Check boxes are stored from CheckState ("1"/"0") and radio buttons as "True"/"False".
    ''' </summary>
    Private Sub WriteSetUpFile()
        Dim strDirectory As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        ' Passing Nothing as the encoding writes UTF-8, and an existing file is overwritten.
        Dim xDoc As New System.Xml.XmlTextWriter(strDirectory + "\SystemSetup.xml", Nothing)
        With xDoc
            .Formatting = System.Xml.Formatting.Indented
            .Indentation = 2
            .WriteStartDocument()
            .WriteStartElement("SystemSetup")
            .WriteStartElement("Settings")
            ' The four Spare elements take items 0 to 3. Every reader's fixed index depends on
            ' this order, so a new element placed after RainGauge leaves items 0 to 29 where they
            ' are.
            .WriteElementString("Spare1", "")
            .WriteElementString("Spare2", "")
            .WriteElementString("Spare3", "")
            .WriteElementString("Spare4", "")
            .WriteElementString("UnitCode", txtUnitCode.Text)
            .WriteElementString("Port", txtPort.Text)
            ' Radio Checked values are written as "True" or "False", which the weather run
            ' compares as text.
            .WriteElementString("EvenDays", rdoEven.Checked)
            .WriteElementString("OddDays", rdoOdd.Checked)
            ' CheckState is written as its number, so an indeterminate box gives "2", which fails
            ' every test against "1".
            .WriteElementString("Skip31st", chkSkip31.CheckState)
            .WriteElementString("Interval", rdoInterval.Checked)
            .WriteElementString("WaterEvery", numWaterEvery.Value)
            .WriteElementString("StartIn", numStartIn.Value)
            .WriteElementString("Weekly", rdoWeekly.Checked)
            .WriteElementString("Sunday", chkSunday.CheckState)
            .WriteElementString("Monday", chkMonday.CheckState)
            .WriteElementString("Tuesday", chkTuesday.CheckState)
            .WriteElementString("Wednesday", chkWednesday.CheckState)
            .WriteElementString("Thursday", chkThursday.CheckState)
            .WriteElementString("Friday", chkFriday.CheckState)
            .WriteElementString("Saturday", chkSaturday.CheckState)
            .WriteElementString("StartHour", numStartHour.Value)
            .WriteElementString("StartMinute", numStartMinute.Value)
            .WriteElementString("DelayMinutes", numDelayMinutes.Value)
            .WriteElementString("DelaySeconds", numDelaySeconds.Value)
            .WriteElementString("WeatherProgram", TextBox1.Text)
            ' Only hours and minutes are kept, in the form UpDateSetUpForm parses back with
            ' TimeSpan.Parse.
            .WriteElementString("RunTime", Format(DateTimePicker1.Value, "HH:mm"))
            .WriteElementString("BucketCapacity", Numeric_BucketCapacity.Value)
            .WriteElementString("EffectiveRate", Numeric_EffectiveRate.Value)
            .WriteElementString("Threshold", Numeric_Threshold.Value)
            .WriteElementString("RainGauge", chkRainGauge.CheckState)
            .WriteEndElement()
            .WriteEndElement()
            .WriteEndDocument()
            .Flush()
            .Close()
        End With
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The weather run reads SystemSetup.xml again each time it starts, so saved settings apply
        ' from its next run.
        WriteSetUpFile()
        MsgBox("System Setup Saved!")
    End Sub
End Class
