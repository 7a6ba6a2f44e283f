Partial Class frmAssesseeOthInfo
    Inherits System.Windows.Forms.Form

End Class
