''' <summary>
''' Closes the form when its save button is clicked; nothing is stored.
''' </summary>
Public Class RainGauge

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Close()
    End Sub

End Class
