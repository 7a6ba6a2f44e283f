Partial Class frmCapitalGain
    Inherits System.Windows.Forms.Form

End Class
