Partial Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

    Friend WithEvents sprDTAA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDTAA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnDTAAOk As System.Windows.Forms.Button
    Friend WithEvents grbNonResident As System.Windows.Forms.GroupBox
    Friend WithEvents sprExchangeRate As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprExchangeRate_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnNonResidentOK As System.Windows.Forms.Button
    Friend WithEvents PicReferesh As System.Windows.Forms.PictureBox
    Friend WithEvents lnkCII As System.Windows.Forms.LinkLabel
    Friend WithEvents txt112A As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents grbCGBuyer As System.Windows.Forms.GroupBox
    Friend WithEvents sprBuyer As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBuyer_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnBuyer As System.Windows.Forms.Button
    Friend WithEvents picExportExcel As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnExpand As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkAutoSalePrice As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents grbDeemedCapital As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents mnuPTI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn111ANotapp As System.Windows.Forms.Button
    Friend WithEvents btn111Aapp As System.Windows.Forms.Button
    Friend WithEvents mnuOpenPTI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HideColumnsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowHiddenColumn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRoundOffAcquisitionCost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRoundOffSTCG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblInvestCost As System.Windows.Forms.Label
    Friend WithEvents mnuAddRows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRefreshSTT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopyData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvestmentRowNo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents lblexempcalc As System.Windows.Forms.LinkLabel
    Friend WithEvents chkLTCG20 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLTCG10 As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents mnuRoundOffsalesValueShare As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RoundOffFairMarketValueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picExcel As System.Windows.Forms.PictureBox
    Friend WithEvents PicImportJson As System.Windows.Forms.PictureBox
    Friend WithEvents btnImpAISExcel As System.Windows.Forms.Button

End Class
