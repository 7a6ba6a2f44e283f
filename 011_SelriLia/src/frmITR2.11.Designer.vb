Partial Class frmITR2
    Inherits System.Windows.Forms.Form

    Friend WithEvents sprPTI_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchAL_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
