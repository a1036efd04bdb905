Partial Class UserControl1
    Inherits System.Windows.Forms.UserControl

End Class
