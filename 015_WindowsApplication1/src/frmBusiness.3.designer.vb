Partial Class frmBusiness
    Inherits System.Windows.Forms.Form

End Class
