Imports System.IO.Ports
Imports System.Xml
Imports System.IO

Partial Public Class frmTimerInterface
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the page's program D: command &H17 (after &H14 to &H16 for programs A to C), LEN
    ''' &H28, then the 39-byte layout that btnRead decodes, encoded the same way, and a zero.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim Send(44) As Byte
        Dim index As Integer
        ' Bytes 1 to 26: start times 1 to 4, stations 1 to 8 and the delay, each a BCD pair.
        Dim times() As NumericUpDown = {startTimeHours1, startTimeMinutes1, startTimeHours2, startTimeMinutes2, _
            startTimeHours3, startTimeMinutes3, startTimeHours4, startTimeMinutes4, _
            station1Hours, station1Minutes, station2Hours, station2Minutes, station3Hours, station3Minutes, _
            station4Hours, station4Minutes, station5Hours, station5Minutes, station6Hours, station6Minutes, _
            station7Hours, station7Minutes, station8Hours, station8Minutes, delayMinutes, delaySeconds}
        Dim actives() As CheckBox = {startTimeActive1, startTimeActive2, startTimeActive3, startTimeActive4}
        Dim pumps() As CheckBox = {pumpStart1, pumpStart2, pumpStart3, pumpStart4, pumpStart5, pumpStart6, pumpStart7, pumpStart8}
        Dim masters() As CheckBox = {masterValve1, masterValve2, masterValve3, masterValve4, _
            masterValve5, masterValve6, masterValve7, masterValve8}
        Dim days() As CheckBox = {chkBoxSun, chkBoxMon, chkBoxTue, chkBoxWed, chkBoxThu, chkBoxFri, chkBoxSat}

        Send(3) = &H17
        Send(4) = &H28
        For index = 0 To 3
            If actives(index).Checked Then Send(5) = Send(5) Or (1 << index)
        Next
        For index = 0 To 25
            Send(6 + index) = Convert.ToInt32(CInt(times(index).Value).ToString(), 16)
        Next
        ' Byte 27: 1 interval, 2 odd, 4 even, 8 weekly.
        If rdoInterval.Checked Then Send(32) = &H1
        If rdoOdd.Checked Then Send(32) = &H2
        If rdoEven.Checked Then Send(32) = &H4
        If rdoWeekly.Checked Then Send(32) = &H8
        Send(33) = Convert.ToInt32(CInt(WaterEvery.Value).ToString(), 16)
        Send(34) = Convert.ToInt32(CInt(StartIn.Value).ToString(), 16)
        ' Bytes 30 and 31: bit n-1 for station n. Byte 32: bits 1 to 7 for Sunday to Saturday.
        For index = 0 To 7
            If pumps(index).Checked Then Send(35) = Send(35) Or (1 << index)
            If masters(index).Checked Then Send(36) = Send(36) Or (1 << index)
        Next
        For index = 0 To 6
            If days(index).Checked Then Send(37) = Send(37) Or (2 << index)
        Next
        SendToTimer(Send)
    End Sub

    ''' <summary>
    ''' Start runs program D now (&H18), Index goes on to its next station (&H19) and Stop ends
    ''' the watering (&H1A). The timer does not reply.
    ''' </summary>
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click, btnIndex.Click, btnStop.Click
        Dim Send(4) As Byte
        If sender Is btnStart Then
            Send(3) = &H18
        ElseIf sender Is btnIndex Then
            Send(3) = &H19
        Else
            Send(3) = &H1A
        End If
        Send(4) = &H0
        SendToTimer(Send)
    End Sub

    ''' <summary>
    ''' Puts the unit code from SystemSetup.xml in the first three bytes and writes the frame to
    ''' the port it names, as btnRead does, without waiting for a reply.
    ''' </summary>
    Private Sub SendToTimer(ByVal Send() As Byte)
        Dim startDirectory As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Dim dsSetup As New DataSet
        Dim spInterface As New SerialPort
        Dim UnitNoLocal As String

        Try
            Dim xmlSetup As XmlReader = XmlReader.Create(startDirectory & "\" & "SystemSetup.xml", New XmlReaderSettings())
            dsSetup.ReadXml(xmlSetup)
            xmlSetup.Close()
            UnitNoLocal = dsSetup.Tables(0).Rows(0).Item(4)
            spInterface.PortName = Convert.ToString(dsSetup.Tables(0).Rows(0).Item(5))
            Send(0) = Convert.ToInt32(UnitNoLocal.Substring(0, 2), 16)
            Send(1) = Convert.ToInt32(UnitNoLocal.Substring(2, 2), 16)
            Send(2) = Convert.ToInt32(UnitNoLocal.Substring(4, 2), 16)
            spInterface.Open()
            spInterface.DiscardInBuffer()
            spInterface.DiscardOutBuffer()
            spInterface.BaudRate = 2400
            spInterface.Parity = Parity.None
            spInterface.StopBits = StopBits.One
            spInterface.Write(Send, 0, Send.Length)
            spInterface.Close()
        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "Serial Port Write Error")
            If spInterface.IsOpen = True Then
                spInterface.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Pump start and master valve are exclusive per station, as on the Timer Setup page: each
    ''' station's group box holds just its two boxes, and ticking one clears the other. The box
    ''' is then coloured as the days are.
    ''' </summary>
    Private Sub pumpStart1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            pumpStart1.CheckedChanged, pumpStart2.CheckedChanged, pumpStart3.CheckedChanged, pumpStart4.CheckedChanged, _
            pumpStart5.CheckedChanged, pumpStart6.CheckedChanged, pumpStart7.CheckedChanged, pumpStart8.CheckedChanged, _
            masterValve1.CheckedChanged, masterValve2.CheckedChanged, masterValve3.CheckedChanged, masterValve4.CheckedChanged, _
            masterValve5.CheckedChanged, masterValve6.CheckedChanged, masterValve7.CheckedChanged, masterValve8.CheckedChanged
        Dim box As CheckBox = sender
        If box.Checked Then
            For Each other As Control In box.Parent.Controls
                If TypeOf other Is CheckBox And other IsNot box Then CType(other, CheckBox).Checked = False
            Next
        End If
        chkBoxSun_CheckedChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Ticked boxes are green.
    ''' </summary>
    Private Sub chkBoxSun_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            chkBoxSun.CheckedChanged, chkBoxMon.CheckedChanged, chkBoxTue.CheckedChanged, chkBoxWed.CheckedChanged, _
            chkBoxThu.CheckedChanged, chkBoxFri.CheckedChanged, chkBoxSat.CheckedChanged
        Dim box As CheckBox = sender
        If box.Checked Then
            box.ForeColor = Color.Green
        Else
            box.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' The day boxes are for the weekly schedule, Water Every and Start In for interval watering.
    ''' </summary>
    Private Sub rdoWeekly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            rdoWeekly.CheckedChanged, rdoInterval.CheckedChanged, rdoOdd.CheckedChanged, rdoEven.CheckedChanged
        For Each day As CheckBox In New CheckBox() {chkBoxSun, chkBoxMon, chkBoxTue, chkBoxWed, chkBoxThu, chkBoxFri, chkBoxSat}
            day.Enabled = rdoWeekly.Checked
        Next
        WaterEvery.Enabled = rdoInterval.Checked
        StartIn.Enabled = rdoInterval.Checked
    End Sub

    ''' <summary>
    ''' A start time's hour and minute boxes are usable only while it is active.
    ''' </summary>
    Private Sub startTimeActive1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            startTimeActive1.CheckedChanged, startTimeActive2.CheckedChanged, startTimeActive3.CheckedChanged, startTimeActive4.CheckedChanged
        startTimeHours1.Enabled = startTimeActive1.Checked
        startTimeMinutes1.Enabled = startTimeActive1.Checked
        startTimeHours2.Enabled = startTimeActive2.Checked
        startTimeMinutes2.Enabled = startTimeActive2.Checked
        startTimeHours3.Enabled = startTimeActive3.Checked
        startTimeMinutes3.Enabled = startTimeActive3.Checked
        startTimeHours4.Enabled = startTimeActive4.Checked
        startTimeMinutes4.Enabled = startTimeActive4.Checked
    End Sub

End Class
