''' <summary>
''' Shown by RunIrrigationAlgorithm while it builds programs A, B and C and sends them to the timer:
''' a title-only wait window like frmReadRainGauge.
''' </summary>
Public Class MessageForm2
    Inherits frmReadRainGauge

    Public Sub New()
        Me.Text = "Building Schedules And Sending Them To The Timer Please Wait ..."
    End Sub

End Class
