Partial Class frmITR1_19
    Inherits System.Windows.Forms.Form

    Private dtTaxDetails As System.Data.DataTable = New System.Data.DataTable()
    Private dtAssesseeInfo As System.Data.DataTable = New System.Data.DataTable()
    Private blnFormLoad As Boolean = False
    Private blnNonAck As Boolean = False
    Private intM As Integer = 0
    Private bw As System.ComponentModel.BackgroundWorker = New System.ComponentModel.BackgroundWorker()

    Public Sub New()
        InitializeComponent()
    End Sub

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
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txtTotAdvTxAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents sprTxPayment As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTxPayment_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotTaxDeductedFrmSal As System.Windows.Forms.TextBox
    Friend WithEvents mskNoticeDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents txtTaxPayableAfterRebate As System.Windows.Forms.TextBox
    Friend WithEvents txt87A As System.Windows.Forms.TextBox
    Friend WithEvents cboHPType As System.Windows.Forms.ComboBox
    Friend WithEvents txtDeduction As System.Windows.Forms.TextBox
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents txtPAN As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents txtVerificationPAN As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label289 As System.Windows.Forms.Label
    Friend WithEvents Label287 As System.Windows.Forms.Label
    Friend WithEvents Label286 As System.Windows.Forms.Label
    Friend WithEvents Label284 As System.Windows.Forms.Label
    Friend WithEvents Label283 As System.Windows.Forms.Label
    Friend WithEvents Label282 As System.Windows.Forms.Label
    Friend WithEvents Label281 As System.Windows.Forms.Label
    Friend WithEvents Label280 As System.Windows.Forms.Label
    Friend WithEvents Label279 As System.Windows.Forms.Label
    Friend WithEvents picValidateXML As System.Windows.Forms.PictureBox
    Friend WithEvents PicFillFrmComputation As System.Windows.Forms.PictureBox
    Friend WithEvents PicNonEReturnAckno As System.Windows.Forms.PictureBox
End Class
