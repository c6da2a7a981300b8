' Displays and edits a soil moisture balance for eight stations, each drawn as a TrackBar that
' counts in hundredths. btnFormLoad_Click and UpDateMoistureBalanceForm both read TimerSetup.xml
' and SoilTypes.xml from the program folder and derive each station's PAW (soil factor times root
' depth) and AD. They store these in the Me.pPAW and Me.pAD fields, size each bar to PAW*100, and
' seed the bars from the last line of the unit's MB.csv, or from AD when that file does not exist.
' The Scroll handlers read those fields to move and recolour each station's value box, so one of
' the two loaders must run before any bar is scrolled. Button1_Click writes the current bar
' positions back into the last CSV line, or creates the file with a single line.
Imports WindowsApplication1.Main1
Imports System.IO
Imports System.Xml
Imports System.Data
Imports System.Reflection
Imports System.Math

Public Class frmMoistureBalance

    Dim pPAW1 As Decimal
    Dim pPAW2 As Decimal
    Dim pPAW3 As Decimal
    Dim pPAW4 As Decimal
    Dim pPAW5 As Decimal
    Dim pPAW6 As Decimal
    Dim pPAW7 As Decimal
    Dim pPAW8 As Decimal
    ''' <summary>
    ''' Plant-available water per station, indices 1 to 8, with index 0 not used. btnFormLoad_Click
    ''' and UpDateMoistureBalanceForm fill it, and the Scroll handlers read it for the bar range and
    ''' the box position.
    ''' </summary>
    Dim pPAW(8) As Decimal

    Dim pAD1 As Decimal
    Dim pAD2 As Decimal
    Dim pAD3 As Decimal
    Dim pAD4 As Decimal
    Dim pAD5 As Decimal
    Dim pAD6 As Decimal
    Dim pAD7 As Decimal
    Dim pAD8 As Decimal
    ''' <summary>
    ''' Allowable-depletion threshold per station, indices 1 to 8, copied from the loaders' local
    ''' array. Each Scroll handler colours its box green above this value and red at or below it.
    ''' </summary>
    Dim pAD(8) As Decimal

    Dim pCSWS1 As Decimal
    Dim pCSWS2 As Decimal
    Dim pCSWS3 As Decimal
    Dim pCSWS4 As Decimal
    Dim pCSWS5 As Decimal
    Dim pCSWS6 As Decimal
    Dim pCSWS7 As Decimal
    Dim pCSWS8 As Decimal
    Dim pCSWS(8) As Decimal
    ''' <summary>
    ''' Holds the ToolTip built by UpDateMoistureBalanceForm, so the next call can dispose it before
    ''' it creates another.
    ''' </summary>
    Dim stationToolTip As ToolTip

    ''' <summary>
    ''' Runs while station 1's bar moves. It repositions the value box, reasserts the bar range from
    ''' pPAW(1), shows the bar value as a decimal and colours it against pAD(1). The handlers for
    ''' stations 2 to 8 repeat these steps with their own bar, box and index.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll

        ' Maps the bar value to a vertical position. Value 0 gives 263 and the bar Maximum
        ' (PAW*100) gives 263 - 220 = 43, so the box rises 220 pixels over the full range.
        ' Example: PAW 1.80 and Value 90 give 263 - 90*2.2/1.8 = 153. A PAW of zero makes the
        ' result non-finite, and the Int16 conversion then throws.
        Dim height As Int16 = (263 + (TrackBar1.Value * (-(2.2) / pPAW(1))))
        txtCSWS1.Location = New Point(3, height)

        TrackBar1.Minimum = 0
        ' Maximum is PAW in hundredths, so PAW 1.80 gives 180. Setting it on every scroll keeps
        ' the range tied to the current pPAW(1) field.
        TrackBar1.Maximum = pPAW(1) * 100

        ' Turns hundredths back into the displayed value, so 90 becomes 0.90.
        txtCSWS1.Text = Format(TrackBar1.Value / 100, "0.00")


        ' The box text is converted to a number for this comparison. With pAD(1) at 0.90, text
        ' 0.91 turns green and 0.90 turns red. The two tests are complementary, so exactly one
        ' colour applies.
        If txtCSWS1.Text > pAD(1) Then
            txtCSWS1.ForeColor = Color.Green
        End If
        If txtCSWS1.Text <= pAD(1) Then
            txtCSWS1.ForeColor = Color.Red
        End If


    End Sub

    ''' <summary>
    ''' Loads the form's data when the button is clicked. It computes PAW and AD per station from
    ''' the XML setup files and sets the bar ranges. It then seeds the bars from the saved
    ''' moisture-balance CSV or from AD, positions and colours the value boxes, and labels the
    ''' stations. The locals pPAW, pAD and pAD1 shadow the fields of the same names, so the fields
    ''' change only through the explicit Me. assignments.
    ''' </summary>
    Private Sub btnFormLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFormLoad.Click

        ' All setup and CSV files are looked up in the folder that holds the running assembly.
        Dim fPath As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location)

        Dim xrTimers As XmlReader = XmlReader.Create(fPath & "\TimerSetup.xml", New XmlReaderSettings())
        Dim xrSoilType As XmlReader = XmlReader.Create(fPath & "\SoilTypes.xml", New XmlReaderSettings())
        Dim dsTimers As New DataSet()
        Dim dsSoilType As New DataSet()

        ' Only row 0 of table 0 of each DataSet is read below. Columns are addressed by position,
        ' so the layout of TimerSetup.xml decides which column means what.
        dsTimers.ReadXml(xrTimers)
        dsSoilType.ReadXml(xrSoilType)
        xrTimers.Close()
        xrSoilType.Close()

        Dim pSoilType(8) As String
        Dim soilIndex As Integer = 0
        Dim pWhatSoil(8) As String
        Dim pVolClassLookupTable(8) As Decimal
        Dim pRootDZ(8) As Decimal
        Dim pPAW(8) As Decimal
        Dim pAD(8) As Decimal
        Dim pAD1 As Decimal
        For I As Integer = 1 To 8

            pSoilType(I) = dsTimers.Tables(0).Rows(0)(71 + I)

            ' Scans the soil entries in columns 0 to 6 of the soil row. Each entry is a
            ' comma-separated string whose field 0 is the soil name, and the first exact match
            ' sets soilIndex.
            For Counter As Integer = 0 To 6

                'This will be the array to use to get your soil
                'volumetric water classes based on your soil type
                pWhatSoil(I) = dsSoilType.Tables(0).Rows(0)(Counter)
                ' Keeps only the name field, so the comparison below tests the name alone. The
                ' full entry is fetched again after the scan.
                pWhatSoil(I) = pWhatSoil(I).Split(",").GetValue(0)

                ' The match is tested twice. The first test records the index and the second stops
                ' the scan, so a later entry with the same name cannot replace it.
                If pSoilType(I) = pWhatSoil(I) Then
                    soilIndex = Counter
                End If
                If pSoilType(I) = pWhatSoil(I) Then
                    Exit For
                End If
            Next Counter

            ' soilIndex is not reset per station. If nothing matches, it keeps the previous
            ' station's index, or 0 for station 1.
            pWhatSoil(I) = dsSoilType.Tables(0).Rows(0)(soilIndex)
            ' Root depth is taken straight from the timer row and converted to Decimal, so a
            ' non-numeric or empty cell throws here.
            pRootDZ(I) = dsTimers.Tables(0).Rows(0)(15 + I)

            ' Element 7 of the soil entry is the per-depth factor, as in UpDateMoistureBalanceForm.
            pVolClassLookupTable(I) = pWhatSoil(I).Split(",").GetValue(7)

            'This array can be replaced by pPAW()
            pPAW(I) = pVolClassLookupTable(I) * pRootDZ(I)
            ' Copies the station's PAW into the field so the Scroll handlers can see it. Example:
            ' field 7 at 0.15 with a root depth of 12 gives a PAW of 1.80.
            Me.pPAW(I) = pPAW(I)

        Next

        ' PAW is shown rounded to two places. The AD and bar-range steps below use the unrounded
        ' value.
        txtPAW1.Text = Format(pPAW(1), "0.00")
        txtPAW2.Text = Format(pPAW(2), "0.00")
        txtPAW3.Text = Format(pPAW(3), "0.00")
        txtPAW4.Text = Format(pPAW(4), "0.00")
        txtPAW5.Text = Format(pPAW(5), "0.00")
        txtPAW6.Text = Format(pPAW(6), "0.00")
        txtPAW7.Text = Format(pPAW(7), "0.00")
        txtPAW8.Text = Format(pPAW(8), "0.00")

        ' AD is PAW minus element 6 times PAW. With PAW 1.80 and element 6 = 0.5, AD = 1.80 - 0.90
        ' = 0.90.
        pAD(1) = pPAW(1) - (pWhatSoil(1).Split(",").GetValue(6) * (pPAW(1))) 'Get my soil's ALLOWABLE DEPLETION 
        pAD(2) = pPAW(2) - (pWhatSoil(2).Split(",").GetValue(6) * (pPAW(2))) 'Get my soil's ALLOWABLE DEPLETION 
        pAD(3) = pPAW(3) - (pWhatSoil(3).Split(",").GetValue(6) * (pPAW(3))) 'Get my soil's ALLOWABLE DEPLETION 
        pAD(4) = pPAW(4) - (pWhatSoil(4).Split(",").GetValue(6) * (pPAW(4))) 'Get my soil's ALLOWABLE DEPLETION 
        pAD(5) = pPAW(5) - (pWhatSoil(5).Split(",").GetValue(6) * (pPAW(5))) 'Get my soil's ALLOWABLE DEPLETION 
        pAD(6) = pPAW(6) - (pWhatSoil(6).Split(",").GetValue(6) * (pPAW(6))) 'Get my soil's ALLOWABLE DEPLETION 
        pAD(7) = pPAW(7) - (pWhatSoil(7).Split(",").GetValue(6) * (pPAW(7))) 'Get my soil's ALLOWABLE DEPLETION 
        pAD(8) = pPAW(8) - (pWhatSoil(8).Split(",").GetValue(6) * (pPAW(8))) 'Get my soil's ALLOWABLE DEPLETION 

        ' These texts are parsed again further down to place the AD boxes, so that placement uses
        ' AD rounded to two places.
        txtAD1.Text = Format(pAD(1), "0.00")
        txtAD2.Text = Format(pAD(2), "0.00")
        txtAD3.Text = Format(pAD(3), "0.00")
        txtAD4.Text = Format(pAD(4), "0.00")
        txtAD5.Text = Format(pAD(5), "0.00")
        txtAD6.Text = Format(pAD(6), "0.00")
        txtAD7.Text = Format(pAD(7), "0.00")
        txtAD8.Text = Format(pAD(8), "0.00")

        Me.pAD1 = pAD1

        ' Publishes each station's AD to the field that the Scroll handlers' colour tests read.
        For I As Integer = 1 To 8
            Me.pAD(I) = pAD(I)
        Next

        'Set Trackbars allowable depletion to a wider range just in case
        'these values differ greatly from the beginning *100 to increment to 1"
        TrackBar1.Minimum = 0
        TrackBar2.Minimum = 0
        TrackBar3.Minimum = 0
        TrackBar4.Minimum = 0
        TrackBar5.Minimum = 0
        TrackBar6.Minimum = 0
        TrackBar7.Minimum = 0
        TrackBar8.Minimum = 0

        ' Bars count in hundredths, so PAW 1.80 becomes Maximum 180, and the Decimal is rounded to
        ' an integer on assignment. Maximum is set before any Value because a TrackBar rejects a
        ' Value outside Minimum..Maximum with ArgumentOutOfRangeException.
        TrackBar1.Maximum = pPAW(1) * 100
        TrackBar2.Maximum = pPAW(2) * 100
        TrackBar3.Maximum = pPAW(3) * 100
        TrackBar4.Maximum = pPAW(4) * 100
        TrackBar5.Maximum = pPAW(5) * 100
        TrackBar6.Maximum = pPAW(6) * 100
        TrackBar7.Maximum = pPAW(7) * 100
        TrackBar8.Maximum = pPAW(8) * 100

        ' The CSV name comes from SystemSetup column 4, the name Button1_Click saves under.
        Dim xrSystemSetup As XmlReader = XmlReader.Create(fPath & "\SystemSetup.xml", New XmlReaderSettings())
        Dim dsSystemSetup As New DataSet()
        dsSystemSetup.ReadXml(xrSystemSetup)
        xrSystemSetup.Close()
        Dim unitCode As String = dsSystemSetup.Tables(0).Rows(0)(4)
        ' With a saved file, the bars resume the last saved balance. Without one, they start at
        ' each station's AD.
        If System.IO.File.Exists(fPath & "\" & unitCode & "MB.csv") Then
            MsgBox("There is a weather file")
            Dim aLine As String = ""
            Dim lineCount As Integer = 0
            Dim MyArrayList As New ArrayList()
            Dim fileReader As StreamReader = File.OpenText(fPath & "\" & unitCode & "MB.csv")

            '////////////////////////////////////////////////////////////////////////////////////////
            '/////////Load the Moisture balance Track Bars with the correct values from the file///////
            'trackbar.maximum = MB total available water (TAW)
            '(these were computed earlier in this procedure)
            'trackbar.Value = last written moisture balance.
            '////////////////////////////////////////////////////////////////////////////////////////
            While Not fileReader.EndOfStream
                ' Every line is read so that aLine ends up holding the last one. The list and the
                ' count are collected, but only that final line feeds the bars here.
                aLine = fileReader.ReadLine()
                lineCount = lineCount + 1
                MyArrayList.Add(aLine)
            End While
            fileReader.Close()
            ' The last line needs at least 41 fields, because station balances sit in fields 5,
            ' 10, 15 and so on up to 40. A shorter or empty last line makes the indexing below
            ' throw IndexOutOfRangeException.
            Dim Columns As String() = Split(aLine, ",")
            '////////////Can convert the MBData into lines with the following//////////////////
            ' Saved values above the new PAW are clamped to Maximum, as in UpDateMoistureBalanceForm.
            TrackBar1.Value = Min(Columns(5) * 100, TrackBar1.Maximum)
            TrackBar2.Value = Min(Columns(10) * 100, TrackBar2.Maximum)

            TrackBar3.Value = Min(Columns(15) * 100, TrackBar3.Maximum)
            TrackBar4.Value = Min(Columns(20) * 100, TrackBar4.Maximum)

            TrackBar5.Value = Min(Columns(25) * 100, TrackBar5.Maximum)
            TrackBar6.Value = Min(Columns(30) * 100, TrackBar6.Maximum)

            TrackBar7.Value = Min(Columns(35) * 100, TrackBar7.Maximum)
            TrackBar8.Value = Min(Columns(40) * 100, TrackBar8.Maximum)
            ' Box texts are rebuilt from the bars, not from the file, so they show the clamped
            ' value. For example, 2.10 saved against PAW 1.80 shows as 1.80.
            txtCSWS1.Text = Format((TrackBar1.Value / 100), "0.00")
            txtCSWS2.Text = Format((TrackBar2.Value / 100), "0.00")
            txtCSWS3.Text = Format((TrackBar3.Value / 100), "0.00")
            txtCSWS4.Text = Format((TrackBar4.Value / 100), "0.00")
            txtCSWS5.Text = Format((TrackBar5.Value / 100), "0.00")
            txtCSWS6.Text = Format((TrackBar6.Value / 100), "0.00")
            txtCSWS7.Text = Format((TrackBar7.Value / 100), "0.00")
            txtCSWS8.Text = Format((TrackBar8.Value / 100), "0.00")
            fileReader.Close()
        Else

            ' Without a saved file, each box starts at AD, shown to two places.
            txtCSWS1.Text = Format(pAD(1), "0.00")
            txtCSWS2.Text = Format(pAD(2), "0.00")
            txtCSWS3.Text = Format(pAD(3), "0.00")
            txtCSWS4.Text = Format(pAD(4), "0.00")
            txtCSWS5.Text = Format(pAD(5), "0.00")
            txtCSWS6.Text = Format(pAD(6), "0.00")
            txtCSWS7.Text = Format(pAD(7), "0.00")
            txtCSWS8.Text = Format(pAD(8), "0.00")

            ' Station 1's bar is clamped to its Maximum. Stations 2 to 8 take AD*100 directly,
            ' which stays within range while field 6 of the soil entry lies between 0 and 1,
            ' because AD then lies between 0 and PAW.
            If pAD(1) * 100 > TrackBar1.Maximum Then
                TrackBar1.Value = TrackBar1.Maximum
            Else
                TrackBar1.Value = pAD(1) * 100
            End If
            TrackBar2.Value = pAD(2) * 100
            TrackBar3.Value = pAD(3) * 100
            TrackBar4.Value = pAD(4) * 100
            TrackBar5.Value = pAD(5) * 100
            TrackBar6.Value = pAD(6) * 100
            TrackBar7.Value = pAD(7) * 100
            TrackBar8.Value = pAD(8) * 100

        End If


        ' Places every value box with the same mapping as the Scroll handlers: 263 at zero, rising
        ' 220 pixels at Maximum. The loaded layout therefore matches what a scroll would produce.
        Dim height2 As Int16 = (263 + (TrackBar1.Value * (-(2.2) / pPAW(1))))
        Dim height3 As Int16 = (263 + (TrackBar2.Value * (-(2.2) / pPAW(2))))
        Dim height4 As Int16 = (263 + (TrackBar3.Value * (-(2.2) / pPAW(3))))
        Dim height5 As Int16 = (263 + (TrackBar4.Value * (-(2.2) / pPAW(4))))
        Dim height6 As Int16 = (263 + (TrackBar5.Value * (-(2.2) / pPAW(5))))
        Dim height7 As Int16 = (263 + (TrackBar6.Value * (-(2.2) / pPAW(6))))
        Dim height8 As Int16 = (263 + (TrackBar7.Value * (-(2.2) / pPAW(7))))
        Dim height9 As Int16 = (263 + (TrackBar8.Value * (-(2.2) / pPAW(8))))

        txtCSWS1.Location = New Point(3, height2)
        txtCSWS2.Location = New Point(3, height3)
        txtCSWS3.Location = New Point(3, height4)
        txtCSWS4.Location = New Point(3, height5)
        txtCSWS5.Location = New Point(3, height6)
        txtCSWS6.Location = New Point(3, height7)
        txtCSWS7.Location = New Point(3, height8)
        txtCSWS8.Location = New Point(3, height9)

        ' The AD box is placed at 280 minus 250 times AD/PAW. Example: AD text 0.90 and PAW 1.80
        ' give 280 - 125 = 155.
        Dim height10 As Integer = 280 - ((250 * (txtAD1.Text / pPAW(1))))

        txtAD1.Location = New Point(75, height10)

        Dim height15 As Integer = 280 - ((250 * (txtAD2.Text / pPAW(2))))

        txtAD2.Location = New Point(75, height15)

        Dim height16 As Integer = 280 - ((250 * (txtAD3.Text / pPAW(3))))

        txtAD3.Location = New Point(75, height16)

        Dim height17 As Integer = 280 - ((250 * (txtAD4.Text / pPAW(4))))

        txtAD4.Location = New Point(75, height17)

        Dim height18 As Integer = 280 - ((250 * (txtAD5.Text / pPAW(5))))

        txtAD5.Location = New Point(75, height18)

        Dim height19 As Integer = 280 - ((250 * (txtAD6.Text / pPAW(6))))

        txtAD6.Location = New Point(75, height19)

        Dim height20 As Integer = 280 - ((250 * (txtAD7.Text / pPAW(7))))

        txtAD7.Location = New Point(75, height20)

        Dim height21 As Integer = 280 - ((250 * (txtAD8.Text / pPAW(8))))

        txtAD8.Location = New Point(75, height21)

        ' Applies the green-above, red-at-or-below rule of the Scroll handlers once for every
        ' station after loading.
        If txtCSWS1.Text > pAD(1) Then
            txtCSWS1.ForeColor = Color.Green
        End If
        If txtCSWS1.Text <= pAD(1) Then
            txtCSWS1.ForeColor = Color.Red
        End If

        If txtCSWS2.Text > pAD(2) Then
            txtCSWS2.ForeColor = Color.Green
        End If
        If txtCSWS2.Text <= pAD(2) Then
            txtCSWS2.ForeColor = Color.Red
        End If


        If txtCSWS3.Text > pAD(3) Then
            txtCSWS3.ForeColor = Color.Green
        End If
        If txtCSWS3.Text <= pAD(3) Then
            txtCSWS3.ForeColor = Color.Red
        End If

        If txtCSWS4.Text > pAD(4) Then
            txtCSWS4.ForeColor = Color.Green
        End If
        If txtCSWS4.Text <= pAD(4) Then
            txtCSWS4.ForeColor = Color.Red
        End If

        If txtCSWS5.Text > pAD(5) Then
            txtCSWS5.ForeColor = Color.Green
        End If
        If txtCSWS5.Text <= pAD(5) Then
            txtCSWS5.ForeColor = Color.Red
        End If

        If txtCSWS6.Text > pAD(6) Then
            txtCSWS6.ForeColor = Color.Green
        End If
        If txtCSWS6.Text <= pAD(6) Then
            txtCSWS6.ForeColor = Color.Red
        End If

        If txtCSWS7.Text > pAD(7) Then
            txtCSWS7.ForeColor = Color.Green
        End If
        If txtCSWS7.Text <= pAD(7) Then
            txtCSWS7.ForeColor = Color.Red
        End If

        If txtCSWS8.Text > pAD(8) Then
            txtCSWS8.ForeColor = Color.Green
        End If
        If txtCSWS8.Text <= pAD(8) Then
            txtCSWS8.ForeColor = Color.Red
        End If

        ' Columns 0 to 7 of the timer row hold the station names shown above the bars.
        LabelStn1.Text = dsTimers.Tables(0).Rows(0)(0)
        LabelStn2.Text = dsTimers.Tables(0).Rows(0)(1)
        LabelStn3.Text = dsTimers.Tables(0).Rows(0)(2)
        LabelStn4.Text = dsTimers.Tables(0).Rows(0)(3)
        LabelStn5.Text = dsTimers.Tables(0).Rows(0)(4)
        LabelStn6.Text = dsTimers.Tables(0).Rows(0)(5)
        LabelStn7.Text = dsTimers.Tables(0).Rows(0)(6)
        LabelStn8.Text = dsTimers.Tables(0).Rows(0)(7)

        ' Redraws each bar so its new range and value appear at once.
        TrackBar1.Refresh()
        TrackBar2.Refresh()
        TrackBar3.Refresh()
        TrackBar4.Refresh()
        TrackBar5.Refresh()
        TrackBar6.Refresh()
        TrackBar7.Refresh()
        TrackBar8.Refresh()

        xrTimers.Close()
        xrSoilType.Close()

    End Sub

    ''' <summary>
    ''' Saves the bar positions as the current moisture balance. It rewrites only the last line of
    ''' the unit's MB.csv, or creates the file with a single line when none exists, then confirms
    ''' and logs the change.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim fPath As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location)

        Dim xrSystemSetup As XmlReader = XmlReader.Create(fPath & "\SystemSetup.xml", New XmlReaderSettings())

        Dim dsSystemSetupNew As New DataSet()
        dsSystemSetupNew.ReadXml(xrSystemSetup)
        ' The unit code selects the CSV file, the same name that the load and update methods read.
        Dim unitCode As String = dsSystemSetupNew.Tables(0).Rows(0)(4)
        '//////////Write Moisture Balance//////////
        Try

            ' An exception inside this Try is shown and logged, and nothing is reported as updated.
            Dim aMoistureLine As String = ""
            Dim lineCount As Integer = 0
            Dim MyArrayList As ArrayList
            ' For an existing file, all lines are kept in order and only the last one is edited.
            If System.IO.File.Exists(fPath & "\" & unitCode & "MB.csv") Then
                aMoistureLine = ""
                lineCount = 0
                MyArrayList = New ArrayList()
                Dim fileReader As StreamReader = File.OpenText(fPath & "\" & unitCode & "MB.csv")
                While Not fileReader.EndOfStream
                    aMoistureLine = fileReader.ReadLine()
                    lineCount = lineCount + 1
                    MyArrayList.Add(aMoistureLine)
                End While
                ' The reader is closed before the StreamWriter below opens the same path. If it
                ' stayed open, opening the file for writing would fail on the sharing lock.
                fileReader.Close()
                ' An empty file leaves this line empty, so the field assignments below throw and
                ' the Catch reports the error.
                Dim Columns As String() = Split(aMoistureLine, ",")
                ' Overwrites only the balance fields 5, 10, ..., 40 and keeps every other field of
                ' the last line. The value is stored in its shortest form, so a bar value of 90 is
                ' written as 0.9.
                Columns(5) = TrackBar1.Value / 100

                Columns(10) = TrackBar2.Value / 100
                Columns(15) = TrackBar3.Value / 100
                Columns(20) = TrackBar4.Value / 100
                Columns(25) = TrackBar5.Value / 100
                Columns(30) = TrackBar6.Value / 100
                Columns(35) = TrackBar7.Value / 100
                Columns(40) = TrackBar8.Value / 100

                ' Removing the last entry and appending its rewritten version leaves the line
                ' count unchanged, so the write loop below still covers every line.
                MyArrayList.RemoveAt(lineCount - 1)
                MyArrayList.Add(String.Join(",", Columns))

                ' Without the append argument, the StreamWriter truncates the file, so the whole
                ' list is written back.
                Dim objwriter As New System.IO.StreamWriter(fPath & "\" & unitCode & "MB.csv")

                Dim objLine As Integer
                ' Writes the lines in their original order, with the edited line last.
                For objLine = 0 To lineCount - 1
                    objwriter.WriteLine(MyArrayList(objLine))
                Next objLine
                fileReader.Close()
                objwriter.Close()
            Else 'if moisture balance file doesn't exist write one
                MsgBox("There is no moisture balance file to start things off so I will make one for you, OK? ")

                ' The append flag changes nothing here because the file is absent, so the call
                ' creates it.
                Dim oWrite As New System.IO.StreamWriter(fPath & "\" & unitCode & "MB.csv", True)

                ' Bar values become decimals for the CSV, so 125 becomes 1.25.
                Dim VM1 As Decimal = TrackBar1.Value / 100
                Dim VM2 As Decimal = TrackBar2.Value / 100
                Dim VM3 As Decimal = TrackBar3.Value / 100
                Dim VM4 As Decimal = TrackBar4.Value / 100
                Dim VM5 As Decimal = TrackBar5.Value / 100
                Dim VM6 As Decimal = TrackBar6.Value / 100
                Dim VM7 As Decimal = TrackBar7.Value / 100
                Dim VM8 As Decimal = TrackBar8.Value / 100

                ' Writes one line of 49 fields. Field 0 is yesterday's date as MM/dd/yyyy, fields
                ' 5, 10, ..., 40 hold stations 1 to 8, and the rest are 0.00. These are the same
                ' positions the loaders read.
                oWrite.WriteLine(Format(Date.Now.AddDays(-1), "MM/dd/yyyy") & ",0.00,0.00,0.00,0.00," & VM1 & ",0.00,0.00,0.00,0.00," & VM2 & ",0.00,0.00,0.00,0.00," & VM3 & ",0.00,0.00,0.00,0.00," & VM4 & ",0.00,0.00,0.00,0.00," & VM5 & ",0.00,0.00,0.00,0.00," & VM6 & ",0.00,0.00,0.00,0.00," & VM7 & ",0.00,0.00,0.00,0.00," & VM8 & ",0.00,0.00,0.00,0.00,0.00,0.00,0.00,0.00")

                oWrite.Close()
            End If
        Catch ex As Exception
            xrSystemSetup.Close()
            MessageBox.Show(ex.Message, "Error writing moisture balance file")
            Main1.WriteLogFile(" ERROR: " + ex.Message)
            Exit Sub
        End Try
        ' The SystemSetup reader stays open through the write and is closed both here and in the
        ' Catch.
        xrSystemSetup.Close()

        MsgBox("Moisture Balance Updated!")
        ' Logs through Main1.WriteLogFile, the same routine the Catch uses for errors.
        Main1.WriteLogFile("User manually updated moisture balance")

    End Sub

    ''' <summary>
    ''' Station 2's version of TrackBar1_Scroll, using TrackBar2, txtCSWS2, pPAW(2) and pAD(2). The
    ''' box sits at 263 at zero and at 43 at Maximum.
    ''' </summary>
    Private Sub TrackBar2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll

        Dim height As Int16 = (263 + (TrackBar2.Value * (-(2.2) / pPAW(2))))
        txtCSWS2.Location = New Point(3, height)

        TrackBar2.Minimum = 0
        TrackBar2.Maximum = pPAW(2) * 100

        txtCSWS2.Text = Format(TrackBar2.Value / 100, "0.00")


        If txtCSWS2.Text > pAD(2) Then
            txtCSWS2.ForeColor = Color.Green
        End If
        If txtCSWS2.Text <= pAD(2) Then
            txtCSWS2.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Station 3's version of TrackBar1_Scroll, using pPAW(3) for the range and position and pAD(3)
    ''' for the colour.
    ''' </summary>
    Private Sub TrackBar3_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar3.Scroll

        Dim height As Int16 = (263 + (TrackBar3.Value * (-(2.2) / pPAW(3))))
        txtCSWS3.Location = New Point(3, height)

        TrackBar3.Minimum = 0
        TrackBar3.Maximum = pPAW(3) * 100

        txtCSWS3.Text = Format(TrackBar3.Value / 100, "0.00")


        If txtCSWS3.Text > pAD(3) Then
            txtCSWS3.ForeColor = Color.Green
        End If
        If txtCSWS3.Text <= pAD(3) Then
            txtCSWS3.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Station 4's version of TrackBar1_Scroll. A pPAW(4) of zero makes the Int16 position
    ''' conversion throw, so a loader must run first.
    ''' </summary>
    Private Sub TrackBar4_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar4.Scroll

        Dim height As Int16 = (263 + (TrackBar4.Value * (-(2.2) / pPAW(4))))
        txtCSWS4.Location = New Point(3, height)

        TrackBar4.Minimum = 0
        TrackBar4.Maximum = pPAW(4) * 100

        txtCSWS4.Text = Format(TrackBar4.Value / 100, "0.00")


        If txtCSWS4.Text > pAD(4) Then
            txtCSWS4.ForeColor = Color.Green
        End If
        If txtCSWS4.Text <= pAD(4) Then
            txtCSWS4.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Station 5's version of TrackBar1_Scroll. The box shows Value/100, so 45 becomes 0.45, and
    ''' turns red at or below pAD(5).
    ''' </summary>
    Private Sub TrackBar5_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar5.Scroll


        Dim height As Int16 = (263 + (TrackBar5.Value * (-(2.2) / pPAW(5))))
        txtCSWS5.Location = New Point(3, height)

        TrackBar5.Minimum = 0
        TrackBar5.Maximum = pPAW(5) * 100

        txtCSWS5.Text = Format(TrackBar5.Value / 100, "0.00")


        If txtCSWS5.Text > pAD(5) Then
            txtCSWS5.ForeColor = Color.Green
        End If
        If txtCSWS5.Text <= pAD(5) Then
            txtCSWS5.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Station 6's version of TrackBar1_Scroll, keeping the range at pPAW(6)*100.
    ''' </summary>
    Private Sub TrackBar6_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar6.Scroll


        Dim height As Int16 = (263 + (TrackBar6.Value * (-(2.2) / pPAW(6))))
        txtCSWS6.Location = New Point(3, height)

        TrackBar6.Minimum = 0
        TrackBar6.Maximum = pPAW(6) * 100

        txtCSWS6.Text = Format(TrackBar6.Value / 100, "0.00")


        If txtCSWS6.Text > pAD(6) Then
            txtCSWS6.ForeColor = Color.Green
        End If
        If txtCSWS6.Text <= pAD(6) Then
            txtCSWS6.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Station 7's version of TrackBar1_Scroll, comparing the box text with pAD(7).
    ''' </summary>
    Private Sub TrackBar7_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar7.Scroll

        Dim height As Int16 = (263 + (TrackBar7.Value * (-(2.2) / pPAW(7))))
        txtCSWS7.Location = New Point(3, height)

        TrackBar7.Minimum = 0
        TrackBar7.Maximum = pPAW(7) * 100

        txtCSWS7.Text = Format(TrackBar7.Value / 100, "0.00")


        If txtCSWS7.Text > pAD(7) Then
            txtCSWS7.ForeColor = Color.Green
        End If
        If txtCSWS7.Text <= pAD(7) Then
            txtCSWS7.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Station 8's version of TrackBar1_Scroll, the last of the eight identical handlers.
    ''' </summary>
    Private Sub TrackBar8_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar8.Scroll


        Dim height As Int16 = (263 + (TrackBar8.Value * (-(2.2) / pPAW(8))))
        txtCSWS8.Location = New Point(3, height)

        TrackBar8.Minimum = 0
        TrackBar8.Maximum = pPAW(8) * 100

        txtCSWS8.Text = Format(TrackBar8.Value / 100, "0.00")


        If txtCSWS8.Text > pAD(8) Then
            txtCSWS8.ForeColor = Color.Green
        End If
        If txtCSWS8.Text <= pAD(8) Then
            txtCSWS8.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Public refresh of the whole form. It repeats btnFormLoad_Click's reading and computation
    ''' without the file message box, adds per-field clamping of saved values, and builds the
    ''' station-name tooltips. Like the load button, it fills Me.pPAW and Me.pAD, which the Scroll
    ''' handlers depend on.
    ''' </summary>
    Public Sub UpDateMoistureBalanceForm()

        Dim fPath As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location)
        ' Both readers stay open until the end of the method and are closed only there.
        Dim xrTimers As XmlReader = XmlReader.Create(fPath & "\TimerSetup.xml", New XmlReaderSettings())
        Dim xrSoilType As XmlReader = XmlReader.Create(fPath & "\SoilTypes.xml", New XmlReaderSettings())
        Dim dsTimers As New DataSet()
        Dim dsSoilType As New DataSet()

        dsTimers.ReadXml(xrTimers)
        dsSoilType.ReadXml(xrSoilType)

        Dim pSoilType(8) As String
        Dim soilIndex As Integer = 0
        Dim pWhatSoil(8) As String
        Dim pVolClassLookupTable(8) As Decimal
        Dim pRootDZ(8) As Decimal
        Dim pPAW(8) As Decimal
        Dim pAD(8) As Decimal
        Dim pAD1 As Decimal
        ' The soil lookup, PAW and the column positions follow the same rules as in
        ' btnFormLoad_Click.
        For I As Integer = 1 To 8

            pSoilType(I) = dsTimers.Tables(0).Rows(0)(71 + I)

            For Counter As Integer = 0 To 6

                'This will be the array to use to get your soil
                'volumetric water classes based on your soil type
                pWhatSoil(I) = dsSoilType.Tables(0).Rows(0)(Counter)
                pWhatSoil(I) = pWhatSoil(I).Split(",").GetValue(0)

                If pSoilType(I) = pWhatSoil(I) Then
                    ' soilIndex carries over between stations. When no soil name matches, the
                    ' previous station's index is used, or 0 for station 1.
                    soilIndex = Counter
                End If
                If pSoilType(I) = pWhatSoil(I) Then
                    Exit For
                End If
            Next Counter

            pWhatSoil(I) = dsSoilType.Tables(0).Rows(0)(soilIndex)
            pRootDZ(I) = dsTimers.Tables(0).Rows(0)(15 + I)

            pVolClassLookupTable(I) = pWhatSoil(I).Split(",").GetValue(7)

            'This array can be replaced by pPAW()
            pPAW(I) = pVolClassLookupTable(I) * pRootDZ(I)
            Me.pPAW(I) = pPAW(I)

        Next

        txtPAW1.Text = Format(pPAW(1), "0.00")
        txtPAW2.Text = Format(pPAW(2), "0.00")
        txtPAW3.Text = Format(pPAW(3), "0.00")
        txtPAW4.Text = Format(pPAW(4), "0.00")
        txtPAW5.Text = Format(pPAW(5), "0.00")
        txtPAW6.Text = Format(pPAW(6), "0.00")
        txtPAW7.Text = Format(pPAW(7), "0.00")
        txtPAW8.Text = Format(pPAW(8), "0.00")

        ' Computes the same AD as btnFormLoad_Click with the product written the other way round.
        ' Example: PAW 2.00 and field 6 at 0.4 give 2.00 - 0.80 = 1.20.
        pAD(1) = pPAW(1) - ((pPAW(1)) * pWhatSoil(1).Split(",").GetValue(6)) 'Get my soil's ALLOWABLE DEPLETION 
        pAD(2) = pPAW(2) - ((pPAW(2)) * pWhatSoil(2).Split(",").GetValue(6)) 'Get my soil's ALLOWABLE DEPLETION 
        pAD(3) = pPAW(3) - ((pPAW(3)) * pWhatSoil(3).Split(",").GetValue(6)) 'Get my soil's ALLOWABLE DEPLETION 
        pAD(4) = pPAW(4) - ((pPAW(4)) * pWhatSoil(4).Split(",").GetValue(6)) 'Get my soil's ALLOWABLE DEPLETION 
        pAD(5) = pPAW(5) - ((pPAW(5)) * pWhatSoil(5).Split(",").GetValue(6)) 'Get my soil's ALLOWABLE DEPLETION 
        pAD(6) = pPAW(6) - ((pPAW(6)) * pWhatSoil(6).Split(",").GetValue(6)) 'Get my soil's ALLOWABLE DEPLETION 
        pAD(7) = pPAW(7) - ((pPAW(7)) * pWhatSoil(7).Split(",").GetValue(6)) 'Get my soil's ALLOWABLE DEPLETION 
        pAD(8) = pPAW(8) - ((pPAW(8)) * pWhatSoil(8).Split(",").GetValue(6)) 'Get my soil's ALLOWABLE DEPLETION 

        txtAD1.Text = Format(pAD(1), "0.00")
        txtAD2.Text = Format(pAD(2), "0.00")
        txtAD3.Text = Format(pAD(3), "0.00")
        txtAD4.Text = Format(pAD(4), "0.00")
        txtAD5.Text = Format(pAD(5), "0.00")
        txtAD6.Text = Format(pAD(6), "0.00")
        txtAD7.Text = Format(pAD(7), "0.00")
        txtAD8.Text = Format(pAD(8), "0.00")

        Me.pAD1 = pAD1

        ' Publishes AD to the field that the Scroll handlers compare against.
        For I As Integer = 1 To 8
            Me.pAD(I) = pAD(I)
        Next

        'Set Trackbars allowable depletion to a wider range just in case
        'these values differ greatly from the beginning *100 to increment to 1"
        TrackBar1.Minimum = 0
        TrackBar2.Minimum = 0
        TrackBar3.Minimum = 0
        TrackBar4.Minimum = 0
        TrackBar5.Minimum = 0
        TrackBar6.Minimum = 0
        TrackBar7.Minimum = 0
        TrackBar8.Minimum = 0

        ' Maximum comes first so the Values set below fall inside the new range.
        TrackBar1.Maximum = pPAW(1) * 100
        TrackBar2.Maximum = pPAW(2) * 100
        TrackBar3.Maximum = pPAW(3) * 100
        TrackBar4.Maximum = pPAW(4) * 100
        TrackBar5.Maximum = pPAW(5) * 100
        TrackBar6.Maximum = pPAW(6) * 100
        TrackBar7.Maximum = pPAW(7) * 100
        TrackBar8.Maximum = pPAW(8) * 100

        'This last value is extra to get the previous moisture balance, if available.
        Dim xrSystemSetup As XmlReader = XmlReader.Create(fPath & "\SystemSetup.xml", New XmlReaderSettings())
        Dim dsSystemSetup As New DataSet()

        dsSystemSetup.ReadXml(xrSystemSetup)

        Dim unitCode As String = dsSystemSetup.Tables(0).Rows(0)(4)

        ' Unlike the load button, no message is shown when the file exists.
        If System.IO.File.Exists(fPath & "\" & unitCode & "MB.csv") Then
            Dim aLine As String = ""
            Dim lineCount As Integer = 0
            Dim MyArrayList As New ArrayList()
            Dim fileReader As StreamReader = File.OpenText(fPath & "\" & unitCode & "MB.csv")

            '////////////////////////////////////////////////////////////////////////////////////////
            '/////////Load the Moisture balance Track Bars with the correct values from the file///////
            'trackbar.maximum = MB total available water (TAW)
            '(these were computed earlier in this procedure)
            'trackbar.Value = last written moisture balance.
            '////////////////////////////////////////////////////////////////////////////////////////
            While Not fileReader.EndOfStream
                aLine = fileReader.ReadLine()
                lineCount = lineCount + 1
                MyArrayList.Add(aLine)
            End While
            fileReader.Close()
            ' The last line needs at least 41 fields, with balances in fields 5, 10, ..., 40.
            ' Otherwise the indexing below throws.
            Dim Columns As String() = Split(aLine, ",")
            '////////////Can convert the MBData into lines with the following//////////////////

            Dim ReSetTrackBars As String = "FALSE"
            ' A saved balance above the new Maximum is capped there, so 2.10 against PAW 1.80
            ' gives Value 180. The flag is set when any station is capped.
            If Columns(5) * 100 > TrackBar1.Maximum Then
                TrackBar1.Value = TrackBar1.Maximum
                ReSetTrackBars = "TRUE"
            Else
                TrackBar1.Value = Columns(5) * 100
            End If

            If Columns(10) * 100 > TrackBar2.Maximum Then
                TrackBar2.Value = TrackBar2.Maximum
                ReSetTrackBars = "TRUE"
            Else
                TrackBar2.Value = Columns(10) * 100
            End If

            If Columns(15) * 100 > TrackBar3.Maximum Then
                TrackBar3.Value = TrackBar3.Maximum
                ReSetTrackBars = "TRUE"
            Else
                TrackBar3.Value = Columns(15) * 100
            End If

            If Columns(20) * 100 > TrackBar4.Maximum Then
                TrackBar4.Value = TrackBar4.Maximum
                ReSetTrackBars = "TRUE"
            Else
                TrackBar4.Value = Columns(20) * 100
            End If

            If Columns(25) * 100 > TrackBar5.Maximum Then
                TrackBar5.Value = TrackBar5.Maximum
                ReSetTrackBars = "TRUE"
            Else
                TrackBar5.Value = Columns(25) * 100
            End If

            If Columns(30) * 100 > TrackBar6.Maximum Then
                TrackBar6.Value = TrackBar6.Maximum
                ReSetTrackBars = "TRUE"
            Else
                TrackBar6.Value = Columns(30) * 100
            End If

            If Columns(35) * 100 > TrackBar7.Maximum Then
                TrackBar7.Value = TrackBar7.Maximum
                ReSetTrackBars = "TRUE"
            Else
                TrackBar7.Value = Columns(35) * 100
            End If

            If Columns(40) * 100 > TrackBar8.Maximum Then
                TrackBar8.Value = TrackBar8.Maximum
                ReSetTrackBars = "TRUE"
            Else
                TrackBar8.Value = Columns(40) * 100
            End If
            ' Box texts show the bars' values, including any cap.
            txtCSWS1.Text = Format((TrackBar1.Value / 100), "0.00")
            txtCSWS2.Text = Format((TrackBar2.Value / 100), "0.00")
            txtCSWS3.Text = Format((TrackBar3.Value / 100), "0.00")
            txtCSWS4.Text = Format((TrackBar4.Value / 100), "0.00")
            txtCSWS5.Text = Format((TrackBar5.Value / 100), "0.00")
            txtCSWS6.Text = Format((TrackBar6.Value / 100), "0.00")
            txtCSWS7.Text = Format((TrackBar7.Value / 100), "0.00")
            txtCSWS8.Text = Format((TrackBar8.Value / 100), "0.00")
            ' Writing the box text back leaves each bar unchanged, because Value/100 formatted to
            ' two places is exact. For example, 153 becomes 1.53 and then 153 again.
            TrackBar1.Value = txtCSWS1.Text * 100
            TrackBar2.Value = txtCSWS2.Text * 100
            TrackBar3.Value = txtCSWS3.Text * 100
            TrackBar4.Value = txtCSWS4.Text * 100
            TrackBar5.Value = txtCSWS5.Text * 100
            TrackBar6.Value = txtCSWS6.Text * 100
            TrackBar7.Value = txtCSWS7.Text * 100
            TrackBar8.Value = txtCSWS8.Text * 100

            fileReader.Close()
        Else
            ' Without a saved file, boxes and bars start at AD. No bar is clamped here, so AD*100
            ' must not exceed the bar's Maximum.
            txtCSWS1.Text = Format(pAD(1), "0.00")
            txtCSWS2.Text = Format(pAD(2), "0.00")
            txtCSWS3.Text = Format(pAD(3), "0.00")
            txtCSWS4.Text = Format(pAD(4), "0.00")
            txtCSWS5.Text = Format(pAD(5), "0.00")
            txtCSWS6.Text = Format(pAD(6), "0.00")
            txtCSWS7.Text = Format(pAD(7), "0.00")
            txtCSWS8.Text = Format(pAD(8), "0.00")

            TrackBar1.Value = pAD(1) * 100
            TrackBar2.Value = pAD(2) * 100
            TrackBar3.Value = pAD(3) * 100
            TrackBar4.Value = pAD(4) * 100
            TrackBar5.Value = pAD(5) * 100
            TrackBar6.Value = pAD(6) * 100
            TrackBar7.Value = pAD(7) * 100
            TrackBar8.Value = pAD(8) * 100

        End If
        ' The SystemSetup reader is released here, after the CSV branch rather than right after
        ' reading.
        xrSystemSetup.Close()

        ' Uses the same box placement as the Scroll handlers: 263 at zero and 43 at Maximum.
        Dim height2 As Int16 = (263 + (TrackBar1.Value * (-(2.2) / pPAW(1))))
        Dim height3 As Int16 = (263 + (TrackBar2.Value * (-(2.2) / pPAW(2))))
        Dim height4 As Int16 = (263 + (TrackBar3.Value * (-(2.2) / pPAW(3))))
        Dim height5 As Int16 = (263 + (TrackBar4.Value * (-(2.2) / pPAW(4))))
        Dim height6 As Int16 = (263 + (TrackBar5.Value * (-(2.2) / pPAW(5))))
        Dim height7 As Int16 = (263 + (TrackBar6.Value * (-(2.2) / pPAW(6))))
        Dim height8 As Int16 = (263 + (TrackBar7.Value * (-(2.2) / pPAW(7))))
        Dim height9 As Int16 = (263 + (TrackBar8.Value * (-(2.2) / pPAW(8))))

        txtCSWS1.Location = New Point(3, height2)
        txtCSWS2.Location = New Point(3, height3)
        txtCSWS3.Location = New Point(3, height4)
        txtCSWS4.Location = New Point(3, height5)
        txtCSWS5.Location = New Point(3, height6)
        txtCSWS6.Location = New Point(3, height7)
        txtCSWS7.Location = New Point(3, height8)
        txtCSWS8.Location = New Point(3, height9)

        ' AD boxes use 280 - 250*AD/PAW from the two-place AD text. For example, AD 1.20 and PAW
        ' 2.00 give 130.
        Dim height10 As Integer = 280 - ((250 * (txtAD1.Text / pPAW(1))))

        txtAD1.Location = New Point(75, height10)

        Dim height15 As Integer = 280 - ((250 * (txtAD2.Text / pPAW(2))))

        txtAD2.Location = New Point(75, height15)
        Dim height16 As Integer = 280 - ((250 * (txtAD3.Text / pPAW(3))))

        txtAD3.Location = New Point(75, height16)
        Dim height17 As Integer = 280 - ((250 * (txtAD4.Text / pPAW(4))))

        txtAD4.Location = New Point(75, height17)
        Dim height18 As Integer = 280 - ((250 * (txtAD5.Text / pPAW(5))))

        txtAD5.Location = New Point(75, height18)
        Dim height19 As Integer = 280 - ((250 * (txtAD6.Text / pPAW(6))))

        txtAD6.Location = New Point(75, height19)
        Dim height20 As Integer = 280 - ((250 * (txtAD7.Text / pPAW(7))))

        txtAD7.Location = New Point(75, height20)
        Dim height21 As Integer = 280 - ((250 * (txtAD8.Text / pPAW(8))))

        txtAD8.Location = New Point(75, height21)

        ' Applies the same per-station colour rule as the Scroll handlers.
        If txtCSWS1.Text > pAD(1) Then
            txtCSWS1.ForeColor = Color.Green
        End If
        If txtCSWS1.Text <= pAD(1) Then
            txtCSWS1.ForeColor = Color.Red
        End If

        If txtCSWS2.Text > pAD(2) Then
            txtCSWS2.ForeColor = Color.Green
        End If
        If txtCSWS2.Text <= pAD(2) Then
            txtCSWS2.ForeColor = Color.Red
        End If


        If txtCSWS3.Text > pAD(3) Then
            txtCSWS3.ForeColor = Color.Green
        End If
        If txtCSWS3.Text <= pAD(3) Then
            txtCSWS3.ForeColor = Color.Red
        End If

        If txtCSWS4.Text > pAD(4) Then
            txtCSWS4.ForeColor = Color.Green
        End If
        If txtCSWS4.Text <= pAD(4) Then
            txtCSWS4.ForeColor = Color.Red
        End If

        If txtCSWS5.Text > pAD(5) Then
            txtCSWS5.ForeColor = Color.Green
        End If
        If txtCSWS5.Text <= pAD(5) Then
            txtCSWS5.ForeColor = Color.Red
        End If

        If txtCSWS6.Text > pAD(6) Then
            txtCSWS6.ForeColor = Color.Green
        End If
        If txtCSWS6.Text <= pAD(6) Then
            txtCSWS6.ForeColor = Color.Red
        End If

        If txtCSWS7.Text > pAD(7) Then
            txtCSWS7.ForeColor = Color.Green
        End If
        If txtCSWS7.Text <= pAD(7) Then
            txtCSWS7.ForeColor = Color.Red
        End If

        If txtCSWS8.Text > pAD(8) Then
            txtCSWS8.ForeColor = Color.Green
        End If
        If txtCSWS8.Text <= pAD(8) Then
            txtCSWS8.ForeColor = Color.Red
        End If

        ' ''DEFINE MOUSEOVER TOOLTIPS
        If stationToolTip IsNot Nothing Then stationToolTip.Dispose()
        ' The last call's ToolTip is disposed and a new one built. Delays are in milliseconds.
        stationToolTip = New ToolTip()
        ' The tooltip stays for five seconds, appears after a quarter second, and with ShowAlways
        ' it shows even when the form is not active.
        stationToolTip.AutoPopDelay = 5000
        stationToolTip.InitialDelay = 250
        stationToolTip.ReshowDelay = 500
        stationToolTip.ShowAlways = True


        ' Station names come from columns 0 to 7 of the timer row. The same names become each
        ' label's tooltip below.
        LabelStn1.Text = dsTimers.Tables(0).Rows(0)(0)
        LabelStn2.Text = dsTimers.Tables(0).Rows(0)(1)
        LabelStn3.Text = dsTimers.Tables(0).Rows(0)(2)
        LabelStn4.Text = dsTimers.Tables(0).Rows(0)(3)
        LabelStn5.Text = dsTimers.Tables(0).Rows(0)(4)
        LabelStn6.Text = dsTimers.Tables(0).Rows(0)(5)
        LabelStn7.Text = dsTimers.Tables(0).Rows(0)(6)
        LabelStn8.Text = dsTimers.Tables(0).Rows(0)(7)

        stationToolTip.SetToolTip(LabelStn1, dsTimers.Tables(0).Rows(0)(0))
        stationToolTip.SetToolTip(LabelStn2, dsTimers.Tables(0).Rows(0)(1))
        stationToolTip.SetToolTip(LabelStn3, dsTimers.Tables(0).Rows(0)(2))
        stationToolTip.SetToolTip(LabelStn4, dsTimers.Tables(0).Rows(0)(3))
        stationToolTip.SetToolTip(LabelStn5, dsTimers.Tables(0).Rows(0)(4))
        stationToolTip.SetToolTip(LabelStn6, dsTimers.Tables(0).Rows(0)(5))
        stationToolTip.SetToolTip(LabelStn7, dsTimers.Tables(0).Rows(0)(6))
        stationToolTip.SetToolTip(LabelStn8, dsTimers.Tables(0).Rows(0)(7))

        stationToolTip.Active = True

        ' Redraws the bars once all values are final.
        TrackBar1.Refresh()
        TrackBar2.Refresh()
        TrackBar3.Refresh()
        TrackBar4.Refresh()
        TrackBar5.Refresh()
        TrackBar6.Refresh()
        TrackBar7.Refresh()
        TrackBar8.Refresh()


        ' The timer and soil readers are closed only at this point.
        xrTimers.Close()
        xrSoilType.Close()
    End Sub

End Class
