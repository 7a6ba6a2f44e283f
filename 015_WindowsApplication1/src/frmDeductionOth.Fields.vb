Partial Public Class frmDeductionOth
    Inherits System.Windows.Forms.Form

    ' Procedure name that the error handlers of frmDeductionOth.4.vb write to the error log.
    Dim strError As String
End Class
