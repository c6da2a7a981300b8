Imports System.IO.Ports
Imports System.IO
Imports System.Xml
Imports System.Reflection

Partial Public Class frmTimerInterface
    Inherits System.Windows.Forms.Form

    Private Sub btnReadTimerRtc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReadTimerRtc.Click
        Dim strProgramPath As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location)
        Dim sysSetup As New DataSet
        Dim sysSetup_reader As XmlReader
        Dim sp As New SerialPort
        Dim myIDToSend(3) As Byte      ' We want to read in the ID so we know what board/pump we are interested in
        Dim unitCode As String
        Dim timerControl As Integer
        Dim timerYear As Integer
        Dim timerMonth As Integer
        Dim timerDay As Integer
        Dim timerDayOfWeek As Integer
        Dim timerHour As Integer
        Dim timerMinute As Integer
        Dim timerSecond As Integer
        Dim TimerDateTime As DateTime

        ' We want to read in the ID so we know what board/pump we are interested in from system setup file
        Try
            sysSetup_reader = System.Xml.XmlReader.Create(strProgramPath & "\SystemSetup.xml", New XmlReaderSettings())
            sysSetup.ReadXml(sysSetup_reader)
            sysSetup_reader.Close()
            ' Column 4 of the first setup row holds the board ID and column 5 holds the port name.
            unitCode = sysSetup.Tables(0).Rows(0).Item(4)
            sp.PortName = Convert.ToString(sysSetup.Tables(0).Rows(0).Item(5))

            ' The ID is read as three hex pairs from its first six characters. A shorter or
            ' non-hex value throws and is reported by the Catch.
            myIDToSend(0) = Convert.ToInt32(unitCode.Substring(0, 2), 16)
            myIDToSend(1) = Convert.ToInt32(unitCode.Substring(2, 2), 16)
            myIDToSend(2) = Convert.ToInt32(unitCode.Substring(4, 2), 16)

            sp.Open()                      ' we need to open the serial port
            sp.DiscardInBuffer()           ' we will empty the buffers
            sp.DiscardOutBuffer()
            sp.BaudRate = 2400
            sp.Parity = System.IO.Ports.Parity.None
            sp.StopBits = System.IO.Ports.StopBits.One
            'build messages and send
            'Timer Config Size  20
            'Seconds(1)
            'Minutes(2)
            'Hours(3)
            'DayofW(4)
            'DayofM(5)
            'Month(6)
            'Year(7) 


            Dim packetToSend(4) As Byte
            packetToSend(0) = myIDToSend(0)
            packetToSend(1) = myIDToSend(1)
            packetToSend(2) = myIDToSend(2)
            ' Command &H21 with a zero byte asks for the 20-byte timer block read below.
            packetToSend(3) = &H21
            packetToSend(4) = 0

            sp.Write(packetToSend, 0, 5)
            ' we will now read the incoming data
            Me.Cursor = Cursors.WaitCursor
            Dim i As Integer
            Dim ByteCount As Integer
            ' This polls up to five times, one second apart, so a silent board costs about five
            ' seconds. Only exactly 20 waiting bytes ends the wait early.
            For i = 4 To 0 Step -1
                System.Threading.Thread.Sleep(1000)
                If sp.BytesToRead = 20 Then Exit For
            Next

            ByteCount = sp.BytesToRead
            If Not (sp.BytesToRead = 20) Then
                MsgBox("Error on receiving data ")
            End If
            Me.Cursor = Cursors.Default
            If Not (ByteCount = 20) Then
                sp.Close()
            End If
            If Not (ByteCount = 20) Then Exit Sub
            Dim replyData(19) As Byte
            sp.Read(replyData, 0, 20)
            sp.Close()
            ' convert the returned BCD bytes to their values
            timerControl = Convert.ToString(replyData(0), 16)
            timerSecond = Convert.ToString(replyData(1), 16)
            timerMinute = Convert.ToString(replyData(2), 16)
            timerHour = Convert.ToString(replyData(3), 16)
            timerDayOfWeek = Convert.ToString(replyData(4), 16)
            timerDay = Convert.ToString(replyData(5), 16)
            timerMonth = Convert.ToString(replyData(6), 16)
            timerYear = Convert.ToString(replyData(7), 16)

            ' The board keeps a two-digit year, so the full year is rebuilt from 2000.
            timerYear = 2000 + timerYear
            ' An out-of-range field, such as a month of 0, makes DateTime throw, and the Catch
            ' below reports it.
            TimerDateTime = New DateTime(timerYear, timerMonth, timerDay, timerHour, timerMinute, timerSecond)

            MessageBox.Show(TimerDateTime.ToLongDateString + " " + TimerDateTime.ToString("H:mm:ss"), "Timer Time Is:")


        Catch ex As Exception

            MessageBox.Show(ex.Message, "Serial Port Read Error")
            If Not (sp Is Nothing) And sp.IsOpen Then
                sp.Close()
            End If
        End Try
    End Sub

    Private Sub btnWriteTimerRtc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteTimerRtc.Click
        Dim strProgramPath As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location)
        Dim sysSetup As New DataSet
        Dim sysSetup_reader As XmlReader
        Dim sp As New SerialPort
        Dim myIDToSend(3) As Byte      ' We want to read in the ID so we know what board/pump we are interested in
        Dim unitCode As String


        'Timer Config Size  20
        'Seconds(1)
        'Minutes(2)
        'Hours(3)
        'DayofW(4)
        'DayofM(5)
        'Month(6)
        'Year(7) 
        ' We want to read in the ID so we know what board/pump we are interested in from system setup file
        Try
            sysSetup_reader = System.Xml.XmlReader.Create(strProgramPath & "\SystemSetup.xml", New XmlReaderSettings())
            sysSetup.ReadXml(sysSetup_reader)
            sysSetup_reader.Close()
            unitCode = sysSetup.Tables(0).Rows(0).Item(4)
            sp.PortName = Convert.ToString(sysSetup.Tables(0).Rows(0).Item(5))
            ' get date from application screen and format 

            myIDToSend(0) = Convert.ToInt32(unitCode.Substring(0, 2), 16)
            myIDToSend(1) = Convert.ToInt32(unitCode.Substring(2, 2), 16)
            myIDToSend(2) = Convert.ToInt32(unitCode.Substring(4, 2), 16)
            sp.Open()                      ' we need to open the serial port
            sp.DiscardInBuffer()           ' we will empty the buffers
            sp.DiscardOutBuffer()
            sp.BaudRate = 2400
            sp.Parity = System.IO.Ports.Parity.None
            sp.StopBits = System.IO.Ports.StopBits.One
            'build messages and send

            Dim sendDateTime As DateTime
            Dim packetToSend(12) As Byte
            packetToSend(0) = myIDToSend(0)
            packetToSend(1) = myIDToSend(1)
            packetToSend(2) = myIDToSend(2)
            sendDateTime = DateTime.Now
            packetToSend(0) = myIDToSend(0)
            packetToSend(1) = myIDToSend(1)
            packetToSend(2) = myIDToSend(2)
            packetToSend(3) = &H20
            ' Eight counts the zero byte at index 5 plus the seven time bytes that follow.
            packetToSend(4) = 8
            packetToSend(5) = 0
            ' The decimal value is turned into text and parsed as hex, which packs it as BCD: 45
            ' seconds becomes "45", sent as 0x45.
            packetToSend(6) = Convert.ToInt32(sendDateTime.Second, 16)
            packetToSend(7) = Convert.ToInt32(sendDateTime.Minute, 16)
            packetToSend(8) = Convert.ToInt32(sendDateTime.Hour, 16)
            ' DayOfWeek counts Sunday as 0, so the board gets 1 to 7 with Sunday as 1.
            packetToSend(9) = Convert.ToInt32(sendDateTime.DayOfWeek + 1, 16)
            packetToSend(10) = Convert.ToInt32(sendDateTime.Day, 16)
            packetToSend(11) = Convert.ToInt32(sendDateTime.Month, 16)
            ' The board holds only a two-digit year counted from 2000.
            packetToSend(12) = Convert.ToInt32(sendDateTime.Year - 2000, 16)

            'Timer Config Size  20
            'Seconds(1)
            'Minutes(2)
            'Hours(3)
            'DayofW(4)
            'DayofM(5)
            'Month(6)
            'Year(7) 

            sp.Write(packetToSend, 0, 13)
            sp.Close()
        Catch ex As Exception

            MessageBox.Show(ex.Message, "Serial Port Stop Program Error")
            If Not (sp Is Nothing) And sp.IsOpen Then
                sp.Close()
            End If
        End Try
    End Sub

End Class
