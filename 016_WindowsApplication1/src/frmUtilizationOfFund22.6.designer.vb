Partial Class frmUtilizationOfFund22
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund22))
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        '
        'txtTotBalanceAmount
        '
        Me.txtTotBalanceAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotBalanceAmount.Location = New System.Drawing.Point(1209, 352)
        Me.txtTotBalanceAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotBalanceAmount.Name = "txtTotBalanceAmount"
        Me.txtTotBalanceAmount.ReadOnly = True
        Me.txtTotBalanceAmount.Size = New System.Drawing.Size(121, 24)
        Me.txtTotBalanceAmount.TabIndex = 385
        Me.txtTotBalanceAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotAmountNotAppliedCurrAY
        '
        Me.txtTotAmountNotAppliedCurrAY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAmountNotAppliedCurrAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAmountNotAppliedCurrAY.Location = New System.Drawing.Point(994, 355)
        Me.txtTotAmountNotAppliedCurrAY.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotAmountNotAppliedCurrAY.Name = "txtTotAmountNotAppliedCurrAY"
        Me.txtTotAmountNotAppliedCurrAY.ReadOnly = True
        Me.txtTotAmountNotAppliedCurrAY.Size = New System.Drawing.Size(121, 24)
        Me.txtTotAmountNotAppliedCurrAY.TabIndex = 384
        Me.txtTotAmountNotAppliedCurrAY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotAmountAppliedCurrAY
        '
        Me.txtTotAmountAppliedCurrAY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAmountAppliedCurrAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAmountAppliedCurrAY.Location = New System.Drawing.Point(817, 355)
        Me.txtTotAmountAppliedCurrAY.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotAmountAppliedCurrAY.Name = "txtTotAmountAppliedCurrAY"
        Me.txtTotAmountAppliedCurrAY.ReadOnly = True
        Me.txtTotAmountAppliedCurrAY.Size = New System.Drawing.Size(121, 24)
        Me.txtTotAmountAppliedCurrAY.TabIndex = 383
        Me.txtTotAmountAppliedCurrAY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotAmountToBeApplied
        '
        Me.txtTotAmountToBeApplied.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAmountToBeApplied.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAmountToBeApplied.Location = New System.Drawing.Point(657, 355)
        Me.txtTotAmountToBeApplied.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotAmountToBeApplied.Name = "txtTotAmountToBeApplied"
        Me.txtTotAmountToBeApplied.ReadOnly = True
        Me.txtTotAmountToBeApplied.Size = New System.Drawing.Size(121, 24)
        Me.txtTotAmountToBeApplied.TabIndex = 382
        Me.txtTotAmountToBeApplied.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotAmountAppliedPY
        '
        Me.txtTotAmountAppliedPY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAmountAppliedPY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAmountAppliedPY.Location = New System.Drawing.Point(153, 355)
        Me.txtTotAmountAppliedPY.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotAmountAppliedPY.Name = "txtTotAmountAppliedPY"
        Me.txtTotAmountAppliedPY.ReadOnly = True
        Me.txtTotAmountAppliedPY.Size = New System.Drawing.Size(121, 24)
        Me.txtTotAmountAppliedPY.TabIndex = 381
        Me.txtTotAmountAppliedPY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprScheduleD
        '
        Me.sprScheduleD.About = "3.0.2004.2005"
        Me.sprScheduleD.AccessibleDescription = "sprScheduleD, Sheet1, Row 0, Column 0, "
        Me.sprScheduleD.BackColor = System.Drawing.Color.Transparent
        Me.sprScheduleD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprScheduleD.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprScheduleD.EditModeReplace = True
        Me.sprScheduleD.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprScheduleD.Location = New System.Drawing.Point(4, 32)
        Me.sprScheduleD.Margin = New System.Windows.Forms.Padding(4)
        Me.sprScheduleD.Name = "sprScheduleD"
        NamedStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle1.Parent = "DataAreaDefault"
        TextCellType1.MaxLength = 60
        NamedStyle2.CellType = TextCellType1
        NamedStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle2.Parent = "DataAreaDefault"
        TextCellType2.MaxLength = 60
        NamedStyle3.CellType = TextCellType2
        NamedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.DecimalSeparator = "."
        NumberCellType1.MaximumValue = 999999999999.0R
        NumberCellType1.MinimumValue = 0.0R
        NumberCellType1.Separator = ","
        NamedStyle4.CellType = NumberCellType1
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprScheduleD.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4})
        Me.sprScheduleD.RetainSelectionBlock = False
        Me.sprScheduleD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprScheduleD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprScheduleD_Sheet1})
        Me.sprScheduleD.Size = New System.Drawing.Size(1397, 315)
        Me.sprScheduleD.TabIndex = 380
        Me.sprScheduleD.TabStripRatio = 0.6R
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprScheduleD.TextTipAppearance = TipAppearance1
        Me.sprScheduleD.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprScheduleD.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprScheduleD_Sheet1
        '
        Me.sprScheduleD_Sheet1.Reset()
        Me.sprScheduleD_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprScheduleD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprScheduleD_Sheet1.ColumnCount = 8
        Me.sprScheduleD_Sheet1.ColumnHeader.RowCount = 2
        Me.sprScheduleD_Sheet1.RowCount = 2
        Me.sprScheduleD_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Year in which income is deemed to be applied(F.Y.) prior to"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount deemed to be applied during the previous year of deeming"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Reason of deeming application(a) income has not been received duringthat year(b) any other reason"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Reason  Description"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Out of the deemed application claimed, amount required to be applied during the financial year pertaining to current Assessment year"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount of deemed application claimed in earlier years, applied during the financial year pertaining to current AY"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount which could not be applied and deemed to be income u/s 11(1B) during the previous year (4-5)"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Balance Amount of deemed income being exemption claimed in earlier yearson account of deemed application and required to be applied in FY 2022-23 onwards (2-4)"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = " "
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "4"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "5"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "6"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "7"
        Me.sprScheduleD_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprScheduleD_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprScheduleD_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprScheduleD_Sheet1.ColumnHeader.Rows.Get(0).Height = 143.0!
        Me.sprScheduleD_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType1.ItemData = New String() {"4", "5", "6", "7", "8", "9", "10", "11"}
        ComboBoxCellType1.Items = New String() {"prior to 2015", "2015-16", "2016-17", "2017-18", "2018-19", "2019-20", "2020-21", "2021-22"}
        Me.sprScheduleD_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprScheduleD_Sheet1.Columns.Get(0).Width = 131.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        Me.sprScheduleD_Sheet1.Columns.Get(1).CellType = NumberCellType2
        Me.sprScheduleD_Sheet1.Columns.Get(1).Width = 133.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType2.ItemData = New String() {"1", "2"}
        ComboBoxCellType2.Items = New String() {"Income has not been received during that year", "Any other reason"}
        Me.sprScheduleD_Sheet1.Columns.Get(2).CellType = ComboBoxCellType2
        Me.sprScheduleD_Sheet1.Columns.Get(2).Width = 207.0!
        Me.sprScheduleD_Sheet1.Columns.Get(3).CellType = TextCellType3
        Me.sprScheduleD_Sheet1.Columns.Get(3).Label = " "
        Me.sprScheduleD_Sheet1.Columns.Get(3).Width = 143.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        Me.sprScheduleD_Sheet1.Columns.Get(4).CellType = NumberCellType3
        Me.sprScheduleD_Sheet1.Columns.Get(4).Label = "4"
        Me.sprScheduleD_Sheet1.Columns.Get(4).Width = 154.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        Me.sprScheduleD_Sheet1.Columns.Get(5).CellType = NumberCellType4
        Me.sprScheduleD_Sheet1.Columns.Get(5).Label = "5"
        Me.sprScheduleD_Sheet1.Columns.Get(5).Width = 165.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        Me.sprScheduleD_Sheet1.Columns.Get(6).CellType = NumberCellType5
        Me.sprScheduleD_Sheet1.Columns.Get(6).Label = "6"
        Me.sprScheduleD_Sheet1.Columns.Get(6).Locked = True
        Me.sprScheduleD_Sheet1.Columns.Get(6).Width = 185.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        Me.sprScheduleD_Sheet1.Columns.Get(7).CellType = NumberCellType6
        Me.sprScheduleD_Sheet1.Columns.Get(7).Label = "7"
        Me.sprScheduleD_Sheet1.Columns.Get(7).Locked = True
        Me.sprScheduleD_Sheet1.Columns.Get(7).Width = 215.0!
        Me.sprScheduleD_Sheet1.DefaultStyleName = "Text407"
        Me.sprScheduleD_Sheet1.Protect = False
        Me.sprScheduleD_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprScheduleD_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprScheduleD_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprScheduleD_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprScheduleD_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprScheduleD_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprScheduleD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'chkAuto6
        '
        Me.chkAuto6.AutoSize = True
        Me.chkAuto6.Location = New System.Drawing.Point(665, 754)
        Me.chkAuto6.Name = "chkAuto6"
        Me.chkAuto6.Size = New System.Drawing.Size(101, 24)
        Me.chkAuto6.TabIndex = 411
        Me.chkAuto6.Text = "Calculate"
        Me.chkAuto6.UseVisualStyleBackColor = True
        '
        'grbEC19
        '
        Me.grbEC19.BackColor = System.Drawing.Color.FromArgb(230, 205, 200)
        Me.grbEC19.Controls.Add(Me.Label748)
        Me.grbEC19.Controls.Add(Me.Label747)
        Me.grbEC19.Controls.Add(Me.Label746)
        Me.grbEC19.Controls.Add(Me.txtTotAmountAllowedApplication)
        Me.grbEC19.Controls.Add(Me.txtAmountPaidPY)
        Me.grbEC19.Controls.Add(Me.txtAmountNotPaidPY)
        Me.grbEC19.Controls.Add(Me.txtECIncAccumulatedEarlierYr)
        Me.grbEC19.Controls.Add(Me.Label380)
        Me.grbEC19.Controls.Add(Me.txtECCorpusFund)
        Me.grbEC19.Controls.Add(Me.Label48)
        Me.grbEC19.Controls.Add(Me.txtTotAmtAppDrngYrCapAcc)
        Me.grbEC19.Controls.Add(Me.Label381)
        Me.grbEC19.Controls.Add(Me.btnEC_OthInc)
        Me.grbEC19.Controls.Add(Me.btnEC_CapitalExp)
        Me.grbEC19.Controls.Add(Me.txtECTotOthInc)
        Me.grbEC19.Controls.Add(Me.txtECBorrowedFund)
        Me.grbEC19.Controls.Add(Me.txtECEarlierYrIncUpto15Per)
        Me.grbEC19.Controls.Add(Me.txtECIncDeemdPrcdngYr)
        Me.grbEC19.Controls.Add(Me.txtECIncDerFrmPrprty)
        Me.grbEC19.Controls.Add(Me.txtECTotofOthCapExp)
        Me.grbEC19.Controls.Add(Me.txtECOtherCapitalExp)
        Me.grbEC19.Controls.Add(Me.txtECExetnus111A)
        Me.grbEC19.Controls.Add(Me.txtECAcqtFixAsst)
        Me.grbEC19.Controls.Add(Me.Label711)
        Me.grbEC19.Controls.Add(Me.Label81)
        Me.grbEC19.Controls.Add(Me.Label88)
        Me.grbEC19.Controls.Add(Me.Label669)
        Me.grbEC19.Controls.Add(Me.Label670)
        Me.grbEC19.Controls.Add(Me.Label673)
        Me.grbEC19.Controls.Add(Me.Label674)
        Me.grbEC19.Controls.Add(Me.Label675)
        Me.grbEC19.Controls.Add(Me.Label543)
        Me.grbEC19.Controls.Add(Me.txtSchECCapitalWork19)
        Me.grbEC19.Controls.Add(Me.btnEC19Close)
        Me.grbEC19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbEC19.Location = New System.Drawing.Point(1212, 913)
        Me.grbEC19.Margin = New System.Windows.Forms.Padding(4)
        Me.grbEC19.Name = "grbEC19"
        Me.grbEC19.Padding = New System.Windows.Forms.Padding(4)
        Me.grbEC19.Size = New System.Drawing.Size(93, 68)
        Me.grbEC19.TabIndex = 310
        Me.grbEC19.TabStop = False
        Me.grbEC19.Text = "Schedule EC - Amount applied to charitable or religious purposes in India during the previous year–Capital Account [excluding application from borrowed funds and amount exempt u/s 11(1A)]"
        Me.grbEC19.Visible = False
        '
        'Label748
        '
        Me.Label748.AutoSize = True
        Me.Label748.Location = New System.Drawing.Point(16, 583)
        Me.Label748.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label748.Name = "Label748"
        Me.Label748.Size = New System.Drawing.Size(431, 18)
        Me.Label748.TabIndex = 67
        Me.Label748.Text = "E. Total amount to be allowed as application (E=B-C+D)"
        '
        'Label747
        '
        Me.Label747.Location = New System.Drawing.Point(16, 526)
        Me.Label747.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label747.Name = "Label747"
        Me.Label747.Size = New System.Drawing.Size(825, 48)
        Me.Label747.TabIndex = 66
        Me.Label747.Text = "D. Amount actually paid during the previous year which accrued during any earlier previous year but not claimed as application of income in earlier previous year "
        '
        'Label746
        '
        Me.Label746.Location = New System.Drawing.Point(16, 492)
        Me.Label746.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label746.Name = "Label746"
        Me.Label746.Size = New System.Drawing.Size(680, 27)
        Me.Label746.TabIndex = 65
        Me.Label746.Text = "C.Amount which was not actually paid during the previouss year out of B"
        '
        'txtTotAmountAllowedApplication
        '
        Me.txtTotAmountAllowedApplication.Location = New System.Drawing.Point(903, 574)
        Me.txtTotAmountAllowedApplication.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotAmountAllowedApplication.Name = "txtTotAmountAllowedApplication"
        Me.txtTotAmountAllowedApplication.ReadOnly = True
        Me.txtTotAmountAllowedApplication.Size = New System.Drawing.Size(159, 24)
        Me.txtTotAmountAllowedApplication.TabIndex = 64
        Me.txtTotAmountAllowedApplication.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmountPaidPY
        '
        Me.txtAmountPaidPY.Location = New System.Drawing.Point(903, 523)
        Me.txtAmountPaidPY.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmountPaidPY.Name = "txtAmountPaidPY"
        Me.txtAmountPaidPY.Size = New System.Drawing.Size(159, 24)
        Me.txtAmountPaidPY.TabIndex = 63
        Me.txtAmountPaidPY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmountNotPaidPY
        '
        Me.txtAmountNotPaidPY.Location = New System.Drawing.Point(903, 488)
        Me.txtAmountNotPaidPY.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmountNotPaidPY.Name = "txtAmountNotPaidPY"
        Me.txtAmountNotPaidPY.Size = New System.Drawing.Size(159, 24)
        Me.txtAmountNotPaidPY.TabIndex = 62
        Me.txtAmountNotPaidPY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtECIncAccumulatedEarlierYr
        '
        Me.txtECIncAccumulatedEarlierYr.Location = New System.Drawing.Point(903, 423)
        Me.txtECIncAccumulatedEarlierYr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECIncAccumulatedEarlierYr.Name = "txtECIncAccumulatedEarlierYr"
        Me.txtECIncAccumulatedEarlierYr.Size = New System.Drawing.Size(159, 24)
        Me.txtECIncAccumulatedEarlierYr.TabIndex = 61
        Me.txtECIncAccumulatedEarlierYr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label380
        '
        Me.Label380.AutoSize = True
        Me.Label380.Location = New System.Drawing.Point(36, 424)
        Me.Label380.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label380.Name = "Label380"
        Me.Label380.Size = New System.Drawing.Size(742, 18)
        Me.Label380.TabIndex = 60
        Me.Label380.Text = "7.  Income accumulated as under section 11(2) or third proviso to section 10(23C) in earlier years"
        '
        'txtECCorpusFund
        '
        Me.txtECCorpusFund.Location = New System.Drawing.Point(903, 330)
        Me.txtECCorpusFund.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECCorpusFund.Name = "txtECCorpusFund"
        Me.txtECCorpusFund.Size = New System.Drawing.Size(159, 24)
        Me.txtECCorpusFund.TabIndex = 59
        Me.txtECCorpusFund.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(35, 324)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(82, 18)
        Me.Label48.TabIndex = 58
        Me.Label48.Text = "4. Corpus"
        '
        'txtTotAmtAppDrngYrCapAcc
        '
        Me.txtTotAmtAppDrngYrCapAcc.Location = New System.Drawing.Point(903, 451)
        Me.txtTotAmtAppDrngYrCapAcc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotAmtAppDrngYrCapAcc.Name = "txtTotAmtAppDrngYrCapAcc"
        Me.txtTotAmtAppDrngYrCapAcc.ReadOnly = True
        Me.txtTotAmtAppDrngYrCapAcc.Size = New System.Drawing.Size(159, 24)
        Me.txtTotAmtAppDrngYrCapAcc.TabIndex = 57
        Me.txtTotAmtAppDrngYrCapAcc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label381
        '
        Me.Label381.AutoSize = True
        Me.Label381.Location = New System.Drawing.Point(16, 455)
        Me.Label381.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label381.Name = "Label381"
        Me.Label381.Size = New System.Drawing.Size(669, 18)
        Me.Label381.TabIndex = 56
        Me.Label381.Text = "B. Total Amount applied during the previous year–Capital Account [5-A2-A3-A4-A5-A6-A7]"
        '
        'btnEC_OthInc
        '
        Me.btnEC_OthInc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEC_OthInc.ForeColor = System.Drawing.Color.Blue
        Me.btnEC_OthInc.Location = New System.Drawing.Point(34, 389)
        Me.btnEC_OthInc.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEC_OthInc.Name = "btnEC_OthInc"
        Me.btnEC_OthInc.Size = New System.Drawing.Size(800, 28)
        Me.btnEC_OthInc.TabIndex = 55
        Me.btnEC_OthInc.Text = "6.  Any other (Please specify)                      (click here to fill details)"
        Me.btnEC_OthInc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEC_OthInc.UseVisualStyleBackColor = True
        '
        'btnEC_CapitalExp
        '
        Me.btnEC_CapitalExp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEC_CapitalExp.ForeColor = System.Drawing.Color.Blue
        Me.btnEC_CapitalExp.Location = New System.Drawing.Point(11, 146)
        Me.btnEC_CapitalExp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEC_CapitalExp.Name = "btnEC_CapitalExp"
        Me.btnEC_CapitalExp.Size = New System.Drawing.Size(819, 28)
        Me.btnEC_CapitalExp.TabIndex = 54
        Me.btnEC_CapitalExp.Text = "4. Other capital expenses                      (click here to fill details)"
        Me.btnEC_CapitalExp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEC_CapitalExp.UseVisualStyleBackColor = True
        '
        'txtECTotOthInc
        '
        Me.txtECTotOthInc.Location = New System.Drawing.Point(903, 392)
        Me.txtECTotOthInc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECTotOthInc.Name = "txtECTotOthInc"
        Me.txtECTotOthInc.ReadOnly = True
        Me.txtECTotOthInc.Size = New System.Drawing.Size(159, 24)
        Me.txtECTotOthInc.TabIndex = 53
        Me.txtECTotOthInc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtECBorrowedFund
        '
        Me.txtECBorrowedFund.Location = New System.Drawing.Point(903, 362)
        Me.txtECBorrowedFund.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECBorrowedFund.Name = "txtECBorrowedFund"
        Me.txtECBorrowedFund.Size = New System.Drawing.Size(159, 24)
        Me.txtECBorrowedFund.TabIndex = 52
        Me.txtECBorrowedFund.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtECEarlierYrIncUpto15Per
        '
        Me.txtECEarlierYrIncUpto15Per.Location = New System.Drawing.Point(902, 300)
        Me.txtECEarlierYrIncUpto15Per.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECEarlierYrIncUpto15Per.Name = "txtECEarlierYrIncUpto15Per"
        Me.txtECEarlierYrIncUpto15Per.Size = New System.Drawing.Size(159, 24)
        Me.txtECEarlierYrIncUpto15Per.TabIndex = 51
        Me.txtECEarlierYrIncUpto15Per.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtECIncDeemdPrcdngYr
        '
        Me.txtECIncDeemdPrcdngYr.Location = New System.Drawing.Point(903, 263)
        Me.txtECIncDeemdPrcdngYr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECIncDeemdPrcdngYr.Name = "txtECIncDeemdPrcdngYr"
        Me.txtECIncDeemdPrcdngYr.Size = New System.Drawing.Size(159, 24)
        Me.txtECIncDeemdPrcdngYr.TabIndex = 50
        Me.txtECIncDeemdPrcdngYr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtECIncDerFrmPrprty
        '
        Me.txtECIncDerFrmPrprty.Location = New System.Drawing.Point(903, 229)
        Me.txtECIncDerFrmPrprty.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECIncDerFrmPrprty.Name = "txtECIncDerFrmPrprty"
        Me.txtECIncDerFrmPrprty.Size = New System.Drawing.Size(159, 24)
        Me.txtECIncDerFrmPrprty.TabIndex = 49
        Me.txtECIncDerFrmPrprty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtECTotofOthCapExp
        '
        Me.txtECTotofOthCapExp.Location = New System.Drawing.Point(903, 181)
        Me.txtECTotofOthCapExp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECTotofOthCapExp.Name = "txtECTotofOthCapExp"
        Me.txtECTotofOthCapExp.ReadOnly = True
        Me.txtECTotofOthCapExp.Size = New System.Drawing.Size(159, 24)
        Me.txtECTotofOthCapExp.TabIndex = 48
        Me.txtECTotofOthCapExp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtECOtherCapitalExp
        '
        Me.txtECOtherCapitalExp.Location = New System.Drawing.Point(903, 146)
        Me.txtECOtherCapitalExp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECOtherCapitalExp.Name = "txtECOtherCapitalExp"
        Me.txtECOtherCapitalExp.ReadOnly = True
        Me.txtECOtherCapitalExp.Size = New System.Drawing.Size(159, 24)
        Me.txtECOtherCapitalExp.TabIndex = 47
        Me.txtECOtherCapitalExp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtECExetnus111A
        '
        Me.txtECExetnus111A.Location = New System.Drawing.Point(903, 113)
        Me.txtECExetnus111A.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECExetnus111A.Name = "txtECExetnus111A"
        Me.txtECExetnus111A.Size = New System.Drawing.Size(159, 24)
        Me.txtECExetnus111A.TabIndex = 46
        Me.txtECExetnus111A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtECAcqtFixAsst
        '
        Me.txtECAcqtFixAsst.Location = New System.Drawing.Point(903, 78)
        Me.txtECAcqtFixAsst.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECAcqtFixAsst.Name = "txtECAcqtFixAsst"
        Me.txtECAcqtFixAsst.Size = New System.Drawing.Size(159, 24)
        Me.txtECAcqtFixAsst.TabIndex = 45
        Me.txtECAcqtFixAsst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label711
        '
        Me.Label711.AutoSize = True
        Me.Label711.Location = New System.Drawing.Point(35, 357)
        Me.Label711.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label711.Name = "Label711"
        Me.Label711.Size = New System.Drawing.Size(147, 18)
        Me.Label711.TabIndex = 44
        Me.Label711.Text = "5.  Borrowed Fund"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(34, 296)
        Me.Label81.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(472, 18)
        Me.Label81.TabIndex = 43
        Me.Label81.Text = "3.  Income of earlier years upto 15% accumulated or set apart"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(16, 177)
        Me.Label88.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(273, 18)
        Me.Label88.TabIndex = 42
        Me.Label88.Text = "5. Total capital expenses(1+2+3+4)"
        '
        'Label669
        '
        Me.Label669.AutoSize = True
        Me.Label669.Location = New System.Drawing.Point(16, 49)
        Me.Label669.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label669.Name = "Label669"
        Me.Label669.Size = New System.Drawing.Size(711, 18)
        Me.Label669.TabIndex = 35
        Me.Label669.Text = "1. Addition to Capital work in progress (for which exemption u/s 11(1A) has not been claimed)"
        '
        'Label670
        '
        Me.Label670.Location = New System.Drawing.Point(16, 75)
        Me.Label670.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label670.Name = "Label670"
        Me.Label670.Size = New System.Drawing.Size(797, 41)
        Me.Label670.TabIndex = 36
        Me.Label670.Text = "2. Acquisition of capital asset (not claimed earlier as application of income and for which exemption u/s 11(1A) has not been claimed)"
        '
        'Label673
        '
        Me.Label673.AutoSize = True
        Me.Label673.Location = New System.Drawing.Point(35, 265)
        Me.Label673.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label673.Name = "Label673"
        Me.Label673.Size = New System.Drawing.Size(787, 18)
        Me.Label673.TabIndex = 37
        Me.Label673.Text = "2.  Income deemed as application in any preceding year under clause 2 of explanation 1 of section 11(1)"
        '
        'Label674
        '
        Me.Label674.AutoSize = True
        Me.Label674.Location = New System.Drawing.Point(35, 236)
        Me.Label674.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label674.Name = "Label674"
        Me.Label674.Size = New System.Drawing.Size(438, 18)
        Me.Label674.TabIndex = 38
        Me.Label674.Text = "1.  Income derived from the property during previous year"
        '
        'Label675
        '
        Me.Label675.AutoSize = True
        Me.Label675.Location = New System.Drawing.Point(16, 122)
        Me.Label675.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label675.Name = "Label675"
        Me.Label675.Size = New System.Drawing.Size(692, 18)
        Me.Label675.TabIndex = 39
        Me.Label675.Text = "3. Cost of new asset for claim of Exemption u/s 11(1A) (restricted to the net consideration)"
        '
        'Label543
        '
        Me.Label543.AutoSize = True
        Me.Label543.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label543.Location = New System.Drawing.Point(16, 208)
        Me.Label543.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label543.Name = "Label543"
        Me.Label543.Size = New System.Drawing.Size(358, 18)
        Me.Label543.TabIndex = 41
        Me.Label543.Text = "A. Source of fund to meet Capital expenditures"
        '
        'txtSchECCapitalWork19
        '
        Me.txtSchECCapitalWork19.Location = New System.Drawing.Point(903, 43)
        Me.txtSchECCapitalWork19.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchECCapitalWork19.Name = "txtSchECCapitalWork19"
        Me.txtSchECCapitalWork19.Size = New System.Drawing.Size(159, 24)
        Me.txtSchECCapitalWork19.TabIndex = 40
        Me.txtSchECCapitalWork19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnEC19Close
        '
        Me.btnEC19Close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEC19Close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEC19Close.Location = New System.Drawing.Point(434, 615)
        Me.btnEC19Close.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEC19Close.Name = "btnEC19Close"
        Me.btnEC19Close.Size = New System.Drawing.Size(155, 31)
        Me.btnEC19Close.TabIndex = 34
        Me.btnEC19Close.Text = "&Close"
        Me.btnEC19Close.UseVisualStyleBackColor = True
        '
        'pnlDetails
        '
        Me.pnlDetails.AutoScroll = True
        Me.pnlDetails.BackColor = System.Drawing.Color.FromArgb(230, 205, 200)
        Me.pnlDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDetails.Controls.Add(Me.Label47)
        Me.pnlDetails.Controls.Add(Me.Label46)
        Me.pnlDetails.Controls.Add(Me.Label45)
        Me.pnlDetails.Controls.Add(Me.Label44)
        Me.pnlDetails.Controls.Add(Me.Label32)
        Me.pnlDetails.Controls.Add(Me.Label30)
        Me.pnlDetails.Controls.Add(Me.Label29)
        Me.pnlDetails.Controls.Add(Me.Label20)
        Me.pnlDetails.Controls.Add(Me.Label8)
        Me.pnlDetails.Controls.Add(Me.Label5)
        Me.pnlDetails.Controls.Add(Me.Label2)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate13)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate12)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate11)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate4)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate10)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate9)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate8)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate7)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate6)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate5)
        Me.pnlDetails.Controls.Add(Me.txtAccumulate2)
        Me.pnlDetails.Controls.Add(Me.Label23)
        Me.pnlDetails.Controls.Add(Me.btnIclose)
        Me.pnlDetails.Controls.Add(Me.sprAccumulated)
        Me.pnlDetails.Location = New System.Drawing.Point(1212, 177)
        Me.pnlDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlDetails.Name = "pnlDetails"
        Me.pnlDetails.Size = New System.Drawing.Size(91, 57)
        Me.pnlDetails.TabIndex = 4
        Me.pnlDetails.Visible = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(1412, 468)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(27, 20)
        Me.Label47.TabIndex = 396
        Me.Label47.Text = "13"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(1263, 469)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(27, 20)
        Me.Label46.TabIndex = 395
        Me.Label46.Text = "12"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(1120, 469)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(27, 20)
        Me.Label45.TabIndex = 394
        Me.Label45.Text = "11"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(990, 469)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(27, 20)
        Me.Label44.TabIndex = 393
        Me.Label44.Text = "10"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(871, 469)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(18, 20)
        Me.Label32.TabIndex = 392
        Me.Label32.Text = "9"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(752, 469)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(18, 20)
        Me.Label30.TabIndex = 391
        Me.Label30.Text = "8"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(612, 470)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(18, 20)
        Me.Label29.TabIndex = 390
        Me.Label29.Text = "7"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(472, 470)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(18, 20)
        Me.Label20.TabIndex = 389
        Me.Label20.Text = "6"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(345, 469)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(18, 20)
        Me.Label8.TabIndex = 388
        Me.Label8.Text = "5"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(183, 471)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 20)
        Me.Label5.TabIndex = 387
        Me.Label5.Text = "4"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 468)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(18, 20)
        Me.Label2.TabIndex = 386
        Me.Label2.Text = "2"
        '
        'txtAccumulate13
        '
        Me.txtAccumulate13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate13.Location = New System.Drawing.Point(1443, 464)
        Me.txtAccumulate13.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate13.Name = "txtAccumulate13"
        Me.txtAccumulate13.ReadOnly = True
        Me.txtAccumulate13.Size = New System.Drawing.Size(109, 24)
        Me.txtAccumulate13.TabIndex = 385
        Me.txtAccumulate13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccumulate12
        '
        Me.txtAccumulate12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate12.Location = New System.Drawing.Point(1296, 467)
        Me.txtAccumulate12.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate12.Name = "txtAccumulate12"
        Me.txtAccumulate12.ReadOnly = True
        Me.txtAccumulate12.Size = New System.Drawing.Size(109, 24)
        Me.txtAccumulate12.TabIndex = 384
        Me.txtAccumulate12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccumulate11
        '
        Me.txtAccumulate11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate11.Location = New System.Drawing.Point(1150, 467)
        Me.txtAccumulate11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate11.Name = "txtAccumulate11"
        Me.txtAccumulate11.ReadOnly = True
        Me.txtAccumulate11.Size = New System.Drawing.Size(109, 24)
        Me.txtAccumulate11.TabIndex = 383
        Me.txtAccumulate11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccumulate4
        '
        Me.txtAccumulate4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate4.Location = New System.Drawing.Point(203, 467)
        Me.txtAccumulate4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate4.Name = "txtAccumulate4"
        Me.txtAccumulate4.ReadOnly = True
        Me.txtAccumulate4.Size = New System.Drawing.Size(121, 24)
        Me.txtAccumulate4.TabIndex = 382
        Me.txtAccumulate4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccumulate10
        '
        Me.txtAccumulate10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate10.Location = New System.Drawing.Point(1021, 467)
        Me.txtAccumulate10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate10.Name = "txtAccumulate10"
        Me.txtAccumulate10.ReadOnly = True
        Me.txtAccumulate10.Size = New System.Drawing.Size(87, 24)
        Me.txtAccumulate10.TabIndex = 381
        Me.txtAccumulate10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccumulate9
        '
        Me.txtAccumulate9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate9.Location = New System.Drawing.Point(896, 467)
        Me.txtAccumulate9.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate9.Name = "txtAccumulate9"
        Me.txtAccumulate9.ReadOnly = True
        Me.txtAccumulate9.Size = New System.Drawing.Size(86, 24)
        Me.txtAccumulate9.TabIndex = 380
        Me.txtAccumulate9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccumulate8
        '
        Me.txtAccumulate8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate8.Location = New System.Drawing.Point(774, 467)
        Me.txtAccumulate8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate8.Name = "txtAccumulate8"
        Me.txtAccumulate8.ReadOnly = True
        Me.txtAccumulate8.Size = New System.Drawing.Size(90, 24)
        Me.txtAccumulate8.TabIndex = 379
        Me.txtAccumulate8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccumulate7
        '
        Me.txtAccumulate7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate7.Location = New System.Drawing.Point(630, 467)
        Me.txtAccumulate7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate7.Name = "txtAccumulate7"
        Me.txtAccumulate7.ReadOnly = True
        Me.txtAccumulate7.Size = New System.Drawing.Size(104, 24)
        Me.txtAccumulate7.TabIndex = 378
        Me.txtAccumulate7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccumulate6
        '
        Me.txtAccumulate6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate6.Location = New System.Drawing.Point(493, 467)
        Me.txtAccumulate6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate6.Name = "txtAccumulate6"
        Me.txtAccumulate6.ReadOnly = True
        Me.txtAccumulate6.Size = New System.Drawing.Size(111, 24)
        Me.txtAccumulate6.TabIndex = 377
        Me.txtAccumulate6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccumulate5
        '
        Me.txtAccumulate5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate5.Location = New System.Drawing.Point(367, 467)
        Me.txtAccumulate5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate5.Name = "txtAccumulate5"
        Me.txtAccumulate5.ReadOnly = True
        Me.txtAccumulate5.Size = New System.Drawing.Size(90, 24)
        Me.txtAccumulate5.TabIndex = 376
        Me.txtAccumulate5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccumulate2
        '
        Me.txtAccumulate2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate2.Location = New System.Drawing.Point(45, 467)
        Me.txtAccumulate2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate2.Name = "txtAccumulate2"
        Me.txtAccumulate2.ReadOnly = True
        Me.txtAccumulate2.Size = New System.Drawing.Size(104, 24)
        Me.txtAccumulate2.TabIndex = 375
        Me.txtAccumulate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(11, 1)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(1288, 37)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = resources.GetString("Label23.Text")
        '
        'btnIclose
        '
        Me.btnIclose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnIclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIclose.Location = New System.Drawing.Point(592, 509)
        Me.btnIclose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnIclose.Name = "btnIclose"
        Me.btnIclose.Size = New System.Drawing.Size(155, 31)
        Me.btnIclose.TabIndex = 35
        Me.btnIclose.Text = "&Close"
        Me.btnIclose.UseVisualStyleBackColor = True
        '
        'sprAccumulated
        '
        Me.sprAccumulated.About = "3.0.2004.2005"
        Me.sprAccumulated.AccessibleDescription = "sprAccumulated, Sheet1, Row 0, Column 0, "
        Me.sprAccumulated.BackColor = System.Drawing.Color.Transparent
        Me.sprAccumulated.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAccumulated.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprAccumulated.EditModeReplace = True
        Me.sprAccumulated.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAccumulated.Location = New System.Drawing.Point(11, 42)
        Me.sprAccumulated.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAccumulated.Name = "sprAccumulated"
        NamedStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle5.Parent = "DataAreaDefault"
        TextCellType4.MaxLength = 60
        NamedStyle6.CellType = TextCellType4
        NamedStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle6.Parent = "DataAreaDefault"
        TextCellType5.MaxLength = 60
        NamedStyle7.CellType = TextCellType5
        NamedStyle7.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle7.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.DecimalSeparator = "."
        NumberCellType7.MaximumValue = 999999999999.0R
        NumberCellType7.MinimumValue = 0.0R
        NumberCellType7.Separator = ","
        NamedStyle8.CellType = NumberCellType7
        NamedStyle8.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle8.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprAccumulated.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle5, NamedStyle6, NamedStyle7, NamedStyle8})
        Me.sprAccumulated.RetainSelectionBlock = False
        Me.sprAccumulated.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAccumulated.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAccumulated_Sheet1})
        Me.sprAccumulated.Size = New System.Drawing.Size(1429, 417)
        Me.sprAccumulated.TabIndex = 1
        Me.sprAccumulated.TabStripRatio = 0.6R
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAccumulated.TextTipAppearance = TipAppearance2
        Me.sprAccumulated.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAccumulated.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprAccumulated_Sheet1
        '
        Me.sprAccumulated_Sheet1.Reset()
        Me.sprAccumulated_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAccumulated_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAccumulated_Sheet1.ColumnCount = 13
        Me.sprAccumulated_Sheet1.ColumnHeader.RowCount = 2
        Me.sprAccumulated_Sheet1.RowCount = 7
        Me.sprAccumulated_Sheet1.Cells.Get(0, 4).Formula = "RC[-3]-RC[-1]"
        Me.sprAccumulated_Sheet1.Cells.Get(0, 4).Value = 0.0R
        Me.sprAccumulated_Sheet1.Cells.Get(0, 8).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprAccumulated_Sheet1.Cells.Get(0, 8).Value = 0.0R
        Me.sprAccumulated_Sheet1.Cells.Get(0, 12).Formula = "RC[-6]+RC[-5]+RC[-2]+RC[-1]"
        Me.sprAccumulated_Sheet1.Cells.Get(0, 12).Value = 0.0R
        Me.sprAccumulated_Sheet1.Cells.Get(1, 4).Formula = "RC[-3]-RC[-1]"
        Me.sprAccumulated_Sheet1.Cells.Get(1, 4).Value = 0.0R
        Me.sprAccumulated_Sheet1.Cells.Get(1, 8).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprAccumulated_Sheet1.Cells.Get(1, 8).Value = 0.0R
        Me.sprAccumulated_Sheet1.Cells.Get(1, 12).Formula = "RC[-6]+RC[-5]+RC[-2]+RC[-1]"
        Me.sprAccumulated_Sheet1.Cells.Get(1, 12).Value = 0.0R
        Me.sprAccumulated_Sheet1.Cells.Get(2, 4).Formula = "RC[-3]-RC[-1]"
        Me.sprAccumulated_Sheet1.Cells.Get(2, 4).Value = 0.0R
        Me.sprAccumulated_Sheet1.Cells.Get(2, 8).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprAccumulated_Sheet1.Cells.Get(2, 8).Value = 0.0R
        Me.sprAccumulated_Sheet1.Cells.Get(2, 12).Formula = "RC[-6]+RC[-5]+RC[-2]+RC[-1]"
        Me.sprAccumulated_Sheet1.Cells.Get(2, 12).Value = 0.0R
        Me.sprAccumulated_Sheet1.Cells.Get(3, 4).Formula = "RC[-3]-RC[-1]"
        Me.sprAccumulated_Sheet1.Cells.Get(3, 4).Value = 0.0R
        Me.sprAccumulated_Sheet1.Cells.Get(3, 8).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprAccumulated_Sheet1.Cells.Get(3, 8).Value = 0.0R
        Me.sprAccumulated_Sheet1.Cells.Get(3, 12).Formula = "RC[-6]+RC[-5]+RC[-2]+RC[-1]"
        Me.sprAccumulated_Sheet1.Cells.Get(3, 12).Value = 0.0R
        Me.sprAccumulated_Sheet1.Cells.Get(4, 4).Formula = "RC[-3]-RC[-1]"
        Me.sprAccumulated_Sheet1.Cells.Get(4, 4).Value = 0.0R
        Me.sprAccumulated_Sheet1.Cells.Get(4, 8).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprAccumulated_Sheet1.Cells.Get(4, 8).Value = 0.0R
        Me.sprAccumulated_Sheet1.Cells.Get(4, 12).Formula = "RC[-6]+RC[-5]+RC[-2]+RC[-1]"
        Me.sprAccumulated_Sheet1.Cells.Get(4, 12).Value = 0.0R
        Me.sprAccumulated_Sheet1.Cells.Get(5, 4).Formula = "RC[-3]-RC[-1]"
        Me.sprAccumulated_Sheet1.Cells.Get(5, 4).Value = 0.0R
        Me.sprAccumulated_Sheet1.Cells.Get(5, 8).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprAccumulated_Sheet1.Cells.Get(5, 8).Value = 0.0R
        Me.sprAccumulated_Sheet1.Cells.Get(5, 12).Formula = "RC[-6]+RC[-5]+RC[-2]+RC[-1]"
        Me.sprAccumulated_Sheet1.Cells.Get(5, 12).Value = 0.0R
        Me.sprAccumulated_Sheet1.Cells.Get(6, 4).Formula = "RC[-3]-RC[-1]"
        Me.sprAccumulated_Sheet1.Cells.Get(6, 4).Value = 0.0R
        Me.sprAccumulated_Sheet1.Cells.Get(6, 8).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprAccumulated_Sheet1.Cells.Get(6, 8).Value = 0.0R
        Me.sprAccumulated_Sheet1.Cells.Get(6, 12).Formula = "RC[-6]+RC[-5]+RC[-2]+RC[-1]"
        Me.sprAccumulated_Sheet1.Cells.Get(6, 12).Value = 0.0R
        Me.sprAccumulated_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "F.Y. of accumulation"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount accumulated in the year of accumulation"
    End Sub
End Class
