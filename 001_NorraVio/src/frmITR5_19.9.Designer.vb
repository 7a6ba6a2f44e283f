Partial Class frmITR5_19
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "

    Friend WithEvents txtSchdSITotal As System.Windows.Forms.TextBox
    Friend WithEvents sprIncChargebleIT3 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprIncChargebleIT3_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents PicNonEReturnAckno As System.Windows.Forms.PictureBox
    Friend WithEvents cboFPI As System.Windows.Forms.ComboBox
    Friend WithEvents Label212 As System.Windows.Forms.Label
    Friend WithEvents txtSEBIRegNo As System.Windows.Forms.TextBox
    Friend WithEvents Label213 As System.Windows.Forms.Label
    Friend WithEvents Label214 As System.Windows.Forms.Label
    Friend WithEvents Label215 As System.Windows.Forms.Label
    Friend WithEvents sprSchBA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchBA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label258 As System.Windows.Forms.Label
    Friend WithEvents Label259 As System.Windows.Forms.Label
    Friend WithEvents Label260 As System.Windows.Forms.Label
    Friend WithEvents cboYNOutsideIndia As System.Windows.Forms.ComboBox
    Friend WithEvents Label261 As System.Windows.Forms.Label
    Friend WithEvents sprHouseProperty As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprHouseProperty_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnTenantDetails As System.Windows.Forms.Button
    Friend WithEvents grbTenant As System.Windows.Forms.GroupBox
    Friend WithEvents sprTenantDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTenantDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label278 As System.Windows.Forms.Label
    Friend WithEvents sprTDS26QB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTDS26QB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotalDeductionAllowable As System.Windows.Forms.TextBox
    Friend WithEvents txtNoticeNo As System.Windows.Forms.TextBox
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents sprValidation As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprValidation_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents mnuOption As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuInsertRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sprCGSetOffLOsses As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCGSetOffLOsses_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents TabPage19 As System.Windows.Forms.TabPage
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label187 As System.Windows.Forms.Label
#End Region
End Class
