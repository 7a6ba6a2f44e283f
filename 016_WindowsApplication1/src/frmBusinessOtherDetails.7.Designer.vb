Partial Class frmBusinessOtherDetails
    Inherits System.Windows.Forms.Form

End Class
