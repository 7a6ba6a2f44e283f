Partial Class frmBS
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBS))
        Me.pnlFinAcc2 = New System.Windows.Forms.Panel()
        Me.btnCopyPrevious = New System.Windows.Forms.Button()
        Me.chkToBy = New System.Windows.Forms.CheckBox()
        Me.pnlGroup = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rdoLiability = New System.Windows.Forms.RadioButton()
        Me.rdoAssets = New System.Windows.Forms.RadioButton()
        Me.btnSaveGroup = New System.Windows.Forms.Button()
        Me.cboAssignGroup = New System.Windows.Forms.ComboBox()
        Me.txtItemName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboGroupList = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnEditGroup = New System.Windows.Forms.Button()
        Me.btnConvert = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDiff = New System.Windows.Forms.TextBox()
        Me.chkGroup = New System.Windows.Forms.CheckBox()
        Me.sprBSH = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInsertRowAbove = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoldRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprBSH_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveBs = New System.Windows.Forms.Button()
        Me.txtTotAsset = New System.Windows.Forms.TextBox()
        Me.txtTotLiability = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlFinAcc2.SuspendLayout()
        Me.pnlGroup.SuspendLayout()
        CType(Me.sprBSH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprBSH_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlFinAcc2
        '
        Me.pnlFinAcc2.AutoScroll = True
        Me.pnlFinAcc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFinAcc2.Controls.Add(Me.btnCopyPrevious)
        Me.pnlFinAcc2.Controls.Add(Me.chkToBy)
        Me.pnlFinAcc2.Controls.Add(Me.pnlGroup)
        Me.pnlFinAcc2.Controls.Add(Me.lblRight)
        Me.pnlFinAcc2.Controls.Add(Me.lblLeft)
        Me.pnlFinAcc2.Controls.Add(Me.btnPreview)
        Me.pnlFinAcc2.Controls.Add(Me.btnEditGroup)
        Me.pnlFinAcc2.Controls.Add(Me.btnConvert)
        Me.pnlFinAcc2.Controls.Add(Me.Label2)
        Me.pnlFinAcc2.Controls.Add(Me.txtNotes)
        Me.pnlFinAcc2.Controls.Add(Me.Label1)
        Me.pnlFinAcc2.Controls.Add(Me.txtDiff)
        Me.pnlFinAcc2.Controls.Add(Me.chkGroup)
        Me.pnlFinAcc2.Controls.Add(Me.sprBSH)
        Me.pnlFinAcc2.Controls.Add(Me.btnSaveBs)
        Me.pnlFinAcc2.Controls.Add(Me.txtTotAsset)
        Me.pnlFinAcc2.Controls.Add(Me.txtTotLiability)
        Me.pnlFinAcc2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFinAcc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlFinAcc2.Location = New System.Drawing.Point(0, 0)
        Me.pnlFinAcc2.Name = "pnlFinAcc2"
        Me.pnlFinAcc2.Size = New System.Drawing.Size(1008, 580)
        Me.pnlFinAcc2.TabIndex = 276
        '
        'btnCopyPrevious
        '
        Me.btnCopyPrevious.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyPrevious.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnCopyPrevious.Location = New System.Drawing.Point(439, 3)
        Me.btnCopyPrevious.Name = "btnCopyPrevious"
        Me.btnCopyPrevious.Size = New System.Drawing.Size(134, 23)
        Me.btnCopyPrevious.TabIndex = 314
        Me.btnCopyPrevious.Text = "Copy From Previous"
        Me.btnCopyPrevious.UseVisualStyleBackColor = True
        '
        'chkToBy
        '
        Me.chkToBy.AutoSize = True
        Me.chkToBy.Location = New System.Drawing.Point(751, 6)
        Me.chkToBy.Name = "chkToBy"
        Me.chkToBy.Size = New System.Drawing.Size(236, 20)
        Me.chkToBy.TabIndex = 313
        Me.chkToBy.Text = "Show 'To' / 'By' in Particulars Prefix."
        Me.chkToBy.UseVisualStyleBackColor = True
        '
        'pnlGroup
        '
        Me.pnlGroup.Controls.Add(Me.Label6)
        Me.pnlGroup.Controls.Add(Me.rdoLiability)
        Me.pnlGroup.Controls.Add(Me.rdoAssets)
        Me.pnlGroup.Controls.Add(Me.btnSaveGroup)
        Me.pnlGroup.Controls.Add(Me.cboAssignGroup)
        Me.pnlGroup.Controls.Add(Me.txtItemName)
        Me.pnlGroup.Controls.Add(Me.Label5)
        Me.pnlGroup.Controls.Add(Me.Label4)
        Me.pnlGroup.Controls.Add(Me.cboGroupList)
        Me.pnlGroup.Controls.Add(Me.Label3)
        Me.pnlGroup.Location = New System.Drawing.Point(248, 532)
        Me.pnlGroup.Name = "pnlGroup"
        Me.pnlGroup.Size = New System.Drawing.Size(49, 35)
        Me.pnlGroup.TabIndex = 309
        Me.pnlGroup.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(218, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(164, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Group Addition Details"
        '
        'rdoLiability
        '
        Me.rdoLiability.AutoSize = True
        Me.rdoLiability.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoLiability.Location = New System.Drawing.Point(210, 50)
        Me.rdoLiability.Name = "rdoLiability"
        Me.rdoLiability.Size = New System.Drawing.Size(78, 17)
        Me.rdoLiability.TabIndex = 9
        Me.rdoLiability.TabStop = True
        Me.rdoLiability.Text = "Liabilities"
        Me.rdoLiability.UseVisualStyleBackColor = True
        '
        'rdoAssets
        '
        Me.rdoAssets.AutoSize = True
        Me.rdoAssets.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoAssets.Location = New System.Drawing.Point(364, 50)
        Me.rdoAssets.Name = "rdoAssets"
        Me.rdoAssets.Size = New System.Drawing.Size(62, 17)
        Me.rdoAssets.TabIndex = 8
        Me.rdoAssets.TabStop = True
        Me.rdoAssets.Text = "Assets"
        Me.rdoAssets.UseVisualStyleBackColor = True
        '
        'btnSaveGroup
        '
        Me.btnSaveGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveGroup.Location = New System.Drawing.Point(249, 250)
        Me.btnSaveGroup.Name = "btnSaveGroup"
        Me.btnSaveGroup.Size = New System.Drawing.Size(133, 24)
        Me.btnSaveGroup.TabIndex = 6
        Me.btnSaveGroup.Text = "&Save && Exit"
        Me.btnSaveGroup.UseVisualStyleBackColor = True
        '
        'cboAssignGroup
        '
        Me.cboAssignGroup.FormattingEnabled = True
        Me.cboAssignGroup.Location = New System.Drawing.Point(145, 201)
        Me.cboAssignGroup.Name = "cboAssignGroup"
        Me.cboAssignGroup.Size = New System.Drawing.Size(439, 24)
        Me.cboAssignGroup.TabIndex = 5
        '
        'txtItemName
        '
        Me.txtItemName.Location = New System.Drawing.Point(145, 122)
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.Size = New System.Drawing.Size(439, 22)
        Me.txtItemName.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(46, 203)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 16)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Item Sub Group"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(49, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 16)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Create Item"
        '
        'cboGroupList
        '
        Me.cboGroupList.FormattingEnabled = True
        Me.cboGroupList.Items.AddRange(New Object() {"All", "Capital", "Reserve and Surplus", "Loan Funds", "Current Liabilities", "Provisions", "Others"})
        Me.cboGroupList.Location = New System.Drawing.Point(145, 156)
        Me.cboGroupList.Name = "cboGroupList"
        Me.cboGroupList.Size = New System.Drawing.Size(439, 24)
        Me.cboGroupList.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(49, 159)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Item Group"
        '
        'lblRight
        '
        Me.lblRight.AutoSize = True
        Me.lblRight.Location = New System.Drawing.Point(438, 459)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(83, 16)
        Me.lblRight.TabIndex = 312
        Me.lblRight.Text = "Total Assets"
        '
        'lblLeft
        '
        Me.lblLeft.AutoSize = True
        Me.lblLeft.Location = New System.Drawing.Point(116, 460)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(98, 16)
        Me.lblLeft.TabIndex = 311
        Me.lblLeft.Text = "Total Liabilities"
        '
        'btnPreview
        '
        Me.btnPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnPreview.Location = New System.Drawing.Point(11, 485)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(85, 23)
        Me.btnPreview.TabIndex = 310
        Me.btnPreview.Text = "&Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnEditGroup
        '
        Me.btnEditGroup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEditGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnEditGroup.Location = New System.Drawing.Point(333, 486)
        Me.btnEditGroup.Name = "btnEditGroup"
        Me.btnEditGroup.Size = New System.Drawing.Size(102, 23)
        Me.btnEditGroup.TabIndex = 308
        Me.btnEditGroup.Text = "&Add Items"
        Me.ToolTip1.SetToolTip(Me.btnEditGroup, "Add new Items in list.")
        Me.btnEditGroup.UseVisualStyleBackColor = True
        '
        'btnConvert
        '
        Me.btnConvert.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnConvert.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConvert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnConvert.Location = New System.Drawing.Point(171, 486)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.Size = New System.Drawing.Size(156, 23)
        Me.btnConvert.TabIndex = 307
        Me.btnConvert.Text = "&Copy To Vertical Format"
        Me.ToolTip1.SetToolTip(Me.btnConvert, "Copies the prepared Horizontal A/c to Vertical A/c Format")
        Me.btnConvert.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(369, 515)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 16)
        Me.Label2.TabIndex = 306
        Me.Label2.Text = "Remarks "
        '
        'txtNotes
        '
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNotes.Location = New System.Drawing.Point(446, 487)
        Me.txtNotes.MaxLength = 0
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(511, 65)
        Me.txtNotes.TabIndex = 305
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(698, 458)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 16)
        Me.Label1.TabIndex = 304
        Me.Label1.Text = "Difference"
        '
        'txtDiff
        '
        Me.txtDiff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiff.Location = New System.Drawing.Point(769, 459)
        Me.txtDiff.Name = "txtDiff"
        Me.txtDiff.ReadOnly = True
        Me.txtDiff.Size = New System.Drawing.Size(130, 20)
        Me.txtDiff.TabIndex = 303
        Me.txtDiff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkGroup
        '
        Me.chkGroup.AutoSize = True
        Me.chkGroup.Location = New System.Drawing.Point(602, 6)
        Me.chkGroup.Name = "chkGroup"
        Me.chkGroup.Size = New System.Drawing.Size(140, 20)
        Me.chkGroup.TabIndex = 302
        Me.chkGroup.Text = "Show Group Name"
        Me.chkGroup.UseVisualStyleBackColor = True
        '
        'sprBSH
        '
        Me.sprBSH.About = "3.0.2004.2005"
        Me.sprBSH.AccessibleDescription = "sprBSH, Sheet1, Row 0, Column 0, "
        Me.sprBSH.BackColor = System.Drawing.SystemColors.Control
        Me.sprBSH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprBSH.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprBSH.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprBSH.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprBSH.EditModeReplace = True
        Me.sprBSH.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBSH.Location = New System.Drawing.Point(3, 30)
        Me.sprBSH.Name = "sprBSH"
        Me.sprBSH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBSH.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBSH_Sheet1})
        Me.sprBSH.Size = New System.Drawing.Size(1000, 424)
        Me.sprBSH.TabIndex = 301
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBSH.TextTipAppearance = TipAppearance1
        Me.sprBSH.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBSH.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteRow, Me.mnuInsertRowAbove, Me.mnuBoldRow})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(181, 70)
        '
        'mnuDeleteRow
        '
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuDeleteRow.Size = New System.Drawing.Size(180, 22)
        Me.mnuDeleteRow.Text = "Delete Selected Row"
        '
        'mnuInsertRowAbove
        '
        Me.mnuInsertRowAbove.Name = "mnuInsertRowAbove"
        Me.mnuInsertRowAbove.Size = New System.Drawing.Size(180, 22)
        Me.mnuInsertRowAbove.Text = "Insert Row Above"
        '
        'mnuBoldRow
        '
        Me.mnuBoldRow.Name = "mnuBoldRow"
        Me.mnuBoldRow.Size = New System.Drawing.Size(180, 22)
        Me.mnuBoldRow.Text = "Bold Row"
        '
        'sprBSH_Sheet1
        '
        Me.sprBSH_Sheet1.Reset()
        Me.sprBSH_Sheet1.SheetName = "Sheet1"
        Me.sprBSH_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBSH_Sheet1.ColumnCount = 6
        Me.sprBSH_Sheet1.RowCount = 5
        Me.sprBSH_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Liabilities"
        Me.sprBSH_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Group Name"
        Me.sprBSH_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount"
        Me.sprBSH_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Assets"
        Me.sprBSH_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Group Name"
        Me.sprBSH_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount"
        Me.sprBSH_Sheet1.ColumnHeader.Rows.Get(0).Height = 32.0!
        Me.sprBSH_Sheet1.Columns.Get(0).Label = "Liabilities"
        Me.sprBSH_Sheet1.Columns.Get(0).Width = 360.0!
        Me.sprBSH_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprBSH_Sheet1.Columns.Get(1).Label = "Group Name"
        Me.sprBSH_Sheet1.Columns.Get(1).Visible = False
        Me.sprBSH_Sheet1.Columns.Get(1).Width = 143.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = 0R
        Me.sprBSH_Sheet1.Columns.Get(2).CellType = NumberCellType1
        Me.sprBSH_Sheet1.Columns.Get(2).Label = "Amount"
        Me.sprBSH_Sheet1.Columns.Get(2).Width = 105.0!
        Me.sprBSH_Sheet1.Columns.Get(3).Label = "Assets"
        Me.sprBSH_Sheet1.Columns.Get(3).Width = 360.0!
        Me.sprBSH_Sheet1.Columns.Get(4).CellType = TextCellType2
        Me.sprBSH_Sheet1.Columns.Get(4).Label = "Group Name"
        Me.sprBSH_Sheet1.Columns.Get(4).Visible = False
        Me.sprBSH_Sheet1.Columns.Get(4).Width = 120.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = 0R
        Me.sprBSH_Sheet1.Columns.Get(5).CellType = NumberCellType2
        Me.sprBSH_Sheet1.Columns.Get(5).Label = "Amount"
        Me.sprBSH_Sheet1.Columns.Get(5).Width = 105.0!
        Me.sprBSH_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprBSH_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnSaveBs
        '
        Me.btnSaveBs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveBs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveBs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnSaveBs.Location = New System.Drawing.Point(98, 485)
        Me.btnSaveBs.Name = "btnSaveBs"
        Me.btnSaveBs.Size = New System.Drawing.Size(71, 23)
        Me.btnSaveBs.TabIndex = 300
        Me.btnSaveBs.Text = "&Save"
        Me.btnSaveBs.UseVisualStyleBackColor = True
        '
        'txtTotAsset
        '
        Me.txtTotAsset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAsset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAsset.Location = New System.Drawing.Point(526, 459)
        Me.txtTotAsset.Name = "txtTotAsset"
        Me.txtTotAsset.ReadOnly = True
        Me.txtTotAsset.Size = New System.Drawing.Size(142, 20)
        Me.txtTotAsset.TabIndex = 273
        Me.txtTotAsset.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotLiability
        '
        Me.txtTotLiability.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotLiability.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotLiability.Location = New System.Drawing.Point(219, 459)
        Me.txtTotLiability.Name = "txtTotLiability"
        Me.txtTotLiability.ReadOnly = True
        Me.txtTotLiability.Size = New System.Drawing.Size(130, 20)
        Me.txtTotLiability.TabIndex = 272
        Me.txtTotLiability.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmBS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 580)
        Me.Controls.Add(Me.pnlFinAcc2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmBS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Balance Sheet in Horizontal Format"
        Me.pnlFinAcc2.ResumeLayout(False)
        Me.pnlFinAcc2.PerformLayout()
        Me.pnlGroup.ResumeLayout(False)
        Me.pnlGroup.PerformLayout()
        CType(Me.sprBSH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprBSH_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlFinAcc2 As System.Windows.Forms.Panel
    Friend WithEvents btnSaveBs As System.Windows.Forms.Button
    Friend WithEvents txtTotAsset As System.Windows.Forms.TextBox
    Friend WithEvents txtTotLiability As System.Windows.Forms.TextBox
    Friend WithEvents sprBSH As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBSH_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInsertRowAbove As System.Windows.Forms.ToolStripMenuItem
End Class
