Partial Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaxDetail))
        Dim TipAppearance53 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType29 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim TextCellType83 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim MaskCellType22 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim TextCellType84 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType53 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance54 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim NumberCellType54 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType55 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType56 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType57 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType58 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType59 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance55 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType30 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim TextCellType85 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim MaskCellType23 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim TextCellType86 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType60 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance56 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType87 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType88 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType89 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType90 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType91 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType92 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType93 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType94 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType95 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType96 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType97 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType61 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType62 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType63 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType64 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType65 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType66 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType67 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType68 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType69 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType70 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance57 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim PercentCellType1 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim DateTimeCellType3 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType4 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim NumberCellType71 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType72 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType73 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance58 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.sprLTCG_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprLTCG_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprLTCG_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprLTCG_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprLTCG_Sheet1.RowHeader.Visible = False
        Me.sprLTCG_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprLTCG_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprLTCG_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.grbSA.BackColor = System.Drawing.Color.Transparent
        Me.grbSA.Controls.Add(Me.btnSAFillFromChallan)
        Me.grbSA.Controls.Add(Me.sprSATax)
        Me.grbSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbSA.Location = New System.Drawing.Point(892, 595)
        Me.grbSA.Margin = New System.Windows.Forms.Padding(4)
        Me.grbSA.Name = "grbSA"
        Me.grbSA.Padding = New System.Windows.Forms.Padding(4)
        Me.grbSA.Size = New System.Drawing.Size(391, 146)
        Me.grbSA.TabIndex = 9
        Me.grbSA.TabStop = False
        Me.grbSA.Text = "Self Assessment Tax"
        Me.grbSA.Visible = False
        '
        'btnSAFillFromChallan
        '
        Me.btnSAFillFromChallan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSAFillFromChallan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSAFillFromChallan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSAFillFromChallan.Location = New System.Drawing.Point(318, -1)
        Me.btnSAFillFromChallan.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSAFillFromChallan.Name = "btnSAFillFromChallan"
        Me.btnSAFillFromChallan.Size = New System.Drawing.Size(221, 26)
        Me.btnSAFillFromChallan.TabIndex = 103
        Me.btnSAFillFromChallan.Text = "&Fill From Challan"
        Me.btnSAFillFromChallan.UseVisualStyleBackColor = True
        '
        'sprSATax
        '
        Me.sprSATax.About = "3.0.2004.2005"
        Me.sprSATax.AccessibleDescription = "sprSATax, Sheet1, Row 0, Column 0, "
        Me.sprSATax.BackColor = System.Drawing.Color.Transparent
        Me.sprSATax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSATax.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSATax.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSATax.EditModeReplace = True
        Me.sprSATax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSATax.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSATax.Location = New System.Drawing.Point(4, 27)
        Me.sprSATax.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSATax.Name = "sprSATax"
        Me.sprSATax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSATax.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSATax_Sheet1})
        Me.sprSATax.Size = New System.Drawing.Size(814, 89)
        Me.sprSATax.TabIndex = 2
        TipAppearance53.BackColor = System.Drawing.SystemColors.Info
        TipAppearance53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance53.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSATax.TextTipAppearance = TipAppearance53
        Me.sprSATax.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSATax.VisualStyles = FarPoint.Win.VisualStyles.On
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
        'sprSATax_Sheet1
        '
        Me.sprSATax_Sheet1.Reset()
        Me.sprSATax_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSATax_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSATax_Sheet1.ColumnCount = 6
        Me.sprSATax_Sheet1.RowCount = 3
        Me.sprSATax_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Bank Name"
        Me.sprSATax_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "BSR Code"
        Me.sprSATax_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date of Deposite"
        Me.sprSATax_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Challan Sr.No."
        Me.sprSATax_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount"
        Me.sprSATax_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSATax_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSATax_Sheet1.ColumnHeader.Rows.Get(0).Height = 31.0!
        ComboBoxCellType29.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType29.Editable = True
        ComboBoxCellType29.ListWidth = 0
        ComboBoxCellType29.MaxDrop = 10
        ComboBoxCellType29.MaxLength = 6000
        Me.sprSATax_Sheet1.Columns.Get(0).CellType = ComboBoxCellType29
        Me.sprSATax_Sheet1.Columns.Get(0).Label = "Bank Name"
        Me.sprSATax_Sheet1.Columns.Get(0).Width = 176.0!
        TextCellType83.MaxLength = 7
        Me.sprSATax_Sheet1.Columns.Get(1).CellType = TextCellType83
        Me.sprSATax_Sheet1.Columns.Get(1).Label = "BSR Code"
        Me.sprSATax_Sheet1.Columns.Get(1).Width = 75.0!
        MaskCellType22.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType22.Mask = "##/##/####"
        Me.sprSATax_Sheet1.Columns.Get(2).CellType = MaskCellType22
        Me.sprSATax_Sheet1.Columns.Get(2).Label = "Date of Deposite"
        Me.sprSATax_Sheet1.Columns.Get(2).Width = 96.0!
        Me.sprSATax_Sheet1.Columns.Get(3).CellType = TextCellType84
        Me.sprSATax_Sheet1.Columns.Get(3).Label = "Challan Sr.No."
        Me.sprSATax_Sheet1.Columns.Get(3).Width = 90.0!
        NumberCellType53.DecimalPlaces = 0
        NumberCellType53.MaximumValue = 99999999999999.0R
        NumberCellType53.MinimumValue = -99999999999999.0R
        NumberCellType53.ShowSeparator = True
        Me.sprSATax_Sheet1.Columns.Get(4).CellType = NumberCellType53
        Me.sprSATax_Sheet1.Columns.Get(4).Label = "Amount"
        Me.sprSATax_Sheet1.Columns.Get(4).Width = 119.0!
        Me.sprSATax_Sheet1.Columns.Get(5).Width = 202.0!
        Me.sprSATax_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprSATax_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprSATax_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSATax_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSATax_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSATax_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSATax_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbTaxDetails
        '
        Me.grbTaxDetails.BackColor = System.Drawing.Color.Transparent
        Me.grbTaxDetails.Controls.Add(Me.sprTaxDetails)
        Me.grbTaxDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbTaxDetails.Location = New System.Drawing.Point(719, 322)
        Me.grbTaxDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.grbTaxDetails.Name = "grbTaxDetails"
        Me.grbTaxDetails.Padding = New System.Windows.Forms.Padding(4)
        Me.grbTaxDetails.Size = New System.Drawing.Size(135, 69)
        Me.grbTaxDetails.TabIndex = 2
        Me.grbTaxDetails.TabStop = False
        Me.grbTaxDetails.Text = "Tax Details"
        Me.grbTaxDetails.Visible = False
        '
        'sprTaxDetails
        '
        Me.sprTaxDetails.About = "3.0.2004.2005"
        Me.sprTaxDetails.AccessibleDescription = "sprTaxDetails, Sheet1, Row 0, Column 0, Winning Receipts"
        Me.sprTaxDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTaxDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprTaxDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTaxDetails.Location = New System.Drawing.Point(4, 23)
        Me.sprTaxDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprTaxDetails.Name = "sprTaxDetails"
        Me.sprTaxDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTaxDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTaxDetails_Sheet1})
        Me.sprTaxDetails.Size = New System.Drawing.Size(127, 42)
        Me.sprTaxDetails.TabIndex = 47
        TipAppearance54.BackColor = System.Drawing.SystemColors.Info
        TipAppearance54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance54.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTaxDetails.TextTipAppearance = TipAppearance54
        Me.sprTaxDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTaxDetails.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprTaxDetails_Sheet1
        '
        Me.sprTaxDetails_Sheet1.Reset()
        Me.sprTaxDetails_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprTaxDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTaxDetails_Sheet1.ColumnCount = 8
        Me.sprTaxDetails_Sheet1.RowCount = 9
        Me.sprTaxDetails_Sheet1.Cells.Get(0, 0).Value = "Winning Receipts"
        Me.sprTaxDetails_Sheet1.Cells.Get(0, 2).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(0, 3).ParseFormatString = "n"
        Me.sprTaxDetails_Sheet1.Cells.Get(0, 3).Value = 30
        Me.sprTaxDetails_Sheet1.Cells.Get(0, 5).Formula = "RC[-1]-RC[-4]"
        Me.sprTaxDetails_Sheet1.Cells.Get(0, 5).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(0, 7).Formula = "(RC[-3]-RC[-1])*RC[-4]/100"
        Me.sprTaxDetails_Sheet1.Cells.Get(0, 7).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(1, 0).Value = "STCG Taxable@15%"
        Me.sprTaxDetails_Sheet1.Cells.Get(1, 2).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(1, 3).ParseFormatString = "n"
        Me.sprTaxDetails_Sheet1.Cells.Get(1, 3).Value = 15
        Me.sprTaxDetails_Sheet1.Cells.Get(1, 5).Formula = "RC[-1]-RC[-4]"
        Me.sprTaxDetails_Sheet1.Cells.Get(1, 5).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(1, 7).Formula = "(RC[-3]-RC[-1])*RC[-4]/100"
        Me.sprTaxDetails_Sheet1.Cells.Get(1, 7).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(2, 0).Value = "STCG Taxable@30%"
        Me.sprTaxDetails_Sheet1.Cells.Get(2, 2).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(2, 3).ParseFormatString = "n"
        Me.sprTaxDetails_Sheet1.Cells.Get(2, 3).Value = 30
        Me.sprTaxDetails_Sheet1.Cells.Get(2, 5).Formula = "RC[-1]-RC[-4]"
        Me.sprTaxDetails_Sheet1.Cells.Get(2, 5).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(2, 7).Formula = "(RC[-3]-RC[-1])*RC[-4]/100"
        Me.sprTaxDetails_Sheet1.Cells.Get(2, 7).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(3, 0).Value = "STCG Taxable@Normal Rates"
        Me.sprTaxDetails_Sheet1.Cells.Get(3, 2).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(3, 3).ParseFormatString = "n"
        Me.sprTaxDetails_Sheet1.Cells.Get(3, 3).Value = 10
        Me.sprTaxDetails_Sheet1.Cells.Get(3, 4).Formula = "RC[-3]"
        Me.sprTaxDetails_Sheet1.Cells.Get(3, 5).Formula = "RC[-4]"
        Me.sprTaxDetails_Sheet1.Cells.Get(4, 0).Value = "Regular Income"
        Me.sprTaxDetails_Sheet1.Cells.Get(4, 5).Formula = "RC[-4]"
        Me.sprTaxDetails_Sheet1.Cells.Get(5, 0).Value = "NRI Income"
        Me.sprTaxDetails_Sheet1.Cells.Get(5, 2).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(5, 3).ParseFormatString = "n"
        Me.sprTaxDetails_Sheet1.Cells.Get(5, 3).Value = 20
        Me.sprTaxDetails_Sheet1.Cells.Get(5, 5).Formula = "RC[-1]-RC[-4]"
        Me.sprTaxDetails_Sheet1.Cells.Get(5, 5).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(5, 7).Formula = "(RC[-3]-RC[-1])*RC[-4]/100"
        Me.sprTaxDetails_Sheet1.Cells.Get(5, 7).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(6, 0).Value = "u/s 115BBC"
        Me.sprTaxDetails_Sheet1.Cells.Get(6, 2).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(6, 3).ParseFormatString = "n"
        Me.sprTaxDetails_Sheet1.Cells.Get(6, 3).Value = 30
        Me.sprTaxDetails_Sheet1.Cells.Get(6, 5).Formula = "RC[-1]-RC[-4]"
        Me.sprTaxDetails_Sheet1.Cells.Get(6, 5).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(6, 7).Formula = "(RC[-3]-RC[-1])*RC[-4]/100"
        Me.sprTaxDetails_Sheet1.Cells.Get(6, 7).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(7, 0).Value = "Max. Marginal Rate"
        Me.sprTaxDetails_Sheet1.Cells.Get(7, 2).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(7, 3).ParseFormatString = "n"
        Me.sprTaxDetails_Sheet1.Cells.Get(7, 3).Value = 30
        Me.sprTaxDetails_Sheet1.Cells.Get(7, 5).Formula = "RC[-1]-RC[-4]"
        Me.sprTaxDetails_Sheet1.Cells.Get(7, 5).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(7, 7).Formula = "(RC[-3]-RC[-1])*RC[-4]/100"
        Me.sprTaxDetails_Sheet1.Cells.Get(7, 7).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(8, 0).Value = "STCG Taxable@20%"
        Me.sprTaxDetails_Sheet1.Cells.Get(8, 2).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(8, 3).ParseFormatString = "n"
        Me.sprTaxDetails_Sheet1.Cells.Get(8, 3).Value = 20
        Me.sprTaxDetails_Sheet1.Cells.Get(8, 5).Formula = "RC[-1]-RC[-4]"
        Me.sprTaxDetails_Sheet1.Cells.Get(8, 5).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(8, 7).Formula = "(RC[-3]-RC[-1])*RC[-4]/100"
        Me.sprTaxDetails_Sheet1.Cells.Get(8, 7).Value = 0.0R
        Me.sprTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Income"
        Me.sprTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Tax"
        Me.sprTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Rate"
        Me.sprTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Actual Income"
        Me.sprTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Exemption Limit Utilized"
        Me.sprTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amt to adjust"
        Me.sprTaxDetails_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Tax after Adj."
        Me.sprTaxDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTaxDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 26.0!
        Me.sprTaxDetails_Sheet1.Columns.Get(0).Label = " "
        Me.sprTaxDetails_Sheet1.Columns.Get(0).Locked = True
        Me.sprTaxDetails_Sheet1.Columns.Get(0).Width = 221.0!
        NumberCellType54.DecimalPlaces = 0
        NumberCellType54.MaximumValue = 99999999999999.0R
        NumberCellType54.MinimumValue = -99999999999999.0R
        NumberCellType54.ShowSeparator = True
        Me.sprTaxDetails_Sheet1.Columns.Get(1).CellType = NumberCellType54
        Me.sprTaxDetails_Sheet1.Columns.Get(1).Label = "Income"
        Me.sprTaxDetails_Sheet1.Columns.Get(1).Locked = True
        Me.sprTaxDetails_Sheet1.Columns.Get(1).Width = 112.0!
        NumberCellType55.DecimalPlaces = 0
        NumberCellType55.MaximumValue = 99999999999999.0R
        NumberCellType55.MinimumValue = -99999999999999.0R
        NumberCellType55.ShowSeparator = True
        Me.sprTaxDetails_Sheet1.Columns.Get(2).CellType = NumberCellType55
        Me.sprTaxDetails_Sheet1.Columns.Get(2).Label = "Tax"
        Me.sprTaxDetails_Sheet1.Columns.Get(2).Locked = False
        Me.sprTaxDetails_Sheet1.Columns.Get(2).Width = 101.0!
        Me.sprTaxDetails_Sheet1.Columns.Get(3).Label = "Rate"
        Me.sprTaxDetails_Sheet1.Columns.Get(3).Locked = True
        NumberCellType56.DecimalPlaces = 0
        NumberCellType56.MaximumValue = 99999999999999.0R
        NumberCellType56.MinimumValue = -99999999999999.0R
        NumberCellType56.ShowSeparator = True
        Me.sprTaxDetails_Sheet1.Columns.Get(4).CellType = NumberCellType56
        Me.sprTaxDetails_Sheet1.Columns.Get(4).Label = "Actual Income"
        Me.sprTaxDetails_Sheet1.Columns.Get(4).Visible = False
        Me.sprTaxDetails_Sheet1.Columns.Get(4).Width = 112.0!
        NumberCellType57.DecimalPlaces = 0
        NumberCellType57.MaximumValue = 99999999999999.0R
        NumberCellType57.MinimumValue = -99999999999999.0R
        NumberCellType57.ShowSeparator = True
        Me.sprTaxDetails_Sheet1.Columns.Get(5).CellType = NumberCellType57
        Me.sprTaxDetails_Sheet1.Columns.Get(5).Label = "Exemption Limit Utilized"
        Me.sprTaxDetails_Sheet1.Columns.Get(5).Visible = False
        Me.sprTaxDetails_Sheet1.Columns.Get(5).Width = 112.0!
        NumberCellType58.DecimalPlaces = 0
        NumberCellType58.MaximumValue = 99999999999999.0R
        NumberCellType58.MinimumValue = -99999999999999.0R
        Me.sprTaxDetails_Sheet1.Columns.Get(6).CellType = NumberCellType58
        Me.sprTaxDetails_Sheet1.Columns.Get(6).Label = "Amt to adjust"
        Me.sprTaxDetails_Sheet1.Columns.Get(6).Visible = False
        Me.sprTaxDetails_Sheet1.Columns.Get(6).Width = 184.0!
        NumberCellType59.DecimalPlaces = 0
        NumberCellType59.MaximumValue = 99999999999999.0R
        NumberCellType59.MinimumValue = -99999999999999.0R
        Me.sprTaxDetails_Sheet1.Columns.Get(7).CellType = NumberCellType59
        Me.sprTaxDetails_Sheet1.Columns.Get(7).Label = "Tax after Adj."
        Me.sprTaxDetails_Sheet1.Columns.Get(7).Visible = False
        Me.sprTaxDetails_Sheet1.Columns.Get(7).Width = 179.0!
        Me.sprTaxDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprTaxDetails_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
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
        Me.grbSelfAS.Text = "Tax Paid before Self Assessment (Date of Deposit is Mandatory for Interest Calcul" & _
    "ation)"
        Me.grbSelfAS.Visible = False
        '
        'btnBeforeSAFillFromChallan
        '
        Me.btnBeforeSAFillFromChallan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBeforeSAFillFromChallan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBeforeSAFillFromChallan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBeforeSAFillFromChallan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBeforeSAFillFromChallan.Location = New System.Drawing.Point(630, -2)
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
        Me.sprTaxPaidBeforeSA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTaxPaidBeforeSA.Location = New System.Drawing.Point(4, 21)
        Me.sprTaxPaidBeforeSA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprTaxPaidBeforeSA.Name = "sprTaxPaidBeforeSA"
        Me.sprTaxPaidBeforeSA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTaxPaidBeforeSA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTaxPaidBeforeSA_Sheet1})
        Me.sprTaxPaidBeforeSA.Size = New System.Drawing.Size(751, 128)
        Me.sprTaxPaidBeforeSA.TabIndex = 1
        TipAppearance55.BackColor = System.Drawing.SystemColors.Info
        TipAppearance55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance55.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTaxPaidBeforeSA.TextTipAppearance = TipAppearance55
        Me.sprTaxPaidBeforeSA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTaxPaidBeforeSA.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprTaxPaidBeforeSA_Sheet1
        '
        Me.sprTaxPaidBeforeSA_Sheet1.Reset()
        Me.sprTaxPaidBeforeSA_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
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
        ComboBoxCellType30.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(0).CellType = ComboBoxCellType30
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(0).Label = "Bank Name"
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(0).Width = 176.0!
        TextCellType85.MaxLength = 7
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(1).CellType = TextCellType85
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(1).Label = "BSR Code"
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(1).Width = 75.0!
        MaskCellType23.Mask = "##/##/####"
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(2).CellType = MaskCellType23
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(2).Label = "Deposite Date"
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(2).Width = 103.0!
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(3).CellType = TextCellType86
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(3).Label = "Challan Sr.No."
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(3).Width = 98.0!
        NumberCellType60.DecimalPlaces = 0
        NumberCellType60.MaximumValue = 99999999999999.0R
        NumberCellType60.MinimumValue = -99999999999999.0R
        NumberCellType60.ShowSeparator = True
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(4).CellType = NumberCellType60
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(4).Label = "Amount"
        Me.sprTaxPaidBeforeSA_Sheet1.Columns.Get(4).Width = 92.0!
        Me.sprTaxPaidBeforeSA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprTaxPaidBeforeSA_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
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
        Me.grbTaxCreditDetails.Size = New System.Drawing.Size(151, 54)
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
        Me.sprTaxCredit115JAA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTaxCredit115JAA.Location = New System.Drawing.Point(11, 47)
        Me.sprTaxCredit115JAA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprTaxCredit115JAA.Name = "sprTaxCredit115JAA"
        Me.sprTaxCredit115JAA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTaxCredit115JAA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTaxCredit115JAA_Sheet1})
        Me.sprTaxCredit115JAA.Size = New System.Drawing.Size(1265, 310)
        Me.sprTaxCredit115JAA.TabIndex = 95
        TipAppearance56.BackColor = System.Drawing.SystemColors.Info
        TipAppearance56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance56.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTaxCredit115JAA.TextTipAppearance = TipAppearance56
        Me.sprTaxCredit115JAA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTaxCredit115JAA.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprTaxCredit115JAA_Sheet1
        '
        Me.sprTaxCredit115JAA_Sheet1.Reset()
        Me.sprTaxCredit115JAA_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprTaxCredit115JAA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTaxCredit115JAA_Sheet1.ColumnCount = 2
        Me.sprTaxCredit115JAA_Sheet1.RowCount = 10
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(0, 0).CellType = TextCellType87
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(0, 0).Value = "Book Profit"
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(1, 0).CellType = TextCellType88
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(1, 0).Value = "Taxable Income"
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(2, 0).CellType = TextCellType89
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(2, 0).Value = "Tax on Book Profit "
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(3, 0).CellType = TextCellType90
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(3, 0).Value = "Tax on Taxable Income "
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(4, 0).CellType = TextCellType91
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(4, 0).Value = "Amount of Credit Available"
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(5, 0).CellType = TextCellType92
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(5, 0).Value = "Cumulative credit for being set-off"
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(6, 0).CellType = TextCellType93
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(6, 0).Value = "Set off during the current year"
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(7, 0).CellType = TextCellType94
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(7, 0).Value = "Credit lapsed"
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(8, 0).CellType = TextCellType95
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(8, 0).Value = "Credit to be carried forward"
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(9, 0).CellType = TextCellType96
        Me.sprTaxCredit115JAA_Sheet1.Cells.Get(9, 0).Value = "Tax Payable for the year"
        Me.sprTaxCredit115JAA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Assessment Year"
        Me.sprTaxCredit115JAA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = " "
        Me.sprTaxCredit115JAA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxCredit115JAA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTaxCredit115JAA_Sheet1.ColumnHeader.Rows.Get(0).Height = 28.0!
        Me.sprTaxCredit115JAA_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        TextCellType97.WordWrap = True
        Me.sprTaxCredit115JAA_Sheet1.Columns.Get(0).CellType = TextCellType97
        Me.sprTaxCredit115JAA_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTaxCredit115JAA_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.Black
        Me.sprTaxCredit115JAA_Sheet1.Columns.Get(0).Label = "Assessment Year"
        Me.sprTaxCredit115JAA_Sheet1.Columns.Get(0).Locked = True
        Me.sprTaxCredit115JAA_Sheet1.Columns.Get(0).Width = 202.0!
        Me.sprTaxCredit115JAA_Sheet1.Columns.Get(1).Label = " "
        Me.sprTaxCredit115JAA_Sheet1.Columns.Get(1).Width = 76.0!
        Me.sprTaxCredit115JAA_Sheet1.FrozenColumnCount = 1
        Me.sprTaxCredit115JAA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprTaxCredit115JAA_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprTaxCredit115JAA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxCredit115JAA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        NumberCellType61.DecimalPlaces = 0
        NumberCellType61.MaximumValue = 99999999999999.0R
        NumberCellType61.MinimumValue = -99999999999999.0R
        Me.sprTaxCredit115JAA_Sheet1.Rows.Get(0).CellType = NumberCellType61
        NumberCellType62.DecimalPlaces = 0
        NumberCellType62.MaximumValue = 99999999999999.0R
        NumberCellType62.MinimumValue = -99999999999999.0R
        Me.sprTaxCredit115JAA_Sheet1.Rows.Get(1).CellType = NumberCellType62
        NumberCellType63.DecimalPlaces = 0
        NumberCellType63.MaximumValue = 99999999999999.0R
        NumberCellType63.MinimumValue = -99999999999999.0R
        Me.sprTaxCredit115JAA_Sheet1.Rows.Get(2).CellType = NumberCellType63
        NumberCellType64.DecimalPlaces = 0
        NumberCellType64.MaximumValue = 99999999999999.0R
        NumberCellType64.MinimumValue = -99999999999999.0R
        Me.sprTaxCredit115JAA_Sheet1.Rows.Get(3).CellType = NumberCellType64
        NumberCellType65.DecimalPlaces = 0
        NumberCellType65.MaximumValue = 99999999999999.0R
        NumberCellType65.MinimumValue = -99999999999999.0R
        Me.sprTaxCredit115JAA_Sheet1.Rows.Get(4).CellType = NumberCellType65
        NumberCellType66.DecimalPlaces = 0
        NumberCellType66.MaximumValue = 99999999999999.0R
        NumberCellType66.MinimumValue = -99999999999999.0R
        Me.sprTaxCredit115JAA_Sheet1.Rows.Get(5).CellType = NumberCellType66
        NumberCellType67.DecimalPlaces = 0
        NumberCellType67.MaximumValue = 99999999999999.0R
        NumberCellType67.MinimumValue = -99999999999999.0R
        Me.sprTaxCredit115JAA_Sheet1.Rows.Get(6).CellType = NumberCellType67
        NumberCellType68.DecimalPlaces = 0
        NumberCellType68.MaximumValue = 99999999999999.0R
        NumberCellType68.MinimumValue = -99999999999999.0R
        Me.sprTaxCredit115JAA_Sheet1.Rows.Get(7).CellType = NumberCellType68
        NumberCellType69.DecimalPlaces = 0
        NumberCellType69.MaximumValue = 99999999999999.0R
        NumberCellType69.MinimumValue = -99999999999999.0R
        Me.sprTaxCredit115JAA_Sheet1.Rows.Get(8).CellType = NumberCellType69
        NumberCellType70.DecimalPlaces = 0
        NumberCellType70.MaximumValue = 99999999999999.0R
        NumberCellType70.MinimumValue = -99999999999999.0R
        Me.sprTaxCredit115JAA_Sheet1.Rows.Get(9).CellType = NumberCellType70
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
        Me.spr234A.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr234A.Location = New System.Drawing.Point(13, 53)
        Me.spr234A.Margin = New System.Windows.Forms.Padding(4)
        Me.spr234A.Name = "spr234A"
        Me.spr234A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr234A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr234A_Sheet1})
        Me.spr234A.Size = New System.Drawing.Size(574, 59)
        Me.spr234A.TabIndex = 6
        TipAppearance57.BackColor = System.Drawing.SystemColors.Info
        TipAppearance57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance57.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr234A.TextTipAppearance = TipAppearance57
        Me.spr234A.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr234A.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'spr234A_Sheet1
        '
        Me.spr234A_Sheet1.Reset()
        Me.spr234A_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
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
        DateTimeCellType3.Calendar = CType(resources.GetObject("DateTimeCellType3.Calendar"), System.Globalization.Calendar)
        DateTimeCellType3.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType3.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType3.DateDefault = New Date(2017, 12, 1, 11, 2, 11, 0)
        DateTimeCellType3.DateSeparator = "/"
        DateTimeCellType3.TimeDefault = New Date(2017, 12, 1, 11, 2, 11, 0)
        DateTimeCellType3.UserDefinedFormat = "dd/MM/yyyy"
        Me.spr234A_Sheet1.Columns.Get(1).CellType = DateTimeCellType3
        Me.spr234A_Sheet1.Columns.Get(1).Label = "Date From"
        Me.spr234A_Sheet1.Columns.Get(1).Width = 77.0!
        DateTimeCellType4.Calendar = CType(resources.GetObject("DateTimeCellType4.Calendar"), System.Globalization.Calendar)
        DateTimeCellType4.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType4.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType4.DateDefault = New Date(2017, 12, 1, 11, 2, 11, 0)
        DateTimeCellType4.DateSeparator = "/"
        DateTimeCellType4.TimeDefault = New Date(2017, 12, 1, 11, 2, 11, 0)
        DateTimeCellType4.UserDefinedFormat = "dd/MM/yyyy"
        Me.spr234A_Sheet1.Columns.Get(2).CellType = DateTimeCellType4
        Me.spr234A_Sheet1.Columns.Get(2).Label = "Date To"
        Me.spr234A_Sheet1.Columns.Get(2).Width = 67.0!
        NumberCellType71.DecimalPlaces = 0
        NumberCellType71.MaximumValue = 99999999999999.0R
        NumberCellType71.MinimumValue = -99999999999999.0R
        Me.spr234A_Sheet1.Columns.Get(3).CellType = NumberCellType71
        Me.spr234A_Sheet1.Columns.Get(3).Label = "Month"
        Me.spr234A_Sheet1.Columns.Get(3).Width = 47.0!
        NumberCellType72.DecimalPlaces = 0
        NumberCellType72.MaximumValue = 99999999999999.0R
        NumberCellType72.MinimumValue = -99999999999999.0R
        NumberCellType72.ShowSeparator = True
        Me.spr234A_Sheet1.Columns.Get(4).CellType = NumberCellType72
        Me.spr234A_Sheet1.Columns.Get(4).Label = "Amount"
        Me.spr234A_Sheet1.Columns.Get(4).Width = 99.0!
        NumberCellType73.DecimalPlaces = 0
        NumberCellType73.MaximumValue = 99999999999999.0R
        NumberCellType73.MinimumValue = -99999999999999.0R
        NumberCellType73.ShowSeparator = True
        Me.spr234A_Sheet1.Columns.Get(5).CellType = NumberCellType73
        Me.spr234A_Sheet1.Columns.Get(5).Label = "Interest"
        Me.spr234A_Sheet1.Columns.Get(5).Width = 92.0!
        Me.spr234A_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.spr234A_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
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
        Me.sprReliefDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprReliefDetails.Location = New System.Drawing.Point(8, 25)
        Me.sprReliefDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprReliefDetails.Name = "sprReliefDetails"
        Me.sprReliefDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprReliefDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprReliefDetails_Sheet1})
        Me.sprReliefDetails.Size = New System.Drawing.Size(314, 82)
        Me.sprReliefDetails.TabIndex = 5
        TipAppearance58.BackColor = System.Drawing.SystemColors.Info
        TipAppearance58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance58.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprReliefDetails.TextTipAppearance = TipAppearance58
        Me.sprReliefDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprReliefDetails.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprReliefDetails_Sheet1
        '
        Me.sprReliefDetails_Sheet1.Reset()
        Me.sprReliefDetails_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprReliefDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprReliefDetails_Sheet1.ColumnCount = 2
        Me.sprReliefDetails_Sheet1.RowCount = 2
        Me.sprReliefDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Section"
        Me.sprReliefDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprReliefDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReliefDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
    End Sub
End Class
