Partial Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance17 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType6 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance18 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance19 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType8 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance20 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = 0R
        Me.sprTCS_Sheet1.Columns.Get(5).CellType = NumberCellType9
        Me.sprTCS_Sheet1.Columns.Get(5).Width = 104.0!
        Me.sprTCS_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprTCS_Sheet1.RowHeader.Columns.Default,FarPoint.Win.Spread.Column).Resizable = true
        Me.sprTCS_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTCS_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTCS_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTCS_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTCS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.txtTotTaxDeductedFrmSal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotTaxDeductedFrmSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotTaxDeductedFrmSal.Location = New System.Drawing.Point(928, 188)
        Me.txtTotTaxDeductedFrmSal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotTaxDeductedFrmSal.Name = "txtTotTaxDeductedFrmSal"
        Me.txtTotTaxDeductedFrmSal.ReadOnly = true
        Me.txtTotTaxDeductedFrmSal.Size = New System.Drawing.Size(174, 23)
        Me.txtTotTaxDeductedFrmSal.TabIndex = 55
        Me.txtTotTaxDeductedFrmSal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotAdvTxAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAdvTxAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotAdvTxAmt.Location = New System.Drawing.Point(928, 36)
        Me.txtTotAdvTxAmt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotAdvTxAmt.Name = "txtTotAdvTxAmt"
        Me.txtTotAdvTxAmt.ReadOnly = true
        Me.txtTotAdvTxAmt.Size = New System.Drawing.Size(174, 23)
        Me.txtTotAdvTxAmt.TabIndex = 41
        Me.txtTotAdvTxAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.sprTxPayment.About = "3.0.2004.2005"
        Me.sprTxPayment.AccessibleDescription = "sprTxPayment, Sheet1, Row 0, Column 0, "
        Me.sprTxPayment.BackColor = System.Drawing.Color.Transparent
        Me.sprTxPayment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTxPayment.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprTxPayment.ContextMenuStrip = Me.mnuOption
        Me.sprTxPayment.EditModeReplace = true
        Me.sprTxPayment.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTxPayment.Location = New System.Drawing.Point(31, 36)
        Me.sprTxPayment.Margin = New System.Windows.Forms.Padding(4)
        Me.sprTxPayment.Name = "sprTxPayment"
        Me.sprTxPayment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTxPayment.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTxPayment_Sheet1})
        Me.sprTxPayment.Size = New System.Drawing.Size(747, 115)
        Me.sprTxPayment.TabIndex = 39
        TipAppearance17.BackColor = System.Drawing.SystemColors.Info
        TipAppearance17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        TipAppearance17.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTxPayment.TextTipAppearance = TipAppearance17
        Me.sprTxPayment.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTxPayment.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprTxPayment_Sheet1.Reset()
        Me.sprTxPayment_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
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
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Editable = true
        ComboBoxCellType1.Items = New String() {"Advance Tax", "SA Tax"}
        Me.sprTxPayment_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprTxPayment_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.sprTxPayment_Sheet1.Columns.Get(0).Label = "Payment Type"
        Me.sprTxPayment_Sheet1.Columns.Get(0).Width = 86.0!
        TextCellType6.MaxLength = 7
        Me.sprTxPayment_Sheet1.Columns.Get(1).CellType = TextCellType6
        Me.sprTxPayment_Sheet1.Columns.Get(1).Label = "BSR Code"
        Me.sprTxPayment_Sheet1.Columns.Get(1).Width = 110.0!
        MaskCellType6.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType6.Mask = "##/##/####"
        Me.sprTxPayment_Sheet1.Columns.Get(2).CellType = MaskCellType6
        Me.sprTxPayment_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTxPayment_Sheet1.Columns.Get(2).Label = "Payment Date"
        Me.sprTxPayment_Sheet1.Columns.Get(2).Width = 99.0!
        TextCellType7.MaxLength = 5
        Me.sprTxPayment_Sheet1.Columns.Get(3).CellType = TextCellType7
        Me.sprTxPayment_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTxPayment_Sheet1.Columns.Get(3).Label = "Serial No. of Challan"
        Me.sprTxPayment_Sheet1.Columns.Get(3).Width = 106.0!
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = 0R
        Me.sprTxPayment_Sheet1.Columns.Get(4).CellType = NumberCellType10
        Me.sprTxPayment_Sheet1.Columns.Get(4).Label = "Amount"
        Me.sprTxPayment_Sheet1.Columns.Get(4).Width = 101.0!
        Me.sprTxPayment_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprTxPayment_Sheet1.RowHeader.Columns.Default,FarPoint.Win.Spread.Column).Resizable = false
        Me.sprTxPayment_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTxPayment_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTxPayment_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTxPayment_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTxPayment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.txtTotAmtClaimed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAmtClaimed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotAmtClaimed.Location = New System.Drawing.Point(928, 556)
        Me.txtTotAmtClaimed.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotAmtClaimed.Name = "txtTotAmtClaimed"
        Me.txtTotAmtClaimed.ReadOnly = true
        Me.txtTotAmtClaimed.Size = New System.Drawing.Size(135, 23)
        Me.txtTotAmtClaimed.TabIndex = 38
        Me.txtTotAmtClaimed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotTaxDctdOthThanSal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotTaxDctdOthThanSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotTaxDctdOthThanSal.Location = New System.Drawing.Point(775, 556)
        Me.txtTotTaxDctdOthThanSal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotTaxDctdOthThanSal.Name = "txtTotTaxDctdOthThanSal"
        Me.txtTotTaxDctdOthThanSal.ReadOnly = true
        Me.txtTotTaxDctdOthThanSal.Size = New System.Drawing.Size(147, 23)
        Me.txtTotTaxDctdOthThanSal.TabIndex = 37
        Me.txtTotTaxDctdOthThanSal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.sprTDS16A.About = "3.0.2004.2005"
        Me.sprTDS16A.AccessibleDescription = "sprTDS16A, Sheet1, Row 0, Column 0, "
        Me.sprTDS16A.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS16A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTDS16A.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprTDS16A.ContextMenuStrip = Me.mnuOption
        Me.sprTDS16A.EditModeReplace = true
        Me.sprTDS16A.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTDS16A.Location = New System.Drawing.Point(28, 359)
        Me.sprTDS16A.Margin = New System.Windows.Forms.Padding(4)
        Me.sprTDS16A.Name = "sprTDS16A"
        Me.sprTDS16A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTDS16A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS16A_Sheet1})
        Me.sprTDS16A.Size = New System.Drawing.Size(1061, 189)
        Me.sprTDS16A.TabIndex = 35
        TipAppearance18.BackColor = System.Drawing.SystemColors.Info
        TipAppearance18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        TipAppearance18.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTDS16A.TextTipAppearance = TipAppearance18
        Me.sprTDS16A.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTDS16A.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprTDS16A_Sheet1.Reset()
        Me.sprTDS16A_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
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
        MaskCellType7.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType7.Mask = "UUUU#####U"
        Me.sprTDS16A_Sheet1.Columns.Get(0).CellType = MaskCellType7
        Me.sprTDS16A_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTDS16A_Sheet1.Columns.Get(0).Width = 117.0!
        Me.sprTDS16A_Sheet1.Columns.Get(1).CellType = TextCellType8
        Me.sprTDS16A_Sheet1.Columns.Get(1).Width = 193.0!
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = 0R
        Me.sprTDS16A_Sheet1.Columns.Get(2).CellType = NumberCellType11
        Me.sprTDS16A_Sheet1.Columns.Get(2).Width = 138.0!
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 9999.0R
        NumberCellType12.MinimumValue = 0R
        Me.sprTDS16A_Sheet1.Columns.Get(3).CellType = NumberCellType12
        Me.sprTDS16A_Sheet1.Columns.Get(3).Width = 91.0!
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = 0R
        Me.sprTDS16A_Sheet1.Columns.Get(4).CellType = NumberCellType13
        Me.sprTDS16A_Sheet1.Columns.Get(4).Width = 94.0!
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = 0R
        Me.sprTDS16A_Sheet1.Columns.Get(5).CellType = NumberCellType14
        Me.sprTDS16A_Sheet1.Columns.Get(5).Width = 104.0!
        Me.sprTDS16A_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprTDS16A_Sheet1.RowHeader.Columns.Default,FarPoint.Win.Spread.Column).Resizable = true
        Me.sprTDS16A_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS16A_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTDS16A_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS16A_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTDS16A_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprTDS16AB.About = "3.0.2004.2005"
        Me.sprTDS16AB.AccessibleDescription = "sprTDS16AB, Sheet1, Row 0, Column 0, "
        Me.sprTDS16AB.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS16AB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTDS16AB.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprTDS16AB.ContextMenuStrip = Me.mnuOption
        Me.sprTDS16AB.EditModeReplace = true
        Me.sprTDS16AB.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTDS16AB.Location = New System.Drawing.Point(29, 188)
        Me.sprTDS16AB.Margin = New System.Windows.Forms.Padding(4)
        Me.sprTDS16AB.Name = "sprTDS16AB"
        Me.sprTDS16AB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTDS16AB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS16AB_Sheet1})
        Me.sprTDS16AB.Size = New System.Drawing.Size(890, 135)
        Me.sprTDS16AB.TabIndex = 31
        TipAppearance19.BackColor = System.Drawing.SystemColors.Info
        TipAppearance19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        TipAppearance19.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTDS16AB.TextTipAppearance = TipAppearance19
        Me.sprTDS16AB.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTDS16AB.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprTDS16AB_Sheet1.Reset()
        Me.sprTDS16AB_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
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
        MaskCellType8.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType8.Mask = "UUUU#####U"
        Me.sprTDS16AB_Sheet1.Columns.Get(0).CellType = MaskCellType8
        Me.sprTDS16AB_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTDS16AB_Sheet1.Columns.Get(0).Label = "TAN"
        Me.sprTDS16AB_Sheet1.Columns.Get(0).Width = 77.0!
        Me.sprTDS16AB_Sheet1.Columns.Get(1).CellType = TextCellType9
        Me.sprTDS16AB_Sheet1.Columns.Get(1).Label = "Name of employer"
        Me.sprTDS16AB_Sheet1.Columns.Get(1).Width = 201.0!
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = 0R
        Me.sprTDS16AB_Sheet1.Columns.Get(2).CellType = NumberCellType15
        Me.sprTDS16AB_Sheet1.Columns.Get(2).Label = "Income chargeable under the head Salaries"
        Me.sprTDS16AB_Sheet1.Columns.Get(2).Width = 216.0!
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = 0R
        Me.sprTDS16AB_Sheet1.Columns.Get(3).CellType = NumberCellType16
        Me.sprTDS16AB_Sheet1.Columns.Get(3).Label = "Total Tax deducted"
        Me.sprTDS16AB_Sheet1.Columns.Get(3).Width = 116.0!
        Me.sprTDS16AB_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprTDS16AB_Sheet1.RowHeader.Columns.Default,FarPoint.Win.Spread.Column).Resizable = true
        Me.sprTDS16AB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS16AB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTDS16AB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS16AB_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTDS16AB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.Label21.AutoSize = true
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label21.Location = New System.Drawing.Point(27, 564)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(610, 20)
        Me.Label21.TabIndex = 131
        Me.Label21.Text = "Schedule TDS3: Details of TDS as per Form 26QC furnished by the Deductor(s)"
        Me.Label18.AutoSize = true
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label18.Location = New System.Drawing.Point(27, 721)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(545, 20)
        Me.Label18.TabIndex = 130
        Me.Label18.Text = "Schedule-TCS Details of TCS [As per Form 27D issued by Collector(s)]"
        Me.Label172.AutoSize = true
        Me.Label172.Location = New System.Drawing.Point(679, 889)
        Me.Label172.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(129, 17)
        Me.Label172.TabIndex = 128
        Me.Label172.Text = "Total Tax Collected"
        Me.Label50.AutoSize = true
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label50.Location = New System.Drawing.Point(27, 12)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(448, 20)
        Me.Label50.TabIndex = 40
        Me.Label50.Text = "Details of Advance Tax and Self Assessment Tax Payment"
        Me.Label49.AutoSize = true
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label49.Location = New System.Drawing.Point(25, 331)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(795, 20)
        Me.Label49.TabIndex = 36
        Me.Label49.Text = "Schedule-TDS2: Details of TDS from Income Other than Salary [As per Form 16A issu"& _ 
    "ed by Deductor(s)]"
        Me.Label48.AutoSize = true
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label48.Location = New System.Drawing.Point(27, 161)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(790, 20)
        Me.Label48.TabIndex = 32
        Me.Label48.Text = "Schedule- TDS1: Details of Tax Deducted at source from salary [As per Form 16 iss"& _ 
    "ued by Employer(s)]"
        Me.TabPage5.Controls.Add(Me.cboCapacity)
        Me.TabPage5.Controls.Add(Me.Label69)
        Me.TabPage5.Controls.Add(Me.sprPreviewTDS)
        Me.TabPage5.Controls.Add(Me.txtTRPAmount)
        Me.TabPage5.Controls.Add(Me.txtNameOfTRP)
        Me.TabPage5.Controls.Add(Me.txtTRPIDNo)
        Me.TabPage5.Controls.Add(Me.txtFormPlace)
        Me.TabPage5.Controls.Add(Me.txtFatherName)
        Me.TabPage5.Controls.Add(Me.txtFullName)
        Me.TabPage5.Controls.Add(Me.Label51)
        Me.TabPage5.Controls.Add(Me.Label47)
        Me.TabPage5.Controls.Add(Me.txtVerificationPAN)
        Me.TabPage5.Controls.Add(Me.Label78)
        Me.TabPage5.Controls.Add(Me.Label77)
        Me.TabPage5.Controls.Add(Me.Label76)
        Me.TabPage5.Controls.Add(Me.mskFormDate)
        Me.TabPage5.Controls.Add(Me.Label73)
        Me.TabPage5.Controls.Add(Me.Label72)
        Me.TabPage5.Controls.Add(Me.Label71)
        Me.TabPage5.Controls.Add(Me.Label68)
        Me.TabPage5.Controls.Add(Me.Label67)
        Me.TabPage5.Location = New System.Drawing.Point(124, 4)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Size = New System.Drawing.Size(1243, 655)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Verification"
        Me.TabPage5.UseVisualStyleBackColor = true
        Me.cboCapacity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cboCapacity.FormattingEnabled = true
        Me.cboCapacity.Items.AddRange(New Object() {"S-Self", "R-Representative"})
        Me.cboCapacity.Location = New System.Drawing.Point(812, 86)
        Me.cboCapacity.Margin = New System.Windows.Forms.Padding(4)
        Me.cboCapacity.Name = "cboCapacity"
        Me.cboCapacity.Size = New System.Drawing.Size(160, 28)
        Me.cboCapacity.TabIndex = 125
        Me.Label69.AutoSize = true
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label69.Location = New System.Drawing.Point(637, 91)
        Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(74, 20)
        Me.Label69.TabIndex = 124
        Me.Label69.Text = "Capacity"
        Me.sprPreviewTDS.About = "3.0.2004.2005"
        Me.sprPreviewTDS.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.sprPreviewTDS.BackColor = System.Drawing.Color.Transparent
        Me.sprPreviewTDS.Location = New System.Drawing.Point(256, 505)
        Me.sprPreviewTDS.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPreviewTDS.Name = "sprPreviewTDS"
        Me.sprPreviewTDS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPreviewTDS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPreviewTDS_Sheet1})
        Me.sprPreviewTDS.Size = New System.Drawing.Size(260, 69)
        Me.sprPreviewTDS.TabIndex = 122
        TipAppearance20.BackColor = System.Drawing.SystemColors.Info
        TipAppearance20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        TipAppearance20.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPreviewTDS.TextTipAppearance = TipAppearance20
        Me.sprPreviewTDS.Visible = false
        Me.sprPreviewTDS.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprPreviewTDS_Sheet1.Reset()
        Me.sprPreviewTDS_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprPreviewTDS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPreviewTDS_Sheet1.ColumnCount = 10
        Me.sprPreviewTDS_Sheet1.RowCount = 1
        CType(Me.sprPreviewTDS_Sheet1.RowHeader.Columns.Default,FarPoint.Win.Spread.Column).Resizable = false
        Me.sprPreviewTDS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.txtTRPAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTRPAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTRPAmount.Location = New System.Drawing.Point(972, 274)
        Me.txtTRPAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTRPAmount.Name = "txtTRPAmount"
        Me.txtTRPAmount.Size = New System.Drawing.Size(159, 23)
        Me.txtTRPAmount.TabIndex = 9
        Me.txtTRPAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNameOfTRP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNameOfTRP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtNameOfTRP.Location = New System.Drawing.Point(575, 239)
        Me.txtNameOfTRP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameOfTRP.Name = "txtNameOfTRP"
        Me.txtNameOfTRP.Size = New System.Drawing.Size(557, 23)
        Me.txtNameOfTRP.TabIndex = 8
        Me.txtTRPIDNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTRPIDNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTRPIDNo.Location = New System.Drawing.Point(248, 239)
        Me.txtTRPIDNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTRPIDNo.Name = "txtTRPIDNo"
        Me.txtTRPIDNo.Size = New System.Drawing.Size(167, 23)
        Me.txtTRPIDNo.TabIndex = 7
        Me.txtFormPlace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFormPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtFormPlace.Location = New System.Drawing.Point(248, 121)
        Me.txtFormPlace.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFormPlace.Name = "txtFormPlace"
        Me.txtFormPlace.Size = New System.Drawing.Size(177, 23)
        Me.txtFormPlace.TabIndex = 1
        Me.txtFatherName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFatherName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtFatherName.Location = New System.Drawing.Point(248, 89)
        Me.txtFatherName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFatherName.Size = New System.Drawing.Size(381, 23)
        Me.txtFatherName.TabIndex = 2
        Me.txtFullName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFullName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtFullName.Location = New System.Drawing.Point(248, 57)
        Me.txtFullName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Size = New System.Drawing.Size(381, 23)
        Me.txtFullName.TabIndex = 0
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label51.Location = New System.Drawing.Point(5, 190)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(1136, 27)
        Me.Label51.TabIndex = 6
        Me.Label51.Text = " If the return has been prepared by a Tax Preparer(TRP) give further details as be"& _ 
    "low"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label47.Location = New System.Drawing.Point(8, 14)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(925, 27)
        Me.Label47.TabIndex = 66
        Me.Label47.Text = "VERIFICATION"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtVerificationPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVerificationPAN.Location = New System.Drawing.Point(813, 55)
        Me.txtVerificationPAN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVerificationPAN.Mask = "LLLLL0000L"
        Me.txtVerificationPAN.Name = "txtVerificationPAN"
        Me.txtVerificationPAN.Size = New System.Drawing.Size(159, 22)
        Me.txtVerificationPAN.TabIndex = 5
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label78.Location = New System.Drawing.Point(23, 273)
        Me.Label78.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(813, 18)
        Me.Label78.TabIndex = 21
        Me.Label78.Text = "If TRP is entitled  for any reimbursdement from the Government, amount thereof(to "& _ 
    "be filled by TRP)                "
        Me.Label77.AutoSize = true
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label77.Location = New System.Drawing.Point(432, 239)
        Me.Label77.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(110, 20)
        Me.Label77.TabIndex = 20
        Me.Label77.Text = "Name of TRP"
        Me.Label76.AutoSize = true
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label76.Location = New System.Drawing.Point(23, 239)
        Me.Label76.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(190, 20)
        Me.Label76.TabIndex = 19
        Me.Label76.Text = "Identification No. of TRP"
        Me.mskFormDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskFormDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.mskFormDate.Location = New System.Drawing.Point(813, 126)
        Me.mskFormDate.Margin = New System.Windows.Forms.Padding(4)
        Me.mskFormDate.Mask = "##/##/####"
        Me.mskFormDate.Name = "mskFormDate"
        Me.mskFormDate.Size = New System.Drawing.Size(159, 23)
        Me.mskFormDate.TabIndex = 3
        Me.Label73.AutoSize = true
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label73.Location = New System.Drawing.Point(637, 57)
        Me.Label73.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(163, 20)
        Me.Label73.TabIndex = 13
        Me.Label73.Text = "Verified Person PAN"
        Me.Label72.AutoSize = true
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label72.Location = New System.Drawing.Point(456, 130)
        Me.Label72.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(331, 20)
        Me.Label72.TabIndex = 12
        Me.Label72.Text = "System Date (Current Date it will not save)"
        Me.Label71.AutoSize = true
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label71.Location = New System.Drawing.Point(23, 124)
        Me.Label71.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(51, 20)
        Me.Label71.TabIndex = 11
        Me.Label71.Text = "Place"
        Me.Label68.AutoSize = true
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label68.Location = New System.Drawing.Point(23, 89)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(131, 20)
        Me.Label68.TabIndex = 6
        Me.Label68.Text = "Son/Daughter of"
        Me.Label67.AutoSize = true
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label67.Location = New System.Drawing.Point(23, 57)
        Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(192, 20)
        Me.Label67.TabIndex = 4
        Me.Label67.Text = "Name of Verified Person"
        Me.TabPage6.AutoScroll = true
        Me.TabPage6.Controls.Add(Me.Label60)
        Me.TabPage6.Controls.Add(Me.GroupBox1)
        Me.TabPage6.Location = New System.Drawing.Point(124, 4)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage6.Size = New System.Drawing.Size(1243, 655)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "80G Details"
        Me.TabPage6.UseVisualStyleBackColor = true
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label60.Location = New System.Drawing.Point(15, 6)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(1108, 27)
        Me.Label60.TabIndex = 68
        Me.Label60.Text = "SCHEDULE 80G Details of donations entitled for deduction under section 80G"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GroupBox1.Controls.Add(Me.txtTotalOthDonat80G)
        Me.GroupBox1.Controls.Add(Me.txtTotalCashDonat80G)
        Me.GroupBox1.Controls.Add(Me.txtOthDonationD)
        Me.GroupBox1.Controls.Add(Me.txtCashDonationd)
        Me.GroupBox1.Controls.Add(Me.txtOthDonationC)
        Me.GroupBox1.Controls.Add(Me.txtCashDonationC)
        Me.GroupBox1.Controls.Add(Me.txtCashDonationB)
        Me.GroupBox1.Controls.Add(Me.txtOthDonationB)
        Me.GroupBox1.Controls.Add(Me.txtOthDonationA)
        Me.GroupBox1.Controls.Add(Me.txtCashDonationA)
        Me.GroupBox1.Controls.Add(Me.txtTotEligibleDonat80G)
        Me.GroupBox1.Controls.Add(Me.txtELgAmtDonationD)
        Me.GroupBox1.Controls.Add(Me.txtELgAmtDonationC)
        Me.GroupBox1.Controls.Add(Me.txtELgAmtDonationB)
        Me.GroupBox1.Controls.Add(Me.txtELgAmtDonationA)
        Me.GroupBox1.Controls.Add(Me.txtTotalDonat80G)
        Me.GroupBox1.Controls.Add(Me.txtAmtDonationD)
        Me.GroupBox1.Controls.Add(Me.txtAmtDonationC)
        Me.GroupBox1.Controls.Add(Me.txtAmtDonationB)
        Me.GroupBox1.Controls.Add(Me.txtAmtDonationA)
        Me.GroupBox1.Controls.Add(Me.spr80GD)
        Me.GroupBox1.Controls.Add(Me.spr80GC)
        Me.GroupBox1.Controls.Add(Me.spr80GB)
        Me.GroupBox1.Controls.Add(Me.spr80GA)
        Me.GroupBox1.Controls.Add(Me.Label84)
        Me.GroupBox1.Controls.Add(Me.Label83)
        Me.GroupBox1.Controls.Add(Me.Label82)
        Me.GroupBox1.Controls.Add(Me.Label81)
        Me.GroupBox1.Controls.Add(Me.Label80)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 12)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(1373, 800)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "SCHEDULE 80G Details of donations entitled for deduction under section 80G"
        Me.txtTotalOthDonat80G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalOthDonat80G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotalOthDonat80G.Location = New System.Drawing.Point(943, 705)
        Me.txtTotalOthDonat80G.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalOthDonat80G.Name = "txtTotalOthDonat80G"
        Me.txtTotalOthDonat80G.ReadOnly = true
        Me.txtTotalOthDonat80G.Size = New System.Drawing.Size(114, 24)
        Me.txtTotalOthDonat80G.TabIndex = 33
        Me.txtTotalOthDonat80G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalCashDonat80G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalCashDonat80G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotalCashDonat80G.Location = New System.Drawing.Point(821, 705)
        Me.txtTotalCashDonat80G.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalCashDonat80G.Name = "txtTotalCashDonat80G"
        Me.txtTotalCashDonat80G.ReadOnly = true
        Me.txtTotalCashDonat80G.Size = New System.Drawing.Size(114, 24)
        Me.txtTotalCashDonat80G.TabIndex = 32
        Me.txtTotalCashDonat80G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOthDonationD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOthDonationD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtOthDonationD.Location = New System.Drawing.Point(943, 661)
        Me.txtOthDonationD.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOthDonationD.Name = "txtOthDonationD"
        Me.txtOthDonationD.ReadOnly = true
        Me.txtOthDonationD.Size = New System.Drawing.Size(114, 24)
        Me.txtOthDonationD.TabIndex = 31
        Me.txtOthDonationD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCashDonationd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCashDonationd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCashDonationd.Location = New System.Drawing.Point(821, 661)
        Me.txtCashDonationd.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCashDonationd.Name = "txtCashDonationd"
        Me.txtCashDonationd.ReadOnly = true
        Me.txtCashDonationd.Size = New System.Drawing.Size(114, 24)
        Me.txtCashDonationd.TabIndex = 30
        Me.txtCashDonationd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOthDonationC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOthDonationC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtOthDonationC.Location = New System.Drawing.Point(941, 496)
        Me.txtOthDonationC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOthDonationC.Name = "txtOthDonationC"
        Me.txtOthDonationC.ReadOnly = true
        Me.txtOthDonationC.Size = New System.Drawing.Size(114, 24)
        Me.txtOthDonationC.TabIndex = 29
        Me.txtOthDonationC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCashDonationC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCashDonationC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCashDonationC.Location = New System.Drawing.Point(821, 496)
        Me.txtCashDonationC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCashDonationC.Name = "txtCashDonationC"
        Me.txtCashDonationC.ReadOnly = true
        Me.txtCashDonationC.Size = New System.Drawing.Size(114, 24)
        Me.txtCashDonationC.TabIndex = 28
        Me.txtCashDonationC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCashDonationB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCashDonationB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCashDonationB.Location = New System.Drawing.Point(799, 330)
        Me.txtCashDonationB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCashDonationB.Name = "txtCashDonationB"
        Me.txtCashDonationB.ReadOnly = true
        Me.txtCashDonationB.Size = New System.Drawing.Size(114, 24)
        Me.txtCashDonationB.TabIndex = 27
        Me.txtCashDonationB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOthDonationB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOthDonationB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtOthDonationB.Location = New System.Drawing.Point(920, 330)
        Me.txtOthDonationB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOthDonationB.Name = "txtOthDonationB"
        Me.txtOthDonationB.ReadOnly = true
        Me.txtOthDonationB.Size = New System.Drawing.Size(114, 24)
        Me.txtOthDonationB.TabIndex = 26
        Me.txtOthDonationB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOthDonationA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOthDonationA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtOthDonationA.Location = New System.Drawing.Point(929, 164)
        Me.txtOthDonationA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOthDonationA.Name = "txtOthDonationA"
        Me.txtOthDonationA.ReadOnly = true
        Me.txtOthDonationA.Size = New System.Drawing.Size(126, 24)
        Me.txtOthDonationA.TabIndex = 25
        Me.txtOthDonationA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCashDonationA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCashDonationA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCashDonationA.Location = New System.Drawing.Point(779, 164)
        Me.txtCashDonationA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCashDonationA.Name = "txtCashDonationA"
        Me.txtCashDonationA.ReadOnly = true
        Me.txtCashDonationA.Size = New System.Drawing.Size(126, 24)
        Me.txtCashDonationA.TabIndex = 24
        Me.txtCashDonationA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotEligibleDonat80G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotEligibleDonat80G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotEligibleDonat80G.Location = New System.Drawing.Point(1199, 705)
        Me.txtTotEligibleDonat80G.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotEligibleDonat80G.Name = "txtTotEligibleDonat80G"
        Me.txtTotEligibleDonat80G.ReadOnly = true
        Me.txtTotEligibleDonat80G.Size = New System.Drawing.Size(127, 24)
        Me.txtTotEligibleDonat80G.TabIndex = 23
        Me.txtTotEligibleDonat80G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtELgAmtDonationD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtELgAmtDonationD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtELgAmtDonationD.Location = New System.Drawing.Point(1199, 661)
        Me.txtELgAmtDonationD.Margin = New System.Windows.Forms.Padding(4)
        Me.txtELgAmtDonationD.Name = "txtELgAmtDonationD"
        Me.txtELgAmtDonationD.ReadOnly = true
        Me.txtELgAmtDonationD.Size = New System.Drawing.Size(127, 24)
        Me.txtELgAmtDonationD.TabIndex = 22
        Me.txtELgAmtDonationD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtELgAmtDonationC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtELgAmtDonationC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtELgAmtDonationC.Location = New System.Drawing.Point(1199, 496)
        Me.txtELgAmtDonationC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtELgAmtDonationC.Name = "txtELgAmtDonationC"
        Me.txtELgAmtDonationC.ReadOnly = true
        Me.txtELgAmtDonationC.Size = New System.Drawing.Size(127, 24)
        Me.txtELgAmtDonationC.TabIndex = 21
        Me.txtELgAmtDonationC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtELgAmtDonationB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtELgAmtDonationB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtELgAmtDonationB.Location = New System.Drawing.Point(1177, 330)
        Me.txtELgAmtDonationB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtELgAmtDonationB.Name = "txtELgAmtDonationB"
        Me.txtELgAmtDonationB.ReadOnly = true
        Me.txtELgAmtDonationB.Size = New System.Drawing.Size(127, 24)
        Me.txtELgAmtDonationB.TabIndex = 20
        Me.txtELgAmtDonationB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtELgAmtDonationA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtELgAmtDonationA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtELgAmtDonationA.Location = New System.Drawing.Point(1199, 164)
        Me.txtELgAmtDonationA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtELgAmtDonationA.Name = "txtELgAmtDonationA"
        Me.txtELgAmtDonationA.ReadOnly = true
        Me.txtELgAmtDonationA.Size = New System.Drawing.Size(127, 24)
        Me.txtELgAmtDonationA.TabIndex = 19
        Me.txtELgAmtDonationA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalDonat80G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalDonat80G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotalDonat80G.Location = New System.Drawing.Point(1064, 705)
        Me.txtTotalDonat80G.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalDonat80G.Name = "txtTotalDonat80G"
        Me.txtTotalDonat80G.ReadOnly = true
        Me.txtTotalDonat80G.Size = New System.Drawing.Size(126, 24)
        Me.txtTotalDonat80G.TabIndex = 18
        Me.txtTotalDonat80G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAmtDonationD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDonationD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtAmtDonationD.Location = New System.Drawing.Point(1065, 661)
        Me.txtAmtDonationD.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtDonationD.Name = "txtAmtDonationD"
        Me.txtAmtDonationD.ReadOnly = true
        Me.txtAmtDonationD.Size = New System.Drawing.Size(126, 24)
        Me.txtAmtDonationD.TabIndex = 17
        Me.txtAmtDonationD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAmtDonationC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDonationC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtAmtDonationC.Location = New System.Drawing.Point(1064, 496)
        Me.txtAmtDonationC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtDonationC.Name = "txtAmtDonationC"
        Me.txtAmtDonationC.ReadOnly = true
        Me.txtAmtDonationC.Size = New System.Drawing.Size(126, 24)
        Me.txtAmtDonationC.TabIndex = 16
        Me.txtAmtDonationC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAmtDonationB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDonationB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtAmtDonationB.Location = New System.Drawing.Point(1043, 330)
        Me.txtAmtDonationB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtDonationB.Name = "txtAmtDonationB"
        Me.txtAmtDonationB.ReadOnly = true
        Me.txtAmtDonationB.Size = New System.Drawing.Size(126, 24)
        Me.txtAmtDonationB.TabIndex = 15
        Me.txtAmtDonationB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAmtDonationA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDonationA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtAmtDonationA.Location = New System.Drawing.Point(1064, 164)
        Me.txtAmtDonationA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtDonationA.Name = "txtAmtDonationA"
        Me.txtAmtDonationA.ReadOnly = true
        Me.txtAmtDonationA.Size = New System.Drawing.Size(126, 24)
        Me.txtAmtDonationA.TabIndex = 14
        Me.txtAmtDonationA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.spr80GD.About = "3.0.2004.2005"
        Me.spr80GD.AccessibleDescription = "spr80GD, Sheet1, Row 0, Column 0, "
        Me.spr80GD.BackColor = System.Drawing.Color.Transparent
        Me.spr80GD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr80GD.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80GD.ContextMenuStrip = Me.mnuOption
        Me.spr80GD.EditModeReplace = true
        Me.spr80GD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.spr80GD.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GD.Location = New System.Drawing.Point(13, 537)
        Me.spr80GD.Margin = New System.Windows.Forms.Padding(4)
        Me.spr80GD.Name = "spr80GD"
        Me.spr80GD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GD_Sheet1})
        Me.spr80GD.Size = New System.Drawing.Size(1330, 120)
        Me.spr80GD.TabIndex = 13
    End Sub
End Class
