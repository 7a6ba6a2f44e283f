<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCapitalGain19
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
    Friend WithEvents txtTotalImprovement As System.Windows.Forms.TextBox
    Friend WithEvents btnCGOthers As System.Windows.Forms.Button
    Friend WithEvents txtTotalCGExempt As System.Windows.Forms.TextBox
    Friend WithEvents btnInvestmentCancel As System.Windows.Forms.Button
    Friend WithEvents btnImprovementCancel As System.Windows.Forms.Button
    Friend WithEvents btnDeemedCancel As System.Windows.Forms.Button
    Friend WithEvents cmsAddDel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtTotalExemption As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalInvestment As System.Windows.Forms.TextBox
    Friend WithEvents grbCrtl As System.Windows.Forms.GroupBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents btnSalary As System.Windows.Forms.Button
    Friend WithEvents btnHP As System.Windows.Forms.Button
    Friend WithEvents btnBusiness As System.Windows.Forms.Button
    Friend WithEvents btnCG As System.Windows.Forms.Button
    Friend WithEvents btnTaxDetails As System.Windows.Forms.Button
    Friend WithEvents btnDeduction As System.Windows.Forms.Button
    Friend WithEvents btnOS As System.Windows.Forms.Button
    Friend WithEvents sprCGSetOff As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCGSetOff_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents picNext As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents FormChangedComponent1 As WindowsApplication1.FormChangedComponent
    Friend WithEvents txtAgriLandExempt As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblBuyback As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtLanAcquir As System.Windows.Forms.TextBox
    Friend WithEvents txtBuyBcakShares As System.Windows.Forms.TextBox
    Friend WithEvents txtLTCGExemptCalculated As System.Windows.Forms.TextBox
    Friend WithEvents txt947Not111A As System.Windows.Forms.TextBox
    Friend WithEvents txt947111A As System.Windows.Forms.TextBox
    Friend WithEvents chkCGDetailsAnnux As System.Windows.Forms.CheckBox
    Friend WithEvents picExport As System.Windows.Forms.PictureBox
    Friend WithEvents picPrint As System.Windows.Forms.PictureBox
    Friend WithEvents PicPreview As System.Windows.Forms.PictureBox
    Friend WithEvents sprExcel As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprExcel_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents picPreviousData As System.Windows.Forms.PictureBox
    Friend WithEvents lnkExcel As System.Windows.Forms.LinkLabel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents grbDTAA As System.Windows.Forms.GroupBox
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
    Friend WithEvents picNew As System.Windows.Forms.PictureBox
    Friend WithEvents grbCGBuyer As System.Windows.Forms.GroupBox
    Friend WithEvents sprBuyer As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBuyer_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnBuyer As System.Windows.Forms.Button
    Friend WithEvents lblCOA As System.Windows.Forms.Label
    Friend WithEvents picExportExcel As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents chk112AFill As System.Windows.Forms.CheckBox
    Friend WithEvents btnExpand As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkAutoSalePrice As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents grbDeemedCapital As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As Label
    Friend WithEvents chk4Decimal As CheckBox

    Private i As Integer
    Private intAssetNo As Integer
    Private intExemptionSrNo As Integer
    Private intSaleIndex As Integer
    Private intPurchaseIndex As Integer
    Private strAssetType As String
    Private blnCGInfoChanged As String
    Private blnLongTerm As Boolean
    Private blnNext As Boolean
    Private blnBack As Boolean
    Private blnCntrl As Boolean
End Class
