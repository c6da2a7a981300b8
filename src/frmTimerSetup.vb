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

    ''' <summary>
    ''' Opens the plant species editor, where the monthly Ks values in ks.xml are edited.
    ''' </summary>
    Private Sub btnEditKs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditKs.Click
        frmPlantSpecies.Show()
    End Sub

    ''' <summary>
    ''' Opens each station's manual / extra run time and the seasonal adjustment, which that form
    ''' loads from and saves to TimerSetup.xml itself.
    ''' </summary>
    Private Sub btnManualTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManualTime.Click
        frmManualTime.Show()
    End Sub

    ''' <summary>
    ''' The wait window stays up while GetRainGaugeData polls the timer. That call shows RainGauge
    ''' with the results when the timer answers, and reports the failure when it does not.
    ''' </summary>
    Private Sub btnReadTimerStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadTimerStatus.Click
        frmReadRainGauge.Show()
        frmSystemSetup.GetRainGaugeData()
        frmReadRainGauge.Close()
    End Sub

    ''' <summary>
    ''' Reloading the page refills the Ks lists from ks.xml and selects each station's stored Ks
    ''' again.
    ''' </summary>
    Private Sub btnTestKsLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestKsLoad.Click
        UpDateTimerSetupForm()
    End Sub

End Class
