Partial Class FrmOption
    Inherits System.Windows.Forms.Form

End Class
