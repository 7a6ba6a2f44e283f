Partial Class frmBusinessOtherDetails
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        sprBusinessOI_Sheet1.RowHeader.Columns.Get(1).Width = 20.0!
        sprBusinessOI_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        sprBusinessOI_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        sprBusinessOI_Sheet1.Rows.Default.Height = 23.0!
        sprBusinessOI_Sheet1.Rows.Get(1).Height = 22.0!
        sprBusinessOI_Sheet1.Rows.Get(2).Height = 37.0!
        sprBusinessOI_Sheet1.Rows.Get(8).Height = 26.0!
        sprBusinessOI_Sheet1.Rows.Get(8).Label = "e"
        sprBusinessOI_Sheet1.Rows.Get(11).Height = 48.0!
        sprBusinessOI_Sheet1.Rows.Get(11).Label = "b"
        sprBusinessOI_Sheet1.Rows.Get(27).Height = 24.0!
        sprBusinessOI_Sheet1.Rows.Get(27).Label = "  "
        sprBusinessOI_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        sprBusinessOI_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        sprBusinessOI_Sheet1.StartingColumnNumber = 0
        sprBusinessOI_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        sprBusinessOI.SetViewportLeftColumn(0, 0, 1)
        sprBusinessOI.SetActiveViewport(0, 0, -1)
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.pnlQuantitativeDetails)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1495, 816)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Quantitative"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'pnlQuantitativeDetails
        '
        Me.pnlQuantitativeDetails.AutoScroll = True
        Me.pnlQuantitativeDetails.Controls.Add(Me.btnCopyQDetails)
        Me.pnlQuantitativeDetails.Controls.Add(Me.txtFinishedShortage)
        Me.pnlQuantitativeDetails.Controls.Add(Me.txtFinishedClosing)
        Me.pnlQuantitativeDetails.Controls.Add(Me.txtFinishedSales)
        Me.pnlQuantitativeDetails.Controls.Add(Me.txtFinishedQuantity)
        Me.pnlQuantitativeDetails.Controls.Add(Me.txtFinishedPurchase)
        Me.pnlQuantitativeDetails.Controls.Add(Me.txtFinishedOpening)
        Me.pnlQuantitativeDetails.Controls.Add(Me.txtRawShortage)
        Me.pnlQuantitativeDetails.Controls.Add(Me.txtRawYield)
        Me.pnlQuantitativeDetails.Controls.Add(Me.txtRawClosing)
        Me.pnlQuantitativeDetails.Controls.Add(Me.txtRawSales)
        Me.pnlQuantitativeDetails.Controls.Add(Me.txtRawConsumption)
        Me.pnlQuantitativeDetails.Controls.Add(Me.txtRawPurchase)
        Me.pnlQuantitativeDetails.Controls.Add(Me.txtRawOpening)
        Me.pnlQuantitativeDetails.Controls.Add(Me.txtTradingShortage)
        Me.pnlQuantitativeDetails.Controls.Add(Me.txtTradingClosing)
        Me.pnlQuantitativeDetails.Controls.Add(Me.txtTradingSales)
        Me.pnlQuantitativeDetails.Controls.Add(Me.txtTradingPurchase)
        Me.pnlQuantitativeDetails.Controls.Add(Me.txtTradingOpening)
        Me.pnlQuantitativeDetails.Controls.Add(Me.lblFinishedManufacturing)
        Me.pnlQuantitativeDetails.Controls.Add(Me.lblRawManufacturing)
        Me.pnlQuantitativeDetails.Controls.Add(Me.lblTrading)
        Me.pnlQuantitativeDetails.Controls.Add(Me.sprFinishedManufacturing)
        Me.pnlQuantitativeDetails.Controls.Add(Me.sprRawManufacturing)
        Me.pnlQuantitativeDetails.Controls.Add(Me.sprTrading)
        Me.pnlQuantitativeDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlQuantitativeDetails.Location = New System.Drawing.Point(4, 4)
        Me.pnlQuantitativeDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlQuantitativeDetails.Name = "pnlQuantitativeDetails"
        Me.pnlQuantitativeDetails.Size = New System.Drawing.Size(1487, 808)
        Me.pnlQuantitativeDetails.TabIndex = 1
        '
        'btnCopyQDetails
        '
        Me.btnCopyQDetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyQDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyQDetails.Location = New System.Drawing.Point(565, 0)
        Me.btnCopyQDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopyQDetails.Name = "btnCopyQDetails"
        Me.btnCopyQDetails.Size = New System.Drawing.Size(244, 33)
        Me.btnCopyQDetails.TabIndex = 26
        Me.btnCopyQDetails.Text = "Co&py From Previous Year"
        Me.btnCopyQDetails.UseVisualStyleBackColor = True
        '
        'txtFinishedShortage
        '
        Me.txtFinishedShortage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinishedShortage.Location = New System.Drawing.Point(1119, 736)
        Me.txtFinishedShortage.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFinishedShortage.Name = "txtFinishedShortage"
        Me.txtFinishedShortage.ReadOnly = True
        Me.txtFinishedShortage.Size = New System.Drawing.Size(125, 26)
        Me.txtFinishedShortage.TabIndex = 25
        Me.txtFinishedShortage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFinishedClosing
        '
        Me.txtFinishedClosing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinishedClosing.Location = New System.Drawing.Point(979, 736)
        Me.txtFinishedClosing.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFinishedClosing.Name = "txtFinishedClosing"
        Me.txtFinishedClosing.ReadOnly = True
        Me.txtFinishedClosing.Size = New System.Drawing.Size(137, 26)
        Me.txtFinishedClosing.TabIndex = 24
        Me.txtFinishedClosing.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFinishedSales
        '
        Me.txtFinishedSales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinishedSales.Location = New System.Drawing.Point(848, 736)
        Me.txtFinishedSales.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFinishedSales.Name = "txtFinishedSales"
        Me.txtFinishedSales.ReadOnly = True
        Me.txtFinishedSales.Size = New System.Drawing.Size(127, 26)
        Me.txtFinishedSales.TabIndex = 23
        Me.txtFinishedSales.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFinishedQuantity
        '
        Me.txtFinishedQuantity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinishedQuantity.Location = New System.Drawing.Point(680, 736)
        Me.txtFinishedQuantity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFinishedQuantity.Name = "txtFinishedQuantity"
        Me.txtFinishedQuantity.ReadOnly = True
        Me.txtFinishedQuantity.Size = New System.Drawing.Size(154, 26)
        Me.txtFinishedQuantity.TabIndex = 22
        Me.txtFinishedQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFinishedPurchase
        '
        Me.txtFinishedPurchase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinishedPurchase.Location = New System.Drawing.Point(528, 736)
        Me.txtFinishedPurchase.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFinishedPurchase.Name = "txtFinishedPurchase"
        Me.txtFinishedPurchase.ReadOnly = True
        Me.txtFinishedPurchase.Size = New System.Drawing.Size(138, 26)
        Me.txtFinishedPurchase.TabIndex = 21
        Me.txtFinishedPurchase.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFinishedOpening
        '
        Me.txtFinishedOpening.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinishedOpening.Location = New System.Drawing.Point(389, 736)
        Me.txtFinishedOpening.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFinishedOpening.Name = "txtFinishedOpening"
        Me.txtFinishedOpening.ReadOnly = True
        Me.txtFinishedOpening.Size = New System.Drawing.Size(135, 26)
        Me.txtFinishedOpening.TabIndex = 20
        Me.txtFinishedOpening.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRawShortage
        '
        Me.txtRawShortage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRawShortage.Location = New System.Drawing.Point(1172, 473)
        Me.txtRawShortage.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRawShortage.Name = "txtRawShortage"
        Me.txtRawShortage.ReadOnly = True
        Me.txtRawShortage.Size = New System.Drawing.Size(113, 26)
        Me.txtRawShortage.TabIndex = 19
        Me.txtRawShortage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRawYield
        '
        Me.txtRawYield.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRawYield.Location = New System.Drawing.Point(975, 473)
        Me.txtRawYield.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRawYield.Name = "txtRawYield"
        Me.txtRawYield.ReadOnly = True
        Me.txtRawYield.Size = New System.Drawing.Size(110, 26)
        Me.txtRawYield.TabIndex = 18
        Me.txtRawYield.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRawClosing
        '
        Me.txtRawClosing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRawClosing.Location = New System.Drawing.Point(853, 473)
        Me.txtRawClosing.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRawClosing.Name = "txtRawClosing"
        Me.txtRawClosing.ReadOnly = True
        Me.txtRawClosing.Size = New System.Drawing.Size(118, 26)
        Me.txtRawClosing.TabIndex = 17
        Me.txtRawClosing.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRawSales
        '
        Me.txtRawSales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRawSales.Location = New System.Drawing.Point(731, 473)
        Me.txtRawSales.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRawSales.Name = "txtRawSales"
        Me.txtRawSales.ReadOnly = True
        Me.txtRawSales.Size = New System.Drawing.Size(119, 26)
        Me.txtRawSales.TabIndex = 16
        Me.txtRawSales.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRawConsumption
        '
        Me.txtRawConsumption.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRawConsumption.Location = New System.Drawing.Point(603, 473)
        Me.txtRawConsumption.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRawConsumption.Name = "txtRawConsumption"
        Me.txtRawConsumption.ReadOnly = True
        Me.txtRawConsumption.Size = New System.Drawing.Size(125, 26)
        Me.txtRawConsumption.TabIndex = 15
        Me.txtRawConsumption.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRawPurchase
        '
        Me.txtRawPurchase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRawPurchase.Location = New System.Drawing.Point(477, 473)
        Me.txtRawPurchase.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRawPurchase.Name = "txtRawPurchase"
        Me.txtRawPurchase.ReadOnly = True
        Me.txtRawPurchase.Size = New System.Drawing.Size(122, 26)
        Me.txtRawPurchase.TabIndex = 14
        Me.txtRawPurchase.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRawOpening
        '
        Me.txtRawOpening.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRawOpening.Location = New System.Drawing.Point(344, 473)
        Me.txtRawOpening.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRawOpening.Name = "txtRawOpening"
        Me.txtRawOpening.ReadOnly = True
        Me.txtRawOpening.Size = New System.Drawing.Size(130, 26)
        Me.txtRawOpening.TabIndex = 13
        Me.txtRawOpening.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTradingShortage
        '
        Me.txtTradingShortage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTradingShortage.Location = New System.Drawing.Point(957, 206)
        Me.txtTradingShortage.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTradingShortage.Name = "txtTradingShortage"
        Me.txtTradingShortage.ReadOnly = True
        Me.txtTradingShortage.Size = New System.Drawing.Size(131, 26)
        Me.txtTradingShortage.TabIndex = 12
        Me.txtTradingShortage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTradingClosing
        '
        Me.txtTradingClosing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTradingClosing.Location = New System.Drawing.Point(823, 206)
        Me.txtTradingClosing.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTradingClosing.Name = "txtTradingClosing"
        Me.txtTradingClosing.ReadOnly = True
        Me.txtTradingClosing.Size = New System.Drawing.Size(131, 26)
        Me.txtTradingClosing.TabIndex = 11
        Me.txtTradingClosing.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTradingSales
        '
        Me.txtTradingSales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTradingSales.Location = New System.Drawing.Point(668, 206)
        Me.txtTradingSales.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTradingSales.Name = "txtTradingSales"
        Me.txtTradingSales.ReadOnly = True
        Me.txtTradingSales.Size = New System.Drawing.Size(131, 26)
        Me.txtTradingSales.TabIndex = 10
        Me.txtTradingSales.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTradingPurchase
        '
        Me.txtTradingPurchase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTradingPurchase.Location = New System.Drawing.Point(515, 206)
        Me.txtTradingPurchase.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTradingPurchase.Name = "txtTradingPurchase"
        Me.txtTradingPurchase.ReadOnly = True
        Me.txtTradingPurchase.Size = New System.Drawing.Size(131, 26)
        Me.txtTradingPurchase.TabIndex = 9
        Me.txtTradingPurchase.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTradingOpening
        '
        Me.txtTradingOpening.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTradingOpening.Location = New System.Drawing.Point(381, 206)
        Me.txtTradingOpening.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTradingOpening.Name = "txtTradingOpening"
        Me.txtTradingOpening.ReadOnly = True
        Me.txtTradingOpening.Size = New System.Drawing.Size(130, 26)
        Me.txtTradingOpening.TabIndex = 8
        Me.txtTradingOpening.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFinishedManufacturing
        '
        Me.lblFinishedManufacturing.AutoSize = True
        Me.lblFinishedManufacturing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinishedManufacturing.Location = New System.Drawing.Point(9, 507)
        Me.lblFinishedManufacturing.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFinishedManufacturing.Name = "lblFinishedManufacturing"
        Me.lblFinishedManufacturing.Size = New System.Drawing.Size(452, 18)
        Me.lblFinishedManufacturing.TabIndex = 7
        Me.lblFinishedManufacturing.Text = "(c) In the case of Manufacturing Concern (Finished Goods)"
        '
        'lblRawManufacturing
        '
        Me.lblRawManufacturing.AutoSize = True
        Me.lblRawManufacturing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRawManufacturing.Location = New System.Drawing.Point(11, 252)
        Me.lblRawManufacturing.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRawManufacturing.Name = "lblRawManufacturing"
        Me.lblRawManufacturing.Size = New System.Drawing.Size(440, 18)
        Me.lblRawManufacturing.TabIndex = 6
        Me.lblRawManufacturing.Text = "(b) In the case of Manufacturing Concern (Raw Materials)"
        '
        'lblTrading
        '
        Me.lblTrading.AutoSize = True
        Me.lblTrading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrading.Location = New System.Drawing.Point(11, 7)
        Me.lblTrading.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTrading.Name = "lblTrading"
        Me.lblTrading.Size = New System.Drawing.Size(266, 18)
        Me.lblTrading.TabIndex = 5
        Me.lblTrading.Text = "(a) In the case of Trading Concern"
        '
        'sprFinishedManufacturing
        '
        Me.sprFinishedManufacturing.About = "3.0.2004.2005"
        Me.sprFinishedManufacturing.AccessibleDescription = "sprFinishedManufacturing, Sheet1, Row 0, Column 0, "
        Me.sprFinishedManufacturing.BackColor = System.Drawing.Color.Transparent
        Me.sprFinishedManufacturing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprFinishedManufacturing.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprFinishedManufacturing.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprFinishedManufacturing.EditModeReplace = True
        Me.sprFinishedManufacturing.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprFinishedManufacturing.Location = New System.Drawing.Point(13, 533)
        Me.sprFinishedManufacturing.Margin = New System.Windows.Forms.Padding(4)
        Me.sprFinishedManufacturing.Name = "sprFinishedManufacturing"
        Me.sprFinishedManufacturing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprFinishedManufacturing.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprFinishedManufacturing_Sheet1})
        Me.sprFinishedManufacturing.Size = New System.Drawing.Size(1311, 198)
        Me.sprFinishedManufacturing.TabIndex = 4
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprFinishedManufacturing.TextTipAppearance = TipAppearance1
        Me.sprFinishedManufacturing.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(162, 100)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem1.Text = "Add Rows"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem2.Text = "Delete Rows"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem3.Text = "Preview"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem4.Text = "Print"
        '
        'sprFinishedManufacturing_Sheet1
        '
        Me.sprFinishedManufacturing_Sheet1.Reset()
        Me.sprFinishedManufacturing_Sheet1.SheetName = "Sheet1"
        Me.sprFinishedManufacturing_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprFinishedManufacturing_Sheet1.ColumnCount = 8
        Me.sprFinishedManufacturing_Sheet1.RowCount = 5
        Me.sprFinishedManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprFinishedManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Item Name"
        Me.sprFinishedManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprFinishedManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Unit of Measurement"
        Me.sprFinishedManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprFinishedManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Opening Stock"
        Me.sprFinishedManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprFinishedManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Purchase during previous year"
        Me.sprFinishedManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprFinishedManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Quantity manufactured during previous year"
        Me.sprFinishedManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprFinishedManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Sales during previous year"
        Me.sprFinishedManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprFinishedManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Closing Stock"
        Me.sprFinishedManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprFinishedManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Shortage/ Excess, if any"
        Me.sprFinishedManufacturing_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFinishedManufacturing_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprFinishedManufacturing_Sheet1.ColumnHeader.Rows.Get(0).Height = 51.0!
        TextCellType1.MaxLength = 500
        TextCellType1.WordWrap = True
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(0).Label = "Item Name"
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(0).Width = 255.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType1.Items = New String() {"101-Gms", "102-Kilograms", "103-Liter", "104-Kiloliter", "105-Meter", "106-Kilometer", "107-Numbers", "108-Quintal", "109-Ton", "110-Pound", "111-Milligrams", "112-Carat", "113-Numbers(1000s)", "114-Kwatt", "115-Mwatt", "116-Inch", "117-Feet", "118-Sqft", "119-Acre", "120-Cubicft", "121-Sqmeter", "122-Cubicmeter", "999-Residual"}
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(1).CellType = ComboBoxCellType1
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(1).Label = "Unit of Measurement"
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(1).Width = 104.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.FixedPoint = False
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        NumberCellType1.Separator = ","
        NumberCellType1.ShowSeparator = True
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(2).CellType = NumberCellType1
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(2).Label = "Opening Stock"
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(2).Locked = False
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(2).Width = 102.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.FixedPoint = False
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.Separator = ","
        NumberCellType2.ShowSeparator = True
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(3).CellType = NumberCellType2
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(3).Label = "Purchase during previous year"
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(3).Width = 105.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.FixedPoint = False
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        NumberCellType3.Separator = ","
        NumberCellType3.ShowSeparator = True
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(4).CellType = NumberCellType3
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(4).Label = "Quantity manufactured during previous year"
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(4).Width = 136.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.FixedPoint = False
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.Separator = ","
        NumberCellType4.ShowSeparator = True
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(5).CellType = NumberCellType4
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(5).Label = "Sales during previous year"
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(5).Width = 97.0!
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.Transparent
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.FixedPoint = False
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        NumberCellType5.Separator = ","
        NumberCellType5.ShowSeparator = True
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(6).CellType = NumberCellType5
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(6).Label = "Closing Stock"
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(6).Locked = False
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(6).TabStop = False
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(6).Width = 104.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.FixedPoint = False
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        NumberCellType6.Separator = ","
        NumberCellType6.ShowSeparator = True
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(7).CellType = NumberCellType6
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(7).Label = "Shortage/ Excess, if any"
        Me.sprFinishedManufacturing_Sheet1.Columns.Get(7).Width = 96.0!
        Me.sprFinishedManufacturing_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprFinishedManufacturing_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprFinishedManufacturing_Sheet1.RowHeader.Columns.Get(0).Width = 31.0!
        Me.sprFinishedManufacturing_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFinishedManufacturing_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprFinishedManufacturing_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFinishedManufacturing_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprFinishedManufacturing_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprFinishedManufacturing_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprRawManufacturing
        '
        Me.sprRawManufacturing.About = "3.0.2004.2005"
        Me.sprRawManufacturing.AccessibleDescription = "sprRawManufacturing, Sheet1, Row 0, Column 0, "
        Me.sprRawManufacturing.BackColor = System.Drawing.Color.Transparent
        Me.sprRawManufacturing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprRawManufacturing.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprRawManufacturing.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprRawManufacturing.EditModeReplace = True
        Me.sprRawManufacturing.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprRawManufacturing.Location = New System.Drawing.Point(13, 274)
        Me.sprRawManufacturing.Margin = New System.Windows.Forms.Padding(4)
        Me.sprRawManufacturing.Name = "sprRawManufacturing"
        Me.sprRawManufacturing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprRawManufacturing.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRawManufacturing_Sheet1})
        Me.sprRawManufacturing.Size = New System.Drawing.Size(1311, 194)
        Me.sprRawManufacturing.TabIndex = 3
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprRawManufacturing.TextTipAppearance = TipAppearance2
        Me.sprRawManufacturing.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprRawManufacturing_Sheet1
        '
        Me.sprRawManufacturing_Sheet1.Reset()
        Me.sprRawManufacturing_Sheet1.SheetName = "Sheet1"
        Me.sprRawManufacturing_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprRawManufacturing_Sheet1.ColumnCount = 10
        Me.sprRawManufacturing_Sheet1.RowCount = 5
        Me.sprRawManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprRawManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Item Name"
        Me.sprRawManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprRawManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Unit of Measurement"
        Me.sprRawManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprRawManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Opening Stock"
        Me.sprRawManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprRawManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Purchase during previous year"
        Me.sprRawManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprRawManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Consumption during previous year"
        Me.sprRawManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprRawManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Sales during previous year"
        Me.sprRawManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprRawManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Closing Stock"
        Me.sprRawManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Yield of finished products"
        Me.sprRawManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Percentage of Yield"
        Me.sprRawManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprRawManufacturing_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Shortage/ Excess, if any"
        Me.sprRawManufacturing_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRawManufacturing_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprRawManufacturing_Sheet1.ColumnHeader.Rows.Get(0).Height = 52.0!
        TextCellType2.MaxLength = 500
        TextCellType2.WordWrap = True
        Me.sprRawManufacturing_Sheet1.Columns.Get(0).CellType = TextCellType2
        Me.sprRawManufacturing_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRawManufacturing_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprRawManufacturing_Sheet1.Columns.Get(0).Label = "Item Name"
        Me.sprRawManufacturing_Sheet1.Columns.Get(0).Width = 243.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType2.Editable = True
        ComboBoxCellType2.Items = New String() {"101-Gms", "102-Kilograms", "103-Liter", "104-Kiloliter", "105-Meter", "106-Kilometer", "107-Numbers", "108-Quintal", "109-Ton", "110-Pound", "111-Milligrams", "112-Carat", "113-Numbers(1000s)", "114-Kwatt", "115-Mwatt", "116-Inch", "117-Feet", "118-Sqft", "119-Acre", "120-Cubicft", "121-Sqmeter", "122-Cubicmeter", "999-Residual"}
        ComboBoxCellType2.ListWidth = 0
        ComboBoxCellType2.MaxDrop = 15
        Me.sprRawManufacturing_Sheet1.Columns.Get(1).CellType = ComboBoxCellType2
        Me.sprRawManufacturing_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprRawManufacturing_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprRawManufacturing_Sheet1.Columns.Get(1).Label = "Unit of Measurement"
        Me.sprRawManufacturing_Sheet1.Columns.Get(1).Width = 97.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        NumberCellType7.ShowSeparator = True
        Me.sprRawManufacturing_Sheet1.Columns.Get(2).CellType = NumberCellType7
        Me.sprRawManufacturing_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprRawManufacturing_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprRawManufacturing_Sheet1.Columns.Get(2).Label = "Opening Stock"
        Me.sprRawManufacturing_Sheet1.Columns.Get(2).Locked = False
        Me.sprRawManufacturing_Sheet1.Columns.Get(2).Width = 94.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        NumberCellType8.ShowSeparator = True
        Me.sprRawManufacturing_Sheet1.Columns.Get(3).CellType = NumberCellType8
        Me.sprRawManufacturing_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprRawManufacturing_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprRawManufacturing_Sheet1.Columns.Get(3).Label = "Purchase during previous year"
        Me.sprRawManufacturing_Sheet1.Columns.Get(3).Width = 94.0!
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999999.0R
        NumberCellType9.ShowSeparator = True
        Me.sprRawManufacturing_Sheet1.Columns.Get(4).CellType = NumberCellType9
        Me.sprRawManufacturing_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprRawManufacturing_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprRawManufacturing_Sheet1.Columns.Get(4).Label = "Consumption during previous year"
        Me.sprRawManufacturing_Sheet1.Columns.Get(4).Width = 98.0!
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -99999999999999.0R
        NumberCellType10.ShowSeparator = True
        Me.sprRawManufacturing_Sheet1.Columns.Get(5).CellType = NumberCellType10
        Me.sprRawManufacturing_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprRawManufacturing_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprRawManufacturing_Sheet1.Columns.Get(5).Label = "Sales during previous year"
        Me.sprRawManufacturing_Sheet1.Columns.Get(5).Width = 90.0!
        Me.sprRawManufacturing_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.Transparent
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -99999999999999.0R
        Me.sprRawManufacturing_Sheet1.Columns.Get(6).CellType = NumberCellType11
        Me.sprRawManufacturing_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprRawManufacturing_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprRawManufacturing_Sheet1.Columns.Get(6).Label = "Closing Stock"
        Me.sprRawManufacturing_Sheet1.Columns.Get(6).Locked = False
        Me.sprRawManufacturing_Sheet1.Columns.Get(6).TabStop = False
        Me.sprRawManufacturing_Sheet1.Columns.Get(6).Width = 90.0!
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = -99999999999999.0R
        NumberCellType12.ShowSeparator = True
        Me.sprRawManufacturing_Sheet1.Columns.Get(7).CellType = NumberCellType12
        Me.sprRawManufacturing_Sheet1.Columns.Get(7).Label = "Yield of finished products"
        Me.sprRawManufacturing_Sheet1.Columns.Get(7).Width = 86.0!
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprRawManufacturing_Sheet1.Columns.Get(8).CellType = TextCellType3
        Me.sprRawManufacturing_Sheet1.Columns.Get(8).Label = "Percentage of Yield"
        Me.sprRawManufacturing_Sheet1.Columns.Get(8).Width = 65.0!
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = -99999999999999.0R
        NumberCellType13.ShowSeparator = True
        Me.sprRawManufacturing_Sheet1.Columns.Get(9).CellType = NumberCellType13
        Me.sprRawManufacturing_Sheet1.Columns.Get(9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprRawManufacturing_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprRawManufacturing_Sheet1.Columns.Get(9).Label = "Shortage/ Excess, if any"
        Me.sprRawManufacturing_Sheet1.Columns.Get(9).Width = 85.0!
        Me.sprRawManufacturing_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprRawManufacturing_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprRawManufacturing_Sheet1.RowHeader.Columns.Get(0).Width = 31.0!
        Me.sprRawManufacturing_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRawManufacturing_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprRawManufacturing_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRawManufacturing_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprRawManufacturing_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprRawManufacturing_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprTrading
        '
        Me.sprTrading.About = "3.0.2004.2005"
        Me.sprTrading.AccessibleDescription = "sprTrading, Sheet1, Row 0, Column 0, "
        Me.sprTrading.BackColor = System.Drawing.Color.Transparent
        Me.sprTrading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTrading.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprTrading.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprTrading.EditModeReplace = True
        Me.sprTrading.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTrading.Location = New System.Drawing.Point(13, 33)
        Me.sprTrading.Margin = New System.Windows.Forms.Padding(4)
        Me.sprTrading.Name = "sprTrading"
        Me.sprTrading.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTrading.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTrading_Sheet1})
        Me.sprTrading.Size = New System.Drawing.Size(1303, 168)
        Me.sprTrading.TabIndex = 2
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTrading.TextTipAppearance = TipAppearance3
        Me.sprTrading.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprTrading_Sheet1
        '
        Me.sprTrading_Sheet1.Reset()
        Me.sprTrading_Sheet1.SheetName = "Sheet1"
        Me.sprTrading_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTrading_Sheet1.ColumnCount = 7
        Me.sprTrading_Sheet1.RowCount = 5
        Me.sprTrading_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTrading_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Item Name"
        Me.sprTrading_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTrading_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Unit of Measurement"
        Me.sprTrading_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTrading_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Opening Stock"
        Me.sprTrading_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTrading_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Purchase during previous year"
        Me.sprTrading_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTrading_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Sales during previous year"
        Me.sprTrading_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTrading_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Closing Stock"
        Me.sprTrading_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTrading_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Shortage/ Excess, if any"
        Me.sprTrading_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTrading_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTrading_Sheet1.ColumnHeader.Rows.Get(0).Height = 35.0!
        TextCellType4.MaxLength = 500
        TextCellType4.WordWrap = True
        Me.sprTrading_Sheet1.Columns.Get(0).CellType = TextCellType4
        Me.sprTrading_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTrading_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprTrading_Sheet1.Columns.Get(0).Label = "Item Name"
        Me.sprTrading_Sheet1.Columns.Get(0).Width = 241.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType3.Editable = True
        ComboBoxCellType3.Items = New String() {"101-Gms", "102-Kilograms", "103-Liter", "104-Kiloliter", "105-Meter", "106-Kilometer", "107-Numbers", "108-Quintal", "109-Ton", "110-Pound", "111-Milligrams", "112-Carat", "113-Numbers(1000s)", "114-Kwatt", "115-Mwatt", "116-Inch", "117-Feet", "118-Sqft", "119-Acre", "120-Cubicft", "121-Sqmeter", "122-Cubicmeter", "999-Residual"}
        ComboBoxCellType3.ListWidth = 0
        ComboBoxCellType3.MaxDrop = 15
        Me.sprTrading_Sheet1.Columns.Get(1).CellType = ComboBoxCellType3
        Me.sprTrading_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTrading_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprTrading_Sheet1.Columns.Get(1).Label = "Unit of Measurement"
        Me.sprTrading_Sheet1.Columns.Get(1).Width = 119.0!
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -99999999999999.0R
        NumberCellType14.ShowSeparator = True
        Me.sprTrading_Sheet1.Columns.Get(2).CellType = NumberCellType14
        Me.sprTrading_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTrading_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTrading_Sheet1.Columns.Get(2).Label = "Opening Stock"
        Me.sprTrading_Sheet1.Columns.Get(2).Locked = False
        Me.sprTrading_Sheet1.Columns.Get(2).Width = 100.0!
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -99999999999999.0R
        NumberCellType15.ShowSeparator = True
        Me.sprTrading_Sheet1.Columns.Get(3).CellType = NumberCellType15
        Me.sprTrading_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTrading_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTrading_Sheet1.Columns.Get(3).Label = "Purchase during previous year"
        Me.sprTrading_Sheet1.Columns.Get(3).Width = 100.0!
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = -99999999999999.0R
        NumberCellType16.ShowSeparator = True
        Me.sprTrading_Sheet1.Columns.Get(4).CellType = NumberCellType16
        Me.sprTrading_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTrading_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTrading_Sheet1.Columns.Get(4).Label = "Sales during previous year"
        Me.sprTrading_Sheet1.Columns.Get(4).Width = 130.0!
        Me.sprTrading_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Transparent
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = -99999999999999.0R
        NumberCellType17.ShowSeparator = True
        Me.sprTrading_Sheet1.Columns.Get(5).CellType = NumberCellType17
        Me.sprTrading_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTrading_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTrading_Sheet1.Columns.Get(5).Label = "Closing Stock"
        Me.sprTrading_Sheet1.Columns.Get(5).Locked = False
        Me.sprTrading_Sheet1.Columns.Get(5).TabStop = False
        Me.sprTrading_Sheet1.Columns.Get(5).Width = 100.0!
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = -99999999999999.0R
        NumberCellType18.ShowSeparator = True
        Me.sprTrading_Sheet1.Columns.Get(6).CellType = NumberCellType18
        Me.sprTrading_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTrading_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTrading_Sheet1.Columns.Get(6).Label = "Shortage/ Excess, if any"
        Me.sprTrading_Sheet1.Columns.Get(6).Width = 100.0!
        Me.sprTrading_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprTrading_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprTrading_Sheet1.RowHeader.Columns.Get(0).Width = 31.0!
        Me.sprTrading_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTrading_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTrading_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTrading_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTrading_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprTrading_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.pnlAuditorDtails)
        Me.TabPage3.Location = New System.Drawing.Point(4, 29)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1495, 816)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Audit Details"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'pnlAuditorDtails
        '
        Me.pnlAuditorDtails.AutoScroll = True
        Me.pnlAuditorDtails.BackColor = System.Drawing.Color.Transparent
        Me.pnlAuditorDtails.Controls.Add(Me.sprAuditReport)
        Me.pnlAuditorDtails.Controls.Add(Me.Label364)
        Me.pnlAuditorDtails.Controls.Add(Me.sprAuditSec)
        Me.pnlAuditorDtails.Controls.Add(Me.Label216)
        Me.pnlAuditorDtails.Controls.Add(Me.sprAuditorDetails)
        Me.pnlAuditorDtails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlAuditorDtails.Location = New System.Drawing.Point(0, 0)
        Me.pnlAuditorDtails.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlAuditorDtails.Name = "pnlAuditorDtails"
        Me.pnlAuditorDtails.Size = New System.Drawing.Size(1495, 816)
        Me.pnlAuditorDtails.TabIndex = 2
        '
        'sprAuditReport
        '
        Me.sprAuditReport.About = "3.0.2004.2005"
        Me.sprAuditReport.AccessibleDescription = "sprAuditReport, Sheet1, Row 0, Column 0, "
        Me.sprAuditReport.BackColor = System.Drawing.Color.Transparent
    End Sub

End Class
