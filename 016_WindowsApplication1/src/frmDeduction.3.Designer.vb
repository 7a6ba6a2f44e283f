Partial Class frmDeduction
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeduction))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim cmbtype As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.sprBfLosses.SetActiveViewport(0, 0, -1)
        '
        'sprPrevLossSetOff
        '
        Me.sprPrevLossSetOff.About = "3.0.2004.2005"
        Me.sprPrevLossSetOff.AccessibleDescription = "sprPrevLossSetOff, Sheet1, Row 0, Column 0, House Property"
        Me.sprPrevLossSetOff.BackColor = System.Drawing.Color.Transparent
        Me.sprPrevLossSetOff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPrevLossSetOff.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprPrevLossSetOff.EditModeReplace = True
        Me.sprPrevLossSetOff.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprPrevLossSetOff.Location = New System.Drawing.Point(0, 33)
        Me.sprPrevLossSetOff.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPrevLossSetOff.Name = "sprPrevLossSetOff"
        Me.sprPrevLossSetOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPrevLossSetOff.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPrevLossSetOff_Sheet1})
        Me.sprPrevLossSetOff.Size = New System.Drawing.Size(1430, 308)
        Me.sprPrevLossSetOff.TabIndex = 2
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPrevLossSetOff.TextTipAppearance = TipAppearance1
        Me.sprPrevLossSetOff.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprPrevLossSetOff.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPrevLossSetOff_Sheet1
        '
        Me.sprPrevLossSetOff_Sheet1.Reset()
        Me.sprPrevLossSetOff_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprPrevLossSetOff_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPrevLossSetOff_Sheet1.ColumnCount = 8
        Me.sprPrevLossSetOff_Sheet1.RowCount = 11
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(0, 0).Value = "House Property"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(0, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(0, 5).Value = 0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(1, 0).Value = "Business/Profession"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(1, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(1, 5).Value = 0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(2, 0).Value = "Speculation Business"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(2, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(2, 5).Value = 0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(3, 0).Value = "STCG Taxable @ 15 %"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(3, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(3, 5).Value = 0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(4, 0).Value = "STCG Taxable @ 30%"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(4, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(4, 5).Value = 0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(5, 0).Value = "STCG Taxable @ Normal Rates"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(5, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(5, 5).Value = 0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(6, 0).Value = "LTCG Taxable @10%"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(6, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(6, 5).Value = 0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(7, 0).Value = "LTCG Taxable @20%"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(7, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(7, 5).Value = 0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(8, 0).Value = "Other Source"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(8, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(8, 5).Value = 0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(9, 0).Value = "Owning Race Horses"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(9, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(9, 5).Value = 0R
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(10, 0).Value = "Specified Business"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(10, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Cells.Get(10, 5).Value = 0R
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Source of Income"
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Income after set off of Current Year Losses"
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "B/F Loss Set off"
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "B/F Depreciation Set off"
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "B/F Allowances u/s 35(4) Set off"
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Current Year Income After Set off"
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "STCG SettOF against LTCG"
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "LTCG Setoff against LTCG"
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPrevLossSetOff_Sheet1.ColumnHeader.Rows.Get(0).Height = 28.0!
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(0).Label = "Source of Income"
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(0).Locked = False
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(0).Width = 211.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        NumberCellType1.ShowSeparator = True
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(1).Label = "Income after set off of Current Year Losses"
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(1).Locked = True
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(1).Width = 120.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.ShowSeparator = True
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(2).CellType = NumberCellType2
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(2).Label = "B/F Loss Set off"
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(2).Width = 120.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        NumberCellType3.ShowSeparator = True
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(3).CellType = NumberCellType3
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(3).Label = "B/F Depreciation Set off"
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(3).Width = 120.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(4).CellType = NumberCellType4
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(4).Label = "B/F Allowances u/s 35(4) Set off"
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(4).Width = 120.0!
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Transparent
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        NumberCellType5.ShowSeparator = True
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(5).CellType = NumberCellType5
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(5).Label = "Current Year Income After Set off"
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(5).Width = 120.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        NumberCellType6.ShowSeparator = True
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(6).CellType = NumberCellType6
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(6).Label = "STCG SettOF against LTCG"
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(6).Visible = False
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(6).Width = 33.0!
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(7).Label = "LTCG Setoff against LTCG"
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(7).Visible = False
        Me.sprPrevLossSetOff_Sheet1.Columns.Get(7).Width = 32.0!
        Me.sprPrevLossSetOff_Sheet1.FrozenColumnCount = 1
        Me.sprPrevLossSetOff_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprPrevLossSetOff_Sheet1.LockBackColor = System.Drawing.Color.Transparent
        Me.sprPrevLossSetOff_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprPrevLossSetOff_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPrevLossSetOff_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPrevLossSetOff_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPrevLossSetOff_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPrevLossSetOff_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprPrevLossSetOff.SetViewportLeftColumn(0, 0, 1)
        Me.sprPrevLossSetOff.SetActiveViewport(0, 0, -1)
        '
        'btnCopyLoss
        '
        Me.btnCopyLoss.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyLoss.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyLoss.Location = New System.Drawing.Point(47, 871)
        Me.btnCopyLoss.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopyLoss.Name = "btnCopyLoss"
        Me.btnCopyLoss.Size = New System.Drawing.Size(224, 28)
        Me.btnCopyLoss.TabIndex = 10
        Me.btnCopyLoss.Text = "Copy Loss From Previous year"
        Me.ToolTip1.SetToolTip(Me.btnCopyLoss, "Copy Loss from Previous Year")
        Me.btnCopyLoss.UseVisualStyleBackColor = True
        '
        'chkAutoBFSetOff
        '
        Me.chkAutoBFSetOff.AutoSize = True
        Me.chkAutoBFSetOff.Checked = True
        Me.chkAutoBFSetOff.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoBFSetOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoBFSetOff.Location = New System.Drawing.Point(8, 9)
        Me.chkAutoBFSetOff.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAutoBFSetOff.Name = "chkAutoBFSetOff"
        Me.chkAutoBFSetOff.Size = New System.Drawing.Size(435, 21)
        Me.chkAutoBFSetOff.TabIndex = 1
        Me.chkAutoBFSetOff.Text = "A&uto Set off of Brought Forward Losses (Previous Year)"
        Me.chkAutoBFSetOff.UseVisualStyleBackColor = True
        '
        'txtGrossTotalIncome
        '
        Me.txtGrossTotalIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGrossTotalIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrossTotalIncome.Location = New System.Drawing.Point(1092, 375)
        Me.txtGrossTotalIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGrossTotalIncome.Name = "txtGrossTotalIncome"
        Me.txtGrossTotalIncome.ReadOnly = True
        Me.txtGrossTotalIncome.Size = New System.Drawing.Size(113, 23)
        Me.txtGrossTotalIncome.TabIndex = 13
        Me.txtGrossTotalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOtherLossCF
        '
        Me.txtOtherLossCF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOtherLossCF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherLossCF.Location = New System.Drawing.Point(861, 375)
        Me.txtOtherLossCF.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherLossCF.Name = "txtOtherLossCF"
        Me.txtOtherLossCF.ReadOnly = True
        Me.txtOtherLossCF.Size = New System.Drawing.Size(113, 23)
        Me.txtOtherLossCF.TabIndex = 12
        Me.txtOtherLossCF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBussLossCF
        '
        Me.txtBussLossCF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBussLossCF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBussLossCF.Location = New System.Drawing.Point(687, 375)
        Me.txtBussLossCF.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBussLossCF.Name = "txtBussLossCF"
        Me.txtBussLossCF.ReadOnly = True
        Me.txtBussLossCF.Size = New System.Drawing.Size(113, 23)
        Me.txtBussLossCF.TabIndex = 11
        Me.txtBussLossCF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHPLossCF
        '
        Me.txtHPLossCF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHPLossCF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPLossCF.Location = New System.Drawing.Point(511, 375)
        Me.txtHPLossCF.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHPLossCF.Name = "txtHPLossCF"
        Me.txtHPLossCF.ReadOnly = True
        Me.txtHPLossCF.Size = New System.Drawing.Size(113, 23)
        Me.txtHPLossCF.TabIndex = 10
        Me.txtHPLossCF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(269, 380)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(222, 17)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Losses to be Carried Forward"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(337, 10)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(140, 17)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Current Year Loss"
        '
        'txtOtherLoss
        '
        Me.txtOtherLoss.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOtherLoss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherLoss.Location = New System.Drawing.Point(901, 4)
        Me.txtOtherLoss.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherLoss.Name = "txtOtherLoss"
        Me.txtOtherLoss.Size = New System.Drawing.Size(133, 23)
        Me.txtOtherLoss.TabIndex = 7
        Me.txtOtherLoss.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBussLoss
        '
        Me.txtBussLoss.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBussLoss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBussLoss.Location = New System.Drawing.Point(717, 4)
        Me.txtBussLoss.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBussLoss.Name = "txtBussLoss"
        Me.txtBussLoss.Size = New System.Drawing.Size(133, 23)
        Me.txtBussLoss.TabIndex = 6
        Me.txtBussLoss.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHPLoss
        '
        Me.txtHPLoss.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHPLoss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPLoss.Location = New System.Drawing.Point(539, 5)
        Me.txtHPLoss.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHPLoss.Name = "txtHPLoss"
        Me.txtHPLoss.Size = New System.Drawing.Size(133, 23)
        Me.txtHPLoss.TabIndex = 5
        Me.txtHPLoss.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtHPLoss, "Set off loss under 'Income from House Property' shall be restricted to Rs. 2 lakh" & _
        " with effect from AY 2018-19.[Sec. 71(3A)]")
        '
        'sprCurrLosses
        '
        Me.sprCurrLosses.About = "3.0.2004.2005"
        Me.sprCurrLosses.AccessibleDescription = "sprCurrLosses, Sheet1, Row 0, Column 0, Salaries"
        Me.sprCurrLosses.BackColor = System.Drawing.Color.Transparent
        Me.sprCurrLosses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprCurrLosses.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprCurrLosses.EditModeReplace = True
        Me.sprCurrLosses.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprCurrLosses.Location = New System.Drawing.Point(32, 32)
        Me.sprCurrLosses.Margin = New System.Windows.Forms.Padding(4)
        Me.sprCurrLosses.Name = "sprCurrLosses"
        Me.sprCurrLosses.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprCurrLosses.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCurrLosses_Sheet1})
        Me.sprCurrLosses.Size = New System.Drawing.Size(1217, 340)
        Me.sprCurrLosses.TabIndex = 4
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprCurrLosses.TextTipAppearance = TipAppearance2
        Me.sprCurrLosses.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprCurrLosses.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprCurrLosses_Sheet1
        '
        Me.sprCurrLosses_Sheet1.Reset()
        Me.sprCurrLosses_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprCurrLosses_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCurrLosses_Sheet1.ColumnCount = 6
        Me.sprCurrLosses_Sheet1.RowCount = 12
        Me.sprCurrLosses_Sheet1.Cells.Get(0, 0).Value = "Salaries"
        Me.sprCurrLosses_Sheet1.Cells.Get(0, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprCurrLosses_Sheet1.Cells.Get(0, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(0, 5).Value = 0R
        Me.sprCurrLosses_Sheet1.Cells.Get(1, 0).Value = "House Property"
        Me.sprCurrLosses_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprCurrLosses_Sheet1.Cells.Get(1, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(1, 5).Value = 0R
        Me.sprCurrLosses_Sheet1.Cells.Get(2, 0).Value = "Business/Profession"
        Me.sprCurrLosses_Sheet1.Cells.Get(2, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprCurrLosses_Sheet1.Cells.Get(2, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(2, 5).Value = 0R
        Me.sprCurrLosses_Sheet1.Cells.Get(3, 0).Value = "Speculation Business"
        Me.sprCurrLosses_Sheet1.Cells.Get(3, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(3, 5).Value = 0R
        Me.sprCurrLosses_Sheet1.Cells.Get(4, 0).Value = "STCG Taxable @ 15 %"
        Me.sprCurrLosses_Sheet1.Cells.Get(4, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(4, 5).Value = 0R
        Me.sprCurrLosses_Sheet1.Cells.Get(5, 0).Value = "STCG Taxable @ 30%"
        Me.sprCurrLosses_Sheet1.Cells.Get(5, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(5, 5).Value = 0R
        Me.sprCurrLosses_Sheet1.Cells.Get(6, 0).Value = "STCG Taxable @ Normal Rates"
        Me.sprCurrLosses_Sheet1.Cells.Get(6, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(6, 5).Value = 0R
        Me.sprCurrLosses_Sheet1.Cells.Get(7, 0).Value = "LTCG Taxable @10%"
        Me.sprCurrLosses_Sheet1.Cells.Get(7, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(7, 5).Value = 0R
        Me.sprCurrLosses_Sheet1.Cells.Get(8, 0).Value = "LTCG Taxable @20%"
        Me.sprCurrLosses_Sheet1.Cells.Get(8, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(8, 5).Value = 0R
        Me.sprCurrLosses_Sheet1.Cells.Get(9, 0).Value = "Other Source"
        Me.sprCurrLosses_Sheet1.Cells.Get(9, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprCurrLosses_Sheet1.Cells.Get(9, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(9, 5).Value = 0R
        Me.sprCurrLosses_Sheet1.Cells.Get(10, 0).Value = "Owning Race Horses"
        Me.sprCurrLosses_Sheet1.Cells.Get(10, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprCurrLosses_Sheet1.Cells.Get(10, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(10, 5).Value = 0R
        Me.sprCurrLosses_Sheet1.Cells.Get(11, 0).Value = "Specified Business"
        Me.sprCurrLosses_Sheet1.Cells.Get(11, 5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Cells.Get(11, 5).Value = 0R
        Me.sprCurrLosses_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Source of Income"
        Me.sprCurrLosses_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Income of Current Year"
        Me.sprCurrLosses_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "House Property Loss Set off"
        Me.sprCurrLosses_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Business Loss (Excluding Speculation Loss Set off)"
        Me.sprCurrLosses_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Other Sources Loss(Excluding Loss from Race Horses)Set off"
        Me.sprCurrLosses_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Current Year's Income After Set off"
        Me.sprCurrLosses_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCurrLosses_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprCurrLosses_Sheet1.ColumnHeader.Rows.Get(0).Height = 41.0!
        Me.sprCurrLosses_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprCurrLosses_Sheet1.Columns.Get(0).CellType = TextCellType2
        Me.sprCurrLosses_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCurrLosses_Sheet1.Columns.Get(0).Label = "Source of Income"
        Me.sprCurrLosses_Sheet1.Columns.Get(0).Locked = True
        Me.sprCurrLosses_Sheet1.Columns.Get(0).Width = 208.0!
        Me.sprCurrLosses_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        NumberCellType8.ShowSeparator = True
        Me.sprCurrLosses_Sheet1.Columns.Get(1).CellType = NumberCellType8
        Me.sprCurrLosses_Sheet1.Columns.Get(1).Label = "Income of Current Year"
        Me.sprCurrLosses_Sheet1.Columns.Get(1).Locked = True
        Me.sprCurrLosses_Sheet1.Columns.Get(1).Width = 126.0!
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999999.0R
        NumberCellType9.ShowSeparator = True
        Me.sprCurrLosses_Sheet1.Columns.Get(2).CellType = NumberCellType9
        Me.sprCurrLosses_Sheet1.Columns.Get(2).Label = "House Property Loss Set off"
        Me.sprCurrLosses_Sheet1.Columns.Get(2).Width = 123.0!
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -99999999999999.0R
        NumberCellType10.ShowSeparator = True
        Me.sprCurrLosses_Sheet1.Columns.Get(3).CellType = NumberCellType10
        Me.sprCurrLosses_Sheet1.Columns.Get(3).Label = "Business Loss (Excluding Speculation Loss Set off)"
        Me.sprCurrLosses_Sheet1.Columns.Get(3).Width = 139.0!
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -99999999999999.0R
        NumberCellType11.ShowSeparator = True
        Me.sprCurrLosses_Sheet1.Columns.Get(4).CellType = NumberCellType11
        Me.sprCurrLosses_Sheet1.Columns.Get(4).Label = "Other Sources Loss(Excluding Loss from Race Horses)Set off"
        Me.sprCurrLosses_Sheet1.Columns.Get(4).Width = 131.0!
        Me.sprCurrLosses_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Transparent
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = 0.0R
        NumberCellType12.ShowSeparator = True
        Me.sprCurrLosses_Sheet1.Columns.Get(5).CellType = NumberCellType12
        Me.sprCurrLosses_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCurrLosses_Sheet1.Columns.Get(5).Formula = "RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCurrLosses_Sheet1.Columns.Get(5).Label = "Current Year's Income After Set off"
        Me.sprCurrLosses_Sheet1.Columns.Get(5).Locked = True
        Me.sprCurrLosses_Sheet1.Columns.Get(5).Width = 138.0!
        Me.sprCurrLosses_Sheet1.FrozenColumnCount = 1
        Me.sprCurrLosses_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprCurrLosses_Sheet1.LockBackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprCurrLosses_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprCurrLosses_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCurrLosses_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprCurrLosses_Sheet1.Rows.Get(0).Height = 19.0!
        Me.sprCurrLosses_Sheet1.Rows.Get(1).Height = 19.0!
        Me.sprCurrLosses_Sheet1.Rows.Get(2).Height = 19.0!
        Me.sprCurrLosses_Sheet1.Rows.Get(3).Height = 19.0!
        Me.sprCurrLosses_Sheet1.Rows.Get(5).Height = 19.0!
        Me.sprCurrLosses_Sheet1.Rows.Get(8).Height = 19.0!
        Me.sprCurrLosses_Sheet1.Rows.Get(9).Height = 19.0!
        Me.sprCurrLosses_Sheet1.Rows.Get(10).Height = 19.0!
        Me.sprCurrLosses_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCurrLosses_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprCurrLosses_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprCurrLosses.SetViewportLeftColumn(0, 0, 1)
        Me.sprCurrLosses.SetActiveViewport(0, 0, -1)
        '
        'chkAutoCurrSetoff
        '
        Me.chkAutoCurrSetoff.AutoSize = True
        Me.chkAutoCurrSetoff.Checked = True
        Me.chkAutoCurrSetoff.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoCurrSetoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoCurrSetoff.Location = New System.Drawing.Point(16, 7)
        Me.chkAutoCurrSetoff.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAutoCurrSetoff.Name = "chkAutoCurrSetoff"
        Me.chkAutoCurrSetoff.Size = New System.Drawing.Size(236, 21)
        Me.chkAutoCurrSetoff.TabIndex = 3
        Me.chkAutoCurrSetoff.Text = "Auto Set &off of losses u/s 71"
        Me.chkAutoCurrSetoff.UseVisualStyleBackColor = True
        '
        'pnlDeduction
        '
        Me.pnlDeduction.AutoScroll = True
        Me.pnlDeduction.Controls.Add(Me.btnDed10AA)
        Me.pnlDeduction.Controls.Add(Me.lblNewTaxRegime)
        Me.pnlDeduction.Controls.Add(Me.txtNewTaxRegime)
        Me.pnlDeduction.Controls.Add(Me.Label15)
        Me.pnlDeduction.Controls.Add(Me.txtDed10A)
        Me.pnlDeduction.Controls.Add(Me.Label12)
        Me.pnlDeduction.Controls.Add(Me.lblNote)
        Me.pnlDeduction.Controls.Add(Me.Label2)
        Me.pnlDeduction.Controls.Add(Me.txtDeductibleAmtTotal)
        Me.pnlDeduction.Controls.Add(Me.Label1)
        Me.pnlDeduction.Controls.Add(Me.sprDeduction)
        Me.pnlDeduction.Location = New System.Drawing.Point(1257, 95)
        Me.pnlDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlDeduction.Name = "pnlDeduction"
        Me.pnlDeduction.Size = New System.Drawing.Size(187, 167)
        Me.pnlDeduction.TabIndex = 3
        Me.pnlDeduction.Visible = False
        '
        'btnDed10AA
        '
        Me.btnDed10AA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDed10AA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDed10AA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnDed10AA.Location = New System.Drawing.Point(613, 353)
        Me.btnDed10AA.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDed10AA.Name = "btnDed10AA"
        Me.btnDed10AA.Size = New System.Drawing.Size(48, 31)
        Me.btnDed10AA.TabIndex = 300
        Me.btnDed10AA.Text = "...."
        Me.btnDed10AA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnDed10AA, "Click here to build customise nature of business")
        Me.btnDed10AA.UseVisualStyleBackColor = True
        '
        'lblNewTaxRegime
        '
        Me.lblNewTaxRegime.AutoSize = True
        Me.lblNewTaxRegime.Location = New System.Drawing.Point(907, 303)
        Me.lblNewTaxRegime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewTaxRegime.Name = "lblNewTaxRegime"
        Me.lblNewTaxRegime.Size = New System.Drawing.Size(220, 17)
        Me.lblNewTaxRegime.TabIndex = 299
        Me.lblNewTaxRegime.Text = "Deduction for Income u/s 115BAC"
        Me.lblNewTaxRegime.Visible = False
        '
        'txtNewTaxRegime
        '
        Me.txtNewTaxRegime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewTaxRegime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewTaxRegime.Location = New System.Drawing.Point(1139, 298)
        Me.txtNewTaxRegime.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNewTaxRegime.Name = "txtNewTaxRegime"
        Me.txtNewTaxRegime.ReadOnly = True
        Me.txtNewTaxRegime.Size = New System.Drawing.Size(109, 24)
        Me.txtNewTaxRegime.TabIndex = 298
        Me.txtNewTaxRegime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNewTaxRegime.Visible = False
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Maroon
        Me.Label15.Location = New System.Drawing.Point(799, 326)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(641, 150)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = resources.GetString("Label15.Text")
        '
        'txtDed10A
        '
        Me.txtDed10A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDed10A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDed10A.Location = New System.Drawing.Point(475, 353)
        Me.txtDed10A.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDed10A.Name = "txtDed10A"
        Me.txtDed10A.ReadOnly = True
        Me.txtDed10A.Size = New System.Drawing.Size(133, 26)
        Me.txtDed10A.TabIndex = 11
        Me.txtDed10A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(12, 345)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(451, 44)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Deduction in respect of units located in Special Economic Zone (u/s 10A or 10AA)"
        '
        'lblNote
        '
        Me.lblNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.Location = New System.Drawing.Point(20, 550)
        Me.lblNote.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(1253, 206)
        Me.lblNote.TabIndex = 8
        Me.lblNote.Text = "Note :-"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(20, 522)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(806, 18)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Note :- Input deductions u/s 80G after all deductions are entered for correct wor" & _
    "king of deductible amount."
        '
        'txtDeductibleAmtTotal
        '
        Me.txtDeductibleAmtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeductibleAmtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeductibleAmtTotal.Location = New System.Drawing.Point(736, 298)
        Me.txtDeductibleAmtTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDeductibleAmtTotal.Name = "txtDeductibleAmtTotal"
        Me.txtDeductibleAmtTotal.ReadOnly = True
        Me.txtDeductibleAmtTotal.Size = New System.Drawing.Size(158, 24)
        Me.txtDeductibleAmtTotal.TabIndex = 3
        Me.txtDeductibleAmtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(672, 300)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 18)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Total"
        '
        'sprDeduction
        '
        Me.sprDeduction.About = "3.0.2004.2005"
        Me.sprDeduction.AccessibleDescription = "sprDeduction, Sheet1, Row 0, Column 0, "
        Me.sprDeduction.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDeduction.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDeduction.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprDeduction.EditModeReplace = True
        Me.sprDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDeduction.Location = New System.Drawing.Point(11, 5)
        Me.sprDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDeduction.Name = "sprDeduction"
        Me.sprDeduction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDeduction.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction_Sheet1})
        Me.sprDeduction.Size = New System.Drawing.Size(1253, 288)
        Me.sprDeduction.TabIndex = 1
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDeduction.TextTipAppearance = TipAppearance3
        Me.sprDeduction.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDeduction.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprDeduction_Sheet1
        '
        Me.sprDeduction_Sheet1.Reset()
        Me.sprDeduction_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprDeduction_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDeduction_Sheet1.ColumnCount = 6
        Me.sprDeduction_Sheet1.RowCount = 10
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Section"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Deduction For "
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Gross Amount"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Deductible Amount"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Other Info"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Deduction attributable to investment/expenditure made between 01.04.2020 to 31.07" & _
    ".2020 (included in Deductible Amount)"
        Me.sprDeduction_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDeduction_Sheet1.ColumnHeader.Rows.Get(0).Height = 47.0!
        cmbtype.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        cmbtype.Items = New String() {"80CCE - Investments and Deposits", "80CCD(2) - Employer Contribution to New Pension Scheme", "80CCD1B - Contribution to NPS by Individual", "80CCG - Investment made under any equity saving scheme", "80D - Mediclaim Insurance Premium", "80DD - Maintenance & Treatment of Handicapped Dependent", "80DDB - Medical Treatment of Specified Disease", "80E - Interest on Loan taken for Higher Education", "80EE - Deduction in respect of interest on loan taken for residential properties", "80EEA - Deduction in respect of interest on loan taken for affordable house proper" & _
            "ty", "80EEB - Deduction in respect of interest on loan taken for purchase of elect" & _
            "ric vehicle", "80G - Donations to Certain Funds, Charitable Institutions", "80GG - Rent Paid for Residential Accomodtion", "80GGA - Donations for Scientific Research or Rural Development", "80GGB - Deduction in respect of contributions given to political parties by compan" & _
            "ies.", "80GGC - Deduction in respect of contributions given to political parties b" & _
            "y any Person.", "80IA - Profits from industrial undertakings engaged in Infrastructure development" & _
            ", etc", "80IAB- Deduction in respect of profit and gains by an undertaking or enterprise e" & _
            "ngaged in development of Special  Economic Zone", "80IB - Profits from industrial undertakings other than Infrastructure developmen" & _
            "t", "80IBA -Deductions in respect of profits and gains from Housing projects", "80IAC - Special provision in respect of specified business", "80IC - Deduction in respect of certain undertakings in Himachal Pradesh, Sikkim," & _
            " Uttaranchal and North-Eastern States", "80ID- Deduction in respect of profit and gains from business of hotels/convention " & _
            "centres in NCR area", "80JJA - Deduction in Respect of Profit and Gain from Business of collecting an" & _
            "d Processing of bio-degradable waste", "80JJAA - Deduction for additional wages", "80L - Interest on Investments & Deposites", "80LA(1A) - Certain Income Of International Financial Services Centre", "80M - Deduction in respect of certain inter corporate dividends", "80P - Deduction in Respect of Income of Co-Operative Society", "80PA - Deduction in respect of certain income of producer companies", "80QQB - Royalty income of aurthors of books other than text books", "80RRB - Royalty on patents", "80TTA - Interest on deposites in Saving account.", "80TTB - Interest on deposites in case of senior citizen", "80U - Permanent Physical Disability"}
        cmbtype.ListWidth = 0
        cmbtype.MaxDrop = 15
        cmbtype.MaxLength = 500
        Me.sprDeduction_Sheet1.Columns.Get(0).CellType = cmbtype
        Me.sprDeduction_Sheet1.Columns.Get(0).Label = "Section"
        Me.sprDeduction_Sheet1.Columns.Get(0).Width = 81.0!
        TextCellType3.MaxLength = 0
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprDeduction_Sheet1.Columns.Get(1).CellType = TextCellType3
        Me.sprDeduction_Sheet1.Columns.Get(1).Label = "Deduction For "
        Me.sprDeduction_Sheet1.Columns.Get(1).Width = 324.0!
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = -99999999999999.0R
        NumberCellType13.ShowSeparator = True
        Me.sprDeduction_Sheet1.Columns.Get(2).CellType = NumberCellType13
        Me.sprDeduction_Sheet1.Columns.Get(2).Label = "Gross Amount"
        Me.sprDeduction_Sheet1.Columns.Get(2).Width = 100.0!
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -99999999999999.0R
        NumberCellType14.ShowSeparator = True
        Me.sprDeduction_Sheet1.Columns.Get(3).CellType = NumberCellType14
        Me.sprDeduction_Sheet1.Columns.Get(3).Label = "Deductible Amount"
        Me.sprDeduction_Sheet1.Columns.Get(3).Width = 124.0!
        TextCellType4.MaxLength = 0
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprDeduction_Sheet1.Columns.Get(4).CellType = TextCellType4
        Me.sprDeduction_Sheet1.Columns.Get(4).Label = "Other Info"
        Me.sprDeduction_Sheet1.Columns.Get(4).Width = 244.0!
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = 0.0R
        NumberCellType15.ShowSeparator = True
        Me.sprDeduction_Sheet1.Columns.Get(5).CellType = NumberCellType15
        Me.sprDeduction_Sheet1.Columns.Get(5).Label = "Deduction attributable to investment/expenditure made between 01.04.2020 to 31.07.2" & _
    "020 (included in Deductible Amount)"
        Me.sprDeduction_Sheet1.Columns.Get(5).Visible = False
        Me.sprDeduction_Sheet1.Columns.Get(5).Width = 302.0!
        Me.sprDeduction_Sheet1.FrozenColumnCount = 1
        Me.sprDeduction_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDeduction_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDeduction_Sheet1.Rows.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.Rows.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.Rows.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.Rows.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.Rows.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.Rows.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.Rows.Get(6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.Rows.Get(7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeduction_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDeduction_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprDeduction.SetViewportLeftColumn(0, 0, 1)
        Me.sprDeduction.SetActiveViewport(0, 0, -1)
        '
        'pnlBfLosses
        '
        Me.pnlBfLosses.AutoScroll = True
        Me.pnlBfLosses.BackColor = System.Drawing.SystemColors.Control
        Me.pnlBfLosses.Controls.Add(Me.txtAll115BAA)
        Me.pnlBfLosses.Controls.Add(Me.txtDep115BAA)
        Me.pnlBfLosses.Controls.Add(Me.pnlNewRegime)
        Me.pnlBfLosses.Controls.Add(Me.Label13)
        Me.pnlBfLosses.Controls.Add(Me.btnNewTaxRegime)
        Me.pnlBfLosses.Controls.Add(Me.txtCurAllowSetoff)
        Me.pnlBfLosses.Controls.Add(Me.txtCurDepSetoff)
        Me.pnlBfLosses.Controls.Add(Me.Label11)
        Me.pnlBfLosses.Controls.Add(Me.txtAllBalance)
        Me.pnlBfLosses.Controls.Add(Me.txtAllSetoff)
        Me.pnlBfLosses.Controls.Add(Me.txtAllBf)
        Me.pnlBfLosses.Controls.Add(Me.txtDepBalance)
        Me.pnlBfLosses.Controls.Add(Me.txtDepSetOff)
        Me.pnlBfLosses.Controls.Add(Me.txtDepBF)
        Me.pnlBfLosses.Controls.Add(Me.btnFillFromDep)
        Me.pnlBfLosses.Controls.Add(Me.Label4)
        Me.pnlBfLosses.Controls.Add(Me.sprDepreciation)
        Me.pnlBfLosses.Controls.Add(Me.txtTotalBuss)
        Me.pnlBfLosses.Controls.Add(Me.txtDep)
        Me.pnlBfLosses.Controls.Add(Me.txtCapital)
        Me.pnlBfLosses.Controls.Add(Me.Label10)
        Me.pnlBfLosses.Controls.Add(Me.Label9)
        Me.pnlBfLosses.Controls.Add(Me.Label8)
        Me.pnlBfLosses.Controls.Add(Me.Label7)
        Me.pnlBfLosses.Controls.Add(Me.txtGrossTotalIncome)
        Me.pnlBfLosses.Controls.Add(Me.Label5)
        Me.pnlBfLosses.Controls.Add(Me.sprCurrLosses)
        Me.pnlBfLosses.Controls.Add(Me.txtOtherLossCF)
        Me.pnlBfLosses.Controls.Add(Me.chkAutoCurrSetoff)
        Me.pnlBfLosses.Controls.Add(Me.txtOtherLoss)
        Me.pnlBfLosses.Controls.Add(Me.txtBussLoss)
        Me.pnlBfLosses.Controls.Add(Me.txtHPLoss)
        Me.pnlBfLosses.Controls.Add(Me.txtBussLossCF)
        Me.pnlBfLosses.Controls.Add(Me.Label6)
        Me.pnlBfLosses.Controls.Add(Me.txtHPLossCF)
        Me.pnlBfLosses.Location = New System.Drawing.Point(32, 49)
        Me.pnlBfLosses.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlBfLosses.Name = "pnlBfLosses"
        Me.pnlBfLosses.Size = New System.Drawing.Size(374, 75)
        Me.pnlBfLosses.TabIndex = 4
        Me.pnlBfLosses.Visible = False
        '
        'txtAll115BAA
        '
        Me.txtAll115BAA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAll115BAA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAll115BAA.Location = New System.Drawing.Point(1039, 735)
        Me.txtAll115BAA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAll115BAA.Name = "txtAll115BAA"
        Me.txtAll115BAA.ReadOnly = True
        Me.txtAll115BAA.Size = New System.Drawing.Size(101, 23)
        Me.txtAll115BAA.TabIndex = 35
        Me.txtAll115BAA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDep115BAA
        '
        Me.txtDep115BAA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDep115BAA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDep115BAA.Location = New System.Drawing.Point(459, 733)
        Me.txtDep115BAA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDep115BAA.Name = "txtDep115BAA"
        Me.txtDep115BAA.ReadOnly = True
        Me.txtDep115BAA.Size = New System.Drawing.Size(101, 23)
        Me.txtDep115BAA.TabIndex = 34
        Me.txtDep115BAA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlNewRegime
        '
        Me.pnlNewRegime.AutoScroll = True
        Me.pnlNewRegime.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.pnlNewRegime.Controls.Add(Me.txtGrossTotalIncome1)
        Me.pnlNewRegime.Controls.Add(Me.Label3)
        Me.pnlNewRegime.Controls.Add(Me.sprCurrLossesNewRegime)
        Me.pnlNewRegime.Controls.Add(Me.txtOtherLossCF1)
        Me.pnlNewRegime.Controls.Add(Me.txtOtherLoss1)
        Me.pnlNewRegime.Controls.Add(Me.txtBussLoss1)
        Me.pnlNewRegime.Controls.Add(Me.txtHPLoss1)
        Me.pnlNewRegime.Controls.Add(Me.txtBussLossCF1)
        Me.pnlNewRegime.Controls.Add(Me.Label14)
        Me.pnlNewRegime.Controls.Add(Me.txtHPLossCF1)
        Me.pnlNewRegime.Location = New System.Drawing.Point(1257, 124)
        Me.pnlNewRegime.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlNewRegime.Name = "pnlNewRegime"
        Me.pnlNewRegime.Size = New System.Drawing.Size(77, 144)
        Me.pnlNewRegime.TabIndex = 5
        '
        'txtGrossTotalIncome1
        '
        Me.txtGrossTotalIncome1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGrossTotalIncome1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrossTotalIncome1.Location = New System.Drawing.Point(1092, 375)
        Me.txtGrossTotalIncome1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGrossTotalIncome1.Name = "txtGrossTotalIncome1"
        Me.txtGrossTotalIncome1.ReadOnly = True
    End Sub
End Class
