Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Every test body runs on one thread: the program's default form instances (My.Forms) belong
''' to the thread that made them, and the program's serial and Forms code expects one UI thread.
''' </summary>
Friend Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim t As New Thread(Sub()
                                For Each job In Work.GetConsumingEnumerable()
                                    job()
                                Next
                            End Sub)
        AddHandler Application.ThreadException,
            Sub(sender, e)
                ' Mono can deliver a mouse message to an earlier test's disposed window; unhandled, it
                ' calls Application.Exit and closes this test's forms. Any other exception fails the test.
                If Not TypeOf e.Exception Is ObjectDisposedException Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(e.Exception).Throw()
            End Sub
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>Runs body on the UI thread with fresh forms and rethrows what it threw.</summary>
    Public Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            Work.Add(Sub()
                         Try
                             FreshForms()
                             body()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             Try
                                 FreshForms()
                             Catch
                             End Try
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>The folder the program reads and writes its files in.</summary>
    Public ReadOnly Property AppDir As String
        Get
            Return Path.GetDirectoryName(GetType(WindowsApplication1.Main1).Assembly.Location)
        End Get
    End Property

    Public ReadOnly Property AppForms As WindowsApplication1.My.MyProject.MyForms
        Get
            Return WindowsApplication1.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Lets the message loop run for ms milliseconds.</summary>
    Public Sub Pump(ByVal ms As Integer)
        Dim stopAt = DateTime.Now.AddMilliseconds(ms)
        While DateTime.Now < stopAt
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>Drops every default form instance, so the next use makes a new one.</summary>
    Private Sub FreshForms()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        For Each p In GetType(WindowsApplication1.My.MyProject.MyForms).GetProperties()
            If GetType(Form).IsAssignableFrom(p.PropertyType) Then p.SetValue(AppForms, Nothing)
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>Raises a hidden button's Click as the button would raise it (PerformClick skips hidden buttons).</summary>
    Public Sub ClickHidden(ByVal button As Button)
        GetType(Button).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(button, {EventArgs.Empty})
    End Sub

    ''' <summary>Writes a file beside the program.</summary>
    Public Sub WriteAppFile(ByVal name As String, ByVal text As String)
        File.WriteAllText(Path.Combine(AppDir, name), text)
    End Sub

    Public Sub DeleteAppFile(ByVal name As String)
        File.Delete(Path.Combine(AppDir, name))
    End Sub

    ''' <summary>Runs body and puts the program's file back as it was.</summary>
    Public Sub KeepingFile(ByVal name As String, ByVal body As Action)
        Dim kept = File.ReadAllBytes(Path.Combine(AppDir, name))
        Try
            body()
        Finally
            File.WriteAllBytes(Path.Combine(AppDir, name), kept)
        End Try
    End Sub
End Module

''' <summary>
''' Answers the program's modal message boxes from a Forms timer, as a user would: presses the
''' button whose text is the answer, and keeps each box's caption and message.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Private WithEvents Ticker As New Windows.Forms.Timer With {.Interval = 100}
    Private ReadOnly Answer As String
    Public ReadOnly Seen As New List(Of String)

    Public Sub New(Optional ByVal answer As String = "OK")
        Me.Answer = answer
        Ticker.Start()
    End Sub

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal Then
                Dim texts = f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).
                    Where(Function(fi) fi.FieldType Is GetType(String)).Select(Function(fi) CStr(fi.GetValue(f)))
                Seen.Add(f.Text & ": " & String.Join(" ", texts))
                Dim button = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = Answer)
                If button IsNot Nothing Then button.PerformClick() Else f.Close()
            End If
        Next
    End Sub

    Public ReadOnly Property All As String
        Get
            Return String.Join(" | ", Seen)
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub
End Class

''' <summary>Test files in the shapes the program reads.</summary>
Public Module TestFiles
    Private ReadOnly SetupItems As String() = {
        "Spare1=", "Spare2=", "Spare3=", "Spare4=", "UnitCode=0A1B2C", "Port=COM1", "EvenDays=False",
        "OddDays=False", "Skip31st=0", "Interval=True", "WaterEvery=1", "StartIn=0", "Weekly=False",
        "Sunday=0", "Monday=0", "Tuesday=0", "Wednesday=0", "Thursday=0", "Friday=0", "Saturday=0",
        "StartHour=4", "StartMinute=0", "DelayMinutes=0", "DelaySeconds=0", "WeatherProgram=",
        "RunTime=05:00", "BucketCapacity=0.01", "EffectiveRate=80", "Threshold=0.05", "RainGauge=0"}

    ''' <summary>Writes SystemSetup.xml: the 30 items with the given "Name=value" changes.</summary>
    Public Sub WriteSystemSetup(ParamArray changes() As String)
        Dim items = SetupItems.Select(Function(i) i.Split("="c)).ToDictionary(Function(p) p(0), Function(p) p(1))
        For Each c In changes
            Dim p = c.Split(New Char() {"="c}, 2)
            If Not items.ContainsKey(p(0)) Then Throw New ArgumentException(p(0))
            items(p(0)) = p(1)
        Next
        WriteAppFile("SystemSetup.xml", "<SystemSetup><Settings>" &
            String.Concat(items.Select(Function(kv) "<" & kv.Key & ">" & Security.SecurityElement.Escape(kv.Value) & "</" & kv.Key & ">")) &
            "</Settings></SystemSetup>")
    End Sub

    ''' <summary>Item n of the first row of an XML file beside the program, as the program reads it.</summary>
    Public Function XmlItem(ByVal name As String, ByVal n As Integer) As String
        Dim ds As New DataSet
        ds.ReadXml(Path.Combine(AppDir, name))
        Return CStr(ds.Tables(0).Rows(0).Item(n))
    End Function
End Module
