Partial Class frmITR1_20
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim TipAppearance13 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType38 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType39 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance14 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType10 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType40 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType41 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType39 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType11 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType40 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType41 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance15 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType12 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType42 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType42 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType43 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType44 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType45 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance16 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType10 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType43 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType13 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType46 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance17 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType14 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType45 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType47 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType48 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType49 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType50 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance18 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType15 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType46 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType51 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType52 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.Label89.Location = New System.Drawing.Point(29, 84)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(202, 16)
        Me.Label89.TabIndex = 42
        Me.Label89.Text = "3.Tax Payable After Rebate (1-2)"
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(250, 200)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(59, 16)
        Me.Label43.TabIndex = 21
        Me.Label43.Text = "u/s 234B"
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(27, 348)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(85, 16)
        Me.Label94.TabIndex = 160
        Me.Label94.Text = "4. Total TCS "
        Me.txtTotIntrstPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotIntrstPayable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotIntrstPayable.Location = New System.Drawing.Point(702, 198)
        Me.txtTotIntrstPayable.Name = "txtTotIntrstPayable"
        Me.txtTotIntrstPayable.Size = New System.Drawing.Size(154, 20)
        Me.txtTotIntrstPayable.TabIndex = 7
        Me.txtTotIntrstPayable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTaxPlusSCEduCess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPlusSCEduCess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxPlusSCEduCess.Location = New System.Drawing.Point(702, 126)
        Me.txtTaxPlusSCEduCess.Name = "txtTaxPlusSCEduCess"
        Me.txtTaxPlusSCEduCess.ReadOnly = True
        Me.txtTaxPlusSCEduCess.Size = New System.Drawing.Size(154, 20)
        Me.txtTaxPlusSCEduCess.TabIndex = 4
        Me.txtTaxPlusSCEduCess.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(105, 202)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(62, 16)
        Me.Label42.TabIndex = 20
        Me.Label42.Text = " u/s 234A"
        Me.txtInterest234B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInterest234B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterest234B.Location = New System.Drawing.Point(314, 198)
        Me.txtInterest234B.Name = "txtInterest234B"
        Me.txtInterest234B.Size = New System.Drawing.Size(65, 20)
        Me.txtInterest234B.TabIndex = 17
        Me.txtInterest234B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTaxPayableIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPayableIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxPayableIncome.Location = New System.Drawing.Point(702, 33)
        Me.txtTaxPayableIncome.Name = "txtTaxPayableIncome"
        Me.txtTaxPayableIncome.Size = New System.Drawing.Size(154, 20)
        Me.txtTaxPayableIncome.TabIndex = 0
        Me.txtTaxPayableIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(29, 158)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(173, 16)
        Me.Label39.TabIndex = 17
        Me.Label39.Text = "6.Relief under Section 89 (1)"
        Me.txtTotTxplsIntrst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotTxplsIntrst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotTxplsIntrst.Location = New System.Drawing.Point(702, 221)
        Me.txtTotTxplsIntrst.Name = "txtTotTxplsIntrst"
        Me.txtTotTxplsIntrst.ReadOnly = True
        Me.txtTotTxplsIntrst.Size = New System.Drawing.Size(154, 20)
        Me.txtTotTxplsIntrst.TabIndex = 8
        Me.txtTotTxplsIntrst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.sprSchBA.About = "3.0.2004.2005"
        Me.sprSchBA.AccessibleDescription = "sprSchBA, Sheet1, Row 0, Column 0, "
        Me.sprSchBA.BackColor = System.Drawing.Color.Transparent
        Me.sprSchBA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchBA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchBA.ContextMenuStrip = Me.mnuOption
        Me.sprSchBA.EditModeReplace = True
        Me.sprSchBA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchBA.Location = New System.Drawing.Point(23, 476)
        Me.sprSchBA.Name = "sprSchBA"
        Me.sprSchBA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchBA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBA_Sheet1})
        Me.sprSchBA.Size = New System.Drawing.Size(810, 125)
        Me.sprSchBA.TabIndex = 116
        TipAppearance13.BackColor = System.Drawing.SystemColors.Info
        TipAppearance13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance13.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchBA.TextTipAppearance = TipAppearance13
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
        TextCellType37.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType37.MaxLength = 12
        Me.sprSchBA_Sheet1.Columns.Get(0).CellType = TextCellType37
        Me.sprSchBA_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSchBA_Sheet1.Columns.Get(0).Label = "Bank IFS Code"
        Me.sprSchBA_Sheet1.Columns.Get(0).Width = 113.0!
        Me.sprSchBA_Sheet1.Columns.Get(1).CellType = TextCellType38
        Me.sprSchBA_Sheet1.Columns.Get(1).Label = "Name of Bank"
        Me.sprSchBA_Sheet1.Columns.Get(1).Width = 244.0!
        Me.sprSchBA_Sheet1.Columns.Get(2).CellType = TextCellType39
        Me.sprSchBA_Sheet1.Columns.Get(2).Label = "Account No."
        Me.sprSchBA_Sheet1.Columns.Get(2).Width = 206.0!
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType9.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType9.ItemData = New String() {"Y", "N"}
        ComboBoxCellType9.Items = New String() {"Yes", "No"}
        Me.sprSchBA_Sheet1.Columns.Get(3).CellType = ComboBoxCellType9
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
        Me.Label66.Text = "Details of all Bank Accounts held in India at any time during the previous year (" & _
            "excluding dormant accounts)"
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
        Me.sprTDS26QC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTDS26QC.Location = New System.Drawing.Point(22, 478)
        Me.sprTDS26QC.Name = "sprTDS26QC"
        Me.sprTDS26QC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTDS26QC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS26QC_Sheet1})
        Me.sprTDS26QC.Size = New System.Drawing.Size(923, 83)
        Me.sprTDS26QC.TabIndex = 132
        TipAppearance14.BackColor = System.Drawing.SystemColors.Info
        TipAppearance14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance14.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTDS26QC.TextTipAppearance = TipAppearance14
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
        MaskCellType10.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType10.Mask = "UUUUU####U"
        Me.sprTDS26QC_Sheet1.Columns.Get(0).CellType = MaskCellType10
        Me.sprTDS26QC_Sheet1.Columns.Get(0).Label = "PAN of the Tenant"
        Me.sprTDS26QC_Sheet1.Columns.Get(0).Width = 123.0!
        TextCellType40.MaxLength = 12
        Me.sprTDS26QC_Sheet1.Columns.Get(1).CellType = TextCellType40
        Me.sprTDS26QC_Sheet1.Columns.Get(1).Label = "Aadhar No of Tenant"
        Me.sprTDS26QC_Sheet1.Columns.Get(1).Width = 102.0!
        Me.sprTDS26QC_Sheet1.Columns.Get(2).CellType = TextCellType41
        Me.sprTDS26QC_Sheet1.Columns.Get(2).Label = "Name of Tenant"
        Me.sprTDS26QC_Sheet1.Columns.Get(2).Width = 196.0!
        NumberCellType39.DecimalPlaces = 0
        NumberCellType39.MaximumValue = 99999999999999.0R
        NumberCellType39.MinimumValue = 0R
        Me.sprTDS26QC_Sheet1.Columns.Get(3).CellType = NumberCellType39
        Me.sprTDS26QC_Sheet1.Columns.Get(3).Label = "Amount which is subject to tax deducted"
        Me.sprTDS26QC_Sheet1.Columns.Get(3).Width = 128.0!
        MaskCellType11.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType11.Mask = "####"
        Me.sprTDS26QC_Sheet1.Columns.Get(4).CellType = MaskCellType11
        Me.sprTDS26QC_Sheet1.Columns.Get(4).Label = "Deducted F.Y.[YYYY]"
        Me.sprTDS26QC_Sheet1.Columns.Get(4).Width = 85.0!
        NumberCellType40.DecimalPlaces = 0
        NumberCellType40.MaximumValue = 99999999999999.0R
        NumberCellType40.MinimumValue = -99999999999999.0R
        Me.sprTDS26QC_Sheet1.Columns.Get(5).CellType = NumberCellType40
        Me.sprTDS26QC_Sheet1.Columns.Get(5).Label = "Tax Deducted"
        Me.sprTDS26QC_Sheet1.Columns.Get(5).Width = 84.0!
        NumberCellType41.DecimalPlaces = 0
        NumberCellType41.MaximumValue = 99999999999999.0R
        NumberCellType41.MinimumValue = -99999999999999.0R
        Me.sprTDS26QC_Sheet1.Columns.Get(6).CellType = NumberCellType41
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
        Me.sprTCS.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTCS.Location = New System.Drawing.Point(23, 609)
        Me.sprTCS.Name = "sprTCS"
        Me.sprTCS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTCS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTCS_Sheet1})
        Me.sprTCS.Size = New System.Drawing.Size(794, 104)
        Me.sprTCS.TabIndex = 56
        TipAppearance15.BackColor = System.Drawing.SystemColors.Info
        TipAppearance15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance15.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTCS.TextTipAppearance = TipAppearance15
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
        MaskCellType12.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType12.Mask = "UUUU#####U"
        Me.sprTCS_Sheet1.Columns.Get(0).CellType = MaskCellType12
        Me.sprTCS_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTCS_Sheet1.Columns.Get(0).Width = 117.0!
        Me.sprTCS_Sheet1.Columns.Get(1).CellType = TextCellType42
        Me.sprTCS_Sheet1.Columns.Get(1).Width = 193.0!
        NumberCellType42.DecimalPlaces = 0
        NumberCellType42.MaximumValue = 99999999999999.0R
        NumberCellType42.MinimumValue = 0R
        Me.sprTCS_Sheet1.Columns.Get(2).CellType = NumberCellType42
        Me.sprTCS_Sheet1.Columns.Get(2).Width = 138.0!
        NumberCellType43.DecimalPlaces = 0
        NumberCellType43.MaximumValue = 9999.0R
        NumberCellType43.MinimumValue = 0R
        Me.sprTCS_Sheet1.Columns.Get(3).CellType = NumberCellType43
        Me.sprTCS_Sheet1.Columns.Get(3).Width = 91.0!
        NumberCellType44.DecimalPlaces = 0
        NumberCellType44.MaximumValue = 99999999999999.0R
        NumberCellType44.MinimumValue = 0R
        Me.sprTCS_Sheet1.Columns.Get(4).CellType = NumberCellType44
        Me.sprTCS_Sheet1.Columns.Get(4).Width = 94.0!
        NumberCellType45.DecimalPlaces = 0
        NumberCellType45.MaximumValue = 99999999999999.0R
        NumberCellType45.MinimumValue = 0R
        Me.sprTCS_Sheet1.Columns.Get(5).CellType = NumberCellType45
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
        Me.sprTxPayment.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTxPayment.Location = New System.Drawing.Point(23, 29)
        Me.sprTxPayment.Name = "sprTxPayment"
        Me.sprTxPayment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTxPayment.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTxPayment_Sheet1})
        Me.sprTxPayment.Size = New System.Drawing.Size(561, 94)
        Me.sprTxPayment.TabIndex = 39
        TipAppearance16.BackColor = System.Drawing.SystemColors.Info
        TipAppearance16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance16.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTxPayment.TextTipAppearance = TipAppearance16
        Me.sprTxPayment.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTxPayment.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprTxPayment_Sheet1
        '
        Me.sprTxPayment_Sheet1.Reset()
        Me.sprTxPayment_Sheet1.SheetName = "Sheet1"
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
        ComboBoxCellType10.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType10.Editable = True
        ComboBoxCellType10.Items = New String() {"Advance Tax", "SA Tax"}
        Me.sprTxPayment_Sheet1.Columns.Get(0).CellType = ComboBoxCellType10
        Me.sprTxPayment_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTxPayment_Sheet1.Columns.Get(0).Label = "Payment Type"
        Me.sprTxPayment_Sheet1.Columns.Get(0).Width = 86.0!
        TextCellType43.MaxLength = 7
        Me.sprTxPayment_Sheet1.Columns.Get(1).CellType = TextCellType43
        Me.sprTxPayment_Sheet1.Columns.Get(1).Label = "BSR Code"
        Me.sprTxPayment_Sheet1.Columns.Get(1).Width = 110.0!
        MaskCellType13.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType13.Mask = "##/##/####"
        Me.sprTxPayment_Sheet1.Columns.Get(2).CellType = MaskCellType13
        Me.sprTxPayment_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTxPayment_Sheet1.Columns.Get(2).Label = "Payment Date"
        Me.sprTxPayment_Sheet1.Columns.Get(2).Width = 99.0!
        TextCellType44.MaxLength = 5
        Me.sprTxPayment_Sheet1.Columns.Get(3).CellType = TextCellType44
        Me.sprTxPayment_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTxPayment_Sheet1.Columns.Get(3).Label = "Serial No. of Challan"
        Me.sprTxPayment_Sheet1.Columns.Get(3).Width = 106.0!
        NumberCellType46.DecimalPlaces = 0
        NumberCellType46.MaximumValue = 99999999999999.0R
        NumberCellType46.MinimumValue = 0R
        Me.sprTxPayment_Sheet1.Columns.Get(4).CellType = NumberCellType46
        Me.sprTxPayment_Sheet1.Columns.Get(4).Label = "Amount"
        Me.sprTxPayment_Sheet1.Columns.Get(4).Width = 101.0!
        Me.sprTxPayment_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprTxPayment_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprTxPayment_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTxPayment_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTxPayment_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTxPayment_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTxPayment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtTotAmtClaimed
        '
        Me.txtTotAmtClaimed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAmtClaimed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAmtClaimed.Location = New System.Drawing.Point(696, 452)
        Me.txtTotAmtClaimed.Name = "txtTotAmtClaimed"
        Me.txtTotAmtClaimed.ReadOnly = True
        Me.txtTotAmtClaimed.Size = New System.Drawing.Size(102, 20)
        Me.txtTotAmtClaimed.TabIndex = 38
        Me.txtTotAmtClaimed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotTaxDctdOthThanSal
        '
        Me.txtTotTaxDctdOthThanSal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotTaxDctdOthThanSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotTaxDctdOthThanSal.Location = New System.Drawing.Point(581, 452)
        Me.txtTotTaxDctdOthThanSal.Name = "txtTotTaxDctdOthThanSal"
        Me.txtTotTaxDctdOthThanSal.ReadOnly = True
        Me.txtTotTaxDctdOthThanSal.Size = New System.Drawing.Size(111, 20)
        Me.txtTotTaxDctdOthThanSal.TabIndex = 37
        Me.txtTotTaxDctdOthThanSal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(19, 269)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(622, 16)
        Me.Label49.TabIndex = 36
        Me.Label49.Text = "Schedule-TDS2: Details of TDS from Income Other than Salary [As per Form 16A issu" & _
            "ed by Deductor(s)]"
        '
        'sprTDS16A
        '
        Me.sprTDS16A.About = "3.0.2004.2005"
        Me.sprTDS16A.AccessibleDescription = "sprTDS16A, Sheet1, Row 0, Column 0, "
        Me.sprTDS16A.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS16A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTDS16A.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprTDS16A.ContextMenuStrip = Me.mnuOption
        Me.sprTDS16A.EditModeReplace = True
        Me.sprTDS16A.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTDS16A.Location = New System.Drawing.Point(21, 292)
        Me.sprTDS16A.Name = "sprTDS16A"
        Me.sprTDS16A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTDS16A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS16A_Sheet1})
        Me.sprTDS16A.Size = New System.Drawing.Size(796, 154)
        Me.sprTDS16A.TabIndex = 35
        TipAppearance17.BackColor = System.Drawing.SystemColors.Info
        TipAppearance17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance17.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTDS16A.TextTipAppearance = TipAppearance17
        Me.sprTDS16A.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTDS16A.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprTDS16A_Sheet1
        '
        Me.sprTDS16A_Sheet1.Reset()
        Me.sprTDS16A_Sheet1.SheetName = "Sheet1"
        Me.sprTDS16A_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTDS16A_Sheet1.ColumnCount = 6
        Me.sprTDS16A_Sheet1.ColumnHeader.RowCount = 2
        Me.sprTDS16A_Sheet1.RowCount = 4
        Me.sprTDS16A_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprTDS16A_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "TAN of deductor"
        Me.sprTDS16A_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name of the Deductor"
        Me.sprTDS16A_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount which is subject to tax deduction /collection"
        Me.sprTDS16A_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Deducted F.Y.(YYYY)"
        Me.sprTDS16A_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Total Tax Deducted "
        Me.sprTDS16A_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount out of(5) claimed for this year"
        Me.sprTDS16A_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS16A_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTDS16A_Sheet1.ColumnHeader.Rows.Get(0).Height = 40.0!
        MaskCellType14.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType14.Mask = "UUUU#####U"
        Me.sprTDS16A_Sheet1.Columns.Get(0).CellType = MaskCellType14
        Me.sprTDS16A_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTDS16A_Sheet1.Columns.Get(0).Width = 117.0!
        Me.sprTDS16A_Sheet1.Columns.Get(1).CellType = TextCellType45
        Me.sprTDS16A_Sheet1.Columns.Get(1).Width = 193.0!
        NumberCellType47.DecimalPlaces = 0
        NumberCellType47.MaximumValue = 99999999999999.0R
        NumberCellType47.MinimumValue = 0R
        Me.sprTDS16A_Sheet1.Columns.Get(2).CellType = NumberCellType47
        Me.sprTDS16A_Sheet1.Columns.Get(2).Width = 138.0!
        NumberCellType48.DecimalPlaces = 0
        NumberCellType48.MaximumValue = 9999.0R
        NumberCellType48.MinimumValue = 0R
        Me.sprTDS16A_Sheet1.Columns.Get(3).CellType = NumberCellType48
        Me.sprTDS16A_Sheet1.Columns.Get(3).Width = 91.0!
        NumberCellType49.DecimalPlaces = 0
        NumberCellType49.MaximumValue = 99999999999999.0R
        NumberCellType49.MinimumValue = 0R
        Me.sprTDS16A_Sheet1.Columns.Get(4).CellType = NumberCellType49
        Me.sprTDS16A_Sheet1.Columns.Get(4).Width = 94.0!
        NumberCellType50.DecimalPlaces = 0
        NumberCellType50.MaximumValue = 99999999999999.0R
        NumberCellType50.MinimumValue = 0R
        Me.sprTDS16A_Sheet1.Columns.Get(5).CellType = NumberCellType50
        Me.sprTDS16A_Sheet1.Columns.Get(5).Width = 104.0!
        Me.sprTDS16A_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprTDS16A_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprTDS16A_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS16A_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTDS16A_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS16A_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTDS16A_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(20, 131)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(622, 16)
        Me.Label48.TabIndex = 32
        Me.Label48.Text = "Schedule- TDS1: Details of Tax Deducted at source from salary [As per Form 16 iss" & _
            "ued by Employer(s)]"
        '
        'sprTDS16AB
        '
        Me.sprTDS16AB.About = "3.0.2004.2005"
        Me.sprTDS16AB.AccessibleDescription = "sprTDS16AB, Sheet1, Row 0, Column 0, "
        Me.sprTDS16AB.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS16AB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTDS16AB.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprTDS16AB.ContextMenuStrip = Me.mnuOption
        Me.sprTDS16AB.EditModeReplace = True
        Me.sprTDS16AB.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTDS16AB.Location = New System.Drawing.Point(22, 153)
        Me.sprTDS16AB.Name = "sprTDS16AB"
        Me.sprTDS16AB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTDS16AB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS16AB_Sheet1})
        Me.sprTDS16AB.Size = New System.Drawing.Size(668, 110)
        Me.sprTDS16AB.TabIndex = 31
        TipAppearance18.BackColor = System.Drawing.SystemColors.Info
        TipAppearance18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance18.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTDS16AB.TextTipAppearance = TipAppearance18
        Me.sprTDS16AB.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTDS16AB.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprTDS16AB_Sheet1
        '
        Me.sprTDS16AB_Sheet1.Reset()
        Me.sprTDS16AB_Sheet1.SheetName = "Sheet1"
        Me.sprTDS16AB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTDS16AB_Sheet1.ColumnCount = 4
        Me.sprTDS16AB_Sheet1.RowCount = 4
        Me.sprTDS16AB_Sheet1.Cells.Get(0, 0).Tag = ""
        Me.sprTDS16AB_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "TAN"
        Me.sprTDS16AB_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name of employer"
        Me.sprTDS16AB_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Income chargeable under the head Salaries"
        Me.sprTDS16AB_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Total Tax deducted"
        Me.sprTDS16AB_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS16AB_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTDS16AB_Sheet1.ColumnHeader.Rows.Get(0).Height = 27.0!
        MaskCellType15.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType15.Mask = "UUUU#####U"
        Me.sprTDS16AB_Sheet1.Columns.Get(0).CellType = MaskCellType15
        Me.sprTDS16AB_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTDS16AB_Sheet1.Columns.Get(0).Label = "TAN"
        Me.sprTDS16AB_Sheet1.Columns.Get(0).Width = 77.0!
        Me.sprTDS16AB_Sheet1.Columns.Get(1).CellType = TextCellType46
        Me.sprTDS16AB_Sheet1.Columns.Get(1).Label = "Name of employer"
        Me.sprTDS16AB_Sheet1.Columns.Get(1).Width = 201.0!
        NumberCellType51.DecimalPlaces = 0
        NumberCellType51.MaximumValue = 99999999999999.0R
        NumberCellType51.MinimumValue = 0R
        Me.sprTDS16AB_Sheet1.Columns.Get(2).CellType = NumberCellType51
        Me.sprTDS16AB_Sheet1.Columns.Get(2).Label = "Income chargeable under the head Salaries"
        Me.sprTDS16AB_Sheet1.Columns.Get(2).Width = 216.0!
        NumberCellType52.DecimalPlaces = 0
        NumberCellType52.MaximumValue = 99999999999999.0R
        NumberCellType52.MinimumValue = 0R
        Me.sprTDS16AB_Sheet1.Columns.Get(3).CellType = NumberCellType52
        Me.sprTDS16AB_Sheet1.Columns.Get(3).Label = "Total Tax deducted"
        Me.sprTDS16AB_Sheet1.Columns.Get(3).Width = 116.0!
        Me.sprTDS16AB_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprTDS16AB_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprTDS16AB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS16AB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
    End Sub

End Class
