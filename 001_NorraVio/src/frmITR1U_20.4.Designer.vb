Partial Class frmITR1U_20
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmITR1U_20))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(231, 20)
        Me.Label121.TabIndex = 181
        Me.Label121.Text = "ii. Preventive Health CheckUp"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.Location = New System.Drawing.Point(768, 372)
        Me.Label122.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(85, 20)
        Me.Label122.TabIndex = 180
        Me.Label122.Text = "a. Parents"
        '
        'Label115
        '
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(117, 561)
        Me.Label115.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(409, 48)
        Me.Label115.TabIndex = 179
        Me.Label115.Text = "iii. Medical Expenditure (This deduction to be claimed on which health insurance " &
    "is not claimed)"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(117, 502)
        Me.Label113.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(149, 20)
        Me.Label113.TabIndex = 178
        Me.Label113.Text = "i. Health Insurance"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.Location = New System.Drawing.Point(117, 532)
        Me.Label114.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(231, 20)
        Me.Label114.TabIndex = 177
        Me.Label114.Text = "ii. Preventive Health CheckUp"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(89, 466)
        Me.Label107.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(259, 20)
        Me.Label107.TabIndex = 176
        Me.Label107.Text = "b. Self and Family (senior citizen)"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(117, 401)
        Me.Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(149, 20)
        Me.Label79.TabIndex = 175
        Me.Label79.Text = "i. Health Insurance"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(117, 431)
        Me.Label74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(231, 20)
        Me.Label74.TabIndex = 174
        Me.Label74.Text = "ii. Preventive Health CheckUp"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(693, 326)
        Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(420, 18)
        Me.Label70.TabIndex = 173
        Me.Label70.Text = "2. Whether any one of your parents is a senior citizen?"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.DarkRed
        Me.Label62.Location = New System.Drawing.Point(32, 890)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(1179, 20)
        Me.Label62.TabIndex = 171
        Me.Label62.Text = "6. Schedule DI - Details of Investment  (Investment/ Deposit/ Payments for the p" &
    "urpose of claiming deduction under Part B of Chapter VIA)"
        '
        'cboDepPayInvClmUndDednVIA
        '
        Me.cboDepPayInvClmUndDednVIA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDepPayInvClmUndDednVIA.DropDownWidth = 275
        Me.cboDepPayInvClmUndDednVIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDepPayInvClmUndDednVIA.FormattingEnabled = True
        Me.cboDepPayInvClmUndDednVIA.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboDepPayInvClmUndDednVIA.Location = New System.Drawing.Point(672, 38)
        Me.cboDepPayInvClmUndDednVIA.Margin = New System.Windows.Forms.Padding(4)
        Me.cboDepPayInvClmUndDednVIA.Name = "cboDepPayInvClmUndDednVIA"
        Me.cboDepPayInvClmUndDednVIA.Size = New System.Drawing.Size(101, 25)
        Me.cboDepPayInvClmUndDednVIA.TabIndex = 170
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.DarkRed
        Me.Label59.Location = New System.Drawing.Point(51, 16)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(1181, 48)
        Me.Label59.TabIndex = 169
        Me.Label59.Text = resources.GetString("Label59.Text")
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(36, 233)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(297, 18)
        Me.Label34.TabIndex = 5
        Me.Label34.Text = "2. Allowable Deduction Total of (a to I)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.DarkRed
        Me.Label26.Location = New System.Drawing.Point(36, 299)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(160, 20)
        Me.Label26.TabIndex = 147
        Me.Label26.Text = "4. Schedule 80D -"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(36, 265)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(721, 18)
        Me.Label35.TabIndex = 6
        Me.Label35.Text = "3. Total Income (B4-2) (To avail the benefit of carry forward and set-off loss, p" &
    "lease use ITR-2)"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(57, 326)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(469, 47)
        Me.Label25.TabIndex = 148
        Me.Label25.Text = "1. Whether you or any your family member (excluding parents) is a senior citizen?" &
    ""
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.Location = New System.Drawing.Point(89, 373)
        Me.Label158.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(142, 20)
        Me.Label158.TabIndex = 149
        Me.Label158.Text = "a. Self and Family"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(36, 64)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(245, 18)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "1. Deduction under chapter VI A"
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Controls.Add(Me.Label41)
        Me.TabPage3.Controls.Add(Me.Label57)
        Me.TabPage3.Controls.Add(Me.txtRelief89)
        Me.TabPage3.Controls.Add(Me.txtEducationCess)
        Me.TabPage3.Controls.Add(Me.txtBalanceTaxPayable)
        Me.TabPage3.Controls.Add(Me.txtTCSPaid)
        Me.TabPage3.Controls.Add(Me.txtInterest234C)
        Me.TabPage3.Controls.Add(Me.txtTotIntrstPayable)
        Me.TabPage3.Controls.Add(Me.txtTaxPlusSCEduCess)
        Me.TabPage3.Controls.Add(Me.txtInterest234B)
        Me.TabPage3.Controls.Add(Me.txtTaxPayableIncome)
        Me.TabPage3.Controls.Add(Me.txtTotTxplsIntrst)
        Me.TabPage3.Controls.Add(Me.sprSchBA)
        Me.TabPage3.Controls.Add(Me.txtInterest234A)
        Me.TabPage3.Controls.Add(Me.txt87A)
        Me.TabPage3.Controls.Add(Me.txtInterest234F)
        Me.TabPage3.Controls.Add(Me.txtTaxPayableAfterRebate)
        Me.TabPage3.Controls.Add(Me.txtRefund)
        Me.TabPage3.Controls.Add(Me.txtTaxPayable)
        Me.TabPage3.Controls.Add(Me.txtTotalTaxPaid)
        Me.TabPage3.Controls.Add(Me.txtSATaxPaid)
        Me.TabPage3.Controls.Add(Me.txtTDSPaid)
        Me.TabPage3.Controls.Add(Me.txtAdvTaxPaid)
        Me.TabPage3.Controls.Add(Me.Label46)
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.TabPage3.Controls.Add(Me.Label88)
        Me.TabPage3.Controls.Add(Me.Label44)
        Me.TabPage3.Controls.Add(Me.Label89)
        Me.TabPage3.Controls.Add(Me.Label43)
        Me.TabPage3.Controls.Add(Me.Label94)
        Me.TabPage3.Controls.Add(Me.Label42)
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.TabPage3.Controls.Add(Me.Label90)
        Me.TabPage3.Controls.Add(Me.Label66)
        Me.TabPage3.Controls.Add(Me.Label45)
        Me.TabPage3.Controls.Add(Me.Label58)
        Me.TabPage3.Controls.Add(Me.Label56)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.Label55)
        Me.TabPage3.Controls.Add(Me.Label54)
        Me.TabPage3.Controls.Add(Me.Label36)
        Me.TabPage3.Controls.Add(Me.Label53)
        Me.TabPage3.Controls.Add(Me.Label52)
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.TabPage3.Location = New System.Drawing.Point(124, 4)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Size = New System.Drawing.Size(1243, 655)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Taxes Paid, Bank Detail"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(39, 247)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(78, 20)
        Me.Label41.TabIndex = 38
        Me.Label41.Text = "8.Interest"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(20, 15)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(257, 20)
        Me.Label57.TabIndex = 65
        Me.Label57.Text = "Part D:-TAX COMPUTATION "
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRelief89
        '
        Me.txtRelief89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRelief89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelief89.Location = New System.Drawing.Point(936, 187)
        Me.txtRelief89.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRelief89.Name = "txtRelief89"
        Me.txtRelief89.Size = New System.Drawing.Size(205, 23)
        Me.txtRelief89.TabIndex = 5
        Me.txtRelief89.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEducationCess
        '
        Me.txtEducationCess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEducationCess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEducationCess.Location = New System.Drawing.Point(936, 127)
        Me.txtEducationCess.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEducationCess.Name = "txtEducationCess"
        Me.txtEducationCess.Size = New System.Drawing.Size(205, 23)
        Me.txtEducationCess.TabIndex = 3
        Me.txtEducationCess.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBalanceTaxPayable
        '
        Me.txtBalanceTaxPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBalanceTaxPayable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBalanceTaxPayable.Location = New System.Drawing.Point(936, 215)
        Me.txtBalanceTaxPayable.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBalanceTaxPayable.Name = "txtBalanceTaxPayable"
        Me.txtBalanceTaxPayable.Size = New System.Drawing.Size(205, 23)
        Me.txtBalanceTaxPayable.TabIndex = 6
        Me.txtBalanceTaxPayable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTCSPaid
        '
        Me.txtTCSPaid.BackColor = System.Drawing.SystemColors.Control
        Me.txtTCSPaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTCSPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTCSPaid.Location = New System.Drawing.Point(936, 422)
        Me.txtTCSPaid.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTCSPaid.Name = "txtTCSPaid"
        Me.txtTCSPaid.Size = New System.Drawing.Size(202, 24)
        Me.txtTCSPaid.TabIndex = 3
        Me.txtTCSPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtInterest234C
        '
        Me.txtInterest234C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInterest234C.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterest234C.Location = New System.Drawing.Point(616, 244)
        Me.txtInterest234C.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInterest234C.Name = "txtInterest234C"
        Me.txtInterest234C.Size = New System.Drawing.Size(86, 23)
        Me.txtInterest234C.TabIndex = 18
        Me.txtInterest234C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotIntrstPayable
        '
        Me.txtTotIntrstPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotIntrstPayable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotIntrstPayable.Location = New System.Drawing.Point(936, 244)
        Me.txtTotIntrstPayable.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotIntrstPayable.Name = "txtTotIntrstPayable"
        Me.txtTotIntrstPayable.Size = New System.Drawing.Size(205, 23)
        Me.txtTotIntrstPayable.TabIndex = 7
        Me.txtTotIntrstPayable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxPlusSCEduCess
        '
        Me.txtTaxPlusSCEduCess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPlusSCEduCess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxPlusSCEduCess.Location = New System.Drawing.Point(936, 155)
        Me.txtTaxPlusSCEduCess.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxPlusSCEduCess.Name = "txtTaxPlusSCEduCess"
        Me.txtTaxPlusSCEduCess.ReadOnly = True
        Me.txtTaxPlusSCEduCess.Size = New System.Drawing.Size(205, 23)
        Me.txtTaxPlusSCEduCess.TabIndex = 4
        Me.txtTaxPlusSCEduCess.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtInterest234B
        '
        Me.txtInterest234B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInterest234B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterest234B.Location = New System.Drawing.Point(419, 244)
        Me.txtInterest234B.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInterest234B.Name = "txtInterest234B"
        Me.txtInterest234B.Size = New System.Drawing.Size(86, 23)
        Me.txtInterest234B.TabIndex = 17
        Me.txtInterest234B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxPayableIncome
        '
        Me.txtTaxPayableIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPayableIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxPayableIncome.Location = New System.Drawing.Point(936, 41)
        Me.txtTaxPayableIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxPayableIncome.Name = "txtTaxPayableIncome"
        Me.txtTaxPayableIncome.Size = New System.Drawing.Size(205, 23)
        Me.txtTaxPayableIncome.TabIndex = 0
        Me.txtTaxPayableIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotTxplsIntrst
        '
        Me.txtTotTxplsIntrst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotTxplsIntrst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotTxplsIntrst.Location = New System.Drawing.Point(936, 272)
        Me.txtTotTxplsIntrst.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotTxplsIntrst.Name = "txtTotTxplsIntrst"
        Me.txtTotTxplsIntrst.ReadOnly = True
        Me.txtTotTxplsIntrst.Size = New System.Drawing.Size(205, 23)
        Me.txtTotTxplsIntrst.TabIndex = 8
        Me.txtTotTxplsIntrst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprSchBA
        '
        Me.sprSchBA.About = "3.0.2004.2005"
        Me.sprSchBA.AccessibleDescription = "sprSchBA, Sheet1, Row 0, Column 0, "
        Me.sprSchBA.BackColor = System.Drawing.Color.Transparent
        Me.sprSchBA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchBA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchBA.ContextMenuStrip = Me.mnuOption
        Me.sprSchBA.EditModeReplace = True
        Me.sprSchBA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprSchBA.Location = New System.Drawing.Point(31, 586)
        Me.sprSchBA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchBA.Name = "sprSchBA"
        Me.sprSchBA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchBA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBA_Sheet1})
        Me.sprSchBA.Size = New System.Drawing.Size(1079, 153)
        Me.sprSchBA.TabIndex = 116
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchBA.TextTipAppearance = TipAppearance1
        Me.sprSchBA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchBA.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSchBA_Sheet1
        '
        Me.sprSchBA_Sheet1.Reset()
        Me.sprSchBA_Sheet1.SheetName = "Sheet1"
        Me.sprSchBA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchBA_Sheet1.ColumnCount = 4
        Me.sprSchBA_Sheet1.RowCount = 2
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Bank IFS Code"
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name of Bank"
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Account No."
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Select Account for Refund Credit"
        Me.sprSchBA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchBA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchBA_Sheet1.ColumnHeader.Rows.Get(0).Height = 23.0!
        TextCellType1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType1.MaxLength = 12
        Me.sprSchBA_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprSchBA_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSchBA_Sheet1.Columns.Get(0).Label = "Bank IFS Code"
        Me.sprSchBA_Sheet1.Columns.Get(0).Width = 113.0!
        Me.sprSchBA_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprSchBA_Sheet1.Columns.Get(1).Label = "Name of Bank"
        Me.sprSchBA_Sheet1.Columns.Get(1).Width = 244.0!
        Me.sprSchBA_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.sprSchBA_Sheet1.Columns.Get(2).Label = "Account No."
        Me.sprSchBA_Sheet1.Columns.Get(2).Width = 206.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType1.ItemData = New String() {"Y", "N"}
        ComboBoxCellType1.Items = New String() {"Yes", "No"}
        Me.sprSchBA_Sheet1.Columns.Get(3).CellType = ComboBoxCellType1
        Me.sprSchBA_Sheet1.Columns.Get(3).Label = "Select Account for Refund Credit"
        Me.sprSchBA_Sheet1.Columns.Get(3).Width = 185.0!
        Me.sprSchBA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSchBA_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSchBA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchBA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchBA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchBA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchBA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtInterest234A
        '
        Me.txtInterest234A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInterest234A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterest234A.Location = New System.Drawing.Point(228, 245)
        Me.txtInterest234A.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInterest234A.Name = "txtInterest234A"
        Me.txtInterest234A.Size = New System.Drawing.Size(86, 23)
        Me.txtInterest234A.TabIndex = 16
        Me.txtInterest234A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt87A
        '
        Me.txt87A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt87A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt87A.Location = New System.Drawing.Point(936, 69)
        Me.txt87A.Margin = New System.Windows.Forms.Padding(4)
        Me.txt87A.Name = "txt87A"
        Me.txt87A.Size = New System.Drawing.Size(205, 23)
        Me.txt87A.TabIndex = 1
        Me.txt87A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtInterest234F
        '
        Me.txtInterest234F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInterest234F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterest234F.Location = New System.Drawing.Point(829, 244)
        Me.txtInterest234F.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInterest234F.Name = "txtInterest234F"
        Me.txtInterest234F.Size = New System.Drawing.Size(86, 23)
        Me.txtInterest234F.TabIndex = 67
        Me.txtInterest234F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxPayableAfterRebate
        '
        Me.txtTaxPayableAfterRebate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPayableAfterRebate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxPayableAfterRebate.Location = New System.Drawing.Point(936, 98)
        Me.txtTaxPayableAfterRebate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxPayableAfterRebate.Name = "txtTaxPayableAfterRebate"
        Me.txtTaxPayableAfterRebate.Size = New System.Drawing.Size(205, 23)
        Me.txtTaxPayableAfterRebate.TabIndex = 2
        Me.txtTaxPayableAfterRebate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRefund
        '
        Me.txtRefund.BackColor = System.Drawing.SystemColors.Control
        Me.txtRefund.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRefund.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRefund.Location = New System.Drawing.Point(936, 521)
        Me.txtRefund.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefund.Name = "txtRefund"
        Me.txtRefund.Size = New System.Drawing.Size(202, 23)
        Me.txtRefund.TabIndex = 6
        Me.txtRefund.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxPayable
        '
        Me.txtTaxPayable.BackColor = System.Drawing.SystemColors.Control
        Me.txtTaxPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPayable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxPayable.Location = New System.Drawing.Point(936, 489)
        Me.txtTaxPayable.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxPayable.Name = "txtTaxPayable"
        Me.txtTaxPayable.Size = New System.Drawing.Size(202, 23)
        Me.txtTaxPayable.TabIndex = 5
        Me.txtTaxPayable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalTaxPaid
        '
        Me.txtTotalTaxPaid.BackColor = System.Drawing.SystemColors.Control
        Me.txtTotalTaxPaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalTaxPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalTaxPaid.Location = New System.Drawing.Point(936, 457)
        Me.txtTotalTaxPaid.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalTaxPaid.Name = "txtTotalTaxPaid"
        Me.txtTotalTaxPaid.Size = New System.Drawing.Size(202, 23)
        Me.txtTotalTaxPaid.TabIndex = 4
        Me.txtTotalTaxPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSATaxPaid
        '
        Me.txtSATaxPaid.BackColor = System.Drawing.SystemColors.Control
        Me.txtSATaxPaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSATaxPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSATaxPaid.Location = New System.Drawing.Point(936, 362)
        Me.txtSATaxPaid.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSATaxPaid.Name = "txtSATaxPaid"
        Me.txtSATaxPaid.Size = New System.Drawing.Size(202, 23)
        Me.txtSATaxPaid.TabIndex = 1
        Me.txtSATaxPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTDSPaid
        '
        Me.txtTDSPaid.BackColor = System.Drawing.SystemColors.Control
        Me.txtTDSPaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTDSPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTDSPaid.Location = New System.Drawing.Point(936, 393)
        Me.txtTDSPaid.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTDSPaid.Name = "txtTDSPaid"
        Me.txtTDSPaid.Size = New System.Drawing.Size(202, 23)
        Me.txtTDSPaid.TabIndex = 2
        Me.txtTDSPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAdvTaxPaid
        '
        Me.txtAdvTaxPaid.BackColor = System.Drawing.SystemColors.Control
        Me.txtAdvTaxPaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdvTaxPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdvTaxPaid.Location = New System.Drawing.Point(936, 332)
        Me.txtAdvTaxPaid.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAdvTaxPaid.Name = "txtAdvTaxPaid"
        Me.txtAdvTaxPaid.Size = New System.Drawing.Size(202, 23)
        Me.txtAdvTaxPaid.TabIndex = 0
        Me.txtAdvTaxPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(36, 277)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(279, 20)
        Me.Label46.TabIndex = 24
        Me.Label46.Text = "9.Total Tax and Intrest Payable(7+8)"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(39, 220)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(220, 20)
        Me.Label40.TabIndex = 37
        Me.Label40.Text = "7.Balance Tax Payable (5-6)"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(39, 74)
        Me.Label88.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(142, 20)
        Me.Label88.TabIndex = 41
        Me.Label88.Text = "2.Rebate u/s  87A"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(531, 246)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(76, 20)
        Me.Label44.TabIndex = 22
        Me.Label44.Text = "u/s 234C"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(39, 103)
        Me.Label89.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(253, 20)
        Me.Label89.TabIndex = 42
        Me.Label89.Text = "3.Tax Payable After Rebate (1-2)"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(333, 246)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(76, 20)
        Me.Label43.TabIndex = 21
        Me.Label43.Text = "u/s 234B"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(36, 428)
        Me.Label94.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(107, 20)
        Me.Label94.TabIndex = 160
        Me.Label94.Text = "4. Total TCS "
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(140, 249)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(80, 20)
        Me.Label42.TabIndex = 20
        Me.Label42.Text = " u/s 234A"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(39, 194)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(222, 20)
        Me.Label39.TabIndex = 17
        Me.Label39.Text = "6.Relief under Section 89 (1)"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(709, 245)
        Me.Label90.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(107, 20)
        Me.Label90.TabIndex = 66
        Me.Label90.Text = "Fee u/s 234F"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label66.Location = New System.Drawing.Point(27, 560)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(920, 20)
        Me.Label66.TabIndex = 115
        Me.Label66.Text = "Details of all Bank Accounts held in India at any time during the previous year (e" &
    "xcluding dormant accounts)"
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(20, 303)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(1121, 27)
        Me.Label45.TabIndex = 71
        Me.Label45.Text = "Taxes Paid"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(36, 524)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(619, 20)
        Me.Label58.TabIndex = 35
        Me.Label58.Text = "7.Refund (5-9) (enter if, 5 is greater than 9, also give Bank Account details Bel" &
    "ow)"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(36, 492)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(489, 20)
        Me.Label56.TabIndex = 29
        Me.Label56.Text = "6.Tax Payable (9-5)(Enter if 9 is greater than 5, else leave blank)"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(39, 160)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(196, 20)
        Me.Label38.TabIndex = 16
        Me.Label38.Text = "5.Total Tax && Cess (3+4)"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(36, 460)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(235, 20)
        Me.Label55.TabIndex = 28
        Me.Label55.Text = "5. Total Taxes Paid (1+2+3+4)"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(36, 364)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(186, 20)
        Me.Label54.TabIndex = 27
        Me.Label54.Text = "2. Self Assessment Tax"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(37, 46)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(237, 20)
        Me.Label36.TabIndex = 14
        Me.Label36.Text = "1.Tax Payable on Total Income"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(36, 396)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(98, 20)
        Me.Label53.TabIndex = 26
        Me.Label53.Text = "3.Total TDS"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(36, 332)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(128, 20)
        Me.Label52.TabIndex = 25
        Me.Label52.Text = "1. Advance Tax "
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(39, 132)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(329, 20)
        Me.Label37.TabIndex = 15
        Me.Label37.Text = "4.Health and education Cess @ 4%  on (3)"
        '
        'TabPage4
        '
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.Controls.Add(Me.txtTDS26QC)
        Me.TabPage4.Controls.Add(Me.sprTDS26QC)
        Me.TabPage4.Controls.Add(Me.txtTotalTCS)
        Me.TabPage4.Controls.Add(Me.sprTCS)
        Me.TabPage4.Controls.Add(Me.txtTotTaxDeductedFrmSal)
        Me.TabPage4.Controls.Add(Me.txtTotAdvTxAmt)
        Me.TabPage4.Controls.Add(Me.sprTxPayment)
        Me.TabPage4.Controls.Add(Me.txtTotAmtClaimed)
        Me.TabPage4.Controls.Add(Me.txtTotTaxDctdOthThanSal)
        Me.TabPage4.Controls.Add(Me.sprTDS16A)
        Me.TabPage4.Controls.Add(Me.sprTDS16AB)
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Controls.Add(Me.Label172)
        Me.TabPage4.Controls.Add(Me.Label50)
        Me.TabPage4.Controls.Add(Me.Label49)
        Me.TabPage4.Controls.Add(Me.Label48)
        Me.TabPage4.Location = New System.Drawing.Point(124, 4)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Size = New System.Drawing.Size(1243, 655)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Adv./TDS/TCS/SA"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'txtTDS26QC
        '
        Me.txtTDS26QC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTDS26QC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTDS26QC.Location = New System.Drawing.Point(955, 694)
        Me.txtTDS26QC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTDS26QC.Name = "txtTDS26QC"
        Me.txtTDS26QC.ReadOnly = True
        Me.txtTDS26QC.Size = New System.Drawing.Size(147, 23)
        Me.txtTDS26QC.TabIndex = 133
        Me.txtTDS26QC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprTDS26QC
        '
        Me.sprTDS26QC.About = "3.0.2004.2005"
        Me.sprTDS26QC.AccessibleDescription = "sprTDS26QC, Sheet1, Row 0, Column 0, "
        Me.sprTDS26QC.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS26QC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTDS26QC.ContextMenuStrip = Me.mnuOption
        Me.sprTDS26QC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTDS26QC.Location = New System.Drawing.Point(29, 588)
        Me.sprTDS26QC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprTDS26QC.Name = "sprTDS26QC"
        Me.sprTDS26QC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTDS26QC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS26QC_Sheet1})
        Me.sprTDS26QC.Size = New System.Drawing.Size(1230, 102)
        Me.sprTDS26QC.TabIndex = 132
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTDS26QC.TextTipAppearance = TipAppearance3
        Me.sprTDS26QC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTDS26QC.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprTDS26QC_Sheet1
        '
        Me.sprTDS26QC_Sheet1.Reset()
        Me.sprTDS26QC_Sheet1.SheetName = "Sheet1"
        Me.sprTDS26QC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTDS26QC_Sheet1.ColumnCount = 7
        Me.sprTDS26QC_Sheet1.RowCount = 2
        Me.sprTDS26QC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "PAN of the Tenant"
        Me.sprTDS26QC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Aadhar No of Tenant"
        Me.sprTDS26QC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Name of Tenant"
        Me.sprTDS26QC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount which is subject to tax deducted"
        Me.sprTDS26QC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Deducted F.Y.[YYYY]"
        Me.sprTDS26QC_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Tax Deducted"
        Me.sprTDS26QC_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount claimed for this year"
        Me.sprTDS26QC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS26QC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTDS26QC_Sheet1.ColumnHeader.Rows.Get(0).Height = 29.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "UUUUU####U"
        Me.sprTDS26QC_Sheet1.Columns.Get(0).CellType = MaskCellType1
        Me.sprTDS26QC_Sheet1.Columns.Get(0).Label = "PAN of the Tenant"
        Me.sprTDS26QC_Sheet1.Columns.Get(0).Width = 123.0!
        TextCellType4.MaxLength = 12
        Me.sprTDS26QC_Sheet1.Columns.Get(1).CellType = TextCellType4
        Me.sprTDS26QC_Sheet1.Columns.Get(1).Label = "Aadhar No of Tenant"
        Me.sprTDS26QC_Sheet1.Columns.Get(1).Width = 102.0!
        Me.sprTDS26QC_Sheet1.Columns.Get(2).CellType = TextCellType5
        Me.sprTDS26QC_Sheet1.Columns.Get(2).Label = "Name of Tenant"
        Me.sprTDS26QC_Sheet1.Columns.Get(2).Width = 196.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = 0R
        Me.sprTDS26QC_Sheet1.Columns.Get(3).CellType = NumberCellType1
        Me.sprTDS26QC_Sheet1.Columns.Get(3).Label = "Amount which is subject to tax deducted"
        Me.sprTDS26QC_Sheet1.Columns.Get(3).Width = 128.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "####"
        Me.sprTDS26QC_Sheet1.Columns.Get(4).CellType = MaskCellType2
        Me.sprTDS26QC_Sheet1.Columns.Get(4).Label = "Deducted F.Y.[YYYY]"
        Me.sprTDS26QC_Sheet1.Columns.Get(4).Width = 85.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        Me.sprTDS26QC_Sheet1.Columns.Get(5).CellType = NumberCellType2
        Me.sprTDS26QC_Sheet1.Columns.Get(5).Label = "Tax Deducted"
        Me.sprTDS26QC_Sheet1.Columns.Get(5).Width = 84.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        Me.sprTDS26QC_Sheet1.Columns.Get(6).CellType = NumberCellType3
        Me.sprTDS26QC_Sheet1.Columns.Get(6).Label = "Amount claimed for this year"
        Me.sprTDS26QC_Sheet1.Columns.Get(6).Width = 128.0!
        Me.sprTDS26QC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprTDS26QC_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprTDS26QC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS26QC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTDS26QC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS26QC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTDS26QC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtTotalTCS
        '
        Me.txtTotalTCS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalTCS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalTCS.Location = New System.Drawing.Point(821, 884)
        Me.txtTotalTCS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalTCS.Name = "txtTotalTCS"
        Me.txtTotalTCS.ReadOnly = True
        Me.txtTotalTCS.Size = New System.Drawing.Size(146, 23)
        Me.txtTotalTCS.TabIndex = 129
        Me.txtTotalTCS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprTCS
        '
        Me.sprTCS.About = "3.0.2004.2005"
        Me.sprTCS.AccessibleDescription = "sprTCS, Sheet1, Row 0, Column 0, "
        Me.sprTCS.BackColor = System.Drawing.Color.Transparent
        Me.sprTCS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTCS.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprTCS.ContextMenuStrip = Me.mnuOption
        Me.sprTCS.EditModeReplace = True
        Me.sprTCS.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprTCS.Location = New System.Drawing.Point(31, 750)
        Me.sprTCS.Margin = New System.Windows.Forms.Padding(4)
        Me.sprTCS.Name = "sprTCS"
        Me.sprTCS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTCS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTCS_Sheet1})
        Me.sprTCS.Size = New System.Drawing.Size(1058, 128)
        Me.sprTCS.TabIndex = 56
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTCS.TextTipAppearance = TipAppearance2
        Me.sprTCS.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTCS.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprTCS_Sheet1
        '
        Me.sprTCS_Sheet1.Reset()
        Me.sprTCS_Sheet1.SheetName = "Sheet1"
        Me.sprTCS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTCS_Sheet1.ColumnCount = 6
        Me.sprTCS_Sheet1.ColumnHeader.RowCount = 2
        Me.sprTCS_Sheet1.RowCount = 2
        Me.sprTCS_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.sprTCS_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "TAN of Deductor"
        Me.sprTCS_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name of the Deductor"
        Me.sprTCS_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount which is subject to tax deduction /collection"
        Me.sprTCS_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Deducted F.Y.(YYYY)"
        Me.sprTCS_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Total Tax Deducted "
        Me.sprTCS_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount out of(5) claimed for this year"
        Me.sprTCS_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTCS_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTCS_Sheet1.ColumnHeader.Rows.Get(0).Height = 40.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "UUUU#####U"
        Me.sprTCS_Sheet1.Columns.Get(0).CellType = MaskCellType3
        Me.sprTCS_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTCS_Sheet1.Columns.Get(0).Width = 117.0!
        Me.sprTCS_Sheet1.Columns.Get(1).CellType = TextCellType6
        Me.sprTCS_Sheet1.Columns.Get(1).Width = 193.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = 0R
        Me.sprTCS_Sheet1.Columns.Get(2).CellType = NumberCellType4
        Me.sprTCS_Sheet1.Columns.Get(2).Width = 138.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 9999.0R
        NumberCellType5.MinimumValue = 0R
        Me.sprTCS_Sheet1.Columns.Get(3).CellType = NumberCellType5
        Me.sprTCS_Sheet1.Columns.Get(3).Width = 91.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = 0R
        Me.sprTCS_Sheet1.Columns.Get(4).CellType = NumberCellType6
        Me.sprTCS_Sheet1.Columns.Get(4).Width = 94.0!
    End Sub
#End Region
End Class
