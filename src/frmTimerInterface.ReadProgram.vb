' Reads one of four stored programs from a timer unit over a serial port and shows it on the form.
' The four program buttons record the selection by disabling the chosen button, and btnRead_Click
' later checks which button is disabled to pick the command byte. The read loads the unit number
' and port name from SystemSetup.xml beside the executable, sends a 5-byte request and waits for a
' 39-byte reply. It then unpacks that reply into checkboxes, radio buttons and numeric fields.
Imports System.IO.Ports
Imports System.Xml
Imports System.IO

Partial Public Class frmTimerInterface
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores and returns the backing field _htoD; the receiveBuffer argument is not used by either
    ''' accessor.
    ''' </summary>
    Private Property HtoD(ByVal receiveBuffer As Byte) As Decimal
        Get
            Return _htoD
        End Get
        Set(ByVal value As Decimal)
            _htoD = value
        End Set
    End Property

    Private Sub btnProgramA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProgramA.Click

        ' The disabled, flat-styled button marks the selected program; btnRead_Click relies on
        ' exactly that Enabled = False state to choose command &H10 for A.
        btnProgramA.Enabled = False
        btnProgramB.Enabled = True
        btnProgramC.Enabled = True
        btnProgramD.Enabled = True

        btnProgramA.FlatStyle = FlatStyle.Flat
        btnProgramB.FlatStyle = FlatStyle.Standard
        btnProgramC.FlatStyle = FlatStyle.Standard
        btnProgramD.FlatStyle = FlatStyle.Standard

        ' With program A selected, only reading is allowed; Update, Start, Index and Stop stay
        ' disabled until program D is chosen.
        btnRead.Enabled = True
        btnUpdate.Enabled = False
        btnStart.Enabled = False
        btnIndex.Enabled = False
        btnStop.Enabled = False
    End Sub

    Private Sub btnProgramB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProgramB.Click

        ' Same pattern as program A: B becomes the disabled button, which later makes
        ' btnRead_Click send command &H11.
        btnProgramA.Enabled = True
        btnProgramB.Enabled = False
        btnProgramC.Enabled = True
        btnProgramD.Enabled = True

        btnProgramA.FlatStyle = FlatStyle.Standard
        btnProgramB.FlatStyle = FlatStyle.Flat
        btnProgramC.FlatStyle = FlatStyle.Standard
        btnProgramD.FlatStyle = FlatStyle.Standard

        btnRead.Enabled = True
        btnUpdate.Enabled = False
        btnStart.Enabled = False
        btnIndex.Enabled = False
        btnStop.Enabled = False
    End Sub

    Private Sub btnProgramC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProgramC.Click

        ' Same pattern as program A: C becomes the disabled button, which later makes
        ' btnRead_Click send command &H12.
        btnProgramA.Enabled = True
        btnProgramB.Enabled = True
        btnProgramC.Enabled = False
        btnProgramD.Enabled = True

        btnProgramA.FlatStyle = FlatStyle.Standard
        btnProgramB.FlatStyle = FlatStyle.Standard
        btnProgramC.FlatStyle = FlatStyle.Flat
        btnProgramD.FlatStyle = FlatStyle.Standard

        btnRead.Enabled = True
        btnUpdate.Enabled = False
        btnStart.Enabled = False
        btnIndex.Enabled = False
        btnStop.Enabled = False
    End Sub

    Private Sub btnProgramD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProgramD.Click

        btnProgramA.Enabled = True
        btnProgramB.Enabled = True
        btnProgramC.Enabled = True
        btnProgramD.Enabled = False

        btnProgramA.FlatStyle = FlatStyle.Standard
        btnProgramB.FlatStyle = FlatStyle.Standard
        btnProgramC.FlatStyle = FlatStyle.Standard
        btnProgramD.FlatStyle = FlatStyle.Flat

        ' Program D is the only selection that also enables Update, Start, Index and Stop,
        ' alongside Read.
        btnRead.Enabled = True
        btnUpdate.Enabled = True
        btnStart.Enabled = True
        btnIndex.Enabled = True
        btnStop.Enabled = True
    End Sub

    '-------------------------------------------------------------------------------
    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click

        Dim unitAddress() As Byte
        Dim startDirectory As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Dim dsSetup As DataSet

        Dim spInterface As New SerialPort
        ' Holds the three address bytes sent at the start of every request; index 3 is never
        ' filled.
        unitAddress = New Byte(3) {}
        Dim ReadBuffer As Integer
        Dim ret() As Byte
        Dim index As Integer
        Dim UnitNoLocal As String

        Try
            ' The setup file must sit in the same folder as the running assembly; if it is missing
            ' or unreadable, the Catch below shows the error.
            Dim xmlSetup As XmlReader = XmlReader.Create(startDirectory & "\" & "SystemSetup.xml", New XmlReaderSettings())
            dsSetup = New DataSet()
            dsSetup.ReadXml(xmlSetup)
            xmlSetup.Close()

            ' Get settings out of dataset
            UnitNoLocal = dsSetup.Tables(0).Rows(0).Item(4)
            ' Column 4 of the first row holds the unit number as hex text and column 5 holds the
            ' port name, for example "COM1".
            spInterface.PortName = Convert.ToString(dsSetup.Tables(0).Rows(0).Item(5))
            ' Each pair of hex digits becomes one byte, so a unit number of "0A1B2C" gives &H0A,
            ' &H1B and &H2C. A string shorter than six characters makes Substring throw.
            unitAddress(0) = Convert.ToInt32(UnitNoLocal.Substring(0, 2), 16)
            unitAddress(1) = Convert.ToInt32(UnitNoLocal.Substring(2, 2), 16)
            unitAddress(2) = Convert.ToInt32(UnitNoLocal.Substring(4, 2), 16)
            '-----------------------------------------------------
            ' Initialize the port.
            spInterface.Open()
            ' Any stale bytes are cleared before the request so the 39-byte count check below only
            ' sees the reply.
            spInterface.DiscardInBuffer()
            spInterface.DiscardOutBuffer()
            ' Line settings of 2400 baud, no parity and one stop bit are applied to the port after
            ' it has been opened.
            spInterface.BaudRate = 2400
            spInterface.Parity = Parity.None
            spInterface.StopBits = StopBits.One
            '------------------------------------------------------
            ' Send Read Command

            '------  Now write comm buffer     --------------------
            Dim Send(4) As Byte
            Send(0) = unitAddress(0)
            Send(1) = unitAddress(1)
            Send(2) = unitAddress(2)
            ' The program letter is taken from whichever button is disabled, checked in the order
            ' A to D. If none is disabled, Send(3) keeps its default of zero.
            If btnProgramA.Enabled = False Then
                Send(3) = &H10
            ElseIf btnProgramB.Enabled = False Then
                Send(3) = &H11
            ElseIf btnProgramC.Enabled = False Then
                Send(3) = &H12
            ElseIf btnProgramD.Enabled = False Then
                Send(3) = &H13
            End If

            ' The request is always five bytes: three address bytes, the program command and a
            ' trailing zero.
            Send(4) = &H0

            spInterface.Write(Send, 0, 5)

            '--------------------------------------------------------
            ' Get 39 Bytes ----------------------------------------------------
            Me.Cursor = Cursors.WaitCursor
            ' Polls up to five times, one second apart, and stops early only when exactly 39 bytes
            ' are waiting. A longer reply never matches, so it fails after about five seconds.
            For index = 4 To 0 Step -1
                System.Threading.Thread.Sleep(1000)               'wait 1000 mS
                If spInterface.BytesToRead = 39 Then
                    Exit For
                End If
            Next
            ReadBuffer = spInterface.BytesToRead
            ' Process data
            If spInterface.BytesToRead <> 39 Then
                MsgBox("Error on receiving data ", MsgBoxStyle.OkOnly)
            End If
            Me.Cursor = Cursors.Default
            ' On a short or oversized reply the port is closed and the form keeps its previous
            ' values.
            If ReadBuffer <> 39 Then
                spInterface.Close()
                Exit Sub
            End If

            ReDim ret(38)
            spInterface.Read(ret, 0, 39)
            spInterface.Close()

            ' Bits 0 to 3 of byte 0 switch start times 1 to 4 on or off, one bit each.
            If (ret(0) And &H1) = &H1 Then
                startTimeActive1.Checked = True
            Else
                startTimeActive1.Checked = False
            End If
            If (ret(0) And &H2) = &H2 Then
                startTimeActive2.Checked = True
            Else
                startTimeActive2.Checked = False
            End If
            If (ret(0) And &H4) = &H4 Then
                startTimeActive3.Checked = True
            Else
                startTimeActive3.Checked = False
            End If
            If (ret(0) And &H8) = &H8 Then
                startTimeActive4.Checked = True
            Else
                startTimeActive4.Checked = False
            End If
            ' Each time byte is shown as its hex text, so &H45 becomes "45" and then the value 45.
            ' This treats each nibble as a decimal digit; a nibble above 9 yields text such as
            ' "3a", which fails conversion and lands in the Catch.
            startTimeHours1.Value = Convert.ToString(ret(1), 16)
            startTimeMinutes1.Value = Convert.ToString(ret(2), 16)
            startTimeHours2.Value = Convert.ToString(ret(3), 16)
            startTimeMinutes2.Value = Convert.ToString(ret(4), 16)
            startTimeHours3.Value = Convert.ToString(ret(5), 16)
            startTimeMinutes3.Value = Convert.ToString(ret(6), 16)
            startTimeHours4.Value = Convert.ToString(ret(7), 16)
            startTimeMinutes4.Value = Convert.ToString(ret(8), 16)

            ' Bytes 9 to 24 hold hour and minute pairs for stations 1 to 8, in station order.
            station1Hours.Value = Convert.ToString(ret(9), 16)
            station1Minutes.Value = Convert.ToString(ret(10), 16)
            station2Hours.Value = Convert.ToString(ret(11), 16)
            station2Minutes.Value = Convert.ToString(ret(12), 16)
            station3Hours.Value = Convert.ToString(ret(13), 16)
            station3Minutes.Value = Convert.ToString(ret(14), 16)
            station4Hours.Value = Convert.ToString(ret(15), 16)
            station4Minutes.Value = Convert.ToString(ret(16), 16)
            station5Hours.Value = Convert.ToString(ret(17), 16)
            station5Minutes.Value = Convert.ToString(ret(18), 16)
            station6Hours.Value = Convert.ToString(ret(19), 16)
            station6Minutes.Value = Convert.ToString(ret(20), 16)
            station7Hours.Value = Convert.ToString(ret(21), 16)
            station7Minutes.Value = Convert.ToString(ret(22), 16)
            station8Hours.Value = Convert.ToString(ret(23), 16)
            station8Minutes.Value = Convert.ToString(ret(24), 16)


            ' Bytes 25 and 26 hold the delay as minutes and seconds, decoded digit by digit like
            ' the times above.
            delayMinutes.Value = Convert.ToString(ret(25), 16)
            delaySeconds.Value = Convert.ToString(ret(26), 16)

            ' Only the lowest set bit counts, in the order interval, odd, even, weekly. If byte 27
            ' has none of bits 0 to 3 set, the radio buttons are left as they were.
            If (ret(27) And &H1) = &H1 Then
                rdoInterval.Checked = True
            ElseIf (ret(27) And &H2) = &H2 Then
                rdoOdd.Checked = True
            ElseIf (ret(27) And &H4) = &H4 Then
                rdoEven.Checked = True
            ElseIf (ret(27) And &H8) = &H8 Then
                rdoWeekly.Checked = True
            End If
            ' Bytes 28 and 29 hold the interval count and the start offset for the watering mode,
            ' in the same digit encoding.
            WaterEvery.Value = Convert.ToString(ret(28), 16)
            StartIn.Value = Convert.ToString(ret(29), 16)

            ' Byte 30 carries one pump-start flag per station, with bit 0 for station 1 up to bit
            ' 7 for station 8.
            If (ret(30) And &H1) = &H1 Then
                pumpStart1.Checked = True
            Else
                pumpStart1.Checked = False
            End If
            If (ret(30) And &H2) = &H2 Then
                pumpStart2.Checked = True
            Else
                pumpStart2.Checked = False
            End If
            If (ret(30) And &H4) = &H4 Then
                pumpStart3.Checked = True
            Else
                pumpStart3.Checked = False
            End If
            If (ret(30) And &H8) = &H8 Then
                pumpStart4.Checked = True
            Else
                pumpStart4.Checked = False
            End If
            If (ret(30) And &H10) = &H10 Then
                pumpStart5.Checked = True
            Else
                pumpStart5.Checked = False
            End If
            If (ret(30) And &H20) = &H20 Then
                pumpStart6.Checked = True
            Else
                pumpStart6.Checked = False
            End If
            If (ret(30) And &H40) = &H40 Then
                pumpStart7.Checked = True
            Else
                pumpStart7.Checked = False
            End If
            If (ret(30) And &H80) = &H80 Then
                pumpStart8.Checked = True
            Else
                pumpStart8.Checked = False
            End If

            ' Byte 31 carries one master-valve flag per station, using the same bit-to-station
            ' layout as byte 30.
            If (ret(31) And &H1) = &H1 Then
                masterValve1.Checked = True
            Else
                masterValve1.Checked = False
            End If
            If (ret(31) And &H2) = &H2 Then
                masterValve2.Checked = True
            Else
                masterValve2.Checked = False
            End If
            If (ret(31) And &H4) = &H4 Then
                masterValve3.Checked = True
            Else
                masterValve3.Checked = False
            End If
            If (ret(31) And &H8) = &H8 Then
                masterValve4.Checked = True
            Else
                masterValve4.Checked = False
            End If
            If (ret(31) And &H10) = &H10 Then
                masterValve5.Checked = True
            Else
                masterValve5.Checked = False
            End If
            If (ret(31) And &H20) = &H20 Then
                masterValve6.Checked = True
            Else
                masterValve6.Checked = False
            End If
            If (ret(31) And &H40) = &H40 Then
                masterValve7.Checked = True
            Else
                masterValve7.Checked = False
            End If
            If (ret(31) And &H80) = &H80 Then
                masterValve8.Checked = True
            Else
                masterValve8.Checked = False
            End If

            ' Bit 1 of byte 32 is Sunday through bit 7 for Saturday; bit 0 is not read. Bytes 33
            ' to 38 of the reply are not shown on the form.
            If (ret(32) And &H2) = &H2 Then
                chkBoxSun.Checked = True
            Else
                chkBoxSun.Checked = False
            End If
            If (ret(32) And &H4) = &H4 Then
                chkBoxMon.Checked = True
            Else
                chkBoxMon.Checked = False
            End If
            If (ret(32) And &H8) = &H8 Then
                chkBoxTue.Checked = True
            Else
                chkBoxTue.Checked = False
            End If
            If (ret(32) And &H10) = &H10 Then
                chkBoxWed.Checked = True
            Else
                chkBoxWed.Checked = False
            End If
            If (ret(32) And &H20) = &H20 Then
                chkBoxThu.Checked = True
            Else
                chkBoxThu.Checked = False
            End If
            If (ret(32) And &H40) = &H40 Then
                chkBoxFri.Checked = True
            Else
                chkBoxFri.Checked = False
            End If
            If (ret(32) And &H80) = &H80 Then
                chkBoxSat.Checked = True
            Else
                chkBoxSat.Checked = False
            End If

        Catch ex As System.Exception
            ' Any failure, such as a missing setup file, bad hex, a port that will not open or a
            ' failed conversion, is reported here. The port is then closed if it was left open.
            MessageBox.Show(ex.Message, "Serial Port Read Error")
            If Not (spInterface Is Nothing) And spInterface.IsOpen = True Then
                spInterface.Close()
            End If
        End Try
    End Sub


End Class
