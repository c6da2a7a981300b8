' Stands in for the sprinkler timer at the far end of the program's serial port.
'
' Serves one end of a socat pty pair (the program opens the other end as its port) and answers
' the frames of ../shared/PROTOCOL.md from the state it keeps: programs A-D, the clock, the rain
' gauge's tip count and program D's running station. It never echoes and answers only the
' commands that expect a reply. Each frame it takes, and what it did, goes to the log.
'
' mono TimerStandIn.exe PTY [--unit HEX] [--tips N] [--program X=HEX78] [--log FILE]
'   PTY      the timer's end of the pty pair (waits up to 10 s for it to appear)
'   --unit   its unit code, as on the System Setup page (default 000000); other frames are ignored
'   --tips   the rain gauge's tip count at start (default 0)
'   --program X=HEX  program X (A-D) held at start, the 39-byte layout as 78 hex digits;
'            otherwise each program is as the program's InitializeTimer leaves it
'   --log    the log file (default: standard output)
Imports System.Collections.Concurrent
Imports System.IO
Imports System.Threading

Module TimerStandIn
    Private ReadOnly Unit() As Byte = {0, 0, 0}
    Private ReadOnly Programs(3)() As Byte
    Private Tips As Integer
    ' The clock: set to ClockSetTo (with its day of week and control byte) at PC time ClockSetAt,
    ' and running on since. Until the first set it runs from 1 January 2000, a Saturday.
    Private ClockSetTo As New DateTime(2000, 1, 1)
    Private ClockSetAt As DateTime = DateTime.Now
    Private ClockDow As Integer = 7
    Private ClockControl As Byte
    ' Program D's running station (0: none) and when its run time ends.
    Private Station As Integer
    Private StationUntil As DateTime
    Private Log As TextWriter = Console.Out
    Private Output As FileStream

    Sub Main(ByVal args() As String)
        Dim ptyPath As String = args(0)
        Dim i As Integer
        For i = 0 To 3
            ' As InitializeTimer clears them: interval watering every 1 day, nothing else set.
            Programs(i) = New Byte(38) {}
            Programs(i)(27) = &H1
            Programs(i)(28) = &H1
        Next
        i = 1
        While i < args.Length - 1
            Select Case args(i)
                Case "--unit"
                    For k As Integer = 0 To 2
                        Unit(k) = Convert.ToByte(args(i + 1).Substring(2 * k, 2), 16)
                    Next
                Case "--tips"
                    Tips = Integer.Parse(args(i + 1))
                Case "--program"
                    Dim held() As Byte = FromHex(args(i + 1).Substring(2))
                    Array.Copy(held, Programs(Asc(args(i + 1).ToUpper()(0)) - Asc("A")), 39)
                Case "--log"
                    Log = New StreamWriter(args(i + 1), False) With {.AutoFlush = True}
                Case Else
                    Throw New ArgumentException("unknown option " & args(i))
            End Select
            i += 2
        End While

        Dim waitUntil As DateTime = DateTime.Now.AddSeconds(10)
        While Not File.Exists(ptyPath) AndAlso DateTime.Now < waitUntil
            Thread.Sleep(50)
        End While
        Dim input As New FileStream(ptyPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        Output = New FileStream(ptyPath, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        Note("listening on " & ptyPath & " as unit " & Hex(Unit) & ", " & Tips & " tips")

        ' A reader thread hands the bytes over, so a frame left unfinished for half a second
        ' (a stray byte) can be dropped as the timer's receiver would.
        Dim received As New BlockingCollection(Of Byte)
        Dim reader As New Thread(Sub()
                                     Dim buffer(255) As Byte
                                     Try
                                         Dim n As Integer = input.Read(buffer, 0, buffer.Length)
                                         While n > 0
                                             For k As Integer = 0 To n - 1
                                                 received.Add(buffer(k))
                                             Next
                                             n = input.Read(buffer, 0, buffer.Length)
                                         End While
                                     Catch ex As IOException
                                     End Try
                                     received.CompleteAdding()
                                 End Sub)
        reader.IsBackground = True
        reader.Start()

        Dim frame As New List(Of Byte)
        Dim b As Byte
        While Not received.IsCompleted
            If received.TryTake(b, 500) Then
                frame.Add(b)
                If frame.Count >= 5 AndAlso frame.Count = 5 + frame(4) Then
                    Take(frame.ToArray())
                    frame.Clear()
                End If
            ElseIf frame.Count > 0 Then
                Note("dropped " & frame.Count & " stray byte(s): " & Hex(frame.ToArray()))
                frame.Clear()
            End If
        End While
        Note("port closed")
    End Sub

    ''' <summary>Does what one whole frame asks, answers it if it expects an answer, and logs it.</summary>
    Private Sub Take(ByVal frame() As Byte)
        Dim got As String = "got " & Hex(frame) & " | "
        If frame(0) <> Unit(0) OrElse frame(1) <> Unit(1) OrElse frame(2) <> Unit(2) Then
            Note(got & "not for unit " & Hex(Unit) & ": ignored")
            Return
        End If
        RunOn()
        Dim command As Byte = frame(3)
        Select Case command
            Case &H10 To &H13
                Dim program() As Byte = Programs(command - &H10)
                Reply(program)
                Note(got & "read program " & Letter(command - &H10) & ", replied " & Hex(program))
            Case &H14 To &H17
                If frame.Length < 5 + 39 Then
                    Note(got & "program frame too short: ignored")
                    Return
                End If
                Array.Copy(frame, 5, Programs(command - &H14), 0, 39)
                Note(got & "wrote program " & Letter(command - &H14) & ": " & Hex(Programs(command - &H14)))
            Case &H18
                StartStation(NextStation(0), DateTime.Now)
                Note(got & "start program D: " & Running())
            Case &H19
                If Station > 0 Then StartStation(NextStation(Station), DateTime.Now)
                Note(got & "index program D: " & Running())
            Case &H1A
                Station = 0
                Note(got & "stop: " & Running())
            Case &H20
                Try
                    ClockSetTo = New DateTime(2000 + Bcd(frame(12)), Bcd(frame(11)), Bcd(frame(10)),
                                              Bcd(frame(8)), Bcd(frame(7)), Bcd(frame(6)))
                    ClockSetAt = DateTime.Now
                    ClockDow = Bcd(frame(9))
                    ClockControl = frame(5)
                    Note(got & "set clock to " & ClockSetTo.ToString("yyyy-MM-dd HH:mm:ss") & ", day " & ClockDow)
                Catch ex As Exception
                    Note(got & "bad clock value: ignored")
                End Try
            Case &H21
                Dim clock As DateTime = ClockSetTo + (DateTime.Now - ClockSetAt)
                Dim dow As Integer = (ClockDow - 1 + (clock.Date - ClockSetTo.Date).Days) Mod 7 + 1
                Dim answer(19) As Byte
                answer(0) = ClockControl
                answer(1) = ToBcd(clock.Second)
                answer(2) = ToBcd(clock.Minute)
                answer(3) = ToBcd(clock.Hour)
                answer(4) = ToBcd(dow)
                answer(5) = ToBcd(clock.Day)
                answer(6) = ToBcd(clock.Month)
                answer(7) = ToBcd(clock.Year Mod 100)
                Reply(answer)
                Note(got & "read clock " & clock.ToString("yyyy-MM-dd HH:mm:ss") & ", day " & dow & ", replied " & Hex(answer))
            Case &H80
                Dim answer() As Byte = {CByte(Tips >> 8 And &HFF), CByte(Tips And &HFF)}
                Reply(answer)
                Note(got & "read rain gauge: " & Tips & " tips, replied " & Hex(answer))
            Case &H90
                Tips = 0
                Note(got & "reset rain gauge: 0 tips")
            Case Else
                Note(got & "unknown command: ignored")
        End Select
    End Sub

    ''' <summary>Moves program D on to its next stations as their run times end.</summary>
    Private Sub RunOn()
        While Station > 0 AndAlso DateTime.Now >= StationUntil
            StartStation(NextStation(Station), StationUntil)
        End While
    End Sub

    Private Sub StartStation(ByVal n As Integer, ByVal from As DateTime)
        Station = n
        If n > 0 Then StationUntil = from + RunTime(n)
    End Sub

    ''' <summary>Program D's next station after the given one that has a run time; 0 when none.</summary>
    Private Function NextStation(ByVal after As Integer) As Integer
        For n As Integer = after + 1 To 8
            If RunTime(n) > TimeSpan.Zero Then Return n
        Next
        Return 0
    End Function

    ''' <summary>Station n's run time in program D: layout bytes 7 + 2n (hours) and 8 + 2n (minutes).</summary>
    Private Function RunTime(ByVal n As Integer) As TimeSpan
        Return New TimeSpan(Bcd(Programs(3)(7 + 2 * n)), Bcd(Programs(3)(8 + 2 * n)), 0)
    End Function

    Private Function Running() As String
        If Station = 0 Then Return "no station running"
        Return "station " & Station & " running until " & StationUntil.ToString("HH:mm:ss")
    End Function

    Private Sub Reply(ByVal answer() As Byte)
        Output.Write(answer, 0, answer.Length)
        Output.Flush()
    End Sub

    Private Sub Note(ByVal text As String)
        Log.WriteLine(DateTime.Now.ToString("HH:mm:ss.fff") & " " & text)
    End Sub

    Private Function Letter(ByVal program As Integer) As String
        Return Chr(Asc("A") + program)
    End Function

    Private Function Bcd(ByVal value As Byte) As Integer
        Return (value >> 4) * 10 + (value And &HF)
    End Function

    Private Function ToBcd(ByVal value As Integer) As Byte
        Return CByte((value \ 10) * 16 + value Mod 10)
    End Function

    Private Function Hex(ByVal bytes() As Byte) As String
        Return BitConverter.ToString(bytes).Replace("-", " ")
    End Function

    Private Function FromHex(ByVal text As String) As Byte()
        text = text.Replace(" ", "").Replace("-", "")
        Dim bytes(text.Length \ 2 - 1) As Byte
        For k As Integer = 0 To bytes.Length - 1
            bytes(k) = Convert.ToByte(text.Substring(2 * k, 2), 16)
        Next
        Return bytes
    End Function
End Module
