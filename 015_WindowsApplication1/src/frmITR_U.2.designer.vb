Partial Class frmITR_U
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sprTDS16ggg As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents mnuOption As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel4 As System.Windows.Forms.Panel

    Public Sub New()
        MyBase.New()

        'This method is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub
    Friend WithEvents Label280 As System.Windows.Forms.Label
    Friend WithEvents Label279 As System.Windows.Forms.Label
    Friend WithEvents PicFillFrmComputation As System.Windows.Forms.PictureBox
    Friend WithEvents PicSave As System.Windows.Forms.PictureBox
    Friend WithEvents sprSchBA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchBA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents Label283 As System.Windows.Forms.Label
    Friend WithEvents PicPreview As System.Windows.Forms.PictureBox
    Friend WithEvents btnReturnOfIncome As System.Windows.Forms.Button
    Friend WithEvents cboReturn As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents btnStatementOfIncome As System.Windows.Forms.Button
    Friend WithEvents ITRTab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents sprITRUReturn As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITRUReturn_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtAssesseeName As System.Windows.Forms.TextBox
    Friend WithEvents txtAadharId As System.Windows.Forms.TextBox
    Friend WithEvents txtAadharNo As System.Windows.Forms.TextBox
    Friend WithEvents txtITRUAck As System.Windows.Forms.TextBox
    Friend WithEvents cboITRUTaxReturn As System.Windows.Forms.ComboBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents cboITRUITRType As System.Windows.Forms.ComboBox
    Friend WithEvents cboITRUTaxcredit As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboITRUAssyr As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboITRUField139 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents ChkOtherRate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRateofTax As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRedTaxcredit As System.Windows.Forms.CheckBox
    Friend WithEvents ChkReduDepr As System.Windows.Forms.CheckBox
    Friend WithEvents ChkReducarfwd As System.Windows.Forms.CheckBox
    Friend WithEvents ChkHeadInc As System.Windows.Forms.CheckBox
    Friend WithEvents ChkIncnotRep As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRet As System.Windows.Forms.CheckBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents cboITRUpdatingInc As System.Windows.Forms.ComboBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents cboITRUfill139 As System.Windows.Forms.ComboBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents lblAdhar As System.Windows.Forms.Label
    Friend WithEvents txtPAN As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cboEmployerCategory As System.Windows.Forms.ComboBox
End Class
