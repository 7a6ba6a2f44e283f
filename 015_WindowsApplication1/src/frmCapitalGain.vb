' Declares the designer-maintained part of a Windows Forms form. It holds WithEvents fields for
' the form's panels, group boxes, labels, text boxes, check boxes, buttons, picture boxes, link
' labels, tool strip and menu items. It also holds FarPoint Spread grids, each declared next to a
' SheetView field, and private fields for state shared by the form's methods. Because the controls
' are WithEvents, event procedures in other parts of the partial class can attach with Handles
' clauses. Those handlers follow whichever control instance is assigned to the field at the time.
' The numeric, Boolean and String state fields start at 0, False or Nothing until other code in
' the class sets them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets any code in the same assembly reach these controls, not only the form
    ''' itself. Assigning a new object to one of these WithEvents fields moves any Handles-bound
    ''' handlers to that new object.
    ''' </summary>
    Friend WithEvents pnlmain As System.Windows.Forms.Panel
    ''' <summary>
    ''' A Spread grid shows its data through SheetView objects, so each FpSpread field here is
    ''' paired with a SheetView field that gives code access to rows, columns and cells.
    ''' </summary>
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
    ''' <summary>
    ''' The tool strip and its buttons are separate fields, so the Click handler for each button can
    ''' be bound on its own.
    ''' </summary>
    Friend WithEvents TStButom As System.Windows.Forms.ToolStrip
    Friend WithEvents TsbComputation As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbReturn As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbTDS As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbNext As System.Windows.Forms.ToolStripButton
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
    ''' <summary>
    ''' These declarations use short type names, which compile only because System.Windows.Forms is
    ''' imported at file or project level.
    ''' </summary>
    Friend WithEvents chkAutoSalePrice As CheckBox
    Friend WithEvents Label15 As Label
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents grbDeemedCapital As Panel
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    ''' <summary>
    ''' Menu items are held as WithEvents fields, so their Click events can be handled directly in
    ''' the form.
    ''' </summary>
    Friend WithEvents mnuPTI As ToolStripMenuItem
    Friend WithEvents btn111ANotapp As Button
    Friend WithEvents btn111Aapp As Button
    Friend WithEvents mnuOpenPTI As ToolStripMenuItem
    Friend WithEvents HideColumnsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuShowHiddenColumn As ToolStripMenuItem
    Friend WithEvents mnuRoundOffAcquisitionCost As ToolStripMenuItem
    Friend WithEvents mnuRoundOffSTCG As ToolStripMenuItem
    Friend WithEvents lblInvestCost As Label
    Friend WithEvents mnuAddRows As ToolStripMenuItem
    Friend WithEvents mnuRefreshSTT As ToolStripMenuItem
    Friend WithEvents mnuCopyData As ToolStripMenuItem
    Friend WithEvents mnuInvestmentRowNo As ToolStripMenuItem
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label97 As Label
    Friend WithEvents Label98 As Label
    Friend WithEvents lblexempcalc As LinkLabel
    Friend WithEvents chkLTCG20 As CheckBox
    Friend WithEvents chkLTCG10 As CheckBox
    Friend WithEvents Label21 As Label
    Friend WithEvents mnuRoundOffsalesValueShare As ToolStripMenuItem
    Friend WithEvents RoundOffFairMarketValueToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents picExcel As PictureBox
    Friend WithEvents PicImportJson As PictureBox
    Friend WithEvents btnImpAISExcel As Button
    Friend WithEvents btnImpAISJson As Button

    ''' <summary>
    ''' Declared at class level, this counter is shared by every method of the form rather than
    ''' being local to one method.
    ''' </summary>
    Private i As Integer
    ''' <summary>
    ''' These integer position fields start at 0 and keep their values between event calls until
    ''' code in the class assigns them again.
    ''' </summary>
    Private intAssetNo As Integer
    Private intExemptionSrNo As Integer
    Private intSaleIndex As Integer
    Private intPurchaseIndex As Integer
    ''' <summary>
    ''' Holds Nothing until it is first assigned, so string comparisons made before then see an
    ''' unset value.
    ''' </summary>
    Private strAssetType As String
    Private blnCGInfoChanged As String
    ''' <summary>
    ''' Typed Boolean, so the field is False until it is set.
    ''' </summary>
    Private blnLongTerm As Boolean
    ''' <summary>
    ''' One As clause here gives all three names the Boolean type, and each starts as False.
    ''' </summary>
    Private blnNext, blnBack, blnCntrl As Boolean
    ''' <summary>
    ''' These two Double totals start at 0.0 and hold values that the class's own code assigns.
    ''' </summary>
    Private dblDeemedSTCG As Double
    Private dblDeemedLTCG As Double
    ''' <summary>
    ''' These Boolean flags start as False and persist for the life of the form instance.
    ''' </summary>
    Private blnImportExcel As Boolean
    Private blnFII As Boolean
    Private blnMaxi As Boolean
    Private blnFormLoad As Boolean
    Private blnfillfromAIS As Boolean
    ''' <summary>
    ''' Starts at 0.0 and, being a class field, keeps its last value across calls made on the same
    ''' form instance.
    ''' </summary>
    Private dblExemption54F As Double

End Class
