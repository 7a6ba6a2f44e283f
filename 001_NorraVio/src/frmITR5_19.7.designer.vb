Partial Class frmITR5_19
    Inherits System.Windows.Forms.Form

    Friend WithEvents sprITR2SchFAG As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAG_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents sprITR2SchFAF As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAF_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprITR2SchFAE As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAE_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprITR2SchFAD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprITR2SchFAC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprITR2SchFAB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchITR2FAA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchITR2FAA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents sprSetOffCY As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSetOffCY_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSetoffBfLosses As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSetoffBfLosses_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSch10AA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSch10AA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchUD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchUD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprBfCfLosses As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBfCfLosses_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr80GA As FarPoint.Win.Spread.FpSpread
End Class
