Partial Class frmITR416
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Friend WithEvents sprITR2SchdTR As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchdTR_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label200 As System.Windows.Forms.Label
    Friend WithEvents Label198 As System.Windows.Forms.Label
    Friend WithEvents TabPage18 As System.Windows.Forms.TabPage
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
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents TabPage19 As System.Windows.Forms.TabPage
    Friend WithEvents sprSchAL As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchAL_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents cboSch5A As System.Windows.Forms.ComboBox
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label220 As System.Windows.Forms.Label
    Friend WithEvents sprITR2Sch5A As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2Sch5A_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents TabPage21 As System.Windows.Forms.TabPage
    Friend WithEvents Label197 As System.Windows.Forms.Label
    Friend WithEvents sprSCHAMT As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSCHAMT_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label199 As System.Windows.Forms.Label
    Friend WithEvents TabPage22 As System.Windows.Forms.TabPage
    Friend WithEvents spr80ICIE As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80ICIE_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label202 As System.Windows.Forms.Label
    Friend WithEvents Label204 As System.Windows.Forms.Label
#End Region
End Class
