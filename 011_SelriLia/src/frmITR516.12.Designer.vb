Partial Class frmITR516
    Inherits System.Windows.Forms.Form

    Friend WithEvents sprTDS16A As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTDS16A_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprAdvanceTax As FarPoint.Win.Spread.FpSpread

    Friend WithEvents sprAdvanceTax_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprITR2SchdFSI As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchdFSI_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprITR2SchdTR As FarPoint.Win.Spread.FpSpread

    Friend WithEvents sprITR2SchdTR_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprCurrYearSetoff As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCurrYearSetoff_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Label195 As System.Windows.Forms.Label
    Friend WithEvents Label208 As System.Windows.Forms.Label
    Friend WithEvents Label210 As System.Windows.Forms.Label
    Friend WithEvents cboFormType As System.Windows.Forms.ComboBox
    Friend WithEvents txtTotalDeduction As System.Windows.Forms.TextBox
    Friend WithEvents sprDeduction As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDeduction_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label211 As System.Windows.Forms.Label
    Friend WithEvents txtSITAXTotal As System.Windows.Forms.TextBox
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
    Friend WithEvents txtNoofBankAcc As System.Windows.Forms.TextBox
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents txtIFSC As System.Windows.Forms.TextBox
    Friend WithEvents Label216 As System.Windows.Forms.Label
    Friend WithEvents cboAccType As System.Windows.Forms.ComboBox
    Friend WithEvents Label217 As System.Windows.Forms.Label
    Friend WithEvents Label255 As System.Windows.Forms.Label
    Friend WithEvents Label256 As System.Windows.Forms.Label
    Friend WithEvents Label257 As System.Windows.Forms.Label
    Friend WithEvents txtBankAcNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label262 As System.Windows.Forms.Label
    Friend WithEvents Label258 As System.Windows.Forms.Label
    Friend WithEvents Label259 As System.Windows.Forms.Label
    Friend WithEvents Label260 As System.Windows.Forms.Label
    Friend WithEvents cboYNOutsideIndia As System.Windows.Forms.ComboBox
    Friend WithEvents Label261 As System.Windows.Forms.Label
    Friend WithEvents sprHouseProperty As FarPoint.Win.Spread.FpSpread
End Class
