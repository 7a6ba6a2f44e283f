Partial Class frmITR1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType15 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance15 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType16 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance16 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType17 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance17 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance18 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType18 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType19 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance19 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType20 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType21 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance20 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType22 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType23 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.sprTxPayment_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTxPayment_Sheet1.Columns.Get(0).Label = "Payment Type"
        Me.sprTxPayment_Sheet1.Columns.Get(0).Width = 86.0!
        TextCellType27.MaxLength = 7
        Me.sprTxPayment_Sheet1.Columns.Get(1).CellType = TextCellType27
        Me.sprTxPayment_Sheet1.Columns.Get(1).Label = "BSR Code"
        Me.sprTxPayment_Sheet1.Columns.Get(1).Width = 110.0!
        MaskCellType15.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType15.Mask = "##/##/####"
        Me.sprTxPayment_Sheet1.Columns.Get(2).CellType = MaskCellType15
        Me.sprTxPayment_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTxPayment_Sheet1.Columns.Get(2).Label = "Payment Date"
        Me.sprTxPayment_Sheet1.Columns.Get(2).Width = 99.0!
        TextCellType28.MaxLength = 5
        Me.sprTxPayment_Sheet1.Columns.Get(3).CellType = TextCellType28
        Me.sprTxPayment_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTxPayment_Sheet1.Columns.Get(3).Label = "Serial No. of Challan"
        Me.sprTxPayment_Sheet1.Columns.Get(3).Width = 106.0!
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = 0.0R
        Me.sprTxPayment_Sheet1.Columns.Get(4).CellType = NumberCellType15
        Me.sprTxPayment_Sheet1.Columns.Get(4).Label = "Amount"
        Me.sprTxPayment_Sheet1.Columns.Get(4).Width = 101.0!
        Me.sprTxPayment_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprTxPayment_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprTxPayment_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTxPayment_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTxPayment_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTxPayment_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTxPayment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.txtTotAmtClaimed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAmtClaimed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAmtClaimed.Location = New System.Drawing.Point(696, 452)
        Me.txtTotAmtClaimed.Name = "txtTotAmtClaimed"
        Me.txtTotAmtClaimed.ReadOnly = True
        Me.txtTotAmtClaimed.Size = New System.Drawing.Size(102, 20)
        Me.txtTotAmtClaimed.TabIndex = 38
        Me.txtTotAmtClaimed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotTaxDctdOthThanSal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotTaxDctdOthThanSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotTaxDctdOthThanSal.Location = New System.Drawing.Point(581, 452)
        Me.txtTotTaxDctdOthThanSal.Name = "txtTotTaxDctdOthThanSal"
        Me.txtTotTaxDctdOthThanSal.ReadOnly = True
        Me.txtTotTaxDctdOthThanSal.Size = New System.Drawing.Size(111, 20)
        Me.txtTotTaxDctdOthThanSal.TabIndex = 37
        Me.txtTotTaxDctdOthThanSal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(19, 269)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(622, 16)
        Me.Label49.TabIndex = 36
        Me.Label49.Text = "Schedule-TDS2: Details of TDS from Income Other than Salary [As per Form 16A issu" &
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
        TipAppearance15.BackColor = System.Drawing.SystemColors.Info
        TipAppearance15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance15.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTDS16A.TextTipAppearance = TipAppearance15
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
        MaskCellType16.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType16.Mask = "UUUU#####U"
        Me.sprTDS16A_Sheet1.Columns.Get(0).CellType = MaskCellType16
        Me.sprTDS16A_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTDS16A_Sheet1.Columns.Get(0).Width = 117.0!
        Me.sprTDS16A_Sheet1.Columns.Get(1).CellType = TextCellType29
        Me.sprTDS16A_Sheet1.Columns.Get(1).Width = 193.0!
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = 0.0R
        Me.sprTDS16A_Sheet1.Columns.Get(2).CellType = NumberCellType16
        Me.sprTDS16A_Sheet1.Columns.Get(2).Width = 138.0!
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 9999.0R
        NumberCellType17.MinimumValue = 0.0R
        Me.sprTDS16A_Sheet1.Columns.Get(3).CellType = NumberCellType17
        Me.sprTDS16A_Sheet1.Columns.Get(3).Width = 91.0!
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = 0.0R
        Me.sprTDS16A_Sheet1.Columns.Get(4).CellType = NumberCellType18
        Me.sprTDS16A_Sheet1.Columns.Get(4).Width = 94.0!
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = 0.0R
        Me.sprTDS16A_Sheet1.Columns.Get(5).CellType = NumberCellType19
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
        Me.Label48.Text = "Schedule- TDS1: Details of Tax Deducted at source from salary [As per Form 16 issu" &
    "ed by Employer(s)]"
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
        TipAppearance16.BackColor = System.Drawing.SystemColors.Info
        TipAppearance16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance16.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTDS16AB.TextTipAppearance = TipAppearance16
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
        MaskCellType17.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType17.Mask = "UUUU#####U"
        Me.sprTDS16AB_Sheet1.Columns.Get(0).CellType = MaskCellType17
        Me.sprTDS16AB_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTDS16AB_Sheet1.Columns.Get(0).Label = "TAN"
        Me.sprTDS16AB_Sheet1.Columns.Get(0).Width = 77.0!
        Me.sprTDS16AB_Sheet1.Columns.Get(1).CellType = TextCellType30
        Me.sprTDS16AB_Sheet1.Columns.Get(1).Label = "Name of employer"
        Me.sprTDS16AB_Sheet1.Columns.Get(1).Width = 201.0!
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = 0.0R
        Me.sprTDS16AB_Sheet1.Columns.Get(2).CellType = NumberCellType20
        Me.sprTDS16AB_Sheet1.Columns.Get(2).Label = "Income chargeable under the head Salaries"
        Me.sprTDS16AB_Sheet1.Columns.Get(2).Width = 216.0!
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = 0.0R
        Me.sprTDS16AB_Sheet1.Columns.Get(3).CellType = NumberCellType21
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
        Me.TabPage5.Controls.Add(Me.txtAssessmentYear)
        Me.TabPage5.Controls.Add(Me.Label70)
        Me.TabPage5.Controls.Add(Me.txtFatherName)
        Me.TabPage5.Controls.Add(Me.Label68)
        Me.TabPage5.Controls.Add(Me.txtFullName)
        Me.TabPage5.Controls.Add(Me.Label67)
        Me.TabPage5.Location = New System.Drawing.Point(124, 4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(888, 634)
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
        TipAppearance17.BackColor = System.Drawing.SystemColors.Info
        TipAppearance17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance17.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPreviewTDS.TextTipAppearance = TipAppearance17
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
        Me.Label51.Text = " If the return has been prepared by a Tax Preparer(TRP) give further details as be" &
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
        Me.Label78.Text = "If TRP is entitled  for any reimbursdement from the Government, amount thereof(to" &
    " be filled by TRP)                "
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
        Me.mskFormDate.Location = New System.Drawing.Point(610, 96)
        Me.mskFormDate.Mask = "##/##/####"
        Me.mskFormDate.Name = "mskFormDate"
        Me.mskFormDate.Size = New System.Drawing.Size(120, 20)
        Me.mskFormDate.TabIndex = 3
        '
        'txtFormPlace
        '
        Me.txtFormPlace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFormPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormPlace.Location = New System.Drawing.Point(339, 98)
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
        Me.Label72.Location = New System.Drawing.Point(478, 100)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(37, 16)
        Me.Label72.TabIndex = 12
        Me.Label72.Text = "Date"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(290, 101)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(43, 16)
        Me.Label71.TabIndex = 11
        Me.Label71.Text = "Place"
        '
        'txtAssessmentYear
        '
        Me.txtAssessmentYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAssessmentYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssessmentYear.Location = New System.Drawing.Point(186, 98)
        Me.txtAssessmentYear.Name = "txtAssessmentYear"
        Me.txtAssessmentYear.ReadOnly = True
        Me.txtAssessmentYear.Size = New System.Drawing.Size(81, 20)
        Me.txtAssessmentYear.TabIndex = 4
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(17, 98)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(114, 16)
        Me.Label70.TabIndex = 9
        Me.Label70.Text = "Assessment Year"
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
        Me.TabPage6.Size = New System.Drawing.Size(888, 634)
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
        Me.GroupBox1.Size = New System.Drawing.Size(878, 650)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SCHEDULE 80G Details of donations entitled for deduction under section 80G"
        '
        'txtTotEligibleDonat80G
        '
        Me.txtTotEligibleDonat80G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotEligibleDonat80G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotEligibleDonat80G.Location = New System.Drawing.Point(445, 540)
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
        Me.txtELgAmtDonationD.Location = New System.Drawing.Point(764, 537)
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
        Me.txtELgAmtDonationC.Location = New System.Drawing.Point(764, 403)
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
        Me.txtELgAmtDonationB.Location = New System.Drawing.Point(764, 268)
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
        Me.txtELgAmtDonationA.Location = New System.Drawing.Point(764, 136)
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
        Me.txtTotalDonat80G.Location = New System.Drawing.Point(344, 540)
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
        Me.txtAmtDonationD.Location = New System.Drawing.Point(663, 537)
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
        Me.txtAmtDonationC.Location = New System.Drawing.Point(663, 403)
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
        Me.txtAmtDonationB.Location = New System.Drawing.Point(663, 268)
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
        Me.txtAmtDonationA.Location = New System.Drawing.Point(663, 136)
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
        Me.spr80GD.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr80GD.Location = New System.Drawing.Point(10, 436)
        Me.spr80GD.Name = "spr80GD"
        Me.spr80GD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GD_Sheet1})
        Me.spr80GD.Size = New System.Drawing.Size(861, 98)
        Me.spr80GD.TabIndex = 13
        TipAppearance18.BackColor = System.Drawing.SystemColors.Info
        TipAppearance18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance18.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GD.TextTipAppearance = TipAppearance18
        Me.spr80GD.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GD.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr80GD_Sheet1
        '
        Me.spr80GD_Sheet1.Reset()
        Me.spr80GD_Sheet1.SheetName = "Sheet1"
        Me.spr80GD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr80GD_Sheet1.ColumnCount = 8
        Me.spr80GD_Sheet1.RowCount = 3
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Donee"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Address"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "City/Town/District"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "State"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Pincode"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PAN of Donee"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount of donation"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Eligible Amount of donation"
        Me.spr80GD_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GD_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GD_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80GD_Sheet1.ColumnHeader.Rows.Get(0).Height = 35.0!
        Me.spr80GD_Sheet1.Columns.Get(0).Label = "Name of Donee"
        Me.spr80GD_Sheet1.Columns.Get(0).Width = 143.0!
        Me.spr80GD_Sheet1.Columns.Get(1).Label = "Address"
        Me.spr80GD_Sheet1.Columns.Get(1).Width = 122.0!
        Me.spr80GD_Sheet1.Columns.Get(2).Label = "City/Town/District"
        Me.spr80GD_Sheet1.Columns.Get(2).Width = 108.0!
        Me.spr80GD_Sheet1.Columns.Get(3).Label = "State"
        Me.spr80GD_Sheet1.Columns.Get(3).Width = 105.0!
        MaskCellType18.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType18.Mask = "######"
        Me.spr80GD_Sheet1.Columns.Get(4).CellType = MaskCellType18
        Me.spr80GD_Sheet1.Columns.Get(4).Label = "Pincode"
        Me.spr80GD_Sheet1.Columns.Get(4).Width = 55.0!
        MaskCellType19.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType19.Mask = "UUUUU####U"
        Me.spr80GD_Sheet1.Columns.Get(5).CellType = MaskCellType19
        Me.spr80GD_Sheet1.Columns.Get(5).Label = "PAN of Donee"
        Me.spr80GD_Sheet1.Columns.Get(5).Width = 83.0!
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = 0.0R
        Me.spr80GD_Sheet1.Columns.Get(6).CellType = NumberCellType22
        Me.spr80GD_Sheet1.Columns.Get(6).Label = "Amount of donation"
        Me.spr80GD_Sheet1.Columns.Get(6).Width = 92.0!
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = 0.0R
        Me.spr80GD_Sheet1.Columns.Get(7).CellType = NumberCellType23
        Me.spr80GD_Sheet1.Columns.Get(7).Label = "Eligible Amount of donation"
        Me.spr80GD_Sheet1.Columns.Get(7).Width = 98.0!
        Me.spr80GD_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.spr80GD_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.spr80GD_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GD_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GD_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GD_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr80GC
        '
        Me.spr80GC.About = "3.0.2004.2005"
        Me.spr80GC.AccessibleDescription = "spr80GC, Sheet1, Row 0, Column 0, "
        Me.spr80GC.BackColor = System.Drawing.Color.Transparent
        Me.spr80GC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr80GC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80GC.ContextMenuStrip = Me.mnuOption
        Me.spr80GC.EditModeReplace = True
        Me.spr80GC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr80GC.Location = New System.Drawing.Point(10, 299)
        Me.spr80GC.Name = "spr80GC"
        Me.spr80GC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GC_Sheet1})
        Me.spr80GC.Size = New System.Drawing.Size(861, 101)
        Me.spr80GC.TabIndex = 12
        TipAppearance19.BackColor = System.Drawing.SystemColors.Info
        TipAppearance19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance19.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GC.TextTipAppearance = TipAppearance19
        Me.spr80GC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GC.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr80GC_Sheet1
        '
        Me.spr80GC_Sheet1.Reset()
        Me.spr80GC_Sheet1.SheetName = "Sheet1"
        Me.spr80GC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr80GC_Sheet1.ColumnCount = 8
        Me.spr80GC_Sheet1.RowCount = 3
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Donee"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Address"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "City/Town/District"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "State"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Pincode"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PAN of Donee"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount of donation"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Eligible Amount of donation"
        Me.spr80GC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GC_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80GC_Sheet1.ColumnHeader.Rows.Get(0).Height = 38.0!
        Me.spr80GC_Sheet1.Columns.Get(0).Label = "Name of Donee"
        Me.spr80GC_Sheet1.Columns.Get(0).Width = 143.0!
        Me.spr80GC_Sheet1.Columns.Get(1).Label = "Address"
        Me.spr80GC_Sheet1.Columns.Get(1).Width = 121.0!
        Me.spr80GC_Sheet1.Columns.Get(2).Label = "City/Town/District"
        Me.spr80GC_Sheet1.Columns.Get(2).Width = 110.0!
        Me.spr80GC_Sheet1.Columns.Get(3).Label = "State"
        Me.spr80GC_Sheet1.Columns.Get(3).Width = 108.0!
        MaskCellType20.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType20.Mask = "######"
        Me.spr80GC_Sheet1.Columns.Get(4).CellType = MaskCellType20
        Me.spr80GC_Sheet1.Columns.Get(4).Label = "Pincode"
        Me.spr80GC_Sheet1.Columns.Get(4).Width = 59.0!
        MaskCellType21.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType21.Mask = "UUUUU####U"
        Me.spr80GC_Sheet1.Columns.Get(5).CellType = MaskCellType21
        Me.spr80GC_Sheet1.Columns.Get(5).Label = "PAN of Donee"
        Me.spr80GC_Sheet1.Columns.Get(5).Width = 83.0!
        NumberCellType24.DecimalPlaces = 0
        NumberCellType24.MaximumValue = 99999999999999.0R
        NumberCellType24.MinimumValue = 0.0R
        Me.spr80GC_Sheet1.Columns.Get(6).CellType = NumberCellType24
        Me.spr80GC_Sheet1.Columns.Get(6).Label = "Amount of donation"
        Me.spr80GC_Sheet1.Columns.Get(6).Width = 89.0!
        NumberCellType25.DecimalPlaces = 0
        NumberCellType25.MaximumValue = 99999999999999.0R
        NumberCellType25.MinimumValue = 0.0R
        Me.spr80GC_Sheet1.Columns.Get(7).CellType = NumberCellType25
        Me.spr80GC_Sheet1.Columns.Get(7).Label = "Eligible Amount of donation"
        Me.spr80GC_Sheet1.Columns.Get(7).Width = 105.0!
        Me.spr80GC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.spr80GC_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.spr80GC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr80GB
        '
        Me.spr80GB.About = "3.0.2004.2005"
        Me.spr80GB.AccessibleDescription = "spr80GB, Sheet1, Row 0, Column 0, "
        Me.spr80GB.BackColor = System.Drawing.Color.Transparent
        Me.spr80GB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr80GB.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80GB.ContextMenuStrip = Me.mnuOption
        Me.spr80GB.EditModeReplace = True
        Me.spr80GB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GB.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr80GB.Location = New System.Drawing.Point(4, 160)
        Me.spr80GB.Name = "spr80GB"
        Me.spr80GB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GB_Sheet1})
        Me.spr80GB.Size = New System.Drawing.Size(868, 104)
        Me.spr80GB.TabIndex = 11
        TipAppearance20.BackColor = System.Drawing.SystemColors.Info
        TipAppearance20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance20.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GB.TextTipAppearance = TipAppearance20
        Me.spr80GB.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GB.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr80GB_Sheet1
        '
        Me.spr80GB_Sheet1.Reset()
        Me.spr80GB_Sheet1.SheetName = "Sheet1"
        Me.spr80GB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr80GB_Sheet1.ColumnCount = 8
        Me.spr80GB_Sheet1.RowCount = 3
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Donee"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Address"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "City/Town/District"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "State"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Pincode"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PAN of Donee"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount of donation"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Eligible Amount of donation"
        Me.spr80GB_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GB_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GB_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80GB_Sheet1.ColumnHeader.Rows.Get(0).Height = 41.0!
        Me.spr80GB_Sheet1.Columns.Get(0).Label = "Name of Donee"
        Me.spr80GB_Sheet1.Columns.Get(0).Width = 145.0!
        Me.spr80GB_Sheet1.Columns.Get(1).Label = "Address"
        Me.spr80GB_Sheet1.Columns.Get(1).Width = 124.0!
        Me.spr80GB_Sheet1.Columns.Get(2).Label = "City/Town/District"
        Me.spr80GB_Sheet1.Columns.Get(2).Width = 106.0!
        Me.spr80GB_Sheet1.Columns.Get(3).Label = "State"
        Me.spr80GB_Sheet1.Columns.Get(3).Width = 108.0!
        MaskCellType22.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType22.Mask = "######"
        Me.spr80GB_Sheet1.Columns.Get(4).CellType = MaskCellType22
        Me.spr80GB_Sheet1.Columns.Get(4).Label = "Pincode"
        Me.spr80GB_Sheet1.Columns.Get(4).Width = 61.0!
        MaskCellType23.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType23.Mask = "UUUUU####U"
        Me.spr80GB_Sheet1.Columns.Get(5).CellType = MaskCellType23
        Me.spr80GB_Sheet1.Columns.Get(5).Label = "PAN of Donee"
        Me.spr80GB_Sheet1.Columns.Get(5).Width = 81.0!
        NumberCellType26.DecimalPlaces = 0
        NumberCellType26.MaximumValue = 99999999999999.0R
        NumberCellType26.MinimumValue = 0.0R
        Me.spr80GB_Sheet1.Columns.Get(6).CellType = NumberCellType26
        Me.spr80GB_Sheet1.Columns.Get(6).Label = "Amount of donation"
        Me.spr80GB_Sheet1.Columns.Get(6).Width = 93.0!
        NumberCellType27.DecimalPlaces = 0
        NumberCellType27.MaximumValue = 99999999999999.0R
        NumberCellType27.MinimumValue = 0.0R
        Me.spr80GB_Sheet1.Columns.Get(7).CellType = NumberCellType27
        Me.spr80GB_Sheet1.Columns.Get(7).Label = "Eligible Amount of donation"
        Me.spr80GB_Sheet1.Columns.Get(7).Width = 95.0!
        Me.spr80GB_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.spr80GB_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.spr80GB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GB_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr80GA
        '
        Me.spr80GA.About = "3.0.2004.2005"
        Me.spr80GA.AccessibleDescription = "spr80GA, Sheet1, Row 0, Column 0, "
        Me.spr80GA.BackColor = System.Drawing.Color.Transparent
        Me.spr80GA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr80GA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80GA.ContextMenuStrip = Me.mnuOption
        Me.spr80GA.EditModeReplace = True
        Me.spr80GA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr80GA.Location = New System.Drawing.Point(3, 36)
        Me.spr80GA.Name = "spr80GA"
        Me.spr80GA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GA_Sheet1})
        Me.spr80GA.Size = New System.Drawing.Size(871, 94)
        Me.spr80GA.TabIndex = 10
    End Sub

End Class
