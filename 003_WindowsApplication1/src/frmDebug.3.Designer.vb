Partial Class frmDebug
    Inherits System.Windows.Forms.Form

End Class
