Partial Class frmITR616
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents spr80GD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotal80GA As System.Windows.Forms.TextBox
    Friend WithEvents spr80GC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents spr80GB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label184 As System.Windows.Forms.Label
    Friend WithEvents txtTotal80GB As System.Windows.Forms.TextBox
    Friend WithEvents Label183 As System.Windows.Forms.Label
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents TabPage22 As System.Windows.Forms.TabPage
    Friend WithEvents Label264 As System.Windows.Forms.Label
    Friend WithEvents sprSch80IA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSch80IA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label263 As System.Windows.Forms.Label
    Friend WithEvents sprSch80IB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSch80IB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr80ICIE As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80ICIE_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label202 As System.Windows.Forms.Label
    Friend WithEvents Label176 As System.Windows.Forms.Label
    Friend WithEvents TabPage21 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents txtISchEITotal As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents txtOtherExemptIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents txtGrossAgri As System.Windows.Forms.TextBox
    Friend WithEvents txtLTCGExmptIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtDividendExmptIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtInterestExmptIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label194 As System.Windows.Forms.Label
    Friend WithEvents Label193 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label189 As System.Windows.Forms.Label
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents Label188 As System.Windows.Forms.Label
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage

    Friend WithEvents txtSellerTDS As System.Windows.Forms.TextBox
    Friend WithEvents Label277 As System.Windows.Forms.Label
    Friend WithEvents sprTCS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTCS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotalTCS As System.Windows.Forms.TextBox
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAdvanceTax As System.Windows.Forms.TextBox
    Friend WithEvents txtTDS16A As System.Windows.Forms.TextBox
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents sprTDS16A As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTDS16A_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents sprAdvanceTax As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAdvanceTax_Sheet1 As FarPoint.Win.Spread.SheetView

End Class
