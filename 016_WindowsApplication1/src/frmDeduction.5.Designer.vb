Partial Class frmDeduction
    Inherits System.Windows.Forms.Form

    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents btnBfLosses As System.Windows.Forms.Button
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents pnlSetoff As System.Windows.Forms.Panel
    Friend WithEvents btnDeduction As System.Windows.Forms.Button
    Friend WithEvents sprPrevLossSetOff As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPrevLossSetOff_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents chkAutoBFSetOff As System.Windows.Forms.CheckBox
    Friend WithEvents sprCurrLosses As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCurrLosses_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents chkAutoCurrSetoff As System.Windows.Forms.CheckBox
    Friend WithEvents pnlDeduction As System.Windows.Forms.Panel
    Friend WithEvents sprDeduction As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDeduction_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtDeductibleAmtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSetoff As System.Windows.Forms.Button
    Friend WithEvents pnlBfLosses As System.Windows.Forms.Panel
    Friend WithEvents txtHPLoss As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherLoss As System.Windows.Forms.TextBox
    Friend WithEvents txtBussLoss As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtOtherLossCF As System.Windows.Forms.TextBox
    Friend WithEvents txtBussLossCF As System.Windows.Forms.TextBox
    Friend WithEvents txtHPLossCF As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtGrossTotalIncome As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TsbTDS As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbComputation As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbReturn As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbHome As System.Windows.Forms.ToolStripButton
    Friend WithEvents sprBfLosses As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBfLosses_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTotalBuss As System.Windows.Forms.TextBox
    Friend WithEvents txtDep As System.Windows.Forms.TextBox
    Friend WithEvents txtCapital As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sprDepreciation As FarPoint.Win.Spread.FpSpread

End Class
