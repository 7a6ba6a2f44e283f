Partial Class frmChallan280
    Inherits System.Windows.Forms.Form

    'The challan 280 form in its plainest working form: the fields that the advance tax, tax details and
    'web screens fill before they show it (its own files are not part of the program).
    Private components As System.ComponentModel.IContainer
    Friend WithEvents txtPAN As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtPAN As System.Windows.Forms.Label
    Friend WithEvents cboAY As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboAY As System.Windows.Forms.Label
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtAddress1 As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtAddress2 As System.Windows.Forms.Label
    Friend WithEvents txtAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtAddress3 As System.Windows.Forms.Label
    Friend WithEvents txtAddress4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtAddress4 As System.Windows.Forms.Label
    Friend WithEvents txtAddress5 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtAddress5 As System.Windows.Forms.Label
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboState As System.Windows.Forms.Label
    Friend WithEvents txtPIN As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtPIN As System.Windows.Forms.Label
    Friend WithEvents txtEmailID As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtEmailID As System.Windows.Forms.Label
    Friend WithEvents txtMobileNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtMobileNo As System.Windows.Forms.Label
    Friend WithEvents rdoCorpTax As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDomestic As System.Windows.Forms.RadioButton
    Friend WithEvents rdoUnitHolder As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAdvTx As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSelfAssessTax As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRegAssessmentTax As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSurtax As System.Windows.Forms.RadioButton
    Friend WithEvents txtInstallment As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtInstallment As System.Windows.Forms.Label
    Friend WithEvents txtTax As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtTax As System.Windows.Forms.Label
    Friend WithEvents txtSurcharge As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtSurcharge As System.Windows.Forms.Label
    Friend WithEvents txtEC As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtEC As System.Windows.Forms.Label
    Friend WithEvents txtInterest As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtInterest As System.Windows.Forms.Label
    Friend WithEvents txtPenalty As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtPenalty As System.Windows.Forms.Label
    Friend WithEvents txtOther As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtOther As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtPAN = New System.Windows.Forms.TextBox()
        Me.lbl_txtPAN = New System.Windows.Forms.Label()
        Me.cboAY = New System.Windows.Forms.ComboBox()
        Me.lbl_cboAY = New System.Windows.Forms.Label()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.lbl_txtAddress1 = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.lbl_txtAddress2 = New System.Windows.Forms.Label()
        Me.txtAddress3 = New System.Windows.Forms.TextBox()
        Me.lbl_txtAddress3 = New System.Windows.Forms.Label()
        Me.txtAddress4 = New System.Windows.Forms.TextBox()
        Me.lbl_txtAddress4 = New System.Windows.Forms.Label()
        Me.txtAddress5 = New System.Windows.Forms.TextBox()
        Me.lbl_txtAddress5 = New System.Windows.Forms.Label()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.lbl_cboState = New System.Windows.Forms.Label()
        Me.txtPIN = New System.Windows.Forms.TextBox()
        Me.lbl_txtPIN = New System.Windows.Forms.Label()
        Me.txtEmailID = New System.Windows.Forms.TextBox()
        Me.lbl_txtEmailID = New System.Windows.Forms.Label()
        Me.txtMobileNo = New System.Windows.Forms.TextBox()
        Me.lbl_txtMobileNo = New System.Windows.Forms.Label()
        Me.rdoCorpTax = New System.Windows.Forms.RadioButton()
        Me.rdoDomestic = New System.Windows.Forms.RadioButton()
        Me.rdoUnitHolder = New System.Windows.Forms.RadioButton()
        Me.rdoAdvTx = New System.Windows.Forms.RadioButton()
        Me.rdoSelfAssessTax = New System.Windows.Forms.RadioButton()
        Me.rdoRegAssessmentTax = New System.Windows.Forms.RadioButton()
        Me.rdoSurtax = New System.Windows.Forms.RadioButton()
        Me.txtInstallment = New System.Windows.Forms.TextBox()
        Me.lbl_txtInstallment = New System.Windows.Forms.Label()
        Me.txtTax = New System.Windows.Forms.TextBox()
        Me.lbl_txtTax = New System.Windows.Forms.Label()
        Me.txtSurcharge = New System.Windows.Forms.TextBox()
        Me.lbl_txtSurcharge = New System.Windows.Forms.Label()
        Me.txtEC = New System.Windows.Forms.TextBox()
        Me.lbl_txtEC = New System.Windows.Forms.Label()
        Me.txtInterest = New System.Windows.Forms.TextBox()
        Me.lbl_txtInterest = New System.Windows.Forms.Label()
        Me.txtPenalty = New System.Windows.Forms.TextBox()
        Me.lbl_txtPenalty = New System.Windows.Forms.Label()
        Me.txtOther = New System.Windows.Forms.TextBox()
        Me.lbl_txtOther = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lbl_txtPAN.Location = New System.Drawing.Point(10, 13)
        Me.lbl_txtPAN.Name = "lbl_txtPAN"
        Me.lbl_txtPAN.Size = New System.Drawing.Size(120, 18)
        Me.lbl_txtPAN.Text = "PAN"
        Me.txtPAN.Location = New System.Drawing.Point(132, 10)
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.Size = New System.Drawing.Size(150, 22)
        Me.lbl_cboAY.Location = New System.Drawing.Point(300, 13)
        Me.lbl_cboAY.Name = "lbl_cboAY"
        Me.lbl_cboAY.Size = New System.Drawing.Size(120, 18)
        Me.lbl_cboAY.Text = "Assessment Year"
        Me.cboAY.Location = New System.Drawing.Point(422, 10)
        Me.cboAY.Name = "cboAY"
        Me.cboAY.Size = New System.Drawing.Size(150, 22)
        Me.cboAY.Items.AddRange(New Object() {"2024-25", "2025-26", "2026-27"})
        Me.lbl_txtAddress1.Location = New System.Drawing.Point(10, 41)
        Me.lbl_txtAddress1.Name = "lbl_txtAddress1"
        Me.lbl_txtAddress1.Size = New System.Drawing.Size(120, 18)
        Me.lbl_txtAddress1.Text = "Flat / Door"
        Me.txtAddress1.Location = New System.Drawing.Point(132, 38)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtAddress2.Location = New System.Drawing.Point(300, 41)
        Me.lbl_txtAddress2.Name = "lbl_txtAddress2"
        Me.lbl_txtAddress2.Size = New System.Drawing.Size(120, 18)
        Me.lbl_txtAddress2.Text = "Premises"
        Me.txtAddress2.Location = New System.Drawing.Point(422, 38)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtAddress3.Location = New System.Drawing.Point(10, 69)
        Me.lbl_txtAddress3.Name = "lbl_txtAddress3"
        Me.lbl_txtAddress3.Size = New System.Drawing.Size(120, 18)
        Me.lbl_txtAddress3.Text = "Road / Street"
        Me.txtAddress3.Location = New System.Drawing.Point(132, 66)
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtAddress4.Location = New System.Drawing.Point(300, 69)
        Me.lbl_txtAddress4.Name = "lbl_txtAddress4"
        Me.lbl_txtAddress4.Size = New System.Drawing.Size(120, 18)
        Me.lbl_txtAddress4.Text = "Area"
        Me.txtAddress4.Location = New System.Drawing.Point(422, 66)
        Me.txtAddress4.Name = "txtAddress4"
        Me.txtAddress4.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtAddress5.Location = New System.Drawing.Point(10, 97)
        Me.lbl_txtAddress5.Name = "lbl_txtAddress5"
        Me.lbl_txtAddress5.Size = New System.Drawing.Size(120, 18)
        Me.lbl_txtAddress5.Text = "Town / City"
        Me.txtAddress5.Location = New System.Drawing.Point(132, 94)
        Me.txtAddress5.Name = "txtAddress5"
        Me.txtAddress5.Size = New System.Drawing.Size(150, 22)
        Me.lbl_cboState.Location = New System.Drawing.Point(300, 97)
        Me.lbl_cboState.Name = "lbl_cboState"
        Me.lbl_cboState.Size = New System.Drawing.Size(120, 18)
        Me.lbl_cboState.Text = "State"
        Me.cboState.Location = New System.Drawing.Point(422, 94)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtPIN.Location = New System.Drawing.Point(10, 125)
        Me.lbl_txtPIN.Name = "lbl_txtPIN"
        Me.lbl_txtPIN.Size = New System.Drawing.Size(120, 18)
        Me.lbl_txtPIN.Text = "PIN"
        Me.txtPIN.Location = New System.Drawing.Point(132, 122)
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtEmailID.Location = New System.Drawing.Point(300, 125)
        Me.lbl_txtEmailID.Name = "lbl_txtEmailID"
        Me.lbl_txtEmailID.Size = New System.Drawing.Size(120, 18)
        Me.lbl_txtEmailID.Text = "e-Mail"
        Me.txtEmailID.Location = New System.Drawing.Point(422, 122)
        Me.txtEmailID.Name = "txtEmailID"
        Me.txtEmailID.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtMobileNo.Location = New System.Drawing.Point(10, 153)
        Me.lbl_txtMobileNo.Name = "lbl_txtMobileNo"
        Me.lbl_txtMobileNo.Size = New System.Drawing.Size(120, 18)
        Me.lbl_txtMobileNo.Text = "Mobile"
        Me.txtMobileNo.Location = New System.Drawing.Point(132, 150)
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.Size = New System.Drawing.Size(150, 22)
        Me.rdoCorpTax.Location = New System.Drawing.Point(300, 150)
        Me.rdoCorpTax.Name = "rdoCorpTax"
        Me.rdoCorpTax.Size = New System.Drawing.Size(270, 24)
        Me.rdoCorpTax.Text = "(0020) Companies"
        Me.rdoDomestic.Location = New System.Drawing.Point(10, 178)
        Me.rdoDomestic.Name = "rdoDomestic"
        Me.rdoDomestic.Size = New System.Drawing.Size(270, 24)
        Me.rdoDomestic.Text = "Domestic company"
        Me.rdoUnitHolder.Location = New System.Drawing.Point(300, 178)
        Me.rdoUnitHolder.Name = "rdoUnitHolder"
        Me.rdoUnitHolder.Size = New System.Drawing.Size(270, 24)
        Me.rdoUnitHolder.Text = "(0021) Other than companies"
        Me.rdoAdvTx.Location = New System.Drawing.Point(10, 206)
        Me.rdoAdvTx.Name = "rdoAdvTx"
        Me.rdoAdvTx.Size = New System.Drawing.Size(270, 24)
        Me.rdoAdvTx.Text = "(100) Advance Tax"
        Me.rdoSelfAssessTax.Location = New System.Drawing.Point(300, 206)
        Me.rdoSelfAssessTax.Name = "rdoSelfAssessTax"
        Me.rdoSelfAssessTax.Size = New System.Drawing.Size(270, 24)
        Me.rdoSelfAssessTax.Text = "(300) Self Assessment Tax"
        Me.rdoRegAssessmentTax.Location = New System.Drawing.Point(10, 234)
        Me.rdoRegAssessmentTax.Name = "rdoRegAssessmentTax"
        Me.rdoRegAssessmentTax.Size = New System.Drawing.Size(270, 24)
        Me.rdoRegAssessmentTax.Text = "(400) Tax on Regular Assessment"
        Me.rdoSurtax.Location = New System.Drawing.Point(300, 234)
        Me.rdoSurtax.Name = "rdoSurtax"
        Me.rdoSurtax.Size = New System.Drawing.Size(270, 24)
        Me.rdoSurtax.Text = "(102) Surtax"
        Me.lbl_txtInstallment.Location = New System.Drawing.Point(10, 265)
        Me.lbl_txtInstallment.Name = "lbl_txtInstallment"
        Me.lbl_txtInstallment.Size = New System.Drawing.Size(120, 18)
        Me.lbl_txtInstallment.Text = "Instalment"
        Me.txtInstallment.Location = New System.Drawing.Point(132, 262)
        Me.txtInstallment.Name = "txtInstallment"
        Me.txtInstallment.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtTax.Location = New System.Drawing.Point(300, 265)
        Me.lbl_txtTax.Name = "lbl_txtTax"
        Me.lbl_txtTax.Size = New System.Drawing.Size(120, 18)
        Me.lbl_txtTax.Text = "Income Tax"
        Me.txtTax.Location = New System.Drawing.Point(422, 262)
        Me.txtTax.Name = "txtTax"
        Me.txtTax.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtSurcharge.Location = New System.Drawing.Point(10, 293)
        Me.lbl_txtSurcharge.Name = "lbl_txtSurcharge"
        Me.lbl_txtSurcharge.Size = New System.Drawing.Size(120, 18)
        Me.lbl_txtSurcharge.Text = "Surcharge"
        Me.txtSurcharge.Location = New System.Drawing.Point(132, 290)
        Me.txtSurcharge.Name = "txtSurcharge"
        Me.txtSurcharge.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtEC.Location = New System.Drawing.Point(300, 293)
        Me.lbl_txtEC.Name = "lbl_txtEC"
        Me.lbl_txtEC.Size = New System.Drawing.Size(120, 18)
        Me.lbl_txtEC.Text = "Education Cess"
        Me.txtEC.Location = New System.Drawing.Point(422, 290)
        Me.txtEC.Name = "txtEC"
        Me.txtEC.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtInterest.Location = New System.Drawing.Point(10, 321)
        Me.lbl_txtInterest.Name = "lbl_txtInterest"
        Me.lbl_txtInterest.Size = New System.Drawing.Size(120, 18)
        Me.lbl_txtInterest.Text = "Interest"
        Me.txtInterest.Location = New System.Drawing.Point(132, 318)
        Me.txtInterest.Name = "txtInterest"
        Me.txtInterest.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtPenalty.Location = New System.Drawing.Point(300, 321)
        Me.lbl_txtPenalty.Name = "lbl_txtPenalty"
        Me.lbl_txtPenalty.Size = New System.Drawing.Size(120, 18)
        Me.lbl_txtPenalty.Text = "Penalty"
        Me.txtPenalty.Location = New System.Drawing.Point(422, 318)
        Me.txtPenalty.Name = "txtPenalty"
        Me.txtPenalty.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtOther.Location = New System.Drawing.Point(10, 349)
        Me.lbl_txtOther.Name = "lbl_txtOther"
        Me.lbl_txtOther.Size = New System.Drawing.Size(120, 18)
        Me.lbl_txtOther.Text = "Others"
        Me.txtOther.Location = New System.Drawing.Point(132, 346)
        Me.txtOther.Name = "txtOther"
        Me.txtOther.Size = New System.Drawing.Size(150, 22)
        Me.btnClose.Location = New System.Drawing.Point(300, 346)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(270, 24)
        Me.btnClose.Text = "Close"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl_txtPAN, Me.txtPAN, Me.lbl_cboAY, Me.cboAY, Me.lbl_txtAddress1, Me.txtAddress1, Me.lbl_txtAddress2, Me.txtAddress2, Me.lbl_txtAddress3, Me.txtAddress3, Me.lbl_txtAddress4, Me.txtAddress4, Me.lbl_txtAddress5, Me.txtAddress5, Me.lbl_cboState, Me.cboState, Me.lbl_txtPIN, Me.txtPIN, Me.lbl_txtEmailID, Me.txtEmailID, Me.lbl_txtMobileNo, Me.txtMobileNo, Me.rdoCorpTax, Me.rdoDomestic, Me.rdoUnitHolder, Me.rdoAdvTx, Me.rdoSelfAssessTax, Me.rdoRegAssessmentTax, Me.rdoSurtax, Me.lbl_txtInstallment, Me.txtInstallment, Me.lbl_txtTax, Me.txtTax, Me.lbl_txtSurcharge, Me.txtSurcharge, Me.lbl_txtEC, Me.txtEC, Me.lbl_txtInterest, Me.txtInterest, Me.lbl_txtPenalty, Me.txtPenalty, Me.lbl_txtOther, Me.txtOther, Me.btnClose})
        Me.ClientSize = New System.Drawing.Size(600, 394)
        Me.Name = "frmChallan280"
        Me.Text = "Challan No./ITNS 280"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    End Sub
End Class
