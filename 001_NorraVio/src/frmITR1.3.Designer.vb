Partial Class frmITR1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        '
        'sprExemptIncome
        '
        Me.sprExemptIncome.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprExemptIncome_Sheet1
        '
        Me.sprExemptIncome_Sheet1.Reset()
        Me.sprExemptIncome_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprExemptIncome_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprExemptIncome_Sheet1.ColumnCount = 3
        Me.sprExemptIncome_Sheet1.RowCount = 2
        Me.sprExemptIncome_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Nature of Income"
        Me.sprExemptIncome_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Description (if Any Other Selected)"
        Me.sprExemptIncome_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount"
        Me.sprExemptIncome_Sheet1.ColumnHeader.Rows.Get(0).Height = 26.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.[String]
        ComboBoxCellType1.ItemData = New String() {"10(5)", "10(6)", "10(7)", "10(10)", "10(10A)", "10(10AA)", "10(10B)", "10(10C)", "10(10D)", "10(11)", "10(12)", "10(13)", "10(13A)", "10(14)(i)", "10(14)(ii)", "10(15)", "10(16)", "10(17)", "10(17A)", "10(18)", "10(19)", "DMDP", "OTH"}
        ComboBoxCellType1.Items = New String() {"Sec 10(5)-Leave Travel allowance", "Sec 10(6)-Remuneration received as an official, by whatever name called, of an embassy, high commission etc", "Sec 10(7)-Allowances or perquisites paid or allowed as such outside India by the Government to a citizen of India for rendering service outside India", "Sec 10(10)-Death-cum-retirement gratuity received ", "Sec 10(10A)-Commuted value of pension received", "Sec 10(10AA)-Earned leave encashment", "Sec 10(10B)-Retirement Compensation received", "Sec 10(10C)-Amount received on voluntary retirement or termination of service", "Sec 10(10D)-Sum received under a life insurance policy including bonus", "Sec 10(11)-Statuory Provident Fund received", "Sec 10(12)-Recognised Provident Fund received", "Sec 10(13)-Approved superannuation fund received", "Sec 10(13A)-House Rent Allowance", "Sec 10(14)-Allowances or benefits not in a nature of perquisite specifically granted and incurred in performance of duties of office or employment", "Sec 10(14)-Allowances or benefits not in a nature of perquisite specifically granted in performance of duties of office or employment", "Sec 10(15)-Income by way of interest, premium on redemption or other payment on such securities, bonds, annuity certificates, savings certificates, other certificates", "Sec 10(16)-Scholarships granted to meet the cost of education", "Sec 10(17)-Allownace MP/MLA/MLC", "Sec 10(17A)-Award instituted by Government", "Sec 10(18)-Pension received by winner of  ""Param Vir Chakra"" or ""Maha Vir Chakra"" or ""Vir Chakra"" or such other gallantry award", "Sec 10(19)-Family pension received", "Sec DMDP-Defense Medical Disability Pension", "Any Other"}
        ComboBoxCellType1.ListWidth = 0
        ComboBoxCellType1.MaxDrop = 15
        ComboBoxCellType1.MaxLength = 1000
        Me.sprExemptIncome_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprExemptIncome_Sheet1.Columns.Get(0).Label = "Nature of Income"
        Me.sprExemptIncome_Sheet1.Columns.Get(0).Width = 493.0!
        Me.sprExemptIncome_Sheet1.Columns.Get(1).Label = "Description (if Any Other Selected)"
        Me.sprExemptIncome_Sheet1.Columns.Get(1).Width = 179.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = 0.0R
        Me.sprExemptIncome_Sheet1.Columns.Get(2).CellType = NumberCellType1
        Me.sprExemptIncome_Sheet1.Columns.Get(2).Label = "Amount"
        Me.sprExemptIncome_Sheet1.Columns.Get(2).Width = 87.0!
        Me.sprExemptIncome_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprExemptIncome_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtExmtAgri
        '
        Me.txtExmtAgri.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExmtAgri.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExmtAgri.Location = New System.Drawing.Point(285, 312)
        Me.txtExmtAgri.Name = "txtExmtAgri"
        Me.txtExmtAgri.Size = New System.Drawing.Size(103, 20)
        Me.txtExmtAgri.TabIndex = 7
        Me.txtExmtAgri.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(63, 338)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(100, 13)
        Me.Label65.TabIndex = 165
        Me.Label65.Text = "Other Exemption"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.Black
        Me.Label91.Location = New System.Drawing.Point(63, 288)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(111, 13)
        Me.Label91.TabIndex = 124
        Me.Label91.Text = "Exempt u/s 10(34)"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtExempt34
        '
        Me.txtExempt34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExempt34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExempt34.Location = New System.Drawing.Point(285, 286)
        Me.txtExempt34.Name = "txtExempt34"
        Me.txtExempt34.Size = New System.Drawing.Size(103, 20)
        Me.txtExempt34.TabIndex = 10
        Me.txtExempt34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(20, 50)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(194, 16)
        Me.Label36.TabIndex = 14
        Me.Label36.Text = "1.Tax Payable on Total Income"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.Black
        Me.Label87.Location = New System.Drawing.Point(393, 290)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(111, 13)
        Me.Label87.TabIndex = 123
        Me.Label87.Text = "Exempt u/s 10(38)"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtInterest234F
        '
        Me.txtInterest234F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInterest234F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterest234F.Location = New System.Drawing.Point(614, 208)
        Me.txtInterest234F.Name = "txtInterest234F"
        Me.txtInterest234F.Size = New System.Drawing.Size(65, 20)
        Me.txtInterest234F.TabIndex = 67
        Me.txtInterest234F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(21, 120)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(85, 16)
        Me.Label37.TabIndex = 15
        Me.Label37.Text = "4.Cess on (3)"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(7, 11)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(207, 16)
        Me.Label57.TabIndex = 65
        Me.Label57.Text = "Part D:-TAX COMPUTATION "
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(524, 209)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(85, 16)
        Me.Label90.TabIndex = 66
        Me.Label90.Text = "Fee u/s 234F"
        '
        'txtInterest234A
        '
        Me.txtInterest234A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInterest234A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterest234A.Location = New System.Drawing.Point(163, 209)
        Me.txtInterest234A.Name = "txtInterest234A"
        Me.txtInterest234A.Size = New System.Drawing.Size(65, 20)
        Me.txtInterest234A.TabIndex = 16
        Me.txtInterest234A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(21, 143)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(153, 16)
        Me.Label38.TabIndex = 16
        Me.Label38.Text = "5.Total Tax && Cess (3+4)"
        '
        'txtTotTxplsIntrst
        '
        Me.txtTotTxplsIntrst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotTxplsIntrst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotTxplsIntrst.Location = New System.Drawing.Point(694, 231)
        Me.txtTotTxplsIntrst.Name = "txtTotTxplsIntrst"
        Me.txtTotTxplsIntrst.ReadOnly = True
        Me.txtTotTxplsIntrst.Size = New System.Drawing.Size(154, 20)
        Me.txtTotTxplsIntrst.TabIndex = 8
        Me.txtTotTxplsIntrst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(21, 168)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(173, 16)
        Me.Label39.TabIndex = 17
        Me.Label39.Text = "6.Relief under Section 89 (1)"
        '
        'txtInterest234B
        '
        Me.txtInterest234B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInterest234B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterest234B.Location = New System.Drawing.Point(306, 208)
        Me.txtInterest234B.Name = "txtInterest234B"
        Me.txtInterest234B.Size = New System.Drawing.Size(65, 20)
        Me.txtInterest234B.TabIndex = 17
        Me.txtInterest234B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(97, 212)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(62, 16)
        Me.Label42.TabIndex = 20
        Me.Label42.Text = " u/s 234A"
        '
        'txtTotIntrstPayable
        '
        Me.txtTotIntrstPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotIntrstPayable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotIntrstPayable.Location = New System.Drawing.Point(694, 208)
        Me.txtTotIntrstPayable.Name = "txtTotIntrstPayable"
        Me.txtTotIntrstPayable.Size = New System.Drawing.Size(154, 20)
        Me.txtTotIntrstPayable.TabIndex = 7
        Me.txtTotIntrstPayable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(242, 210)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(59, 16)
        Me.Label43.TabIndex = 21
        Me.Label43.Text = "u/s 234B"
        '
        'txtInterest234C
        '
        Me.txtInterest234C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInterest234C.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterest234C.Location = New System.Drawing.Point(454, 208)
        Me.txtInterest234C.Name = "txtInterest234C"
        Me.txtInterest234C.Size = New System.Drawing.Size(65, 20)
        Me.txtInterest234C.TabIndex = 18
        Me.txtInterest234C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(390, 210)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(59, 16)
        Me.Label44.TabIndex = 22
        Me.Label44.Text = "u/s 234C"
        '
        'txtBalanceTaxPayable
        '
        Me.txtBalanceTaxPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBalanceTaxPayable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBalanceTaxPayable.Location = New System.Drawing.Point(694, 185)
        Me.txtBalanceTaxPayable.Name = "txtBalanceTaxPayable"
        Me.txtBalanceTaxPayable.Size = New System.Drawing.Size(154, 20)
        Me.txtBalanceTaxPayable.TabIndex = 6
        Me.txtBalanceTaxPayable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxPayableAfterRebate
        '
        Me.txtTaxPayableAfterRebate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPayableAfterRebate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxPayableAfterRebate.Location = New System.Drawing.Point(694, 93)
        Me.txtTaxPayableAfterRebate.Name = "txtTaxPayableAfterRebate"
        Me.txtTaxPayableAfterRebate.Size = New System.Drawing.Size(154, 20)
        Me.txtTaxPayableAfterRebate.TabIndex = 2
        Me.txtTaxPayableAfterRebate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(21, 189)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(177, 16)
        Me.Label40.TabIndex = 37
        Me.Label40.Text = "7.Balance Tax Payable (5-6)"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(19, 235)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(222, 16)
        Me.Label46.TabIndex = 24
        Me.Label46.Text = "9.Total Tax and Intrest Payable(7+8)"
        '
        'txtRelief89
        '
        Me.txtRelief89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRelief89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelief89.Location = New System.Drawing.Point(694, 162)
        Me.txtRelief89.Name = "txtRelief89"
        Me.txtRelief89.Size = New System.Drawing.Size(154, 20)
        Me.txtRelief89.TabIndex = 5
        Me.txtRelief89.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt87A
        '
        Me.txt87A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt87A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt87A.Location = New System.Drawing.Point(694, 69)
        Me.txt87A.Name = "txt87A"
        Me.txt87A.Size = New System.Drawing.Size(154, 20)
        Me.txt87A.TabIndex = 1
        Me.txt87A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(21, 211)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(61, 16)
        Me.Label41.TabIndex = 38
        Me.Label41.Text = "8.Interest"
        '
        'txtTaxPayableIncome
        '
        Me.txtTaxPayableIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPayableIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxPayableIncome.Location = New System.Drawing.Point(694, 46)
        Me.txtTaxPayableIncome.Name = "txtTaxPayableIncome"
        Me.txtTaxPayableIncome.Size = New System.Drawing.Size(154, 20)
        Me.txtTaxPayableIncome.TabIndex = 0
        Me.txtTaxPayableIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxPlusSCEduCess
        '
        Me.txtTaxPlusSCEduCess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPlusSCEduCess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxPlusSCEduCess.Location = New System.Drawing.Point(694, 139)
        Me.txtTaxPlusSCEduCess.Name = "txtTaxPlusSCEduCess"
        Me.txtTaxPlusSCEduCess.ReadOnly = True
        Me.txtTaxPlusSCEduCess.Size = New System.Drawing.Size(154, 20)
        Me.txtTaxPlusSCEduCess.TabIndex = 4
        Me.txtTaxPlusSCEduCess.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(21, 97)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(202, 16)
        Me.Label89.TabIndex = 42
        Me.Label89.Text = "3.Tax Payable After Rebate (1-2)"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(21, 73)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(113, 16)
        Me.Label88.TabIndex = 41
        Me.Label88.Text = "2.Rebate u/s  87A"
        '
        'txtEducationCess
        '
        Me.txtEducationCess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEducationCess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEducationCess.Location = New System.Drawing.Point(694, 116)
        Me.txtEducationCess.Name = "txtEducationCess"
        Me.txtEducationCess.Size = New System.Drawing.Size(154, 20)
        Me.txtEducationCess.TabIndex = 3
        Me.txtEducationCess.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Controls.Add(Me.txtTCSPaid)
        Me.TabPage3.Controls.Add(Me.Label94)
        Me.TabPage3.Controls.Add(Me.txtBankName)
        Me.TabPage3.Controls.Add(Me.Label74)
        Me.TabPage3.Controls.Add(Me.sprSchBA)
        Me.TabPage3.Controls.Add(Me.Label66)
        Me.TabPage3.Controls.Add(Me.txtbankAccountNumber)
        Me.TabPage3.Controls.Add(Me.txtIFSCCODE)
        Me.TabPage3.Controls.Add(Me.Label45)
        Me.TabPage3.Controls.Add(Me.txtRefund)
        Me.TabPage3.Controls.Add(Me.Label62)
        Me.TabPage3.Controls.Add(Me.Label59)
        Me.TabPage3.Controls.Add(Me.Label58)
        Me.TabPage3.Controls.Add(Me.txtTaxPayable)
        Me.TabPage3.Controls.Add(Me.txtTotalTaxPaid)
        Me.TabPage3.Controls.Add(Me.txtSATaxPaid)
        Me.TabPage3.Controls.Add(Me.txtTDSPaid)
        Me.TabPage3.Controls.Add(Me.txtAdvTaxPaid)
        Me.TabPage3.Controls.Add(Me.Label56)
        Me.TabPage3.Controls.Add(Me.Label55)
        Me.TabPage3.Controls.Add(Me.Label54)
        Me.TabPage3.Controls.Add(Me.Label53)
        Me.TabPage3.Controls.Add(Me.Label52)
        Me.TabPage3.Location = New System.Drawing.Point(124, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(888, 634)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Taxes Paid,Bank Detail"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'txtTCSPaid
        '
        Me.txtTCSPaid.BackColor = System.Drawing.SystemColors.Control
        Me.txtTCSPaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTCSPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTCSPaid.Location = New System.Drawing.Point(688, 101)
        Me.txtTCSPaid.Name = "txtTCSPaid"
        Me.txtTCSPaid.Size = New System.Drawing.Size(152, 21)
        Me.txtTCSPaid.TabIndex = 3
        Me.txtTCSPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(32, 102)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(85, 16)
        Me.Label94.TabIndex = 160
        Me.Label94.Text = "4. Total TCS "
        '
        'txtBankName
        '
        Me.txtBankName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBankName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBankName.Location = New System.Drawing.Point(446, 221)
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.Size = New System.Drawing.Size(394, 20)
        Me.txtBankName.TabIndex = 13
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(71, 248)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(85, 16)
        Me.Label74.TabIndex = 119
        Me.Label74.Text = "Account No *"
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
        Me.sprSchBA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchBA.Location = New System.Drawing.Point(43, 299)
        Me.sprSchBA.Name = "sprSchBA"
        Me.sprSchBA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchBA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBA_Sheet1})
        Me.sprSchBA.Size = New System.Drawing.Size(623, 195)
        Me.sprSchBA.TabIndex = 116
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchBA.TextTipAppearance = TipAppearance1
        Me.sprSchBA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchBA.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprSchBA_Sheet1
        '
        Me.sprSchBA_Sheet1.Reset()
        Me.sprSchBA_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSchBA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchBA_Sheet1.ColumnCount = 3
        Me.sprSchBA_Sheet1.RowCount = 2
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Bank IFS Code"
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name of Bank"
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Account No."
        Me.sprSchBA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchBA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchBA_Sheet1.ColumnHeader.Rows.Get(0).Height = 23.0!
        TextCellType1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType1.MaxLength = 12
        Me.sprSchBA_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprSchBA_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchBA_Sheet1.Columns.Get(0).Label = "Bank IFS Code"
        Me.sprSchBA_Sheet1.Columns.Get(0).Width = 113.0!
        Me.sprSchBA_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprSchBA_Sheet1.Columns.Get(1).Label = "Name of Bank"
        Me.sprSchBA_Sheet1.Columns.Get(1).Width = 193.0!
        Me.sprSchBA_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.sprSchBA_Sheet1.Columns.Get(2).Label = "Account No."
        Me.sprSchBA_Sheet1.Columns.Get(2).Width = 228.0!
        Me.sprSchBA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSchBA_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSchBA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchBA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchBA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchBA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchBA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label66.Location = New System.Drawing.Point(18, 277)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(808, 16)
        Me.Label66.TabIndex = 115
        Me.Label66.Text = "b. Sch BA - Details of Bank Accounts held in India at any time during the previous" &
    " year (excluding dormant accounts )"
        '
        'txtbankAccountNumber
        '
        Me.txtbankAccountNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbankAccountNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbankAccountNumber.Location = New System.Drawing.Point(164, 246)
        Me.txtbankAccountNumber.Name = "txtbankAccountNumber"
        Me.txtbankAccountNumber.Size = New System.Drawing.Size(185, 20)
        Me.txtbankAccountNumber.TabIndex = 14
        '
        'txtIFSCCODE
        '
        Me.txtIFSCCODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIFSCCODE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIFSCCODE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIFSCCODE.Location = New System.Drawing.Point(446, 245)
        Me.txtIFSCCODE.MaxLength = 11
        Me.txtIFSCCODE.Name = "txtIFSCCODE"
        Me.txtIFSCCODE.Size = New System.Drawing.Size(110, 20)
        Me.txtIFSCCODE.TabIndex = 15
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(7, 6)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(733, 22)
        Me.Label45.TabIndex = 71
        Me.Label45.Text = "Taxes Paid"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRefund
        '
        Me.txtRefund.BackColor = System.Drawing.SystemColors.Control
        Me.txtRefund.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRefund.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRefund.Location = New System.Drawing.Point(688, 181)
        Me.txtRefund.Name = "txtRefund"
        Me.txtRefund.Size = New System.Drawing.Size(152, 20)
        Me.txtRefund.TabIndex = 6
        Me.txtRefund.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(355, 248)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(84, 16)
        Me.Label62.TabIndex = 39
        Me.Label62.Text = " IFSC Code *"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(18, 225)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(413, 13)
        Me.Label59.TabIndex = 36
        Me.Label59.Text = " a. Bank Details  in which refund, If any, shall be credited.Bank Name *"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(12, 187)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(493, 16)
        Me.Label58.TabIndex = 35
        Me.Label58.Text = "7.Refund (5-10) (enter if, 5 is greater than 10, also give Bank Account details Be" &
    "low)"
        '
        'txtTaxPayable
        '
        Me.txtTaxPayable.BackColor = System.Drawing.SystemColors.Control
        Me.txtTaxPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPayable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxPayable.Location = New System.Drawing.Point(688, 155)
        Me.txtTaxPayable.Name = "txtTaxPayable"
        Me.txtTaxPayable.Size = New System.Drawing.Size(152, 20)
        Me.txtTaxPayable.TabIndex = 5
        Me.txtTaxPayable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalTaxPaid
        '
        Me.txtTotalTaxPaid.BackColor = System.Drawing.SystemColors.Control
        Me.txtTotalTaxPaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalTaxPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalTaxPaid.Location = New System.Drawing.Point(688, 129)
        Me.txtTotalTaxPaid.Name = "txtTotalTaxPaid"
        Me.txtTotalTaxPaid.Size = New System.Drawing.Size(152, 20)
        Me.txtTotalTaxPaid.TabIndex = 4
        Me.txtTotalTaxPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSATaxPaid
        '
        Me.txtSATaxPaid.BackColor = System.Drawing.SystemColors.Control
        Me.txtSATaxPaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSATaxPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSATaxPaid.Location = New System.Drawing.Point(688, 52)
        Me.txtSATaxPaid.Name = "txtSATaxPaid"
        Me.txtSATaxPaid.Size = New System.Drawing.Size(152, 20)
        Me.txtSATaxPaid.TabIndex = 1
        Me.txtSATaxPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTDSPaid
        '
        Me.txtTDSPaid.BackColor = System.Drawing.SystemColors.Control
        Me.txtTDSPaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTDSPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTDSPaid.Location = New System.Drawing.Point(688, 77)
        Me.txtTDSPaid.Name = "txtTDSPaid"
        Me.txtTDSPaid.Size = New System.Drawing.Size(152, 20)
        Me.txtTDSPaid.TabIndex = 2
        Me.txtTDSPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAdvTaxPaid
        '
        Me.txtAdvTaxPaid.BackColor = System.Drawing.SystemColors.Control
        Me.txtAdvTaxPaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdvTaxPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdvTaxPaid.Location = New System.Drawing.Point(688, 28)
        Me.txtAdvTaxPaid.Name = "txtAdvTaxPaid"
        Me.txtAdvTaxPaid.Size = New System.Drawing.Size(152, 20)
        Me.txtAdvTaxPaid.TabIndex = 0
        Me.txtAdvTaxPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(12, 161)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(398, 16)
        Me.Label56.TabIndex = 29
        Me.Label56.Text = "6.Tax Payable (10-5)(Enter if 10 is greater than 5, else leave blank)"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(12, 134)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(184, 16)
        Me.Label55.TabIndex = 28
        Me.Label55.Text = "5. Total Taxes Paid (1+2+3+4)"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(32, 53)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(147, 16)
        Me.Label54.TabIndex = 27
        Me.Label54.Text = "2. Self Assessment Tax"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(32, 77)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(80, 16)
        Me.Label53.TabIndex = 26
        Me.Label53.Text = "3.Total TDS"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(32, 28)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(104, 16)
        Me.Label52.TabIndex = 25
        Me.Label52.Text = "1. Advance Tax "
        '
        'TabPage4
        '
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.Controls.Add(Me.txtTDS26QC)
        Me.TabPage4.Controls.Add(Me.sprTDS26QC)
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Controls.Add(Me.txtTotalTCS)
        Me.TabPage4.Controls.Add(Me.Label172)
        Me.TabPage4.Controls.Add(Me.sprTCS)
        Me.TabPage4.Controls.Add(Me.txtTotTaxDeductedFrmSal)
        Me.TabPage4.Controls.Add(Me.txtTotAdvTxAmt)
        Me.TabPage4.Controls.Add(Me.Label50)
        Me.TabPage4.Controls.Add(Me.sprTxPayment)
        Me.TabPage4.Controls.Add(Me.txtTotAmtClaimed)
        Me.TabPage4.Controls.Add(Me.txtTotTaxDctdOthThanSal)
        Me.TabPage4.Controls.Add(Me.Label49)
        Me.TabPage4.Controls.Add(Me.sprTDS16A)
        Me.TabPage4.Controls.Add(Me.Label48)
        Me.TabPage4.Controls.Add(Me.sprTDS16AB)
        Me.TabPage4.Location = New System.Drawing.Point(124, 4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(888, 634)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Adv./TDS/TCS/SA"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'txtTDS26QC
        '
        Me.txtTDS26QC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTDS26QC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTDS26QC.Location = New System.Drawing.Point(716, 564)
        Me.txtTDS26QC.Name = "txtTDS26QC"
        Me.txtTDS26QC.ReadOnly = True
        Me.txtTDS26QC.Size = New System.Drawing.Size(111, 20)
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
        Me.sprTDS26QC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTDS26QC.Location = New System.Drawing.Point(22, 478)
        Me.sprTDS26QC.Name = "sprTDS26QC"
        Me.sprTDS26QC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTDS26QC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS26QC_Sheet1})
        Me.sprTDS26QC.Size = New System.Drawing.Size(820, 83)
        Me.sprTDS26QC.TabIndex = 132
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTDS26QC.TextTipAppearance = TipAppearance2
        Me.sprTDS26QC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTDS26QC.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprTDS26QC_Sheet1
        '
        Me.sprTDS26QC_Sheet1.Reset()
        Me.sprTDS26QC_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprTDS26QC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTDS26QC_Sheet1.ColumnCount = 6
        Me.sprTDS26QC_Sheet1.RowCount = 2
        Me.sprTDS26QC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "PAN of the Tenant"
        Me.sprTDS26QC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name of Tenant"
        Me.sprTDS26QC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount which is subject to tax deducted"
        Me.sprTDS26QC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Deducted F.Y.[YYYY]"
        Me.sprTDS26QC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Tax Deducted"
        Me.sprTDS26QC_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount claimed for this year"
        Me.sprTDS26QC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS26QC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTDS26QC_Sheet1.ColumnHeader.Rows.Get(0).Height = 29.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "UUUUU####U"
        Me.sprTDS26QC_Sheet1.Columns.Get(0).CellType = MaskCellType1
        Me.sprTDS26QC_Sheet1.Columns.Get(0).Label = "PAN of the Tenant"
        Me.sprTDS26QC_Sheet1.Columns.Get(0).Width = 123.0!
        Me.sprTDS26QC_Sheet1.Columns.Get(1).CellType = TextCellType4
        Me.sprTDS26QC_Sheet1.Columns.Get(1).Label = "Name of Tenant"
        Me.sprTDS26QC_Sheet1.Columns.Get(1).Width = 196.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = 0.0R
        Me.sprTDS26QC_Sheet1.Columns.Get(2).CellType = NumberCellType2
        Me.sprTDS26QC_Sheet1.Columns.Get(2).Label = "Amount which is subject to tax deducted"
        Me.sprTDS26QC_Sheet1.Columns.Get(2).Width = 128.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "####"
        Me.sprTDS26QC_Sheet1.Columns.Get(3).CellType = MaskCellType2
        Me.sprTDS26QC_Sheet1.Columns.Get(3).Label = "Deducted F.Y.[YYYY]"
        Me.sprTDS26QC_Sheet1.Columns.Get(3).Width = 85.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        Me.sprTDS26QC_Sheet1.Columns.Get(4).CellType = NumberCellType3
        Me.sprTDS26QC_Sheet1.Columns.Get(4).Label = "Tax Deducted"
        Me.sprTDS26QC_Sheet1.Columns.Get(4).Width = 84.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        Me.sprTDS26QC_Sheet1.Columns.Get(5).CellType = NumberCellType4
        Me.sprTDS26QC_Sheet1.Columns.Get(5).Label = "Amount claimed for this year"
        Me.sprTDS26QC_Sheet1.Columns.Get(5).Width = 128.0!
        Me.sprTDS26QC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprTDS26QC_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprTDS26QC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS26QC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTDS26QC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS26QC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTDS26QC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(20, 458)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(476, 16)
        Me.Label21.TabIndex = 131
        Me.Label21.Text = "Schedule TDS3: Details of TDS as per Form 26QC furnished by the Deductor(s)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(20, 586)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(428, 16)
        Me.Label18.TabIndex = 130
        Me.Label18.Text = "Schedule-TCS Details of TCS [As per Form 27D issued by Collector(s)]"
        '
        'txtTotalTCS
        '
        Me.txtTotalTCS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalTCS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalTCS.Location = New System.Drawing.Point(616, 718)
        Me.txtTotalTCS.Name = "txtTotalTCS"
        Me.txtTotalTCS.ReadOnly = True
        Me.txtTotalTCS.Size = New System.Drawing.Size(110, 20)
        Me.txtTotalTCS.TabIndex = 129
        Me.txtTotalTCS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(509, 722)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(99, 13)
        Me.Label172.TabIndex = 128
        Me.Label172.Text = "Total Tax Collected"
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
        Me.sprTCS.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTCS.Location = New System.Drawing.Point(23, 609)
        Me.sprTCS.Name = "sprTCS"
        Me.sprTCS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTCS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTCS_Sheet1})
        Me.sprTCS.Size = New System.Drawing.Size(794, 104)
        Me.sprTCS.TabIndex = 56
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTCS.TextTipAppearance = TipAppearance3
        Me.sprTCS.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTCS.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprTCS_Sheet1
        '
        Me.sprTCS_Sheet1.Reset()
        Me.sprTCS_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprTCS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTCS_Sheet1.ColumnCount = 6
        Me.sprTCS_Sheet1.ColumnHeader.RowCount = 2
        Me.sprTCS_Sheet1.RowCount = 2
        Me.sprTCS_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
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
        Me.sprTCS_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprTCS_Sheet1.Columns.Get(0).Width = 117.0!
        Me.sprTCS_Sheet1.Columns.Get(1).CellType = TextCellType5
        Me.sprTCS_Sheet1.Columns.Get(1).Width = 193.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = 0.0R
        Me.sprTCS_Sheet1.Columns.Get(2).CellType = NumberCellType5
        Me.sprTCS_Sheet1.Columns.Get(2).Width = 138.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 9999.0R
        NumberCellType6.MinimumValue = 0.0R
        Me.sprTCS_Sheet1.Columns.Get(3).CellType = NumberCellType6
        Me.sprTCS_Sheet1.Columns.Get(3).Width = 91.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = 0.0R
        Me.sprTCS_Sheet1.Columns.Get(4).CellType = NumberCellType7
        Me.sprTCS_Sheet1.Columns.Get(4).Width = 94.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = 0.0R
        Me.sprTCS_Sheet1.Columns.Get(5).CellType = NumberCellType8
        Me.sprTCS_Sheet1.Columns.Get(5).Width = 104.0!
        Me.sprTCS_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprTCS_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprTCS_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTCS_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTCS_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTCS_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTCS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtTotTaxDeductedFrmSal
        '
        Me.txtTotTaxDeductedFrmSal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotTaxDeductedFrmSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotTaxDeductedFrmSal.Location = New System.Drawing.Point(696, 153)
        Me.txtTotTaxDeductedFrmSal.Name = "txtTotTaxDeductedFrmSal"
        Me.txtTotTaxDeductedFrmSal.ReadOnly = True
        Me.txtTotTaxDeductedFrmSal.Size = New System.Drawing.Size(131, 20)
        Me.txtTotTaxDeductedFrmSal.TabIndex = 55
        Me.txtTotTaxDeductedFrmSal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotAdvTxAmt
        '
        Me.txtTotAdvTxAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAdvTxAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAdvTxAmt.Location = New System.Drawing.Point(696, 29)
        Me.txtTotAdvTxAmt.Name = "txtTotAdvTxAmt"
        Me.txtTotAdvTxAmt.ReadOnly = True
        Me.txtTotAdvTxAmt.Size = New System.Drawing.Size(131, 20)
        Me.txtTotAdvTxAmt.TabIndex = 41
        Me.txtTotAdvTxAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(20, 10)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(358, 16)
        Me.Label50.TabIndex = 40
        Me.Label50.Text = "Details of Advance Tax and Self Assessment Tax Payment"
        '
        'sprTxPayment
        '
        Me.sprTxPayment.About = "3.0.2004.2005"
        Me.sprTxPayment.AccessibleDescription = "sprTxPayment, Sheet1, Row 0, Column 0, "
        Me.sprTxPayment.BackColor = System.Drawing.Color.Transparent
        Me.sprTxPayment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTxPayment.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprTxPayment.ContextMenuStrip = Me.mnuOption
        Me.sprTxPayment.EditModeReplace = True
        Me.sprTxPayment.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTxPayment.Location = New System.Drawing.Point(23, 29)
        Me.sprTxPayment.Name = "sprTxPayment"
        Me.sprTxPayment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTxPayment.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTxPayment_Sheet1})
        Me.sprTxPayment.Size = New System.Drawing.Size(561, 94)
        Me.sprTxPayment.TabIndex = 39
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTxPayment.TextTipAppearance = TipAppearance4
        Me.sprTxPayment.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTxPayment.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprTxPayment_Sheet1
        '
        Me.sprTxPayment_Sheet1.Reset()
        Me.sprTxPayment_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprTxPayment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTxPayment_Sheet1.ColumnCount = 5
        Me.sprTxPayment_Sheet1.RowCount = 3
        Me.sprTxPayment_Sheet1.Cells.Get(0, 0).Tag = "Details of Advance Tax and Self Assessment Tax Payment"
        Me.sprTxPayment_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Payment Type"
        Me.sprTxPayment_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "BSR Code"
        Me.sprTxPayment_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Payment Date"
        Me.sprTxPayment_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Serial No. of Challan"
        Me.sprTxPayment_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount"
        Me.sprTxPayment_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTxPayment_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTxPayment_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Editable = True
        ComboBoxCellType2.Items = New String() {"Advance Tax", "SA Tax"}
        Me.sprTxPayment_Sheet1.Columns.Get(0).CellType = ComboBoxCellType2
    End Sub

End Class
