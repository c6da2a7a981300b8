' Sends a timer its setup over a serial port as four separate messages: the current date and time,
' then schedule programs A, B and C. The unit's three-byte address comes from SystemSetup.xml
' beside the executable and starts every message. Each message opens the port, writes its bytes
' and closes the port inside its own Try block. A failure shows a message box, and the remaining
' messages are still attempted. The three program messages share the delay, type, interval, pump,
' master valve and weekly settings, and differ only in their type byte and start-time strings.
Imports System.Math
Imports System.IO.Ports
Imports ZedGraph
Imports System.IO
Imports System.Data
Imports System.Drawing.Drawing2D
Imports System.Xml

Partial Public Class frmSystemSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parameters are untyped, so every conversion below is late-bound at run time. ProgramA,
    ''' ProgramB and ProgramC are indexed 0 to 8, so each needs at least nine "HH?MM" strings. A
    ''' shorter array throws inside that program's Try, which shows the error and moves on to the
    ''' next program.
    ''' </summary>
    Private Sub UpDateTimer(ByVal TimerID, ByVal TimerPort, ByVal ProgramA, ByVal ProgramB, ByVal ProgramC, _
                            ByVal ProgramType, ByVal DelayMin, ByVal DelaySec, ByVal WeeklyBits, ByVal PumpStart, _
                            ByVal MasterValve, ByVal WaterEvery, ByVal StartIn)
        'read info from XML file


        Dim basepath As String = _
                             System.IO.Path.GetDirectoryName(System.Reflection. _
                                 Assembly.GetExecutingAssembly.Location)
        ' Filled from the XML file. Only the first table's first row is read.
        Dim SystemSetupDataset As DataSet

        ' One SerialPort object is reused for all four messages. It is reopened and closed again
        ' for each one.
        Dim TimerComm As New SerialPort

        ' Declared with four slots, but only indexes 0 to 2 are filled and sent.
        Dim unitAddress(3) As Byte

        ' Any failure to open or parse the file happens outside every Try block, so the exception
        ' goes to the caller and nothing is sent.
        Dim reader As XmlReader = XmlReader.Create(basepath + "\SystemSetup.xml" _
                                   , New XmlReaderSettings())
        '-------------------------------------------------------------
        'INPUT DATA
        '-------------------------------------------------------------

        SystemSetupDataset = New DataSet

        ' ReadXml infers the table layout from the file, so column positions follow the order of
        ' the XML elements.
        SystemSetupDataset.ReadXml(reader)
        reader.Close()

        ' Whatever was passed in is replaced by the fifth column of that row. The string needs at
        ' least six hex characters, or every Substring below throws.
        TimerID = SystemSetupDataset.Tables(0).Rows(0).Item(4)

        TimerComm.PortName = TimerPort

        Dim sendDateTime As DateTime

        'INPUT date and time
        Try
            ' Each pair of characters is parsed as one hex byte. For example, "A1B2C3" gives &HA1,
            ' &HB2 and &HC3.
            unitAddress(0) = Convert.ToInt32(TimerID.Substring(0, 2), 16)
            unitAddress(1) = Convert.ToInt32(TimerID.Substring(2, 2), 16)
            unitAddress(2) = Convert.ToInt32(TimerID.Substring(4, 2), 16)

            ' The port is opened fresh for each message and closed right after its single Write.
            TimerComm.Open()
            TimerComm.DiscardInBuffer()
            TimerComm.DiscardOutBuffer()
            TimerComm.BaudRate = 2400
            TimerComm.Parity = System.IO.Ports.Parity.None
            TimerComm.StopBits = System.IO.Ports.StopBits.One

            ' Thirteen bytes, indexes 0 to 12, matching the count passed to Write.
            Dim DateTimeData(12) As Byte

            DateTimeData(0) = unitAddress(0)
            DateTimeData(1) = unitAddress(1)
            DateTimeData(2) = unitAddress(2)

            sendDateTime = DateTime.Now

            DateTimeData(0) = unitAddress(0)
            DateTimeData(1) = unitAddress(1)
            DateTimeData(2) = unitAddress(2)
            DateTimeData(3) = &H20  'message type definition input DATA
            DateTimeData(4) = &H8   'message field definition
            DateTimeData(5) = &H0   'Flags
            ' The decimal number is turned into text and read back as hex, which gives packed BCD.
            ' For example, 45 seconds becomes &H45, which is 69.
            DateTimeData(6) = Convert.ToInt32(sendDateTime.Second, 16)       'Sec
            DateTimeData(7) = Convert.ToInt32(sendDateTime.Minute, 16)       'Min
            DateTimeData(8) = Convert.ToInt32(sendDateTime.Hour, 16)         'Hour
            ' DayOfWeek counts Sunday as 0, so the timer gets 1 for Sunday through 7 for Saturday,
            ' also BCD-encoded.
            DateTimeData(9) = Convert.ToInt32(sendDateTime.DayOfWeek + 1, 16)    'Day of week

            DateTimeData(10) = Convert.ToInt32(sendDateTime.Day, 16)         'Day
            DateTimeData(11) = Convert.ToInt32(sendDateTime.Month, 16)        'Month
            ' The year is sent as two BCD digits, so 2024 becomes &H24. Only years 2000 to 2099
            ' give a value that fits in a byte.
            DateTimeData(12) = Convert.ToInt32(sendDateTime.Year - 2000, 16)          'Year

            ' Nothing is read back from the port, so the timer's reply, if any, is never checked.
            TimerComm.Write(DateTimeData, 0, 13)


            TimerComm.Close()

        Catch Ex As Exception
            ' After the error is shown, execution falls through to Program A. This means a failed
            ' clock update does not stop the schedule writes.
            MessageBox.Show(Ex.Message, "ERROR in writing to Serial Port")
            If Not (TimerComm Is Nothing) And TimerComm.IsOpen Then TimerComm.Close()
        End Try


        'Program A
        Try
            unitAddress(0) = Convert.ToInt32(TimerID.Substring(0, 2), 16)
            unitAddress(1) = Convert.ToInt32(TimerID.Substring(2, 2), 16)
            unitAddress(2) = Convert.ToInt32(TimerID.Substring(4, 2), 16)

            TimerComm.Open()
            TimerComm.DiscardInBuffer()
            TimerComm.DiscardOutBuffer()
            TimerComm.BaudRate = 2400
            TimerComm.Parity = System.IO.Ports.Parity.None
            TimerComm.StopBits = System.IO.Ports.StopBits.One

            ' Forty-five bytes, indexes 0 to 44. Indexes 38 to 44 are never assigned and go out as
            ' zero.
            Dim ProgramAData(44) As Byte

            ProgramAData(0) = unitAddress(0)
            ProgramAData(1) = unitAddress(1)
            ProgramAData(2) = unitAddress(2)
            ProgramAData(3) = &H14  'message type definition input DATA
            ProgramAData(4) = &H28  'message field definition
            ProgramAData(5) = &H0   'Flags - req ack
            ' The flags byte always ends up as 1 for the program messages, while the date/time
            ' message sends 0.
            ProgramAData(5) += 1
            ' Characters 0 to 1 and 3 to 4 are used, so index 2 is treated as a separator. For
            ' example, "07:30" gives &H07 and &H30.
            ProgramAData(6) = Convert.ToInt32(ProgramA(0).Substring(0, 2), 16)      'Month bit
            ProgramAData(7) = Convert.ToInt32(ProgramA(0).Substring(3, 2), 16)      'Day bit
            ' Bytes 8 to 13 are always zero here, whatever the inputs are.
            ProgramAData(8) = 0                               'program A day start
            ProgramAData(9) = 0                               '"
            ProgramAData(10) = 0                               'valve opne/"
            ProgramAData(11) = 0                               '"
            ProgramAData(12) = 0                               '"master valve
            ProgramAData(13) = 0                               '"pump

            ' All eight strings (indexes 1 to 8) fill bytes 14 to 29 in order, as an hour/minute
            ' pair each, BCD as above.
            ProgramAData(14) = Convert.ToInt32(ProgramA(1).Substring(0, 2), 16)      'STart time
            ProgramAData(15) = Convert.ToInt32(ProgramA(1).Substring(3, 2), 16)      'STart time (minutes)

            ProgramAData(16) = Convert.ToInt32(ProgramA(2).Substring(0, 2), 16)      'STart time 1 h
            ProgramAData(17) = Convert.ToInt32(ProgramA(2).Substring(3, 2), 16)      'STart time 1 m

            ProgramAData(18) = Convert.ToInt32(ProgramA(3).Substring(0, 2), 16)      'STart time 2 h
            ProgramAData(19) = Convert.ToInt32(ProgramA(3).Substring(3, 2), 16)      'STart time 2 min

            ProgramAData(20) = Convert.ToInt32(ProgramA(4).Substring(0, 2), 16)      'STart time 3 h
            ProgramAData(21) = Convert.ToInt32(ProgramA(4).Substring(3, 2), 16)      'STart time 3 min

            ProgramAData(22) = Convert.ToInt32(ProgramA(5).Substring(0, 2), 16)      'STart time 4 h
            ProgramAData(23) = Convert.ToInt32(ProgramA(5).Substring(3, 2), 16)      'STart time 4 min

            ProgramAData(24) = Convert.ToInt32(ProgramA(6).Substring(0, 2), 16)      'STart time 5 h
            ProgramAData(25) = Convert.ToInt32(ProgramA(6).Substring(3, 2), 16)      'STart time 5 min

            ProgramAData(26) = Convert.ToInt32(ProgramA(7).Substring(0, 2), 16)      'STart time 6 h
            ProgramAData(27) = Convert.ToInt32(ProgramA(7).Substring(3, 2), 16)      'STart time 6 min

            ProgramAData(28) = Convert.ToInt32(ProgramA(8).Substring(0, 2), 16)      'STart time 7 h
            ProgramAData(29) = Convert.ToInt32(ProgramA(8).Substring(3, 2), 16)      'STart time 7 min

            ' These four fields are parsed as hex, so "10" becomes &H10 (16). A value above "FF"
            ' cannot fit in a Byte, raises an overflow, and aborts this program's message.
            ProgramAData(30) = Convert.ToInt32(DelayMin, 16)
            ProgramAData(31) = Convert.ToInt32(DelaySec, 16)
            ' These four values are not hex-parsed. They are converted straight to Byte, so they
            ' must already lie between 0 and 255.
            ProgramAData(32) = ProgramType
            ProgramAData(33) = Convert.ToInt32(WaterEvery, 16)
            ProgramAData(34) = Convert.ToInt32(StartIn, 16)
            ProgramAData(35) = PumpStart
            ProgramAData(36) = MasterValve
            ProgramAData(37) = WeeklyBits


            ' All 45 bytes are sent, including the trailing zeros.
            TimerComm.Write(ProgramAData, 0, 45)

            TimerComm.Close()

        Catch Ex As Exception
            ' The error is reported, the port is closed if it is still open, and Program B is
            ' still attempted.
            MessageBox.Show(Ex.Message, "ERROR: Writing Program A to timer")
            If Not (TimerComm Is Nothing) AndAlso TimerComm.IsOpen Then TimerComm.Close()
        End Try
        ' Waits two seconds before the next program message. No pause follows the date/time
        ' message.
        System.Threading.Thread.Sleep(2000)


        'Program B
        Try
            ' Program B repeats Program A's layout byte for byte, with only the type byte and the
            ' start-time source changed.
            unitAddress(0) = Convert.ToInt32(TimerID.Substring(0, 2), 16)
            unitAddress(1) = Convert.ToInt32(TimerID.Substring(2, 2), 16)
            unitAddress(2) = Convert.ToInt32(TimerID.Substring(4, 2), 16)

            TimerComm.Open()
            TimerComm.DiscardInBuffer()
            TimerComm.DiscardOutBuffer()
            TimerComm.BaudRate = 2400
            TimerComm.Parity = System.IO.Ports.Parity.None
            TimerComm.StopBits = System.IO.Ports.StopBits.One

            Dim ProgramBData(44) As Byte

            ProgramBData(0) = unitAddress(0)
            ProgramBData(1) = unitAddress(1)
            ProgramBData(2) = unitAddress(2)
            ' The type byte steps from &H14 for A to &H15 for B, and &H16 for C. This is what
            ' tells the three programs apart.
            ProgramBData(3) = &H15  'message type definition input DATA
            ProgramBData(4) = &H28  'message field definition
            ProgramBData(5) = &H0   'Flags
            ' Same flag value as Program A.
            ProgramBData(5) += 1
            ProgramBData(6) = Convert.ToInt32(ProgramB(0).Substring(0, 2), 16)      'Month bit
            ProgramBData(7) = Convert.ToInt32(ProgramB(0).Substring(3, 2), 16)      'Day bit
            ProgramBData(8) = 0                               'program B day start
            ProgramBData(9) = 0                               '"
            ProgramBData(10) = 0                               'valve opne/"
            ProgramBData(11) = 0                               '"
            ProgramBData(12) = 0                               '"master valve
            ProgramBData(13) = 0                               '"pump

            ProgramBData(14) = Convert.ToInt32(ProgramB(1).Substring(0, 2), 16)      'STart time
            ProgramBData(15) = Convert.ToInt32(ProgramB(1).Substring(3, 2), 16)      'STart time (minutes)

            ProgramBData(16) = Convert.ToInt32(ProgramB(2).Substring(0, 2), 16)      'STart time 1 h
            ProgramBData(17) = Convert.ToInt32(ProgramB(2).Substring(3, 2), 16)      'STart time 1 m

            ProgramBData(18) = Convert.ToInt32(ProgramB(3).Substring(0, 2), 16)      'STart time 2 h
            ProgramBData(19) = Convert.ToInt32(ProgramB(3).Substring(3, 2), 16)      'STart time 2 min

            ProgramBData(20) = Convert.ToInt32(ProgramB(4).Substring(0, 2), 16)      'STart time 3 h
            ProgramBData(21) = Convert.ToInt32(ProgramB(4).Substring(3, 2), 16)      'STart time 3 min

            ProgramBData(22) = Convert.ToInt32(ProgramB(5).Substring(0, 2), 16)      'STart time 4 h
            ProgramBData(23) = Convert.ToInt32(ProgramB(5).Substring(3, 2), 16)      'STart time 4 min

            ProgramBData(24) = Convert.ToInt32(ProgramB(6).Substring(0, 2), 16)      'STart time 5 h
            ProgramBData(25) = Convert.ToInt32(ProgramB(6).Substring(3, 2), 16)      'STart time 5 min

            ProgramBData(26) = Convert.ToInt32(ProgramB(7).Substring(0, 2), 16)      'STart time 6 h
            ProgramBData(27) = Convert.ToInt32(ProgramB(7).Substring(3, 2), 16)      'STart time 6 min

            ProgramBData(28) = Convert.ToInt32(ProgramB(8).Substring(0, 2), 16)      'STart time 7 h
            ProgramBData(29) = Convert.ToInt32(ProgramB(8).Substring(3, 2), 16)      'STart time 7 min

            ProgramBData(30) = Convert.ToInt32(DelayMin, 16)
            ProgramBData(31) = Convert.ToInt32(DelaySec, 16)
            ProgramBData(32) = ProgramType
            ProgramBData(33) = Convert.ToInt32(WaterEvery, 16)
            ProgramBData(34) = Convert.ToInt32(StartIn, 16)
            ProgramBData(35) = PumpStart
            ProgramBData(36) = MasterValve
            ProgramBData(37) = WeeklyBits


            TimerComm.Write(ProgramBData, 0, 45)

            TimerComm.Close()

        Catch Ex As Exception
            MessageBox.Show(Ex.Message, "ERROR: Writing Program B to timer")
            If Not (TimerComm Is Nothing) AndAlso TimerComm.IsOpen Then TimerComm.Close()
        End Try
        ' Same two-second gap before Program C.
        System.Threading.Thread.Sleep(2000)


        'Program C
        Try
            ' Program C uses the same layout again, with type &H16 and its own start-time strings.
            unitAddress(0) = Convert.ToInt32(TimerID.Substring(0, 2), 16)
            unitAddress(1) = Convert.ToInt32(TimerID.Substring(2, 2), 16)
            unitAddress(2) = Convert.ToInt32(TimerID.Substring(4, 2), 16)

            TimerComm.Open()
            TimerComm.DiscardInBuffer()
            TimerComm.DiscardOutBuffer()
            TimerComm.BaudRate = 2400
            TimerComm.Parity = System.IO.Ports.Parity.None
            TimerComm.StopBits = System.IO.Ports.StopBits.One

            Dim ProgramCData(44) As Byte

            ProgramCData(0) = unitAddress(0)
            ProgramCData(1) = unitAddress(1)
            ProgramCData(2) = unitAddress(2)
            ProgramCData(3) = &H16  'message type definition input DATA
            ProgramCData(4) = &H28  'message field definition
            ProgramCData(5) = &H0   'Flags
            ProgramCData(5) += 1
            ProgramCData(6) = Convert.ToInt32(ProgramC(0).Substring(0, 2), 16)      'Month bit
            ProgramCData(7) = Convert.ToInt32(ProgramC(0).Substring(3, 2), 16)      'Day bit
            ProgramCData(8) = 0                               'program C day start
            ProgramCData(9) = 0                               '"
            ProgramCData(10) = 0                               'valve opne/"
            ProgramCData(11) = 0                               '"
            ProgramCData(12) = 0                               '"master valve
            ProgramCData(13) = 0                               '"pump

            ProgramCData(14) = Convert.ToInt32(ProgramC(1).Substring(0, 2), 16)      'STart time
            ProgramCData(15) = Convert.ToInt32(ProgramC(1).Substring(3, 2), 16)      'STart time (minutes)

            ProgramCData(16) = Convert.ToInt32(ProgramC(2).Substring(0, 2), 16)      'STart time 1 h
            ProgramCData(17) = Convert.ToInt32(ProgramC(2).Substring(3, 2), 16)      'STart time 1 m

            ProgramCData(18) = Convert.ToInt32(ProgramC(3).Substring(0, 2), 16)      'STart time 2 h
            ProgramCData(19) = Convert.ToInt32(ProgramC(3).Substring(3, 2), 16)      'STart time 2 min

            ProgramCData(20) = Convert.ToInt32(ProgramC(4).Substring(0, 2), 16)      'STart time 3 h
            ProgramCData(21) = Convert.ToInt32(ProgramC(4).Substring(3, 2), 16)      'STart time 3 min

            ProgramCData(22) = Convert.ToInt32(ProgramC(5).Substring(0, 2), 16)      'STart time 4 h
            ProgramCData(23) = Convert.ToInt32(ProgramC(5).Substring(3, 2), 16)      'STart time 4 min

            ProgramCData(24) = Convert.ToInt32(ProgramC(6).Substring(0, 2), 16)      'STart time 5 h
            ProgramCData(25) = Convert.ToInt32(ProgramC(6).Substring(3, 2), 16)      'STart time 5 min

            ProgramCData(26) = Convert.ToInt32(ProgramC(7).Substring(0, 2), 16)      'STart time 6 h
            ProgramCData(27) = Convert.ToInt32(ProgramC(7).Substring(3, 2), 16)      'STart time 6 min

            ProgramCData(28) = Convert.ToInt32(ProgramC(8).Substring(0, 2), 16)      'STart time 7 h
            ProgramCData(29) = Convert.ToInt32(ProgramC(8).Substring(3, 2), 16)      'STart time 7 min

            ProgramCData(30) = Convert.ToInt32(DelayMin, 16)
            ProgramCData(31) = Convert.ToInt32(DelaySec, 16)
            ProgramCData(32) = ProgramType
            ProgramCData(33) = Convert.ToInt32(WaterEvery, 16)
            ProgramCData(34) = Convert.ToInt32(StartIn, 16)
            ProgramCData(35) = PumpStart
            ProgramCData(36) = MasterValve
            ProgramCData(37) = WeeklyBits

            ' No delay follows this last message. The method returns as soon as the port is
            ' closed.
            TimerComm.Write(ProgramCData, 0, 45)

            TimerComm.Close()

        Catch Ex As Exception
            ' This is the last step, so a failure here only shows the message box. The earlier
            ' messages that succeeded stay applied.
            MessageBox.Show(Ex.Message, "ERROR: Writing Program C to timer")
            If Not (TimerComm Is Nothing) AndAlso TimerComm.IsOpen Then TimerComm.Close()
        End Try

    End Sub

End Class
