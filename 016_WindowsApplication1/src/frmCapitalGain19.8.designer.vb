Partial Class frmCapitalGain19
    Inherits System.Windows.Forms.Form

End Class
