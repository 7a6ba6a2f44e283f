Partial Class frmITR2
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents sprITR2SchFAF As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAF_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cboSch5A As System.Windows.Forms.ComboBox
    Friend WithEvents Label220 As System.Windows.Forms.Label
    Friend WithEvents sprITR2Sch5A As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2Sch5A_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grpITR2CoOwnProperty As System.Windows.Forms.GroupBox
End Class
