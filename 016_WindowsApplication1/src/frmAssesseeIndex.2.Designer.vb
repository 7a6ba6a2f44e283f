Partial Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType73 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType73 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType74 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType75 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType74 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType75 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType76 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType73 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType77 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType74 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType32 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType76 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType78 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType75 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType76 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        '
        'sprBank
        '
        Me.sprBank.BackColor = System.Drawing.Color.Transparent
        Me.sprBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprBank.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprBank.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprBank.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprBank.EditModeReplace = True
        Me.sprBank.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBank.Location = New System.Drawing.Point(9, 26)
        Me.sprBank.Margin = New System.Windows.Forms.Padding(4)
        Me.sprBank.Name = "sprBank"
        Me.sprBank.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBank.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBank_Sheet1})
        Me.sprBank.Size = New System.Drawing.Size(653, 141)
        Me.sprBank.TabIndex = 1
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBank.TextTipAppearance = TipAppearance6
        Me.sprBank.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprBank.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprBank_Sheet1
        '
        Me.sprBank_Sheet1.Reset()
        Me.sprBank_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprBank_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBank_Sheet1.ColumnCount = 12
        Me.sprBank_Sheet1.RowCount = 1
        Me.sprBank_Sheet1.Cells.Get(0, 0).Value = ""
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Bank Name"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Branch"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "City"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Account No"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "A/c Type"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Refund"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "BSR Code"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "MICR Code"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "IFSC Code"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Cash deposited during 09.11.2016 to 30.12.2016 (if aggregate cash deposits during" & _
    " the period ≥ Rs.2 lakh)"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "IBAN/SWIFT Code"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Country Name"
        Me.sprBank_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBank_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprBank_Sheet1.ColumnHeader.Rows.Get(0).Height = 61.0!
        ComboBoxCellType73.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType73.Editable = True
        Me.sprBank_Sheet1.Columns.Get(0).CellType = ComboBoxCellType73
        Me.sprBank_Sheet1.Columns.Get(0).Label = "Bank Name"
        Me.sprBank_Sheet1.Columns.Get(0).Width = 179.0!
        TextCellType73.MaxLength = 600
        TextCellType73.Multiline = True
        TextCellType73.WordWrap = True
        Me.sprBank_Sheet1.Columns.Get(1).CellType = TextCellType73
        Me.sprBank_Sheet1.Columns.Get(1).Label = "Branch"
        Me.sprBank_Sheet1.Columns.Get(1).Width = 156.0!
        TextCellType74.MaxLength = 600
        TextCellType74.Multiline = True
        TextCellType74.WordWrap = True
        Me.sprBank_Sheet1.Columns.Get(2).CellType = TextCellType74
        Me.sprBank_Sheet1.Columns.Get(2).Label = "City"
        Me.sprBank_Sheet1.Columns.Get(2).Width = 104.0!
        TextCellType75.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AlphaNumeric
        TextCellType75.MaxLength = 50
        Me.sprBank_Sheet1.Columns.Get(3).CellType = TextCellType75
        Me.sprBank_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBank_Sheet1.Columns.Get(3).Label = "Account No"
        Me.sprBank_Sheet1.Columns.Get(3).Width = 152.0!
        ComboBoxCellType74.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType74.Items = New String() {"Savings", "Current", "Cash Credit"}
        Me.sprBank_Sheet1.Columns.Get(4).CellType = ComboBoxCellType74
        Me.sprBank_Sheet1.Columns.Get(4).Label = "A/c Type"
        Me.sprBank_Sheet1.Columns.Get(4).VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBank_Sheet1.Columns.Get(4).Width = 78.0!
        ComboBoxCellType75.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType75.Items = New String() {"Y", "N"}
        Me.sprBank_Sheet1.Columns.Get(5).CellType = ComboBoxCellType75
        Me.sprBank_Sheet1.Columns.Get(5).Label = "Refund"
        Me.sprBank_Sheet1.Columns.Get(5).Width = 50.0!
        TextCellType76.MaxLength = 7
        Me.sprBank_Sheet1.Columns.Get(6).CellType = TextCellType76
        Me.sprBank_Sheet1.Columns.Get(6).Label = "BSR Code"
        Me.sprBank_Sheet1.Columns.Get(6).Width = 71.0!
        NumberCellType73.DecimalPlaces = 0
        NumberCellType73.MaximumValue = 999999999.0R
        NumberCellType73.MinimumValue = 0.0R
        Me.sprBank_Sheet1.Columns.Get(7).CellType = NumberCellType73
        Me.sprBank_Sheet1.Columns.Get(7).Label = "MICR Code"
        Me.sprBank_Sheet1.Columns.Get(7).Width = 81.0!
        TextCellType77.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType77.MaxLength = 11
        Me.sprBank_Sheet1.Columns.Get(8).CellType = TextCellType77
        Me.sprBank_Sheet1.Columns.Get(8).Label = "IFSC Code"
        Me.sprBank_Sheet1.Columns.Get(8).Tag = "11 digit IFS Code (First 4 Char then Zero then 6 Char or Nureric) eg. ABCD0123456"
        Me.sprBank_Sheet1.Columns.Get(8).Width = 86.0!
        NumberCellType74.DecimalPlaces = 0
        NumberCellType74.MaximumValue = 99999999999999.0R
        NumberCellType74.MinimumValue = -99999999999999.0R
        Me.sprBank_Sheet1.Columns.Get(9).CellType = NumberCellType74
        Me.sprBank_Sheet1.Columns.Get(9).Label = "Cash deposited during 09.11.2016 to 30.12.2016 (if aggregate cash deposits during" & _
    " the period ≥ Rs.2 lakh)"
        Me.sprBank_Sheet1.Columns.Get(9).Width = 192.0!
        Me.sprBank_Sheet1.Columns.Get(10).Label = "IBAN/SWIFT Code"
        Me.sprBank_Sheet1.Columns.Get(10).Width = 111.0!
        Me.sprBank_Sheet1.Columns.Get(11).Label = "Country Name"
        Me.sprBank_Sheet1.Columns.Get(11).Width = 82.0!
        Me.sprBank_Sheet1.FrozenColumnCount = 1
        Me.sprBank_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprBank_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprBank_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBank_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprBank_Sheet1.Rows.Get(0).Height = 25.0!
        Me.sprBank_Sheet1.SelectionBackColor = System.Drawing.Color.Blue
        Me.sprBank_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBank_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        '  Restore the reference style
        Me.sprBank_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprBank.SetViewportLeftColumn(0, 0, 1)
        Me.sprBank.SetActiveViewport(0, 0, -1)
        '
        'grbAuditReport
        '
        Me.grbAuditReport.BackColor = System.Drawing.Color.Transparent
        Me.grbAuditReport.Controls.Add(Me.sprAuditReport)
        Me.grbAuditReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbAuditReport.Location = New System.Drawing.Point(496, 644)
        Me.grbAuditReport.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAuditReport.Name = "grbAuditReport"
        Me.grbAuditReport.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAuditReport.Size = New System.Drawing.Size(57, 36)
        Me.grbAuditReport.TabIndex = 51
        Me.grbAuditReport.TabStop = False
        Me.grbAuditReport.Visible = False
        '
        'sprAuditReport
        '
        Me.sprAuditReport.About = "3.0.2004.2005"
        Me.sprAuditReport.AccessibleDescription = "sprAuditReport, Sheet1, Row 0, Column 0, "
        Me.sprAuditReport.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditReport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAuditReport.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprAuditReport.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprAuditReport.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAuditReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprAuditReport.EditModeReplace = True
        Me.sprAuditReport.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAuditReport.Location = New System.Drawing.Point(4, 20)
        Me.sprAuditReport.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAuditReport.Name = "sprAuditReport"
        Me.sprAuditReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAuditReport.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAuditReport_Sheet1})
        Me.sprAuditReport.Size = New System.Drawing.Size(49, 12)
        Me.sprAuditReport.TabIndex = 1
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAuditReport.TextTipAppearance = TipAppearance7
        Me.sprAuditReport.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAuditReport.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprAuditReport_Sheet1
        '
        Me.sprAuditReport_Sheet1.Reset()
        Me.sprAuditReport_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAuditReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAuditReport_Sheet1.ColumnCount = 7
        Me.sprAuditReport_Sheet1.RowCount = 7
        Me.sprAuditReport_Sheet1.Cells.Get(0, 3).Value = ""
        Me.sprAuditReport_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "A.Y."
        Me.sprAuditReport_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Filed By"
        Me.sprAuditReport_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Filed On"
        Me.sprAuditReport_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Form"
        Me.sprAuditReport_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Ack No"
        Me.sprAuditReport_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Status"
        Me.sprAuditReport_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Type"
        Me.sprAuditReport_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditReport_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAuditReport_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditReport_Sheet1.Columns.Get(0).Label = "A.Y."
        Me.sprAuditReport_Sheet1.Columns.Get(0).Width = 64.0!
        Me.sprAuditReport_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditReport_Sheet1.Columns.Get(1).Label = "Filed By"
        Me.sprAuditReport_Sheet1.Columns.Get(1).Width = 84.0!
        MaskCellType32.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType32.Mask = "##/##/####"
        Me.sprAuditReport_Sheet1.Columns.Get(2).CellType = MaskCellType32
        Me.sprAuditReport_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditReport_Sheet1.Columns.Get(2).Label = "Filed On"
        Me.sprAuditReport_Sheet1.Columns.Get(2).Width = 67.0!
        ComboBoxCellType76.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType76.Editable = True
        ComboBoxCellType76.Items = New String() {"Form 3CA/3CD", "Form 3CB/3CD", "Form 29B", "Form 10B", "Form 10BB", "Form 6B", "Form 3CEB"}
        ComboBoxCellType76.ListWidth = 0
        Me.sprAuditReport_Sheet1.Columns.Get(3).CellType = ComboBoxCellType76
        Me.sprAuditReport_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditReport_Sheet1.Columns.Get(3).Label = "Form"
        Me.sprAuditReport_Sheet1.Columns.Get(3).Width = 61.0!
        Me.sprAuditReport_Sheet1.Columns.Get(4).CellType = TextCellType78
        Me.sprAuditReport_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditReport_Sheet1.Columns.Get(4).Label = "Ack No"
        Me.sprAuditReport_Sheet1.Columns.Get(4).Width = 105.0!
        Me.sprAuditReport_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditReport_Sheet1.Columns.Get(5).Label = "Status"
        Me.sprAuditReport_Sheet1.Columns.Get(5).Width = 163.0!
        Me.sprAuditReport_Sheet1.Columns.Get(6).Label = "Type"
        Me.sprAuditReport_Sheet1.Columns.Get(6).Width = 113.0!
        Me.sprAuditReport_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAuditReport_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprAuditReport_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditReport_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAuditReport_Sheet1.RowHeader.Visible = False
        Me.sprAuditReport_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditReport_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        '  Restore the reference style
        Me.sprAuditReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtStickyNote
        '
        Me.txtStickyNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStickyNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStickyNote.Location = New System.Drawing.Point(365, 601)
        Me.txtStickyNote.Margin = New System.Windows.Forms.Padding(4)
        Me.txtStickyNote.Multiline = True
        Me.txtStickyNote.Name = "txtStickyNote"
        Me.txtStickyNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStickyNote.Size = New System.Drawing.Size(315, 30)
        Me.txtStickyNote.TabIndex = 322
        Me.ToolTip1.SetToolTip(Me.txtStickyNote, "Point to Remember -" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Message will shown in all Assessee.")
        '
        'btn26AS
        '
        Me.btn26AS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn26AS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn26AS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn26AS.Location = New System.Drawing.Point(209, 602)
        Me.btn26AS.Margin = New System.Windows.Forms.Padding(4)
        Me.btn26AS.Name = "btn26AS"
        Me.btn26AS.Size = New System.Drawing.Size(153, 26)
        Me.btn26AS.TabIndex = 312
        Me.btn26AS.Text = "Download 26AS File"
        Me.btn26AS.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btn26AS, "Download 26AS File from DIT in Text Format")
        Me.btn26AS.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(361, 604)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(53, 17)
        Me.Label43.TabIndex = 320
        Me.Label43.Text = "Tax at"
        Me.Label43.Visible = False
        '
        'chkMMR
        '
        Me.chkMMR.AutoSize = True
        Me.chkMMR.Location = New System.Drawing.Point(608, 602)
        Me.chkMMR.Margin = New System.Windows.Forms.Padding(4)
        Me.chkMMR.Name = "chkMMR"
        Me.chkMMR.Size = New System.Drawing.Size(67, 22)
        Me.chkMMR.TabIndex = 319
        Me.chkMMR.Text = "MMR"
        Me.ToolTip1.SetToolTip(Me.chkMMR, "Tax at Maximum Marginal Rate u/s 164?")
        Me.chkMMR.UseVisualStyleBackColor = True
        Me.chkMMR.Visible = False
        '
        'chk30
        '
        Me.chk30.AutoSize = True
        Me.chk30.Location = New System.Drawing.Point(536, 602)
        Me.chk30.Margin = New System.Windows.Forms.Padding(4)
        Me.chk30.Name = "chk30"
        Me.chk30.Size = New System.Drawing.Size(59, 22)
        Me.chk30.TabIndex = 318
        Me.chk30.Text = "30%"
        Me.ToolTip1.SetToolTip(Me.chk30, "Tax at 30 % ")
        Me.chk30.UseVisualStyleBackColor = True
        Me.chk30.Visible = False
        '
        'chkSlabRate
        '
        Me.chkSlabRate.AutoSize = True
        Me.chkSlabRate.Location = New System.Drawing.Point(424, 602)
        Me.chkSlabRate.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSlabRate.Name = "chkSlabRate"
        Me.chkSlabRate.Size = New System.Drawing.Size(94, 22)
        Me.chkSlabRate.TabIndex = 317
        Me.chkSlabRate.Text = "Slab Rate"
        Me.ToolTip1.SetToolTip(Me.chkSlabRate, "Tax at Slab Rate")
        Me.chkSlabRate.UseVisualStyleBackColor = True
        Me.chkSlabRate.Visible = False
        '
        'pnlDetails
        '
        Me.pnlDetails.Controls.Add(Me.rdoBank)
        Me.pnlDetails.Controls.Add(Me.rdoIncome)
        Me.pnlDetails.Controls.Add(Me.rdbTax)
        Me.pnlDetails.Controls.Add(Me.rdoReturn)
        Me.pnlDetails.Controls.Add(Me.rdoAuditReport)
        Me.pnlDetails.Location = New System.Drawing.Point(8, 283)
        Me.pnlDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlDetails.Name = "pnlDetails"
        Me.pnlDetails.Size = New System.Drawing.Size(669, 33)
        Me.pnlDetails.TabIndex = 316
        '
        'rdoBank
        '
        Me.rdoBank.AutoSize = True
        Me.rdoBank.BackColor = System.Drawing.Color.Transparent
        Me.rdoBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoBank.Location = New System.Drawing.Point(575, 4)
        Me.rdoBank.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoBank.Name = "rdoBank"
        Me.rdoBank.Size = New System.Drawing.Size(68, 24)
        Me.rdoBank.TabIndex = 5
        Me.rdoBank.TabStop = True
        Me.rdoBank.Text = "&Bank"
        Me.ToolTip1.SetToolTip(Me.rdoBank, "Assessee Bank Details")
        Me.rdoBank.UseVisualStyleBackColor = False
        '
        'rdoIncome
        '
        Me.rdoIncome.AutoSize = True
        Me.rdoIncome.BackColor = System.Drawing.Color.Transparent
        Me.rdoIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoIncome.Location = New System.Drawing.Point(9, 4)
        Me.rdoIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoIncome.Name = "rdoIncome"
        Me.rdoIncome.Size = New System.Drawing.Size(84, 24)
        Me.rdoIncome.TabIndex = 0
        Me.rdoIncome.TabStop = True
        Me.rdoIncome.Text = "&Income"
        Me.ToolTip1.SetToolTip(Me.rdoIncome, "Income Summary for selected AY")
        Me.rdoIncome.UseVisualStyleBackColor = False
        '
        'rdbTax
        '
        Me.rdbTax.AutoSize = True
        Me.rdbTax.BackColor = System.Drawing.Color.Transparent
        Me.rdbTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbTax.Location = New System.Drawing.Point(149, 4)
        Me.rdbTax.Margin = New System.Windows.Forms.Padding(4)
        Me.rdbTax.Name = "rdbTax"
        Me.rdbTax.Size = New System.Drawing.Size(57, 24)
        Me.rdbTax.TabIndex = 1
        Me.rdbTax.TabStop = True
        Me.rdbTax.Text = "&Tax"
        Me.ToolTip1.SetToolTip(Me.rdbTax, "Tax Summary for selected AY")
        Me.rdbTax.UseVisualStyleBackColor = False
        '
        'rdoReturn
        '
        Me.rdoReturn.AutoSize = True
        Me.rdoReturn.BackColor = System.Drawing.Color.Transparent
        Me.rdoReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoReturn.Location = New System.Drawing.Point(261, 4)
        Me.rdoReturn.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoReturn.Name = "rdoReturn"
        Me.rdoReturn.Size = New System.Drawing.Size(80, 24)
        Me.rdoReturn.TabIndex = 2
        Me.rdoReturn.TabStop = True
        Me.rdoReturn.Text = "&Return"
        Me.ToolTip1.SetToolTip(Me.rdoReturn, "IT Return Filed Details")
        Me.rdoReturn.UseVisualStyleBackColor = False
        '
        'rdoAuditReport
        '
        Me.rdoAuditReport.AutoSize = True
        Me.rdoAuditReport.BackColor = System.Drawing.Color.Transparent
        Me.rdoAuditReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoAuditReport.Location = New System.Drawing.Point(395, 4)
        Me.rdoAuditReport.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoAuditReport.Name = "rdoAuditReport"
        Me.rdoAuditReport.Size = New System.Drawing.Size(123, 24)
        Me.rdoAuditReport.TabIndex = 3
        Me.rdoAuditReport.TabStop = True
        Me.rdoAuditReport.Text = "Au&dit Report"
        Me.ToolTip1.SetToolTip(Me.rdoAuditReport, "Audit Report Filed Details")
        Me.rdoAuditReport.UseVisualStyleBackColor = False
        '
        'btnCustom
        '
        Me.btnCustom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCustom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCustom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustom.Location = New System.Drawing.Point(77, 602)
        Me.btnCustom.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCustom.Name = "btnCustom"
        Me.btnCustom.Size = New System.Drawing.Size(131, 26)
        Me.btnCustom.TabIndex = 313
        Me.btnCustom.Text = "Work Status"
        Me.btnCustom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnCustom, "Assign Work Status to employee.")
        Me.btnCustom.UseVisualStyleBackColor = True
        '
        'grbIncome
        '
        Me.grbIncome.BackColor = System.Drawing.Color.Transparent
        Me.grbIncome.Controls.Add(Me.sprIncomeDetails)
        Me.grbIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbIncome.Location = New System.Drawing.Point(8, 319)
        Me.grbIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.grbIncome.Name = "grbIncome"
        Me.grbIncome.Padding = New System.Windows.Forms.Padding(4)
        Me.grbIncome.Size = New System.Drawing.Size(672, 278)
        Me.grbIncome.TabIndex = 49
        Me.grbIncome.TabStop = False
        Me.grbIncome.Visible = False
        '
        'sprIncomeDetails
        '
        Me.sprIncomeDetails.About = "3.0.2004.2005"
        Me.sprIncomeDetails.AccessibleDescription = "sprIncomeDetails, Sheet1, Row 0, Column 0, Salary"
        Me.sprIncomeDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprIncomeDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprIncomeDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprIncomeDetails.EditModeReplace = True
        Me.sprIncomeDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprIncomeDetails.Location = New System.Drawing.Point(4, 20)
        Me.sprIncomeDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprIncomeDetails.Name = "sprIncomeDetails"
        Me.sprIncomeDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprIncomeDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIncomeDetails_Sheet1})
        Me.sprIncomeDetails.Size = New System.Drawing.Size(664, 254)
        Me.sprIncomeDetails.TabIndex = 44
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprIncomeDetails.TextTipAppearance = TipAppearance8
        Me.sprIncomeDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprIncomeDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprIncomeDetails_Sheet1
        '
        Me.sprIncomeDetails_Sheet1.Reset()
        Me.sprIncomeDetails_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprIncomeDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprIncomeDetails_Sheet1.ColumnCount = 4
        Me.sprIncomeDetails_Sheet1.RowCount = 9
        Me.sprIncomeDetails_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.Cells.Get(0, 0).Value = "Salary"
        Me.sprIncomeDetails_Sheet1.Cells.Get(0, 1).Locked = True
        Me.sprIncomeDetails_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.Cells.Get(0, 2).Value = "Other Sources"
        Me.sprIncomeDetails_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.Cells.Get(1, 0).Value = "House Property"
        Me.sprIncomeDetails_Sheet1.Cells.Get(1, 1).Locked = True
        Me.sprIncomeDetails_Sheet1.Cells.Get(1, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(1, 2).Value = "Speculation Business"
        Me.sprIncomeDetails_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.Cells.Get(2, 0).Value = "Business & Profession"
        Me.sprIncomeDetails_Sheet1.Cells.Get(2, 1).Locked = True
        Me.sprIncomeDetails_Sheet1.Cells.Get(2, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(2, 2).Value = "Casual Income"
        Me.sprIncomeDetails_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.Cells.Get(3, 0).Value = "STCG @ 15%"
        Me.sprIncomeDetails_Sheet1.Cells.Get(3, 1).Locked = True
        Me.sprIncomeDetails_Sheet1.Cells.Get(3, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(3, 2).Value = "Owning Race Horses"
        Me.sprIncomeDetails_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.Cells.Get(4, 0).Value = "STCG@ 30%"
        Me.sprIncomeDetails_Sheet1.Cells.Get(4, 1).Locked = True
        Me.sprIncomeDetails_Sheet1.Cells.Get(4, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(4, 2).Value = "Clubbing Income"
        Me.sprIncomeDetails_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.Cells.Get(5, 0).Value = "STCG@ Normal Rates"
        Me.sprIncomeDetails_Sheet1.Cells.Get(5, 1).Locked = True
        Me.sprIncomeDetails_Sheet1.Cells.Get(5, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(5, 2).Value = "Deductions"
        Me.sprIncomeDetails_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(6, 0).Value = "LTCG@ 10%"
        Me.sprIncomeDetails_Sheet1.Cells.Get(6, 1).Locked = True
        Me.sprIncomeDetails_Sheet1.Cells.Get(6, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(6, 2).Value = "Total Income"
        Me.sprIncomeDetails_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(7, 0).Value = "LTCG@ 20 %"
        Me.sprIncomeDetails_Sheet1.Cells.Get(7, 1).Locked = True
        Me.sprIncomeDetails_Sheet1.Cells.Get(7, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(7, 2).Value = "Agriculture Income"
        Me.sprIncomeDetails_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(8, 0).Value = "Specified Business"
        Me.sprIncomeDetails_Sheet1.Cells.Get(8, 1).Locked = True
        Me.sprIncomeDetails_Sheet1.Cells.Get(8, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIncomeDetails_Sheet1.Cells.Get(8, 2).Value = "Total Tax"
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Income Head"
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Income Head"
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIncomeDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount"
        Me.sprIncomeDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprIncomeDetails_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprIncomeDetails_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIncomeDetails_Sheet1.Columns.Get(0).Label = "Income Head"
        Me.sprIncomeDetails_Sheet1.Columns.Get(0).Locked = False
        Me.sprIncomeDetails_Sheet1.Columns.Get(0).Width = 144.0!
        Me.sprIncomeDetails_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        NumberCellType75.DecimalPlaces = 0
        NumberCellType75.MaximumValue = 99999999999999.0R
        NumberCellType75.MinimumValue = -99999999999999.0R
        Me.sprIncomeDetails_Sheet1.Columns.Get(1).CellType = NumberCellType75
        Me.sprIncomeDetails_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprIncomeDetails_Sheet1.Columns.Get(1).Width = 96.0!
        Me.sprIncomeDetails_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.Columns.Get(2).Label = "Income Head"
        Me.sprIncomeDetails_Sheet1.Columns.Get(2).Width = 138.0!
        Me.sprIncomeDetails_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Transparent
        NumberCellType76.DecimalPlaces = 0
        NumberCellType76.MaximumValue = 99999999999999.0R
        NumberCellType76.MinimumValue = -99999999999999.0R
        Me.sprIncomeDetails_Sheet1.Columns.Get(3).CellType = NumberCellType76
        Me.sprIncomeDetails_Sheet1.Columns.Get(3).Label = "Amount"
        Me.sprIncomeDetails_Sheet1.Columns.Get(3).Locked = True
        Me.sprIncomeDetails_Sheet1.Columns.Get(3).Width = 104.0!
        Me.sprIncomeDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprIncomeDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprIncomeDetails_Sheet1.RowHeader.Visible = False
        Me.sprIncomeDetails_Sheet1.Rows.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.Rows.Get(1).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.Rows.Get(2).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.Rows.Get(3).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.Rows.Get(4).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.Rows.Get(5).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.Rows.Get(5).Height = 21.0!
        Me.sprIncomeDetails_Sheet1.Rows.Get(6).BackColor = System.Drawing.Color.Transparent
        Me.sprIncomeDetails_Sheet1.Rows.Get(8).BackColor = System.Drawing.Color.Transparent
        '  Restore the reference style
        Me.sprIncomeDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnView
        '
        Me.btnView.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnView.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnView.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnView.Location = New System.Drawing.Point(449, 11)
        Me.btnView.Margin = New System.Windows.Forms.Padding(4)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(191, 31)
        Me.btnView.TabIndex = 47
        Me.btnView.Text = "&View Assessee"
        Me.ToolTip1.SetToolTip(Me.btnView, "View Assessee Details")
        Me.btnView.UseVisualStyleBackColor = True
        '
        'grbMaster
        '
        Me.grbMaster.BackColor = System.Drawing.Color.Transparent
        Me.grbMaster.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.grbMaster.Controls.Add(Me.picPANDOB2)
        Me.grbMaster.Controls.Add(Me.grbOther)
        Me.grbMaster.Controls.Add(Me.btnRes)
        Me.grbMaster.Controls.Add(Me.picPANDOB)
        Me.grbMaster.Controls.Add(Me.btnOther)
        Me.grbMaster.Controls.Add(Me.txtFatherName)
        Me.grbMaster.Controls.Add(Me.txtCity)
        Me.grbMaster.Controls.Add(Me.Label47)
        Me.grbMaster.Controls.Add(Me.lblDOB)
        Me.grbMaster.Controls.Add(Me.Label41)
        Me.grbMaster.Controls.Add(Me.lblFatherName)
        Me.grbMaster.Controls.Add(Me.txtEmail)
        Me.grbMaster.Controls.Add(Me.txtEfiligpwd)
        Me.grbMaster.Controls.Add(Me.Label10)
        Me.grbMaster.Controls.Add(Me.Label45)
        Me.grbMaster.Controls.Add(Me.txtOfficeName)
        Me.grbMaster.Controls.Add(Me.txtMobileNo)
        Me.grbMaster.Controls.Add(Me.Label42)
        Me.grbMaster.Controls.Add(Me.txtAssesseeGroup)
        Me.grbMaster.Controls.Add(Me.PicPanSearch)
        Me.grbMaster.Controls.Add(Me.txtLastName)
        Me.grbMaster.Controls.Add(Me.txtPANDOB)
        Me.grbMaster.Controls.Add(Me.Label36)
        Me.grbMaster.Controls.Add(Me.txtPrefix)
        Me.grbMaster.Controls.Add(Me.lblSenior)
        Me.grbMaster.Controls.Add(Me.txtResStatus)
        Me.grbMaster.Controls.Add(Me.txtGender)
        Me.grbMaster.Controls.Add(Me.txtPin)
        Me.grbMaster.Controls.Add(Me.txtPANStatus)
        Me.grbMaster.Controls.Add(Me.Label29)
        Me.grbMaster.Controls.Add(Me.txtFileNo)
        Me.grbMaster.Controls.Add(Me.Label13)
        Me.grbMaster.Controls.Add(Me.Label12)
        Me.grbMaster.Controls.Add(Me.Label9)
        Me.grbMaster.Controls.Add(Me.txtDOB)
        Me.grbMaster.Controls.Add(Me.txtMiddleName)
        Me.grbMaster.Controls.Add(Me.txtFirstName)
        Me.grbMaster.Controls.Add(Me.Label8)
        Me.grbMaster.Controls.Add(Me.Label7)
        Me.grbMaster.Controls.Add(Me.txtPAN)
        Me.grbMaster.Controls.Add(Me.Label1)
        Me.grbMaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbMaster.Location = New System.Drawing.Point(8, 49)
        Me.grbMaster.Margin = New System.Windows.Forms.Padding(4)
        Me.grbMaster.Name = "grbMaster"
        Me.grbMaster.Padding = New System.Windows.Forms.Padding(4)
        Me.grbMaster.Size = New System.Drawing.Size(671, 508)
        Me.grbMaster.TabIndex = 23
        Me.grbMaster.TabStop = False
        '
        'picPANDOB2
        '
        Me.picPANDOB2.BackgroundImage = My.Resources.Resources.copy
        Me.picPANDOB2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPANDOB2.Image = My.Resources.Resources.Bill_to_TaxPro_Admin
        Me.picPANDOB2.Location = New System.Drawing.Point(433, 197)
        Me.picPANDOB2.Margin = New System.Windows.Forms.Padding(4)
        Me.picPANDOB2.Name = "picPANDOB2"
        Me.picPANDOB2.Size = New System.Drawing.Size(19, 21)
        Me.picPANDOB2.TabIndex = 316
        Me.picPANDOB2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPANDOB2, "Click here to copy text for AIS Report.(PAN in capital letters)")
        '
        'grbOther
        '
        Me.grbOther.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grbOther.Controls.Add(Me.lnkAadrStatus)
        Me.grbOther.Controls.Add(Me.txtMobAadharLink)
        Me.grbOther.Controls.Add(Me.Label56)
        Me.grbOther.Controls.Add(Me.chkAAdharlink)
        Me.grbOther.Controls.Add(Me.lblLinkAadhar)
        Me.grbOther.Controls.Add(Me.txtAadharNo)
        Me.grbOther.Controls.Add(Me.Label44)
        Me.grbOther.Controls.Add(Me.txtDSCValid)
        Me.grbOther.Controls.Add(Me.Label46)
        Me.grbOther.Controls.Add(Me.txtPhone)
        Me.grbOther.Controls.Add(Me.Label15)
        Me.grbOther.Controls.Add(Me.txtDistrict)
        Me.grbOther.Controls.Add(Me.Label11)
        Me.grbOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbOther.Location = New System.Drawing.Point(617, 50)
        Me.grbOther.Margin = New System.Windows.Forms.Padding(4)
        Me.grbOther.Name = "grbOther"
        Me.grbOther.Padding = New System.Windows.Forms.Padding(4)
        Me.grbOther.Size = New System.Drawing.Size(50, 50)
        Me.grbOther.TabIndex = 67
        Me.grbOther.TabStop = False
        Me.grbOther.Visible = False
        '
        'lnkAadrStatus
        '
        Me.lnkAadrStatus.AutoSize = True
        Me.lnkAadrStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkAadrStatus.Location = New System.Drawing.Point(453, 79)
        Me.lnkAadrStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkAadrStatus.Name = "lnkAadrStatus"
        Me.lnkAadrStatus.Size = New System.Drawing.Size(109, 18)
        Me.lnkAadrStatus.TabIndex = 64
        Me.lnkAadrStatus.TabStop = True
        Me.lnkAadrStatus.Text = "Check Status"
        Me.ToolTip1.SetToolTip(Me.lnkAadrStatus, "Click here to check Aadhar Link Status DIT website")
        '
        'txtMobAadharLink
        '
        Me.txtMobAadharLink.BackColor = System.Drawing.SystemColors.Window
        Me.txtMobAadharLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMobAadharLink.Location = New System.Drawing.Point(125, 45)
        Me.txtMobAadharLink.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMobAadharLink.Name = "txtMobAadharLink"
        Me.txtMobAadharLink.ReadOnly = True
        Me.txtMobAadharLink.Size = New System.Drawing.Size(214, 26)
        Me.txtMobAadharLink.TabIndex = 63
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(11, 48)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(84, 20)
        Me.Label56.TabIndex = 62
        Me.Label56.Text = "Mobile No"
        '
        'chkAAdharlink
        '
        Me.chkAAdharlink.AutoSize = True
        Me.chkAAdharlink.Location = New System.Drawing.Point(344, 80)
        Me.chkAAdharlink.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAAdharlink.Name = "chkAAdharlink"
        Me.chkAAdharlink.Size = New System.Drawing.Size(18, 17)
        Me.chkAAdharlink.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.chkAAdharlink, "Tick, If Aadhar linked in DIT")
        Me.chkAAdharlink.UseVisualStyleBackColor = True
        '
        'lblLinkAadhar
        '
        Me.lblLinkAadhar.AutoSize = True
        Me.lblLinkAadhar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinkAadhar.Location = New System.Drawing.Point(389, 79)
        Me.lblLinkAadhar.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLinkAadhar.Name = "lblLinkAadhar"
        Me.lblLinkAadhar.Size = New System.Drawing.Size(39, 18)
        Me.lblLinkAadhar.TabIndex = 60
        Me.lblLinkAadhar.TabStop = True
        Me.lblLinkAadhar.Text = "Link"
        Me.ToolTip1.SetToolTip(Me.lblLinkAadhar, "Click here to link Aadhar in DIT website")
        '
        'txtAadharNo
        '
        Me.txtAadharNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtAadharNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAadharNo.Location = New System.Drawing.Point(125, 77)
        Me.txtAadharNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAadharNo.Name = "txtAadharNo"
        Me.txtAadharNo.ReadOnly = True
        Me.txtAadharNo.Size = New System.Drawing.Size(214, 26)
        Me.txtAadharNo.TabIndex = 57
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(11, 81)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(88, 20)
        Me.Label44.TabIndex = 56
        Me.Label44.Text = "Aadhar No"
        '
        'txtDSCValid
        '
        Me.txtDSCValid.BackColor = System.Drawing.SystemColors.Window
        Me.txtDSCValid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDSCValid.Location = New System.Drawing.Point(500, 43)
        Me.txtDSCValid.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDSCValid.Mask = "##/##/####"
        Me.txtDSCValid.Name = "txtDSCValid"
        Me.txtDSCValid.ReadOnly = True
        Me.txtDSCValid.Size = New System.Drawing.Size(147, 26)
        Me.txtDSCValid.TabIndex = 53
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(348, 47)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(127, 20)
        Me.Label46.TabIndex = 52
        Me.Label46.Text = "DSC Valid Upto"
        '
        'txtPhone
        '
        Me.txtPhone.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPhone.Location = New System.Drawing.Point(461, 12)
        Me.txtPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.ReadOnly = True
        Me.txtPhone.Size = New System.Drawing.Size(186, 26)
        Me.txtPhone.TabIndex = 14
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(348, 17)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(106, 20)
        Me.Label15.TabIndex = 44
        Me.Label15.Text = "STD - Phone"
        '
        'txtDistrict
        '
        Me.txtDistrict.BackColor = System.Drawing.SystemColors.Window
        Me.txtDistrict.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDistrict.Location = New System.Drawing.Point(125, 12)
        Me.txtDistrict.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDistrict.Name = "txtDistrict"
        Me.txtDistrict.ReadOnly = True
        Me.txtDistrict.Size = New System.Drawing.Size(214, 26)
        Me.txtDistrict.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(11, 18)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 20)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "District"
        '
        'btnRes
        '
        Me.btnRes.BackColor = System.Drawing.Color.Transparent
        Me.btnRes.ForeColor = System.Drawing.Color.Black
        Me.btnRes.Image = My.Resources.Resources.Left_Arrow
        Me.btnRes.Location = New System.Drawing.Point(316, 110)
        Me.btnRes.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRes.Name = "btnRes"
        Me.btnRes.Size = New System.Drawing.Size(29, 23)
        Me.btnRes.TabIndex = 315
        Me.ToolTip1.SetToolTip(Me.btnRes, "Update Resident status from AY 2019-20")
        Me.btnRes.UseVisualStyleBackColor = False
        '
        'picPANDOB
        '
        Me.picPANDOB.BackgroundImage = My.Resources.Resources.copy
        Me.picPANDOB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPANDOB.Location = New System.Drawing.Point(639, 198)
        Me.picPANDOB.Margin = New System.Windows.Forms.Padding(4)
        Me.picPANDOB.Name = "picPANDOB"
        Me.picPANDOB.Size = New System.Drawing.Size(27, 21)
        Me.picPANDOB.TabIndex = 314
        Me.picPANDOB.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPANDOB, "Click here to copy text")
        '
        'btnOther
        '
        Me.btnOther.BackColor = System.Drawing.Color.Transparent
        Me.btnOther.ForeColor = System.Drawing.Color.Black
        Me.btnOther.Image = My.Resources.Resources.Left_Arrow
        Me.btnOther.Location = New System.Drawing.Point(315, 196)
        Me.btnOther.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOther.Name = "btnOther"
        Me.btnOther.Size = New System.Drawing.Size(29, 23)
        Me.btnOther.TabIndex = 313
        Me.ToolTip1.SetToolTip(Me.btnOther, "Click here to view Assessee Other Info")
        Me.btnOther.UseVisualStyleBackColor = False
        '
        'txtFatherName
        '
        Me.txtFatherName.BackColor = System.Drawing.SystemColors.Window
        Me.txtFatherName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFatherName.Location = New System.Drawing.Point(456, 46)
        Me.txtFatherName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFatherName.ReadOnly = True
        Me.txtFatherName.Size = New System.Drawing.Size(205, 26)
        Me.txtFatherName.TabIndex = 5
        '
        'txtCity
        '
        Me.txtCity.BackColor = System.Drawing.SystemColors.Window
        Me.txtCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCity.Location = New System.Drawing.Point(99, 196)
        Me.txtCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.ReadOnly = True
        Me.txtCity.Size = New System.Drawing.Size(214, 26)
        Me.txtCity.TabIndex = 55
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(8, 199)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(38, 20)
        Me.Label47.TabIndex = 54
        Me.Label47.Text = "City"
        '
        'lblDOB
        '
        Me.lblDOB.AutoSize = True
        Me.lblDOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDOB.Location = New System.Drawing.Point(317, 80)
        Me.lblDOB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDOB.Name = "lblDOB"
        Me.lblDOB.Size = New System.Drawing.Size(20, 20)
        Me.lblDOB.TabIndex = 48
        Me.lblDOB.Text = "S"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(8, 169)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(69, 20)
        Me.Label41.TabIndex = 47
        Me.Label41.Text = "Email Id"
        '
        'lblFatherName
        '
        Me.lblFatherName.AutoSize = True
        Me.lblFatherName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFatherName.Location = New System.Drawing.Point(345, 50)
        Me.lblFatherName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFatherName.Name = "lblFatherName"
        Me.lblFatherName.Size = New System.Drawing.Size(106, 20)
        Me.lblFatherName.TabIndex = 49
        Me.lblFatherName.Text = "Father Name"
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Location = New System.Drawing.Point(99, 165)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.ReadOnly = True
        Me.txtEmail.Size = New System.Drawing.Size(214, 26)
        Me.txtEmail.TabIndex = 17
        '
        'txtEfiligpwd
        '
        Me.txtEfiligpwd.BackColor = System.Drawing.SystemColors.Window
        Me.txtEfiligpwd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEfiligpwd.Location = New System.Drawing.Point(215, 106)
        Me.txtEfiligpwd.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEfiligpwd.Name = "txtEfiligpwd"
        Me.txtEfiligpwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtEfiligpwd.ReadOnly = True
        Me.txtEfiligpwd.Size = New System.Drawing.Size(98, 26)
        Me.txtEfiligpwd.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.txtEfiligpwd, "e-Filing Password")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(345, 169)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 20)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "Mobile No."
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(343, 139)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(103, 20)
        Me.Label45.TabIndex = 50
        Me.Label45.Text = "Office Name"
        '
        'txtOfficeName
        '
        Me.txtOfficeName.BackColor = System.Drawing.SystemColors.Window
    End Sub

End Class
