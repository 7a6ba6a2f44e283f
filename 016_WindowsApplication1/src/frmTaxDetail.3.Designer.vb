Partial Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaxDetail))
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim PercentCellType1 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType()
        Dim DateTimeCellType5 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim DateTimeCellType6 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.sprTaxDetails_Sheet1.Cells.Get(1, 0).Value = "STCG Taxable@15%"
        Me.sprTaxDetails_Sheet1.Cells.Get(1, 2).Value = 0
        Me.sprTaxDetails_Sheet1.Cells.Get(1, 3).ParseFormatString = "P"
        Me.sprTaxDetails_Sheet1.Cells.Get(1, 3).Value = 0.15R
        Me.sprTaxDetails_Sheet1.Cells.Get(2, 0).Value = "STCG Taxable@30%"
        Me.sprTaxDetails_Sheet1.Cells.Get(2, 2).Value = 0
        Me.sprTaxDetails_Sheet1.Cells.Get(2, 3).ParseFormatString = "P"
        Me.sprTaxDetails_Sheet1.Cells.Get(2, 3).Value = 0.3R
        Me.sprTaxDetails_Sheet1.Cells.Get(3, 0).Value = "STCG Taxable@Normal Rates"
        Me.sprTaxDetails_Sheet1.Cells.Get(3, 2).Value = 0
        Me.sprTaxDetails_Sheet1.Cells.Get(3, 3).ParseFormatString = "P"
        Me.sprTaxDetails_Sheet1.Cells.Get(3, 3).Value = 0.1R
        Me.sprTaxDetails_Sheet1.Cells.Get(4, 0).Value = "Regular Income"
        Me.sprTaxDetails_Sheet1.Cells.Get(5, 0).Value = "NRI Income"
        Me.sprTaxDetails_Sheet1.Cells.Get(5, 2).Formula = "RC[-1]*(20/100)"
        Me.sprTaxDetails_Sheet1.Cells.Get(5, 2).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(5, 3).ParseFormatString = "P"
        Me.sprTaxDetails_Sheet1.Cells.Get(5, 3).Value = 0.2R
        Me.sprTaxDetails_Sheet1.Cells.Get(6, 0).Value = "u/s 115BBC"
        Me.sprTaxDetails_Sheet1.Cells.Get(6, 2).Formula = "RC[-1]*(30/100)"
        Me.sprTaxDetails_Sheet1.Cells.Get(6, 2).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(6, 3).ParseFormatString = "P"
        Me.sprTaxDetails_Sheet1.Cells.Get(6, 3).Value = 0.3R
        Me.sprTaxDetails_Sheet1.Cells.Get(7, 0).Value = "Max. Marginal Rate"
        Me.sprTaxDetails_Sheet1.Cells.Get(7, 2).Formula = "RC[-1]*(30/100)"
        Me.sprTaxDetails_Sheet1.Cells.Get(7, 2).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(7, 3).ParseFormatString = "P"
        Me.sprTaxDetails_Sheet1.Cells.Get(7, 3).Value = 0.3R
        Me.sprTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Income"
        Me.sprTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Tax"
        Me.sprTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Rate"
        Me.sprTaxDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTaxDetails_Sheet1.Columns.Get(0).Label = " "
        Me.sprTaxDetails_Sheet1.Columns.Get(0).Locked = True
        Me.sprTaxDetails_Sheet1.Columns.Get(0).Width = 221.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        NumberCellType1.ShowSeparator = True
        Me.sprTaxDetails_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.sprTaxDetails_Sheet1.Columns.Get(1).Label = "Income"
        Me.sprTaxDetails_Sheet1.Columns.Get(1).Locked = True
        Me.sprTaxDetails_Sheet1.Columns.Get(1).Width = 112.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.ShowSeparator = True
        Me.sprTaxDetails_Sheet1.Columns.Get(2).CellType = NumberCellType2
        Me.sprTaxDetails_Sheet1.Columns.Get(2).Label = "Tax"
        Me.sprTaxDetails_Sheet1.Columns.Get(2).Locked = False
        Me.sprTaxDetails_Sheet1.Columns.Get(2).Width = 101.0!
        Me.sprTaxDetails_Sheet1.Columns.Get(3).Label = "Rate"
        Me.sprTaxDetails_Sheet1.Columns.Get(3).Locked = True
        Me.sprTaxDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprTaxDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprTaxDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTaxDetails_Sheet1.RowHeader.Visible = False
        Me.sprTaxDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTaxDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbSelfAS
        '
        Me.grbSelfAS.Controls.Add(Me.btnBeforeSAFillFromChallan)
        Me.grbSelfAS.Controls.Add(Me.sprTaxPaidBeforeSA)
        Me.grbSelfAS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbSelfAS.Location = New System.Drawing.Point(533, 240)
        Me.grbSelfAS.Margin = New System.Windows.Forms.Padding(4)
        Me.grbSelfAS.Name = "grbSelfAS"
        Me.grbSelfAS.Padding = New System.Windows.Forms.Padding(4)
        Me.grbSelfAS.Size = New System.Drawing.Size(759, 153)
        Me.grbSelfAS.TabIndex = 89
        Me.grbSelfAS.TabStop = False
        Me.grbSelfAS.Text = "Tax Paid before Self Assessment (Date of Deposit is Mandatory for Interest Calcula" & _
    "tion)"
        Me.grbSelfAS.Visible = False
        '
        'btnBeforeSAFillFromChallan
        '
        Me.btnBeforeSAFillFromChallan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBeforeSAFillFromChallan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBeforeSAFillFromChallan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBeforeSAFillFromChallan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBeforeSAFillFromChallan.Location = New System.Drawing.Point(605, 0)
        Me.btnBeforeSAFillFromChallan.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBeforeSAFillFromChallan.Name = "btnBeforeSAFillFromChallan"
        Me.btnBeforeSAFillFromChallan.Size = New System.Drawing.Size(47, 26)
        Me.btnBeforeSAFillFromChallan.TabIndex = 429
        Me.btnBeforeSAFillFromChallan.Text = "&Fill From Challan"
        Me.ToolTip1.SetToolTip(Me.btnBeforeSAFillFromChallan, "Click here to fill SA Details From Saved Challan")
        Me.btnBeforeSAFillFromChallan.UseVisualStyleBackColor = True
        '
        'sprTaxPaidBeforeSA
        '
        Me.sprTaxPaidBeforeSA.About = "3.0.2004.2005"
        Me.sprTaxPaidBeforeSA.AccessibleDescription = "sprTaxPaidBeforeSA, Sheet1, Row 0, Column 0, "
        Me.sprTaxPaidBeforeSA.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxPaidBeforeSA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTaxPaidBeforeSA.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprTaxPaidBeforeSA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprTaxPaidBeforeSA.EditModeReplace = True
        Me.sprTaxPaidBeforeSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTaxPaidBeforeSA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTaxPaidBeforeSA.Location = New System.Drawing.Point(4, 21)
        Me.sprTaxPaidBeforeSA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprTaxPaidBeforeSA.Name = "sprTaxPaidBeforeSA"
        Me.sprTaxPaidBeforeSA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTaxPaidBeforeSA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTaxPaidBeforeSA_Sheet1})
        Me.sprTaxPaidBeforeSA.Size = New System.Drawing.Size(751, 128)
        Me.sprTaxPaidBeforeSA.TabIndex = 1
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTaxPaidBeforeSA.TextTipAppearance = TipAppearance1
        Me.sprTaxPaidBeforeSA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTaxPaidBeforeSA.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprTaxPaidBeforeSA_Sheet1
        '
        Me.sprTaxPaidBeforeSA_Sheet1.Reset()
        Me.sprTaxPaidBeforeSA_Sheet1.SheetName = "Sheet1"
        Me.sprTaxPaidBeforeSA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTaxPaidBeforeSA_Sheet1.ColumnCount = 5
        Me.sprTaxPaidBeforeSA_Sheet1.RowCount = 3
        Me.sprTaxPaidBeforeSA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Bank Name"
        Me.sprTaxPaidBeforeSA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "BSR Code"
        Me.sprTaxPaidBeforeSA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Deposite Date"
        Me.sprTaxPaidBeforeSA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Challan Sr.No."
        Me.sprTaxPaidBeforeSA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount"
        Me.sprTaxPaidBeforeSA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxPaidBeforeSA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(0).Label = "Bank Name"
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(0).Width = 176.0!
        TextCellType2.MaxLength = 7
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(1).Label = "BSR Code"
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(1).Width = 75.0!
        MaskCellType1.Mask = "##/##/####"
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(2).CellType = MaskCellType1
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(2).Label = "Deposite Date"
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(2).Width = 103.0!
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(3).CellType = TextCellType3
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(3).Label = "Challan Sr.No."
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(3).Width = 98.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.ShowSeparator = True
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(4).CellType = NumberCellType4
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(4).Label = "Amount"
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(4).Width = 92.0!
        Me.sprTaxPaidBeforeSA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprTaxPaidBeforeSA_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprTaxPaidBeforeSA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxPaidBeforeSA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTaxPaidBeforeSA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxPaidBeforeSA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTaxPaidBeforeSA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbTaxCreditDetails
        '
        Me.grbTaxCreditDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grbTaxCreditDetails.Controls.Add(Me.btnCopy115JAA)
        Me.grbTaxCreditDetails.Controls.Add(Me.Label52)
        Me.grbTaxCreditDetails.Controls.Add(Me.chk115JAAAutoCalc)
        Me.grbTaxCreditDetails.Controls.Add(Me.sprTaxCredit115JAA)
        Me.grbTaxCreditDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.grbTaxCreditDetails.Location = New System.Drawing.Point(1140, 384)
        Me.grbTaxCreditDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.grbTaxCreditDetails.Name = "grbTaxCreditDetails"
        Me.grbTaxCreditDetails.Padding = New System.Windows.Forms.Padding(4)
        Me.grbTaxCreditDetails.Size = New System.Drawing.Size(143, 54)
        Me.grbTaxCreditDetails.TabIndex = 92
        Me.grbTaxCreditDetails.TabStop = False
        Me.grbTaxCreditDetails.Text = "Working of Tax Credit u/s 115JAA"
        Me.grbTaxCreditDetails.Visible = False
        '
        'btnCopy115JAA
        '
        Me.btnCopy115JAA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopy115JAA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopy115JAA.Location = New System.Drawing.Point(300, 12)
        Me.btnCopy115JAA.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopy115JAA.Name = "btnCopy115JAA"
        Me.btnCopy115JAA.Size = New System.Drawing.Size(232, 31)
        Me.btnCopy115JAA.TabIndex = 98
        Me.btnCopy115JAA.Text = "Copy from Previous Year"
        Me.btnCopy115JAA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCopy115JAA.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Maroon
        Me.Label52.Location = New System.Drawing.Point(8, 372)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(586, 18)
        Me.Label52.TabIndex = 97
        Me.Label52.Text = "Tax on Book Profit / Tax on Taxable Income is ""Tax + Surcharge + EduCess"""
        '
        'chk115JAAAutoCalc
        '
        Me.chk115JAAAutoCalc.AutoSize = True
        Me.chk115JAAAutoCalc.Location = New System.Drawing.Point(12, 20)
        Me.chk115JAAAutoCalc.Margin = New System.Windows.Forms.Padding(4)
        Me.chk115JAAAutoCalc.Name = "chk115JAAAutoCalc"
        Me.chk115JAAAutoCalc.Size = New System.Drawing.Size(140, 24)
        Me.chk115JAAAutoCalc.TabIndex = 96
        Me.chk115JAAAutoCalc.Text = "Auto Calculate"
        Me.chk115JAAAutoCalc.UseVisualStyleBackColor = True
        '
        'sprTaxCredit115JAA
        '
        Me.sprTaxCredit115JAA.About = "3.0.2004.2005"
        Me.sprTaxCredit115JAA.AccessibleDescription = "sprTaxCredit115JAA, Sheet1, Row 0, Column 0, Book Profit"
        Me.sprTaxCredit115JAA.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxCredit115JAA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTaxCredit115JAA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprTaxCredit115JAA.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprTaxCredit115JAA.EditModeReplace = True
        Me.sprTaxCredit115JAA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTaxCredit115JAA.Location = New System.Drawing.Point(11, 47)
        Me.sprTaxCredit115JAA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprTaxCredit115JAA.Name = "sprTaxCredit115JAA"
        Me.sprTaxCredit115JAA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTaxCredit115JAA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTaxCredit115JAA_Sheet1})
        Me.sprTaxCredit115JAA.Size = New System.Drawing.Size(1265, 310)
        Me.sprTaxCredit115JAA.TabIndex = 95
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTaxCredit115JAA.TextTipAppearance = TipAppearance2
        Me.sprTaxCredit115JAA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTaxCredit115JAA.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprTaxCredit115JAA_Sheet1
        '
        Me.sprTaxCredit115JAA_Sheet1.Reset()
        Me.sprTaxCredit115JAA_Sheet1.SheetName = "Sheet1"
        Me.sprTaxCredit115JAA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTaxCredit115JAA_Sheet1.ColumnCount = 2
        Me.sprTaxCredit115JAA_Sheet1.RowCount = 10
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(0, 0).CellType = TextCellType6
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(0, 0).Value = "Book Profit"
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(1, 0).CellType = TextCellType7
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(1, 0).Value = "Taxable Income"
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(2, 0).CellType = TextCellType8
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(2, 0).Value = "Tax on Book Profit "
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(3, 0).CellType = TextCellType9
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(3, 0).Value = "Tax on Taxable Income "
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(4, 0).CellType = TextCellType10
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(4, 0).Value = "Amount of Credit Available"
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(5, 0).CellType = TextCellType11
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(5, 0).Value = "Cumulative credit for being set-off"
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(6, 0).CellType = TextCellType12
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(6, 0).Value = "Set off during the current year"
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(7, 0).CellType = TextCellType13
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(7, 0).Value = "Credit lapsed"
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(8, 0).CellType = TextCellType14
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(8, 0).Value = "Credit to be carried forward"
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(9, 0).CellType = TextCellType15
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(9, 0).Value = "Tax Payable for the year"
        Me.sprTaxCredit115JAA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Assessment Year"
        Me.sprTaxCredit115JAA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = " "
        Me.sprTaxCredit115JAA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxCredit115JAA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTaxCredit115JAA_Sheet1.ColumnHeader.Rows.Get(0).Height = 28.0!
        Me.sprTaxCredit115JAA_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        TextCellType16.WordWrap = True
        Me.sprTaxCredit115JAA_Sheet1.Columns.Get(0).CellType = TextCellType16
        Me.sprTaxCredit115JAA_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTaxCredit115JAA_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.Black
        Me.sprTaxCredit115JAA_Sheet1.Columns.Get(0).Label = "Assessment Year"
        Me.sprTaxCredit115JAA_Sheet1.Columns.Get(0).Locked = True
        Me.sprTaxCredit115JAA_Sheet1.Columns.Get(0).Width = 202.0!
        Me.sprTaxCredit115JAA_Sheet1.Columns.Get(1).Label = " "
        Me.sprTaxCredit115JAA_Sheet1.Columns.Get(1).Width = 76.0!
        Me.sprTaxCredit115JAA_Sheet1.FrozenColumnCount = 1
        Me.sprTaxCredit115JAA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprTaxCredit115JAA_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprTaxCredit115JAA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxCredit115JAA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        Me.sprTaxCredit115JAA_Sheet1.Rows.Get(0).CellType = NumberCellType5
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        Me.sprTaxCredit115JAA_Sheet1.Rows.Get(1).CellType = NumberCellType6
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        Me.sprTaxCredit115JAA_Sheet1.Rows.Get(2).CellType = NumberCellType7
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        Me.sprTaxCredit115JAA_Sheet1.Rows.Get(3).CellType = NumberCellType8
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999999.0R
        Me.sprTaxCredit115JAA_Sheet1.Rows.Get(4).CellType = NumberCellType9
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -99999999999999.0R
        Me.sprTaxCredit115JAA_Sheet1.Rows.Get(5).CellType = NumberCellType10
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -99999999999999.0R
        Me.sprTaxCredit115JAA_Sheet1.Rows.Get(6).CellType = NumberCellType11
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = -99999999999999.0R
        Me.sprTaxCredit115JAA_Sheet1.Rows.Get(7).CellType = NumberCellType12
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = -99999999999999.0R
        Me.sprTaxCredit115JAA_Sheet1.Rows.Get(8).CellType = NumberCellType13
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -99999999999999.0R
        Me.sprTaxCredit115JAA_Sheet1.Rows.Get(9).CellType = NumberCellType14
        Me.sprTaxCredit115JAA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxCredit115JAA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTaxCredit115JAA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprTaxCredit115JAA.SetViewportLeftColumn(0, 0, 1)
        Me.sprTaxCredit115JAA.SetActiveViewport(0, 0, -1)
        '
        'grb234A
        '
        Me.grb234A.Controls.Add(Me.lblSec139)
        Me.grb234A.Controls.Add(Me.spr234A)
        Me.grb234A.Controls.Add(Me.Label17)
        Me.grb234A.Controls.Add(Me.mskDueDate)
        Me.grb234A.Controls.Add(Me.Label34)
        Me.grb234A.Controls.Add(Me.mskReturnDate)
        Me.grb234A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grb234A.Location = New System.Drawing.Point(533, 431)
        Me.grb234A.Margin = New System.Windows.Forms.Padding(4)
        Me.grb234A.Name = "grb234A"
        Me.grb234A.Padding = New System.Windows.Forms.Padding(4)
        Me.grb234A.Size = New System.Drawing.Size(609, 114)
        Me.grb234A.TabIndex = 83
        Me.grb234A.TabStop = False
        Me.grb234A.Text = "u/s 234A"
        Me.grb234A.Visible = False
        '
        'lblSec139
        '
        Me.lblSec139.AutoSize = True
        Me.lblSec139.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSec139.Location = New System.Drawing.Point(444, 25)
        Me.lblSec139.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSec139.Name = "lblSec139"
        Me.lblSec139.Size = New System.Drawing.Size(167, 17)
        Me.lblSec139.TabIndex = 114
        Me.lblSec139.TabStop = True
        Me.lblSec139.Text = "24th June Notification"
        '
        'spr234A
        '
        Me.spr234A.About = "3.0.2004.2005"
        Me.spr234A.AccessibleDescription = "spr234A, Sheet1, Row 0, Column 0, "
        Me.spr234A.BackColor = System.Drawing.Color.Transparent
        Me.spr234A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr234A.EditModeReplace = True
        Me.spr234A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr234A.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr234A.Location = New System.Drawing.Point(13, 53)
        Me.spr234A.Margin = New System.Windows.Forms.Padding(4)
        Me.spr234A.Name = "spr234A"
        Me.spr234A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr234A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr234A_Sheet1})
        Me.spr234A.Size = New System.Drawing.Size(574, 59)
        Me.spr234A.TabIndex = 6
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr234A.TextTipAppearance = TipAppearance3
        Me.spr234A.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr234A.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr234A_Sheet1
        '
        Me.spr234A_Sheet1.Reset()
        Me.spr234A_Sheet1.SheetName = "Sheet1"
        Me.spr234A_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr234A_Sheet1.ColumnCount = 6
        Me.spr234A_Sheet1.RowCount = 1
        Me.spr234A_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Rate"
        Me.spr234A_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Date From"
        Me.spr234A_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date To"
        Me.spr234A_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Month"
        Me.spr234A_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount"
        Me.spr234A_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Interest"
        Me.spr234A_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr234A_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr234A_Sheet1.ColumnHeader.Rows.Get(0).Height = 19.0!
        PercentCellType1.DecimalPlaces = 0
        PercentCellType1.MaximumValue = 1.0R
        PercentCellType1.MinimumValue = 0.0R
        Me.spr234A_Sheet1.Columns.Get(0).CellType = PercentCellType1
        Me.spr234A_Sheet1.Columns.Get(0).Label = "Rate"
        Me.spr234A_Sheet1.Columns.Get(0).Locked = False
        Me.spr234A_Sheet1.Columns.Get(0).Width = 39.0!
        DateTimeCellType5.Calendar = CType(resources.GetObject("DateTimeCellType5.Calendar"), System.Globalization.Calendar)
        DateTimeCellType5.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType5.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType5.DateDefault = New Date(2017, 12, 1, 11, 2, 11, 0)
        DateTimeCellType5.DateSeparator = "/"
        DateTimeCellType5.TimeDefault = New Date(2017, 12, 1, 11, 2, 11, 0)
        DateTimeCellType5.UserDefinedFormat = "dd/MM/yyyy"
        Me.spr234A_Sheet1.Columns.Get(1).CellType = DateTimeCellType5
        Me.spr234A_Sheet1.Columns.Get(1).Label = "Date From"
        Me.spr234A_Sheet1.Columns.Get(1).Width = 77.0!
        DateTimeCellType6.Calendar = CType(resources.GetObject("DateTimeCellType6.Calendar"), System.Globalization.Calendar)
        DateTimeCellType6.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType6.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType6.DateDefault = New Date(2017, 12, 1, 11, 2, 11, 0)
        DateTimeCellType6.DateSeparator = "/"
        DateTimeCellType6.TimeDefault = New Date(2017, 12, 1, 11, 2, 11, 0)
        DateTimeCellType6.UserDefinedFormat = "dd/MM/yyyy"
        Me.spr234A_Sheet1.Columns.Get(2).CellType = DateTimeCellType6
        Me.spr234A_Sheet1.Columns.Get(2).Label = "Date To"
        Me.spr234A_Sheet1.Columns.Get(2).Width = 67.0!
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = -99999999999999.0R
        Me.spr234A_Sheet1.Columns.Get(3).CellType = NumberCellType16
        Me.spr234A_Sheet1.Columns.Get(3).Label = "Month"
        Me.spr234A_Sheet1.Columns.Get(3).Width = 47.0!
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = -99999999999999.0R
        NumberCellType17.ShowSeparator = True
        Me.spr234A_Sheet1.Columns.Get(4).CellType = NumberCellType17
        Me.spr234A_Sheet1.Columns.Get(4).Label = "Amount"
        Me.spr234A_Sheet1.Columns.Get(4).Width = 99.0!
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = -99999999999999.0R
        NumberCellType18.ShowSeparator = True
        Me.spr234A_Sheet1.Columns.Get(5).CellType = NumberCellType18
        Me.spr234A_Sheet1.Columns.Get(5).Label = "Interest"
        Me.spr234A_Sheet1.Columns.Get(5).Width = 92.0!
        Me.spr234A_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.spr234A_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr234A_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr234A_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr234A_Sheet1.RowHeader.Visible = False
        Me.spr234A_Sheet1.Rows.Get(0).Height = 26.0!
        Me.spr234A_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr234A_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr234A_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(5, 23)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(81, 20)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Due Date"
        '
        'mskDueDate
        '
        Me.mskDueDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskDueDate.Enabled = False
        Me.mskDueDate.Location = New System.Drawing.Point(100, 21)
        Me.mskDueDate.Margin = New System.Windows.Forms.Padding(4)
        Me.mskDueDate.Mask = "##/##/####"
        Me.mskDueDate.Name = "mskDueDate"
        Me.mskDueDate.Size = New System.Drawing.Size(98, 24)
        Me.mskDueDate.TabIndex = 2
        Me.mskDueDate.Tag = "Double clcik here to chage Due Date"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(203, 23)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(123, 20)
        Me.Label34.TabIndex = 1
        Me.Label34.Text = "Return Filed on"
        '
        'mskReturnDate
        '
        Me.mskReturnDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskReturnDate.Location = New System.Drawing.Point(336, 22)
        Me.mskReturnDate.Margin = New System.Windows.Forms.Padding(4)
        Me.mskReturnDate.Mask = "##/##/####"
        Me.mskReturnDate.Name = "mskReturnDate"
        Me.mskReturnDate.Size = New System.Drawing.Size(101, 24)
        Me.mskReturnDate.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.mskReturnDate, resources.GetString("mskReturnDate.ToolTip"))
        '
        'grbRelief
        '
        Me.grbRelief.Controls.Add(Me.sprReliefDetails)
        Me.grbRelief.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbRelief.Location = New System.Drawing.Point(1204, 297)
        Me.grbRelief.Margin = New System.Windows.Forms.Padding(4)
        Me.grbRelief.Name = "grbRelief"
        Me.grbRelief.Padding = New System.Windows.Forms.Padding(4)
        Me.grbRelief.Size = New System.Drawing.Size(79, 46)
        Me.grbRelief.TabIndex = 88
        Me.grbRelief.TabStop = False
        Me.grbRelief.Text = "Relief Details"
        Me.grbRelief.Visible = False
        '
        'sprReliefDetails
        '
        Me.sprReliefDetails.About = "3.0.2004.2005"
        Me.sprReliefDetails.AccessibleDescription = "sprReliefDetails, Sheet1, Row 0, Column 0, "
        Me.sprReliefDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprReliefDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprReliefDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprReliefDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReliefDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprReliefDetails.Location = New System.Drawing.Point(8, 25)
        Me.sprReliefDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprReliefDetails.Name = "sprReliefDetails"
        Me.sprReliefDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprReliefDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprReliefDetails_Sheet1})
        Me.sprReliefDetails.Size = New System.Drawing.Size(314, 82)
        Me.sprReliefDetails.TabIndex = 5
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprReliefDetails.TextTipAppearance = TipAppearance4
        Me.sprReliefDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprReliefDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprReliefDetails_Sheet1
        '
        Me.sprReliefDetails_Sheet1.Reset()
        Me.sprReliefDetails_Sheet1.SheetName = "Sheet1"
        Me.sprReliefDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprReliefDetails_Sheet1.ColumnCount = 2
        Me.sprReliefDetails_Sheet1.RowCount = 2
        Me.sprReliefDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Section"
        Me.sprReliefDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprReliefDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReliefDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprReliefDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Editable = True
        ComboBoxCellType2.Items = New String() {"89", "90", "91"}
        Me.sprReliefDetails_Sheet1.Columns.Get(0).CellType = ComboBoxCellType2
        Me.sprReliefDetails_Sheet1.Columns.Get(0).Label = "Section"
        Me.sprReliefDetails_Sheet1.Columns.Get(0).Width = 66.0!
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = -99999999999999.0R
        NumberCellType20.ShowSeparator = True
        Me.sprReliefDetails_Sheet1.Columns.Get(1).CellType = NumberCellType20
        Me.sprReliefDetails_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprReliefDetails_Sheet1.Columns.Get(1).Width = 115.0!
        Me.sprReliefDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprReliefDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprReliefDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReliefDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprReliefDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReliefDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprReliefDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbAgriculture
        '
        Me.grbAgriculture.Controls.Add(Me.lnkAgri)
        Me.grbAgriculture.Controls.Add(Me.Label55)
        Me.grbAgriculture.Controls.Add(Me.txtUnabAgriLoss)
        Me.grbAgriculture.Controls.Add(Me.txtAgriReceipts)
        Me.grbAgriculture.Controls.Add(Me.txtAgriExpenses)
        Me.grbAgriculture.Controls.Add(Me.Label14)
        Me.grbAgriculture.Controls.Add(Me.Label15)
        Me.grbAgriculture.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbAgriculture.Location = New System.Drawing.Point(533, 277)
        Me.grbAgriculture.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAgriculture.Name = "grbAgriculture"
        Me.grbAgriculture.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAgriculture.Size = New System.Drawing.Size(112, 42)
        Me.grbAgriculture.TabIndex = 8
        Me.grbAgriculture.TabStop = False
        Me.grbAgriculture.Text = "Agricultural Income Detail"
        Me.grbAgriculture.Visible = False
        '
        'lnkAgri
        '
        Me.lnkAgri.AutoSize = True
        Me.lnkAgri.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkAgri.Location = New System.Drawing.Point(48, 144)
        Me.lnkAgri.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkAgri.Name = "lnkAgri"
        Me.lnkAgri.Size = New System.Drawing.Size(655, 17)
        Me.lnkAgri.TabIndex = 36
        Me.lnkAgri.TabStop = True
        Me.lnkAgri.Text = "If net agricultural income exceeds Rs.5 lakh then click here to fill Agricultural " & _
    "land details"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(329, 100)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(187, 20)
        Me.Label55.TabIndex = 35
        Me.Label55.Text = "Less : Agricultural loss "
        '
        'txtUnabAgriLoss
        '
        Me.txtUnabAgriLoss.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUnabAgriLoss.Location = New System.Drawing.Point(520, 100)
        Me.txtUnabAgriLoss.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUnabAgriLoss.Name = "txtUnabAgriLoss"
        Me.txtUnabAgriLoss.Size = New System.Drawing.Size(161, 26)
        Me.txtUnabAgriLoss.TabIndex = 34
        Me.txtUnabAgriLoss.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtUnabAgriLoss, "Less : Unabsorbed agricultural loss ")
        '
        'txtAgriReceipts
        '
        Me.txtAgriReceipts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAgriReceipts.Location = New System.Drawing.Point(520, 38)
        Me.txtAgriReceipts.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAgriReceipts.Name = "txtAgriReceipts"
        Me.txtAgriReceipts.Size = New System.Drawing.Size(161, 26)
        Me.txtAgriReceipts.TabIndex = 32
        Me.txtAgriReceipts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAgriExpenses
        '
        Me.txtAgriExpenses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAgriExpenses.Location = New System.Drawing.Point(520, 69)
        Me.txtAgriExpenses.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAgriExpenses.Name = "txtAgriExpenses"
        Me.txtAgriExpenses.Size = New System.Drawing.Size(161, 26)
        Me.txtAgriExpenses.TabIndex = 33
        Me.txtAgriExpenses.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(329, 43)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(117, 20)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "Gross Receipt"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(329, 71)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(134, 20)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "Less : Expenses"
        '
        'grbRebate
        '
        Me.grbRebate.Controls.Add(Me.sprRebate)
        Me.grbRebate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbRebate.Location = New System.Drawing.Point(837, 260)
        Me.grbRebate.Margin = New System.Windows.Forms.Padding(4)
        Me.grbRebate.Name = "grbRebate"
        Me.grbRebate.Padding = New System.Windows.Forms.Padding(4)
        Me.grbRebate.Size = New System.Drawing.Size(56, 37)
        Me.grbRebate.TabIndex = 87
        Me.grbRebate.TabStop = False
        Me.grbRebate.Text = "Rebate Details"
        Me.grbRebate.Visible = False
        '
        'sprRebate
        '
        Me.sprRebate.About = "3.0.2004.2005"
        Me.sprRebate.AccessibleDescription = "sprRebate, Sheet1, Row 0, Column 0, "
        Me.sprRebate.BackColor = System.Drawing.Color.Transparent
        Me.sprRebate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprRebate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRebate.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprRebate.Location = New System.Drawing.Point(8, 25)
        Me.sprRebate.Margin = New System.Windows.Forms.Padding(4)
        Me.sprRebate.Name = "sprRebate"
        Me.sprRebate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprRebate.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRebate_Sheet1})
        Me.sprRebate.Size = New System.Drawing.Size(314, 82)
        Me.sprRebate.TabIndex = 5
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprRebate.TextTipAppearance = TipAppearance5
        Me.sprRebate.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprRebate.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprRebate_Sheet1
        '
        Me.sprRebate_Sheet1.Reset()
        Me.sprRebate_Sheet1.SheetName = "Sheet1"
        Me.sprRebate_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprRebate_Sheet1.ColumnCount = 2
        Me.sprRebate_Sheet1.RowCount = 2
        Me.sprRebate_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Section"
        Me.sprRebate_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprRebate_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRebate_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprRebate_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Editable = True
        ComboBoxCellType3.Items = New String() {"87A", "86"}
        Me.sprRebate_Sheet1.Columns.Get(0).CellType = ComboBoxCellType3
        Me.sprRebate_Sheet1.Columns.Get(0).Label = "Section"
        Me.sprRebate_Sheet1.Columns.Get(0).Width = 66.0!
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = -99999999999999.0R
        NumberCellType21.ShowSeparator = True
        Me.sprRebate_Sheet1.Columns.Get(1).CellType = NumberCellType21
        Me.sprRebate_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprRebate_Sheet1.Columns.Get(1).Width = 115.0!
        Me.sprRebate_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprRebate_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprRebate_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRebate_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprRebate_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRebate_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprRebate_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbInterest
        '
        Me.grbInterest.Controls.Add(Me.lnk234F)
        Me.grbInterest.Controls.Add(Me.chk234F)
        Me.grbInterest.Controls.Add(Me.txt234FUser)
        Me.grbInterest.Controls.Add(Me.txt234F)
        Me.grbInterest.Controls.Add(Me.Label56)
        Me.grbInterest.Controls.Add(Me.Label23)
        Me.grbInterest.Controls.Add(Me.chk234C)
        Me.grbInterest.Controls.Add(Me.chk234B)
        Me.grbInterest.Controls.Add(Me.chk234A)
        Me.grbInterest.Controls.Add(Me.btn234A)
        Me.grbInterest.Controls.Add(Me.btn234B)
        Me.grbInterest.Controls.Add(Me.btn234C)
        Me.grbInterest.Controls.Add(Me.txt234CUser)
        Me.grbInterest.Controls.Add(Me.txt234BUser)
        Me.grbInterest.Controls.Add(Me.txt234AUser)
        Me.grbInterest.Controls.Add(Me.txt234C)
        Me.grbInterest.Controls.Add(Me.txt234B)
        Me.grbInterest.Controls.Add(Me.txt234A)
        Me.grbInterest.Controls.Add(Me.Label20)
        Me.grbInterest.Controls.Add(Me.Label19)
        Me.grbInterest.Controls.Add(Me.Label18)
        Me.grbInterest.Location = New System.Drawing.Point(527, 555)
        Me.grbInterest.Margin = New System.Windows.Forms.Padding(4)
        Me.grbInterest.Name = "grbInterest"
        Me.grbInterest.Padding = New System.Windows.Forms.Padding(4)
        Me.grbInterest.Size = New System.Drawing.Size(368, 159)
        Me.grbInterest.TabIndex = 61
        Me.grbInterest.TabStop = False
        Me.grbInterest.Text = "Interest u/s"
        Me.grbInterest.Visible = False
        '
        'lnk234F
        '
        Me.lnk234F.AutoSize = True
        Me.lnk234F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnk234F.Location = New System.Drawing.Point(313, 139)
        Me.lnk234F.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnk234F.Name = "lnk234F"
        Me.lnk234F.Size = New System.Drawing.Size(44, 17)
        Me.lnk234F.TabIndex = 113
        Me.lnk234F.TabStop = True
        Me.lnk234F.Text = "234F"
        '
        'chk234F
        '
        Me.chk234F.AutoSize = True
        Me.chk234F.Location = New System.Drawing.Point(69, 135)
        Me.chk234F.Margin = New System.Windows.Forms.Padding(4)
        Me.chk234F.Name = "chk234F"
        Me.chk234F.Size = New System.Drawing.Size(18, 17)
        Me.chk234F.TabIndex = 112
        Me.chk234F.UseVisualStyleBackColor = True
        Me.chk234F.Visible = False
        '
        'txt234FUser
        '
        Me.txt234FUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt234FUser.Enabled = False
        Me.txt234FUser.Location = New System.Drawing.Point(93, 132)
        Me.txt234FUser.Margin = New System.Windows.Forms.Padding(4)
        Me.txt234FUser.Name = "txt234FUser"
        Me.txt234FUser.Size = New System.Drawing.Size(102, 22)
        Me.txt234FUser.TabIndex = 110
        Me.txt234FUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt234FUser.Visible = False
        '
        'txt234F
        '
        Me.txt234F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt234F.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt234F.Location = New System.Drawing.Point(204, 132)
        Me.txt234F.Margin = New System.Windows.Forms.Padding(4)
        Me.txt234F.Name = "txt234F"
        Me.txt234F.ReadOnly = True
        Me.txt234F.Size = New System.Drawing.Size(102, 24)
        Me.txt234F.TabIndex = 109
        Me.txt234F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt234F.Visible = False
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(8, 133)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(46, 20)
        Me.Label56.TabIndex = 108
        Me.Label56.Text = "234F"
        Me.Label56.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(19, 21)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(175, 17)
        Me.Label23.TabIndex = 107
        Me.Label23.Text = "Check for User Calculation"
        '
        'chk234C
        '
        Me.chk234C.AutoSize = True
        Me.chk234C.Location = New System.Drawing.Point(69, 106)
        Me.chk234C.Margin = New System.Windows.Forms.Padding(4)
        Me.chk234C.Name = "chk234C"
        Me.chk234C.Size = New System.Drawing.Size(18, 17)
        Me.chk234C.TabIndex = 106
        Me.chk234C.UseVisualStyleBackColor = True
        '
        'chk234B
        '
        Me.chk234B.AutoSize = True
        Me.chk234B.Location = New System.Drawing.Point(69, 75)
        Me.chk234B.Margin = New System.Windows.Forms.Padding(4)
        Me.chk234B.Name = "chk234B"
        Me.chk234B.Size = New System.Drawing.Size(18, 17)
        Me.chk234B.TabIndex = 105
        Me.chk234B.UseVisualStyleBackColor = True
        '
        'chk234A
        '
        Me.chk234A.AutoSize = True
        Me.chk234A.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    End Sub
End Class
