Partial Class frmITR1_19
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim MaskCellType25 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance11 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType26 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance12 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType27 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType36 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType37 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType38 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType39 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance13 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType28 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType40 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType41 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance14 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance15 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType29 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType30 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType42 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        MaskCellType25.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType25.Mask = "UUUU#####U"
        Me.sprTCS_Sheet1.Columns.Get(0).CellType = MaskCellType25
        Me.sprTCS_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTCS_Sheet1.Columns.Get(0).Width = 117.0!
        Me.sprTCS_Sheet1.Columns.Get(1).CellType = TextCellType25
        Me.sprTCS_Sheet1.Columns.Get(1).Width = 193.0!
        NumberCellType31.DecimalPlaces = 0
        NumberCellType31.MaximumValue = 99999999999999.0R
        NumberCellType31.MinimumValue = 0.0R
        Me.sprTCS_Sheet1.Columns.Get(2).CellType = NumberCellType31
        Me.sprTCS_Sheet1.Columns.Get(2).Width = 138.0!
        NumberCellType32.DecimalPlaces = 0
        NumberCellType32.MaximumValue = 9999.0R
        NumberCellType32.MinimumValue = 0.0R
        Me.sprTCS_Sheet1.Columns.Get(3).CellType = NumberCellType32
        Me.sprTCS_Sheet1.Columns.Get(3).Width = 91.0!
        NumberCellType33.DecimalPlaces = 0
        NumberCellType33.MaximumValue = 99999999999999.0R
        NumberCellType33.MinimumValue = 0.0R
        Me.sprTCS_Sheet1.Columns.Get(4).CellType = NumberCellType33
        Me.sprTCS_Sheet1.Columns.Get(4).Width = 94.0!
        NumberCellType34.DecimalPlaces = 0
        NumberCellType34.MaximumValue = 99999999999999.0R
        NumberCellType34.MinimumValue = 0.0R
        Me.sprTCS_Sheet1.Columns.Get(5).CellType = NumberCellType34
        Me.sprTCS_Sheet1.Columns.Get(5).Width = 104.0!
        Me.sprTCS_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprTCS_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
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
        TipAppearance11.BackColor = System.Drawing.SystemColors.Info
        TipAppearance11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance11.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTxPayment.TextTipAppearance = TipAppearance11
        Me.sprTxPayment.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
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
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.Editable = True
        ComboBoxCellType5.Items = New String() {"Advance Tax", "SA Tax"}
        Me.sprTxPayment_Sheet1.Columns.Get(0).CellType = ComboBoxCellType5
        Me.sprTxPayment_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTxPayment_Sheet1.Columns.Get(0).Label = "Payment Type"
        Me.sprTxPayment_Sheet1.Columns.Get(0).Width = 86.0!
        TextCellType26.MaxLength = 7
        Me.sprTxPayment_Sheet1.Columns.Get(1).CellType = TextCellType26
        Me.sprTxPayment_Sheet1.Columns.Get(1).Label = "BSR Code"
        Me.sprTxPayment_Sheet1.Columns.Get(1).Width = 110.0!
        MaskCellType26.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType26.Mask = "##/##/####"
        Me.sprTxPayment_Sheet1.Columns.Get(2).CellType = MaskCellType26
        Me.sprTxPayment_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTxPayment_Sheet1.Columns.Get(2).Label = "Payment Date"
        Me.sprTxPayment_Sheet1.Columns.Get(2).Width = 99.0!
        TextCellType27.MaxLength = 5
        Me.sprTxPayment_Sheet1.Columns.Get(3).CellType = TextCellType27
        Me.sprTxPayment_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTxPayment_Sheet1.Columns.Get(3).Label = "Serial No. of Challan"
        Me.sprTxPayment_Sheet1.Columns.Get(3).Width = 106.0!
        NumberCellType35.DecimalPlaces = 0
        NumberCellType35.MaximumValue = 99999999999999.0R
        NumberCellType35.MinimumValue = 0.0R
        Me.sprTxPayment_Sheet1.Columns.Get(4).CellType = NumberCellType35
        Me.sprTxPayment_Sheet1.Columns.Get(4).Label = "Amount"
        Me.sprTxPayment_Sheet1.Columns.Get(4).Width = 101.0!
        Me.sprTxPayment_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprTxPayment_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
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
        Me.sprTDS16A.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTDS16A.Location = New System.Drawing.Point(21, 292)
        Me.sprTDS16A.Name = "sprTDS16A"
        Me.sprTDS16A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTDS16A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS16A_Sheet1})
        Me.sprTDS16A.Size = New System.Drawing.Size(796, 154)
        Me.sprTDS16A.TabIndex = 35
        TipAppearance12.BackColor = System.Drawing.SystemColors.Info
        TipAppearance12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance12.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTDS16A.TextTipAppearance = TipAppearance12
        Me.sprTDS16A.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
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
        Me.sprTDS16A_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.sprTDS16A_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "TAN of deductor"
        Me.sprTDS16A_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name of the Deductor"
        Me.sprTDS16A_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount which is subject to tax deduction /collection"
        Me.sprTDS16A_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Deducted F.Y.(YYYY)"
        Me.sprTDS16A_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Total Tax Deducted "
        Me.sprTDS16A_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount out of(5) claimed for this year"
        Me.sprTDS16A_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS16A_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTDS16A_Sheet1.ColumnHeader.Rows.Get(0).Height = 40.0!
        MaskCellType27.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType27.Mask = "UUUU#####U"
        Me.sprTDS16A_Sheet1.Columns.Get(0).CellType = MaskCellType27
        Me.sprTDS16A_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTDS16A_Sheet1.Columns.Get(0).Width = 117.0!
        Me.sprTDS16A_Sheet1.Columns.Get(1).CellType = TextCellType28
        Me.sprTDS16A_Sheet1.Columns.Get(1).Width = 193.0!
        NumberCellType36.DecimalPlaces = 0
        NumberCellType36.MaximumValue = 99999999999999.0R
        NumberCellType36.MinimumValue = 0.0R
        Me.sprTDS16A_Sheet1.Columns.Get(2).CellType = NumberCellType36
        Me.sprTDS16A_Sheet1.Columns.Get(2).Width = 138.0!
        NumberCellType37.DecimalPlaces = 0
        NumberCellType37.MaximumValue = 9999.0R
        NumberCellType37.MinimumValue = 0.0R
        Me.sprTDS16A_Sheet1.Columns.Get(3).CellType = NumberCellType37
        Me.sprTDS16A_Sheet1.Columns.Get(3).Width = 91.0!
        NumberCellType38.DecimalPlaces = 0
        NumberCellType38.MaximumValue = 99999999999999.0R
        NumberCellType38.MinimumValue = 0.0R
        Me.sprTDS16A_Sheet1.Columns.Get(4).CellType = NumberCellType38
        Me.sprTDS16A_Sheet1.Columns.Get(4).Width = 94.0!
        NumberCellType39.DecimalPlaces = 0
        NumberCellType39.MaximumValue = 99999999999999.0R
        NumberCellType39.MinimumValue = 0.0R
        Me.sprTDS16A_Sheet1.Columns.Get(5).CellType = NumberCellType39
        Me.sprTDS16A_Sheet1.Columns.Get(5).Width = 104.0!
        Me.sprTDS16A_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprTDS16A_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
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
        Me.sprTDS16AB.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTDS16AB.Location = New System.Drawing.Point(22, 153)
        Me.sprTDS16AB.Name = "sprTDS16AB"
        Me.sprTDS16AB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTDS16AB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTDS16AB_Sheet1})
        Me.sprTDS16AB.Size = New System.Drawing.Size(668, 110)
        Me.sprTDS16AB.TabIndex = 31
        TipAppearance13.BackColor = System.Drawing.SystemColors.Info
        TipAppearance13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance13.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTDS16AB.TextTipAppearance = TipAppearance13
        Me.sprTDS16AB.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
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
        MaskCellType28.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType28.Mask = "UUUU#####U"
        Me.sprTDS16AB_Sheet1.Columns.Get(0).CellType = MaskCellType28
        Me.sprTDS16AB_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTDS16AB_Sheet1.Columns.Get(0).Label = "TAN"
        Me.sprTDS16AB_Sheet1.Columns.Get(0).Width = 77.0!
        Me.sprTDS16AB_Sheet1.Columns.Get(1).CellType = TextCellType29
        Me.sprTDS16AB_Sheet1.Columns.Get(1).Label = "Name of employer"
        Me.sprTDS16AB_Sheet1.Columns.Get(1).Width = 201.0!
        NumberCellType40.DecimalPlaces = 0
        NumberCellType40.MaximumValue = 99999999999999.0R
        NumberCellType40.MinimumValue = 0.0R
        Me.sprTDS16AB_Sheet1.Columns.Get(2).CellType = NumberCellType40
        Me.sprTDS16AB_Sheet1.Columns.Get(2).Label = "Income chargeable under the head Salaries"
        Me.sprTDS16AB_Sheet1.Columns.Get(2).Width = 216.0!
        NumberCellType41.DecimalPlaces = 0
        NumberCellType41.MaximumValue = 99999999999999.0R
        NumberCellType41.MinimumValue = 0.0R
        Me.sprTDS16AB_Sheet1.Columns.Get(3).CellType = NumberCellType41
        Me.sprTDS16AB_Sheet1.Columns.Get(3).Label = "Total Tax deducted"
        Me.sprTDS16AB_Sheet1.Columns.Get(3).Width = 116.0!
        Me.sprTDS16AB_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprTDS16AB_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprTDS16AB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS16AB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTDS16AB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS16AB_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTDS16AB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.cboCapacity)
        Me.TabPage5.Controls.Add(Me.Label69)
        Me.TabPage5.Controls.Add(Me.sprPreviewTDS)
        Me.TabPage5.Controls.Add(Me.Label51)
        Me.TabPage5.Controls.Add(Me.Label47)
        Me.TabPage5.Controls.Add(Me.txtVerificationPAN)
        Me.TabPage5.Controls.Add(Me.txtTRPAmount)
        Me.TabPage5.Controls.Add(Me.txtNameOfTRP)
        Me.TabPage5.Controls.Add(Me.txtTRPIDNo)
        Me.TabPage5.Controls.Add(Me.Label78)
        Me.TabPage5.Controls.Add(Me.Label77)
        Me.TabPage5.Controls.Add(Me.Label76)
        Me.TabPage5.Controls.Add(Me.mskFormDate)
        Me.TabPage5.Controls.Add(Me.txtFormPlace)
        Me.TabPage5.Controls.Add(Me.Label73)
        Me.TabPage5.Controls.Add(Me.Label72)
        Me.TabPage5.Controls.Add(Me.Label71)
        Me.TabPage5.Controls.Add(Me.txtFatherName)
        Me.TabPage5.Controls.Add(Me.Label68)
        Me.TabPage5.Controls.Add(Me.txtFullName)
        Me.TabPage5.Controls.Add(Me.Label67)
        Me.TabPage5.Location = New System.Drawing.Point(124, 4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1041, 634)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Verification"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'cboCapacity
        '
        Me.cboCapacity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCapacity.FormattingEnabled = True
        Me.cboCapacity.Items.AddRange(New Object() {"S-Self", "R-Representative"})
        Me.cboCapacity.Location = New System.Drawing.Point(609, 70)
        Me.cboCapacity.Name = "cboCapacity"
        Me.cboCapacity.Size = New System.Drawing.Size(121, 24)
        Me.cboCapacity.TabIndex = 125
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(478, 74)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(61, 16)
        Me.Label69.TabIndex = 124
        Me.Label69.Text = "Capacity"
        '
        'sprPreviewTDS
        '
        Me.sprPreviewTDS.About = "3.0.2004.2005"
        Me.sprPreviewTDS.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.sprPreviewTDS.BackColor = System.Drawing.Color.Transparent
        Me.sprPreviewTDS.Location = New System.Drawing.Point(192, 410)
        Me.sprPreviewTDS.Name = "sprPreviewTDS"
        Me.sprPreviewTDS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPreviewTDS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPreviewTDS_Sheet1})
        Me.sprPreviewTDS.Size = New System.Drawing.Size(196, 57)
        Me.sprPreviewTDS.TabIndex = 122
        TipAppearance14.BackColor = System.Drawing.SystemColors.Info
        TipAppearance14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance14.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPreviewTDS.TextTipAppearance = TipAppearance14
        Me.sprPreviewTDS.Visible = False
        Me.sprPreviewTDS.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPreviewTDS_Sheet1
        '
        Me.sprPreviewTDS_Sheet1.Reset()
        Me.sprPreviewTDS_Sheet1.SheetName = "Sheet1"
        Me.sprPreviewTDS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPreviewTDS_Sheet1.ColumnCount = 10
        Me.sprPreviewTDS_Sheet1.RowCount = 1
        CType(Me.sprPreviewTDS_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprPreviewTDS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(4, 154)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(852, 22)
        Me.Label51.TabIndex = 6
        Me.Label51.Text = " If the return has been prepared by a Tax Preparer(TRP) give further details as be" & _
            "low"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(6, 11)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(694, 22)
        Me.Label47.TabIndex = 66
        Me.Label47.Text = "VERIFICATION"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVerificationPAN
        '
        Me.txtVerificationPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVerificationPAN.Location = New System.Drawing.Point(610, 45)
        Me.txtVerificationPAN.Mask = "LLLLL0000L"
        Me.txtVerificationPAN.Name = "txtVerificationPAN"
        Me.txtVerificationPAN.Size = New System.Drawing.Size(120, 20)
        Me.txtVerificationPAN.TabIndex = 5
        '
        'txtTRPAmount
        '
        Me.txtTRPAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTRPAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTRPAmount.Location = New System.Drawing.Point(729, 223)
        Me.txtTRPAmount.Name = "txtTRPAmount"
        Me.txtTRPAmount.Size = New System.Drawing.Size(120, 20)
        Me.txtTRPAmount.TabIndex = 9
        Me.txtTRPAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNameOfTRP
        '
        Me.txtNameOfTRP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNameOfTRP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameOfTRP.Location = New System.Drawing.Point(431, 194)
        Me.txtNameOfTRP.Name = "txtNameOfTRP"
        Me.txtNameOfTRP.Size = New System.Drawing.Size(418, 20)
        Me.txtNameOfTRP.TabIndex = 8
        '
        'txtTRPIDNo
        '
        Me.txtTRPIDNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTRPIDNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTRPIDNo.Location = New System.Drawing.Point(186, 194)
        Me.txtTRPIDNo.Name = "txtTRPIDNo"
        Me.txtTRPIDNo.Size = New System.Drawing.Size(126, 20)
        Me.txtTRPIDNo.TabIndex = 7
        '
        'Label78
        '
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(17, 222)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(610, 15)
        Me.Label78.TabIndex = 21
        Me.Label78.Text = "If TRP is entitled  for any reimbursdement from the Government, amount thereof(to " & _
            "be filled by TRP)                "
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(324, 194)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(90, 16)
        Me.Label77.TabIndex = 20
        Me.Label77.Text = "Name of TRP"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(17, 194)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(151, 16)
        Me.Label76.TabIndex = 19
        Me.Label76.Text = "Identification No. of TRP"
        '
        'mskFormDate
        '
        Me.mskFormDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskFormDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskFormDate.Location = New System.Drawing.Point(610, 102)
        Me.mskFormDate.Mask = "##/##/####"
        Me.mskFormDate.Name = "mskFormDate"
        Me.mskFormDate.Size = New System.Drawing.Size(120, 20)
        Me.mskFormDate.TabIndex = 3
        '
        'txtFormPlace
        '
        Me.txtFormPlace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFormPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormPlace.Location = New System.Drawing.Point(186, 98)
        Me.txtFormPlace.Name = "txtFormPlace"
        Me.txtFormPlace.Size = New System.Drawing.Size(133, 20)
        Me.txtFormPlace.TabIndex = 1
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(478, 46)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(131, 16)
        Me.Label73.TabIndex = 13
        Me.Label73.Text = "Verified Person PAN"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(342, 106)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(254, 16)
        Me.Label72.TabIndex = 12
        Me.Label72.Text = "System Date (Current Date it will not save)"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(17, 101)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(43, 16)
        Me.Label71.TabIndex = 11
        Me.Label71.Text = "Place"
        '
        'txtFatherName
        '
        Me.txtFatherName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFatherName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFatherName.Location = New System.Drawing.Point(186, 72)
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFatherName.Size = New System.Drawing.Size(286, 20)
        Me.txtFatherName.TabIndex = 2
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(17, 72)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(105, 16)
        Me.Label68.TabIndex = 6
        Me.Label68.Text = "Son/Daughter of"
        '
        'txtFullName
        '
        Me.txtFullName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFullName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFullName.Location = New System.Drawing.Point(186, 46)
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Size = New System.Drawing.Size(286, 20)
        Me.txtFullName.TabIndex = 0
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(17, 46)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(154, 16)
        Me.Label67.TabIndex = 4
        Me.Label67.Text = "Name of Verified Person"
        '
        'TabPage6
        '
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.Controls.Add(Me.Label60)
        Me.TabPage6.Controls.Add(Me.GroupBox1)
        Me.TabPage6.Location = New System.Drawing.Point(124, 4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(1041, 634)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "80G Details"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(11, 5)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(831, 22)
        Me.Label60.TabIndex = 68
        Me.Label60.Text = "SCHEDULE 80G Details of donations entitled for deduction under section 80G"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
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
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1030, 650)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SCHEDULE 80G Details of donations entitled for deduction under section 80G"
        '
        'txtTotalOthDonat80G
        '
        Me.txtTotalOthDonat80G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalOthDonat80G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalOthDonat80G.Location = New System.Drawing.Point(707, 573)
        Me.txtTotalOthDonat80G.Name = "txtTotalOthDonat80G"
        Me.txtTotalOthDonat80G.ReadOnly = True
        Me.txtTotalOthDonat80G.Size = New System.Drawing.Size(86, 21)
        Me.txtTotalOthDonat80G.TabIndex = 33
        Me.txtTotalOthDonat80G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalCashDonat80G
        '
        Me.txtTotalCashDonat80G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalCashDonat80G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalCashDonat80G.Location = New System.Drawing.Point(616, 573)
        Me.txtTotalCashDonat80G.Name = "txtTotalCashDonat80G"
        Me.txtTotalCashDonat80G.ReadOnly = True
        Me.txtTotalCashDonat80G.Size = New System.Drawing.Size(86, 21)
        Me.txtTotalCashDonat80G.TabIndex = 32
        Me.txtTotalCashDonat80G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOthDonationD
        '
        Me.txtOthDonationD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOthDonationD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOthDonationD.Location = New System.Drawing.Point(707, 537)
        Me.txtOthDonationD.Name = "txtOthDonationD"
        Me.txtOthDonationD.ReadOnly = True
        Me.txtOthDonationD.Size = New System.Drawing.Size(86, 21)
        Me.txtOthDonationD.TabIndex = 31
        Me.txtOthDonationD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCashDonationd
        '
        Me.txtCashDonationd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCashDonationd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCashDonationd.Location = New System.Drawing.Point(616, 537)
        Me.txtCashDonationd.Name = "txtCashDonationd"
        Me.txtCashDonationd.ReadOnly = True
        Me.txtCashDonationd.Size = New System.Drawing.Size(86, 21)
        Me.txtCashDonationd.TabIndex = 30
        Me.txtCashDonationd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOthDonationC
        '
        Me.txtOthDonationC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOthDonationC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOthDonationC.Location = New System.Drawing.Point(706, 403)
        Me.txtOthDonationC.Name = "txtOthDonationC"
        Me.txtOthDonationC.ReadOnly = True
        Me.txtOthDonationC.Size = New System.Drawing.Size(86, 21)
        Me.txtOthDonationC.TabIndex = 29
        Me.txtOthDonationC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCashDonationC
        '
        Me.txtCashDonationC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCashDonationC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCashDonationC.Location = New System.Drawing.Point(616, 403)
        Me.txtCashDonationC.Name = "txtCashDonationC"
        Me.txtCashDonationC.ReadOnly = True
        Me.txtCashDonationC.Size = New System.Drawing.Size(86, 21)
        Me.txtCashDonationC.TabIndex = 28
        Me.txtCashDonationC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCashDonationB
        '
        Me.txtCashDonationB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCashDonationB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCashDonationB.Location = New System.Drawing.Point(599, 268)
        Me.txtCashDonationB.Name = "txtCashDonationB"
        Me.txtCashDonationB.ReadOnly = True
        Me.txtCashDonationB.Size = New System.Drawing.Size(86, 21)
        Me.txtCashDonationB.TabIndex = 27
        Me.txtCashDonationB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOthDonationB
        '
        Me.txtOthDonationB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOthDonationB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOthDonationB.Location = New System.Drawing.Point(690, 268)
        Me.txtOthDonationB.Name = "txtOthDonationB"
        Me.txtOthDonationB.ReadOnly = True
        Me.txtOthDonationB.Size = New System.Drawing.Size(86, 21)
        Me.txtOthDonationB.TabIndex = 26
        Me.txtOthDonationB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOthDonationA
        '
        Me.txtOthDonationA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOthDonationA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOthDonationA.Location = New System.Drawing.Point(697, 133)
        Me.txtOthDonationA.Name = "txtOthDonationA"
        Me.txtOthDonationA.ReadOnly = True
        Me.txtOthDonationA.Size = New System.Drawing.Size(95, 21)
        Me.txtOthDonationA.TabIndex = 25
        Me.txtOthDonationA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCashDonationA
        '
        Me.txtCashDonationA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCashDonationA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCashDonationA.Location = New System.Drawing.Point(584, 133)
        Me.txtCashDonationA.Name = "txtCashDonationA"
        Me.txtCashDonationA.ReadOnly = True
        Me.txtCashDonationA.Size = New System.Drawing.Size(95, 21)
        Me.txtCashDonationA.TabIndex = 24
        Me.txtCashDonationA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotEligibleDonat80G
        '
        Me.txtTotEligibleDonat80G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotEligibleDonat80G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotEligibleDonat80G.Location = New System.Drawing.Point(899, 573)
        Me.txtTotEligibleDonat80G.Name = "txtTotEligibleDonat80G"
        Me.txtTotEligibleDonat80G.ReadOnly = True
        Me.txtTotEligibleDonat80G.Size = New System.Drawing.Size(96, 21)
        Me.txtTotEligibleDonat80G.TabIndex = 23
        Me.txtTotEligibleDonat80G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtELgAmtDonationD
        '
        Me.txtELgAmtDonationD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtELgAmtDonationD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtELgAmtDonationD.Location = New System.Drawing.Point(899, 537)
        Me.txtELgAmtDonationD.Name = "txtELgAmtDonationD"
        Me.txtELgAmtDonationD.ReadOnly = True
        Me.txtELgAmtDonationD.Size = New System.Drawing.Size(96, 21)
        Me.txtELgAmtDonationD.TabIndex = 22
        Me.txtELgAmtDonationD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtELgAmtDonationC
        '
        Me.txtELgAmtDonationC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtELgAmtDonationC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtELgAmtDonationC.Location = New System.Drawing.Point(899, 403)
        Me.txtELgAmtDonationC.Name = "txtELgAmtDonationC"
        Me.txtELgAmtDonationC.ReadOnly = True
        Me.txtELgAmtDonationC.Size = New System.Drawing.Size(96, 21)
        Me.txtELgAmtDonationC.TabIndex = 21
        Me.txtELgAmtDonationC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtELgAmtDonationB
        '
        Me.txtELgAmtDonationB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtELgAmtDonationB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtELgAmtDonationB.Location = New System.Drawing.Point(883, 268)
        Me.txtELgAmtDonationB.Name = "txtELgAmtDonationB"
        Me.txtELgAmtDonationB.ReadOnly = True
        Me.txtELgAmtDonationB.Size = New System.Drawing.Size(96, 21)
        Me.txtELgAmtDonationB.TabIndex = 20
        Me.txtELgAmtDonationB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtELgAmtDonationA
        '
        Me.txtELgAmtDonationA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtELgAmtDonationA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtELgAmtDonationA.Location = New System.Drawing.Point(899, 133)
        Me.txtELgAmtDonationA.Name = "txtELgAmtDonationA"
        Me.txtELgAmtDonationA.ReadOnly = True
        Me.txtELgAmtDonationA.Size = New System.Drawing.Size(96, 21)
        Me.txtELgAmtDonationA.TabIndex = 19
        Me.txtELgAmtDonationA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalDonat80G
        '
        Me.txtTotalDonat80G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalDonat80G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDonat80G.Location = New System.Drawing.Point(798, 573)
        Me.txtTotalDonat80G.Name = "txtTotalDonat80G"
        Me.txtTotalDonat80G.ReadOnly = True
        Me.txtTotalDonat80G.Size = New System.Drawing.Size(95, 21)
        Me.txtTotalDonat80G.TabIndex = 18
        Me.txtTotalDonat80G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtDonationD
        '
        Me.txtAmtDonationD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDonationD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmtDonationD.Location = New System.Drawing.Point(799, 537)
        Me.txtAmtDonationD.Name = "txtAmtDonationD"
        Me.txtAmtDonationD.ReadOnly = True
        Me.txtAmtDonationD.Size = New System.Drawing.Size(95, 21)
        Me.txtAmtDonationD.TabIndex = 17
        Me.txtAmtDonationD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtDonationC
        '
        Me.txtAmtDonationC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDonationC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmtDonationC.Location = New System.Drawing.Point(798, 403)
        Me.txtAmtDonationC.Name = "txtAmtDonationC"
        Me.txtAmtDonationC.ReadOnly = True
        Me.txtAmtDonationC.Size = New System.Drawing.Size(95, 21)
        Me.txtAmtDonationC.TabIndex = 16
        Me.txtAmtDonationC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtDonationB
        '
        Me.txtAmtDonationB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDonationB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmtDonationB.Location = New System.Drawing.Point(782, 268)
        Me.txtAmtDonationB.Name = "txtAmtDonationB"
        Me.txtAmtDonationB.ReadOnly = True
        Me.txtAmtDonationB.Size = New System.Drawing.Size(95, 21)
        Me.txtAmtDonationB.TabIndex = 15
        Me.txtAmtDonationB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtDonationA
        '
        Me.txtAmtDonationA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDonationA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmtDonationA.Location = New System.Drawing.Point(798, 133)
        Me.txtAmtDonationA.Name = "txtAmtDonationA"
        Me.txtAmtDonationA.ReadOnly = True
        Me.txtAmtDonationA.Size = New System.Drawing.Size(95, 21)
        Me.txtAmtDonationA.TabIndex = 14
        Me.txtAmtDonationA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'spr80GD
        '
        Me.spr80GD.About = "3.0.2004.2005"
        Me.spr80GD.AccessibleDescription = "spr80GD, Sheet1, Row 0, Column 0, "
        Me.spr80GD.BackColor = System.Drawing.Color.Transparent
        Me.spr80GD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr80GD.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80GD.ContextMenuStrip = Me.mnuOption
        Me.spr80GD.EditModeReplace = True
        Me.spr80GD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GD.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GD.Location = New System.Drawing.Point(10, 436)
        Me.spr80GD.Name = "spr80GD"
        Me.spr80GD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GD_Sheet1})
        Me.spr80GD.Size = New System.Drawing.Size(998, 98)
        Me.spr80GD.TabIndex = 13
        TipAppearance15.BackColor = System.Drawing.SystemColors.Info
        TipAppearance15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance15.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GD.TextTipAppearance = TipAppearance15
        Me.spr80GD.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr80GD.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr80GD_Sheet1
        '
        Me.spr80GD_Sheet1.Reset()
        Me.spr80GD_Sheet1.SheetName = "Sheet1"
        Me.spr80GD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr80GD_Sheet1.ColumnCount = 10
        Me.spr80GD_Sheet1.RowCount = 3
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Donee"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Address"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "City/Town/District"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "State"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Pincode"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PAN of Donee"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount of donation(Cash)"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Amount of donation(Other Mode)"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Total Donation"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Eligible Amount of donation"
        Me.spr80GD_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GD_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GD_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80GD_Sheet1.ColumnHeader.Rows.Get(0).Height = 40.0!
        Me.spr80GD_Sheet1.Columns.Get(0).Label = "Name of Donee"
        Me.spr80GD_Sheet1.Columns.Get(0).Width = 143.0!
        Me.spr80GD_Sheet1.Columns.Get(1).Label = "Address"
        Me.spr80GD_Sheet1.Columns.Get(1).Width = 122.0!
        Me.spr80GD_Sheet1.Columns.Get(2).Label = "City/Town/District"
        Me.spr80GD_Sheet1.Columns.Get(2).Width = 84.0!
        Me.spr80GD_Sheet1.Columns.Get(3).Label = "State"
        Me.spr80GD_Sheet1.Columns.Get(3).Width = 82.0!
        MaskCellType29.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType29.Mask = "######"
        Me.spr80GD_Sheet1.Columns.Get(4).CellType = MaskCellType29
        Me.spr80GD_Sheet1.Columns.Get(4).Label = "Pincode"
        Me.spr80GD_Sheet1.Columns.Get(4).Width = 55.0!
        MaskCellType30.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType30.Mask = "UUUUU####U"
        Me.spr80GD_Sheet1.Columns.Get(5).CellType = MaskCellType30
        Me.spr80GD_Sheet1.Columns.Get(5).Label = "PAN of Donee"
        Me.spr80GD_Sheet1.Columns.Get(5).Width = 83.0!
        NumberCellType42.DecimalPlaces = 0
        NumberCellType42.MaximumValue = 99999999999999.0R
        NumberCellType42.MinimumValue = 0.0R
        Me.spr80GD_Sheet1.Columns.Get(6).CellType = NumberCellType42
        Me.spr80GD_Sheet1.Columns.Get(6).Label = "Amount of donation(Cash)"
        Me.spr80GD_Sheet1.Columns.Get(6).Width = 80.0!

    End Sub

End Class
