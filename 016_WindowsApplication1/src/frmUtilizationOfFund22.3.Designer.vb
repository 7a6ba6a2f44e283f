Partial Class frmUtilizationOfFund22
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund22))
        Dim TipAppearance39 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance40 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType13 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType11 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType38 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType39 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType12 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TipAppearance41 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType14 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType15 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType13 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType40 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType14 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TipAppearance42 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType16 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance43 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType41 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType42 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType43 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        '
        'sprOtherDetails1
        '
        Me.sprOtherDetails1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprOtherDetails1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOtherDetails1_Sheet1})
        Me.sprOtherDetails1.Size = New System.Drawing.Size(978, 162)
        Me.sprOtherDetails1.TabIndex = 248
        Me.sprOtherDetails1.TabStripRatio = 0.6R
        TipAppearance39.BackColor = System.Drawing.SystemColors.Info
        TipAppearance39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance39.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprOtherDetails1.TextTipAppearance = TipAppearance39
        Me.sprOtherDetails1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprOtherDetails1.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprOtherDetails1_Sheet1
        '
        Me.sprOtherDetails1_Sheet1.Reset()
        Me.sprOtherDetails1_Sheet1.SheetName = "Sheet1"
        Me.sprOtherDetails1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprOtherDetails1_Sheet1.ColumnCount = 2
        Me.sprOtherDetails1_Sheet1.RowCount = 2
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the Project/Institution (50 Character)"
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount of aggregate annual receipts from such activities"
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprOtherDetails1_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherDetails1_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.sprOtherDetails1_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        TextCellType37.MaxLength = 50
        Me.sprOtherDetails1_Sheet1.Columns.Get(0).CellType = TextCellType37
        Me.sprOtherDetails1_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprOtherDetails1_Sheet1.Columns.Get(0).Label = "Name of the Project/Institution (50 Character)"
        Me.sprOtherDetails1_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprOtherDetails1_Sheet1.Columns.Get(0).Width = 452.0!
        Me.sprOtherDetails1_Sheet1.Columns.Get(1).Label = "Amount of aggregate annual receipts from such activities"
        Me.sprOtherDetails1_Sheet1.Columns.Get(1).StyleName = "Number591"
        Me.sprOtherDetails1_Sheet1.Columns.Get(1).Width = 223.0!
        Me.sprOtherDetails1_Sheet1.DefaultStyleName = "Text407"
        Me.sprOtherDetails1_Sheet1.Protect = False
        Me.sprOtherDetails1_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprOtherDetails1_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherDetails1_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprOtherDetails1_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherDetails1_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprOtherDetails1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(39, 680)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(635, 20)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = " ii    (a)   whether there is activity of a commercial nature reffered to in section" &
    " 2(15)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(60, 735)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(634, 20)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = " (b)  whether the aggregate annual receipt from the commercial activity exceeds Rs" &
    "."
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.Label91.Location = New System.Drawing.Point(615, 7)
        Me.Label91.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(55, 42)
        Me.Label91.TabIndex = 389
        Me.Label91.Text = resources.GetString("Label91.Text")
        Me.Label91.Visible = False
        '
        'cboCharitable
        '
        Me.cboCharitable.FormattingEnabled = True
        Me.cboCharitable.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboCharitable.Location = New System.Drawing.Point(874, 646)
        Me.cboCharitable.Margin = New System.Windows.Forms.Padding(4)
        Me.cboCharitable.Name = "cboCharitable"
        Me.cboCharitable.Size = New System.Drawing.Size(135, 28)
        Me.cboCharitable.TabIndex = 0
        '
        'cboSecExemptionClaimed
        '
        Me.cboSecExemptionClaimed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSecExemptionClaimed.DropDownWidth = 275
        Me.cboSecExemptionClaimed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSecExemptionClaimed.FormattingEnabled = True
        Me.cboSecExemptionClaimed.Location = New System.Drawing.Point(396, 44)
        Me.cboSecExemptionClaimed.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSecExemptionClaimed.Name = "cboSecExemptionClaimed"
        Me.cboSecExemptionClaimed.Size = New System.Drawing.Size(208, 25)
        Me.cboSecExemptionClaimed.TabIndex = 388
        '
        'cboCommercialUs215
        '
        Me.cboCommercialUs215.FormattingEnabled = True
        Me.cboCommercialUs215.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboCommercialUs215.Location = New System.Drawing.Point(780, 674)
        Me.cboCommercialUs215.Margin = New System.Windows.Forms.Padding(4)
        Me.cboCommercialUs215.Name = "cboCommercialUs215"
        Me.cboCommercialUs215.Size = New System.Drawing.Size(88, 28)
        Me.cboCommercialUs215.TabIndex = 1
        '
        'Label710
        '
        Me.Label710.AutoSize = True
        Me.Label710.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label710.ForeColor = System.Drawing.Color.Red
        Me.Label710.Location = New System.Drawing.Point(31, 47)
        Me.Label710.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label710.Name = "Label710"
        Me.Label710.Size = New System.Drawing.Size(348, 17)
        Me.Label710.TabIndex = 387
        Me.Label710.Text = "Section under which the exemption is claimed *"
        '
        'cboAggregate
        '
        Me.cboAggregate.FormattingEnabled = True
        Me.cboAggregate.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboAggregate.Location = New System.Drawing.Point(780, 732)
        Me.cboAggregate.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAggregate.Name = "cboAggregate"
        Me.cboAggregate.Size = New System.Drawing.Size(88, 28)
        Me.cboAggregate.TabIndex = 2
        '
        'txtPercntNatOfTrade
        '
        Me.txtPercntNatOfTrade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPercntNatOfTrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercntNatOfTrade.Location = New System.Drawing.Point(780, 705)
        Me.txtPercntNatOfTrade.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPercntNatOfTrade.Name = "txtPercntNatOfTrade"
        Me.txtPercntNatOfTrade.Size = New System.Drawing.Size(89, 23)
        Me.txtPercntNatOfTrade.TabIndex = 0
        Me.txtPercntNatOfTrade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprRegApprUnderOthITADtls
        '
        Me.sprRegApprUnderOthITADtls.About = "3.0.2004.2005"
        Me.sprRegApprUnderOthITADtls.AccessibleDescription = "sprRegApprUnderOthITADtls, Sheet1, Row 0, Column 0, "
        Me.sprRegApprUnderOthITADtls.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderOthITADtls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprRegApprUnderOthITADtls.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprRegApprUnderOthITADtls.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprRegApprUnderOthITADtls.EditModeReplace = True
        Me.sprRegApprUnderOthITADtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRegApprUnderOthITADtls.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprRegApprUnderOthITADtls.Location = New System.Drawing.Point(27, 509)
        Me.sprRegApprUnderOthITADtls.Margin = New System.Windows.Forms.Padding(4)
        Me.sprRegApprUnderOthITADtls.Name = "sprRegApprUnderOthITADtls"
        Me.sprRegApprUnderOthITADtls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprRegApprUnderOthITADtls.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRegApprUnderOthITADtls_Sheet1})
        Me.sprRegApprUnderOthITADtls.Size = New System.Drawing.Size(1262, 116)
        Me.sprRegApprUnderOthITADtls.TabIndex = 386
        TipAppearance40.BackColor = System.Drawing.SystemColors.Info
        TipAppearance40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance40.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprRegApprUnderOthITADtls.TextTipAppearance = TipAppearance40
        Me.sprRegApprUnderOthITADtls.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprRegApprUnderOthITADtls.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprRegApprUnderOthITADtls_Sheet1
        '
        Me.sprRegApprUnderOthITADtls_Sheet1.Reset()
        Me.sprRegApprUnderOthITADtls_Sheet1.SheetName = "Sheet1"
        Me.sprRegApprUnderOthITADtls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnCount = 6
        Me.sprRegApprUnderOthITADtls_Sheet1.RowCount = 2
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Law under which registered"
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Specify details in case ‘Any other Law’"
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date of registration or approval"
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Approval/ Notification/ Registration No."
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Approving/ registering Authority"
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Date from which the registration is effective"
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Rows.Get(0).Height = 48.0!
        ComboBoxCellType13.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType13.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.[String]
        ComboBoxCellType13.ItemData = New String() {"I", "II", "III", "IV", "V"}
        ComboBoxCellType13.Items = New String() {"FCRA", "DARPAN PORTAL", "SEBI", "IFSC", "ANY OTHER LAW"}
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(0).CellType = ComboBoxCellType13
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(0).Label = "Law under which registered"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(0).Width = 167.0!
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(1).Label = "Specify details in case ‘Any other Law’"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(1).Width = 148.0!
        MaskCellType11.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType11.Mask = "##/##/####"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(2).CellType = MaskCellType11
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(2).Label = "Date of registration or approval"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(2).Width = 135.0!
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(3).CellType = TextCellType38
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(3).Label = "Approval/ Notification/ Registration No."
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(3).Width = 230.0!
        TextCellType39.MaxLength = 25
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(4).CellType = TextCellType39
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(4).Label = "Approving/ registering Authority"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(4).Width = 201.0!
        MaskCellType12.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType12.Mask = "##/##/####"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(5).CellType = MaskCellType12
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(5).Label = "Date from which the registration is effective"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(5).Width = 131.0!
        Me.sprRegApprUnderOthITADtls_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderOthITADtls_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprRegApprUnderOthITADtls_Sheet1.RowHeader.Columns.Get(0).Width = 34.0!
        Me.sprRegApprUnderOthITADtls_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderOthITADtls_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprRegApprUnderOthITADtls_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderOthITADtls_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprRegApprUnderOthITADtls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label216
        '
        Me.Label216.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label216.Location = New System.Drawing.Point(364, 705)
        Me.Label216.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(412, 25)
        Me.Label216.TabIndex = 261
        Me.Label216.Text = "If yes, then percentage of receipt from such activity"
        '
        'txtPercntAnyTrade
        '
        Me.txtPercntAnyTrade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPercntAnyTrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercntAnyTrade.Location = New System.Drawing.Point(780, 766)
        Me.txtPercntAnyTrade.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPercntAnyTrade.Name = "txtPercntAnyTrade"
        Me.txtPercntAnyTrade.Size = New System.Drawing.Size(89, 23)
        Me.txtPercntAnyTrade.TabIndex = 262
        Me.txtPercntAnyTrade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRegApprUnderITADtls
        '
        Me.lblRegApprUnderITADtls.AutoSize = True
        Me.lblRegApprUnderITADtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegApprUnderITADtls.ForeColor = System.Drawing.Color.Red
        Me.lblRegApprUnderITADtls.Location = New System.Drawing.Point(27, 269)
        Me.lblRegApprUnderITADtls.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRegApprUnderITADtls.Name = "lblRegApprUnderITADtls"
        Me.lblRegApprUnderITADtls.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblRegApprUnderITADtls.Size = New System.Drawing.Size(727, 23)
        Me.lblRegApprUnderITADtls.TabIndex = 384
        Me.lblRegApprUnderITADtls.Text = "Details of registration or approval under Income Tax Act (Mandatory if required t" &
    "o be registered)"
        '
        'sprRegApprUnderITADtls
        '
        Me.sprRegApprUnderITADtls.About = "3.0.2004.2005"
        Me.sprRegApprUnderITADtls.AccessibleDescription = "sprRegApprUnderITADtls, Sheet1, Row 0, Column 0, "
        Me.sprRegApprUnderITADtls.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderITADtls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprRegApprUnderITADtls.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprRegApprUnderITADtls.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprRegApprUnderITADtls.EditModeReplace = True
        Me.sprRegApprUnderITADtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRegApprUnderITADtls.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprRegApprUnderITADtls.Location = New System.Drawing.Point(27, 296)
        Me.sprRegApprUnderITADtls.Margin = New System.Windows.Forms.Padding(4)
        Me.sprRegApprUnderITADtls.Name = "sprRegApprUnderITADtls"
        Me.sprRegApprUnderITADtls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprRegApprUnderITADtls.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRegApprUnderITADtls_Sheet1})
        Me.sprRegApprUnderITADtls.Size = New System.Drawing.Size(1262, 146)
        Me.sprRegApprUnderITADtls.TabIndex = 383
        TipAppearance41.BackColor = System.Drawing.SystemColors.Info
        TipAppearance41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance41.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprRegApprUnderITADtls.TextTipAppearance = TipAppearance41
        Me.sprRegApprUnderITADtls.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprRegApprUnderITADtls.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprRegApprUnderITADtls_Sheet1
        '
        Me.sprRegApprUnderITADtls_Sheet1.Reset()
        Me.sprRegApprUnderITADtls_Sheet1.SheetName = "Sheet1"
        Me.sprRegApprUnderITADtls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprRegApprUnderITADtls_Sheet1.ColumnCount = 6
        Me.sprRegApprUnderITADtls_Sheet1.RowCount = 2
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Section under which " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "registered or approved"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Indicate the registration section based on which exemption is claimed in the ret" &
    "urn"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date of registration or approval"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Approval/Notification/Registration No. Max 25 Character"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Approving/Registering Authority"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Efective Date"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Rows.Get(0).Height = 59.0!
        ComboBoxCellType14.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType14.Editable = True
        ComboBoxCellType14.Items = New String() {"10(23AAA)", "10(23C)(iv)", "10(23C)(v)", "10(23C)(vi)", "10(23C)(via)", "12A/12AA/12AB", "13B", "35", "80G(2)(b)", "80G(2)(a)(iv)", "Other Than under section 80G"}
        ComboBoxCellType14.ListWidth = 0
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(0).CellType = ComboBoxCellType14
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(0).Label = "Section under which " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "registered or approved"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(0).Width = 145.0!
        ComboBoxCellType15.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType15.Items = New String() {"Yes", "No"}
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(1).CellType = ComboBoxCellType15
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(1).Label = "Indicate the registration section based on which exemption is claimed in the ret" &
    "urn"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(1).Width = 216.0!
        MaskCellType13.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType13.Mask = "##/##/####"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(2).CellType = MaskCellType13
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(2).Label = "Date of registration or approval"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(2).Width = 105.0!
        TextCellType40.MaxLength = 25
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(3).CellType = TextCellType40
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(3).Label = "Approval/Notification/Registration No. Max 25 Character"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(3).Width = 183.0!
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(4).Label = "Approving/Registering Authority"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(4).Width = 141.0!
        MaskCellType14.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType14.Mask = "##/##/####"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(5).CellType = MaskCellType14
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(5).Label = "Efective Date"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(5).Width = 123.0!
        Me.sprRegApprUnderITADtls_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderITADtls_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprRegApprUnderITADtls_Sheet1.RowHeader.Columns.Get(0).Width = 34.0!
        Me.sprRegApprUnderITADtls_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderITADtls_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprRegApprUnderITADtls_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderITADtls_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprRegApprUnderITADtls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnImportXML
        '
        Me.btnImportXML.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImportXML.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportXML.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnImportXML.Location = New System.Drawing.Point(880, 7)
        Me.btnImportXML.Margin = New System.Windows.Forms.Padding(4)
        Me.btnImportXML.Name = "btnImportXML"
        Me.btnImportXML.Size = New System.Drawing.Size(227, 31)
        Me.btnImportXML.TabIndex = 236
        Me.btnImportXML.Text = "Copy Previous Year Data"
        Me.btnImportXML.UseVisualStyleBackColor = True
        '
        'Label623
        '
        Me.Label623.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label623.Location = New System.Drawing.Point(364, 766)
        Me.Label623.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label623.Name = "Label623"
        Me.Label623.Size = New System.Drawing.Size(412, 25)
        Me.Label623.TabIndex = 263
        Me.Label623.Text = "If yes, then percentage of receipt from such activity"
        '
        'cboReturnFurnished
        '
        Me.cboReturnFurnished.DropDownWidth = 100
        Me.cboReturnFurnished.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReturnFurnished.FormattingEnabled = True
        Me.cboReturnFurnished.Items.AddRange(New Object() {"139-4A", "139-4B", "139-4C", "139-4D"})
        Me.cboReturnFurnished.Location = New System.Drawing.Point(343, 10)
        Me.cboReturnFurnished.Margin = New System.Windows.Forms.Padding(4)
        Me.cboReturnFurnished.Name = "cboReturnFurnished"
        Me.cboReturnFurnished.Size = New System.Drawing.Size(261, 25)
        Me.cboReturnFurnished.TabIndex = 235
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Red
        Me.Label42.Location = New System.Drawing.Point(31, 12)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(172, 17)
        Me.Label42.TabIndex = 234
        Me.Label42.Text = "Return Furnished u/s *"
        '
        'sprProjectDetails
        '
        Me.sprProjectDetails.About = "3.0.2004.2005"
        Me.sprProjectDetails.AccessibleDescription = "sprProjectDetails, Sheet1, Row 0, Column 0, "
        Me.sprProjectDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprProjectDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprProjectDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprProjectDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprProjectDetails.Location = New System.Drawing.Point(35, 107)
        Me.sprProjectDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprProjectDetails.Name = "sprProjectDetails"
        Me.sprProjectDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprProjectDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprProjectDetails_Sheet1})
        Me.sprProjectDetails.Size = New System.Drawing.Size(1110, 142)
        Me.sprProjectDetails.TabIndex = 62
        TipAppearance42.BackColor = System.Drawing.SystemColors.Info
        TipAppearance42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance42.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprProjectDetails.TextTipAppearance = TipAppearance42
        Me.sprProjectDetails.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprProjectDetails_Sheet1
        '
        Me.sprProjectDetails_Sheet1.Reset()
        Me.sprProjectDetails_Sheet1.SheetName = "Sheet1"
        Me.sprProjectDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprProjectDetails_Sheet1.ColumnCount = 3
        Me.sprProjectDetails_Sheet1.RowCount = 3
        Me.sprProjectDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the project / institution"
        Me.sprProjectDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Nature of activity"
        Me.sprProjectDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Classification"
        Me.sprProjectDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprProjectDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprProjectDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 28.0!
        Me.sprProjectDetails_Sheet1.Columns.Get(0).Label = "Name of the project / institution"
        Me.sprProjectDetails_Sheet1.Columns.Get(0).Width = 304.0!
        ComboBoxCellType16.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType16.Items = New String() {"CHARITABLE and RELIGIOUS", "RESEARCH", "NEWSAGENCY", "PROFESSIONALBODIES", "TRADEUNION", "POLITICAL", "ELECTORALTRUST", "OTHERS"}
        ComboBoxCellType16.ListWidth = 0
        ComboBoxCellType16.MaxDrop = 15
        Me.sprProjectDetails_Sheet1.Columns.Get(1).CellType = ComboBoxCellType16
        Me.sprProjectDetails_Sheet1.Columns.Get(1).Label = "Nature of activity"
        Me.sprProjectDetails_Sheet1.Columns.Get(1).Width = 229.0!
        Me.sprProjectDetails_Sheet1.Columns.Get(2).Label = "Classification"
        Me.sprProjectDetails_Sheet1.Columns.Get(2).Width = 222.0!
        Me.sprProjectDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprProjectDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprProjectDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprProjectDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprProjectDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprProjectDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprProjectDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Red
        Me.Label61.Location = New System.Drawing.Point(31, 89)
        Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(355, 17)
        Me.Label61.TabIndex = 61
        Me.Label61.Text = "Details of the projects / institutions run by you *"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(639, 1135)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(13, 20)
        Me.Label53.TabIndex = 37
        Me.Label53.Text = "."
        '
        'sprVC
        '
        Me.sprVC.About = "3.0.2004.2005"
        Me.sprVC.AccessibleDescription = "sprVC, Sheet1, Row 0, Column 0, A"
        Me.sprVC.BackColor = System.Drawing.Color.Transparent
        Me.sprVC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprVC.EditModeReplace = True
        Me.sprVC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprVC.Location = New System.Drawing.Point(28, 36)
        Me.sprVC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprVC.Name = "sprVC"
        Me.sprVC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprVC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprVC_Sheet1})
        Me.sprVC.Size = New System.Drawing.Size(1196, 629)
        Me.sprVC.TabIndex = 68
        TipAppearance43.BackColor = System.Drawing.SystemColors.Info
        TipAppearance43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance43.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprVC.TextTipAppearance = TipAppearance43
        Me.sprVC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprVC.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprVC_Sheet1
        '
        Me.sprVC_Sheet1.Reset()
        Me.sprVC_Sheet1.SheetName = "Sheet1"
        Me.sprVC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprVC_Sheet1.ColumnCount = 5
        Me.sprVC_Sheet1.RowCount = 22
        Me.sprVC_Sheet1.Cells.Get(0, 0).Value = "A"
        Me.sprVC_Sheet1.Cells.Get(0, 1).ColumnSpan = 3
        Me.sprVC_Sheet1.Cells.Get(0, 1).Value = "Local"
        Me.sprVC_Sheet1.Cells.Get(0, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprVC_Sheet1.Cells.Get(0, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(1, 0).RowSpan = 10
        Me.sprVC_Sheet1.Cells.Get(1, 1).Value = "i"
        Me.sprVC_Sheet1.Cells.Get(1, 2).Value = "Corpus fund donation"
        Me.sprVC_Sheet1.Cells.Get(1, 3).Value = "Ai"
        Me.sprVC_Sheet1.Cells.Get(1, 4).Locked = True
        TextCellType41.WordWrap = True
        Me.sprVC_Sheet1.Cells.Get(2, 2).CellType = TextCellType41
        Me.sprVC_Sheet1.Cells.Get(2, 2).Value = "a. Corpus representing donations received for the renovation or repair of places notifie" &
    "d u/s 80G(2)(b)"
        Me.sprVC_Sheet1.Cells.Get(3, 2).Value = "b. Corpus other than above"
        Me.sprVC_Sheet1.Cells.Get(4, 1).Value = "ii"
        Me.sprVC_Sheet1.Cells.Get(4, 2).Value = "Other than corpus fund donation"
        Me.sprVC_Sheet1.Cells.Get(4, 3).Value = "Aii"
        Me.sprVC_Sheet1.Cells.Get(4, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprVC_Sheet1.Cells.Get(4, 4).Locked = False
        Me.sprVC_Sheet1.Cells.Get(5, 1).Value = "a"
        Me.sprVC_Sheet1.Cells.Get(5, 2).Value = "    Grants Received from Government"
        Me.sprVC_Sheet1.Cells.Get(6, 1).Value = "b"
        Me.sprVC_Sheet1.Cells.Get(6, 2).Value = "    Grants Received from Companies under Corporate Social Responsibility"
        Me.sprVC_Sheet1.Cells.Get(7, 1).Value = "c"
        Me.sprVC_Sheet1.Cells.Get(7, 2).Value = "    Other specific grants"
        Me.sprVC_Sheet1.Cells.Get(8, 1).Value = "d"
        Me.sprVC_Sheet1.Cells.Get(8, 2).Value = "    Other Donations"
        Me.sprVC_Sheet1.Cells.Get(9, 1).Value = "e"
        Me.sprVC_Sheet1.Cells.Get(9, 2).Value = "    Total (a+b+c+e)"
        Me.sprVC_Sheet1.Cells.Get(9, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprVC_Sheet1.Cells.Get(9, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(9, 4).Value = 0
        Me.sprVC_Sheet1.Cells.Get(10, 1).Value = "iii"
        Me.sprVC_Sheet1.Cells.Get(10, 2).Value = "Voluntary contribution local (Ai + Aii)"
        Me.sprVC_Sheet1.Cells.Get(10, 3).Value = "Aiii"
        Me.sprVC_Sheet1.Cells.Get(10, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(10, 4).Value = 0
        Me.sprVC_Sheet1.Cells.Get(11, 0).Value = "B"
        Me.sprVC_Sheet1.Cells.Get(11, 1).ColumnSpan = 2
        Me.sprVC_Sheet1.Cells.Get(11, 1).Value = "Foreign contribution"
        Me.sprVC_Sheet1.Cells.Get(11, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprVC_Sheet1.Cells.Get(11, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(12, 0).RowSpan = 5
        Me.sprVC_Sheet1.Cells.Get(12, 1).Value = "i"
        Me.sprVC_Sheet1.Cells.Get(12, 2).Value = "Corpus fund donation"
        Me.sprVC_Sheet1.Cells.Get(12, 3).Value = "Bi"
        Me.sprVC_Sheet1.Cells.Get(12, 4).Locked = True
        TextCellType42.WordWrap = True
        Me.sprVC_Sheet1.Cells.Get(13, 2).CellType = TextCellType42
        Me.sprVC_Sheet1.Cells.Get(13, 2).Value = "a. Corpus representing donations received for the renovation or repair of places notifie" &
    "d u/s 80G(2)(b)"
        Me.sprVC_Sheet1.Cells.Get(14, 2).Value = "b. Corpus other than above"
        Me.sprVC_Sheet1.Cells.Get(15, 1).Value = "ii"
        Me.sprVC_Sheet1.Cells.Get(15, 2).Value = "Other than corpus fund donation"
        Me.sprVC_Sheet1.Cells.Get(15, 3).Value = "Bii"
        Me.sprVC_Sheet1.Cells.Get(16, 1).Value = "iii"
        Me.sprVC_Sheet1.Cells.Get(16, 2).Value = "Foreign contribution (Bi + Bii)"
        Me.sprVC_Sheet1.Cells.Get(16, 3).Value = "Biii"
        Me.sprVC_Sheet1.Cells.Get(16, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(17, 0).Value = "C"
        Me.sprVC_Sheet1.Cells.Get(17, 1).ColumnSpan = 2
        Me.sprVC_Sheet1.Cells.Get(17, 1).Value = "Total Contributions (Aiii + Biii)"
        Me.sprVC_Sheet1.Cells.Get(17, 3).Value = "C"
        Me.sprVC_Sheet1.Cells.Get(17, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(17, 4).Value = 0
        Me.sprVC_Sheet1.Cells.Get(18, 0).Value = "D"
        Me.sprVC_Sheet1.Cells.Get(18, 1).ColumnSpan = 2
        Me.sprVC_Sheet1.Cells.Get(18, 1).Value = "Anonymous donations, included in C, chargeable u/s 115BBC"
        Me.sprVC_Sheet1.Cells.Get(18, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprVC_Sheet1.Cells.Get(18, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(19, 0).RowSpan = 3
        Me.sprVC_Sheet1.Cells.Get(19, 1).Value = "i"
        Me.sprVC_Sheet1.Cells.Get(19, 2).Value = "Aggregate of such anonymous donations received"
        Me.sprVC_Sheet1.Cells.Get(19, 3).Value = "Di"
        Me.sprVC_Sheet1.Cells.Get(20, 1).Value = "ii"
        TextCellType43.Multiline = True
        TextCellType43.WordWrap = True
        Me.sprVC_Sheet1.Cells.Get(20, 2).CellType = TextCellType43
        Me.sprVC_Sheet1.Cells.Get(20, 2).Locked = True
        Me.sprVC_Sheet1.Cells.Get(20, 2).Value = "5% of total donations received at C or 1,00,000 whichever is higher"
        Me.sprVC_Sheet1.Cells.Get(20, 3).Value = "Dii"
        Me.sprVC_Sheet1.Cells.Get(21, 1).Value = "iii"
        TextCellType44.Multiline = True
        TextCellType44.WordWrap = True
        Me.sprVC_Sheet1.Cells.Get(21, 2).CellType = TextCellType44
        Me.sprVC_Sheet1.Cells.Get(21, 2).Locked = True
        Me.sprVC_Sheet1.Cells.Get(21, 2).Value = "Anonymous donations chargeable u/s 115BBC @ 30% (i – ii)"
        Me.sprVC_Sheet1.Cells.Get(21, 3).Value = "Diii"
        Me.sprVC_Sheet1.Cells.Get(21, 4).Value = 0
        Me.sprVC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprVC_Sheet1.ColumnHeader.Rows.Get(0).Height = 42.0!
        Me.sprVC_Sheet1.ColumnHeader.Visible = False
        Me.sprVC_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.Columns.Get(0).Locked = True
        Me.sprVC_Sheet1.Columns.Get(0).Width = 17.0!
        Me.sprVC_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.Columns.Get(1).Locked = True
        Me.sprVC_Sheet1.Columns.Get(1).Width = 24.0!
        Me.sprVC_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.Columns.Get(2).Locked = True
        Me.sprVC_Sheet1.Columns.Get(2).Width = 572.0!
        Me.sprVC_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.Columns.Get(3).Locked = True
        Me.sprVC_Sheet1.Columns.Get(3).Width = 29.0!
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = -99999999999999.0R
        Me.sprVC_Sheet1.Columns.Get(4).CellType = NumberCellType22
        Me.sprVC_Sheet1.Columns.Get(4).Width = 125.0!
        Me.sprVC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprVC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprVC_Sheet1.RowHeader.Visible = False
        Me.sprVC_Sheet1.Rows.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprVC_Sheet1.Rows.Get(2).Height = 46.0!
        Me.sprVC_Sheet1.Rows.Get(11).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprVC_Sheet1.Rows.Get(13).Height = 41.0!
        Me.sprVC_Sheet1.Rows.Get(17).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprVC_Sheet1.Rows.Get(18).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprVC_Sheet1.Rows.Get(20).Height = 21.0!
        Me.sprVC_Sheet1.Rows.Get(21).Height = 25.0!
        Me.sprVC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprVC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(24, 14)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(278, 17)
        Me.Label64.TabIndex = 67
        Me.Label64.Text = "Schedule VC - Voluntary Contribution"
        '
        'pnlInvestment
        '
        Me.pnlInvestment.AutoScroll = True
        Me.pnlInvestment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInvestment.Controls.Add(Me.txtTotSchJb)
        Me.pnlInvestment.Controls.Add(Me.txtTotInvestment_11_5_Other)
        Me.pnlInvestment.Controls.Add(Me.txtTotAmtDepositedBack)
        Me.pnlInvestment.Controls.Add(Me.txtTotAppliedPY)
        Me.pnlInvestment.Controls.Add(Me.txtTotReceivedCorpus)
        Me.pnlInvestment.Controls.Add(Me.txtTotOpeningBlc)
        Me.pnlInvestment.Controls.Add(Me.txtTotInvestment_11_5)
        Me.pnlInvestment.Controls.Add(Me.txtTotClosingBlc)
        Me.pnlInvestment.Controls.Add(Me.sprSchKPartB)
        Me.pnlInvestment.Controls.Add(Me.txtA2TotInvestment_11_5_Other)
        Me.pnlInvestment.Controls.Add(Me.txtA2TotInvestment_11_5)
        Me.pnlInvestment.Controls.Add(Me.txtA2TotClosingBlc)
        Me.pnlInvestment.Controls.Add(Me.txtA2TotRepayment)
        Me.pnlInvestment.Controls.Add(Me.txtA2TotAppliedPY)
        Me.pnlInvestment.Controls.Add(Me.txtA2TotLoanBorrow)
        Me.pnlInvestment.Controls.Add(Me.txtA2TotOpeningBlc)
        Me.pnlInvestment.Controls.Add(Me.Label739)
        Me.pnlInvestment.Controls.Add(Me.sprSchjA2)
        Me.pnlInvestment.Controls.Add(Me.Label756)
        Me.pnlInvestment.Controls.Add(Me.Label513)
        Me.pnlInvestment.Controls.Add(Me.Label512)
        Me.pnlInvestment.Controls.Add(Me.btnCopyPartC)
        Me.pnlInvestment.Controls.Add(Me.Label60)
        Me.pnlInvestment.Controls.Add(Me.Label54)
        Me.pnlInvestment.Controls.Add(Me.sprPartD)
        Me.pnlInvestment.Controls.Add(Me.Label22)
        Me.pnlInvestment.Controls.Add(Me.sprPartC)
        Me.pnlInvestment.Controls.Add(Me.sprPartB)
        Me.pnlInvestment.Controls.Add(Me.Label21)
        Me.pnlInvestment.Controls.Add(Me.sprSchJB)
        Me.pnlInvestment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlInvestment.Location = New System.Drawing.Point(4, 4)
        Me.pnlInvestment.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlInvestment.Name = "pnlInvestment"
        Me.pnlInvestment.Size = New System.Drawing.Size(1355, 817)
        Me.pnlInvestment.TabIndex = 3
        '
        'txtTotSchJb
        '
        Me.txtTotSchJb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotSchJb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotSchJb.Location = New System.Drawing.Point(1136, 650)
        Me.txtTotSchJb.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotSchJb.Name = "txtTotSchJb"
        Me.txtTotSchJb.ReadOnly = True
        Me.txtTotSchJb.Size = New System.Drawing.Size(126, 24)
        Me.txtTotSchJb.TabIndex = 373
        Me.txtTotSchJb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotInvestment_11_5_Other
        '
        Me.txtTotInvestment_11_5_Other.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotInvestment_11_5_Other.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotInvestment_11_5_Other.Location = New System.Drawing.Point(1280, 282)
        Me.txtTotInvestment_11_5_Other.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotInvestment_11_5_Other.Name = "txtTotInvestment_11_5_Other"
        Me.txtTotInvestment_11_5_Other.ReadOnly = True
        Me.txtTotInvestment_11_5_Other.Size = New System.Drawing.Size(126, 24)
        Me.txtTotInvestment_11_5_Other.TabIndex = 372
        Me.txtTotInvestment_11_5_Other.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotAmtDepositedBack
        '
        Me.txtTotAmtDepositedBack.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAmtDepositedBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAmtDepositedBack.Location = New System.Drawing.Point(586, 282)
        Me.txtTotAmtDepositedBack.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotAmtDepositedBack.Name = "txtTotAmtDepositedBack"
        Me.txtTotAmtDepositedBack.ReadOnly = True
        Me.txtTotAmtDepositedBack.Size = New System.Drawing.Size(126, 24)
        Me.txtTotAmtDepositedBack.TabIndex = 371
        Me.txtTotAmtDepositedBack.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotAppliedPY
        '
        Me.txtTotAppliedPY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAppliedPY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAppliedPY.Location = New System.Drawing.Point(438, 282)
        Me.txtTotAppliedPY.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotAppliedPY.Name = "txtTotAppliedPY"
        Me.txtTotAppliedPY.ReadOnly = True
        Me.txtTotAppliedPY.Size = New System.Drawing.Size(126, 24)
        Me.txtTotAppliedPY.TabIndex = 370
        Me.txtTotAppliedPY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotReceivedCorpus
        '
        Me.txtTotReceivedCorpus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotReceivedCorpus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotReceivedCorpus.Location = New System.Drawing.Point(304, 282)
        Me.txtTotReceivedCorpus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotReceivedCorpus.Name = "txtTotReceivedCorpus"
        Me.txtTotReceivedCorpus.ReadOnly = True
        Me.txtTotReceivedCorpus.Size = New System.Drawing.Size(126, 24)
        Me.txtTotReceivedCorpus.TabIndex = 369
        Me.txtTotReceivedCorpus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotOpeningBlc
        '
        Me.txtTotOpeningBlc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotOpeningBlc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotOpeningBlc.Location = New System.Drawing.Point(167, 282)
        Me.txtTotOpeningBlc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotOpeningBlc.Name = "txtTotOpeningBlc"
        Me.txtTotOpeningBlc.ReadOnly = True
        Me.txtTotOpeningBlc.Size = New System.Drawing.Size(126, 24)
        Me.txtTotOpeningBlc.TabIndex = 368
        Me.txtTotOpeningBlc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotInvestment_11_5
        '
        Me.txtTotInvestment_11_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotInvestment_11_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotInvestment_11_5.Location = New System.Drawing.Point(1149, 282)
        Me.txtTotInvestment_11_5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotInvestment_11_5.Name = "txtTotInvestment_11_5"
        Me.txtTotInvestment_11_5.ReadOnly = True
        Me.txtTotInvestment_11_5.Size = New System.Drawing.Size(123, 24)
        Me.txtTotInvestment_11_5.TabIndex = 367
        Me.txtTotInvestment_11_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotClosingBlc
        '
        Me.txtTotClosingBlc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotClosingBlc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotClosingBlc.Location = New System.Drawing.Point(967, 282)
        Me.txtTotClosingBlc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotClosingBlc.Name = "txtTotClosingBlc"
        Me.txtTotClosingBlc.ReadOnly = True
        Me.txtTotClosingBlc.Size = New System.Drawing.Size(145, 24)
        Me.txtTotClosingBlc.TabIndex = 366
        Me.txtTotClosingBlc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprSchKPartB
        '
        Me.sprSchKPartB.About = "3.0.2004.2005"
        Me.sprSchKPartB.AccessibleDescription = "sprSchKPartB, Sheet1, Row 0, Column 0, "
        Me.sprSchKPartB.BackColor = System.Drawing.Color.Transparent
        Me.sprSchKPartB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchKPartB.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchKPartB.EditModeReplace = True
        Me.sprSchKPartB.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchKPartB.Location = New System.Drawing.Point(17, 77)
        Me.sprSchKPartB.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchKPartB.Name = "sprSchKPartB"
    End Sub

End Class
