Partial Class frmSchSH_AL
    Inherits System.Windows.Forms.Form

End Class
