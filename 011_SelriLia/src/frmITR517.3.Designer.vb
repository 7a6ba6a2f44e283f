Partial Class frmITR517
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "

    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtHPIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtSTCG15Per As System.Windows.Forms.TextBox
    Friend WithEvents txtSTCG30Per As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalSTCG As System.Windows.Forms.TextBox
    Friend WithEvents txtLTCG15Per As System.Windows.Forms.TextBox
    Friend WithEvents txtLTCG20Per As System.Windows.Forms.TextBox
    Friend WithEvents txtLTCG As System.Windows.Forms.TextBox
    Friend WithEvents txtCGIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtDeemedTot115JC As System.Windows.Forms.TextBox
    Friend WithEvents txtDeduction10A As System.Windows.Forms.TextBox
    Friend WithEvents txtDeductionChapVIA As System.Windows.Forms.TextBox
    Friend WithEvents txtDeductVIAII As System.Windows.Forms.TextBox
    Friend WithEvents txtDeductVIAI As System.Windows.Forms.TextBox
    Friend WithEvents Label248 As System.Windows.Forms.Label
    Friend WithEvents Label247 As System.Windows.Forms.Label
    Friend WithEvents Label246 As System.Windows.Forms.Label
    Friend WithEvents Label245 As System.Windows.Forms.Label
    Friend WithEvents txtLossesOfCrYear As System.Windows.Forms.TextBox
    Friend WithEvents txtAggregateIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txtAgriIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtSchSITotalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtBalanceTotalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtSplIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtGrossTotalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtBfLossesSetOff As System.Windows.Forms.TextBox
    Friend WithEvents txtBalanceAftSetOff As System.Windows.Forms.TextBox
    Friend WithEvents txtLossesOfCurrentYear As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalOtherSourceIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtRaceHorseIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtIncSplRate As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtOtherIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txtTaxPayable115JD As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtTaxPaid115JD As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents txtGrossTaxPayable As System.Windows.Forms.TextBox
    Friend WithEvents Label91 As System.Windows.Forms.Label
#End Region
End Class
