Partial Public Class frmTimerSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copy and Paste are kept mutually exclusive. After Copy only Paste can be pressed, and after
    ''' Paste only Copy, so the two clicks always alternate. These handlers change button state
    ''' only.
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        btnCopy.Enabled = False
        btnPaste.Enabled = True

        ' Flat style marks the button just used, which is also the disabled one. Set it together
        ' with Enabled so that look and state stay in step.
        btnCopy.FlatStyle = FlatStyle.Flat
        btnPaste.FlatStyle = FlatStyle.Standard
    End Sub

    ''' <summary>
    ''' This mirrors btnCopy_Click with every value swapped. A change to one handler must be made in
    ''' the other, or both buttons can end up enabled or both disabled.
    ''' </summary>
    Private Sub btnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaste.Click
        btnCopy.Enabled = True
        btnPaste.Enabled = False

        btnCopy.FlatStyle = FlatStyle.Standard
        btnPaste.FlatStyle = FlatStyle.Flat
    End Sub

End Class
