''' <summary>
''' Shown by RunIrrigationAlgorithm while it reads the weather and updates the moisture balance: a
''' title-only wait window like frmReadRainGauge.
''' </summary>
Public Class MessageForm
    Inherits frmReadRainGauge

    Public Sub New()
        Me.Text = "Running Irrigation Algorithm Please Wait ..."
    End Sub

End Class
