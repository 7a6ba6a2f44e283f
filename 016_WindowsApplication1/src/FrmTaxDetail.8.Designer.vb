Partial Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnRebate As System.Windows.Forms.Button
    Friend WithEvents grbRebate As System.Windows.Forms.GroupBox
    Friend WithEvents sprRebate As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprRebate_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnRelief As System.Windows.Forms.Button
    Friend WithEvents grbRelief As System.Windows.Forms.GroupBox
    Friend WithEvents sprReliefDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprReliefDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents chk234C As System.Windows.Forms.CheckBox
    Friend WithEvents chk234B As System.Windows.Forms.CheckBox
    Friend WithEvents chk234A As System.Windows.Forms.CheckBox
    Friend WithEvents spr234A As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr234A_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtTaxPaidBeforeSA As System.Windows.Forms.TextBox
    Friend WithEvents grbSelfAS As System.Windows.Forms.GroupBox
    Friend WithEvents sprTaxPaidBeforeSA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTaxPaidBeforeSA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnSelfAssessment As System.Windows.Forms.Button
    Friend WithEvents sprSATax As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSATax_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblInterestAsOnDate As System.Windows.Forms.Label
    Friend WithEvents txtSTCGNormal As System.Windows.Forms.TextBox
    Friend WithEvents txtSTCG30 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPt5 As System.Windows.Forms.Button
    Friend WithEvents btnPt4 As System.Windows.Forms.Button
    Friend WithEvents btnPt3 As System.Windows.Forms.Button
    Friend WithEvents btnPt2 As System.Windows.Forms.Button
    Friend WithEvents btnPt1 As System.Windows.Forms.Button
    Friend WithEvents btnForm10E As System.Windows.Forms.Button
    Friend WithEvents btnForm16 As System.Windows.Forms.Button
    Friend WithEvents btnChallan281 As System.Windows.Forms.Button
    Friend WithEvents btnChallan280 As System.Windows.Forms.Button
    Friend WithEvents btnReturnOfIncome As System.Windows.Forms.Button
    Friend WithEvents cboReturn As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSetoffB1 As System.Windows.Forms.Button
    Friend WithEvents btnB As System.Windows.Forms.Button
    Friend WithEvents btnM As System.Windows.Forms.Button
End Class
