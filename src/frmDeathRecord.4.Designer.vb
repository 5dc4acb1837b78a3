Partial Class frmDeathRecord
    Inherits System.Windows.Forms.Form

End Class
