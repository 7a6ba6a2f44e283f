Partial Class frm10IEAReport
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents PanelYes As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TabForm10IEA As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents sprForm10IEA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprForm10IEA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Pnl10IEAReport As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnexport10IEA As System.Windows.Forms.Button
    Friend WithEvents btnReport10IEA As System.Windows.Forms.Button
    Friend WithEvents A As System.Windows.Forms.Label
    Friend WithEvents btnExport10IFA As System.Windows.Forms.Button
    Friend WithEvents btnGenerate10IFA As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents sprForm10IFA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprForm10IFA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnCopy10IEA As System.Windows.Forms.Button
    Friend WithEvents btncopy10IFA As System.Windows.Forms.Button
    Friend WithEvents PnlTaxRegime As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents btnCopydata As System.Windows.Forms.Button
    Friend WithEvents btnCloseData As System.Windows.Forms.Button
    Friend WithEvents LinkSave As System.Windows.Forms.LinkLabel
    Friend WithEvents btnSaveData As System.Windows.Forms.Button
    Friend WithEvents LinkUpload As System.Windows.Forms.LinkLabel
    Friend WithEvents cboAY2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAY1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Ack2 As System.Windows.Forms.TextBox
    Friend WithEvents mskDate2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Ack4 As System.Windows.Forms.TextBox
    Friend WithEvents mskDate4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cboYN4 As System.Windows.Forms.ComboBox
    Friend WithEvents Ack3 As System.Windows.Forms.TextBox
    Friend WithEvents mskDate3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents cboYN3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label197 As System.Windows.Forms.Label
    Friend WithEvents Label194 As System.Windows.Forms.Label
    Friend WithEvents cboYN2 As System.Windows.Forms.ComboBox
    Friend WithEvents Ack1 As System.Windows.Forms.TextBox
    Friend WithEvents mskDate1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cboYN1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
