Partial Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.txtSalPer.Location = New System.Drawing.Point(645, 69)
        Me.txtSalPer.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSalPer.Name = "txtSalPer"
        Me.txtSalPer.Size = New System.Drawing.Size(118, 23)
        Me.txtSalPer.TabIndex = 2
        Me.txtSalPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSal16iaDed
        '
        Me.txtSal16iaDed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSal16iaDed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSal16iaDed.Location = New System.Drawing.Point(456, 256)
        Me.txtSal16iaDed.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSal16iaDed.Name = "txtSal16iaDed"
        Me.txtSal16iaDed.Size = New System.Drawing.Size(194, 23)
        Me.txtSal16iaDed.TabIndex = 4
        Me.txtSal16iaDed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHPRent
        '
        Me.txtHPRent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHPRent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPRent.Location = New System.Drawing.Point(663, 407)
        Me.txtHPRent.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHPRent.Name = "txtHPRent"
        Me.txtHPRent.Size = New System.Drawing.Size(194, 23)
        Me.txtHPRent.TabIndex = 7
        Me.txtHPRent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSal
        '
        Me.txtSal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSal.Location = New System.Drawing.Point(259, 69)
        Me.txtSal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSal.Name = "txtSal"
        Me.txtSal.Size = New System.Drawing.Size(123, 23)
        Me.txtSal.TabIndex = 0
        Me.txtSal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGrossTotalIncome
        '
        Me.txtGrossTotalIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGrossTotalIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrossTotalIncome.Location = New System.Drawing.Point(927, 774)
        Me.txtGrossTotalIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGrossTotalIncome.Name = "txtGrossTotalIncome"
        Me.txtGrossTotalIncome.ReadOnly = True
        Me.txtGrossTotalIncome.Size = New System.Drawing.Size(194, 23)
        Me.txtGrossTotalIncome.TabIndex = 14
        Me.txtGrossTotalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOtherIncome
        '
        Me.txtOtherIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOtherIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherIncome.Location = New System.Drawing.Point(927, 676)
        Me.txtOtherIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherIncome.Name = "txtOtherIncome"
        Me.txtOtherIncome.ReadOnly = True
        Me.txtOtherIncome.Size = New System.Drawing.Size(194, 23)
        Me.txtOtherIncome.TabIndex = 13
        Me.txtOtherIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHouseIncome
        '
        Me.txtHouseIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHouseIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHouseIncome.Location = New System.Drawing.Point(927, 598)
        Me.txtHouseIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHouseIncome.Name = "txtHouseIncome"
        Me.txtHouseIncome.ReadOnly = True
        Me.txtHouseIncome.Size = New System.Drawing.Size(194, 23)
        Me.txtHouseIncome.TabIndex = 12
        Me.txtHouseIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalIncome
        '
        Me.txtSalIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalIncome.Location = New System.Drawing.Point(927, 319)
        Me.txtSalIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSalIncome.Name = "txtSalIncome"
        Me.txtSalIncome.ReadOnly = True
        Me.txtSalIncome.Size = New System.Drawing.Size(194, 23)
        Me.txtSalIncome.TabIndex = 5
        Me.txtSalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(56, 754)
        Me.Label97.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(449, 20)
        Me.Label97.TabIndex = 169
        Me.Label97.Text = "Less: Deduction u/s 57(iia) (in case of family pension only)"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(88, 560)
        Me.Label96.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(463, 20)
        Me.Label96.TabIndex = 167
        Me.Label96.Text = "vi. Arrears/Unrealised rent received during the year less 30%"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(56, 315)
        Me.Label95.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(225, 20)
        Me.Label95.TabIndex = 163
        Me.Label95.Text = "vi. Professional tax u/s 16(iii)"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(56, 287)
        Me.Label85.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(280, 20)
        Me.Label85.TabIndex = 162
        Me.Label85.Text = "v. Entertainment allowance u/s 16(ii)"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(56, 235)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(152, 20)
        Me.Label63.TabIndex = 161
        Me.Label63.Text = "iii. Net Salary (i – ii)"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(387, 69)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(242, 20)
        Me.Label30.TabIndex = 160
        Me.Label30.Text = "b. Value of perquisites u/s17(2)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DarkRed
        Me.Label19.Location = New System.Drawing.Point(664, 385)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(592, 20)
        Me.Label19.TabIndex = 159
        Me.Label19.Text = "Maximum Loss from House property that can be set-off is Rs. 2 Lakh"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(88, 442)
        Me.Label112.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(231, 20)
        Me.Label112.TabIndex = 83
        Me.Label112.Text = "ii. Tax paid to local authorities"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(88, 471)
        Me.Label111.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(172, 20)
        Me.Label111.TabIndex = 82
        Me.Label111.Text = "iii. Annual Value (i – ii)"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(88, 501)
        Me.Label110.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(185, 20)
        Me.Label110.TabIndex = 81
        Me.Label110.Text = "iv. 30% of Annual Value"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(88, 530)
        Me.Label109.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(295, 20)
        Me.Label109.TabIndex = 80
        Me.Label109.Text = "v. Interest payable on borrowed capital"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(88, 590)
        Me.Label108.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(522, 20)
        Me.Label108.TabIndex = 79
        Me.Label108.Text = "vii. Income chargeable under the head ‘House Property’ (iii – iv – v+vi)"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(21, 38)
        Me.Label106.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(142, 18)
        Me.Label106.TabIndex = 72
        Me.Label106.Text = "B1. Salary Details"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(49, 69)
        Me.Label105.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(202, 20)
        Me.Label105.TabIndex = 71
        Me.Label105.Text = "ia. Salary as per u/s 17(1)"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(49, 102)
        Me.Label104.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(849, 20)
        Me.Label104.TabIndex = 70
        Me.Label104.Text = "ii. Less allowances to the extent exempt u/s 10 (Ensure that it is included in Sa" &
    "lary income u/s 17(1)/17(2)/17(3))"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(768, 69)
        Me.Label102.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(262, 20)
        Me.Label102.TabIndex = 68
        Me.Label102.Text = "c. Profit in lieu of salary u/s  17(3)"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(56, 260)
        Me.Label101.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(255, 20)
        Me.Label101.TabIndex = 67
        Me.Label101.Text = "iv. Standard deduction u/s 16(ia) "
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(28, 386)
        Me.Label100.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(423, 18)
        Me.Label100.TabIndex = 66
        Me.Label100.Text = "B2. House Property    (If let out, furnish details below –)"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(88, 412)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(359, 20)
        Me.Label64.TabIndex = 65
        Me.Label64.Text = "i. Gross rent received/ receivable/ letable value"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 7)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(1113, 27)
        Me.Label20.TabIndex = 64
        Me.Label20.Text = "Part B && C  Gross Total Income"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboHPType
        '
        Me.cboHPType.AutoCompleteCustomSource.AddRange(New String() {"Self Occupied", "Let Out"})
        Me.cboHPType.FormattingEnabled = True
        Me.cboHPType.Items.AddRange(New Object() {"Let Out", "Self-Occupied", "Deemed let out"})
        Me.cboHPType.Location = New System.Drawing.Point(541, 385)
        Me.cboHPType.Margin = New System.Windows.Forms.Padding(4)
        Me.cboHPType.Name = "cboHPType"
        Me.cboHPType.Size = New System.Drawing.Size(112, 24)
        Me.cboHPType.TabIndex = 6
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(28, 783)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(242, 18)
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "B4.Gross Total Income(1+2+3)"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(28, 629)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(414, 18)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "B3.Income chargeable under the head 'Other Sources'"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(56, 343)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(464, 20)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "vii. Income chargeable under the head ‘Salaries’ ( iii - iv -v-vi)"
        '
        'TabPage8
        '
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.Controls.Add(Me.txtExemptOth)
        Me.TabPage8.Controls.Add(Me.sprExemptIncome)
        Me.TabPage8.Controls.Add(Me.txtDednAttrInvstExpndTotal)
        Me.TabPage8.Controls.Add(Me.txtDeduction)
        Me.TabPage8.Controls.Add(Me.txtEligibleAmountDedTotal)
        Me.TabPage8.Controls.Add(Me.txtParentsSeniorCitizen)
        Me.TabPage8.Controls.Add(Me.txtParents)
        Me.TabPage8.Controls.Add(Me.txtSelfAndFamilySeniorCitizen)
        Me.TabPage8.Controls.Add(Me.txtSelfAndFamily)
        Me.TabPage8.Controls.Add(Me.txtEligibleAmountOfDedn)
        Me.TabPage8.Controls.Add(Me.txtMedicalExpParentsSrCtzn)
        Me.TabPage8.Controls.Add(Me.txtPrevHlthChckUpParentsSrCtzn)
        Me.TabPage8.Controls.Add(Me.txtHlthInsPremParentsSrCtzn)
        Me.TabPage8.Controls.Add(Me.txtPrevHlthChckUpParents)
        Me.TabPage8.Controls.Add(Me.txtHlthInsPremParents)
        Me.TabPage8.Controls.Add(Me.txtMedicalExpSlfFamSrCtzn)
        Me.TabPage8.Controls.Add(Me.txtPrevHlthChckUpSlfFamSrCtzn)
        Me.TabPage8.Controls.Add(Me.txtHlthInsPremSlfFamSrCtzn)
        Me.TabPage8.Controls.Add(Me.txtPrevHlthChckUpSlfFam)
        Me.TabPage8.Controls.Add(Me.txtHealthInsPremSlfFam)
        Me.TabPage8.Controls.Add(Me.sprSchDI)
        Me.TabPage8.Controls.Add(Me.txtTotalDeduction)
        Me.TabPage8.Controls.Add(Me.txtTotalIncome)
        Me.TabPage8.Controls.Add(Me.sprDeduction)
        Me.TabPage8.Controls.Add(Me.Label7)
        Me.TabPage8.Controls.Add(Me.cboParentsSeniorCitizenFlag)
        Me.TabPage8.Controls.Add(Me.cboSeniorCitizenFlag)
        Me.TabPage8.Controls.Add(Me.Label123)
        Me.TabPage8.Controls.Add(Me.Label116)
        Me.TabPage8.Controls.Add(Me.Label117)
        Me.TabPage8.Controls.Add(Me.Label118)
        Me.TabPage8.Controls.Add(Me.Label119)
        Me.TabPage8.Controls.Add(Me.Label120)
        Me.TabPage8.Controls.Add(Me.Label121)
        Me.TabPage8.Controls.Add(Me.Label122)
        Me.TabPage8.Controls.Add(Me.Label115)
        Me.TabPage8.Controls.Add(Me.Label113)
        Me.TabPage8.Controls.Add(Me.Label114)
        Me.TabPage8.Controls.Add(Me.Label107)
        Me.TabPage8.Controls.Add(Me.Label79)
        Me.TabPage8.Controls.Add(Me.Label74)
        Me.TabPage8.Controls.Add(Me.Label70)
        Me.TabPage8.Controls.Add(Me.Label62)
        Me.TabPage8.Controls.Add(Me.cboDepPayInvClmUndDednVIA)
        Me.TabPage8.Controls.Add(Me.Label59)
        Me.TabPage8.Controls.Add(Me.Label34)
        Me.TabPage8.Controls.Add(Me.Label26)
        Me.TabPage8.Controls.Add(Me.Label35)
        Me.TabPage8.Controls.Add(Me.Label25)
        Me.TabPage8.Controls.Add(Me.Label158)
        Me.TabPage8.Controls.Add(Me.Label33)
        Me.TabPage8.Location = New System.Drawing.Point(124, 4)
        Me.TabPage8.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1243, 655)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Deduction/Exempt Income"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'txtExemptOth
        '
        Me.txtExemptOth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExemptOth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExemptOth.Location = New System.Drawing.Point(869, 837)
        Me.txtExemptOth.Margin = New System.Windows.Forms.Padding(4)
        Me.txtExemptOth.Name = "txtExemptOth"
        Me.txtExemptOth.ReadOnly = True
        Me.txtExemptOth.Size = New System.Drawing.Size(205, 23)
        Me.txtExemptOth.TabIndex = 167
        Me.txtExemptOth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprExemptIncome
        '
        Me.sprExemptIncome.About = "3.0.2004.2005"
        Me.sprExemptIncome.AccessibleDescription = "sprExemptIncome, Sheet1, Row 0, Column 0, "
        Me.sprExemptIncome.BackColor = System.Drawing.Color.Transparent
        Me.sprExemptIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprExemptIncome.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprExemptIncome.ContextMenuStrip = Me.mnuOption
        Me.sprExemptIncome.EditModeReplace = True
        Me.sprExemptIncome.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprExemptIncome.Location = New System.Drawing.Point(89, 692)
        Me.sprExemptIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.sprExemptIncome.Name = "sprExemptIncome"
        Me.sprExemptIncome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprExemptIncome.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprExemptIncome_Sheet1})
        Me.sprExemptIncome.Size = New System.Drawing.Size(1041, 137)
        Me.sprExemptIncome.TabIndex = 8
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprExemptIncome.TextTipAppearance = TipAppearance1
        Me.sprExemptIncome.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprExemptIncome.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprExemptIncome_Sheet1
        '
        Me.sprExemptIncome_Sheet1.Reset()
        Me.sprExemptIncome_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprExemptIncome_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprExemptIncome_Sheet1.ColumnCount = 3
        Me.sprExemptIncome_Sheet1.RowCount = 2
        Me.sprExemptIncome_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Nature of Income"
        Me.sprExemptIncome_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Description (if Any Other Selected)"
        Me.sprExemptIncome_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount"
        Me.sprExemptIncome_Sheet1.ColumnHeader.Rows.Get(0).Height = 26.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType1.ItemData = New String() {"AGRI", "10(10BC)", "10(10D)", "10(11)", "10(12)", "10(13)", "10(16)", "10(17)", "10(17A)", "10(18)", "10(19)", "10(26)", "10(26AAA)", "10(34)", "DMDP", "OTH"}
        ComboBoxCellType1.Items = New String() {"Agriculture Income", "Sec 10(10BC)-Any amount from the Central/State Govt./local authority by way of compensation on account of any disaster", "Sec 10(10D)-Sum received under a life insurance policy including bonus", "Sec 10(11)-Statuory Provident Fund received", "Sec 10(12)-Recognised Provident Fund received", "Sec 10(13)-Approved superannuation fund received", "Sec 10(16)-Scholarships granted to meet the cost of education", "Sec 10(17)-Allownace MP/MLA/MLC", "Sec 10(17A)-Award instituted by Government", "Sec 10(18)-Pension received by winner of  ""Param Vir Chakra"" or ""Maha Vir Chakra"" or ""Vir Chakra"" or such other gallantry award", "Sec 10(19)-Armed Forces Family pension in case of death during operational duty", "Sec 10(26)-Any income as referred to in section 10(26)", "Sec 10(26AAA)-Any income as referred to in section 10(26AAA)", "Sec 10(34) (Exempted Dividend Income)", "Sec DMDP Defense Medical Disability Pension", "Any Other"}
        ComboBoxCellType1.ListWidth = 0
        ComboBoxCellType1.MaxDrop = 15
        ComboBoxCellType1.MaxLength = 1000
        Me.sprExemptIncome_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprExemptIncome_Sheet1.Columns.Get(0).Label = "Nature of Income"
        Me.sprExemptIncome_Sheet1.Columns.Get(0).Width = 423.0!
        Me.sprExemptIncome_Sheet1.Columns.Get(1).Label = "Description (if Any Other Selected)"
        Me.sprExemptIncome_Sheet1.Columns.Get(1).Width = 179.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = 0.0R
        Me.sprExemptIncome_Sheet1.Columns.Get(2).CellType = NumberCellType1
        Me.sprExemptIncome_Sheet1.Columns.Get(2).Label = "Amount"
        Me.sprExemptIncome_Sheet1.Columns.Get(2).Width = 121.0!
        Me.sprExemptIncome_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprExemptIncome_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtDednAttrInvstExpndTotal
        '
        Me.txtDednAttrInvstExpndTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDednAttrInvstExpndTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDednAttrInvstExpndTotal.Location = New System.Drawing.Point(823, 1082)
        Me.txtDednAttrInvstExpndTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDednAttrInvstExpndTotal.Name = "txtDednAttrInvstExpndTotal"
        Me.txtDednAttrInvstExpndTotal.ReadOnly = True
        Me.txtDednAttrInvstExpndTotal.Size = New System.Drawing.Size(149, 23)
        Me.txtDednAttrInvstExpndTotal.TabIndex = 207
        Me.txtDednAttrInvstExpndTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDeduction
        '
        Me.txtDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeduction.Location = New System.Drawing.Point(491, 229)
        Me.txtDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDeduction.Name = "txtDeduction"
        Me.txtDeduction.ReadOnly = True
        Me.txtDeduction.Size = New System.Drawing.Size(158, 23)
        Me.txtDeduction.TabIndex = 206
        Me.txtDeduction.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEligibleAmountDedTotal
        '
        Me.txtEligibleAmountDedTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEligibleAmountDedTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEligibleAmountDedTotal.Location = New System.Drawing.Point(496, 1082)
        Me.txtEligibleAmountDedTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEligibleAmountDedTotal.Name = "txtEligibleAmountDedTotal"
        Me.txtEligibleAmountDedTotal.ReadOnly = True
        Me.txtEligibleAmountDedTotal.Size = New System.Drawing.Size(149, 23)
        Me.txtEligibleAmountDedTotal.TabIndex = 205
        Me.txtEligibleAmountDedTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtParentsSeniorCitizen
        '
        Me.txtParentsSeniorCitizen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParentsSeniorCitizen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtParentsSeniorCitizen.Location = New System.Drawing.Point(1101, 462)
        Me.txtParentsSeniorCitizen.Margin = New System.Windows.Forms.Padding(4)
        Me.txtParentsSeniorCitizen.Name = "txtParentsSeniorCitizen"
        Me.txtParentsSeniorCitizen.ReadOnly = True
        Me.txtParentsSeniorCitizen.Size = New System.Drawing.Size(149, 23)
        Me.txtParentsSeniorCitizen.TabIndex = 204
        Me.txtParentsSeniorCitizen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtParents
        '
        Me.txtParents.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtParents.Location = New System.Drawing.Point(1101, 368)
        Me.txtParents.Margin = New System.Windows.Forms.Padding(4)
        Me.txtParents.Name = "txtParents"
        Me.txtParents.ReadOnly = True
        Me.txtParents.Size = New System.Drawing.Size(149, 23)
        Me.txtParents.TabIndex = 203
        Me.txtParents.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSelfAndFamilySeniorCitizen
        '
        Me.txtSelfAndFamilySeniorCitizen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSelfAndFamilySeniorCitizen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSelfAndFamilySeniorCitizen.Location = New System.Drawing.Point(520, 468)
        Me.txtSelfAndFamilySeniorCitizen.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSelfAndFamilySeniorCitizen.Name = "txtSelfAndFamilySeniorCitizen"
        Me.txtSelfAndFamilySeniorCitizen.ReadOnly = True
        Me.txtSelfAndFamilySeniorCitizen.Size = New System.Drawing.Size(149, 23)
        Me.txtSelfAndFamilySeniorCitizen.TabIndex = 202
        Me.txtSelfAndFamilySeniorCitizen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSelfAndFamily
        '
        Me.txtSelfAndFamily.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSelfAndFamily.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSelfAndFamily.Location = New System.Drawing.Point(520, 367)
        Me.txtSelfAndFamily.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSelfAndFamily.Name = "txtSelfAndFamily"
        Me.txtSelfAndFamily.ReadOnly = True
        Me.txtSelfAndFamily.Size = New System.Drawing.Size(149, 23)
        Me.txtSelfAndFamily.TabIndex = 201
        Me.txtSelfAndFamily.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEligibleAmountOfDedn
        '
        Me.txtEligibleAmountOfDedn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEligibleAmountOfDedn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEligibleAmountOfDedn.Location = New System.Drawing.Point(520, 613)
        Me.txtEligibleAmountOfDedn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEligibleAmountOfDedn.Name = "txtEligibleAmountOfDedn"
        Me.txtEligibleAmountOfDedn.ReadOnly = True
        Me.txtEligibleAmountOfDedn.Size = New System.Drawing.Size(149, 23)
        Me.txtEligibleAmountOfDedn.TabIndex = 198
        Me.txtEligibleAmountOfDedn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMedicalExpParentsSrCtzn
        '
        Me.txtMedicalExpParentsSrCtzn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMedicalExpParentsSrCtzn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMedicalExpParentsSrCtzn.Location = New System.Drawing.Point(1101, 561)
        Me.txtMedicalExpParentsSrCtzn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMedicalExpParentsSrCtzn.Name = "txtMedicalExpParentsSrCtzn"
        Me.txtMedicalExpParentsSrCtzn.Size = New System.Drawing.Size(149, 23)
        Me.txtMedicalExpParentsSrCtzn.TabIndex = 196
        Me.txtMedicalExpParentsSrCtzn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrevHlthChckUpParentsSrCtzn
        '
        Me.txtPrevHlthChckUpParentsSrCtzn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrevHlthChckUpParentsSrCtzn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrevHlthChckUpParentsSrCtzn.Location = New System.Drawing.Point(1101, 526)
        Me.txtPrevHlthChckUpParentsSrCtzn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPrevHlthChckUpParentsSrCtzn.Name = "txtPrevHlthChckUpParentsSrCtzn"
        Me.txtPrevHlthChckUpParentsSrCtzn.Size = New System.Drawing.Size(149, 23)
        Me.txtPrevHlthChckUpParentsSrCtzn.TabIndex = 195
        Me.txtPrevHlthChckUpParentsSrCtzn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHlthInsPremParentsSrCtzn
        '
        Me.txtHlthInsPremParentsSrCtzn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHlthInsPremParentsSrCtzn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHlthInsPremParentsSrCtzn.Location = New System.Drawing.Point(1101, 492)
        Me.txtHlthInsPremParentsSrCtzn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHlthInsPremParentsSrCtzn.Name = "txtHlthInsPremParentsSrCtzn"
        Me.txtHlthInsPremParentsSrCtzn.Size = New System.Drawing.Size(149, 23)
        Me.txtHlthInsPremParentsSrCtzn.TabIndex = 194
        Me.txtHlthInsPremParentsSrCtzn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrevHlthChckUpParents
        '
        Me.txtPrevHlthChckUpParents.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrevHlthChckUpParents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrevHlthChckUpParents.Location = New System.Drawing.Point(1101, 427)
        Me.txtPrevHlthChckUpParents.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPrevHlthChckUpParents.Name = "txtPrevHlthChckUpParents"
        Me.txtPrevHlthChckUpParents.Size = New System.Drawing.Size(149, 23)
        Me.txtPrevHlthChckUpParents.TabIndex = 193
        Me.txtPrevHlthChckUpParents.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHlthInsPremParents
        '
        Me.txtHlthInsPremParents.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHlthInsPremParents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHlthInsPremParents.Location = New System.Drawing.Point(1101, 396)
        Me.txtHlthInsPremParents.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHlthInsPremParents.Name = "txtHlthInsPremParents"
        Me.txtHlthInsPremParents.Size = New System.Drawing.Size(149, 23)
        Me.txtHlthInsPremParents.TabIndex = 192
        Me.txtHlthInsPremParents.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMedicalExpSlfFamSrCtzn
        '
        Me.txtMedicalExpSlfFamSrCtzn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMedicalExpSlfFamSrCtzn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMedicalExpSlfFamSrCtzn.Location = New System.Drawing.Point(520, 574)
        Me.txtMedicalExpSlfFamSrCtzn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMedicalExpSlfFamSrCtzn.Name = "txtMedicalExpSlfFamSrCtzn"
        Me.txtMedicalExpSlfFamSrCtzn.Size = New System.Drawing.Size(149, 23)
        Me.txtMedicalExpSlfFamSrCtzn.TabIndex = 191
        Me.txtMedicalExpSlfFamSrCtzn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrevHlthChckUpSlfFamSrCtzn
        '
        Me.txtPrevHlthChckUpSlfFamSrCtzn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrevHlthChckUpSlfFamSrCtzn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrevHlthChckUpSlfFamSrCtzn.Location = New System.Drawing.Point(520, 535)
        Me.txtPrevHlthChckUpSlfFamSrCtzn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPrevHlthChckUpSlfFamSrCtzn.Name = "txtPrevHlthChckUpSlfFamSrCtzn"
        Me.txtPrevHlthChckUpSlfFamSrCtzn.Size = New System.Drawing.Size(149, 23)
        Me.txtPrevHlthChckUpSlfFamSrCtzn.TabIndex = 190
        Me.txtPrevHlthChckUpSlfFamSrCtzn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHlthInsPremSlfFamSrCtzn
        '
        Me.txtHlthInsPremSlfFamSrCtzn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHlthInsPremSlfFamSrCtzn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHlthInsPremSlfFamSrCtzn.Location = New System.Drawing.Point(520, 505)
        Me.txtHlthInsPremSlfFamSrCtzn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHlthInsPremSlfFamSrCtzn.Name = "txtHlthInsPremSlfFamSrCtzn"
        Me.txtHlthInsPremSlfFamSrCtzn.Size = New System.Drawing.Size(149, 23)
        Me.txtHlthInsPremSlfFamSrCtzn.TabIndex = 189
        Me.txtHlthInsPremSlfFamSrCtzn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrevHlthChckUpSlfFam
        '
        Me.txtPrevHlthChckUpSlfFam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrevHlthChckUpSlfFam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrevHlthChckUpSlfFam.Location = New System.Drawing.Point(520, 436)
        Me.txtPrevHlthChckUpSlfFam.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPrevHlthChckUpSlfFam.Name = "txtPrevHlthChckUpSlfFam"
        Me.txtPrevHlthChckUpSlfFam.Size = New System.Drawing.Size(149, 23)
        Me.txtPrevHlthChckUpSlfFam.TabIndex = 188
        Me.txtPrevHlthChckUpSlfFam.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHealthInsPremSlfFam
        '
        Me.txtHealthInsPremSlfFam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHealthInsPremSlfFam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHealthInsPremSlfFam.Location = New System.Drawing.Point(520, 400)
        Me.txtHealthInsPremSlfFam.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHealthInsPremSlfFam.Name = "txtHealthInsPremSlfFam"
        Me.txtHealthInsPremSlfFam.Size = New System.Drawing.Size(149, 23)
        Me.txtHealthInsPremSlfFam.TabIndex = 187
        Me.txtHealthInsPremSlfFam.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprSchDI
        '
        Me.sprSchDI.About = "3.0.2004.2005"
        Me.sprSchDI.AccessibleDescription = "sprSchDI, Sheet1, Row 0, Column 0, "
        Me.sprSchDI.BackColor = System.Drawing.Color.Transparent
        Me.sprSchDI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchDI.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchDI.ContextMenuStrip = Me.mnuOption
        Me.sprSchDI.EditModeReplace = True
        Me.sprSchDI.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchDI.Location = New System.Drawing.Point(92, 917)
        Me.sprSchDI.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchDI.Name = "sprSchDI"
        Me.sprSchDI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchDI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchDI_Sheet1})
        Me.sprSchDI.Size = New System.Drawing.Size(1033, 157)
        Me.sprSchDI.TabIndex = 172
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchDI.TextTipAppearance = TipAppearance2
        Me.sprSchDI.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchDI.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSchDI_Sheet1
        '
        Me.sprSchDI_Sheet1.Reset()
        Me.sprSchDI_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSchDI_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchDI_Sheet1.ColumnCount = 3
        Me.sprSchDI_Sheet1.RowCount = 3
        Me.sprSchDI_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Deduction Code"
        Me.sprSchDI_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Eligible amount of deduction during FY 2019-20 (As per Part C- Deductions and taxa" &
    "ble total income)"
        Me.sprSchDI_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Deduction attributable to investment/expenditure made between 01.04.2020 to 31.07." &
    "2020 (Out of Col No.2)"
        Me.sprSchDI_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchDI_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchDI_Sheet1.ColumnHeader.Rows.Get(0).Height = 47.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"80C", "80CCC", "80CCDEmployeeOrSE", "80CCD1B", "80CCDEmployer", "80D", "80DD", "80DDB", "80E", "80EE", "80EEA", "80EEB", "80G", "80GG", "80GGA", "80GGC"}
        ComboBoxCellType2.ListWidth = 0
        ComboBoxCellType2.MaxDrop = 11
        Me.sprSchDI_Sheet1.Columns.Get(0).CellType = ComboBoxCellType2
        Me.sprSchDI_Sheet1.Columns.Get(0).Label = "Deduction Code"
        Me.sprSchDI_Sheet1.Columns.Get(0).Width = 246.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = 0.0R
        Me.sprSchDI_Sheet1.Columns.Get(1).CellType = NumberCellType2
        Me.sprSchDI_Sheet1.Columns.Get(1).Label = "Eligible amount of deduction during FY 2019-20 (As per Part C- Deductions and taxa" &
    "ble total income)"
        Me.sprSchDI_Sheet1.Columns.Get(1).Locked = False
        Me.sprSchDI_Sheet1.Columns.Get(1).Width = 208.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        Me.sprSchDI_Sheet1.Columns.Get(2).CellType = NumberCellType3
        Me.sprSchDI_Sheet1.Columns.Get(2).Label = "Deduction attributable to investment/expenditure made between 01.04.2020 to 31.07." &
    "2020 (Out of Col No.2)"
        Me.sprSchDI_Sheet1.Columns.Get(2).Width = 235.0!
        Me.sprSchDI_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSchDI_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSchDI_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchDI_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchDI_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchDI_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchDI_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtTotalDeduction
        '
        Me.txtTotalDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDeduction.Location = New System.Drawing.Point(732, 229)
        Me.txtTotalDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalDeduction.Name = "txtTotalDeduction"
        Me.txtTotalDeduction.ReadOnly = True
        Me.txtTotalDeduction.Size = New System.Drawing.Size(205, 23)
        Me.txtTotalDeduction.TabIndex = 16
        Me.txtTotalDeduction.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalIncome
        '
        Me.txtTotalIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalIncome.Location = New System.Drawing.Point(959, 266)
        Me.txtTotalIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalIncome.Name = "txtTotalIncome"
        Me.txtTotalIncome.ReadOnly = True
        Me.txtTotalIncome.Size = New System.Drawing.Size(205, 23)
        Me.txtTotalIncome.TabIndex = 17
        Me.txtTotalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprDeduction
        '
        Me.sprDeduction.About = "3.0.2004.2005"
        Me.sprDeduction.AccessibleDescription = "sprDeduction, Sheet1, Row 0, Column 0, "
        Me.sprDeduction.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDeduction.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDeduction.ContextMenuStrip = Me.mnuOption
        Me.sprDeduction.EditModeReplace = True
        Me.sprDeduction.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDeduction.Location = New System.Drawing.Point(121, 85)
        Me.sprDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDeduction.Name = "sprDeduction"
        Me.sprDeduction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDeduction.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction_Sheet1})
        Me.sprDeduction.Size = New System.Drawing.Size(1178, 135)
        Me.sprDeduction.TabIndex = 14
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDeduction.TextTipAppearance = TipAppearance3
        Me.sprDeduction.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDeduction.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprDeduction_Sheet1
        '
        Me.sprDeduction_Sheet1.Reset()
        Me.sprDeduction_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprDeduction_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDeduction_Sheet1.ColumnCount = 4
        Me.sprDeduction_Sheet1.RowCount = 3
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Deduction Code"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Allowable Amount"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "  "
        Me.sprDeduction_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Items = New String() {"80C", "80CCC", "80CCDEmployeeOrSE", "80CCD1B", "80CCDEmployer", "80D", "80DD", "80DDB", "80E", "80EE", "80EEA", "80EEB", "80G", "80GG", "80GGA", "80GGC", "80TTA", "80TTB", "80U"}
        ComboBoxCellType3.ListWidth = 0
        ComboBoxCellType3.MaxDrop = 11
        Me.sprDeduction_Sheet1.Columns.Get(0).CellType = ComboBoxCellType3
        Me.sprDeduction_Sheet1.Columns.Get(0).Label = "Deduction Code"
        Me.sprDeduction_Sheet1.Columns.Get(0).Width = 246.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = 0.0R
        Me.sprDeduction_Sheet1.Columns.Get(1).CellType = NumberCellType4
        Me.sprDeduction_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprDeduction_Sheet1.Columns.Get(1).Width = 163.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        Me.sprDeduction_Sheet1.Columns.Get(2).CellType = NumberCellType5
        Me.sprDeduction_Sheet1.Columns.Get(2).Label = "Allowable Amount"
        Me.sprDeduction_Sheet1.Columns.Get(2).Width = 192.0!
        Me.sprDeduction_Sheet1.Columns.Get(3).Label = "  "
        Me.sprDeduction_Sheet1.Columns.Get(3).Width = 218.0!
        Me.sprDeduction_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprDeduction_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDeduction_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDeduction_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(32, 665)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(846, 20)
        Me.Label7.TabIndex = 166
        Me.Label7.Text = "5. Exempt Income for Reporting Purpose (If Agricultural income is more than Rs. 5" &
    "000/-, use ITR-2)"
        '
        'cboParentsSeniorCitizenFlag
        '
        Me.cboParentsSeniorCitizenFlag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParentsSeniorCitizenFlag.DropDownWidth = 275
        Me.cboParentsSeniorCitizenFlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboParentsSeniorCitizenFlag.FormattingEnabled = True
        Me.cboParentsSeniorCitizenFlag.Items.AddRange(New Object() {"Yes", "No", "Not claiming for Parents"})
        Me.cboParentsSeniorCitizenFlag.Location = New System.Drawing.Point(1179, 325)
        Me.cboParentsSeniorCitizenFlag.Margin = New System.Windows.Forms.Padding(4)
        Me.cboParentsSeniorCitizenFlag.Name = "cboParentsSeniorCitizenFlag"
        Me.cboParentsSeniorCitizenFlag.Size = New System.Drawing.Size(84, 25)
        Me.cboParentsSeniorCitizenFlag.TabIndex = 200
        '
        'cboSeniorCitizenFlag
        '
        Me.cboSeniorCitizenFlag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSeniorCitizenFlag.DropDownWidth = 275
        Me.cboSeniorCitizenFlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSeniorCitizenFlag.FormattingEnabled = True
        Me.cboSeniorCitizenFlag.Items.AddRange(New Object() {"Yes", "No", "Not claiming for Self/ Family"})
        Me.cboSeniorCitizenFlag.Location = New System.Drawing.Point(520, 326)
        Me.cboSeniorCitizenFlag.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSeniorCitizenFlag.Name = "cboSeniorCitizenFlag"
        Me.cboSeniorCitizenFlag.Size = New System.Drawing.Size(108, 25)
        Me.cboSeniorCitizenFlag.TabIndex = 199
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New System.Drawing.Point(57, 618)
        Me.Label123.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(244, 18)
        Me.Label123.TabIndex = 197
        Me.Label123.Text = "3. Eligible Amount of Deduction"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.Location = New System.Drawing.Point(805, 561)
        Me.Label116.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(181, 20)
        Me.Label116.TabIndex = 186
        Me.Label116.Text = "iii. Medical Expenditure"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(805, 492)
        Me.Label117.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(149, 20)
        Me.Label117.TabIndex = 185
        Me.Label117.Text = "i. Health Insurance"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.Location = New System.Drawing.Point(805, 526)
        Me.Label118.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(231, 20)
        Me.Label118.TabIndex = 184
        Me.Label118.Text = "ii. Preventive Health CheckUp"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.Location = New System.Drawing.Point(749, 465)
        Me.Label119.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(204, 20)
        Me.Label119.TabIndex = 183
        Me.Label119.Text = "b. Parents (Senior citizen)"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.Location = New System.Drawing.Point(805, 396)
        Me.Label120.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(149, 20)
        Me.Label120.TabIndex = 182
        Me.Label120.Text = "i. Health Insurance"
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.Location = New System.Drawing.Point(805, 430)
        Me.Label121.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    End Sub

End Class
