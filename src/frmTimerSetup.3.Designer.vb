Partial Class frmTimerSetup
    Inherits System.Windows.Forms.Form

End Class
