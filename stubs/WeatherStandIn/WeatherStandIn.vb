' Stand-in for the weather program that ET Basic runs with the argument "i" (the System Setup
' page's weather program, TextBox1). The real program gathers yesterday's ETo and rain; this one
' looks up yesterday's row in readings.csv beside it (one row a day, "MM/dd/yyyy,ETo,rain,effRain,code",
' written by whoever runs it) and writes that row as data.txt beside it. With no row for yesterday
' it writes nothing and says so.
Module WeatherStandIn

    Function Main(ByVal args() As String) As Integer
        Dim folder As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
        Dim readings As String = IO.Path.Combine(folder, "readings.csv")
        Dim yesterday As String = Date.Today.AddDays(-1).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
        If IO.File.Exists(readings) Then
            For Each row As String In IO.File.ReadAllLines(readings)
                If row.Split(","c)(0) = yesterday Then
                    IO.File.WriteAllText(IO.Path.Combine(folder, "data.txt"), row & Environment.NewLine)
                    Console.WriteLine("data.txt <- " & row)
                    Return 0
                End If
            Next
        End If
        Console.WriteLine("No reading for " & yesterday & " in " & readings & ": data.txt not written.")
        Return 1
    End Function

End Module
