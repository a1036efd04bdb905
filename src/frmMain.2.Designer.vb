Partial Class frmMain
    Inherits System.Windows.Forms.Form

End Class
