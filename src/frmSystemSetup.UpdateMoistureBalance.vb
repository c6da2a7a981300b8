' Updates a per-timer moisture balance for eight stations: each station's runtime becomes an
' irrigation amount, which is added to its current soil water store and capped at the PAW value.
' The new amounts, stores and water-used figures then overwrite the last line of the timer's
' MB.csv file. Station arrays are indexed 1 to 8, while runtimes are indexed 0 to 7. Nothing is
' written if the file is absent.
Partial Public Class frmSystemSetup
    Inherits System.Windows.Forms.Form
#Region "Supplmentary Screen"
    Private Sub UpDateMB(ByVal TimerID, ByVal PR, ByVal totalstationruntime, ByVal IRR, ByVal CSWS, ByVal CurrentPath, ByVal PAW, ByVal WaterUsed)
        Dim m As Integer
        For m = 0 To 7
            If totalstationruntime(m) = 0 Then
                IRR(m + 1) = 0
            Else
                ' Rate times runtime divided by 60; for example, PR 0.5 and runtime 90 give
                ' "0.7500".
                IRR(m + 1) = Format(PR(m + 1) * (totalstationruntime(m) / 60), "0.0000")
            End If
        Next
        Dim n As Integer
        For n = 1 To 8
            CSWS(n) = Format(CSWS(n) + IRR(n), "0.0000")
            ' Caps the store; for example, 2.0 plus 0.75 against a PAW of 2.5 becomes 2.5000.
            If CSWS(n) > PAW(n) Then  'total capacity allowed
                CSWS(n) = Format(PAW(n), "0.0000")
            End If
        Next
        If System.IO.File.Exists(CurrentPath + "\" + TimerID + "MB.csv") Then
            Dim strNextLine As String = ""
            Dim lineCount As Integer = 0
            Dim input As System.IO.StreamReader
            Dim tempStrFile As New System.Collections.ArrayList
            input = System.IO.File.OpenText(CurrentPath + "\" + TimerID + "MB.csv")
            ' Buffers every line so that only the last one is rebuilt; afterwards strNextLine
            ' holds that final line.
            Do Until input.EndOfStream
                strNextLine = input.ReadLine()
                lineCount += 1
                tempStrFile.Add(strNextLine)
            Loop
            input.Close()
            Dim strArray() As String
            strArray = Split(strNextLine, ",")
            ' Each station uses a five-field block, with IRR at 4+5k and CSWS at 5+5k, so the last
            ' line needs at least 49 fields.
            strArray(4) = IRR(1)
            strArray(5) = CSWS(1)
            strArray(9) = IRR(2)
            strArray(10) = CSWS(2)
            strArray(14) = IRR(3)
            strArray(15) = CSWS(3)
            strArray(19) = IRR(4)
            strArray(20) = CSWS(4)
            strArray(24) = IRR(5)
            strArray(25) = CSWS(5)
            strArray(29) = IRR(6)
            strArray(30) = CSWS(6)
            strArray(34) = IRR(7)
            strArray(35) = CSWS(7)
            strArray(39) = IRR(8)
            strArray(40) = CSWS(8)
            strArray(41) = WaterUsed(1)
            strArray(42) = WaterUsed(2)
            strArray(43) = WaterUsed(3)
            strArray(44) = WaterUsed(4)
            strArray(45) = WaterUsed(5)
            strArray(46) = WaterUsed(6)
            strArray(47) = WaterUsed(7)
            strArray(48) = WaterUsed(8)
            ' Swaps the last line in place, so lineCount still covers every buffered line when
            ' writing back.
            tempStrFile.RemoveAt(lineCount - 1)
            tempStrFile.Add(String.Join(",", strArray))
            Dim filePath As String = CurrentPath + "\" + TimerID + "MB.csv"
            Dim output As New System.IO.StreamWriter(filePath)
            Dim j As Integer
            For j = 0 To lineCount - 1
                output.WriteLine(tempStrFile.Item(j))
            Next
            output.Close()
        End If
    End Sub
#End Region
End Class
