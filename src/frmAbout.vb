''' <summary>
''' Shows the application's version in lblVersion, which is set only after InitializeComponent has
''' created the label.
''' </summary>
Public Class frmAbout

    Public Sub New()
        InitializeComponent()
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString
    End Sub

End Class
