Partial Public Class frm10BBAY2023
    Inherits System.Windows.Forms.Form

End Class
