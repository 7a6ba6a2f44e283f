Partial Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    Friend WithEvents pnlmain As Panel
    Friend WithEvents sprCapitalGain As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCapitalGain_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label1 As Label
    Friend WithEvents sprCapitalGainBreakUp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCapitalGainBreakUp_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel2 As Panel
    Friend WithEvents txtSTCGTotal As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtLTCGTotal As TextBox
    Friend WithEvents grbInvestment As GroupBox
    Friend WithEvents sprInvestment As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprInvestment_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnInvestment As Button
    Friend WithEvents sprInvestmentDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprInvestmentDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents chkMultipalExemption As CheckBox
    Friend WithEvents grbInvestmentDetails As GroupBox
    Friend WithEvents btnInvestmentOk As Button
    Friend WithEvents grbImprovement As GroupBox
    Friend WithEvents sprImprovement As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprImprovement_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnImprovement As Button
    Friend WithEvents sprDeemedCapitalGain As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDeemedCapitalGain_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label6 As Label
    Friend WithEvents txtDeemedLTCG As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtDeemedSTCG As TextBox
    Friend WithEvents txtDeemedTotal As TextBox
    Friend WithEvents btnDeemedCapital As Button
    Friend WithEvents btnDeemedOK As Button
    Friend WithEvents grbOthers As GroupBox
    Friend WithEvents TStButom As ToolStrip
    Friend WithEvents TsbComputation As ToolStripButton
    Friend WithEvents TsbReturn As ToolStripButton
    Friend WithEvents TsbTDS As ToolStripButton
End Class
