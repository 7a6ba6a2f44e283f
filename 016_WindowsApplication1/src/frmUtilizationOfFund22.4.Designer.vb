Partial Class frmUtilizationOfFund22
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund22))
        Dim Color343 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim Text407 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType218 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Text519 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType219 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Number591 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType331 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance121 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType272 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType332 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType333 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType334 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType335 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType273 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType336 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType337 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType338 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim Color3431 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim Text4071 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType220 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Text5191 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType221 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Number5911 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType339 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance122 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType340 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType341 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType342 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType343 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType274 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType344 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType345 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType346 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance123 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType275 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType73 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType347 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType348 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType349 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType350 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance124 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType276 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType74 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType277 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType351 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType352 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance125 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType278 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType75 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType279 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType353 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Color343.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Color343.Parent = "DataAreaDefault"
        Text407.BackColor = System.Drawing.Color.White
        TextCellType218.MaxLength = 60
        Text407.CellType = TextCellType218
        Text407.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Text407.Parent = "DataAreaDefault"
        TextCellType219.MaxLength = 60
        Text519.CellType = TextCellType219
        Text519.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Text519.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType331.DecimalPlaces = 0
        NumberCellType331.DecimalSeparator = "."
        NumberCellType331.MaximumValue = 999999999999.0R
        NumberCellType331.MinimumValue = 0.0R
        NumberCellType331.Separator = ","
        Number591.CellType = NumberCellType331
        Number591.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Number591.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSchKPartB.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {Color343, Text407, Text519, Number591})
        Me.sprSchKPartB.RetainSelectionBlock = False
        Me.sprSchKPartB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchKPartB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchKPartB_Sheet1})
        Me.sprSchKPartB.Size = New System.Drawing.Size(1394, 200)
        Me.sprSchKPartB.TabIndex = 365
        Me.sprSchKPartB.TabStripRatio = 0.6R
        TipAppearance121.BackColor = System.Drawing.SystemColors.Info
        TipAppearance121.Font = New System.Drawing.Font("Microsoft Sans Serif", CType(8.0!, Single))
        TipAppearance121.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchKPartB.TextTipAppearance = TipAppearance121
        Me.sprSchKPartB.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchKPartB.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSchKPartB_Sheet1
        '
        Me.sprSchKPartB_Sheet1.Reset()
        Me.sprSchKPartB_Sheet1.SheetName = "Sheet1"
        Me.sprSchKPartB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSchKPartB_Sheet1.ColumnCount = 9
        Me.sprSchKPartB_Sheet1.ColumnHeader.RowCount = 2
        Me.sprSchKPartB_Sheet1.RowCount = 2
        Me.sprSchKPartB_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Corpus Donation"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Opening Balance as on 01.04.2021 (1)"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Received/Treated as corpus during the year (2)"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Applied during the year (3)"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount invested or deposited back in to corpus (which was earlier applied and not " &
    "claimed as application)(4)"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Financial year in which (4) was applied earlier(5)"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Closing Balanceas on 31.03.2022(6)[(1+2+4)-3=6](6=7+8)"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Invested in modes specified in section11(5) as on 31.03.2022 (7)"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Invested in modes other than specified in section 11(5)as on31.03.2022(8)"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprSchKPartB_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchKPartB_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Rows.Get(0).Height = 78.0!
        Me.sprSchKPartB_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        ComboBoxCellType272.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType272.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType272.ItemData = New String() {"(80G2B)", "(OTHER)"}
        ComboBoxCellType272.Items = New String() {"Representing donations received for the renovation or repair of places notified u/s 80G(2)(" &
        "b) [including similar donation received during the financial year 2020-21]", "Other than A above"}
        Me.sprSchKPartB_Sheet1.Columns.Get(0).CellType = ComboBoxCellType272
        Me.sprSchKPartB_Sheet1.Columns.Get(0).Width = 123.0!
        NumberCellType332.DecimalPlaces = 0
        NumberCellType332.MaximumValue = 99999999999999.0R
        NumberCellType332.MinimumValue = -99999999999999.0R
        Me.sprSchKPartB_Sheet1.Columns.Get(1).CellType = NumberCellType332
        Me.sprSchKPartB_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSchKPartB_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSchKPartB_Sheet1.Columns.Get(1).Width = 126.0!
        NumberCellType333.DecimalPlaces = 0
        NumberCellType333.MaximumValue = 99999999999999.0R
        NumberCellType333.MinimumValue = -99999999999999.0R
        Me.sprSchKPartB_Sheet1.Columns.Get(2).CellType = NumberCellType333
        Me.sprSchKPartB_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSchKPartB_Sheet1.Columns.Get(2).Width = 152.0!
        NumberCellType334.DecimalPlaces = 0
        NumberCellType334.MaximumValue = 99999999999999.0R
        NumberCellType334.MinimumValue = -99999999999999.0R
        Me.sprSchKPartB_Sheet1.Columns.Get(3).CellType = NumberCellType334
        Me.sprSchKPartB_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchKPartB_Sheet1.Columns.Get(3).Width = 99.0!
        NumberCellType335.DecimalPlaces = 0
        NumberCellType335.MaximumValue = 99999999999999.0R
        NumberCellType335.MinimumValue = -99999999999999.0R
        Me.sprSchKPartB_Sheet1.Columns.Get(4).CellType = NumberCellType335
        Me.sprSchKPartB_Sheet1.Columns.Get(4).Width = 238.0!
        ComboBoxCellType273.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType273.Items = New String() {"2021-22"}
        Me.sprSchKPartB_Sheet1.Columns.Get(5).CellType = ComboBoxCellType273
        Me.sprSchKPartB_Sheet1.Columns.Get(5).Width = 162.0!
        NumberCellType336.DecimalPlaces = 0
        NumberCellType336.MaximumValue = 99999999999999.0R
        NumberCellType336.MinimumValue = -99999999999999.0R
        Me.sprSchKPartB_Sheet1.Columns.Get(6).CellType = NumberCellType336
        Me.sprSchKPartB_Sheet1.Columns.Get(6).Locked = True
        Me.sprSchKPartB_Sheet1.Columns.Get(6).Width = 178.0!
        NumberCellType337.DecimalPlaces = 0
        NumberCellType337.MaximumValue = 99999999999999.0R
        NumberCellType337.MinimumValue = -99999999999999.0R
        Me.sprSchKPartB_Sheet1.Columns.Get(7).CellType = NumberCellType337
        Me.sprSchKPartB_Sheet1.Columns.Get(7).Width = 177.0!
        NumberCellType338.DecimalPlaces = 0
        NumberCellType338.MaximumValue = 99999999999999.0R
        NumberCellType338.MinimumValue = -99999999999999.0R
        Me.sprSchKPartB_Sheet1.Columns.Get(8).CellType = NumberCellType338
        Me.sprSchKPartB_Sheet1.Columns.Get(8).Locked = True
        Me.sprSchKPartB_Sheet1.Columns.Get(8).Width = 204.0!
        Me.sprSchKPartB_Sheet1.DefaultStyleName = "Text407"
        Me.sprSchKPartB_Sheet1.Protect = False
        Me.sprSchKPartB_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSchKPartB_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprSchKPartB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchKPartB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchKPartB_Sheet1.Rows.Get(0).Height = 21.0!
        Me.sprSchKPartB_Sheet1.Rows.Get(1).Height = 19.0!
        Me.sprSchKPartB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchKPartB_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchKPartB_Sheet1.StartingColumnNumber = 0
        Me.sprSchKPartB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtA2TotInvestment_11_5_Other
        '
        Me.txtA2TotInvestment_11_5_Other.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtA2TotInvestment_11_5_Other.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA2TotInvestment_11_5_Other.Location = New System.Drawing.Point(1285, 532)
        Me.txtA2TotInvestment_11_5_Other.Margin = New System.Windows.Forms.Padding(4)
        Me.txtA2TotInvestment_11_5_Other.Name = "txtA2TotInvestment_11_5_Other"
        Me.txtA2TotInvestment_11_5_Other.ReadOnly = True
        Me.txtA2TotInvestment_11_5_Other.Size = New System.Drawing.Size(126, 24)
        Me.txtA2TotInvestment_11_5_Other.TabIndex = 364
        Me.txtA2TotInvestment_11_5_Other.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtA2TotInvestment_11_5
        '
        Me.txtA2TotInvestment_11_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtA2TotInvestment_11_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA2TotInvestment_11_5.Location = New System.Drawing.Point(1149, 533)
        Me.txtA2TotInvestment_11_5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtA2TotInvestment_11_5.Name = "txtA2TotInvestment_11_5"
        Me.txtA2TotInvestment_11_5.ReadOnly = True
        Me.txtA2TotInvestment_11_5.Size = New System.Drawing.Size(126, 24)
        Me.txtA2TotInvestment_11_5.TabIndex = 363
        Me.txtA2TotInvestment_11_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtA2TotClosingBlc
        '
        Me.txtA2TotClosingBlc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtA2TotClosingBlc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA2TotClosingBlc.Location = New System.Drawing.Point(986, 532)
        Me.txtA2TotClosingBlc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtA2TotClosingBlc.Name = "txtA2TotClosingBlc"
        Me.txtA2TotClosingBlc.ReadOnly = True
        Me.txtA2TotClosingBlc.Size = New System.Drawing.Size(126, 24)
        Me.txtA2TotClosingBlc.TabIndex = 362
        Me.txtA2TotClosingBlc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtA2TotRepayment
        '
        Me.txtA2TotRepayment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtA2TotRepayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA2TotRepayment.Location = New System.Drawing.Point(653, 532)
        Me.txtA2TotRepayment.Margin = New System.Windows.Forms.Padding(4)
        Me.txtA2TotRepayment.Name = "txtA2TotRepayment"
        Me.txtA2TotRepayment.ReadOnly = True
        Me.txtA2TotRepayment.Size = New System.Drawing.Size(126, 24)
        Me.txtA2TotRepayment.TabIndex = 361
        Me.txtA2TotRepayment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtA2TotAppliedPY
        '
        Me.txtA2TotAppliedPY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtA2TotAppliedPY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA2TotAppliedPY.Location = New System.Drawing.Point(438, 532)
        Me.txtA2TotAppliedPY.Margin = New System.Windows.Forms.Padding(4)
        Me.txtA2TotAppliedPY.Name = "txtA2TotAppliedPY"
        Me.txtA2TotAppliedPY.ReadOnly = True
        Me.txtA2TotAppliedPY.Size = New System.Drawing.Size(126, 24)
        Me.txtA2TotAppliedPY.TabIndex = 360
        Me.txtA2TotAppliedPY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtA2TotLoanBorrow
        '
        Me.txtA2TotLoanBorrow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtA2TotLoanBorrow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA2TotLoanBorrow.Location = New System.Drawing.Point(200, 532)
        Me.txtA2TotLoanBorrow.Margin = New System.Windows.Forms.Padding(4)
        Me.txtA2TotLoanBorrow.Name = "txtA2TotLoanBorrow"
        Me.txtA2TotLoanBorrow.ReadOnly = True
        Me.txtA2TotLoanBorrow.Size = New System.Drawing.Size(126, 24)
        Me.txtA2TotLoanBorrow.TabIndex = 359
        Me.txtA2TotLoanBorrow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtA2TotOpeningBlc
        '
        Me.txtA2TotOpeningBlc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtA2TotOpeningBlc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA2TotOpeningBlc.Location = New System.Drawing.Point(32, 533)
        Me.txtA2TotOpeningBlc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtA2TotOpeningBlc.Name = "txtA2TotOpeningBlc"
        Me.txtA2TotOpeningBlc.ReadOnly = True
        Me.txtA2TotOpeningBlc.Size = New System.Drawing.Size(126, 24)
        Me.txtA2TotOpeningBlc.TabIndex = 358
        Me.txtA2TotOpeningBlc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label739
        '
        Me.Label739.AutoSize = True
        Me.Label739.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label739.Location = New System.Drawing.Point(13, 307)
        Me.Label739.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label739.Name = "Label739"
        Me.Label739.Size = New System.Drawing.Size(277, 20)
        Me.Label739.TabIndex = 357
        Me.Label739.Text = " A2- Details of loan and borrowings "
        '
        'sprSchjA2
        '
        Me.sprSchjA2.About = "3.0.2004.2005"
        Me.sprSchjA2.AccessibleDescription = "sprSchjA2, Sheet1, Row 0, Column 0, "
        Me.sprSchjA2.BackColor = System.Drawing.Color.Transparent
        Me.sprSchjA2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchjA2.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchjA2.EditModeReplace = True
        Me.sprSchjA2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprSchjA2.Location = New System.Drawing.Point(17, 334)
        Me.sprSchjA2.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchjA2.Name = "sprSchjA2"
        Color3431.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Color3431.Parent = "DataAreaDefault"
        Text4071.BackColor = System.Drawing.Color.White
        TextCellType220.MaxLength = 60
        Text4071.CellType = TextCellType220
        Text4071.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Text4071.Parent = "DataAreaDefault"
        TextCellType221.MaxLength = 60
        Text5191.CellType = TextCellType221
        Text5191.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Text5191.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType339.DecimalPlaces = 0
        NumberCellType339.DecimalSeparator = "."
        NumberCellType339.MaximumValue = 999999999999.0R
        NumberCellType339.MinimumValue = 0.0R
        NumberCellType339.Separator = ","
        Number5911.CellType = NumberCellType339
        Number5911.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Number5911.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSchjA2.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {Color3431, Text4071, Text5191, Number5911})
        Me.sprSchjA2.RetainSelectionBlock = False
        Me.sprSchjA2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchjA2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchjA2_Sheet1})
        Me.sprSchjA2.Size = New System.Drawing.Size(1394, 191)
        Me.sprSchjA2.TabIndex = 356
        Me.sprSchjA2.TabStripRatio = 0.6R
        TipAppearance122.BackColor = System.Drawing.SystemColors.Info
        TipAppearance122.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance122.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchjA2.TextTipAppearance = TipAppearance122
        Me.sprSchjA2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchjA2.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSchjA2_Sheet1
        '
        Me.sprSchjA2_Sheet1.Reset()
        Me.sprSchjA2_Sheet1.SheetName = "Sheet1"
        Me.sprSchjA2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSchjA2_Sheet1.ColumnCount = 8
        Me.sprSchjA2_Sheet1.ColumnHeader.RowCount = 2
        Me.sprSchjA2_Sheet1.RowCount = 2
        Me.sprSchjA2_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.White
        Me.sprSchjA2_Sheet1.Cells.Get(1, 0).Locked = False
        Me.sprSchjA2_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Opening BalanceAs on 01.04.2021(1)"
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Loan & Borrowings taken for applications towards objectivesduring the year(2)"
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Applied for the objects of the trust or institution during the year(3)"
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount of repayment of loan or borrowing during the year (which was earlier applie" &
    "d and not claimed as application)(4)"
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Financial year in which (4) was applied earlier(5)"
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Closing Balance as on 31.03.2022(6)(1+2-4=6)(6=7+8)"
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Invested in modes specified in section 11(5)as on 31.03.2022(7)"
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Invested in modes other than specified in section 11(5) as on 31.03.2022(8)"
        Me.sprSchjA2_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprSchjA2_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchjA2_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchjA2_Sheet1.ColumnHeader.Rows.Get(0).Height = 85.0!
        Me.sprSchjA2_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        NumberCellType340.DecimalPlaces = 0
        NumberCellType340.MaximumValue = 99999999999999.0R
        NumberCellType340.MinimumValue = -99999999999999.0R
        Me.sprSchjA2_Sheet1.Columns.Get(0).CellType = NumberCellType340
        Me.sprSchjA2_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchjA2_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSchjA2_Sheet1.Columns.Get(0).Locked = True
        Me.sprSchjA2_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSchjA2_Sheet1.Columns.Get(0).Width = 123.0!
        NumberCellType341.DecimalPlaces = 0
        NumberCellType341.MaximumValue = 99999999999999.0R
        NumberCellType341.MinimumValue = -99999999999999.0R
        Me.sprSchjA2_Sheet1.Columns.Get(1).CellType = NumberCellType341
        Me.sprSchjA2_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSchjA2_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSchjA2_Sheet1.Columns.Get(1).Width = 237.0!
        NumberCellType342.DecimalPlaces = 0
        NumberCellType342.MaximumValue = 99999999999999.0R
        NumberCellType342.MinimumValue = -99999999999999.0R
        Me.sprSchjA2_Sheet1.Columns.Get(2).CellType = NumberCellType342
        Me.sprSchjA2_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSchjA2_Sheet1.Columns.Get(2).Width = 220.0!
        NumberCellType343.DecimalPlaces = 0
        NumberCellType343.MaximumValue = 99999999999999.0R
        NumberCellType343.MinimumValue = -99999999999999.0R
        Me.sprSchjA2_Sheet1.Columns.Get(3).CellType = NumberCellType343
        Me.sprSchjA2_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchjA2_Sheet1.Columns.Get(3).Width = 200.0!
        ComboBoxCellType274.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType274.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType274.ItemData = New String() {"11"}
        ComboBoxCellType274.Items = New String() {"2021-22"}
        Me.sprSchjA2_Sheet1.Columns.Get(4).CellType = ComboBoxCellType274
        Me.sprSchjA2_Sheet1.Columns.Get(4).Locked = False
        Me.sprSchjA2_Sheet1.Columns.Get(4).Width = 140.0!
        NumberCellType344.DecimalPlaces = 0
        NumberCellType344.MaximumValue = 99999999999999.0R
        NumberCellType344.MinimumValue = -99999999999999.0R
        Me.sprSchjA2_Sheet1.Columns.Get(5).CellType = NumberCellType344
        Me.sprSchjA2_Sheet1.Columns.Get(5).Width = 162.0!
        NumberCellType345.DecimalPlaces = 0
        NumberCellType345.MaximumValue = 99999999999999.0R
        NumberCellType345.MinimumValue = -99999999999999.0R
        Me.sprSchjA2_Sheet1.Columns.Get(6).CellType = NumberCellType345
        Me.sprSchjA2_Sheet1.Columns.Get(6).Width = 178.0!
        NumberCellType346.DecimalPlaces = 0
        NumberCellType346.MaximumValue = 99999999999999.0R
        NumberCellType346.MinimumValue = -99999999999999.0R
        Me.sprSchjA2_Sheet1.Columns.Get(7).CellType = NumberCellType346
        Me.sprSchjA2_Sheet1.Columns.Get(7).Width = 177.0!
        Me.sprSchjA2_Sheet1.DefaultStyleName = "Text407"
        Me.sprSchjA2_Sheet1.Protect = False
        Me.sprSchjA2_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSchjA2_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprSchjA2_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchjA2_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchjA2_Sheet1.Rows.Get(0).Height = 21.0!
        Me.sprSchjA2_Sheet1.Rows.Get(1).Height = 19.0!
        Me.sprSchjA2_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchjA2_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchjA2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label756
        '
        Me.Label756.AutoSize = True
        Me.Label756.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label756.Location = New System.Drawing.Point(11, 578)
        Me.Label756.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label756.Name = "Label756"
        Me.Label756.Size = New System.Drawing.Size(588, 20)
        Me.Label756.TabIndex = 342
        Me.Label756.Text = "B. Details of investment/deposits made under section 11(5) as on 31.03.2022 "
        '
        'Label513
        '
        Me.Label513.AutoSize = True
        Me.Label513.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label513.Location = New System.Drawing.Point(33, 53)
        Me.Label513.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label513.Name = "Label513"
        Me.Label513.Size = New System.Drawing.Size(173, 20)
        Me.Label513.TabIndex = 318
        Me.Label513.Text = "A1 - Details of corpus"
        '
        'Label512
        '
        Me.Label512.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label512.Location = New System.Drawing.Point(20, 4)
        Me.Label512.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label512.Name = "Label512"
        Me.Label512.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label512.Size = New System.Drawing.Size(941, 50)
        Me.Label512.TabIndex = 317
        Me.Label512.Text = resources.GetString("Label512.Text")
        '
        'btnCopyPartC
        '
        Me.btnCopyPartC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyPartC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyPartC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnCopyPartC.Location = New System.Drawing.Point(1038, 4)
        Me.btnCopyPartC.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopyPartC.Name = "btnCopyPartC"
        Me.btnCopyPartC.Size = New System.Drawing.Size(237, 31)
        Me.btnCopyPartC.TabIndex = 237
        Me.btnCopyPartC.Text = "Copy Previous Year Data"
        Me.ToolTip1.SetToolTip(Me.btnCopyPartC, "Schedule J")
        Me.btnCopyPartC.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(957, 1434)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(13, 20)
        Me.Label60.TabIndex = 19
        Me.Label60.Text = "."
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(29, 1274)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(1115, 17)
        Me.Label54.TabIndex = 9
        Me.Label54.Text = "Part E -  Voluntary contributions/donations received in kind but not converted in" &
    "to investments in the specified modes u/s 11(5)  within the time provided"
        '
        'sprPartD
        '
        Me.sprPartD.About = "3.0.2004.2005"
        Me.sprPartD.AccessibleDescription = "sprPartD, Sheet1, Row 0, Column 0, "
        Me.sprPartD.BackColor = System.Drawing.Color.Transparent
        Me.sprPartD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPartD.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprPartD.EditModeReplace = True
        Me.sprPartD.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPartD.Location = New System.Drawing.Point(23, 1295)
        Me.sprPartD.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPartD.Name = "sprPartD"
        Me.sprPartD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPartD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPartD_Sheet1})
        Me.sprPartD.Size = New System.Drawing.Size(1259, 182)
        Me.sprPartD.TabIndex = 8
        TipAppearance123.BackColor = System.Drawing.SystemColors.Info
        TipAppearance123.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance123.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPartD.TextTipAppearance = TipAppearance123
        Me.sprPartD.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPartD.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPartD_Sheet1
        '
        Me.sprPartD_Sheet1.Reset()
        Me.sprPartD_Sheet1.SheetName = "Sheet1"
        Me.sprPartD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprPartD_Sheet1.ColumnCount = 13
        Me.sprPartD_Sheet1.RowCount = 5
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "First Name"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Middle Name"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Last Name"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address1"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Address2"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address3"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address4"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "State"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "PIN"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Value of contribution / donation (3)"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Amount out of (3) invested in modes prescribed under section11(5)"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Balance to be treated as income under section 11(3)"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Value of contribution applied towards objective"
        Me.sprPartD_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartD_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPartD_Sheet1.ColumnHeader.Rows.Get(0).Height = 53.0!
        Me.sprPartD_Sheet1.Columns.Get(0).Label = "First Name"
        Me.sprPartD_Sheet1.Columns.Get(0).Width = 100.0!
        Me.sprPartD_Sheet1.Columns.Get(1).Label = "Middle Name"
        Me.sprPartD_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprPartD_Sheet1.Columns.Get(2).Label = "Last Name"
        Me.sprPartD_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprPartD_Sheet1.Columns.Get(3).Label = "Address1"
        Me.sprPartD_Sheet1.Columns.Get(3).Width = 100.0!
        Me.sprPartD_Sheet1.Columns.Get(4).Label = "Address2"
        Me.sprPartD_Sheet1.Columns.Get(4).Width = 100.0!
        Me.sprPartD_Sheet1.Columns.Get(5).Label = "Address3"
        Me.sprPartD_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprPartD_Sheet1.Columns.Get(6).Label = "Address4"
        Me.sprPartD_Sheet1.Columns.Get(6).Width = 100.0!
        ComboBoxCellType275.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprPartD_Sheet1.Columns.Get(7).CellType = ComboBoxCellType275
        Me.sprPartD_Sheet1.Columns.Get(7).Label = "State"
        Me.sprPartD_Sheet1.Columns.Get(7).Width = 80.0!
        MaskCellType73.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType73.Mask = "######"
        Me.sprPartD_Sheet1.Columns.Get(8).CellType = MaskCellType73
        Me.sprPartD_Sheet1.Columns.Get(8).Label = "PIN"
        Me.sprPartD_Sheet1.Columns.Get(8).Width = 49.0!
        NumberCellType347.DecimalPlaces = 0
        NumberCellType347.FixedPoint = False
        NumberCellType347.MaximumValue = 99999999999999.0R
        NumberCellType347.MinimumValue = 0.0R
        Me.sprPartD_Sheet1.Columns.Get(9).CellType = NumberCellType347
        Me.sprPartD_Sheet1.Columns.Get(9).Label = "Value of contribution / donation (3)"
        Me.sprPartD_Sheet1.Columns.Get(9).Width = 112.0!
        NumberCellType348.DecimalPlaces = 0
        NumberCellType348.MaximumValue = 99999999999999.0R
        NumberCellType348.MinimumValue = 0.0R
        Me.sprPartD_Sheet1.Columns.Get(10).CellType = NumberCellType348
        Me.sprPartD_Sheet1.Columns.Get(10).Label = "Amount out of (3) invested in modes prescribed under section11(5)"
        Me.sprPartD_Sheet1.Columns.Get(10).Width = 163.0!
        NumberCellType349.DecimalPlaces = 0
        NumberCellType349.MaximumValue = 99999999999999.0R
        NumberCellType349.MinimumValue = 0.0R
        Me.sprPartD_Sheet1.Columns.Get(11).CellType = NumberCellType349
        Me.sprPartD_Sheet1.Columns.Get(11).Label = "Balance to be treated as income under section 11(3)"
        Me.sprPartD_Sheet1.Columns.Get(11).Width = 149.0!
        NumberCellType350.DecimalPlaces = 0
        NumberCellType350.MaximumValue = 99999999999999.0R
        NumberCellType350.MinimumValue = 0.0R
        Me.sprPartD_Sheet1.Columns.Get(12).CellType = NumberCellType350
        Me.sprPartD_Sheet1.Columns.Get(12).Label = "Value of contribution applied towards objective"
        Me.sprPartD_Sheet1.Columns.Get(12).Width = 131.0!
        Me.sprPartD_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprPartD_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprPartD_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartD_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPartD_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartD_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPartD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(20, 1040)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(508, 17)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "Part D - Other investments as on the last day of the previous year(s)"
        '
        'sprPartC
        '
        Me.sprPartC.About = "3.0.2004.2005"
        Me.sprPartC.AccessibleDescription = "sprPartC, Sheet1, Row 0, Column 0, "
        Me.sprPartC.BackColor = System.Drawing.Color.Transparent
        Me.sprPartC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPartC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprPartC.EditModeReplace = True
        Me.sprPartC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPartC.Location = New System.Drawing.Point(23, 820)
        Me.sprPartC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPartC.Name = "sprPartC"
        Me.sprPartC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPartC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPartC_Sheet1})
        Me.sprPartC.Size = New System.Drawing.Size(1308, 191)
        Me.sprPartC.TabIndex = 6
        TipAppearance124.BackColor = System.Drawing.SystemColors.Info
        TipAppearance124.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance124.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPartC.TextTipAppearance = TipAppearance124
        Me.sprPartC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPartC.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPartC_Sheet1
        '
        Me.sprPartC_Sheet1.Reset()
        Me.sprPartC_Sheet1.SheetName = "Sheet1"
        Me.sprPartC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprPartC_Sheet1.ColumnCount = 13
        Me.sprPartC_Sheet1.RowCount = 5
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "First Name "
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Middle Name"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Last Name"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address1"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Address2"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address3"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address4"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "State"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "PIN"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Where the concern is a company, class of share held"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Class of shares held"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "No. of Investment"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Nominal value of investment "
        Me.sprPartC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPartC_Sheet1.ColumnHeader.Rows.Get(0).Height = 63.0!
        Me.sprPartC_Sheet1.Columns.Get(0).Label = "First Name "
        Me.sprPartC_Sheet1.Columns.Get(0).Width = 93.0!
        Me.sprPartC_Sheet1.Columns.Get(1).Label = "Middle Name"
        Me.sprPartC_Sheet1.Columns.Get(1).Width = 92.0!
        Me.sprPartC_Sheet1.Columns.Get(2).Label = "Last Name"
        Me.sprPartC_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprPartC_Sheet1.Columns.Get(3).Label = "Address1"
        Me.sprPartC_Sheet1.Columns.Get(3).Width = 112.0!
        Me.sprPartC_Sheet1.Columns.Get(4).Label = "Address2"
        Me.sprPartC_Sheet1.Columns.Get(4).Width = 110.0!
        Me.sprPartC_Sheet1.Columns.Get(5).Label = "Address3"
        Me.sprPartC_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprPartC_Sheet1.Columns.Get(6).Label = "Address4"
        Me.sprPartC_Sheet1.Columns.Get(6).Width = 100.0!
        ComboBoxCellType276.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType276.ListWidth = 250
        Me.sprPartC_Sheet1.Columns.Get(7).CellType = ComboBoxCellType276
        Me.sprPartC_Sheet1.Columns.Get(7).Label = "State"
        Me.sprPartC_Sheet1.Columns.Get(7).Width = 98.0!
        MaskCellType74.Mask = "######"
        Me.sprPartC_Sheet1.Columns.Get(8).CellType = MaskCellType74
        Me.sprPartC_Sheet1.Columns.Get(8).Label = "PIN"
        Me.sprPartC_Sheet1.Columns.Get(8).Width = 53.0!
        ComboBoxCellType277.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType277.Items = New String() {"Yes", "No"}
        Me.sprPartC_Sheet1.Columns.Get(9).CellType = ComboBoxCellType277
        Me.sprPartC_Sheet1.Columns.Get(9).Label = "Where the concern is a company, class of share held"
        Me.sprPartC_Sheet1.Columns.Get(9).Width = 124.0!
        Me.sprPartC_Sheet1.Columns.Get(10).Label = "Class of shares held"
        Me.sprPartC_Sheet1.Columns.Get(10).Width = 86.0!
        NumberCellType351.DecimalPlaces = 2
        NumberCellType351.MaximumValue = 99999999999999.0R
        NumberCellType351.MinimumValue = 0.0R
        Me.sprPartC_Sheet1.Columns.Get(11).CellType = NumberCellType351
        Me.sprPartC_Sheet1.Columns.Get(11).Label = "No. of Investment"
        Me.sprPartC_Sheet1.Columns.Get(11).Width = 78.0!
        NumberCellType352.DecimalPlaces = 2
        NumberCellType352.MaximumValue = 99999999999999.0R
        NumberCellType352.MinimumValue = 0.0R
        Me.sprPartC_Sheet1.Columns.Get(12).CellType = NumberCellType352
        Me.sprPartC_Sheet1.Columns.Get(12).Label = "Nominal value of investment "
        Me.sprPartC_Sheet1.Columns.Get(12).Width = 114.0!
        Me.sprPartC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprPartC_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprPartC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPartC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPartC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprPartB
        '
        Me.sprPartB.About = "3.0.2004.2005"
        Me.sprPartB.AccessibleDescription = "sprPartB, Sheet1, Row 0, Column 0, "
        Me.sprPartB.BackColor = System.Drawing.Color.Transparent
        Me.sprPartB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPartB.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprPartB.EditModeReplace = True
        Me.sprPartB.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPartB.Location = New System.Drawing.Point(17, 1063)
        Me.sprPartB.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPartB.Name = "sprPartB"
        Me.sprPartB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPartB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPartB_Sheet1})
        Me.sprPartB.Size = New System.Drawing.Size(1289, 166)
        Me.sprPartB.TabIndex = 5
        TipAppearance125.BackColor = System.Drawing.SystemColors.Info
        TipAppearance125.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance125.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPartB.TextTipAppearance = TipAppearance125
        Me.sprPartB.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPartB_Sheet1
        '
        Me.sprPartB_Sheet1.Reset()
        Me.sprPartB_Sheet1.SheetName = "Sheet1"
        Me.sprPartB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprPartB_Sheet1.ColumnCount = 13
        Me.sprPartB_Sheet1.RowCount = 5
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "First Name"
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Middle Name"
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Last Name"
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address1 "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Address2 "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address3 "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address4 "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "State "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "PIN "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Where the concern is a company "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Class of shares held "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Number of shares held"
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Normal value of the investment  "
        Me.sprPartB_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartB_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPartB_Sheet1.ColumnHeader.Rows.Get(0).Height = 70.0!
        Me.sprPartB_Sheet1.Columns.Get(0).Label = "First Name"
        Me.sprPartB_Sheet1.Columns.Get(0).Width = 100.0!
        Me.sprPartB_Sheet1.Columns.Get(1).Label = "Middle Name"
        Me.sprPartB_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprPartB_Sheet1.Columns.Get(2).Label = "Last Name"
        Me.sprPartB_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprPartB_Sheet1.Columns.Get(3).Label = "Address1 "
        Me.sprPartB_Sheet1.Columns.Get(3).Width = 100.0!
        Me.sprPartB_Sheet1.Columns.Get(4).Label = "Address2 "
        Me.sprPartB_Sheet1.Columns.Get(4).Width = 100.0!
        Me.sprPartB_Sheet1.Columns.Get(5).Label = "Address3 "
        Me.sprPartB_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprPartB_Sheet1.Columns.Get(6).Label = "Address4 "
        Me.sprPartB_Sheet1.Columns.Get(6).Width = 100.0!
        ComboBoxCellType278.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType278.ListWidth = 250
        Me.sprPartB_Sheet1.Columns.Get(7).CellType = ComboBoxCellType278
        Me.sprPartB_Sheet1.Columns.Get(7).Label = "State "
        Me.sprPartB_Sheet1.Columns.Get(7).Width = 80.0!
        MaskCellType75.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType75.Mask = "######"
        Me.sprPartB_Sheet1.Columns.Get(8).CellType = MaskCellType75
        Me.sprPartB_Sheet1.Columns.Get(8).Label = "PIN "
        Me.sprPartB_Sheet1.Columns.Get(8).Width = 41.0!
        ComboBoxCellType279.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType279.Items = New String() {"Yes", "No"}
        Me.sprPartB_Sheet1.Columns.Get(9).CellType = ComboBoxCellType279
        Me.sprPartB_Sheet1.Columns.Get(9).Label = "Where the concern is a company "
        Me.sprPartB_Sheet1.Columns.Get(9).Width = 79.0!
        Me.sprPartB_Sheet1.Columns.Get(10).Label = "Class of shares held "
        Me.sprPartB_Sheet1.Columns.Get(10).Width = 98.0!
        Me.sprPartB_Sheet1.Columns.Get(11).Label = "Number of shares held"
        Me.sprPartB_Sheet1.Columns.Get(11).Width = 97.0!
        NumberCellType353.DecimalPlaces = 2
        NumberCellType353.MaximumValue = 99999999999999.0R
        NumberCellType353.MinimumValue = 0.0R
        Me.sprPartB_Sheet1.Columns.Get(12).CellType = NumberCellType353
        Me.sprPartB_Sheet1.Columns.Get(12).Label = "Normal value of the investment  "
        Me.sprPartB_Sheet1.Columns.Get(12).Width = 119.0!
        Me.sprPartB_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprPartB_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprPartB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPartB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartB_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPartB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(23, 799)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(1088, 17)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "Part C - Investment held at any time during the previous year(s) [In concern in w" &
    "hich persons reffered to in section 13[3] have a substancial interest]"
        '
        'sprSchJB
        '
        Me.sprSchJB.About = "3.0.2004.2005"
        Me.sprSchJB.AccessibleDescription = "sprSchJB, Sheet1, Row 0, Column 0, "
        Me.sprSchJB.BackColor = System.Drawing.Color.Transparent
        Me.sprSchJB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchJB.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchJB.EditModeReplace = True
        Me.sprSchJB.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprSchJB.Location = New System.Drawing.Point(17, 634)
        Me.sprSchJB.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchJB.Name = "sprSchJB"
    End Sub

End Class
