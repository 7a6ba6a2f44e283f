Partial Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotalOthDonat80G As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalCashDonat80G As System.Windows.Forms.TextBox
    Friend WithEvents txtOthDonationD As System.Windows.Forms.TextBox
    Friend WithEvents txtCashDonationd As System.Windows.Forms.TextBox
    Friend WithEvents txtOthDonationC As System.Windows.Forms.TextBox
    Friend WithEvents txtCashDonationC As System.Windows.Forms.TextBox
    Friend WithEvents txtCashDonationB As System.Windows.Forms.TextBox
    Friend WithEvents txtOthDonationB As System.Windows.Forms.TextBox
    Friend WithEvents txtOthDonationA As System.Windows.Forms.TextBox
    Friend WithEvents txtCashDonationA As System.Windows.Forms.TextBox
    Friend WithEvents txtTotEligibleDonat80G As System.Windows.Forms.TextBox
    Friend WithEvents txtELgAmtDonationD As System.Windows.Forms.TextBox
    Friend WithEvents txtELgAmtDonationC As System.Windows.Forms.TextBox
    Friend WithEvents txtELgAmtDonationB As System.Windows.Forms.TextBox
    Friend WithEvents txtELgAmtDonationA As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalDonat80G As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtDonationD As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtDonationC As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtDonationB As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtDonationA As System.Windows.Forms.TextBox
    Friend WithEvents spr80GD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr80GC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr80GB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr80GA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents txt80GGAOthMode As System.Windows.Forms.TextBox
    Friend WithEvents txt80GGACash As System.Windows.Forms.TextBox
    Friend WithEvents txt80GGAEligibleDon As System.Windows.Forms.TextBox
    Friend WithEvents txt80GGADonation As System.Windows.Forms.TextBox
    Friend WithEvents spr80GGA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GGA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage

    Friend WithEvents mskITRUPAN As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents cboITRUITRType As System.Windows.Forms.ComboBox
    Friend WithEvents sprITRUReturn As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITRUReturn_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
