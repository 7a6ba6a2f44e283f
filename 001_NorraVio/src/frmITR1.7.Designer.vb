Partial Class frmITR1
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuOption As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuInsertRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents sprTDS16AB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTDS16AB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTaxPayable As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalTaxPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtSATaxPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtTDSPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtAdvTaxPaid As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtTotAmtClaimed As System.Windows.Forms.TextBox
    Friend WithEvents txtTotTaxDctdOthThanSal As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents sprTDS16A As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTDS16A_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtRefund As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txtTotAdvTxAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents sprTxPayment As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTxPayment_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotTaxDeductedFrmSal As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents mskNoticeDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents txtTaxPayableAfterRebate As System.Windows.Forms.TextBox
    Friend WithEvents txt87A As System.Windows.Forms.TextBox
    Friend WithEvents cboHPType As System.Windows.Forms.ComboBox
    Friend WithEvents txtDeduction As System.Windows.Forms.TextBox
    Friend WithEvents txtExmtAgri As System.Windows.Forms.TextBox
    Friend WithEvents lblExempt As System.Windows.Forms.Label
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents txtPAN As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents txtVerificationPAN As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskSpousePAN As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label

    Public Sub New()
        dtTaxDetails = New DataTable()
        dtAssesseeInfo = New DataTable()
        blnFormLoad = False
        blnNonAck = False
        bw = New System.ComponentModel.BackgroundWorker()
        InitializeComponent()
    End Sub

    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label289 As System.Windows.Forms.Label
    Friend WithEvents Label287 As System.Windows.Forms.Label
    Friend WithEvents Label286 As System.Windows.Forms.Label
    Friend WithEvents Label284 As System.Windows.Forms.Label
    Friend WithEvents Label283 As System.Windows.Forms.Label
    Friend WithEvents Label282 As System.Windows.Forms.Label
End Class
