Partial Class FrmSetup
    Inherits System.Windows.Forms.Form

End Class
