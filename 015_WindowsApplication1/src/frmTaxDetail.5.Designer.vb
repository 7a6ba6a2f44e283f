Partial Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaxDetail))
        Me.grbTaxCredit115JAA.TabIndex = 12
        Me.grbTaxCredit115JAA.TabStop = False
        Me.grbTaxCredit115JAA.Text = "AOP (Trust)"
        Me.grbTaxCredit115JAA.Visible = False
        '
        'txtAOPTrustTotalAdjustment
        '
        Me.txtAOPTrustTotalAdjustment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAOPTrustTotalAdjustment.Location = New System.Drawing.Point(375, 49)
        Me.txtAOPTrustTotalAdjustment.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAOPTrustTotalAdjustment.Name = "txtAOPTrustTotalAdjustment"
        Me.txtAOPTrustTotalAdjustment.Size = New System.Drawing.Size(118, 24)
        Me.txtAOPTrustTotalAdjustment.TabIndex = 98
        Me.txtAOPTrustTotalAdjustment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnUtilisationFund
        '
        Me.btnUtilisationFund.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUtilisationFund.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUtilisationFund.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUtilisationFund.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUtilisationFund.Location = New System.Drawing.Point(8, 46)
        Me.btnUtilisationFund.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUtilisationFund.Name = "btnUtilisationFund"
        Me.btnUtilisationFund.Size = New System.Drawing.Size(152, 30)
        Me.btnUtilisationFund.TabIndex = 97
        Me.btnUtilisationFund.Text = "Trust Details"
        Me.btnUtilisationFund.UseVisualStyleBackColor = True
        '
        'chkAOPMaxMarginalRate
        '
        Me.chkAOPMaxMarginalRate.AutoSize = True
        Me.chkAOPMaxMarginalRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkAOPMaxMarginalRate.Location = New System.Drawing.Point(9, 21)
        Me.chkAOPMaxMarginalRate.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAOPMaxMarginalRate.Name = "chkAOPMaxMarginalRate"
        Me.chkAOPMaxMarginalRate.Size = New System.Drawing.Size(328, 24)
        Me.chkAOPMaxMarginalRate.TabIndex = 96
        Me.chkAOPMaxMarginalRate.Text = "Taxable at Max. Marginal Rate (Income)"
        Me.chkAOPMaxMarginalRate.UseVisualStyleBackColor = True
        '
        'txtMaxMarginalIncome
        '
        Me.txtMaxMarginalIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaxMarginalIncome.Location = New System.Drawing.Point(375, 20)
        Me.txtMaxMarginalIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMaxMarginalIncome.Name = "txtMaxMarginalIncome"
        Me.txtMaxMarginalIncome.Size = New System.Drawing.Size(118, 24)
        Me.txtMaxMarginalIncome.TabIndex = 32
        Me.txtMaxMarginalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PicPYTaxDetail)
        Me.GroupBox2.Controls.Add(Me.LinkLabel5)
        Me.GroupBox2.Controls.Add(Me.lnkTaxrate)
        Me.GroupBox2.Controls.Add(Me.picNewRegime)
        Me.GroupBox2.Controls.Add(Me.btnAgriculture)
        Me.GroupBox2.Controls.Add(Me.txtAgriIncome)
        Me.GroupBox2.Controls.Add(Me.txtLTCG)
        Me.GroupBox2.Controls.Add(Me.txtIncome)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(517, 117)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Income Details (After Set off)"
        '
        'PicPYTaxDetail
        '
        Me.PicPYTaxDetail.BackgroundImage = My.Resources.Resources.PreData2
        Me.PicPYTaxDetail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicPYTaxDetail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPYTaxDetail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicPYTaxDetail.Location = New System.Drawing.Point(223, 23)
        Me.PicPYTaxDetail.Margin = New System.Windows.Forms.Padding(4)
        Me.PicPYTaxDetail.Name = "PicPYTaxDetail"
        Me.PicPYTaxDetail.Size = New System.Drawing.Size(54, 24)
        Me.PicPYTaxDetail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicPYTaxDetail.TabIndex = 431
        Me.PicPYTaxDetail.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicPYTaxDetail, "Compare to Previous Year Tax Details")
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel5.Location = New System.Drawing.Point(482, 28)
        Me.LinkLabel5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(31, 17)
        Me.LinkLabel5.TabIndex = 430
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "Cal"
        Me.ToolTip1.SetToolTip(Me.LinkLabel5, "Tax Calculator – Old Regime vis-à-vis New Regime as updated by Finance Act, 2023")
        Me.LinkLabel5.Visible = False
        '
        'lnkTaxrate
        '
        Me.lnkTaxrate.AutoSize = True
        Me.lnkTaxrate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkTaxrate.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkTaxrate.Location = New System.Drawing.Point(165, 54)
        Me.lnkTaxrate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkTaxrate.Name = "lnkTaxrate"
        Me.lnkTaxrate.Size = New System.Drawing.Size(112, 17)
        Me.lnkTaxrate.TabIndex = 432
        Me.lnkTaxrate.TabStop = True
        Me.lnkTaxrate.Text = "ITR5 Tax Rate"
        Me.ToolTip1.SetToolTip(Me.lnkTaxrate, "Tax Rate-In case of an AOP or a BOI or any other artificial juridical person (oth" & _
        "er than" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Business Trust or Investment Fund)-")
        Me.lnkTaxrate.Visible = False
        '
        'picNewRegime
        '
        Me.picNewRegime.BackgroundImage = CType(resources.GetObject("picNewRegime.BackgroundImage"), System.Drawing.Image)
        Me.picNewRegime.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picNewRegime.Location = New System.Drawing.Point(455, 30)
        Me.picNewRegime.Margin = New System.Windows.Forms.Padding(4)
        Me.picNewRegime.Name = "picNewRegime"
        Me.picNewRegime.Size = New System.Drawing.Size(19, 15)
        Me.picNewRegime.TabIndex = 60
        Me.picNewRegime.TabStop = False
        Me.picNewRegime.Visible = False
        '
        'btnAgriculture
        '
        Me.btnAgriculture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAgriculture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAgriculture.Location = New System.Drawing.Point(453, 80)
        Me.btnAgriculture.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAgriculture.Name = "btnAgriculture"
        Me.btnAgriculture.Size = New System.Drawing.Size(52, 27)
        Me.btnAgriculture.TabIndex = 59
        Me.btnAgriculture.Text = ">>"
        Me.btnAgriculture.UseVisualStyleBackColor = True
        '
        'txtAgriIncome
        '
        Me.txtAgriIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAgriIncome.Location = New System.Drawing.Point(288, 80)
        Me.txtAgriIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAgriIncome.Name = "txtAgriIncome"
        Me.txtAgriIncome.ReadOnly = True
        Me.txtAgriIncome.Size = New System.Drawing.Size(161, 24)
        Me.txtAgriIncome.TabIndex = 34
        Me.txtAgriIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLTCG
        '
        Me.txtLTCG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLTCG.Location = New System.Drawing.Point(288, 52)
        Me.txtLTCG.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLTCG.Name = "txtLTCG"
        Me.txtLTCG.ReadOnly = True
        Me.txtLTCG.Size = New System.Drawing.Size(161, 24)
        Me.txtLTCG.TabIndex = 29
        Me.txtLTCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIncome
        '
        Me.txtIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncome.Location = New System.Drawing.Point(288, 23)
        Me.txtIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncome.Name = "txtIncome"
        Me.txtIncome.ReadOnly = True
        Me.txtIncome.Size = New System.Drawing.Size(161, 24)
        Me.txtIncome.TabIndex = 28
        Me.txtIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(23, 80)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(149, 20)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Agriculture Income"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(23, 54)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 20)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "LTCG"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(23, 26)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 20)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Income"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Panel4)
        Me.GroupBox6.Controls.Add(Me.picSurcharge)
        Me.GroupBox6.Controls.Add(Me.LinkLabel6)
        Me.GroupBox6.Controls.Add(Me.LinkLabel3)
        Me.GroupBox6.Controls.Add(Me.LinkLabel2)
        Me.GroupBox6.Controls.Add(Me.LinkLabel1)
        Me.GroupBox6.Controls.Add(Me.Label49)
        Me.GroupBox6.Controls.Add(Me.txtSurcharge115BBE)
        Me.GroupBox6.Controls.Add(Me.txtTaxExcluding44AD)
        Me.GroupBox6.Controls.Add(Me.txtTaxAfterTDS44AD)
        Me.GroupBox6.Controls.Add(Me.picSATax2)
        Me.GroupBox6.Controls.Add(Me.picSATax1)
        Me.GroupBox6.Controls.Add(Me.lblSecRate)
        Me.GroupBox6.Controls.Add(Me.lblInterestAsOnDate)
        Me.GroupBox6.Controls.Add(Me.btnSelfAssessment)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.txtTaxPaidBeforeSA)
        Me.GroupBox6.Controls.Add(Me.btnRelief)
        Me.GroupBox6.Controls.Add(Me.btnRebate)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.btnMAT)
        Me.GroupBox6.Controls.Add(Me.btnLTCG)
        Me.GroupBox6.Controls.Add(Me.txtTaxAftReliefAndCredit)
        Me.GroupBox6.Controls.Add(Me.txtTaxPlusCess)
        Me.GroupBox6.Controls.Add(Me.btnAdvanceTax)
        Me.GroupBox6.Controls.Add(Me.lblTaxorRefund)
        Me.GroupBox6.Controls.Add(Me.txtTaxOrRefund)
        Me.GroupBox6.Controls.Add(Me.btnSAPaid)
        Me.GroupBox6.Controls.Add(Me.txtSAPaid)
        Me.GroupBox6.Controls.Add(Me.Label44)
        Me.GroupBox6.Controls.Add(Me.txtSAPayable)
        Me.GroupBox6.Controls.Add(Me.Label43)
        Me.GroupBox6.Controls.Add(Me.btnInterest)
        Me.GroupBox6.Controls.Add(Me.txtIntOnTax)
        Me.GroupBox6.Controls.Add(Me.Label42)
        Me.GroupBox6.Controls.Add(Me.txtNetTax)
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Controls.Add(Me.btnTDSDetails)
        Me.GroupBox6.Controls.Add(Me.txtAdvTax)
        Me.GroupBox6.Controls.Add(Me.Label32)
        Me.GroupBox6.Controls.Add(Me.Label41)
        Me.GroupBox6.Controls.Add(Me.txtRelief)
        Me.GroupBox6.Controls.Add(Me.txtTaxAftTDS)
        Me.GroupBox6.Controls.Add(Me.Label31)
        Me.GroupBox6.Controls.Add(Me.txtCess)
        Me.GroupBox6.Controls.Add(Me.Label39)
        Me.GroupBox6.Controls.Add(Me.txtTDS)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.txtTaxPlusSC)
        Me.GroupBox6.Controls.Add(Me.Label38)
        Me.GroupBox6.Controls.Add(Me.txtSC)
        Me.GroupBox6.Controls.Add(Me.labSC)
        Me.GroupBox6.Controls.Add(Me.txtTaxAftRebate)
        Me.GroupBox6.Controls.Add(Me.Label36)
        Me.GroupBox6.Controls.Add(Me.txtRebate88)
        Me.GroupBox6.Controls.Add(Me.Label35)
        Me.GroupBox6.Controls.Add(Me.btnTaxDetails)
        Me.GroupBox6.Controls.Add(Me.txtTaxOnTotalIncome)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.Label28)
        Me.GroupBox6.Controls.Add(Me.txtTaxOnReturnedIncome)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Controls.Add(Me.txtLTCGTax)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 122)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Size = New System.Drawing.Size(517, 651)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Tax Details"
        '
        'Panel4
        '
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Location = New System.Drawing.Point(232, 303)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(53, 44)
        Me.Panel4.TabIndex = 434
        '
        'picSurcharge
        '
        Me.picSurcharge.BackgroundImage = CType(resources.GetObject("picSurcharge.BackgroundImage"), System.Drawing.Image)
        Me.picSurcharge.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSurcharge.Location = New System.Drawing.Point(457, 169)
        Me.picSurcharge.Margin = New System.Windows.Forms.Padding(4)
        Me.picSurcharge.Name = "picSurcharge"
        Me.picSurcharge.Size = New System.Drawing.Size(19, 15)
        Me.picSurcharge.TabIndex = 433
        Me.picSurcharge.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSurcharge, resources.GetString("picSurcharge.ToolTip"))
        Me.picSurcharge.Visible = False
        '
        'LinkLabel6
        '
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel6.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel6.Location = New System.Drawing.Point(200, 108)
        Me.LinkLabel6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(45, 17)
        Me.LinkLabel6.TabIndex = 431
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = "112A"
        Me.ToolTip1.SetToolTip(Me.LinkLabel6, resources.GetString("LinkLabel6.ToolTip"))
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel3.Location = New System.Drawing.Point(149, 107)
        Me.LinkLabel3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(36, 17)
        Me.LinkLabel3.TabIndex = 430
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "87A"
        Me.ToolTip1.SetToolTip(Me.LinkLabel3, resources.GetString("LinkLabel3.ToolTip"))
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(455, 144)
        Me.LinkLabel2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(31, 17)
        Me.LinkLabel2.TabIndex = 429
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Cal"
        Me.ToolTip1.SetToolTip(Me.LinkLabel2, "Click here to open TAX Calculator")
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.Location = New System.Drawing.Point(27, 305)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(126, 17)
        Me.LinkLabel1.TabIndex = 114
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Less : Relief u/s"
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, "Click here to view section 89")
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(23, 192)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(241, 20)
        Me.Label49.TabIndex = 110
        Me.Label49.Text = "Surcharge @ 25% u/s 115BBE"
        '
        'txtSurcharge115BBE
        '
        Me.txtSurcharge115BBE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSurcharge115BBE.Location = New System.Drawing.Point(288, 190)
        Me.txtSurcharge115BBE.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSurcharge115BBE.Name = "txtSurcharge115BBE"
        Me.txtSurcharge115BBE.ReadOnly = True
        Me.txtSurcharge115BBE.Size = New System.Drawing.Size(161, 24)
        Me.txtSurcharge115BBE.TabIndex = 109
        Me.txtSurcharge115BBE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxExcluding44AD
        '
        Me.txtTaxExcluding44AD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxExcluding44AD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxExcluding44AD.Location = New System.Drawing.Point(161, 309)
        Me.txtTaxExcluding44AD.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxExcluding44AD.Name = "txtTaxExcluding44AD"
        Me.txtTaxExcluding44AD.Size = New System.Drawing.Size(116, 24)
        Me.txtTaxExcluding44AD.TabIndex = 108
        Me.txtTaxExcluding44AD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTaxExcluding44AD.Visible = False
        '
        'txtTaxAfterTDS44AD
        '
        Me.txtTaxAfterTDS44AD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxAfterTDS44AD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxAfterTDS44AD.Location = New System.Drawing.Point(168, 356)
        Me.txtTaxAfterTDS44AD.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxAfterTDS44AD.Name = "txtTaxAfterTDS44AD"
        Me.txtTaxAfterTDS44AD.Size = New System.Drawing.Size(105, 24)
        Me.txtTaxAfterTDS44AD.TabIndex = 107
        Me.txtTaxAfterTDS44AD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTaxAfterTDS44AD.Visible = False
        '
        'picSATax2
        '
        Me.picSATax2.BackgroundImage = My.Resources.Resources.Form_27D
        Me.picSATax2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSATax2.Location = New System.Drawing.Point(465, 594)
        Me.picSATax2.Margin = New System.Windows.Forms.Padding(4)
        Me.picSATax2.Name = "picSATax2"
        Me.picSATax2.Size = New System.Drawing.Size(27, 23)
        Me.picSATax2.TabIndex = 106
        Me.picSATax2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSATax2, "Prepare S.A. Tax Challan as per Tax Payable")
        '
        'picSATax1
        '
        Me.picSATax1.BackgroundImage = My.Resources.Resources.Form_27D
        Me.picSATax1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSATax1.Location = New System.Drawing.Point(465, 535)
        Me.picSATax1.Margin = New System.Windows.Forms.Padding(4)
        Me.picSATax1.Name = "picSATax1"
        Me.picSATax1.Size = New System.Drawing.Size(27, 23)
        Me.picSATax1.TabIndex = 105
        Me.picSATax1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSATax1, "Prepare S.A. Tax Challan as per Tax Payable")
        '
        'lblSecRate
        '
        Me.lblSecRate.AutoSize = True
        Me.lblSecRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSecRate.Location = New System.Drawing.Point(154, 164)
        Me.lblSecRate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRate.Name = "lblSecRate"
        Me.lblSecRate.Size = New System.Drawing.Size(13, 20)
        Me.lblSecRate.TabIndex = 104
        Me.lblSecRate.Text = "."
        '
        'lblInterestAsOnDate
        '
        Me.lblInterestAsOnDate.AutoSize = True
        Me.lblInterestAsOnDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInterestAsOnDate.ForeColor = System.Drawing.Color.Red
        Me.lblInterestAsOnDate.Location = New System.Drawing.Point(137, 503)
        Me.lblInterestAsOnDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInterestAsOnDate.Name = "lblInterestAsOnDate"
        Me.lblInterestAsOnDate.Size = New System.Drawing.Size(43, 18)
        Me.lblInterestAsOnDate.TabIndex = 102
        Me.lblInterestAsOnDate.Text = "Date"
        '
        'btnSelfAssessment
        '
        Me.btnSelfAssessment.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSelfAssessment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelfAssessment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelfAssessment.Location = New System.Drawing.Point(453, 474)
        Me.btnSelfAssessment.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSelfAssessment.Name = "btnSelfAssessment"
        Me.btnSelfAssessment.Size = New System.Drawing.Size(52, 27)
        Me.btnSelfAssessment.TabIndex = 101
        Me.btnSelfAssessment.Text = ">>"
        Me.btnSelfAssessment.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(23, 475)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(153, 20)
        Me.Label24.TabIndex = 100
        Me.Label24.Text = "Tax Paid before SA"
        '
        'txtTaxPaidBeforeSA
        '
        Me.txtTaxPaidBeforeSA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPaidBeforeSA.Location = New System.Drawing.Point(288, 473)
        Me.txtTaxPaidBeforeSA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxPaidBeforeSA.Name = "txtTaxPaidBeforeSA"
        Me.txtTaxPaidBeforeSA.ReadOnly = True
        Me.txtTaxPaidBeforeSA.Size = New System.Drawing.Size(161, 24)
        Me.txtTaxPaidBeforeSA.TabIndex = 99
        Me.txtTaxPaidBeforeSA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnRelief
        '
        Me.btnRelief.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRelief.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRelief.Location = New System.Drawing.Point(453, 304)
        Me.btnRelief.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRelief.Name = "btnRelief"
        Me.btnRelief.Size = New System.Drawing.Size(52, 27)
        Me.btnRelief.TabIndex = 97
        Me.btnRelief.Text = ">>"
        Me.btnRelief.UseVisualStyleBackColor = True
        '
        'btnRebate
        '
        Me.btnRebate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRebate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRebate.Location = New System.Drawing.Point(453, 110)
        Me.btnRebate.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRebate.Name = "btnRebate"
        Me.btnRebate.Size = New System.Drawing.Size(52, 27)
        Me.btnRebate.TabIndex = 96
        Me.btnRebate.Text = ">>"
        Me.ToolTip1.SetToolTip(Me.btnRebate, resources.GetString("btnRebate.ToolTip"))
        Me.btnRebate.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label21.Location = New System.Drawing.Point(23, 273)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(167, 20)
        Me.Label21.TabIndex = 95
        Me.Label21.Text = "Tax plus Edu Cess"
        '
        'btnMAT
        '
        Me.btnMAT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMAT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMAT.Location = New System.Drawing.Point(453, 79)
        Me.btnMAT.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMAT.Name = "btnMAT"
        Me.btnMAT.Size = New System.Drawing.Size(52, 27)
        Me.btnMAT.TabIndex = 94
        Me.btnMAT.Text = ">>"
        Me.btnMAT.UseVisualStyleBackColor = True
        '
        'btnLTCG
        '
        Me.btnLTCG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLTCG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLTCG.Location = New System.Drawing.Point(453, 50)
        Me.btnLTCG.Margin = New System.Windows.Forms.Padding(4)
        Me.btnLTCG.Name = "btnLTCG"
        Me.btnLTCG.Size = New System.Drawing.Size(52, 27)
        Me.btnLTCG.TabIndex = 92
        Me.btnLTCG.Text = ">>"
        Me.btnLTCG.UseVisualStyleBackColor = True
        '
        'txtTaxAftReliefAndCredit
        '
        Me.txtTaxAftReliefAndCredit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxAftReliefAndCredit.Location = New System.Drawing.Point(288, 330)
        Me.txtTaxAftReliefAndCredit.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxAftReliefAndCredit.Name = "txtTaxAftReliefAndCredit"
        Me.txtTaxAftReliefAndCredit.ReadOnly = True
        Me.txtTaxAftReliefAndCredit.Size = New System.Drawing.Size(161, 24)
        Me.txtTaxAftReliefAndCredit.TabIndex = 91
        Me.txtTaxAftReliefAndCredit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxPlusCess
        '
        Me.txtTaxPlusCess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPlusCess.Location = New System.Drawing.Point(288, 273)
        Me.txtTaxPlusCess.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxPlusCess.Name = "txtTaxPlusCess"
        Me.txtTaxPlusCess.ReadOnly = True
        Me.txtTaxPlusCess.Size = New System.Drawing.Size(161, 24)
        Me.txtTaxPlusCess.TabIndex = 90
        Me.txtTaxPlusCess.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnAdvanceTax
        '
        Me.btnAdvanceTax.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAdvanceTax.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdvanceTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdvanceTax.Location = New System.Drawing.Point(453, 416)
        Me.btnAdvanceTax.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAdvanceTax.Name = "btnAdvanceTax"
        Me.btnAdvanceTax.Size = New System.Drawing.Size(52, 27)
        Me.btnAdvanceTax.TabIndex = 84
        Me.btnAdvanceTax.Text = ">>"
        Me.btnAdvanceTax.UseVisualStyleBackColor = True
        '
        'lblTaxorRefund
        '
        Me.lblTaxorRefund.AutoSize = True
        Me.lblTaxorRefund.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTaxorRefund.Location = New System.Drawing.Point(23, 592)
        Me.lblTaxorRefund.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTaxorRefund.Name = "lblTaxorRefund"
        Me.lblTaxorRefund.Size = New System.Drawing.Size(185, 20)
        Me.lblTaxorRefund.TabIndex = 83
        Me.lblTaxorRefund.Text = "Balance Tax Payable"
        '
        'txtTaxOrRefund
        '
        Me.txtTaxOrRefund.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxOrRefund.Location = New System.Drawing.Point(288, 592)
        Me.txtTaxOrRefund.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxOrRefund.Name = "txtTaxOrRefund"
        Me.txtTaxOrRefund.ReadOnly = True
        Me.txtTaxOrRefund.Size = New System.Drawing.Size(161, 24)
        Me.txtTaxOrRefund.TabIndex = 82
        Me.txtTaxOrRefund.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtTaxOrRefund, "rounded u/s 288B")
        '
        'btnSAPaid
        '
        Me.btnSAPaid.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSAPaid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSAPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSAPaid.Location = New System.Drawing.Point(453, 565)
        Me.btnSAPaid.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSAPaid.Name = "btnSAPaid"
        Me.btnSAPaid.Size = New System.Drawing.Size(52, 27)
        Me.btnSAPaid.TabIndex = 81
        Me.btnSAPaid.Text = ">>"
        Me.ToolTip1.SetToolTip(Me.btnSAPaid, "Don't fill ITR-U related payment details here. For that open ITR-U and fill payme" & _
        "nt.")
        Me.btnSAPaid.UseVisualStyleBackColor = True
        '
        'txtSAPaid
        '
        Me.txtSAPaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSAPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSAPaid.Location = New System.Drawing.Point(288, 564)
        Me.txtSAPaid.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSAPaid.Name = "txtSAPaid"
        Me.txtSAPaid.ReadOnly = True
        Me.txtSAPaid.Size = New System.Drawing.Size(161, 24)
        Me.txtSAPaid.TabIndex = 80
        Me.txtSAPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(23, 564)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(101, 20)
        Me.Label44.TabIndex = 79
        Me.Label44.Text = "SA Tax Paid"
        '
        'txtSAPayable
        '
        Me.txtSAPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSAPayable.Location = New System.Drawing.Point(288, 535)
        Me.txtSAPayable.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSAPayable.Name = "txtSAPayable"
        Me.txtSAPayable.ReadOnly = True
        Me.txtSAPayable.Size = New System.Drawing.Size(161, 24)
        Me.txtSAPayable.TabIndex = 78
        Me.txtSAPayable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label43.Location = New System.Drawing.Point(23, 535)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(141, 20)
        Me.Label43.TabIndex = 77
        Me.Label43.Text = "SA Tax Payable"
        '
        'btnInterest
        '
        Me.btnInterest.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInterest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInterest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInterest.Location = New System.Drawing.Point(453, 503)
        Me.btnInterest.Margin = New System.Windows.Forms.Padding(4)
        Me.btnInterest.Name = "btnInterest"
        Me.btnInterest.Size = New System.Drawing.Size(52, 27)
        Me.btnInterest.TabIndex = 76
        Me.btnInterest.Text = ">>"
        Me.btnInterest.UseVisualStyleBackColor = True
        '
        'txtIntOnTax
        '
        Me.txtIntOnTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIntOnTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntOnTax.Location = New System.Drawing.Point(288, 502)
        Me.txtIntOnTax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIntOnTax.Name = "txtIntOnTax"
        Me.txtIntOnTax.ReadOnly = True
        Me.txtIntOnTax.Size = New System.Drawing.Size(161, 24)
        Me.txtIntOnTax.TabIndex = 75
        Me.txtIntOnTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(23, 503)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(107, 20)
        Me.Label42.TabIndex = 74
        Me.Label42.Text = "Total Interest"
        '
        'txtNetTax
        '
        Me.txtNetTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetTax.Location = New System.Drawing.Point(288, 443)
        Me.txtNetTax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNetTax.Name = "txtNetTax"
        Me.txtNetTax.ReadOnly = True
        Me.txtNetTax.Size = New System.Drawing.Size(161, 24)
        Me.txtNetTax.TabIndex = 64
        Me.txtNetTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label33.Location = New System.Drawing.Point(23, 443)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(146, 20)
        Me.Label33.TabIndex = 63
        Me.Label33.Text = "Net Tax Payable"
        '
        'btnTDSDetails
        '
        Me.btnTDSDetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTDSDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTDSDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTDSDetails.Location = New System.Drawing.Point(453, 361)
        Me.btnTDSDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTDSDetails.Name = "btnTDSDetails"
        Me.btnTDSDetails.Size = New System.Drawing.Size(52, 27)
        Me.btnTDSDetails.TabIndex = 65
        Me.btnTDSDetails.Text = ">>"
        Me.btnTDSDetails.UseVisualStyleBackColor = True
        '
        'txtAdvTax
        '
        Me.txtAdvTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdvTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdvTax.Location = New System.Drawing.Point(288, 415)
        Me.txtAdvTax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAdvTax.Name = "txtAdvTax"
        Me.txtAdvTax.ReadOnly = True
        Me.txtAdvTax.Size = New System.Drawing.Size(161, 24)
        Me.txtAdvTax.TabIndex = 62
        Me.txtAdvTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(23, 415)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(157, 20)
        Me.Label32.TabIndex = 61
        Me.Label32.Text = "Less : Advance Tax"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label41.Location = New System.Drawing.Point(23, 330)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(139, 20)
        Me.Label41.TabIndex = 72
        Me.Label41.Text = "Tax after Relief"
        '
        'txtRelief
        '
        Me.txtRelief.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRelief.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelief.Location = New System.Drawing.Point(288, 302)
        Me.txtRelief.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRelief.Name = "txtRelief"
        Me.txtRelief.ReadOnly = True
        Me.txtRelief.Size = New System.Drawing.Size(161, 24)
        Me.txtRelief.TabIndex = 71
        Me.txtRelief.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxAftTDS
        '
        Me.txtTaxAftTDS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxAftTDS.Location = New System.Drawing.Point(288, 386)
        Me.txtTaxAftTDS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxAftTDS.Name = "txtTaxAftTDS"
        Me.txtTaxAftTDS.ReadOnly = True
        Me.txtTaxAftTDS.Size = New System.Drawing.Size(161, 24)
        Me.txtTaxAftTDS.TabIndex = 60
        Me.txtTaxAftTDS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label31.Location = New System.Drawing.Point(23, 386)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(187, 20)
        Me.Label31.TabIndex = 59
        Me.Label31.Text = "Tax after TDS / TCS "
        '
        'txtCess
        '
        Me.txtCess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCess.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCess.Location = New System.Drawing.Point(288, 245)
        Me.txtCess.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCess.Name = "txtCess"
        Me.txtCess.ReadOnly = True
        Me.txtCess.Size = New System.Drawing.Size(161, 24)
        Me.txtCess.TabIndex = 68
        Me.txtCess.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(23, 245)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(261, 20)
        Me.Label39.TabIndex = 67
        Me.Label39.Text = "Add : Edu Cess (Including SHEC)"
        '
        'txtTDS
        '
        Me.txtTDS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTDS.Location = New System.Drawing.Point(288, 358)
        Me.txtTDS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTDS.Name = "txtTDS"
        Me.txtTDS.ReadOnly = True
        Me.txtTDS.Size = New System.Drawing.Size(161, 24)
        Me.txtTDS.TabIndex = 58
        Me.txtTDS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(23, 358)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(148, 20)
        Me.Label30.TabIndex = 55
        Me.Label30.Text = "Less : TDS / TCS "
        '
        'txtTaxPlusSC
        '
        Me.txtTaxPlusSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPlusSC.Location = New System.Drawing.Point(288, 217)
        Me.txtTaxPlusSC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxPlusSC.Name = "txtTaxPlusSC"
        Me.txtTaxPlusSC.ReadOnly = True
        Me.txtTaxPlusSC.Size = New System.Drawing.Size(161, 24)
        Me.txtTaxPlusSC.TabIndex = 66
        Me.txtTaxPlusSC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label38.Location = New System.Drawing.Point(23, 217)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(172, 20)
        Me.Label38.TabIndex = 65
        Me.Label38.Text = "Tax plus Surcharge"
        '
        'txtSC
        '
        Me.txtSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSC.Location = New System.Drawing.Point(288, 162)
        Me.txtSC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSC.Name = "txtSC"
        Me.txtSC.ReadOnly = True
        Me.txtSC.Size = New System.Drawing.Size(161, 24)
        Me.txtSC.TabIndex = 64
        Me.txtSC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtSC, resources.GetString("txtSC.ToolTip"))
        '
        'labSC
        '
        Me.labSC.AutoSize = True
        Me.labSC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSC.Location = New System.Drawing.Point(23, 164)
        Me.labSC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labSC.Name = "labSC"
        Me.labSC.Size = New System.Drawing.Size(130, 20)
        Me.labSC.TabIndex = 63
        Me.labSC.Text = "Add : Surcharge"
        '
        'txtTaxAftRebate
        '
        Me.txtTaxAftRebate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxAftRebate.Location = New System.Drawing.Point(288, 134)
        Me.txtTaxAftRebate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxAftRebate.Name = "txtTaxAftRebate"
        Me.txtTaxAftRebate.ReadOnly = True
        Me.txtTaxAftRebate.Size = New System.Drawing.Size(161, 24)
        Me.txtTaxAftRebate.TabIndex = 62
        Me.txtTaxAftRebate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label36.Location = New System.Drawing.Point(23, 135)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(149, 20)
        Me.Label36.TabIndex = 61
        Me.Label36.Text = "Tax after Rebate"
        '
        'txtRebate88
        '
        Me.txtRebate88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRebate88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRebate88.Location = New System.Drawing.Point(288, 106)
        Me.txtRebate88.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRebate88.Name = "txtRebate88"
        Me.txtRebate88.ReadOnly = True
        Me.txtRebate88.Size = New System.Drawing.Size(161, 24)
        Me.txtRebate88.TabIndex = 60
        Me.txtRebate88.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtRebate88, " Rebate under Section 87A cannot be adjusted against tax on long-term capital ga" & _
        "ins on equity shares and equity-oriented mutual funds (Section 112A).")
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(23, 107)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(114, 20)
        Me.Label35.TabIndex = 59
        Me.Label35.Text = "Less : Rebate"
        '
        'btnTaxDetails
        '
        Me.btnTaxDetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTaxDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTaxDetails.Location = New System.Drawing.Point(453, 20)
        Me.btnTaxDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTaxDetails.Name = "btnTaxDetails"
        Me.btnTaxDetails.Size = New System.Drawing.Size(52, 27)
        Me.btnTaxDetails.TabIndex = 58
        Me.btnTaxDetails.Text = ">>"
        Me.btnTaxDetails.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTaxDetails.UseVisualStyleBackColor = True
        '
        'txtTaxOnTotalIncome
        '
        Me.txtTaxOnTotalIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxOnTotalIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxOnTotalIncome.Location = New System.Drawing.Point(288, 22)
        Me.txtTaxOnTotalIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxOnTotalIncome.Name = "txtTaxOnTotalIncome"
        Me.txtTaxOnTotalIncome.ReadOnly = True
        Me.txtTaxOnTotalIncome.Size = New System.Drawing.Size(161, 24)
        Me.txtTaxOnTotalIncome.TabIndex = 35
        Me.txtTaxOnTotalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(23, 22)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(160, 20)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Tax on Total Income"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(23, 50)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(109, 20)
        Me.Label28.TabIndex = 54
        Me.Label28.Text = "Tax on LTCG"
        '
        'txtTaxOnReturnedIncome
        '
        Me.txtTaxOnReturnedIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxOnReturnedIncome.Location = New System.Drawing.Point(288, 78)
        Me.txtTaxOnReturnedIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxOnReturnedIncome.Name = "txtTaxOnReturnedIncome"
        Me.txtTaxOnReturnedIncome.ReadOnly = True
        Me.txtTaxOnReturnedIncome.Size = New System.Drawing.Size(161, 24)
        Me.txtTaxOnReturnedIncome.TabIndex = 57
        Me.txtTaxOnReturnedIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(23, 79)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(213, 20)
        Me.Label29.TabIndex = 55
        Me.Label29.Text = "Tax on Returned Income"
        '
        'txtLTCGTax
        '
        Me.txtLTCGTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLTCGTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLTCGTax.Location = New System.Drawing.Point(288, 49)
        Me.txtLTCGTax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLTCGTax.Name = "txtLTCGTax"
        Me.txtLTCGTax.ReadOnly = True
        Me.txtLTCGTax.Size = New System.Drawing.Size(161, 24)
        Me.txtLTCGTax.TabIndex = 56
        Me.txtLTCGTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNotes
        '
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNotes.Location = New System.Drawing.Point(528, 789)
        Me.txtNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNotes.MaxLength = 0
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(769, 68)
        Me.txtNotes.TabIndex = 428
        Me.txtNotes.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtNotes, "Enter any notes here for Statement of Income.")
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnuView, Me.cmnuPrint, Me.cmnuExport})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(171, 76)
        '
        'cmnuView
        '
        Me.cmnuView.Name = "cmnuView"
        Me.cmnuView.Size = New System.Drawing.Size(170, 24)
        Me.cmnuView.Text = "&View Report"
        '
        'cmnuPrint
        '
        Me.cmnuPrint.Name = "cmnuPrint"
        Me.cmnuPrint.Size = New System.Drawing.Size(170, 24)
        Me.cmnuPrint.Text = "&Print Report"
        '
        'cmnuExport
        '
        Me.cmnuExport.Name = "cmnuExport"
        Me.cmnuExport.Size = New System.Drawing.Size(170, 24)
        Me.cmnuExport.Text = "&Export Report"
        '
        'TStButom
        '
        Me.TStButom.AutoSize = False
        Me.TStButom.BackColor = System.Drawing.Color.Transparent
        Me.TStButom.Dock = System.Windows.Forms.DockStyle.None
        Me.TStButom.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TStButom.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TStButom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsbBack, Me.ToolStripSeparator4, Me.TsbHome})
        Me.TStButom.Location = New System.Drawing.Point(1052, -2)
        Me.TStButom.Name = "TStButom"
        Me.TStButom.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TStButom.Size = New System.Drawing.Size(124, 43)
        Me.TStButom.TabIndex = 91
        Me.TStButom.Text = "ToolStrip1"
        '
        'TsbBack
        '
        Me.TsbBack.AutoSize = False
        Me.TsbBack.BackgroundImage = CType(resources.GetObject("TsbBack.BackgroundImage"), System.Drawing.Image)
        Me.TsbBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbBack.Name = "TsbBack"
        Me.TsbBack.Size = New System.Drawing.Size(37, 32)
        Me.TsbBack.Text = "&Back"
        Me.TsbBack.ToolTipText = "Back (Alt + <--)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 43)
        '
        'TsbHome
        '
        Me.TsbHome.AutoSize = False
        Me.TsbHome.BackgroundImage = CType(resources.GetObject("TsbHome.BackgroundImage"), System.Drawing.Image)
        Me.TsbHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbHome.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbHome.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbHome.Name = "TsbHome"
        Me.TsbHome.Size = New System.Drawing.Size(37, 32)
        Me.TsbHome.Text = "&Close"
        Me.TsbHome.ToolTipText = "Home (F5)"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.grbCrtl)
        Me.Panel2.Controls.Add(Me.picNext)
        Me.Panel2.Controls.Add(Me.TStButom)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 866)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1739, 46)
        Me.Panel2.TabIndex = 9
        '
        'grbCrtl
        '
        Me.grbCrtl.BackColor = System.Drawing.Color.Transparent
        Me.grbCrtl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.grbCrtl.Controls.Add(Me.Label45)
        Me.grbCrtl.Controls.Add(Me.Label46)
        Me.grbCrtl.Controls.Add(Me.Label47)
        Me.grbCrtl.Controls.Add(Me.Label48)
        Me.grbCrtl.Controls.Add(Me.Label50)
        Me.grbCrtl.Controls.Add(Me.Label51)
        Me.grbCrtl.Controls.Add(Me.Label53)
        Me.grbCrtl.Controls.Add(Me.btnSalary)
        Me.grbCrtl.Controls.Add(Me.btnHP)
    End Sub
End Class
