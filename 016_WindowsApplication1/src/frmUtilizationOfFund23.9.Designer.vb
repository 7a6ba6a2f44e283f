Partial Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund23))
        Dim TipAppearance11 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance12 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance13 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType10 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.TabPage5.Controls.Add(Me.cboCG)
        Me.TabPage5.Controls.Add(Me.cboOS)
        Me.TabPage5.Controls.Add(Me.cboHP)
        Me.TabPage5.Controls.Add(Me.btnSchIE)
        Me.TabPage5.Controls.Add(Me.Label394)
        Me.TabPage5.Controls.Add(Me.sprSchduleIE4)
        Me.TabPage5.Controls.Add(Me.sprSchduleIE3)
        Me.TabPage5.Controls.Add(Me.txtIE2IncomeFromOS)
        Me.TabPage5.Controls.Add(Me.txtIE2TotRcptVoluntaryContr)
        Me.TabPage5.Controls.Add(Me.txtIE2AppIncTwrdsObjInstn)
        Me.TabPage5.Controls.Add(Me.txtIE2AccmltnOfInc)
        Me.TabPage5.Controls.Add(Me.txtIE2IncomeFromHP)
        Me.TabPage5.Controls.Add(Me.txtIE2IncomeFromBP)
        Me.TabPage5.Controls.Add(Me.txtIE2IncomeFromCG)
        Me.TabPage5.Controls.Add(Me.txtTotRcptVoluntaryContr)
        Me.TabPage5.Controls.Add(Me.txtAppIncTwrdsObjInstn)
        Me.TabPage5.Controls.Add(Me.txtAccmltnOfInc)
        Me.TabPage5.Controls.Add(Me.Label716)
        Me.TabPage5.Controls.Add(Me.cboIE2AnyIncomeTaxable)
        Me.TabPage5.Controls.Add(Me.Label395)
        Me.TabPage5.Controls.Add(Me.Label722)
        Me.TabPage5.Controls.Add(Me.Label721)
        Me.TabPage5.Controls.Add(Me.Label720)
        Me.TabPage5.Controls.Add(Me.Label719)
        Me.TabPage5.Controls.Add(Me.Label718)
        Me.TabPage5.Controls.Add(Me.Label714)
        Me.TabPage5.Controls.Add(Me.Label713)
        Me.TabPage5.Controls.Add(Me.Label712)
        Me.TabPage5.Controls.Add(Me.Label90)
        Me.TabPage5.Controls.Add(Me.Label92)
        Me.TabPage5.Controls.Add(Me.Label672)
        Me.TabPage5.Controls.Add(Me.Label671)
        Me.TabPage5.Location = New System.Drawing.Point(124, 4)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1693, 1008)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Schedule IE"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'cboBP
        '
        Me.cboBP.FormattingEnabled = True
        Me.cboBP.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboBP.Location = New System.Drawing.Point(728, 370)
        Me.cboBP.Margin = New System.Windows.Forms.Padding(4)
        Me.cboBP.Name = "cboBP"
        Me.cboBP.Size = New System.Drawing.Size(160, 28)
        Me.cboBP.TabIndex = 376
        '
        'cboCG
        '
        Me.cboCG.FormattingEnabled = True
        Me.cboCG.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboCG.Location = New System.Drawing.Point(728, 402)
        Me.cboCG.Margin = New System.Windows.Forms.Padding(4)
        Me.cboCG.Name = "cboCG"
        Me.cboCG.Size = New System.Drawing.Size(160, 28)
        Me.cboCG.TabIndex = 375
        '
        'cboOS
        '
        Me.cboOS.FormattingEnabled = True
        Me.cboOS.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboOS.Location = New System.Drawing.Point(728, 435)
        Me.cboOS.Margin = New System.Windows.Forms.Padding(4)
        Me.cboOS.Name = "cboOS"
        Me.cboOS.Size = New System.Drawing.Size(160, 28)
        Me.cboOS.TabIndex = 374
        '
        'cboHP
        '
        Me.cboHP.FormattingEnabled = True
        Me.cboHP.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboHP.Location = New System.Drawing.Point(728, 336)
        Me.cboHP.Margin = New System.Windows.Forms.Padding(4)
        Me.cboHP.Name = "cboHP"
        Me.cboHP.Size = New System.Drawing.Size(160, 28)
        Me.cboHP.TabIndex = 373
        '
        'Label394
        '
        Me.Label394.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label394.ForeColor = System.Drawing.Color.Black
        Me.Label394.Location = New System.Drawing.Point(7, 708)
        Me.Label394.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label394.Name = "Label394"
        Me.Label394.Size = New System.Drawing.Size(1313, 42)
        Me.Label394.TabIndex = 372
        Me.Label394.Text = "Schedule IE-4    Income & Expenditure statement (applicable for assessees cl" & _
    "aiming exemption under sections 10(23C)(iiiad) or 10(23C)(iiiae)( (please fill up" & _
    " separate schedule for each institution)"
        '
        'sprSchduleIE4
        '
        Me.sprSchduleIE4.About = "3.0.2004.2005"
        Me.sprSchduleIE4.AccessibleDescription = "sprSchduleIE4, Sheet1, Row 0, Column 0, "
        Me.sprSchduleIE4.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchduleIE4.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchduleIE4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSchduleIE4.EditModeReplace = True
        Me.sprSchduleIE4.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchduleIE4.Location = New System.Drawing.Point(9, 753)
        Me.sprSchduleIE4.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchduleIE4.Name = "sprSchduleIE4"
        Me.sprSchduleIE4.RetainSelectionBlock = False
        Me.sprSchduleIE4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchduleIE4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchduleIE4_Sheet1})
        Me.sprSchduleIE4.Size = New System.Drawing.Size(1274, 192)
        Me.sprSchduleIE4.TabIndex = 13
        Me.sprSchduleIE4.TabStripRatio = 0.6R
        TipAppearance11.BackColor = System.Drawing.SystemColors.Info
        TipAppearance11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance11.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchduleIE4.TextTipAppearance = TipAppearance11
        Me.sprSchduleIE4.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchduleIE4.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSchduleIE4_Sheet1
        '
        Me.sprSchduleIE4_Sheet1.Reset()
        Me.sprSchduleIE4_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSchduleIE4_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchduleIE4_Sheet1.ColumnCount = 11
        Me.sprSchduleIE4_Sheet1.ColumnHeader.RowCount = 2
        Me.sprSchduleIE4_Sheet1.RowCount = 2
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Objective of the institution"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 7
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Addresses where activity is carrying out"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 8).RowSpan = 2
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Gross Annual receipts"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 9).RowSpan = 2
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Amount applied for objective"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 10).RowSpan = 2
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Balance accumulated"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Flat/Door/Block No."
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Name of Premises/Building/Village"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "Road/Street/Post Office"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Area/locality"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "Town/City/District"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "State"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "Pin code"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprSchduleIE4_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE4_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Rows.Get(1).Height = 41.0!
        Me.sprSchduleIE4_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType4.ItemData = New String() {"EDU", "MED"}
        ComboBoxCellType4.Items = New String() {"Education", "Medical"}
        Me.sprSchduleIE4_Sheet1.Columns.Get(0).CellType = ComboBoxCellType4
        Me.sprSchduleIE4_Sheet1.Columns.Get(0).Width = 177.0!
        Me.sprSchduleIE4_Sheet1.Columns.Get(1).CellType = TextCellType8
        Me.sprSchduleIE4_Sheet1.Columns.Get(1).Label = "Flat/Door/Block No."
        Me.sprSchduleIE4_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprSchduleIE4_Sheet1.Columns.Get(2).CellType = TextCellType9
        Me.sprSchduleIE4_Sheet1.Columns.Get(2).Label = "Name of Premises/Building/Village"
        Me.sprSchduleIE4_Sheet1.Columns.Get(2).Width = 174.0!
        Me.sprSchduleIE4_Sheet1.Columns.Get(3).CellType = TextCellType10
        Me.sprSchduleIE4_Sheet1.Columns.Get(3).Label = "Road/Street/Post Office"
        Me.sprSchduleIE4_Sheet1.Columns.Get(3).Width = 134.0!
        Me.sprSchduleIE4_Sheet1.Columns.Get(4).CellType = TextCellType11
        Me.sprSchduleIE4_Sheet1.Columns.Get(4).Label = "Area/locality"
        Me.sprSchduleIE4_Sheet1.Columns.Get(4).Width = 90.0!
        Me.sprSchduleIE4_Sheet1.Columns.Get(5).CellType = TextCellType12
        Me.sprSchduleIE4_Sheet1.Columns.Get(5).Label = "Town/City/District"
        Me.sprSchduleIE4_Sheet1.Columns.Get(5).Width = 122.0!
        TextCellType13.MaxLength = 6
        Me.sprSchduleIE4_Sheet1.Columns.Get(7).CellType = TextCellType13
        Me.sprSchduleIE4_Sheet1.Columns.Get(7).Label = "Pin code"
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -10000000000000.0R
        Me.sprSchduleIE4_Sheet1.Columns.Get(8).CellType = NumberCellType10
        Me.sprSchduleIE4_Sheet1.Columns.Get(8).Width = 111.0!
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -10000000000000.0R
        Me.sprSchduleIE4_Sheet1.Columns.Get(9).CellType = NumberCellType11
        Me.sprSchduleIE4_Sheet1.Columns.Get(9).Width = 91.0!
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = -10000000000000.0R
        Me.sprSchduleIE4_Sheet1.Columns.Get(10).CellType = NumberCellType12
        Me.sprSchduleIE4_Sheet1.Columns.Get(10).Width = 108.0!
        Me.sprSchduleIE4_Sheet1.DefaultStyleName = "Text407"
        Me.sprSchduleIE4_Sheet1.Protect = False
        Me.sprSchduleIE4_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSchduleIE4_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprSchduleIE4_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE4_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchduleIE4_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE4_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchduleIE4_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprSchduleIE3
        '
        Me.sprSchduleIE3.About = "3.0.2004.2005"
        Me.sprSchduleIE3.AccessibleDescription = "sprSchduleIE3, Sheet1, Row 0, Column 0, "
        Me.sprSchduleIE3.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchduleIE3.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchduleIE3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSchduleIE3.EditModeReplace = True
        Me.sprSchduleIE3.Location = New System.Drawing.Point(9, 508)
        Me.sprSchduleIE3.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchduleIE3.Name = "sprSchduleIE3"
        Me.sprSchduleIE3.RetainSelectionBlock = False
        Me.sprSchduleIE3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchduleIE3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchduleIE3_Sheet1})
        Me.sprSchduleIE3.Size = New System.Drawing.Size(1274, 192)
        Me.sprSchduleIE3.TabIndex = 12
        Me.sprSchduleIE3.TabStripRatio = 0.6R
        TipAppearance12.BackColor = System.Drawing.SystemColors.Info
        TipAppearance12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance12.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchduleIE3.TextTipAppearance = TipAppearance12
        Me.sprSchduleIE3.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchduleIE3.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSchduleIE3_Sheet1
        '
        Me.sprSchduleIE3_Sheet1.Reset()
        Me.sprSchduleIE3_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSchduleIE3_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchduleIE3_Sheet1.ColumnCount = 12
        Me.sprSchduleIE3_Sheet1.ColumnHeader.RowCount = 2
        Me.sprSchduleIE3_Sheet1.RowCount = 2
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Objective of the institution"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 7
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Addresses where activity is carrying out"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 8).RowSpan = 2
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Total  receipts including any voluntary contribution"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 9).RowSpan = 2
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Government Grants out of Sl no 3 above"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 10).RowSpan = 2
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Amount applied for objective"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 11).RowSpan = 2
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Balance accumulated"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Flat/Door/Block No."
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Name of Premises/Building/Village"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "Road/Street/Post Office"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Area/locality"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "Town/City/District"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "State"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "Pin code"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprSchduleIE3_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE3_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Rows.Get(1).Height = 41.0!
        Me.sprSchduleIE3_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType5.ItemData = New String() {"EDU", "MED"}
        ComboBoxCellType5.Items = New String() {"Education", "Medical"}
        Me.sprSchduleIE3_Sheet1.Columns.Get(0).CellType = ComboBoxCellType5
        Me.sprSchduleIE3_Sheet1.Columns.Get(0).Width = 177.0!
        Me.sprSchduleIE3_Sheet1.Columns.Get(1).CellType = TextCellType14
        Me.sprSchduleIE3_Sheet1.Columns.Get(1).Label = "Flat/Door/Block No."
        Me.sprSchduleIE3_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprSchduleIE3_Sheet1.Columns.Get(2).CellType = TextCellType15
        Me.sprSchduleIE3_Sheet1.Columns.Get(2).Label = "Name of Premises/Building/Village"
        Me.sprSchduleIE3_Sheet1.Columns.Get(2).Width = 174.0!
        Me.sprSchduleIE3_Sheet1.Columns.Get(3).CellType = TextCellType16
        Me.sprSchduleIE3_Sheet1.Columns.Get(3).Label = "Road/Street/Post Office"
        Me.sprSchduleIE3_Sheet1.Columns.Get(3).Width = 134.0!
        Me.sprSchduleIE3_Sheet1.Columns.Get(4).CellType = TextCellType17
        Me.sprSchduleIE3_Sheet1.Columns.Get(4).Label = "Area/locality"
        Me.sprSchduleIE3_Sheet1.Columns.Get(4).Width = 90.0!
        Me.sprSchduleIE3_Sheet1.Columns.Get(5).CellType = TextCellType18
        Me.sprSchduleIE3_Sheet1.Columns.Get(5).Label = "Town/City/District"
        Me.sprSchduleIE3_Sheet1.Columns.Get(5).Width = 122.0!
        TextCellType19.MaxLength = 6
        Me.sprSchduleIE3_Sheet1.Columns.Get(7).CellType = TextCellType19
        Me.sprSchduleIE3_Sheet1.Columns.Get(7).Label = "Pin code"
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = -10000000000000.0R
        Me.sprSchduleIE3_Sheet1.Columns.Get(8).CellType = NumberCellType13
        Me.sprSchduleIE3_Sheet1.Columns.Get(8).Width = 111.0!
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -10000000000000.0R
        Me.sprSchduleIE3_Sheet1.Columns.Get(9).CellType = NumberCellType14
        Me.sprSchduleIE3_Sheet1.Columns.Get(9).Width = 94.0!
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -10000000000000.0R
        Me.sprSchduleIE3_Sheet1.Columns.Get(10).CellType = NumberCellType15
        Me.sprSchduleIE3_Sheet1.Columns.Get(10).Width = 91.0!
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = -10000000000000.0R
        Me.sprSchduleIE3_Sheet1.Columns.Get(11).CellType = NumberCellType16
        Me.sprSchduleIE3_Sheet1.Columns.Get(11).Width = 108.0!
        Me.sprSchduleIE3_Sheet1.DefaultStyleName = "Text407"
        Me.sprSchduleIE3_Sheet1.Protect = False
        Me.sprSchduleIE3_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSchduleIE3_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprSchduleIE3_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE3_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchduleIE3_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE3_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchduleIE3_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtIE2IncomeFromOS
        '
        Me.txtIE2IncomeFromOS.Location = New System.Drawing.Point(896, 437)
        Me.txtIE2IncomeFromOS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2IncomeFromOS.Name = "txtIE2IncomeFromOS"
        Me.txtIE2IncomeFromOS.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2IncomeFromOS.TabIndex = 10
        Me.txtIE2IncomeFromOS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIE2TotRcptVoluntaryContr
        '
        Me.txtIE2TotRcptVoluntaryContr.Location = New System.Drawing.Point(896, 214)
        Me.txtIE2TotRcptVoluntaryContr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2TotRcptVoluntaryContr.Name = "txtIE2TotRcptVoluntaryContr"
        Me.txtIE2TotRcptVoluntaryContr.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2TotRcptVoluntaryContr.TabIndex = 3
        Me.txtIE2TotRcptVoluntaryContr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIE2AppIncTwrdsObjInstn
        '
        Me.txtIE2AppIncTwrdsObjInstn.Location = New System.Drawing.Point(896, 244)
        Me.txtIE2AppIncTwrdsObjInstn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2AppIncTwrdsObjInstn.Name = "txtIE2AppIncTwrdsObjInstn"
        Me.txtIE2AppIncTwrdsObjInstn.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2AppIncTwrdsObjInstn.TabIndex = 4
        Me.txtIE2AppIncTwrdsObjInstn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIE2AccmltnOfInc
        '
        Me.txtIE2AccmltnOfInc.Location = New System.Drawing.Point(896, 274)
        Me.txtIE2AccmltnOfInc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2AccmltnOfInc.Name = "txtIE2AccmltnOfInc"
        Me.txtIE2AccmltnOfInc.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2AccmltnOfInc.TabIndex = 5
        Me.txtIE2AccmltnOfInc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIE2IncomeFromHP
        '
        Me.txtIE2IncomeFromHP.Location = New System.Drawing.Point(896, 338)
        Me.txtIE2IncomeFromHP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2IncomeFromHP.Name = "txtIE2IncomeFromHP"
        Me.txtIE2IncomeFromHP.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2IncomeFromHP.TabIndex = 7
        Me.txtIE2IncomeFromHP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIE2IncomeFromBP
        '
        Me.txtIE2IncomeFromBP.Location = New System.Drawing.Point(896, 372)
        Me.txtIE2IncomeFromBP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2IncomeFromBP.Name = "txtIE2IncomeFromBP"
        Me.txtIE2IncomeFromBP.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2IncomeFromBP.TabIndex = 8
        Me.txtIE2IncomeFromBP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIE2IncomeFromCG
        '
        Me.txtIE2IncomeFromCG.Location = New System.Drawing.Point(896, 402)
        Me.txtIE2IncomeFromCG.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2IncomeFromCG.Name = "txtIE2IncomeFromCG"
        Me.txtIE2IncomeFromCG.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2IncomeFromCG.TabIndex = 9
        Me.txtIE2IncomeFromCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotRcptVoluntaryContr
        '
        Me.txtTotRcptVoluntaryContr.Location = New System.Drawing.Point(896, 59)
        Me.txtTotRcptVoluntaryContr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotRcptVoluntaryContr.Name = "txtTotRcptVoluntaryContr"
        Me.txtTotRcptVoluntaryContr.Size = New System.Drawing.Size(159, 26)
        Me.txtTotRcptVoluntaryContr.TabIndex = 0
        Me.txtTotRcptVoluntaryContr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAppIncTwrdsObjInstn
        '
        Me.txtAppIncTwrdsObjInstn.Location = New System.Drawing.Point(896, 94)
        Me.txtAppIncTwrdsObjInstn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAppIncTwrdsObjInstn.Name = "txtAppIncTwrdsObjInstn"
        Me.txtAppIncTwrdsObjInstn.Size = New System.Drawing.Size(159, 26)
        Me.txtAppIncTwrdsObjInstn.TabIndex = 1
        Me.txtAppIncTwrdsObjInstn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccmltnOfInc
        '
        Me.txtAccmltnOfInc.Location = New System.Drawing.Point(896, 130)
        Me.txtAccmltnOfInc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccmltnOfInc.Name = "txtAccmltnOfInc"
        Me.txtAccmltnOfInc.Size = New System.Drawing.Size(159, 26)
        Me.txtAccmltnOfInc.TabIndex = 2
        Me.txtAccmltnOfInc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label716
        '
        Me.Label716.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label716.ForeColor = System.Drawing.Color.Black
        Me.Label716.Location = New System.Drawing.Point(11, 468)
        Me.Label716.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label716.Name = "Label716"
        Me.Label716.Size = New System.Drawing.Size(983, 42)
        Me.Label716.TabIndex = 369
        Me.Label716.Text = "Schedule IE-3  Income and Expenditure statement (applicable for assessees claimin" & _
    "g exemption under sections 10(23C)(iiiab) or 10(23C)(iiiac) (please fill up sepa" & _
    "rate schedule for each institution)"
        '
        'cboIE2AnyIncomeTaxable
        '
        Me.cboIE2AnyIncomeTaxable.FormattingEnabled = True
        Me.cboIE2AnyIncomeTaxable.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIE2AnyIncomeTaxable.Location = New System.Drawing.Point(896, 308)
        Me.cboIE2AnyIncomeTaxable.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIE2AnyIncomeTaxable.Name = "cboIE2AnyIncomeTaxable"
        Me.cboIE2AnyIncomeTaxable.Size = New System.Drawing.Size(160, 28)
        Me.cboIE2AnyIncomeTaxable.TabIndex = 6
        '
        'Label395
        '
        Me.Label395.AutoSize = True
        Me.Label395.Location = New System.Drawing.Point(87, 442)
        Me.Label395.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label395.Name = "Label395"
        Me.Label395.Size = New System.Drawing.Size(446, 20)
        Me.Label395.TabIndex = 366
        Me.Label395.Text = "Income from Other Source (If Yes,Please fill Schedule OS)"
        '
        'Label722
        '
        Me.Label722.AutoSize = True
        Me.Label722.Location = New System.Drawing.Point(80, 214)
        Me.Label722.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label722.Name = "Label722"
        Me.Label722.Size = New System.Drawing.Size(377, 20)
        Me.Label722.TabIndex = 356
        Me.Label722.Text = "Total receipts including any voluntary contribution"
        '
        'Label721
        '
        Me.Label721.AutoSize = True
        Me.Label721.Location = New System.Drawing.Point(84, 245)
        Me.Label721.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label721.Name = "Label721"
        Me.Label721.Size = New System.Drawing.Size(407, 20)
        Me.Label721.TabIndex = 355
        Me.Label721.Text = "Application of income towards object of the institution"
        '
        'Label720
        '
        Me.Label720.AutoSize = True
        Me.Label720.Location = New System.Drawing.Point(84, 281)
        Me.Label720.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label720.Name = "Label720"
        Me.Label720.Size = New System.Drawing.Size(188, 20)
        Me.Label720.TabIndex = 354
        Me.Label720.Text = "Accumulation of income"
        '
        'Label719
        '
        Me.Label719.AutoSize = True
        Me.Label719.Location = New System.Drawing.Point(80, 315)
        Me.Label719.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label719.Name = "Label719"
        Me.Label719.Size = New System.Drawing.Size(677, 20)
        Me.Label719.TabIndex = 353
        Me.Label719.Text = "Do you have any income which is taxable? If Yes Please provide details of taxable" & _
    " income"
        '
        'Label718
        '
        Me.Label718.AutoSize = True
        Me.Label718.Location = New System.Drawing.Point(84, 346)
        Me.Label718.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label718.Name = "Label718"
        Me.Label718.Size = New System.Drawing.Size(463, 20)
        Me.Label718.TabIndex = 352
        Me.Label718.Text = "Income from House Property (If Yes,Please fill Schedule HP)"
        '
        'Label714
        '
        Me.Label714.AutoSize = True
        Me.Label714.Location = New System.Drawing.Point(87, 407)
        Me.Label714.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label714.Name = "Label714"
        Me.Label714.Size = New System.Drawing.Size(444, 20)
        Me.Label714.TabIndex = 351
        Me.Label714.Text = "Income from Capital gains (If Yes,Please fill Schedule CG)"
        '
        'Label713
        '
        Me.Label713.AutoSize = True
        Me.Label713.Location = New System.Drawing.Point(84, 375)
        Me.Label713.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label713.Name = "Label713"
        Me.Label713.Size = New System.Drawing.Size(520, 20)
        Me.Label713.TabIndex = 350
        Me.Label713.Text = "Income from Business or Profession (If Yes,Please fill Schedule BP)"
        '
        'Label712
        '
        Me.Label712.AutoSize = True
        Me.Label712.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label712.ForeColor = System.Drawing.Color.Black
        Me.Label712.Location = New System.Drawing.Point(11, 180)
        Me.Label712.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label712.Name = "Label712"
        Me.Label712.Size = New System.Drawing.Size(977, 18)
        Me.Label712.TabIndex = 349
        Me.Label712.Text = "Schedule IE-2  Income and Expenditure statement (Applicable for assessees claimin" & _
    "g exemption under sections 10(23A), 10(24) )"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(84, 101)
        Me.Label90.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(407, 20)
        Me.Label90.TabIndex = 348
        Me.Label90.Text = "Application of income towards object of the institution"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(87, 134)
        Me.Label92.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(188, 20)
        Me.Label92.TabIndex = 347
        Me.Label92.Text = "Accumulation of income"
        '
        'Label672
        '
        Me.Label672.AutoSize = True
        Me.Label672.Location = New System.Drawing.Point(84, 66)
        Me.Label672.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label672.Name = "Label672"
        Me.Label672.Size = New System.Drawing.Size(377, 20)
        Me.Label672.TabIndex = 346
        Me.Label672.Text = "Total receipts including any voluntary contribution"
        '
        'Label671
        '
        Me.Label671.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label671.ForeColor = System.Drawing.Color.Black
        Me.Label671.Location = New System.Drawing.Point(11, 12)
        Me.Label671.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label671.Name = "Label671"
        Me.Label671.Size = New System.Drawing.Size(1223, 39)
        Me.Label671.TabIndex = 345
        Me.Label671.Text = resources.GetString("Label671.Text")
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.pnl115TD)
        Me.TabPage4.Location = New System.Drawing.Point(124, 4)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1693, 1008)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Schedule ET, LA"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'pnl115TD
        '
        Me.pnl115TD.AutoScroll = True
        Me.pnl115TD.Controls.Add(Me.btnET1)
        Me.pnl115TD.Controls.Add(Me.sprET)
        Me.pnl115TD.Controls.Add(Me.Label63)
        Me.pnl115TD.Controls.Add(Me.Label62)
        Me.pnl115TD.Controls.Add(Me.sprSchLA)
        Me.pnl115TD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl115TD.Location = New System.Drawing.Point(0, 0)
        Me.pnl115TD.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl115TD.Name = "pnl115TD"
        Me.pnl115TD.Size = New System.Drawing.Size(1693, 1008)
        Me.pnl115TD.TabIndex = 6
        '
        'btnET1
        '
        Me.btnET1.BackColor = System.Drawing.Color.LightGray
        Me.btnET1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnET1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnET1.Location = New System.Drawing.Point(731, 13)
        Me.btnET1.Margin = New System.Windows.Forms.Padding(4)
        Me.btnET1.Name = "btnET1"
        Me.btnET1.Size = New System.Drawing.Size(127, 31)
        Me.btnET1.TabIndex = 72
        Me.btnET1.Text = "&Close"
        Me.btnET1.UseVisualStyleBackColor = False
        '
        'sprET
        '
        Me.sprET.About = "3.0.2004.2005"
        Me.sprET.AccessibleDescription = "sprET, Sheet1, Row 0, Column 0, Whether books of account were maintained?"
        Me.sprET.BackColor = System.Drawing.Color.Transparent
        Me.sprET.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprET.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprET.EditModeReplace = True
        Me.sprET.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprET.Location = New System.Drawing.Point(15, 49)
        Me.sprET.Margin = New System.Windows.Forms.Padding(4)
        Me.sprET.Name = "sprET"
        Me.sprET.RetainSelectionBlock = False
        Me.sprET.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprET.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprET_Sheet1})
        Me.sprET.Size = New System.Drawing.Size(1218, 503)
        Me.sprET.TabIndex = 64
        Me.sprET.TabStripRatio = 0.6R
        TipAppearance13.BackColor = System.Drawing.SystemColors.Info
        TipAppearance13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance13.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprET.TextTipAppearance = TipAppearance13
        Me.sprET.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprET.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprET_Sheet1
        '
        Me.sprET_Sheet1.Reset()
        Me.sprET_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprET_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprET_Sheet1.ColumnCount = 3
        Me.sprET_Sheet1.RowCount = 15
        Me.sprET_Sheet1.Cells.Get(0, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(0, 0).Value = "Whether books of account were maintained?"
        TextCellType21.Multiline = True
        TextCellType21.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(0, 1).CellType = TextCellType21
        Me.sprET_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(0, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(0, 1).Value = "Whether books of account were maintained ?"
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Editable = True
        ComboBoxCellType6.Items = New String() {"Yes", "No"}
        Me.sprET_Sheet1.Cells.Get(0, 2).CellType = ComboBoxCellType6
        TextCellType22.Multiline = True
        TextCellType22.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(1, 0).CellType = TextCellType22
        Me.sprET_Sheet1.Cells.Get(1, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(1, 0).Value = "Whether record of each voluntary contribution (including name, address and PAN of " & _
    "the person who has made such contribution along with the mode of contribution) w" & _
    "ere maintained?"
        TextCellType23.Multiline = True
        TextCellType23.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(1, 1).CellType = TextCellType23
        Me.sprET_Sheet1.Cells.Get(1, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(1, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(1, 1).Value = "Whether record of each voluntary contribution (including name, address and PAN of " & _
    "the person who has made such contribution along with the mode of contribution) w" & _
    "ere maintained?"
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.Items = New String() {"Yes", "No"}
        Me.sprET_Sheet1.Cells.Get(1, 2).CellType = ComboBoxCellType7
        TextCellType24.Multiline = True
        TextCellType24.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(2, 0).CellType = TextCellType24
        Me.sprET_Sheet1.Cells.Get(2, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(2, 0).Value = "Whether record of each person (including name, address and PAN of such person) to " & _
    "whom voluntary contribution has been distributed was maintained?"
        TextCellType25.Multiline = True
        TextCellType25.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(2, 1).CellType = TextCellType25
        Me.sprET_Sheet1.Cells.Get(2, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(2, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(2, 1).Value = "Whether record of each person (including name, address and PAN of such person) to " & _
    "whom voluntary contribution has been distributed was maintained?"
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.Items = New String() {"Yes", "No"}
        Me.sprET_Sheet1.Cells.Get(2, 2).CellType = ComboBoxCellType8
        Me.sprET_Sheet1.Cells.Get(3, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(3, 0).Value = "Whether the accounts have been audited?"
        Me.sprET_Sheet1.Cells.Get(3, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(3, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(3, 1).Value = "Whether the accounts have been audited?"
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType9.Items = New String() {"Yes", "No"}
        Me.sprET_Sheet1.Cells.Get(3, 2).CellType = ComboBoxCellType9
        Me.sprET_Sheet1.Cells.Get(4, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(4, 0).Value = "If yes, date of audit (DD/MM/YYYY)"
        TextCellType26.Multiline = True
        TextCellType26.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(4, 1).CellType = TextCellType26
        Me.sprET_Sheet1.Cells.Get(4, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(4, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(4, 1).Value = "If yes, date of audit (DD/MM/YYYY)"
        DateTimeCellType2.Calendar = CType(resources.GetObject("DateTimeCellType2.Calendar"), System.Globalization.Calendar)
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2023, 3, 23, 11, 12, 38, 681)
        DateTimeCellType2.TimeDefault = New Date(2023, 3, 23, 11, 12, 38, 681)
        Me.sprET_Sheet1.Cells.Get(4, 2).CellType = DateTimeCellType2
        TextCellType27.MaxLength = 500
        TextCellType27.Multiline = True
        TextCellType27.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(5, 0).CellType = TextCellType27
        Me.sprET_Sheet1.Cells.Get(5, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(5, 0).Value = "Whether the report as per rule 17CA(14) furnished to the Commissioner of Income-ta" & _
    "x or Director of Income-tax?"
        TextCellType28.Multiline = True
        TextCellType28.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(5, 1).CellType = TextCellType28
        Me.sprET_Sheet1.Cells.Get(5, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(5, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(5, 1).Value = "Whether the report as per rule 17CA(14) furnished to the Commissioner of Income-ta" & _
    "x or Director of Income-tax?"
        ComboBoxCellType10.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType10.Items = New String() {"Yes", "No"}
        Me.sprET_Sheet1.Cells.Get(5, 2).CellType = ComboBoxCellType10
        Me.sprET_Sheet1.Cells.Get(6, 0).ColumnSpan = 2
        Me.sprET_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(6, 0).Value = "Details of voluntary contribution"
        TextCellType29.Multiline = True
        TextCellType29.WordWrap = True
        Me.sprET_Sheet1.Cells.Get(6, 1).CellType = TextCellType29
        Me.sprET_Sheet1.Cells.Get(6, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(6, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(6, 1).Value = "Details of voluntary contribution"
        Me.sprET_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(7, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprET_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(7, 0).Value = "i"
        Me.sprET_Sheet1.Cells.Get(7, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(7, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(7, 1).Value = "Opening balance as on 1st April"
        Me.sprET_Sheet1.Cells.Get(7, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprET_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(8, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprET_Sheet1.Cells.Get(8, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(8, 0).Value = "ii"
        Me.sprET_Sheet1.Cells.Get(8, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(8, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(8, 1).Value = "Voluntary contribution received during the year"
        Me.sprET_Sheet1.Cells.Get(8, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprET_Sheet1.Cells.Get(9, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(9, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprET_Sheet1.Cells.Get(9, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(9, 0).Value = "iii"
        Me.sprET_Sheet1.Cells.Get(9, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(9, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(9, 1).Value = "Total (i + ii)"
        Me.sprET_Sheet1.Cells.Get(9, 2).BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.Cells.Get(9, 2).Formula = "R[-2]C+R[-1]C"
        Me.sprET_Sheet1.Cells.Get(9, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprET_Sheet1.Cells.Get(9, 2).Locked = True
        Me.sprET_Sheet1.Cells.Get(9, 2).Value = 0.0R
        Me.sprET_Sheet1.Cells.Get(10, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(10, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprET_Sheet1.Cells.Get(10, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(10, 0).Value = "iv"
        Me.sprET_Sheet1.Cells.Get(10, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(10, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(10, 1).Value = "Amount distributed to Political parties"
        Me.sprET_Sheet1.Cells.Get(10, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprET_Sheet1.Cells.Get(11, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(11, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprET_Sheet1.Cells.Get(11, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(11, 0).Value = "v"
        Me.sprET_Sheet1.Cells.Get(11, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(11, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(11, 1).Value = "Amount spent on managing the affairs of the Trust"
        Me.sprET_Sheet1.Cells.Get(11, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprET_Sheet1.Cells.Get(12, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(12, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprET_Sheet1.Cells.Get(12, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(12, 0).Value = "vi"
        Me.sprET_Sheet1.Cells.Get(12, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(12, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(12, 1).Value = "Total (iv + v)"
        Me.sprET_Sheet1.Cells.Get(12, 2).BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.Cells.Get(12, 2).Formula = "R[-2]C+R[-1]C"
        Me.sprET_Sheet1.Cells.Get(12, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprET_Sheet1.Cells.Get(12, 2).Locked = True
        Me.sprET_Sheet1.Cells.Get(12, 2).Value = 0.0R
        Me.sprET_Sheet1.Cells.Get(13, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(13, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprET_Sheet1.Cells.Get(13, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(13, 0).Value = "vii"
        Me.sprET_Sheet1.Cells.Get(13, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprET_Sheet1.Cells.Get(13, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(13, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(13, 1).Value = "Total amount elgible for exemption under section 13B"
        Me.sprET_Sheet1.Cells.Get(13, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprET_Sheet1.Cells.Get(14, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(14, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprET_Sheet1.Cells.Get(14, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(14, 0).Value = "viii"
        Me.sprET_Sheet1.Cells.Get(14, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprET_Sheet1.Cells.Get(14, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprET_Sheet1.Cells.Get(14, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(14, 1).Value = "Closing balance as on 31st March (iii – vi)"
        Me.sprET_Sheet1.Cells.Get(14, 2).BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.Cells.Get(14, 2).Formula = "IF(R[-5]C-R[-2]C>0,R[-5]C-R[-2]C,0)"
        Me.sprET_Sheet1.Cells.Get(14, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprET_Sheet1.Cells.Get(14, 2).Locked = True
        Me.sprET_Sheet1.Cells.Get(14, 2).Value = 0.0R
        Me.sprET_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprET_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprET_Sheet1.ColumnHeader.Rows.Get(0).Height = 34.0!
        Me.sprET_Sheet1.ColumnHeader.Visible = False
    End Sub

End Class
