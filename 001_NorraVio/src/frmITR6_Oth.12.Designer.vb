Partial Class frmITR6_Oth
    Inherits System.Windows.Forms.Form

End Class
