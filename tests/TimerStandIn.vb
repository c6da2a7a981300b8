Imports System.Runtime.InteropServices
Imports System.Threading

''' <summary>
''' The sprinkler timer stand-in (stubs/TimerStandIn) on one end of a new socat pty pair, for one
''' test. Port is the program's end: put it in SystemSetup.xml with WriteSystemSetup("Port=" &amp;
''' timer.Port). The stand-in answers unit 0A1B2C (the WriteSystemSetup default); options go on its
''' command line after that, e.g. New TimerStandIn("--tips", "300"), ("--unit", "123456") or
''' ("--program", "B=" &amp; 78 hex digits). Dispose stops both and removes their files.
''' The test process needs the pty bridge in LD_PRELOAD, as the README's test command sets it.
''' </summary>
Public Class TimerStandIn
    Implements IDisposable

    Public ReadOnly Port As String
    Public ReadOnly LogFile As String
    Private ReadOnly TimerEnd As String
    Private ReadOnly Stem As String = "/tmp/ettimer-" & Guid.NewGuid().ToString("N")
    Private ReadOnly Socat As Process
    Private ReadOnly StandIn As Process

    Public Sub New(ParamArray options() As String)
        If Not ("" & Environment.GetEnvironmentVariable("LD_PRELOAD")).Contains("ptybridge") Then
            Throw New InvalidOperationException("Run the tests with stubs/ptybridge.so in LD_PRELOAD (README's test command).")
        End If
        Port = Stem & "-app"
        TimerEnd = Stem & "-dev"
        LogFile = Stem & ".log"
        Socat = Process.Start(New ProcessStartInfo("socat", "-d -d -lf " & Stem & "-socat.log pty,raw,echo=0,link=" & Port &
                                                   " pty,raw,echo=0,link=" & TimerEnd) With {.UseShellExecute = False})
        WaitUntil(Function() File.Exists(Port) AndAlso File.Exists(TimerEnd), "socat's pty pair")
        StandIn = Process.Start(New ProcessStartInfo("mono", String.Join(" ", {Path.Combine(AppDir, "TimerStandIn.exe"), TimerEnd,
                                                     "--log", LogFile, "--unit", "0A1B2C"}.Concat(options))) With {.UseShellExecute = False})
        WaitUntil(Function() Log.Contains("listening"), "the timer stand-in")
    End Sub

    ''' <summary>The stand-in's log so far: one line per frame it took, with what it did.</summary>
    Public ReadOnly Property Log As String
        Get
            If Not File.Exists(LogFile) Then Return ""
            Using reader As New StreamReader(New FileStream(LogFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete))
                Return reader.ReadToEnd()
            End Using
        End Get
    End Property

    ''' <summary>Pumps the message loop until the log holds text (10 s at most); returns the log.</summary>
    Public Function WaitFor(ByVal text As String) As String
        WaitUntil(Function() Log.Contains(text), "'" & text & "' in the stand-in's log")
        Return Log
    End Function

    ''' <summary>The whole frames the stand-in took with this command byte, oldest first.</summary>
    Public Function Frames(ByVal command As Byte) As List(Of Byte())
        Return Log.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).
            Where(Function(l) l.Contains(" got ")).
            Select(Function(l) l.Substring(l.IndexOf(" got ") + 5).Split("|"c)(0).Trim().Split(" "c).Select(Function(h) Convert.ToByte(h, 16)).ToArray()).
            Where(Function(f) f(3) = command).ToList()
    End Function

    ''' <summary>Whether this process holds the program's end of the pty open (a serial port left open).</summary>
    Public ReadOnly Property PortOpenHere As Boolean
        Get
            Dim device = LinkTarget(Port)
            Return Directory.GetFileSystemEntries("/proc/self/fd").Any(Function(fd) LinkTarget(fd) = device)
        End Get
    End Property

    <DllImport("libc", EntryPoint:="readlink")>
    Private Shared Function ReadLink(ByVal path As String, ByVal buffer As Byte(), ByVal size As IntPtr) As IntPtr
    End Function

    Private Shared Function LinkTarget(ByVal path As String) As String
        Dim buffer(4095) As Byte
        Dim n = ReadLink(path, buffer, New IntPtr(buffer.Length)).ToInt32()
        Return If(n > 0, Text.Encoding.UTF8.GetString(buffer, 0, n), "")
    End Function

    Private Shared Sub WaitUntil(ByVal done As Func(Of Boolean), ByVal what As String)
        Dim stopAt = DateTime.Now.AddSeconds(10)
        While Not done()
            If DateTime.Now > stopAt Then Throw New TimeoutException("No " & what & " after 10 s.")
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' socat removes its links on SIGTERM; the stand-in ends when its end of the pair closes.
        Process.Start(New ProcessStartInfo("kill", Socat.Id.ToString()) With {.UseShellExecute = False}).WaitForExit()
        Socat.WaitForExit(5000)
        If Not StandIn.WaitForExit(5000) Then StandIn.Kill()
        For Each f In {Port, TimerEnd, LogFile, Stem & "-socat.log"}
            File.Delete(f)
        Next
    End Sub
End Class
