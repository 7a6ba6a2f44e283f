Partial Class frmITR3
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents txtOtherGrossIncome As System.Windows.Forms.TextBox
    Friend WithEvents sprCurrYearSetoff As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCurrYearSetoff_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSetoffBfLosses As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSetoffBfLosses_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotalDeduction As System.Windows.Forms.TextBox
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents sprDeduction As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDeduction_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprBfCfLosses As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBfCfLosses_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr80GB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr80GA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label184 As System.Windows.Forms.Label
    Friend WithEvents Label183 As System.Windows.Forms.Label
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents spr80GD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr80GC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotalDonations As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal80GD As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal80GC As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal80GB As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal80GA As System.Windows.Forms.TextBox
    Friend WithEvents sprMinorIncome As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprMinorIncome_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label194 As System.Windows.Forms.Label
    Friend WithEvents Label193 As System.Windows.Forms.Label
    Friend WithEvents Label188 As System.Windows.Forms.Label
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents txtOtherExemptIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtGrossAgri As System.Windows.Forms.TextBox
    Friend WithEvents txtLTCGExmptIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtDividendExmptIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtInterestExmptIncome As System.Windows.Forms.TextBox
    Friend WithEvents sprTDS16 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTDS16_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
