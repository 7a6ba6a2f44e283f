Partial Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    Friend WithEvents pnlmain As System.Windows.Forms.Panel
    Friend WithEvents sprCapitalGain As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCapitalGain_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sprCapitalGainBreakUp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCapitalGainBreakUp_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtSTCGTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLTCGTotal As System.Windows.Forms.TextBox
    Friend WithEvents grbInvestment As System.Windows.Forms.GroupBox
    Friend WithEvents sprInvestment As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprInvestment_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnInvestment As System.Windows.Forms.Button
    Friend WithEvents sprInvestmentDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprInvestmentDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents chkMultipalExemption As System.Windows.Forms.CheckBox
    Friend WithEvents grbInvestmentDetails As System.Windows.Forms.GroupBox
    Friend WithEvents btnInvestmentOk As System.Windows.Forms.Button
    Friend WithEvents grbImprovement As System.Windows.Forms.GroupBox
    Friend WithEvents sprImprovement As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprImprovement_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnImprovement As System.Windows.Forms.Button
    Friend WithEvents sprDeemedCapitalGain As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDeemedCapitalGain_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDeemedLTCG As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDeemedSTCG As System.Windows.Forms.TextBox
    Friend WithEvents txtDeemedTotal As System.Windows.Forms.TextBox
    Friend WithEvents btnDeemedCapital As System.Windows.Forms.Button
    Friend WithEvents btnDeemedOK As System.Windows.Forms.Button
    Friend WithEvents grbOthers As System.Windows.Forms.GroupBox
    Friend WithEvents TStButom As System.Windows.Forms.ToolStrip
    Friend WithEvents TsbComputation As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbReturn As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbTDS As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbHome As System.Windows.Forms.ToolStripButton
End Class
