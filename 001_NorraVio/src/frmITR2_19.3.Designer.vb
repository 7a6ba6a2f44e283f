Partial Class frmITR2_19
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents txtAmtDonationD As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtDonationC As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtDonationB As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtDonationA As System.Windows.Forms.TextBox
    Friend WithEvents sprMinorIncome As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprMinorIncome_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label194 As System.Windows.Forms.Label
    Friend WithEvents Label193 As System.Windows.Forms.Label
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents txtOtherExemptIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtGrossAgri As System.Windows.Forms.TextBox
    Friend WithEvents txtDividendExmptIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtInterestExmptIncome As System.Windows.Forms.TextBox
    Friend WithEvents sprTDS16 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTDS16_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprAdvanceTax As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAdvanceTax_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotalTDS16 As System.Windows.Forms.TextBox
    Friend WithEvents Label195 As System.Windows.Forms.Label
    Friend WithEvents txtTDS16A As System.Windows.Forms.TextBox
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents sprTDS16A As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTDS16A_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtELgAmtDonationA As System.Windows.Forms.TextBox
    Friend WithEvents txtELgAmtDonationD As System.Windows.Forms.TextBox
End Class
