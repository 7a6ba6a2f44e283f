Partial Class frmITR3_19
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Friend WithEvents sprMinorIncome As FarPoint.Win.Spread.FpSpread
	Friend WithEvents sprMinorIncome_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents txtDividendExmptIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
	Friend WithEvents txtInterestExmptIncome As System.Windows.Forms.TextBox
	Friend WithEvents Label194 As System.Windows.Forms.Label
    Friend WithEvents Label193 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
	Friend WithEvents Label187 As System.Windows.Forms.Label
	Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
	Friend WithEvents txtTotalTCS As System.Windows.Forms.TextBox
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAdvanceTax As System.Windows.Forms.TextBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents txtTDS16A As System.Windows.Forms.TextBox
	Friend WithEvents Label196 As System.Windows.Forms.Label
	Friend WithEvents Label76 As System.Windows.Forms.Label
	Friend WithEvents txtIncChargableSal As System.Windows.Forms.TextBox
    Friend WithEvents sprTDS16A As FarPoint.Win.Spread.FpSpread
	Friend WithEvents sprTDS16A_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents txtTotalTDS16 As System.Windows.Forms.TextBox
	Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label195 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents sprTDS16 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents sprTDS16_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents sprAdvanceTax As FarPoint.Win.Spread.FpSpread
	Friend WithEvents sprAdvanceTax_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
	Friend WithEvents cboTR As System.Windows.Forms.ComboBox
	Friend WithEvents Label115 As System.Windows.Forms.Label
	Friend WithEvents Label219 As System.Windows.Forms.Label
	Friend WithEvents txtTotalTaxRefund As System.Windows.Forms.TextBox
	Friend WithEvents Label221 As System.Windows.Forms.Label
	Friend WithEvents Label218 As System.Windows.Forms.Label
	Friend WithEvents txtTxReliefUS90A As System.Windows.Forms.TextBox
	Friend WithEvents txtTotTaxOnFSI As System.Windows.Forms.TextBox
	Friend WithEvents Label114 As System.Windows.Forms.Label
	Friend WithEvents txtTotIncDTANotAppl As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents txtTotIncDTAAppl As System.Windows.Forms.TextBox
	Friend WithEvents sprITR2SchdTR As FarPoint.Win.Spread.FpSpread
	Friend WithEvents sprITR2SchdTR_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents Label200 As System.Windows.Forms.Label
	Friend WithEvents Label198 As System.Windows.Forms.Label
    Friend WithEvents TabPage18 As System.Windows.Forms.TabPage
    Friend WithEvents sprITR2SchFAF As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAF_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprITR2SchFAE As FarPoint.Win.Spread.FpSpread
#End Region
End Class
