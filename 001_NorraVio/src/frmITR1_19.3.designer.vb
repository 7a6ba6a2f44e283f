Partial Class frmITR1_19
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim ComboBoxCellType27 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance27 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType28 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance28 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim ComboBoxCellType29 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim TipAppearance29 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim MaskCellType13 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim MaskCellType14 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance30 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.sprDeduction_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        ComboBoxCellType27.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType27.Items = New String() {"80C", "80CCC", "80CCDEmployeeOrSE", "80CCD1B", "80CCDEmployer", "80CCG", "80DD", "80DDB", "80E", "80EE", "80G", "80GG", "80GGA", "80GGC", "80TTA", "80TTB", "80U"}
        ComboBoxCellType27.ListWidth = 0
        ComboBoxCellType27.MaxDrop = 11
        Me.sprDeduction_Sheet1.Columns.Get(0).CellType = ComboBoxCellType27
        Me.sprDeduction_Sheet1.Columns.Get(0).Label = "Deduction Code"
        Me.sprDeduction_Sheet1.Columns.Get(0).Width = 246.0!
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = 0R
        Me.sprDeduction_Sheet1.Columns.Get(1).CellType = NumberCellType13
        Me.sprDeduction_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprDeduction_Sheet1.Columns.Get(1).Width = 112.0!
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -99999999999999.0R
        Me.sprDeduction_Sheet1.Columns.Get(2).CellType = NumberCellType14
        Me.sprDeduction_Sheet1.Columns.Get(2).Label = "Allowable Amount"
        Me.sprDeduction_Sheet1.Columns.Get(2).Width = 110.0!
        Me.sprDeduction_Sheet1.Columns.Get(3).Label = "  "
        Me.sprDeduction_Sheet1.Columns.Get(3).Width = 239.0!
        Me.sprDeduction_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprDeduction_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDeduction_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDeduction_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label159.Location = New System.Drawing.Point(68, 210)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(190, 16)
        Me.Label159.TabIndex = 150
        Me.Label159.Text = "(C) Preventive Health Checkup"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(22, 11)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(193, 15)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "Deduction under chapter VI A"
        '
        'cbo80DHealth
        '
        Me.cbo80DHealth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo80DHealth.DropDownWidth = 500
        Me.cbo80DHealth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo80DHealth.FormattingEnabled = True
        Me.cbo80DHealth.Items.AddRange(New Object() {"Self and Family", "Self(Senior citizen) and Family", "Parents", "Parents(Senior citizen)", "Self and Family including Parents", "Self and Family including Senior Citizen Parents", "Self (Senior Citizen) and Family including Senior Citizen Parents"})
        Me.cbo80DHealth.Location = New System.Drawing.Point(260, 155)
        Me.cbo80DHealth.Name = "cbo80DHealth"
        Me.cbo80DHealth.Size = New System.Drawing.Size(135, 23)
        Me.cbo80DHealth.TabIndex = 151
        '
        'txtExemptOth
        '
        Me.txtExemptOth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExemptOth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExemptOth.Location = New System.Drawing.Point(697, 468)
        Me.txtExemptOth.Name = "txtExemptOth"
        Me.txtExemptOth.ReadOnly = True
        Me.txtExemptOth.Size = New System.Drawing.Size(154, 20)
        Me.txtExemptOth.TabIndex = 167
        Me.txtExemptOth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbo80DMedical
        '
        Me.cbo80DMedical.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo80DMedical.DropDownWidth = 500
        Me.cbo80DMedical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo80DMedical.FormattingEnabled = True
        Me.cbo80DMedical.Items.AddRange(New Object() {"Self and Family (including senior and very senior citizen)", "Parents (including senior and very senior citizen)", "Self and Family including parents (including senior and very senior citizen)"})
        Me.cbo80DMedical.Location = New System.Drawing.Point(260, 182)
        Me.cbo80DMedical.Name = "cbo80DMedical"
        Me.cbo80DMedical.Size = New System.Drawing.Size(135, 23)
        Me.cbo80DMedical.TabIndex = 152
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(22, 328)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(663, 16)
        Me.Label7.TabIndex = 166
        Me.Label7.Text = "Exempt Income for Reporting Purpose (If Agricultural income is more than Rs. 5000" & _
            "/-, use ITR-2)"
        '
        'cbo80DPreventive
        '
        Me.cbo80DPreventive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo80DPreventive.DropDownWidth = 500
        Me.cbo80DPreventive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo80DPreventive.FormattingEnabled = True
        Me.cbo80DPreventive.Items.AddRange(New Object() {"Self and family", "Parent", "Self and family and Parents"})
        Me.cbo80DPreventive.Location = New System.Drawing.Point(260, 207)
        Me.cbo80DPreventive.Name = "cbo80DPreventive"
        Me.cbo80DPreventive.Size = New System.Drawing.Size(135, 23)
        Me.cbo80DPreventive.TabIndex = 153
        '
        'txt80DHealth
        '
        Me.txt80DHealth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt80DHealth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt80DHealth.Location = New System.Drawing.Point(401, 158)
        Me.txt80DHealth.Name = "txt80DHealth"
        Me.txt80DHealth.Size = New System.Drawing.Size(126, 20)
        Me.txt80DHealth.TabIndex = 154
        Me.txt80DHealth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt80DPreventive
        '
        Me.txt80DPreventive.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt80DPreventive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt80DPreventive.Location = New System.Drawing.Point(401, 210)
        Me.txt80DPreventive.Name = "txt80DPreventive"
        Me.txt80DPreventive.Size = New System.Drawing.Size(126, 20)
        Me.txt80DPreventive.TabIndex = 156
        Me.txt80DPreventive.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.sprExemptIncome.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprExemptIncome.Location = New System.Drawing.Point(84, 350)
        Me.sprExemptIncome.Name = "sprExemptIncome"
        Me.sprExemptIncome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprExemptIncome.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprExemptIncome_Sheet1})
        Me.sprExemptIncome.Size = New System.Drawing.Size(781, 112)
        Me.sprExemptIncome.TabIndex = 8
        TipAppearance27.BackColor = System.Drawing.SystemColors.Info
        TipAppearance27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance27.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprExemptIncome.TextTipAppearance = TipAppearance27
        Me.sprExemptIncome.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprExemptIncome.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprExemptIncome_Sheet1
        '
        Me.sprExemptIncome_Sheet1.Reset()
        Me.sprExemptIncome_Sheet1.SheetName = "Sheet1"
        Me.sprExemptIncome_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprExemptIncome_Sheet1.ColumnCount = 3
        Me.sprExemptIncome_Sheet1.RowCount = 2
        Me.sprExemptIncome_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Nature of Income"
        Me.sprExemptIncome_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Description (if Any Other Selected)"
        Me.sprExemptIncome_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount"
        Me.sprExemptIncome_Sheet1.ColumnHeader.Rows.Get(0).Height = 26.0!
        ComboBoxCellType28.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType28.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType28.ItemData = New String() {"AGRI", "10(10BC)", "10(10D)", "10(11)", "10(12)", "10(13)", "10(16)", "10(17)", "10(17A)", "10(18)", "10(19)", "10(26)", "10(26AAA)", "10(34)", "OTH", ""}
        ComboBoxCellType28.Items = New String() {"Agriculture Income", "Sec 10(10BC)-Any amount from the Central/State Govt./local authority by way of compensation on account of any disaster", "Sec 10(10D)-Sum received under a life insurance policy including bonus", "Sec 10(11)-Statuory Provident Fund received", "Sec 10(12)-Recognised Provident Fund received", "Sec 10(13)-Approved superannuation fund received", "Sec 10(16)-Scholarships granted to meet the cost of education", "Sec 10(17)-Allownace MP/MLA/MLC", "Sec 10(17A)-Award instituted by Government", "Sec 10(18)-Pension received by winner of  ""Param Vir Chakra"" or ""Maha Vir Chakra"" or ""Vir Chakra"" or such other gallantry award", "Sec 10(19)-Armed Forces Family pension in case of death during operational duty", "Sec 10(26)-Any income as referred to in section 10(26)", "Sec 10(26AAA)-Any income as referred to in section 10(26AAA)", "Sec 10(34) (Exempted Dividend Income)", "Any Other"}
        ComboBoxCellType28.ListWidth = 0
        ComboBoxCellType28.MaxDrop = 15
        ComboBoxCellType28.MaxLength = 1000
        Me.sprExemptIncome_Sheet1.Columns.Get(0).CellType = ComboBoxCellType28
        Me.sprExemptIncome_Sheet1.Columns.Get(0).Label = "Nature of Income"
        Me.sprExemptIncome_Sheet1.Columns.Get(0).Width = 423.0!
        Me.sprExemptIncome_Sheet1.Columns.Get(1).Label = "Description (if Any Other Selected)"
        Me.sprExemptIncome_Sheet1.Columns.Get(1).Width = 179.0!
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = 0R
        Me.sprExemptIncome_Sheet1.Columns.Get(2).CellType = NumberCellType15
        Me.sprExemptIncome_Sheet1.Columns.Get(2).Label = "Amount"
        Me.sprExemptIncome_Sheet1.Columns.Get(2).Width = 121.0!
        Me.sprExemptIncome_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprExemptIncome_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txt80DMedical
        '
        Me.txt80DMedical.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt80DMedical.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt80DMedical.Location = New System.Drawing.Point(401, 185)
        Me.txt80DMedical.Name = "txt80DMedical"
        Me.txt80DMedical.Size = New System.Drawing.Size(126, 20)
        Me.txt80DMedical.TabIndex = 155
        Me.txt80DMedical.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label160.Location = New System.Drawing.Point(536, 165)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(156, 16)
        Me.Label160.TabIndex = 158
        Me.Label160.Text = "Allowable 80D deduction"
        '
        'txtTotal80DDeduction
        '
        Me.txtTotal80DDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal80DDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal80DDeduction.Location = New System.Drawing.Point(542, 186)
        Me.txtTotal80DDeduction.Name = "txtTotal80DDeduction"
        Me.txtTotal80DDeduction.Size = New System.Drawing.Size(106, 21)
        Me.txtTotal80DDeduction.TabIndex = 157
        Me.txtTotal80DDeduction.TabStop = False
        Me.txtTotal80DDeduction.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Controls.Add(Me.Label41)
        Me.TabPage3.Controls.Add(Me.Label57)
        Me.TabPage3.Controls.Add(Me.txtRelief89)
        Me.TabPage3.Controls.Add(Me.Label46)
        Me.TabPage3.Controls.Add(Me.txtEducationCess)
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.TabPage3.Controls.Add(Me.txtBalanceTaxPayable)
        Me.TabPage3.Controls.Add(Me.Label88)
        Me.TabPage3.Controls.Add(Me.Label44)
        Me.TabPage3.Controls.Add(Me.txtTCSPaid)
        Me.TabPage3.Controls.Add(Me.txtInterest234C)
        Me.TabPage3.Controls.Add(Me.Label89)
        Me.TabPage3.Controls.Add(Me.Label43)
        Me.TabPage3.Controls.Add(Me.Label94)
        Me.TabPage3.Controls.Add(Me.txtTotIntrstPayable)
        Me.TabPage3.Controls.Add(Me.txtTaxPlusSCEduCess)
        Me.TabPage3.Controls.Add(Me.Label42)
        Me.TabPage3.Controls.Add(Me.txtInterest234B)
        Me.TabPage3.Controls.Add(Me.txtTaxPayableIncome)
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.TabPage3.Controls.Add(Me.txtTotTxplsIntrst)
        Me.TabPage3.Controls.Add(Me.sprSchBA)
        Me.TabPage3.Controls.Add(Me.txtInterest234A)
        Me.TabPage3.Controls.Add(Me.txt87A)
        Me.TabPage3.Controls.Add(Me.Label90)
        Me.TabPage3.Controls.Add(Me.Label66)
        Me.TabPage3.Controls.Add(Me.txtInterest234F)
        Me.TabPage3.Controls.Add(Me.Label45)
        Me.TabPage3.Controls.Add(Me.txtTaxPayableAfterRebate)
        Me.TabPage3.Controls.Add(Me.txtRefund)
        Me.TabPage3.Controls.Add(Me.Label58)
        Me.TabPage3.Controls.Add(Me.txtTaxPayable)
        Me.TabPage3.Controls.Add(Me.txtTotalTaxPaid)
        Me.TabPage3.Controls.Add(Me.txtSATaxPaid)
        Me.TabPage3.Controls.Add(Me.txtTDSPaid)
        Me.TabPage3.Controls.Add(Me.txtAdvTaxPaid)
        Me.TabPage3.Controls.Add(Me.Label56)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.Label55)
        Me.TabPage3.Controls.Add(Me.Label54)
        Me.TabPage3.Controls.Add(Me.Label36)
        Me.TabPage3.Controls.Add(Me.Label53)
        Me.TabPage3.Controls.Add(Me.Label52)
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.TabPage3.Location = New System.Drawing.Point(124, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1041, 634)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Taxes Paid, Bank Detail"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(29, 201)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(61, 16)
        Me.Label41.TabIndex = 38
        Me.Label41.Text = "8.Interest"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(15, 12)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(207, 16)
        Me.Label57.TabIndex = 65
        Me.Label57.Text = "Part D:-TAX COMPUTATION "
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRelief89
        '
        Me.txtRelief89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRelief89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelief89.Location = New System.Drawing.Point(702, 152)
        Me.txtRelief89.Name = "txtRelief89"
        Me.txtRelief89.Size = New System.Drawing.Size(154, 20)
        Me.txtRelief89.TabIndex = 5
        Me.txtRelief89.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(27, 225)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(222, 16)
        Me.Label46.TabIndex = 24
        Me.Label46.Text = "9.Total Tax and Intrest Payable(7+8)"
        '
        'txtEducationCess
        '
        Me.txtEducationCess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEducationCess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEducationCess.Location = New System.Drawing.Point(702, 103)
        Me.txtEducationCess.Name = "txtEducationCess"
        Me.txtEducationCess.Size = New System.Drawing.Size(154, 20)
        Me.txtEducationCess.TabIndex = 3
        Me.txtEducationCess.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(29, 179)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(177, 16)
        Me.Label40.TabIndex = 37
        Me.Label40.Text = "7.Balance Tax Payable (5-6)"
        '
        'txtBalanceTaxPayable
        '
        Me.txtBalanceTaxPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBalanceTaxPayable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBalanceTaxPayable.Location = New System.Drawing.Point(702, 175)
        Me.txtBalanceTaxPayable.Name = "txtBalanceTaxPayable"
        Me.txtBalanceTaxPayable.Size = New System.Drawing.Size(154, 20)
        Me.txtBalanceTaxPayable.TabIndex = 6
        Me.txtBalanceTaxPayable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(29, 60)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(113, 16)
        Me.Label88.TabIndex = 41
        Me.Label88.Text = "2.Rebate u/s  87A"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(398, 200)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(59, 16)
        Me.Label44.TabIndex = 22
        Me.Label44.Text = "u/s 234C"
        '
        'txtTCSPaid
        '
        Me.txtTCSPaid.BackColor = System.Drawing.SystemColors.Control
        Me.txtTCSPaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTCSPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTCSPaid.Location = New System.Drawing.Point(702, 343)
        Me.txtTCSPaid.Name = "txtTCSPaid"
        Me.txtTCSPaid.Size = New System.Drawing.Size(152, 21)
        Me.txtTCSPaid.TabIndex = 3
        Me.txtTCSPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtInterest234C
        '
        Me.txtInterest234C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInterest234C.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterest234C.Location = New System.Drawing.Point(462, 198)
        Me.txtInterest234C.Name = "txtInterest234C"
        Me.txtInterest234C.Size = New System.Drawing.Size(65, 20)
        Me.txtInterest234C.TabIndex = 18
        Me.txtInterest234C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(29, 84)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(202, 16)
        Me.Label89.TabIndex = 42
        Me.Label89.Text = "3.Tax Payable After Rebate (1-2)"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(250, 200)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(59, 16)
        Me.Label43.TabIndex = 21
        Me.Label43.Text = "u/s 234B"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(27, 348)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(85, 16)
        Me.Label94.TabIndex = 160
        Me.Label94.Text = "4. Total TCS "
        '
        'txtTotIntrstPayable
        '
        Me.txtTotIntrstPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotIntrstPayable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotIntrstPayable.Location = New System.Drawing.Point(702, 198)
        Me.txtTotIntrstPayable.Name = "txtTotIntrstPayable"
        Me.txtTotIntrstPayable.Size = New System.Drawing.Size(154, 20)
        Me.txtTotIntrstPayable.TabIndex = 7
        Me.txtTotIntrstPayable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxPlusSCEduCess
        '
        Me.txtTaxPlusSCEduCess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPlusSCEduCess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxPlusSCEduCess.Location = New System.Drawing.Point(702, 126)
        Me.txtTaxPlusSCEduCess.Name = "txtTaxPlusSCEduCess"
        Me.txtTaxPlusSCEduCess.ReadOnly = True
        Me.txtTaxPlusSCEduCess.Size = New System.Drawing.Size(154, 20)
        Me.txtTaxPlusSCEduCess.TabIndex = 4
        Me.txtTaxPlusSCEduCess.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(105, 202)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(62, 16)
        Me.Label42.TabIndex = 20
        Me.Label42.Text = " u/s 234A"
        '
        'txtInterest234B
        '
        Me.txtInterest234B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInterest234B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterest234B.Location = New System.Drawing.Point(314, 198)
        Me.txtInterest234B.Name = "txtInterest234B"
        Me.txtInterest234B.Size = New System.Drawing.Size(65, 20)
        Me.txtInterest234B.TabIndex = 17
        Me.txtInterest234B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxPayableIncome
        '
        Me.txtTaxPayableIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPayableIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxPayableIncome.Location = New System.Drawing.Point(702, 33)
        Me.txtTaxPayableIncome.Name = "txtTaxPayableIncome"
        Me.txtTaxPayableIncome.Size = New System.Drawing.Size(154, 20)
        Me.txtTaxPayableIncome.TabIndex = 0
        Me.txtTaxPayableIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(29, 158)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(173, 16)
        Me.Label39.TabIndex = 17
        Me.Label39.Text = "6.Relief under Section 89 (1)"
        '
        'txtTotTxplsIntrst
        '
        Me.txtTotTxplsIntrst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotTxplsIntrst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotTxplsIntrst.Location = New System.Drawing.Point(702, 221)
        Me.txtTotTxplsIntrst.Name = "txtTotTxplsIntrst"
        Me.txtTotTxplsIntrst.ReadOnly = True
        Me.txtTotTxplsIntrst.Size = New System.Drawing.Size(154, 20)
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
        Me.sprSchBA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchBA.Location = New System.Drawing.Point(23, 476)
        Me.sprSchBA.Name = "sprSchBA"
        Me.sprSchBA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchBA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBA_Sheet1})
        Me.sprSchBA.Size = New System.Drawing.Size(810, 125)
        Me.sprSchBA.TabIndex = 116
        TipAppearance28.BackColor = System.Drawing.SystemColors.Info
        TipAppearance28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance28.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchBA.TextTipAppearance = TipAppearance28
        Me.sprSchBA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchBA.VisualStyles = FarPoint.Win.VisualStyles.On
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
        TextCellType19.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType19.MaxLength = 12
        Me.sprSchBA_Sheet1.Columns.Get(0).CellType = TextCellType19
        Me.sprSchBA_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSchBA_Sheet1.Columns.Get(0).Label = "Bank IFS Code"
        Me.sprSchBA_Sheet1.Columns.Get(0).Width = 113.0!
        Me.sprSchBA_Sheet1.Columns.Get(1).CellType = TextCellType20
        Me.sprSchBA_Sheet1.Columns.Get(1).Label = "Name of Bank"
        Me.sprSchBA_Sheet1.Columns.Get(1).Width = 244.0!
        Me.sprSchBA_Sheet1.Columns.Get(2).CellType = TextCellType21
        Me.sprSchBA_Sheet1.Columns.Get(2).Label = "Account No."
        Me.sprSchBA_Sheet1.Columns.Get(2).Width = 206.0!
        ComboBoxCellType29.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType29.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType29.ItemData = New String() {"Y", "N"}
        ComboBoxCellType29.Items = New String() {"Yes", "No"}
        Me.sprSchBA_Sheet1.Columns.Get(3).CellType = ComboBoxCellType29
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
        Me.txtInterest234A.Location = New System.Drawing.Point(171, 199)
        Me.txtInterest234A.Name = "txtInterest234A"
        Me.txtInterest234A.Size = New System.Drawing.Size(65, 20)
        Me.txtInterest234A.TabIndex = 16
        Me.txtInterest234A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt87A
        '
        Me.txt87A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt87A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt87A.Location = New System.Drawing.Point(702, 56)
        Me.txt87A.Name = "txt87A"
        Me.txt87A.Size = New System.Drawing.Size(154, 20)
        Me.txt87A.TabIndex = 1
        Me.txt87A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(532, 199)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(85, 16)
        Me.Label90.TabIndex = 66
        Me.Label90.Text = "Fee u/s 234F"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label66.Location = New System.Drawing.Point(20, 455)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(745, 16)
        Me.Label66.TabIndex = 115
        Me.Label66.Text = "Details of all Bank Accounts held in India at any time during the previous year (e" & _
            "xcluding dormant accounts)"
        '
        'txtInterest234F
        '
        Me.txtInterest234F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInterest234F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterest234F.Location = New System.Drawing.Point(622, 198)
        Me.txtInterest234F.Name = "txtInterest234F"
        Me.txtInterest234F.Size = New System.Drawing.Size(65, 20)
        Me.txtInterest234F.TabIndex = 67
        Me.txtInterest234F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(15, 246)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(841, 22)
        Me.Label45.TabIndex = 71
        Me.Label45.Text = "Taxes Paid"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTaxPayableAfterRebate
        '
        Me.txtTaxPayableAfterRebate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPayableAfterRebate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxPayableAfterRebate.Location = New System.Drawing.Point(702, 80)
        Me.txtTaxPayableAfterRebate.Name = "txtTaxPayableAfterRebate"
        Me.txtTaxPayableAfterRebate.Size = New System.Drawing.Size(154, 20)
        Me.txtTaxPayableAfterRebate.TabIndex = 2
        Me.txtTaxPayableAfterRebate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRefund
        '
        Me.txtRefund.BackColor = System.Drawing.SystemColors.Control
        Me.txtRefund.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRefund.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRefund.Location = New System.Drawing.Point(702, 423)
        Me.txtRefund.Name = "txtRefund"
        Me.txtRefund.Size = New System.Drawing.Size(152, 20)
        Me.txtRefund.TabIndex = 6
        Me.txtRefund.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(27, 426)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(479, 16)
        Me.Label58.TabIndex = 35
        Me.Label58.Text = "7.Refund (5-9) (enter if, 5 is greater than 9, also give Bank Account details Belo" & _
            "w)"
        '
        'txtTaxPayable
        '
        Me.txtTaxPayable.BackColor = System.Drawing.SystemColors.Control
        Me.txtTaxPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPayable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxPayable.Location = New System.Drawing.Point(702, 397)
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
        Me.txtTotalTaxPaid.Location = New System.Drawing.Point(702, 371)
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
        Me.txtSATaxPaid.Location = New System.Drawing.Point(702, 294)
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
        Me.txtTDSPaid.Location = New System.Drawing.Point(702, 319)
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
        Me.txtAdvTaxPaid.Location = New System.Drawing.Point(702, 270)
        Me.txtAdvTaxPaid.Name = "txtAdvTaxPaid"
        Me.txtAdvTaxPaid.Size = New System.Drawing.Size(152, 20)
        Me.txtAdvTaxPaid.TabIndex = 0
        Me.txtAdvTaxPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(27, 400)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(384, 16)
        Me.Label56.TabIndex = 29
        Me.Label56.Text = "6.Tax Payable (9-5)(Enter if 9 is greater than 5, else leave blank)"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(29, 130)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(153, 16)
        Me.Label38.TabIndex = 16
        Me.Label38.Text = "5.Total Tax && Cess (3+4)"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(27, 374)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(184, 16)
        Me.Label55.TabIndex = 28
        Me.Label55.Text = "5. Total Taxes Paid (1+2+3+4)"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(27, 296)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(147, 16)
        Me.Label54.TabIndex = 27
        Me.Label54.Text = "2. Self Assessment Tax"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(28, 37)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(194, 16)
        Me.Label36.TabIndex = 14
        Me.Label36.Text = "1.Tax Payable on Total Income"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(27, 322)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(80, 16)
        Me.Label53.TabIndex = 26
        Me.Label53.Text = "3.Total TDS"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(27, 270)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(104, 16)
        Me.Label52.TabIndex = 25
        Me.Label52.Text = "1. Advance Tax "
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(29, 107)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(257, 16)
        Me.Label37.TabIndex = 15
        Me.Label37.Text = "4.Health and education Cess @ 4%  on (3)"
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
        Me.TabPage4.Size = New System.Drawing.Size(1041, 634)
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
        TipAppearance29.BackColor = System.Drawing.SystemColors.Info
        TipAppearance29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance29.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTDS26QC.TextTipAppearance = TipAppearance29
        Me.sprTDS26QC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTDS26QC.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprTDS26QC_Sheet1
        '
        Me.sprTDS26QC_Sheet1.Reset()
        Me.sprTDS26QC_Sheet1.SheetName = "Sheet1"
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
        MaskCellType13.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType13.Mask = "UUUUU####U"
        Me.sprTDS26QC_Sheet1.Columns.Get(0).CellType = MaskCellType13
        Me.sprTDS26QC_Sheet1.Columns.Get(0).Label = "PAN of the Tenant"
        Me.sprTDS26QC_Sheet1.Columns.Get(0).Width = 123.0!
        Me.sprTDS26QC_Sheet1.Columns.Get(1).CellType = TextCellType22
        Me.sprTDS26QC_Sheet1.Columns.Get(1).Label = "Name of Tenant"
        Me.sprTDS26QC_Sheet1.Columns.Get(1).Width = 196.0!
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = 0R
        Me.sprTDS26QC_Sheet1.Columns.Get(2).CellType = NumberCellType16
        Me.sprTDS26QC_Sheet1.Columns.Get(2).Label = "Amount which is subject to tax deducted"
        Me.sprTDS26QC_Sheet1.Columns.Get(2).Width = 128.0!
        MaskCellType14.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType14.Mask = "####"
        Me.sprTDS26QC_Sheet1.Columns.Get(3).CellType = MaskCellType14
        Me.sprTDS26QC_Sheet1.Columns.Get(3).Label = "Deducted F.Y.[YYYY]"
        Me.sprTDS26QC_Sheet1.Columns.Get(3).Width = 85.0!
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = -99999999999999.0R
        Me.sprTDS26QC_Sheet1.Columns.Get(4).CellType = NumberCellType17
        Me.sprTDS26QC_Sheet1.Columns.Get(4).Label = "Tax Deducted"
        Me.sprTDS26QC_Sheet1.Columns.Get(4).Width = 84.0!
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = -99999999999999.0R
        Me.sprTDS26QC_Sheet1.Columns.Get(5).CellType = NumberCellType18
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
        TipAppearance30.BackColor = System.Drawing.SystemColors.Info
        TipAppearance30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance30.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTCS.TextTipAppearance = TipAppearance30
        Me.sprTCS.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTCS.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprTCS_Sheet1
        '
        Me.sprTCS_Sheet1.Reset()
        Me.sprTCS_Sheet1.SheetName = "Sheet1"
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
    End Sub

End Class
