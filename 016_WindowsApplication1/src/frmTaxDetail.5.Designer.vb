Partial Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaxDetail))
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
        Me.ToolTip1.SetToolTip(Me.btnSAPaid, "Don't fill ITR-U related payment details here. For that open ITR-U and fill payment.")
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
        Me.ToolTip1.SetToolTip(Me.txtRebate88, " Rebate under Section 87A cannot be adjusted against tax on long-term capital gains on equity shares and equity-oriented mutual funds (Section 112A).")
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
        Me.TStButom.Size = New System.Drawing.Size(131, 43)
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
        Me.Panel2.Size = New System.Drawing.Size(1455, 46)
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
        Me.grbCrtl.Controls.Add(Me.btnBusiness)
        Me.grbCrtl.Controls.Add(Me.btnCG)
        Me.grbCrtl.Controls.Add(Me.btnF12)
        Me.grbCrtl.Controls.Add(Me.btnDeduction)
        Me.grbCrtl.Controls.Add(Me.btnOS)
        Me.grbCrtl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCrtl.Location = New System.Drawing.Point(51, -10)
        Me.grbCrtl.Margin = New System.Windows.Forms.Padding(4)
        Me.grbCrtl.Name = "grbCrtl"
        Me.grbCrtl.Padding = New System.Windows.Forms.Padding(4)
        Me.grbCrtl.Size = New System.Drawing.Size(21, 53)
        Me.grbCrtl.TabIndex = 92
        Me.grbCrtl.TabStop = False
        Me.grbCrtl.Visible = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(596, 23)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(100, 18)
        Me.Label45.TabIndex = 315
        Me.Label45.Text = "Capital Gain"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(955, 25)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(84, 18)
        Me.Label46.TabIndex = 314
        Me.Label46.Text = "Deduction"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(772, 23)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(109, 18)
        Me.Label47.TabIndex = 313
        Me.Label47.Text = "Other Source"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(1116, 25)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(83, 18)
        Me.Label48.TabIndex = 312
        Me.Label48.Text = "Tax Detail"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(389, 23)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(137, 18)
        Me.Label50.TabIndex = 311
        Me.Label50.Text = "Business Income"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(193, 23)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(126, 18)
        Me.Label51.TabIndex = 310
        Me.Label51.Text = "House Property"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(75, 23)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(55, 18)
        Me.Label53.TabIndex = 309
        Me.Label53.Text = "Salary"
        '
        'btnSalary
        '
        Me.btnSalary.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSalary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalary.Location = New System.Drawing.Point(24, 18)
        Me.btnSalary.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSalary.Name = "btnSalary"
        Me.btnSalary.Size = New System.Drawing.Size(47, 27)
        Me.btnSalary.TabIndex = 32
        Me.btnSalary.Text = "F6"
        Me.btnSalary.UseVisualStyleBackColor = False
        '
        'btnHP
        '
        Me.btnHP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnHP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHP.Location = New System.Drawing.Point(144, 18)
        Me.btnHP.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHP.Name = "btnHP"
        Me.btnHP.Size = New System.Drawing.Size(47, 27)
        Me.btnHP.TabIndex = 31
        Me.btnHP.Text = "F7"
        Me.btnHP.UseVisualStyleBackColor = False
        '
        'btnBusiness
        '
        Me.btnBusiness.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBusiness.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusiness.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBusiness.Location = New System.Drawing.Point(337, 18)
        Me.btnBusiness.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBusiness.Name = "btnBusiness"
        Me.btnBusiness.Size = New System.Drawing.Size(47, 27)
        Me.btnBusiness.TabIndex = 30
        Me.btnBusiness.Text = "F8"
        Me.btnBusiness.UseVisualStyleBackColor = False
        '
        'btnCG
        '
        Me.btnCG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCG.Location = New System.Drawing.Point(548, 18)
        Me.btnCG.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCG.Name = "btnCG"
        Me.btnCG.Size = New System.Drawing.Size(47, 27)
        Me.btnCG.TabIndex = 29
        Me.btnCG.Text = "F9"
        Me.btnCG.UseVisualStyleBackColor = False
        '
        'btnF12
        '
        Me.btnF12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnF12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnF12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF12.Location = New System.Drawing.Point(1056, 18)
        Me.btnF12.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF12.Name = "btnF12"
        Me.btnF12.Size = New System.Drawing.Size(55, 30)
        Me.btnF12.TabIndex = 28
        Me.btnF12.Text = "F12"
        Me.btnF12.UseVisualStyleBackColor = False
        '
        'btnDeduction
        '
        Me.btnDeduction.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDeduction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeduction.Location = New System.Drawing.Point(897, 18)
        Me.btnDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDeduction.Name = "btnDeduction"
        Me.btnDeduction.Size = New System.Drawing.Size(53, 27)
        Me.btnDeduction.TabIndex = 27
        Me.btnDeduction.Text = "F11"
        Me.btnDeduction.UseVisualStyleBackColor = False
        '
        'btnOS
        '
        Me.btnOS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOS.Location = New System.Drawing.Point(716, 18)
        Me.btnOS.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOS.Name = "btnOS"
        Me.btnOS.Size = New System.Drawing.Size(47, 27)
        Me.btnOS.TabIndex = 26
        Me.btnOS.Text = "F10"
        Me.btnOS.UseVisualStyleBackColor = False
        '
        'picNext
        '
        Me.picNext.BackgroundImage = CType(resources.GetObject("picNext.BackgroundImage"), System.Drawing.Image)
        Me.picNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picNext.Location = New System.Drawing.Point(4, 0)
        Me.picNext.Margin = New System.Windows.Forms.Padding(4)
        Me.picNext.Name = "picNext"
        Me.picNext.Size = New System.Drawing.Size(44, 37)
        Me.picNext.TabIndex = 94
        Me.picNext.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picNext, "Click here for Income head menu")
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(457, 165)
        Me.LinkLabel2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(39, 17)
        Me.LinkLabel2.TabIndex = 429
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Calc"
        Me.ToolTip1.SetToolTip(Me.LinkLabel2, "Click here to open TAX Calculator")
        '
        'frmTaxDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1455, 912)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmTaxDetail"
        Me.Text = "Tax Details"
        Me.Panel1.ResumeLayout(False)
        Me.grbAdvance.ResumeLayout(False)
        Me.grbAdvance.PerformLayout()
        CType(Me.sprAdvanceTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAdvanceTax_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbSTIncome.ResumeLayout(False)
        CType(Me.picWapro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.sprPrintConsole, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPrintConsole_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.picEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbLTCG.ResumeLayout(False)
        CType(Me.sprLTCG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprLTCG_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbSA.ResumeLayout(False)
        CType(Me.sprSATax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprSATax_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbTaxDetails.ResumeLayout(False)
        CType(Me.sprTaxDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTaxDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbSelfAS.ResumeLayout(False)
        CType(Me.sprTaxPaidBeforeSA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTaxPaidBeforeSA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbTaxCreditDetails.ResumeLayout(False)
        Me.grbTaxCreditDetails.PerformLayout()
        CType(Me.sprTaxCredit115JAA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTaxCredit115JAA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb234A.ResumeLayout(False)
        Me.grb234A.PerformLayout()
        CType(Me.spr234A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr234A_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbRelief.ResumeLayout(False)
        CType(Me.sprReliefDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprReliefDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbAgriculture.ResumeLayout(False)
        Me.grbAgriculture.PerformLayout()
        Me.grbRebate.ResumeLayout(False)
        CType(Me.sprRebate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRebate_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbInterest.ResumeLayout(False)
        Me.grbInterest.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grb234BDetails.ResumeLayout(False)
        CType(Me.spr234BDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr234BDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbTaxCredit115JAA.ResumeLayout(False)
        Me.grbTaxCredit115JAA.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.picNewRegime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.picSATax2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSATax1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.TStButom.ResumeLayout(False)
        Me.TStButom.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.grbCrtl.ResumeLayout(False)
        Me.grbCrtl.PerformLayout()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
