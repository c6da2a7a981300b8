''' <summary>
''' Form2 and Form3 set themselves up in Load, which never runs for a borrowed Panel1, so the page
''' opens each of them as a window of its own.
''' </summary>
Public Class frmGraph

    Private Sub btnWeatherGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeatherGraph.Click
        Dim graph As New Form2
        graph.Show()
    End Sub

    Private Sub btnMoistureGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoistureGraph.Click
        Dim graph As New Form3
        graph.Show()
    End Sub

End Class
