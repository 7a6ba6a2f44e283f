Partial Class frmITR_U
    Inherits System.Windows.Forms.Form

End Class
