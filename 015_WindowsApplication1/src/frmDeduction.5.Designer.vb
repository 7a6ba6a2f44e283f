Partial Class frmDeduction
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeduction))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        '
        'sprCurrLossesNewRegime
        '
        sprCurrLossesNewRegime.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        sprCurrLossesNewRegime.EditModeReplace = True
        sprCurrLossesNewRegime.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        sprCurrLossesNewRegime.Location = New System.Drawing.Point(8, 32)
        sprCurrLossesNewRegime.Margin = New System.Windows.Forms.Padding(4)
        sprCurrLossesNewRegime.Name = "sprCurrLossesNewRegime"
        sprCurrLossesNewRegime.RightToLeft = System.Windows.Forms.RightToLeft.No
        sprCurrLossesNewRegime.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {sprCurrLossesNewRegime_Sheet1})
        sprCurrLossesNewRegime.Size = New System.Drawing.Size(1241, 340)
        sprCurrLossesNewRegime.TabIndex = 14
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        sprCurrLossesNewRegime.TextTipAppearance = TipAppearance1
        sprCurrLossesNewRegime.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        sprCurrLossesNewRegime.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprCurrLossesNewRegime_Sheet1
        '
        sprCurrLossesNewRegime_Sheet1.Reset()
        sprCurrLossesNewRegime_Sheet1.SheetName = "Sheet1"
        sprCurrLossesNewRegime_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        sprCurrLossesNewRegime_Sheet1.ColumnCount = 6
        sprCurrLossesNewRegime_Sheet1.RowCount = 14
        sprCurrLossesNewRegime_Sheet1.Cells.Get(0, 0).Value = "Salaries"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(0, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        sprCurrLossesNewRegime_Sheet1.Cells.Get(0, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(0, 5).Value = 0R
        sprCurrLossesNewRegime_Sheet1.Cells.Get(1, 0).Value = "House Property"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        sprCurrLossesNewRegime_Sheet1.Cells.Get(1, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(1, 5).Value = 0R
        sprCurrLossesNewRegime_Sheet1.Cells.Get(2, 0).Value = "Business/Profession"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(2, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        sprCurrLossesNewRegime_Sheet1.Cells.Get(2, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(2, 5).Value = 0R
        sprCurrLossesNewRegime_Sheet1.Cells.Get(3, 0).Value = "Speculation Business"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(3, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(3, 5).Value = 0R
        sprCurrLossesNewRegime_Sheet1.Cells.Get(4, 0).Value = "STCG Taxable @ 15 %"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(4, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(4, 5).Value = 0R
        sprCurrLossesNewRegime_Sheet1.Cells.Get(5, 0).Value = "STCG Taxable @ 30%"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(5, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(5, 5).Value = 0R
        sprCurrLossesNewRegime_Sheet1.Cells.Get(6, 0).Value = "STCG Taxable @ Normal Rates"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(6, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(6, 5).Value = 0R
        sprCurrLossesNewRegime_Sheet1.Cells.Get(7, 0).Value = "LTCG Taxable @10%"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(7, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(7, 5).Value = 0R
        sprCurrLossesNewRegime_Sheet1.Cells.Get(8, 0).Value = "LTCG Taxable @20%"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(8, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(8, 5).Value = 0R
        sprCurrLossesNewRegime_Sheet1.Cells.Get(9, 0).Value = "Other Source"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(9, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        sprCurrLossesNewRegime_Sheet1.Cells.Get(9, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(9, 5).Value = 0R
        sprCurrLossesNewRegime_Sheet1.Cells.Get(10, 0).Value = "Owning Race Horses"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(10, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        sprCurrLossesNewRegime_Sheet1.Cells.Get(10, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(10, 5).Value = 0R
        sprCurrLossesNewRegime_Sheet1.Cells.Get(11, 0).Value = "Specified Business"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(11, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(11, 5).Value = 0R
        sprCurrLossesNewRegime_Sheet1.Cells.Get(12, 0).ForeColor = System.Drawing.Color.Maroon
        sprCurrLossesNewRegime_Sheet1.Cells.Get(12, 0).Value = "STCG Taxable @20%"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(12, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(12, 5).Value = 0R
        sprCurrLossesNewRegime_Sheet1.Cells.Get(13, 0).ForeColor = System.Drawing.Color.Maroon
        sprCurrLossesNewRegime_Sheet1.Cells.Get(13, 0).Value = "LTCG Taxable @12.5%"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(13, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        sprCurrLossesNewRegime_Sheet1.Cells.Get(13, 5).Value = 0R
        sprCurrLossesNewRegime_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Source of Income"
        sprCurrLossesNewRegime_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Income of Current Year"
        sprCurrLossesNewRegime_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "House Property Loss Set off"
        sprCurrLossesNewRegime_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Business Loss (Excluding Speculation Loss Set off)"
        sprCurrLossesNewRegime_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Other Sources Loss(Excluding Loss from Race Horses)Set off"
        sprCurrLossesNewRegime_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Current Year's Income After Set off"
        sprCurrLossesNewRegime_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        sprCurrLossesNewRegime_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        sprCurrLossesNewRegime_Sheet1.ColumnHeader.Rows.Get(0).Height = 41.0!
        sprCurrLossesNewRegime_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        sprCurrLossesNewRegime_Sheet1.Columns.Get(0).CellType = TextCellType7
        sprCurrLossesNewRegime_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprCurrLossesNewRegime_Sheet1.Columns.Get(0).Label = "Source of Income"
        sprCurrLossesNewRegime_Sheet1.Columns.Get(0).Locked = True
        sprCurrLossesNewRegime_Sheet1.Columns.Get(0).Width = 208.0!
        sprCurrLossesNewRegime_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = -99999999999999.0R
        NumberCellType13.ShowSeparator = True
        sprCurrLossesNewRegime_Sheet1.Columns.Get(1).CellType = NumberCellType13
        sprCurrLossesNewRegime_Sheet1.Columns.Get(1).Label = "Income of Current Year"
        sprCurrLossesNewRegime_Sheet1.Columns.Get(1).Locked = True
        sprCurrLossesNewRegime_Sheet1.Columns.Get(1).Width = 126.0!
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -99999999999999.0R
        NumberCellType14.ShowSeparator = True
        sprCurrLossesNewRegime_Sheet1.Columns.Get(2).CellType = NumberCellType14
        sprCurrLossesNewRegime_Sheet1.Columns.Get(2).Label = "House Property Loss Set off"
        sprCurrLossesNewRegime_Sheet1.Columns.Get(2).Width = 123.0!
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -99999999999999.0R
        NumberCellType15.ShowSeparator = True
        sprCurrLossesNewRegime_Sheet1.Columns.Get(3).CellType = NumberCellType15
        sprCurrLossesNewRegime_Sheet1.Columns.Get(3).Label = "Business Loss (Excluding Speculation Loss Set off)"
        sprCurrLossesNewRegime_Sheet1.Columns.Get(3).Width = 139.0!
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = -99999999999999.0R
        NumberCellType16.ShowSeparator = True
        sprCurrLossesNewRegime_Sheet1.Columns.Get(4).CellType = NumberCellType16
        sprCurrLossesNewRegime_Sheet1.Columns.Get(4).Label = "Other Sources Loss(Excluding Loss from Race Horses)Set off"
        sprCurrLossesNewRegime_Sheet1.Columns.Get(4).Width = 131.0!
        sprCurrLossesNewRegime_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Transparent
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = 0R
        NumberCellType17.ShowSeparator = True
        sprCurrLossesNewRegime_Sheet1.Columns.Get(5).CellType = NumberCellType17
        sprCurrLossesNewRegime_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprCurrLossesNewRegime_Sheet1.Columns.Get(5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        sprCurrLossesNewRegime_Sheet1.Columns.Get(5).Label = "Current Year's Income After Set off"
        sprCurrLossesNewRegime_Sheet1.Columns.Get(5).Locked = True
        sprCurrLossesNewRegime_Sheet1.Columns.Get(5).Width = 138.0!
        sprCurrLossesNewRegime_Sheet1.FrozenColumnCount = 1
        sprCurrLossesNewRegime_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        sprCurrLossesNewRegime_Sheet1.LockBackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        sprCurrLossesNewRegime_Sheet1.RowHeader.Columns.Default.Resizable = False
        sprCurrLossesNewRegime_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        sprCurrLossesNewRegime_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        sprCurrLossesNewRegime_Sheet1.Rows.Get(0).Height = 19.0!
        sprCurrLossesNewRegime_Sheet1.Rows.Get(1).Height = 19.0!
        sprCurrLossesNewRegime_Sheet1.Rows.Get(2).Height = 19.0!
        sprCurrLossesNewRegime_Sheet1.Rows.Get(3).Height = 19.0!
        sprCurrLossesNewRegime_Sheet1.Rows.Get(5).Height = 19.0!
        sprCurrLossesNewRegime_Sheet1.Rows.Get(8).Height = 19.0!
        sprCurrLossesNewRegime_Sheet1.Rows.Get(9).Height = 19.0!
        sprCurrLossesNewRegime_Sheet1.Rows.Get(10).Height = 19.0!
        sprCurrLossesNewRegime_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        sprCurrLossesNewRegime_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        sprCurrLossesNewRegime_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        sprCurrLossesNewRegime.SetViewportLeftColumn(0, 0, 1)
        sprCurrLossesNewRegime.SetActiveViewport(0, 0, -1)
        '
        'txtOtherLossCF1
        '
        txtOtherLossCF1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtOtherLossCF1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtOtherLossCF1.Location = New System.Drawing.Point(861, 375)
        txtOtherLossCF1.Margin = New System.Windows.Forms.Padding(4)
        txtOtherLossCF1.Name = "txtOtherLossCF1"
        txtOtherLossCF1.ReadOnly = True
        txtOtherLossCF1.Size = New System.Drawing.Size(113, 23)
        txtOtherLossCF1.TabIndex = 22
        txtOtherLossCF1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOtherLoss1
        '
        txtOtherLoss1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtOtherLoss1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtOtherLoss1.Location = New System.Drawing.Point(901, 4)
        txtOtherLoss1.Margin = New System.Windows.Forms.Padding(4)
        txtOtherLoss1.Name = "txtOtherLoss1"
        txtOtherLoss1.ReadOnly = True
        txtOtherLoss1.Size = New System.Drawing.Size(133, 23)
        txtOtherLoss1.TabIndex = 17
        txtOtherLoss1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBussLoss1
        '
        txtBussLoss1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtBussLoss1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtBussLoss1.Location = New System.Drawing.Point(717, 4)
        txtBussLoss1.Margin = New System.Windows.Forms.Padding(4)
        txtBussLoss1.Name = "txtBussLoss1"
        txtBussLoss1.ReadOnly = True
        txtBussLoss1.Size = New System.Drawing.Size(133, 23)
        txtBussLoss1.TabIndex = 16
        txtBussLoss1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHPLoss1
        '
        txtHPLoss1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtHPLoss1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtHPLoss1.Location = New System.Drawing.Point(539, 5)
        txtHPLoss1.Margin = New System.Windows.Forms.Padding(4)
        txtHPLoss1.Name = "txtHPLoss1"
        txtHPLoss1.ReadOnly = True
        txtHPLoss1.Size = New System.Drawing.Size(133, 23)
        txtHPLoss1.TabIndex = 15
        txtHPLoss1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        ToolTip1.SetToolTip(txtHPLoss1, "Set off loss under 'Income from House Property' shall be restricted to Rs. 2 lakh" & _
        " with effect from AY 2018-19.[Sec. 71(3A)]")
        '
        'txtBussLossCF1
        '
        txtBussLossCF1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtBussLossCF1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtBussLossCF1.Location = New System.Drawing.Point(687, 375)
        txtBussLossCF1.Margin = New System.Windows.Forms.Padding(4)
        txtBussLossCF1.Name = "txtBussLossCF1"
        txtBussLossCF1.ReadOnly = True
        txtBussLossCF1.Size = New System.Drawing.Size(113, 23)
        txtBussLossCF1.TabIndex = 21
        txtBussLossCF1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Label14.AutoSize = True
        Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label14.Location = New System.Drawing.Point(269, 380)
        Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(222, 17)
        Label14.TabIndex = 19
        Label14.Text = "Losses to be Carried Forward"
        '
        'txtHPLossCF1
        '
        txtHPLossCF1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtHPLossCF1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtHPLossCF1.Location = New System.Drawing.Point(511, 375)
        txtHPLossCF1.Margin = New System.Windows.Forms.Padding(4)
        txtHPLossCF1.Name = "txtHPLossCF1"
        txtHPLossCF1.ReadOnly = True
        txtHPLossCF1.Size = New System.Drawing.Size(113, 23)
        txtHPLossCF1.TabIndex = 20
        txtHPLossCF1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Label13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label13.ForeColor = System.Drawing.Color.Maroon
        Label13.Location = New System.Drawing.Point(812, 414)
        Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(433, 49)
        Label13.TabIndex = 33
        Label13.Text = "From AY 2019-20 and onwords Depreciation Loss will be autocalculated on the basis" & _
        " of figure of depreciation as per IT act."
        '
        'txtCurAllowSetoff
        '
        txtCurAllowSetoff.BackColor = System.Drawing.Color.White
        txtCurAllowSetoff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtCurAllowSetoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCurAllowSetoff.Location = New System.Drawing.Point(979, 489)
        txtCurAllowSetoff.Margin = New System.Windows.Forms.Padding(4)
        txtCurAllowSetoff.Name = "txtCurAllowSetoff"
        txtCurAllowSetoff.Size = New System.Drawing.Size(151, 23)
        txtCurAllowSetoff.TabIndex = 32
        txtCurAllowSetoff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCurDepSetoff
        '
        txtCurDepSetoff.BackColor = System.Drawing.Color.White
        txtCurDepSetoff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtCurDepSetoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCurDepSetoff.Location = New System.Drawing.Point(453, 489)
        txtCurDepSetoff.Margin = New System.Windows.Forms.Padding(4)
        txtCurDepSetoff.Name = "txtCurDepSetoff"
        txtCurDepSetoff.Size = New System.Drawing.Size(139, 23)
        txtCurDepSetoff.TabIndex = 31
        txtCurDepSetoff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        ToolTip1.SetToolTip(txtCurDepSetoff, "Depreciation loss should be set-off manually")
        '
        'Label11
        '
        Label11.AutoSize = True
        Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11.Location = New System.Drawing.Point(693, 494)
        Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(264, 20)
        Label11.TabIndex = 30
        Label11.Text = "Allowance under section 35(4)"
        '
        'txtAllBalance
        '
        txtAllBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtAllBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtAllBalance.Location = New System.Drawing.Point(1182, 732)
        txtAllBalance.Margin = New System.Windows.Forms.Padding(4)
        txtAllBalance.Name = "txtAllBalance"
        txtAllBalance.ReadOnly = True
        txtAllBalance.Size = New System.Drawing.Size(129, 23)
        txtAllBalance.TabIndex = 29
        txtAllBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAllSetoff
        '
        txtAllSetoff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtAllSetoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtAllSetoff.Location = New System.Drawing.Point(869, 732)
        txtAllSetoff.Margin = New System.Windows.Forms.Padding(4)
        txtAllSetoff.Name = "txtAllSetoff"
        txtAllSetoff.ReadOnly = True
        txtAllSetoff.Size = New System.Drawing.Size(135, 23)
        txtAllSetoff.TabIndex = 28
        txtAllSetoff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAllBf
        '
        txtAllBf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtAllBf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtAllBf.Location = New System.Drawing.Point(745, 732)
        txtAllBf.Margin = New System.Windows.Forms.Padding(4)
        txtAllBf.Name = "txtAllBf"
        txtAllBf.ReadOnly = True
        txtAllBf.Size = New System.Drawing.Size(116, 23)
        txtAllBf.TabIndex = 27
        txtAllBf.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDepBalance
        '
        txtDepBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtDepBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtDepBalance.Location = New System.Drawing.Point(636, 732)
        txtDepBalance.Margin = New System.Windows.Forms.Padding(4)
        txtDepBalance.Name = "txtDepBalance"
        txtDepBalance.ReadOnly = True
        txtDepBalance.Size = New System.Drawing.Size(101, 23)
        txtDepBalance.TabIndex = 26
        txtDepBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDepSetOff
        '
        txtDepSetOff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtDepSetOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtDepSetOff.Location = New System.Drawing.Point(285, 732)
        txtDepSetOff.Margin = New System.Windows.Forms.Padding(4)
        txtDepSetOff.Name = "txtDepSetOff"
        txtDepSetOff.ReadOnly = True
        txtDepSetOff.Size = New System.Drawing.Size(131, 23)
        txtDepSetOff.TabIndex = 25
        txtDepSetOff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDepBF
        '
        txtDepBF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtDepBF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtDepBF.Location = New System.Drawing.Point(150, 732)
        txtDepBF.Margin = New System.Windows.Forms.Padding(4)
        txtDepBF.Name = "txtDepBF"
        txtDepBF.ReadOnly = True
        txtDepBF.Size = New System.Drawing.Size(127, 23)
        txtDepBF.TabIndex = 24
        txtDepBF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnFillFromDep
        '
        btnFillFromDep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnFillFromDep.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        btnFillFromDep.Location = New System.Drawing.Point(32, 732)
        btnFillFromDep.Margin = New System.Windows.Forms.Padding(4)
        btnFillFromDep.Name = "btnFillFromDep"
        btnFillFromDep.Size = New System.Drawing.Size(70, 28)
        btnFillFromDep.TabIndex = 23
        btnFillFromDep.Text = "...."
        ToolTip1.SetToolTip(btnFillFromDep, "Copy Unabsorbed Depreciation from Previous Year .")
        btnFillFromDep.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.Location = New System.Drawing.Point(196, 494)
        Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(222, 20)
        Label4.TabIndex = 22
        Label4.Text = "Unabsorbed Depreciation"
        '
        'sprDepreciation
        '
        sprDepreciation.About = "3.0.2004.2005"
        sprDepreciation.AccessibleDescription = "sprDepreciation, Sheet1, Row 0, Column 0, "
        sprDepreciation.BackColor = System.Drawing.Color.Transparent
        sprDepreciation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        sprDepreciation.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        sprDepreciation.ContextMenuStrip = ContextMenuStrip1
        sprDepreciation.EditModeReplace = True
        sprDepreciation.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        sprDepreciation.Location = New System.Drawing.Point(32, 516)
        sprDepreciation.Margin = New System.Windows.Forms.Padding(4)
        sprDepreciation.Name = "sprDepreciation"
        sprDepreciation.RightToLeft = System.Windows.Forms.RightToLeft.No
        sprDepreciation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {sprDepreciation_Sheet1})
        sprDepreciation.Size = New System.Drawing.Size(1279, 212)
        sprDepreciation.TabIndex = 21
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        sprDepreciation.TextTipAppearance = TipAppearance2
        sprDepreciation.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        sprDepreciation.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprDepreciation_Sheet1
        '
        sprDepreciation_Sheet1.Reset()
        sprDepreciation_Sheet1.SheetName = "Sheet1"
        sprDepreciation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        sprDepreciation_Sheet1.ColumnCount = 9
        sprDepreciation_Sheet1.ColumnHeader.RowCount = 2
        sprDepreciation_Sheet1.RowCount = 5
        sprDepreciation_Sheet1.Cells.Get(0, 4).Formula = "RC[-3]-RC[-2]-RC[-1]"
        sprDepreciation_Sheet1.Cells.Get(0, 4).Value = 0.0R
        sprDepreciation_Sheet1.Cells.Get(0, 8).Formula = "RC[-3]-RC[-2]-RC[-1]"
        sprDepreciation_Sheet1.Cells.Get(0, 8).Value = 0.0R
        sprDepreciation_Sheet1.Cells.Get(1, 4).Formula = "RC[-3]-RC[-2]-RC[-1]"
        sprDepreciation_Sheet1.Cells.Get(1, 4).Value = 0.0R
        sprDepreciation_Sheet1.Cells.Get(1, 8).Formula = "RC[-3]-RC[-2]-RC[-1]"
        sprDepreciation_Sheet1.Cells.Get(1, 8).Value = 0.0R
        sprDepreciation_Sheet1.Cells.Get(2, 4).Formula = "RC[-3]-RC[-2]-RC[-1]"
        sprDepreciation_Sheet1.Cells.Get(2, 4).Value = 0.0R
        sprDepreciation_Sheet1.Cells.Get(2, 8).Formula = "RC[-3]-RC[-2]-RC[-1]"
        sprDepreciation_Sheet1.Cells.Get(2, 8).Value = 0.0R
        sprDepreciation_Sheet1.Cells.Get(3, 4).Formula = "RC[-3]-RC[-2]-RC[-1]"
        sprDepreciation_Sheet1.Cells.Get(3, 4).Value = 0.0R
        sprDepreciation_Sheet1.Cells.Get(3, 8).Formula = "RC[-3]-RC[-2]-RC[-1]"
        sprDepreciation_Sheet1.Cells.Get(3, 8).Value = 0.0R
        sprDepreciation_Sheet1.Cells.Get(4, 4).Formula = "RC[-3]-RC[-2]-RC[-1]"
        sprDepreciation_Sheet1.Cells.Get(4, 4).Value = 0.0R
        sprDepreciation_Sheet1.Cells.Get(4, 8).Formula = "RC[-3]-RC[-2]-RC[-1]"
        sprDepreciation_Sheet1.Cells.Get(4, 8).Value = 0.0R
        sprDepreciation_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        sprDepreciation_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "A.Y."
        sprDepreciation_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 4
        sprDepreciation_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprDepreciation_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Depreciation"
        sprDepreciation_Sheet1.ColumnHeader.Cells.Get(0, 5).ColumnSpan = 4
        sprDepreciation_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprDepreciation_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Allowance under section 35(4)"
        sprDepreciation_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Amount of brought forward unabsorbed depreciation"
        sprDepreciation_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Amount of depreciation set-off against the current year income"
        sprDepreciation_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "Amount as adjusted  on account of opting for taxation  under section  115BAA"
        sprDepreciation_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Balance Carried Forward to the next Year"
        sprDepreciation_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "Amount of brought forward unabsorbed allowance"
        sprDepreciation_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "Amount of allowance set-off against the current year income"
        sprDepreciation_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "Amount as adjusted  on account of opting for taxation  under section  115BAA"
        sprDepreciation_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "Balance Carried forward to the next Year"
        sprDepreciation_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        sprDepreciation_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        sprDepreciation_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        sprDepreciation_Sheet1.ColumnHeader.Rows.Get(1).Height = 75.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Editable = True
        ComboBoxCellType1.ListWidth = 0
        sprDepreciation_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        sprDepreciation_Sheet1.Columns.Get(0).Width = 83.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        NumberCellType1.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.OpenParentheses
        NumberCellType1.ShowSeparator = True
        sprDepreciation_Sheet1.Columns.Get(1).CellType = NumberCellType1
        sprDepreciation_Sheet1.Columns.Get(1).Label = "Amount of brought forward unabsorbed depreciation"
        sprDepreciation_Sheet1.Columns.Get(1).Width = 118.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = 0R
        NumberCellType2.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.OpenParentheses
        sprDepreciation_Sheet1.Columns.Get(2).CellType = NumberCellType2
        sprDepreciation_Sheet1.Columns.Get(2).Label = "Amount of depreciation set-off against the current year income"
        sprDepreciation_Sheet1.Columns.Get(2).Width = 153.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        NumberCellType3.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.OpenParentheses
        NumberCellType3.ShowSeparator = True
        sprDepreciation_Sheet1.Columns.Get(3).CellType = NumberCellType3
        sprDepreciation_Sheet1.Columns.Get(3).Label = "Amount as adjusted  on account of opting for taxation  under section  115BAA"
        sprDepreciation_Sheet1.Columns.Get(3).Width = 218.0!
        sprDepreciation_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.Transparent
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.OpenParentheses
        NumberCellType4.ShowSeparator = True
        sprDepreciation_Sheet1.Columns.Get(4).CellType = NumberCellType4
        sprDepreciation_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprDepreciation_Sheet1.Columns.Get(4).Formula = "RC[-3]-RC[-2]-RC[-1]"
        sprDepreciation_Sheet1.Columns.Get(4).Label = "Balance Carried Forward to the next Year"
        sprDepreciation_Sheet1.Columns.Get(4).Locked = False
        sprDepreciation_Sheet1.Columns.Get(4).Width = 105.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        NumberCellType5.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.OpenParentheses
        NumberCellType5.ShowSeparator = True
        sprDepreciation_Sheet1.Columns.Get(5).CellType = NumberCellType5
        sprDepreciation_Sheet1.Columns.Get(5).Label = "Amount of brought forward unabsorbed allowance"
        sprDepreciation_Sheet1.Columns.Get(5).Locked = False
        sprDepreciation_Sheet1.Columns.Get(5).Width = 113.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = 0R
        NumberCellType6.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.OpenParentheses
        sprDepreciation_Sheet1.Columns.Get(6).CellType = NumberCellType6
        sprDepreciation_Sheet1.Columns.Get(6).Label = "Amount of allowance set-off against the current year income"
        sprDepreciation_Sheet1.Columns.Get(6).Width = 144.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        NumberCellType7.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.OpenParentheses
        NumberCellType7.ShowSeparator = True
        sprDepreciation_Sheet1.Columns.Get(7).CellType = NumberCellType7
        sprDepreciation_Sheet1.Columns.Get(7).Label = "Amount as adjusted  on account of opting for taxation  under section  115BAA"
        sprDepreciation_Sheet1.Columns.Get(7).Width = 161.0!
        sprDepreciation_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.Transparent
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        NumberCellType8.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.OpenParentheses
        NumberCellType8.ShowSeparator = True
        sprDepreciation_Sheet1.Columns.Get(8).CellType = NumberCellType8
        sprDepreciation_Sheet1.Columns.Get(8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprDepreciation_Sheet1.Columns.Get(8).Formula = "RC[-3]-RC[-2]-RC[-1]"
        sprDepreciation_Sheet1.Columns.Get(8).Label = "Balance Carried forward to the next Year"
        sprDepreciation_Sheet1.Columns.Get(8).Locked = False
        sprDepreciation_Sheet1.Columns.Get(8).Width = 111.0!
        sprDepreciation_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        sprDepreciation_Sheet1.RowHeader.Columns.Default.Resizable = True
        sprDepreciation_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        sprDepreciation_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        sprDepreciation_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        sprDepreciation_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        sprDepreciation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtTotalBuss
        '
        txtTotalBuss.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtTotalBuss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtTotalBuss.Location = New System.Drawing.Point(687, 465)
        txtTotalBuss.Margin = New System.Windows.Forms.Padding(4)
        txtTotalBuss.Name = "txtTotalBuss"
        txtTotalBuss.ReadOnly = True
        txtTotalBuss.Size = New System.Drawing.Size(113, 23)
        txtTotalBuss.TabIndex = 20
        txtTotalBuss.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDep
        '
        txtDep.BackColor = System.Drawing.Color.White
        txtDep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtDep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtDep.Location = New System.Drawing.Point(687, 411)
        txtDep.Margin = New System.Windows.Forms.Padding(4)
        txtDep.Name = "txtDep"
        txtDep.Size = New System.Drawing.Size(113, 23)
        txtDep.TabIndex = 19
        txtDep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        ToolTip1.SetToolTip(txtDep, "Enter amount with - (negative) sign")
        '
        'txtCapital
        '
        txtCapital.BackColor = System.Drawing.Color.White
        txtCapital.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtCapital.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCapital.Location = New System.Drawing.Point(687, 438)
        txtCapital.Margin = New System.Windows.Forms.Padding(4)
        txtCapital.Name = "txtCapital"
        txtCapital.Size = New System.Drawing.Size(113, 23)
        txtCapital.TabIndex = 18
        txtCapital.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.Location = New System.Drawing.Point(563, 468)
        Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(112, 17)
        Label10.TabIndex = 17
        Label10.Text = "Business Loss"
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.Location = New System.Drawing.Point(271, 441)
        Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(388, 17)
        Label9.TabIndex = 16
        Label9.Text = "Capital Expenditure on Scientific Research u/s 35(4)"
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.Location = New System.Drawing.Point(532, 414)
        Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(139, 17)
        Label8.TabIndex = 15
        Label8.Text = "Depreciation Loss"
        '
        'Label7
        '
        Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label7.Location = New System.Drawing.Point(676, 405)
        Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(133, 1)
        Label7.TabIndex = 14
        Label7.Text = "Label7"
        '
        'ToolTip1
        '
        ToolTip1.IsBalloon = True
        '
        'pnlMain
        '
        pnlMain.Controls.Add(Me.pnlBfLosses)
        pnlMain.Controls.Add(Me.pnlDeduction)
        pnlMain.Controls.Add(Me.pnlSetoff)
        pnlMain.Controls.Add(Me.pnlTop)
        pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        pnlMain.Location = New System.Drawing.Point(0, 0)
        pnlMain.Margin = New System.Windows.Forms.Padding(4)
        pnlMain.Name = "pnlMain"
        pnlMain.Size = New System.Drawing.Size(1810, 1003)
        pnlMain.TabIndex = 10
        '
        'frmDeduction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1810, 1055)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlBottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmDeduction"
        Me.Text = "TaxPro IT Deductions"
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.picPreviousData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom.ResumeLayout(False)
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbCrtl.ResumeLayout(False)
        Me.grbCrtl.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnlSetoff.ResumeLayout(False)
        Me.pnlSetoff.PerformLayout()
        CType(Me.sprBfLosses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprBfLosses_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPrevLossSetOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPrevLossSetOff_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCurrLosses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCurrLosses_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDeduction.ResumeLayout(False)
        Me.pnlDeduction.PerformLayout()
        Me.pnl80UDetails.ResumeLayout(False)
        CType(Me.spr80UDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80UDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlsch80LA.ResumeLayout(False)
        Me.pnlsch80LA.PerformLayout()
        CType(Me.sprsch80LA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprsch80LA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlsch80IAC.ResumeLayout(False)
        CType(Me.sprSch80IAC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSch80IAC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl80DDDetails.ResumeLayout(False)
        CType(Me.spr80DDDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80DDDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDeduction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDeduction_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBfLosses.ResumeLayout(False)
        Me.pnlBfLosses.PerformLayout()
        Me.pnlNewRegime.ResumeLayout(False)
        Me.pnlNewRegime.PerformLayout()
        CType(Me.sprCurrLossesNewRegime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCurrLossesNewRegime_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDepreciation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDepreciation_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
