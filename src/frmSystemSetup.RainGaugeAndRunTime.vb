' Talks to a sprinkler timer over a serial port and ties two form controls to it: a rain reading
' and a daily start time. Each serial routine reads SystemSetup.xml beside the running assembly
' and takes a six-hex-digit unit code and the port name from the first row. It then opens the port
' at 2400 baud, sends a frame that starts with the three unit-code bytes and a command byte, and
' closes the port before returning. GetRainGaugeData and GetRainData send 80 hex, wait for a
' two-byte tip count and turn it into rainfall and effective rain using the bucket, threshold and
' rate controls. ResetRainGauge sends 90 hex, and InitializeTimer sends three 45-byte frames.
' Timer1 compares the clock with DateTimePicker1 to start RunIrrigationAlgorithm.
Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports System.Xml
Partial Public Class frmSystemSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rain settings read by both rain-reading methods. EffectiveRate is a percentage and is
    ''' divided by 100. Threshold is subtracted from rainfall before that percentage applies.
    ''' BucketCapacity is the rain counted per tip.
    ''' </summary>
    Friend WithEvents Numeric_EffectiveRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents Numeric_Threshold As System.Windows.Forms.NumericUpDown
    Friend WithEvents Numeric_BucketCapacity As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Holds the daily start time; only its hours and minutes count, because the Load handler and
    ''' Timer1_Tick both work with it as HH:mm.
    ''' </summary>
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker

    ''' <summary>
    ''' Last rainfall and effective rain worked out by GetRainGaugeData or GetRainData; each
    ''' successful read overwrites both, and they keep their old values when the timer gives no
    ''' reply.
    ''' </summary>
    Dim rainfall1 As Decimal
    Dim effectiverain1 As Decimal
    ''' <summary>
    ''' Reads the tip count from the timer and shows it in RainGauge with the rainfall and effective
    ''' rain worked out from this page's rain settings, in inches; the two are also kept in
    ''' rainfall1 and effectiverain1. With no reply or on an error it says so and RainGauge is not
    ''' shown.
    ''' </summary>
    Public Sub GetRainGaugeData()
        Dim path As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Dim serial1 As New System.IO.Ports.SerialPort
        Dim unitcode(3) As Byte
        Dim setupReader As XmlReader
        Try
            ' Reading the settings sits inside the Try here, so a missing file, an empty table or
            ' a bad unit code ends in the message box below instead of reaching the caller.
            setupReader = XmlReader.Create(path & "\SystemSetup.xml", New XmlReaderSettings())
            Dim dts As DataSet = New DataSet
            dts.ReadXml(setupReader)
            setupReader.Close()
            ' Column 4 of the first row holds the unit code as six hex digits, split into three
            ' bytes below; fewer than six characters makes Substring throw.
            Dim unitCodeText As String = dts.Tables(0).Rows(0).Item(4)
            serial1.PortName = Convert.ToString(dts.Tables(0).Rows(0).Item(5))
            unitcode(0) = Convert.ToInt32(unitCodeText.Substring(0, 2), 16)
            unitcode(1) = Convert.ToInt32(unitCodeText.Substring(2, 2), 16)
            unitcode(2) = Convert.ToInt32(unitCodeText.Substring(4, 2), 16)
            ' Buffers are cleared right after opening so stale bytes cannot be mistaken for the
            ' two-byte reply counted below.
            serial1.Open()
            serial1.DiscardInBuffer()
            serial1.DiscardOutBuffer()
            serial1.BaudRate = 2400
            serial1.Parity = Parity.None
            serial1.StopBits = StopBits.One
            Dim readtimerdata(4) As Byte
            readtimerdata(0) = unitcode(0)
            readtimerdata(1) = unitcode(1)
            readtimerdata(2) = unitcode(2)
            readtimerdata(3) = &H80 '80hex - return rain reading
            readtimerdata(4) = 0
            ' The frame is three unit-code bytes, command 80 hex and a zero byte, five bytes in
            ' all.
            serial1.Write(readtimerdata, 0, 5)
            Cursor = Cursors.WaitCursor
            Dim c As Integer
            ' Polls once a second for up to eleven seconds, since c runs from 10 down to 0, and
            ' blocks the UI thread meanwhile. It stops early only when exactly two bytes are
            ' waiting, so a reply of any other length ends in the failure message.
            For c = 10 To 0 Step -1
                Thread.Sleep(1000)
                If serial1.BytesToRead = 2 Then Exit For
            Next
            If serial1.BytesToRead <> 2 Then
                MessageBox.Show("Unable to connect to sprinkler timer.", "Serial Port Read Error")
                Cursor = Cursors.Default
                serial1.Close()
                Exit Sub
            End If
            Cursor = Cursors.Default

            ' Has three slots, but only the first two are filled: high byte first, then low byte.
            Dim ReadtimerBuffer(2) As Byte
            serial1.Read(ReadtimerBuffer, 0, 2)
            serial1.Close()


            'now deal with data
            Dim byte_first As Integer
            Dim byte_second As Integer
            Dim tipsHighHex As String
            Dim tipsLowHex As String
            byte_first = ReadtimerBuffer(0)
            byte_second = ReadtimerBuffer(1)
            ' Only the low byte is padded to two digits, so joining the strings equals high * 256
            ' + low. For example, bytes 01 and 0A give "1" & "0A" = 10A hex = 266 tips, and the
            ' count stays within 0 to 65535.
            tipsHighHex = byte_first.ToString("X")
            tipsLowHex = byte_second.ToString("X2")
            Dim numberOfTips As Integer
            numberOfTips = Integer.Parse(tipsHighHex & tipsLowHex, System.Globalization.NumberStyles.HexNumber)

            'step 2 update screen
            Dim bucketsize As Decimal = Numeric_BucketCapacity.Value
            Dim rateEffective As Decimal = Numeric_EffectiveRate.Value
            ' Example: a bucket of 0.01 and 266 tips give rainfall 2.66. With threshold 0.10 and
            ' rate 80, effective rain is (2.66 - 0.10) * 0.8 = 2.048, shown as 2.05. Rainfall
            ' under the threshold makes the result negative, which the next lines clamp.
            Dim tippingAdjustment As Decimal = Numeric_Threshold.Value
            'set Rainfall Value
            rainfall1 = bucketsize * numberOfTips

            'now do effective rainfall
            effectiverain1 = (rainfall1 - tippingAdjustment) * (rateEffective / 100)
            If effectiverain1 < 0 Then effectiverain1 = 0 'zero out any negative effective rain
            RainGauge.TextBox_Tips.Text = numberOfTips
            RainGauge.TextBox_Rainfall.Text = Format(rainfall1, "0.00")
            RainGauge.TextBox_EffectiveRain.Text = Format(effectiverain1, "0.00")
            ' RainGauge is filled and shown only after a successful read; tips are shown as
            ' counted, and the two amounts to two decimals.
            RainGauge.Show()

        Catch ex As Exception
            ' The wait cursor set before polling is reset here too, since an exception during the
            ' wait would otherwise leave it showing.
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message, "Serial Port Read Error")
            If serial1 IsNot Nothing And serial1.IsOpen Then
                serial1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same exchange as GetRainGaugeData, but results go into TippingBucketData(0) for rainfall and
    ''' (1) for effective rain, and the same object is returned. The argument must index at least
    ''' two elements. Reading SystemSetup.xml is outside the Try, so errors there reach the caller.
    ''' No reply shows a message and sets both elements to 0. An exception inside the Try is only
    ''' logged, and the elements keep whatever they held.
    ''' </summary>
    Public Function GetRainData(ByRef TippingBucketData) As Array
        Dim path As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Dim serial1 As New System.IO.Ports.SerialPort
        Dim unitcode(3) As Byte
        Dim setupReader As XmlReader
        setupReader = XmlReader.Create(path & "\SystemSetup.xml", New XmlReaderSettings())
        Dim dts As DataSet = New DataSet
        dts.ReadXml(setupReader)
        setupReader.Close()
        Dim unitCodeText As String = dts.Tables(0).Rows(0).Item(4)
        serial1.PortName = Convert.ToString(dts.Tables(0).Rows(0).Item(5))
        Try
            unitcode(0) = Convert.ToInt32(unitCodeText.Substring(0, 2), 16)
            unitcode(1) = Convert.ToInt32(unitCodeText.Substring(2, 2), 16)
            unitcode(2) = Convert.ToInt32(unitCodeText.Substring(4, 2), 16)
            serial1.Open()
            serial1.DiscardInBuffer()
            serial1.DiscardOutBuffer()
            serial1.BaudRate = 2400
            serial1.Parity = Parity.None
            serial1.StopBits = StopBits.One
            Dim readtimerdata(4) As Byte
            readtimerdata(0) = unitcode(0)
            readtimerdata(1) = unitcode(1)
            readtimerdata(2) = unitcode(2)
            readtimerdata(3) = &H80 '80hex - return rain reading
            readtimerdata(4) = 0
            serial1.Write(readtimerdata, 0, 5)
            Cursor = Cursors.WaitCursor
            Dim c As Integer
            For c = 10 To 0 Step -1
                Thread.Sleep(1000)
                If serial1.BytesToRead = 2 Then Exit For
            Next
            If serial1.BytesToRead <> 2 Then
                MessageBox.Show("Unable to connect to sprinkler timer.", "Serial Port Read Error")
                Cursor = Cursors.Default
                serial1.Close()
                'return no data
                TippingBucketData(0) = 0
                TippingBucketData(1) = 0
                Return TippingBucketData
            End If
            Cursor = Cursors.Default

            Dim ReadtimerBuffer(2) As Byte
            serial1.Read(ReadtimerBuffer, 0, 2)
            serial1.Close()


            'now deal with data
            Dim byte_first As Integer
            Dim byte_second As Integer
            Dim tipsHighHex As String
            Dim tipsLowHex As String
            byte_first = ReadtimerBuffer(0)
            byte_second = ReadtimerBuffer(1)
            tipsHighHex = byte_first.ToString("X")
            tipsLowHex = byte_second.ToString("X2")
            Dim numberOfTips As Integer
            numberOfTips = Integer.Parse(tipsHighHex & tipsLowHex, System.Globalization.NumberStyles.HexNumber)

            'step 2 update screen
            Dim bucketsize As Decimal = Numeric_BucketCapacity.Value
            Dim rateEffective As Decimal = Numeric_EffectiveRate.Value
            Dim tippingAdjustment As Decimal = Numeric_Threshold.Value

            'set Rainfall Value
            rainfall1 = bucketsize * numberOfTips

            'now do effective rainfall
            effectiverain1 = (rainfall1 - tippingAdjustment) * (rateEffective / 100)
            If effectiverain1 < 0 Then effectiverain1 = 0 'zero out any negative effective rain
            TippingBucketData(0) = rainfall1
            TippingBucketData(1) = effectiverain1
        Catch ex As Exception
            Main1.WriteLogFile(" ERROR: " & ex.Message)
            If serial1 IsNot Nothing And serial1.IsOpen Then
                serial1.Close()
            End If
        End Try
        Return TippingBucketData

    End Function
    ''' <summary>
    ''' Sends command 90 hex in the same five-byte frame and closes the port without waiting for a
    ''' reply, so a reset is never confirmed. The settings reader is closed after the write on
    ''' success, or in the Catch.
    ''' </summary>
    Private Sub ResetRainGauge()
        Dim path As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Dim serial1 As New System.IO.Ports.SerialPort
        Dim unitcode(3) As Byte
        Dim setupReader As XmlReader
        setupReader = XmlReader.Create(path & "\SystemSetup.xml", New XmlReaderSettings())
        Dim dts As DataSet = New DataSet
        dts.ReadXml(setupReader)
        Dim unitCodeText As String = dts.Tables(0).Rows(0).Item(4)
        serial1.PortName = Convert.ToString(dts.Tables(0).Rows(0).Item(5))
        Try
            unitcode(0) = Convert.ToInt32(unitCodeText.Substring(0, 2), 16)
            unitcode(1) = Convert.ToInt32(unitCodeText.Substring(2, 2), 16)
            unitcode(2) = Convert.ToInt32(unitCodeText.Substring(4, 2), 16)
            serial1.Open()
            serial1.DiscardInBuffer()
            serial1.DiscardOutBuffer()
            serial1.BaudRate = 2400
            serial1.Parity = Parity.None
            serial1.StopBits = StopBits.One
            Dim resettimerdata(4) As Byte
            resettimerdata(0) = unitcode(0)
            resettimerdata(1) = unitcode(1)
            resettimerdata(2) = unitcode(2)
            resettimerdata(3) = &H90 '90hex - reset rain data
            resettimerdata(4) = 0
            serial1.Write(resettimerdata, 0, 5)
            serial1.Close()
            setupReader.Close()
        Catch ex As Exception
            setupReader.Close()
            MessageBox.Show(ex.Message, "Serial Port write Error")
            If serial1.IsOpen Then
                serial1.Close()
            End If
        End Try
    End Sub

    'Purpose:   Initialize all zones on timer to stop

    Public Sub InitializeTimer()
        Dim path As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Dim serial1 As New System.IO.Ports.SerialPort
        Dim unitcode(3) As Byte
        Dim setupReader As XmlReader
        setupReader = XmlReader.Create(path & "\SystemSetup.xml", New XmlReaderSettings())
        Dim dts As DataSet = New DataSet
        dts.ReadXml(setupReader)
        setupReader.Close()
        Dim unitCodeText As String = dts.Tables(0).Rows(0).Item(4)
        serial1.PortName = Convert.ToString(dts.Tables(0).Rows(0).Item(5))
        ' Unit-code parsing has its own Try so a bad code is caught before the port is opened;
        ' settings-file errors above it are not caught here and reach the caller.
        Try
            unitcode(0) = Convert.ToInt32(unitCodeText.Substring(0, 2), 16)
            unitcode(1) = Convert.ToInt32(unitCodeText.Substring(2, 2), 16)
            unitcode(2) = Convert.ToInt32(unitCodeText.Substring(4, 2), 16)

        Catch ex As Exception
            ' A bad unit code is logged here, and no frame is sent.
            Main1.WriteLogFile(" ERROR: " & ex.Message)
            Exit Sub
        End Try


        ' Sends three frames with commands 14, 15 and 16 hex, in that order. The port is closed
        ' after each write, and two-second sleeps follow each frame, so the calling thread is
        ' blocked for about six seconds.
        Try
            serial1.Open()
            serial1.DiscardInBuffer()
            serial1.DiscardOutBuffer()

            serial1.BaudRate = 2400
            serial1.Parity = Parity.None
            serial1.StopBits = StopBits.One

            ' Each frame is 45 bytes, indices 0 to 44: header, LEN 40 and 40 payload bytes.
            Dim manualControlData(44) As Byte
            Dim i As Int16 = 0
            '"1 Bytes       2 Bytes         6 Bytes        1 Byte          1 Byte          1 Byte         1 Byte          1 Byte          1 Byte   
            '|Init Controls|Unit Code No.|Controller Date|Controller Time|Controllers ID|No. Effective Controls|Control Flow Age|No. open zones|Override Preset|

            '"20 x 7 Bytes      
            '|Time of session |Session Information |
            manualControlData(0) = unitcode(0)
            manualControlData(1) = unitcode(1)
            manualControlData(2) = unitcode(2)

            'set open zones to 0
            'set next open zone to 1
            manualControlData(3) = &H14       'hex 14 - initialize controls '20 decimal
            manualControlData(4) = 40    'no. effective digital controls reading -40 = controls 1-40

            'sessions - zero data
            For i = 5 To 44
                manualControlData(i) = 0
            Next
            ' Set after the clearing loop so they survive it; these two are the only nonzero bytes
            ' after the header.
            manualControlData(32) = &H1
            manualControlData(33) = &H1


            serial1.Write(manualControlData, 0, 45)
            serial1.Close()
            Thread.Sleep(2000)
            serial1.Open()
            ' Only the command byte differs from the first frame; the header and payload are
            ' rebuilt anyway.
            manualControlData(0) = unitcode(0)
            manualControlData(1) = unitcode(1)
            manualControlData(2) = unitcode(2)
            manualControlData(3) = &H15       'hex 15 - initialize controls '21 decimal
            manualControlData(4) = 40    'no. effective digital controls reading -40 = controls 1-40

            'sessions
            For i = 5 To 44
                manualControlData(i) = 0
            Next
            manualControlData(32) = &H1
            manualControlData(33) = &H1
            serial1.Write(manualControlData, 0, 45)
            serial1.Close()

            Thread.Sleep(2000)
            serial1.Open()
            manualControlData(0) = unitcode(0)
            manualControlData(1) = unitcode(1)
            manualControlData(2) = unitcode(2)
            manualControlData(3) = &H16      'hex 16 - initialize controls 
            manualControlData(4) = 40    'no. effective digital controls reading -40 = controls 81-120

            'sessions
            For i = 5 To 44
                manualControlData(i) = 0
            Next
            manualControlData(32) = &H1
            manualControlData(33) = &H1
            serial1.Write(manualControlData, 0, 45)
            serial1.Close()
            Thread.Sleep(2000)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Serial Port write Error")
            ' A failure in any of the three writes is both shown and logged; frames already
            ' written are not undone.
            Main1.WriteLogFile("Serial Port write Error when - initialize timer - " & ex.Message)
            If serial1 IsNot Nothing And serial1.IsOpen Then
                serial1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Makes DateTimePicker1 show and edit only hours and minutes.
    ''' </summary>
    Private Sub frmSystemSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DateTimePicker1.Format = DateTimePickerFormat.Custom
        DateTimePicker1.CustomFormat = "HH:mm"
    End Sub


    ''' <summary>
    ''' Runs RunIrrigationAlgorithm when the clock's HH:mm text equals the picker's; the picker's
    ''' date is ignored. The match lasts the whole minute, so every tick within that minute runs it
    ''' again, and the tick interval decides how many runs occur or whether the minute is missed.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim nowTime As String
        Dim Starttime As String
        nowTime = Format(Now, "HH:mm")
        Starttime = Format(DateTimePicker1.Value, "HH:mm")

        If nowTime = Starttime Then
            RunIrrigationAlgorithm()
        End If
    End Sub


End Class
