Partial Class frmDeduction
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeduction))
        Dim TipAppearance35 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType36 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType37 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance36 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType38 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType39 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType40 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType41 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType42 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType43 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType44 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType45 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.txtGrossTotalIncome1.Size = New System.Drawing.Size(113, 23)
        Me.txtGrossTotalIncome1.TabIndex = 23
        Me.txtGrossTotalIncome1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(337, 10)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 17)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Current Year Loss"
        '
        'sprCurrLossesNewRegime
        '
        Me.sprCurrLossesNewRegime.About = "3.0.2004.2005"
        Me.sprCurrLossesNewRegime.AccessibleDescription = "sprCurrLossesNewRegime, Sheet1, Row 0, Column 0, Salaries"
        Me.sprCurrLossesNewRegime.BackColor = System.Drawing.Color.Transparent
        Me.sprCurrLossesNewRegime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprCurrLossesNewRegime.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprCurrLossesNewRegime.EditModeReplace = True
        Me.sprCurrLossesNewRegime.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprCurrLossesNewRegime.Location = New System.Drawing.Point(8, 32)
        Me.sprCurrLossesNewRegime.Margin = New System.Windows.Forms.Padding(4)
        Me.sprCurrLossesNewRegime.Name = "sprCurrLossesNewRegime"
        Me.sprCurrLossesNewRegime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprCurrLossesNewRegime.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCurrLossesNewRegime_Sheet1})
        Me.sprCurrLossesNewRegime.Size = New System.Drawing.Size(1241, 340)
        Me.sprCurrLossesNewRegime.TabIndex = 14
        TipAppearance35.BackColor = System.Drawing.SystemColors.Info
        TipAppearance35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance35.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprCurrLossesNewRegime.TextTipAppearance = TipAppearance35
        Me.sprCurrLossesNewRegime.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprCurrLossesNewRegime.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprCurrLossesNewRegime_Sheet1
        '
        Me.sprCurrLossesNewRegime_Sheet1.Reset()
        Me.sprCurrLossesNewRegime_Sheet1.SheetName = "Sheet1"
        Me.sprCurrLossesNewRegime_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCurrLossesNewRegime_Sheet1.ColumnCount = 6
        Me.sprCurrLossesNewRegime_Sheet1.RowCount = 12
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(0, 0).Value = "Salaries"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(0, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(0, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(0, 5).Value = 0.0R
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(1, 0).Value = "House Property"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(1, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(1, 5).Value = 0.0R
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(2, 0).Value = "Business/Profession"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(2, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(2, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(2, 5).Value = 0.0R
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(3, 0).Value = "Speculation Business"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(3, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(3, 5).Value = 0.0R
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(4, 0).Value = "STCG Taxable @ 15 %"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(4, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(4, 5).Value = 0.0R
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(5, 0).Value = "STCG Taxable @ 30%"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(5, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(5, 5).Value = 0.0R
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(6, 0).Value = "STCG Taxable @ Normal Rates"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(6, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(6, 5).Value = 0.0R
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(7, 0).Value = "LTCG Taxable @10%"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(7, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(7, 5).Value = 0.0R
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(8, 0).Value = "LTCG Taxable @20%"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(8, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(8, 5).Value = 0.0R
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(9, 0).Value = "Other Source"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(9, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(9, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(9, 5).Value = 0.0R
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(10, 0).Value = "Owning Race Horses"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(10, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(10, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(10, 5).Value = 0.0R
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(11, 0).Value = "Specified Business"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(11, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLossesNewRegime_Sheet1.Cells.Get(11, 5).Value = 0.0R
        Me.sprCurrLossesNewRegime_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Source of Income"
        Me.sprCurrLossesNewRegime_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Income of Current Year"
        Me.sprCurrLossesNewRegime_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "House Property Loss Set off"
        Me.sprCurrLossesNewRegime_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Business Loss (Excluding Speculation Loss Set off)"
        Me.sprCurrLossesNewRegime_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Other Sources Loss(Excluding Loss from Race Horses)Set off"
        Me.sprCurrLossesNewRegime_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Current Year's Income After Set off"
        Me.sprCurrLossesNewRegime_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCurrLossesNewRegime_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprCurrLossesNewRegime_Sheet1.ColumnHeader.Rows.Get(0).Height = 41.0!
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(0).CellType = TextCellType17
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(0).Label = "Source of Income"
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(0).Locked = True
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(0).Width = 208.0!
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        NumberCellType33.DecimalPlaces = 0
        NumberCellType33.MaximumValue = 99999999999999.0R
        NumberCellType33.MinimumValue = -99999999999999.0R
        NumberCellType33.ShowSeparator = True
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(1).CellType = NumberCellType33
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(1).Label = "Income of Current Year"
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(1).Locked = True
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(1).Width = 126.0!
        NumberCellType34.DecimalPlaces = 0
        NumberCellType34.MaximumValue = 99999999999999.0R
        NumberCellType34.MinimumValue = -99999999999999.0R
        NumberCellType34.ShowSeparator = True
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(2).CellType = NumberCellType34
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(2).Label = "House Property Loss Set off"
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(2).Width = 123.0!
        NumberCellType35.DecimalPlaces = 0
        NumberCellType35.MaximumValue = 99999999999999.0R
        NumberCellType35.MinimumValue = -99999999999999.0R
        NumberCellType35.ShowSeparator = True
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(3).CellType = NumberCellType35
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(3).Label = "Business Loss (Excluding Speculation Loss Set off)"
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(3).Width = 139.0!
        NumberCellType36.DecimalPlaces = 0
        NumberCellType36.MaximumValue = 99999999999999.0R
        NumberCellType36.MinimumValue = -99999999999999.0R
        NumberCellType36.ShowSeparator = True
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(4).CellType = NumberCellType36
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(4).Label = "Other Sources Loss(Excluding Loss from Race Horses)Set off"
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(4).Width = 131.0!
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Transparent
        NumberCellType37.DecimalPlaces = 0
        NumberCellType37.MaximumValue = 99999999999999.0R
        NumberCellType37.MinimumValue = 0.0R
        NumberCellType37.ShowSeparator = True
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(5).CellType = NumberCellType37
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(5).Label = "Current Year's Income After Set off"
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(5).Locked = True
        Me.sprCurrLossesNewRegime_Sheet1.Columns.Get(5).Width = 138.0!
        Me.sprCurrLossesNewRegime_Sheet1.FrozenColumnCount = 1
        Me.sprCurrLossesNewRegime_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprCurrLossesNewRegime_Sheet1.LockBackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprCurrLossesNewRegime_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprCurrLossesNewRegime_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCurrLossesNewRegime_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprCurrLossesNewRegime_Sheet1.Rows.Get(0).Height = 19.0!
        Me.sprCurrLossesNewRegime_Sheet1.Rows.Get(1).Height = 19.0!
        Me.sprCurrLossesNewRegime_Sheet1.Rows.Get(2).Height = 19.0!
        Me.sprCurrLossesNewRegime_Sheet1.Rows.Get(3).Height = 19.0!
        Me.sprCurrLossesNewRegime_Sheet1.Rows.Get(5).Height = 19.0!
        Me.sprCurrLossesNewRegime_Sheet1.Rows.Get(8).Height = 19.0!
        Me.sprCurrLossesNewRegime_Sheet1.Rows.Get(9).Height = 19.0!
        Me.sprCurrLossesNewRegime_Sheet1.Rows.Get(10).Height = 19.0!
        Me.sprCurrLossesNewRegime_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCurrLossesNewRegime_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprCurrLossesNewRegime_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprCurrLossesNewRegime.SetViewportLeftColumn(0, 0, 1)
        Me.sprCurrLossesNewRegime.SetActiveViewport(0, 0, -1)
        '
        'txtOtherLossCF1
        '
        Me.txtOtherLossCF1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOtherLossCF1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherLossCF1.Location = New System.Drawing.Point(861, 375)
        Me.txtOtherLossCF1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherLossCF1.Name = "txtOtherLossCF1"
        Me.txtOtherLossCF1.ReadOnly = True
        Me.txtOtherLossCF1.Size = New System.Drawing.Size(113, 23)
        Me.txtOtherLossCF1.TabIndex = 22
        Me.txtOtherLossCF1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOtherLoss1
        '
        Me.txtOtherLoss1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOtherLoss1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherLoss1.Location = New System.Drawing.Point(901, 4)
        Me.txtOtherLoss1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherLoss1.Name = "txtOtherLoss1"
        Me.txtOtherLoss1.ReadOnly = True
        Me.txtOtherLoss1.Size = New System.Drawing.Size(133, 23)
        Me.txtOtherLoss1.TabIndex = 17
        Me.txtOtherLoss1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBussLoss1
        '
        Me.txtBussLoss1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBussLoss1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBussLoss1.Location = New System.Drawing.Point(717, 4)
        Me.txtBussLoss1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBussLoss1.Name = "txtBussLoss1"
        Me.txtBussLoss1.ReadOnly = True
        Me.txtBussLoss1.Size = New System.Drawing.Size(133, 23)
        Me.txtBussLoss1.TabIndex = 16
        Me.txtBussLoss1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHPLoss1
        '
        Me.txtHPLoss1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHPLoss1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPLoss1.Location = New System.Drawing.Point(539, 5)
        Me.txtHPLoss1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHPLoss1.Name = "txtHPLoss1"
        Me.txtHPLoss1.ReadOnly = True
        Me.txtHPLoss1.Size = New System.Drawing.Size(133, 23)
        Me.txtHPLoss1.TabIndex = 15
        Me.txtHPLoss1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtHPLoss1, "Set off loss under 'Income from House Property' shall be restricted to Rs. 2 lakh" & _
        " with effect from AY 2018-19.[Sec. 71(3A)]")
        '
        'txtBussLossCF1
        '
        Me.txtBussLossCF1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBussLossCF1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBussLossCF1.Location = New System.Drawing.Point(687, 375)
        Me.txtBussLossCF1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBussLossCF1.Name = "txtBussLossCF1"
        Me.txtBussLossCF1.ReadOnly = True
        Me.txtBussLossCF1.Size = New System.Drawing.Size(113, 23)
        Me.txtBussLossCF1.TabIndex = 21
        Me.txtBussLossCF1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(269, 380)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(222, 17)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Losses to be Carried Forward"
        '
        'txtHPLossCF1
        '
        Me.txtHPLossCF1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHPLossCF1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPLossCF1.Location = New System.Drawing.Point(511, 375)
        Me.txtHPLossCF1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHPLossCF1.Name = "txtHPLossCF1"
        Me.txtHPLossCF1.ReadOnly = True
        Me.txtHPLossCF1.Size = New System.Drawing.Size(113, 23)
        Me.txtHPLossCF1.TabIndex = 20
        Me.txtHPLossCF1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Maroon
        Me.Label13.Location = New System.Drawing.Point(812, 414)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(433, 49)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "From AY 2019-20 and onwords Depreciation Loss will be autocalculated on the basis " & _
        "of figure of depreciation as per IT act."
        '
        'txtCurAllowSetoff
        '
        Me.txtCurAllowSetoff.BackColor = System.Drawing.Color.White
        Me.txtCurAllowSetoff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCurAllowSetoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurAllowSetoff.Location = New System.Drawing.Point(979, 489)
        Me.txtCurAllowSetoff.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCurAllowSetoff.Name = "txtCurAllowSetoff"
        Me.txtCurAllowSetoff.Size = New System.Drawing.Size(151, 23)
        Me.txtCurAllowSetoff.TabIndex = 32
        Me.txtCurAllowSetoff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCurDepSetoff
        '
        Me.txtCurDepSetoff.BackColor = System.Drawing.Color.White
        Me.txtCurDepSetoff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCurDepSetoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurDepSetoff.Location = New System.Drawing.Point(453, 489)
        Me.txtCurDepSetoff.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCurDepSetoff.Name = "txtCurDepSetoff"
        Me.txtCurDepSetoff.Size = New System.Drawing.Size(139, 23)
        Me.txtCurDepSetoff.TabIndex = 31
        Me.txtCurDepSetoff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtCurDepSetoff, "Depreciation loss should be set-off manually")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(693, 494)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(264, 20)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "Allowance under section 35(4)"
        '
        'txtAllBalance
        '
        Me.txtAllBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAllBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAllBalance.Location = New System.Drawing.Point(1182, 732)
        Me.txtAllBalance.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAllBalance.Name = "txtAllBalance"
        Me.txtAllBalance.ReadOnly = True
        Me.txtAllBalance.Size = New System.Drawing.Size(129, 23)
        Me.txtAllBalance.TabIndex = 29
        Me.txtAllBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAllSetoff
        '
        Me.txtAllSetoff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAllSetoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAllSetoff.Location = New System.Drawing.Point(869, 732)
        Me.txtAllSetoff.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAllSetoff.Name = "txtAllSetoff"
        Me.txtAllSetoff.ReadOnly = True
        Me.txtAllSetoff.Size = New System.Drawing.Size(135, 23)
        Me.txtAllSetoff.TabIndex = 28
        Me.txtAllSetoff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAllBf
        '
        Me.txtAllBf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAllBf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAllBf.Location = New System.Drawing.Point(745, 732)
        Me.txtAllBf.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAllBf.Name = "txtAllBf"
        Me.txtAllBf.ReadOnly = True
        Me.txtAllBf.Size = New System.Drawing.Size(116, 23)
        Me.txtAllBf.TabIndex = 27
        Me.txtAllBf.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDepBalance
        '
        Me.txtDepBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDepBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDepBalance.Location = New System.Drawing.Point(636, 732)
        Me.txtDepBalance.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDepBalance.Name = "txtDepBalance"
        Me.txtDepBalance.ReadOnly = True
        Me.txtDepBalance.Size = New System.Drawing.Size(101, 23)
        Me.txtDepBalance.TabIndex = 26
        Me.txtDepBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDepSetOff
        '
        Me.txtDepSetOff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDepSetOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDepSetOff.Location = New System.Drawing.Point(285, 732)
        Me.txtDepSetOff.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDepSetOff.Name = "txtDepSetOff"
        Me.txtDepSetOff.ReadOnly = True
        Me.txtDepSetOff.Size = New System.Drawing.Size(131, 23)
        Me.txtDepSetOff.TabIndex = 25
        Me.txtDepSetOff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDepBF
        '
        Me.txtDepBF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDepBF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDepBF.Location = New System.Drawing.Point(150, 732)
        Me.txtDepBF.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDepBF.Name = "txtDepBF"
        Me.txtDepBF.ReadOnly = True
        Me.txtDepBF.Size = New System.Drawing.Size(127, 23)
        Me.txtDepBF.TabIndex = 24
        Me.txtDepBF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnFillFromDep
        '
        Me.btnFillFromDep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFillFromDep.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFillFromDep.Location = New System.Drawing.Point(32, 732)
        Me.btnFillFromDep.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFillFromDep.Name = "btnFillFromDep"
        Me.btnFillFromDep.Size = New System.Drawing.Size(70, 28)
        Me.btnFillFromDep.TabIndex = 23
        Me.btnFillFromDep.Text = "...."
        Me.ToolTip1.SetToolTip(Me.btnFillFromDep, "Copy Unabsorbed Depreciation from Previous Year .")
        Me.btnFillFromDep.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(196, 494)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(222, 20)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Unabsorbed Depreciation"
        '
        'sprDepreciation
        '
        Me.sprDepreciation.About = "3.0.2004.2005"
        Me.sprDepreciation.AccessibleDescription = "sprDepreciation, Sheet1, Row 0, Column 0, "
        Me.sprDepreciation.BackColor = System.Drawing.Color.Transparent
        Me.sprDepreciation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDepreciation.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDepreciation.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprDepreciation.EditModeReplace = True
        Me.sprDepreciation.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDepreciation.Location = New System.Drawing.Point(32, 516)
        Me.sprDepreciation.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDepreciation.Name = "sprDepreciation"
        Me.sprDepreciation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDepreciation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDepreciation_Sheet1})
        Me.sprDepreciation.Size = New System.Drawing.Size(1279, 212)
        Me.sprDepreciation.TabIndex = 21
        TipAppearance36.BackColor = System.Drawing.SystemColors.Info
        TipAppearance36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance36.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDepreciation.TextTipAppearance = TipAppearance36
        Me.sprDepreciation.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDepreciation.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprDepreciation_Sheet1
        '
        Me.sprDepreciation_Sheet1.Reset()
        Me.sprDepreciation_Sheet1.SheetName = "Sheet1"
        Me.sprDepreciation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDepreciation_Sheet1.ColumnCount = 9
        Me.sprDepreciation_Sheet1.ColumnHeader.RowCount = 2
        Me.sprDepreciation_Sheet1.RowCount = 5
        Me.sprDepreciation_Sheet1.Cells.Get(0, 4).Formula = "RC[-3]-RC[-2]-RC[-1]"
        Me.sprDepreciation_Sheet1.Cells.Get(0, 4).Value = 0.0R
        Me.sprDepreciation_Sheet1.Cells.Get(0, 8).Formula = "RC[-3]-RC[-2]-RC[-1]"
        Me.sprDepreciation_Sheet1.Cells.Get(0, 8).Value = 0.0R
        Me.sprDepreciation_Sheet1.Cells.Get(1, 4).Formula = "RC[-3]-RC[-2]-RC[-1]"
        Me.sprDepreciation_Sheet1.Cells.Get(1, 4).Value = 0.0R
        Me.sprDepreciation_Sheet1.Cells.Get(1, 8).Formula = "RC[-3]-RC[-2]-RC[-1]"
        Me.sprDepreciation_Sheet1.Cells.Get(1, 8).Value = 0.0R
        Me.sprDepreciation_Sheet1.Cells.Get(2, 4).Formula = "RC[-3]-RC[-2]-RC[-1]"
        Me.sprDepreciation_Sheet1.Cells.Get(2, 4).Value = 0.0R
        Me.sprDepreciation_Sheet1.Cells.Get(2, 8).Formula = "RC[-3]-RC[-2]-RC[-1]"
        Me.sprDepreciation_Sheet1.Cells.Get(2, 8).Value = 0.0R
        Me.sprDepreciation_Sheet1.Cells.Get(3, 4).Formula = "RC[-3]-RC[-2]-RC[-1]"
        Me.sprDepreciation_Sheet1.Cells.Get(3, 4).Value = 0.0R
        Me.sprDepreciation_Sheet1.Cells.Get(3, 8).Formula = "RC[-3]-RC[-2]-RC[-1]"
        Me.sprDepreciation_Sheet1.Cells.Get(3, 8).Value = 0.0R
        Me.sprDepreciation_Sheet1.Cells.Get(4, 4).Formula = "RC[-3]-RC[-2]-RC[-1]"
        Me.sprDepreciation_Sheet1.Cells.Get(4, 4).Value = 0.0R
        Me.sprDepreciation_Sheet1.Cells.Get(4, 8).Formula = "RC[-3]-RC[-2]-RC[-1]"
        Me.sprDepreciation_Sheet1.Cells.Get(4, 8).Value = 0.0R
        Me.sprDepreciation_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprDepreciation_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "A.Y."
        Me.sprDepreciation_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 4
        Me.sprDepreciation_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDepreciation_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Depreciation"
        Me.sprDepreciation_Sheet1.ColumnHeader.Cells.Get(0, 5).ColumnSpan = 4
        Me.sprDepreciation_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDepreciation_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Allowance under section 35(4)"
        Me.sprDepreciation_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Amount of brought forward unabsorbed depreciation"
        Me.sprDepreciation_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Amount of depreciation set-off against the current year income"
        Me.sprDepreciation_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "Amount as adjusted  on account of opting for taxation  under section  115BAA"
        Me.sprDepreciation_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Balance Carried Forward to the next Year"
        Me.sprDepreciation_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "Amount of brought forward unabsorbed allowance"
        Me.sprDepreciation_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "Amount of allowance set-off against the current year income"
        Me.sprDepreciation_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "Amount as adjusted  on account of opting for taxation  under section  115BAA"
        Me.sprDepreciation_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "Balance Carried forward to the next Year"
        Me.sprDepreciation_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDepreciation_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDepreciation_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        Me.sprDepreciation_Sheet1.ColumnHeader.Rows.Get(1).Height = 75.0!
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Editable = True
        ComboBoxCellType4.ListWidth = 0
        Me.sprDepreciation_Sheet1.Columns.Get(0).CellType = ComboBoxCellType4
        Me.sprDepreciation_Sheet1.Columns.Get(0).Width = 83.0!
        NumberCellType38.DecimalPlaces = 0
        NumberCellType38.MaximumValue = 99999999999999.0R
        NumberCellType38.MinimumValue = -99999999999999.0R
        NumberCellType38.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.WithMinusSign
        NumberCellType38.ShowSeparator = True
        Me.sprDepreciation_Sheet1.Columns.Get(1).CellType = NumberCellType38
        Me.sprDepreciation_Sheet1.Columns.Get(1).Label = "Amount of brought forward unabsorbed depreciation"
        Me.sprDepreciation_Sheet1.Columns.Get(1).Width = 118.0!
        NumberCellType39.DecimalPlaces = 0
        NumberCellType39.MaximumValue = 99999999999999.0R
        NumberCellType39.MinimumValue = 0.0R
        NumberCellType39.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.WithMinusSign
        Me.sprDepreciation_Sheet1.Columns.Get(2).CellType = NumberCellType39
        Me.sprDepreciation_Sheet1.Columns.Get(2).Label = "Amount of depreciation set-off against the current year income"
        Me.sprDepreciation_Sheet1.Columns.Get(2).Width = 153.0!
        NumberCellType40.DecimalPlaces = 0
        NumberCellType40.MaximumValue = 99999999999999.0R
        NumberCellType40.MinimumValue = -99999999999999.0R
        NumberCellType40.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.WithMinusSign
        NumberCellType40.ShowSeparator = True
        Me.sprDepreciation_Sheet1.Columns.Get(3).CellType = NumberCellType40
        Me.sprDepreciation_Sheet1.Columns.Get(3).Label = "Amount as adjusted  on account of opting for taxation  under section  115BAA"
        Me.sprDepreciation_Sheet1.Columns.Get(3).Width = 218.0!
        Me.sprDepreciation_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.Transparent
        NumberCellType41.DecimalPlaces = 0
        NumberCellType41.MaximumValue = 99999999999999.0R
        NumberCellType41.MinimumValue = -99999999999999.0R
        NumberCellType41.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.WithMinusSign
        NumberCellType41.ShowSeparator = True
        Me.sprDepreciation_Sheet1.Columns.Get(4).CellType = NumberCellType41
        Me.sprDepreciation_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDepreciation_Sheet1.Columns.Get(4).Formula = "RC[-3]-RC[-2]-RC[-1]"
        Me.sprDepreciation_Sheet1.Columns.Get(4).Label = "Balance Carried Forward to the next Year"
        Me.sprDepreciation_Sheet1.Columns.Get(4).Locked = False
        Me.sprDepreciation_Sheet1.Columns.Get(4).Width = 105.0!
        NumberCellType42.DecimalPlaces = 0
        NumberCellType42.MaximumValue = 99999999999999.0R
        NumberCellType42.MinimumValue = -99999999999999.0R
        NumberCellType42.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.WithMinusSign
        NumberCellType42.ShowSeparator = True
        Me.sprDepreciation_Sheet1.Columns.Get(5).CellType = NumberCellType42
        Me.sprDepreciation_Sheet1.Columns.Get(5).Label = "Amount of brought forward unabsorbed allowance"
        Me.sprDepreciation_Sheet1.Columns.Get(5).Locked = False
        Me.sprDepreciation_Sheet1.Columns.Get(5).Width = 113.0!
        NumberCellType43.DecimalPlaces = 0
        NumberCellType43.MaximumValue = 99999999999999.0R
        NumberCellType43.MinimumValue = 0.0R
        NumberCellType43.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.WithMinusSign
        Me.sprDepreciation_Sheet1.Columns.Get(6).CellType = NumberCellType43
        Me.sprDepreciation_Sheet1.Columns.Get(6).Label = "Amount of allowance set-off against the current year income"
        Me.sprDepreciation_Sheet1.Columns.Get(6).Width = 144.0!
        NumberCellType44.DecimalPlaces = 0
        NumberCellType44.MaximumValue = 99999999999999.0R
        NumberCellType44.MinimumValue = -99999999999999.0R
        NumberCellType44.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.WithMinusSign
        NumberCellType44.ShowSeparator = True
        Me.sprDepreciation_Sheet1.Columns.Get(7).CellType = NumberCellType44
        Me.sprDepreciation_Sheet1.Columns.Get(7).Label = "Amount as adjusted  on account of opting for taxation  under section  115BAA"
        Me.sprDepreciation_Sheet1.Columns.Get(7).Width = 161.0!
        Me.sprDepreciation_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.Transparent
        NumberCellType45.DecimalPlaces = 0
        NumberCellType45.MaximumValue = 99999999999999.0R
        NumberCellType45.MinimumValue = -99999999999999.0R
        NumberCellType45.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.WithMinusSign
        NumberCellType45.ShowSeparator = True
        Me.sprDepreciation_Sheet1.Columns.Get(8).CellType = NumberCellType45
        Me.sprDepreciation_Sheet1.Columns.Get(8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDepreciation_Sheet1.Columns.Get(8).Formula = "RC[-3]-RC[-2]-RC[-1]"
        Me.sprDepreciation_Sheet1.Columns.Get(8).Label = "Balance Carried forward to the next Year"
        Me.sprDepreciation_Sheet1.Columns.Get(8).Locked = False
        Me.sprDepreciation_Sheet1.Columns.Get(8).Width = 111.0!
        Me.sprDepreciation_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDepreciation_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDepreciation_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDepreciation_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDepreciation_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDepreciation_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDepreciation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtTotalBuss
        '
        Me.txtTotalBuss.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalBuss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalBuss.Location = New System.Drawing.Point(687, 465)
        Me.txtTotalBuss.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalBuss.Name = "txtTotalBuss"
        Me.txtTotalBuss.ReadOnly = True
        Me.txtTotalBuss.Size = New System.Drawing.Size(113, 23)
        Me.txtTotalBuss.TabIndex = 20
        Me.txtTotalBuss.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDep
        '
        Me.txtDep.BackColor = System.Drawing.Color.White
        Me.txtDep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDep.Location = New System.Drawing.Point(687, 411)
        Me.txtDep.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDep.Name = "txtDep"
        Me.txtDep.Size = New System.Drawing.Size(113, 23)
        Me.txtDep.TabIndex = 19
        Me.txtDep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtDep, "Enter amount with - (negative) sign")
        '
        'txtCapital
        '
        Me.txtCapital.BackColor = System.Drawing.Color.White
        Me.txtCapital.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCapital.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapital.Location = New System.Drawing.Point(687, 438)
        Me.txtCapital.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCapital.Name = "txtCapital"
        Me.txtCapital.Size = New System.Drawing.Size(113, 23)
        Me.txtCapital.TabIndex = 18
        Me.txtCapital.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(563, 468)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 17)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Business Loss"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(271, 441)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(388, 17)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Capital Expenditure on Scientific Research u/s 35(4)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(532, 414)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(139, 17)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Depreciation Loss"
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Location = New System.Drawing.Point(676, 405)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(133, 1)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Label7"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.pnlBfLosses)
        Me.pnlMain.Controls.Add(Me.pnlDeduction)
        Me.pnlMain.Controls.Add(Me.pnlSetoff)
        Me.pnlMain.Controls.Add(Me.pnlTop)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(1592, 826)
        Me.pnlMain.TabIndex = 10
        '
        'frmDeduction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1592, 878)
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

End Class
