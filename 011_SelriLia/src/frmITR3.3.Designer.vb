Partial Class frmITR3
    Inherits System.Windows.Forms.Form

    Friend WithEvents sprAdvanceTax As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAdvanceTax_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotalTDS16 As System.Windows.Forms.TextBox
    Friend WithEvents Label195 As System.Windows.Forms.Label
    Friend WithEvents txtTDS16A As System.Windows.Forms.TextBox
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents sprTDS16A As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTDS16A_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtElgAmtTotal80GA As System.Windows.Forms.TextBox
    Friend WithEvents txtElgAmtTotal80GD As System.Windows.Forms.TextBox
    Friend WithEvents txtElgAmtTotal80GC As System.Windows.Forms.TextBox
    Friend WithEvents txtElgAmtTotal80GB As System.Windows.Forms.TextBox
    Friend WithEvents sprIncChargebleIT3 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprIncChargebleIT3_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtISchEITotal As System.Windows.Forms.TextBox
    Friend WithEvents txtSchdSITotal As System.Windows.Forms.TextBox
    Friend WithEvents sprITR2SchdFSI As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchdFSI_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotIncDTANotAppl As System.Windows.Forms.TextBox
    Friend WithEvents txtTotIncDTAAppl As System.Windows.Forms.TextBox
    Friend WithEvents sprSchdT As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchdTR_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprITR2SchdTR As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchITR2FAA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchITR2FAA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprITR2SchFAB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprITR2SchFAC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprITR2SchFAD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprITR2SchFAE As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAE_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
