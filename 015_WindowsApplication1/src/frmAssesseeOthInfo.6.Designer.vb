Partial Class frmAssesseeOthInfo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim NamedStyle21 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color379", "DataAreaDefault")
        Dim NamedStyle22 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text443", "DataAreaDefault")
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle23 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text567")
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle24 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number650")
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType5 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType6 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle25 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color379", "DataAreaDefault")
        Dim NamedStyle26 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text443", "DataAreaDefault")
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle27 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text567")
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle28 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number650")
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance9 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.cboAnotherAssessee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAnotherAssessee.DropDownWidth = 250
        Me.cboAnotherAssessee.FormattingEnabled = True
        Me.cboAnotherAssessee.IntegralHeight = False
        Me.cboAnotherAssessee.Location = New System.Drawing.Point(1137, 10)
        Me.cboAnotherAssessee.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAnotherAssessee.Name = "cboAnotherAssessee"
        Me.cboAnotherAssessee.Size = New System.Drawing.Size(167, 28)
        Me.cboAnotherAssessee.TabIndex = 213
        '
        'btnDirAntAssessee
        '
        Me.btnDirAntAssessee.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDirAntAssessee.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDirAntAssessee.Location = New System.Drawing.Point(876, 9)
        Me.btnDirAntAssessee.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDirAntAssessee.Name = "btnDirAntAssessee"
        Me.btnDirAntAssessee.Size = New System.Drawing.Size(259, 32)
        Me.btnDirAntAssessee.TabIndex = 212
        Me.btnDirAntAssessee.Text = "Copy from Another Assessee"
        Me.ToolTip1.SetToolTip(Me.btnDirAntAssessee, "Copy data from selected Assessee from Same year")
        Me.btnDirAntAssessee.UseVisualStyleBackColor = False
        '
        'btnDirPreYear
        '
        Me.btnDirPreYear.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDirPreYear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDirPreYear.Location = New System.Drawing.Point(643, 7)
        Me.btnDirPreYear.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDirPreYear.Name = "btnDirPreYear"
        Me.btnDirPreYear.Size = New System.Drawing.Size(232, 34)
        Me.btnDirPreYear.TabIndex = 211
        Me.btnDirPreYear.Text = "Copy from Previous Year"
        Me.btnDirPreYear.UseVisualStyleBackColor = False
        '
        'btnSaveUnlisted
        '
        Me.btnSaveUnlisted.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveUnlisted.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveUnlisted.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveUnlisted.Location = New System.Drawing.Point(597, 686)
        Me.btnSaveUnlisted.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaveUnlisted.Name = "btnSaveUnlisted"
        Me.btnSaveUnlisted.Size = New System.Drawing.Size(104, 33)
        Me.btnSaveUnlisted.TabIndex = 210
        Me.btnSaveUnlisted.Text = "&Save"
        Me.btnSaveUnlisted.UseVisualStyleBackColor = False
        '
        'sprUnlisted
        '
        Me.sprUnlisted.About = "3.0.2004.2005"
        Me.sprUnlisted.AccessibleDescription = "sprUnlisted, Sheet1, Row 0, Column 0, "
        Me.sprUnlisted.BackColor = System.Drawing.Color.Transparent
        Me.sprUnlisted.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprUnlisted.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprUnlisted.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprUnlisted.EditModeReplace = True
        Me.sprUnlisted.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprUnlisted.Location = New System.Drawing.Point(11, 316)
        Me.sprUnlisted.Margin = New System.Windows.Forms.Padding(4)
        Me.sprUnlisted.Name = "sprUnlisted"
        NamedStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle21.Parent = "DataAreaDefault"
        TextCellType21.MaxLength = 60
        NamedStyle22.CellType = TextCellType21
        NamedStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle22.Parent = "DataAreaDefault"
        TextCellType22.MaxLength = 1000
        NamedStyle23.CellType = TextCellType22
        NamedStyle23.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle23.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType7.DecimalPlaces = 2
        NumberCellType7.DecimalSeparator = "."
        NumberCellType7.MaximumValue = 99999999999.99
        NumberCellType7.MinimumValue = -9999999999.99
        NumberCellType7.Separator = ","
        NamedStyle24.CellType = NumberCellType7
        NamedStyle24.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle24.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUnlisted.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle21, NamedStyle22, NamedStyle23, NamedStyle24})
        Me.sprUnlisted.RetainSelectionBlock = False
        Me.sprUnlisted.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprUnlisted.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprUnlisted_Sheet1})
        Me.sprUnlisted.Size = New System.Drawing.Size(1297, 361)
        Me.sprUnlisted.TabIndex = 181
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprUnlisted.TextTipAppearance = TipAppearance7
        Me.sprUnlisted.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprUnlisted.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprUnlisted_Sheet1
        '
        Me.sprUnlisted_Sheet1.Reset()
        Me.sprUnlisted_Sheet1.SheetName = "Sheet1"
        Me.sprUnlisted_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprUnlisted_Sheet1.ColumnCount = 14
        Me.sprUnlisted_Sheet1.ColumnHeader.RowCount = 2
        Me.sprUnlisted_Sheet1.RowCount = 1
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Company Name"
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Type of Company"
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "PAN"
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(0, 3).ColumnSpan = 2
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Opening Balance"
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Director Identification Number (DIN)"
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(0, 5).ColumnSpan = 5
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Shares acquired during the year "
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(0, 10).ColumnSpan = 2
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Shares transferred during the year"
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(0, 12).ColumnSpan = 2
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Closing balance "
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "  "
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "  "
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "  "
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "No of shares"
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Cost of aquisition"
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "No of shares"
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "Date of subscription  / purchase"
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "Face value per share"
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "Issue price per share (in case of fresh issue)"
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "Purchase price per share (in case of purchase from existing shareholder) "
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "No. of shares"
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(1, 11).Value = "Sale considera tion "
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(1, 12).Value = "No. of shares "
        Me.sprUnlisted_Sheet1.ColumnHeader.Cells.Get(1, 13).Value = "Cost of acquisition "
        Me.sprUnlisted_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprUnlisted_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprUnlisted_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprUnlisted_Sheet1.ColumnHeader.Rows.Get(0).Height = 28.0!
        Me.sprUnlisted_Sheet1.ColumnHeader.Rows.Get(1).Height = 94.0!
        Me.sprUnlisted_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprUnlisted_Sheet1.Columns.Get(0).CellType = TextCellType23
        Me.sprUnlisted_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprUnlisted_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprUnlisted_Sheet1.Columns.Get(0).Label = "  "
        Me.sprUnlisted_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUnlisted_Sheet1.Columns.Get(0).Width = 165.0!
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.Items = New String() {"Domestic", "Foreign"}
        Me.sprUnlisted_Sheet1.Columns.Get(1).CellType = ComboBoxCellType7
        Me.sprUnlisted_Sheet1.Columns.Get(1).Label = "  "
        Me.sprUnlisted_Sheet1.Columns.Get(1).Width = 105.0!
        MaskCellType5.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType5.Mask = "UUUUU####U"
        Me.sprUnlisted_Sheet1.Columns.Get(2).CellType = MaskCellType5
        Me.sprUnlisted_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprUnlisted_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprUnlisted_Sheet1.Columns.Get(2).Label = "  "
        Me.sprUnlisted_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUnlisted_Sheet1.Columns.Get(2).Width = 88.0!
        NumberCellType8.DecimalPlaces = CType(0, Short)
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = 0.0R
        Me.sprUnlisted_Sheet1.Columns.Get(3).CellType = NumberCellType8
        Me.sprUnlisted_Sheet1.Columns.Get(3).Label = "No of shares"
        Me.sprUnlisted_Sheet1.Columns.Get(3).Width = 62.0!
        NumberCellType9.DecimalPlaces = 2
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = 0.0R
        Me.sprUnlisted_Sheet1.Columns.Get(4).CellType = NumberCellType9
        Me.sprUnlisted_Sheet1.Columns.Get(4).Label = "Cost of aquisition"
        Me.sprUnlisted_Sheet1.Columns.Get(4).Width = 75.0!
        NumberCellType10.DecimalPlaces = CType(0, Short)
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = 0.0R
        Me.sprUnlisted_Sheet1.Columns.Get(5).CellType = NumberCellType10
        Me.sprUnlisted_Sheet1.Columns.Get(5).Label = "No of shares"
        Me.sprUnlisted_Sheet1.Columns.Get(5).Width = 49.0!
        MaskCellType6.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType6.Mask = "##/##/####"
        Me.sprUnlisted_Sheet1.Columns.Get(6).CellType = MaskCellType6
        Me.sprUnlisted_Sheet1.Columns.Get(6).Label = "Date of subscription  / purchase"
        Me.sprUnlisted_Sheet1.Columns.Get(6).Width = 91.0!
        NumberCellType11.DecimalPlaces = 2
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = 0.0R
        Me.sprUnlisted_Sheet1.Columns.Get(7).CellType = NumberCellType11
        Me.sprUnlisted_Sheet1.Columns.Get(7).Label = "Face value per share"
        Me.sprUnlisted_Sheet1.Columns.Get(7).Width = 75.0!
        NumberCellType12.DecimalPlaces = CType(0, Short)
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = 0.0R
        Me.sprUnlisted_Sheet1.Columns.Get(8).CellType = NumberCellType12
        Me.sprUnlisted_Sheet1.Columns.Get(8).Label = "Issue price per share (in case of fresh issue)"
        Me.sprUnlisted_Sheet1.Columns.Get(8).Width = 111.0!
        NumberCellType13.DecimalPlaces = 2
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = 0.0R
        Me.sprUnlisted_Sheet1.Columns.Get(9).CellType = NumberCellType13
        Me.sprUnlisted_Sheet1.Columns.Get(9).Label = "Purchase price per share (in case of purchase from existing shareholder) "
        Me.sprUnlisted_Sheet1.Columns.Get(9).Width = 105.0!
        NumberCellType14.DecimalPlaces = CType(0, Short)
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = 0.0R
        Me.sprUnlisted_Sheet1.Columns.Get(10).CellType = NumberCellType14
        Me.sprUnlisted_Sheet1.Columns.Get(10).Label = "No. of shares"
        Me.sprUnlisted_Sheet1.Columns.Get(10).Width = 53.0!
        NumberCellType15.DecimalPlaces = 2
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = 0.0R
        Me.sprUnlisted_Sheet1.Columns.Get(11).CellType = NumberCellType15
        Me.sprUnlisted_Sheet1.Columns.Get(11).Label = "Sale considera tion "
        Me.sprUnlisted_Sheet1.Columns.Get(11).Width = 84.0!
        NumberCellType16.DecimalPlaces = CType(0, Short)
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = 0.0R
        Me.sprUnlisted_Sheet1.Columns.Get(12).CellType = NumberCellType16
        Me.sprUnlisted_Sheet1.Columns.Get(12).Label = "No. of shares "
        Me.sprUnlisted_Sheet1.Columns.Get(12).Width = 53.0!
        NumberCellType17.DecimalPlaces = 2
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = 0.0R
        Me.sprUnlisted_Sheet1.Columns.Get(13).CellType = NumberCellType17
        Me.sprUnlisted_Sheet1.Columns.Get(13).Label = "Cost of acquisition "
        Me.sprUnlisted_Sheet1.Columns.Get(13).Width = 73.0!
        Me.sprUnlisted_Sheet1.DefaultStyleName = "Text443"
        Me.sprUnlisted_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprUnlisted_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprUnlisted_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label359
        '
        Me.Label359.AutoSize = True
        Me.Label359.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label359.ForeColor = System.Drawing.Color.DarkRed
        Me.Label359.Location = New System.Drawing.Point(7, 290)
        Me.Label359.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label359.Name = "Label359"
        Me.Label359.Size = New System.Drawing.Size(709, 18)
        Me.Label359.TabIndex = 180
        Me.Label359.Text = "If you have held unlisted equity shares at any time during the previous year?. Fi" & _
            "ll details below"
        '
        'sprDirector
        '
        Me.sprDirector.About = "3.0.2004.2005"
        Me.sprDirector.AccessibleDescription = "sprDirector, Sheet1, Row 0, Column 0, "
        Me.sprDirector.BackColor = System.Drawing.Color.Transparent
        Me.sprDirector.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDirector.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDirector.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprDirector.EditModeReplace = True
        Me.sprDirector.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDirector.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprDirector.Location = New System.Drawing.Point(11, 44)
        Me.sprDirector.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDirector.Name = "sprDirector"
        NamedStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle25.Parent = "DataAreaDefault"
        TextCellType24.MaxLength = 60
        NamedStyle26.CellType = TextCellType24
        NamedStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle26.Parent = "DataAreaDefault"
        TextCellType25.MaxLength = 1000
        NamedStyle27.CellType = TextCellType25
        NamedStyle27.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle27.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType18.DecimalPlaces = 2
        NumberCellType18.DecimalSeparator = "."
        NumberCellType18.MaximumValue = 99999999999.99
        NumberCellType18.MinimumValue = -9999999999.99
        NumberCellType18.Separator = ","
        NamedStyle28.CellType = NumberCellType18
        NamedStyle28.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle28.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDirector.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle25, NamedStyle26, NamedStyle27, NamedStyle28})
        Me.sprDirector.RetainSelectionBlock = False
        Me.sprDirector.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDirector.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDirector_Sheet1})
        Me.sprDirector.Size = New System.Drawing.Size(1123, 242)
        Me.sprDirector.TabIndex = 179
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDirector.TextTipAppearance = TipAppearance8
        Me.sprDirector.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDirector.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprDirector_Sheet1
        '
        Me.sprDirector_Sheet1.Reset()
        Me.sprDirector_Sheet1.SheetName = "Sheet1"
        Me.sprDirector_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDirector_Sheet1.ColumnCount = 5
        Me.sprDirector_Sheet1.RowCount = 1
        Me.sprDirector_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDirector_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of company"
        Me.sprDirector_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Type of Company"
        Me.sprDirector_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "PAN"
        Me.sprDirector_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Whether its shares are listed or unlisted"
        Me.sprDirector_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Director Identification Number (DIN)"
        Me.sprDirector_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprDirector_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDirector_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDirector_Sheet1.ColumnHeader.Rows.Get(0).Height = 50.0!
        Me.sprDirector_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprDirector_Sheet1.Columns.Get(0).CellType = TextCellType26
        Me.sprDirector_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprDirector_Sheet1.Columns.Get(0).Label = "Name of company"
        Me.sprDirector_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDirector_Sheet1.Columns.Get(0).Width = 199.0!
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.Editable = True
        ComboBoxCellType8.Items = New String() {"Domestic", "Foreign"}
        Me.sprDirector_Sheet1.Columns.Get(1).CellType = ComboBoxCellType8
        Me.sprDirector_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprDirector_Sheet1.Columns.Get(1).Label = "Type of Company"
        Me.sprDirector_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDirector_Sheet1.Columns.Get(1).Width = 124.0!
        TextCellType27.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType27.MaxLength = 10
        Me.sprDirector_Sheet1.Columns.Get(2).CellType = TextCellType27
        Me.sprDirector_Sheet1.Columns.Get(2).Label = "PAN"
        Me.sprDirector_Sheet1.Columns.Get(2).Width = 105.0!
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType9.Items = New String() {"Listed", "Unlisted"}
        Me.sprDirector_Sheet1.Columns.Get(3).CellType = ComboBoxCellType9
        Me.sprDirector_Sheet1.Columns.Get(3).Label = "Whether its shares are listed or unlisted"
        Me.sprDirector_Sheet1.Columns.Get(3).Width = 155.0!
        Me.sprDirector_Sheet1.Columns.Get(4).Label = "Director Identification Number (DIN)"
        Me.sprDirector_Sheet1.Columns.Get(4).Width = 163.0!
        Me.sprDirector_Sheet1.DefaultStyleName = "Text443"
        Me.sprDirector_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprDirector_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDirector_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 16)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(557, 18)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Details of company in which Director at any time during the previous year"
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Controls.Add(Me.cboTPSA)
        Me.TabPage3.Controls.Add(Me.Label41)
        Me.TabPage3.Controls.Add(Me.btnSaveTSPA)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.sprTPSAPaymentDetails)
        Me.TabPage3.Controls.Add(Me.lblDDTPayment)
        Me.TabPage3.Controls.Add(Me.txtNetTaxPayable)
        Me.TabPage3.Controls.Add(Me.txtTaxesPaid)
        Me.TabPage3.Controls.Add(Me.txtTotalAdditionalTax)
        Me.TabPage3.Controls.Add(Me.txtHealthEducationCess)
        Me.TabPage3.Controls.Add(Me.txtSurcharge12Perc)
        Me.TabPage3.Controls.Add(Me.txtAdditionalIncTax18PercAbove)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.txtAmtPrimaryAdjUs92CE_2A)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Location = New System.Drawing.Point(4, 27)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Size = New System.Drawing.Size(1321, 827)
        Me.TabPage3.TabIndex = 6
        Me.TabPage3.Text = "Schedule TPSA"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'cboTPSA
        '
        Me.cboTPSA.FormattingEnabled = True
        Me.cboTPSA.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboTPSA.Location = New System.Drawing.Point(741, 52)
        Me.cboTPSA.Name = "cboTPSA"
        Me.cboTPSA.Size = New System.Drawing.Size(132, 26)
        Me.cboTPSA.TabIndex = 213
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(15, 52)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(723, 37)
        Me.Label41.TabIndex = 212
        Me.Label41.Text = "Whether Assessee is exercising option subsection 2A of section 92CE[If yes. pleas" & _
            "e fill schedule TPSA]"
        '
        'btnSaveTSPA
        '
        Me.btnSaveTSPA.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveTSPA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveTSPA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveTSPA.Location = New System.Drawing.Point(476, 620)
        Me.btnSaveTSPA.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaveTSPA.Name = "btnSaveTSPA"
        Me.btnSaveTSPA.Size = New System.Drawing.Size(104, 33)
        Me.btnSaveTSPA.TabIndex = 211
        Me.btnSaveTSPA.Text = "&Save"
        Me.btnSaveTSPA.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(15, 10)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(504, 18)
        Me.Label24.TabIndex = 16
        Me.Label24.Text = "Details of Tax on secondary adjustments as per section 92CE(2A)"
        '
        'sprTPSAPaymentDetails
        '
        Me.sprTPSAPaymentDetails.About = "3.0.2004.2005"
        Me.sprTPSAPaymentDetails.AccessibleDescription = "sprTPSAPaymentDetails, Sheet1, Row 0, Column 0, "
        Me.sprTPSAPaymentDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprTPSAPaymentDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTPSAPaymentDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprTPSAPaymentDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprTPSAPaymentDetails.EditModeReplace = True
        Me.sprTPSAPaymentDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprTPSAPaymentDetails.Location = New System.Drawing.Point(7, 446)
        Me.sprTPSAPaymentDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprTPSAPaymentDetails.Name = "sprTPSAPaymentDetails"
        Me.sprTPSAPaymentDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTPSAPaymentDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTPSAPaymentDetails_Sheet1})
        Me.sprTPSAPaymentDetails.Size = New System.Drawing.Size(1066, 167)
        Me.sprTPSAPaymentDetails.TabIndex = 15
        TipAppearance9.BackColor = System.Drawing.SystemColors.Info
        TipAppearance9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance9.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTPSAPaymentDetails.TextTipAppearance = TipAppearance9
        '
        'sprTPSAPaymentDetails_Sheet1
        '
        Me.sprTPSAPaymentDetails_Sheet1.Reset()
        Me.sprTPSAPaymentDetails_Sheet1.SheetName = "Sheet1"
        Me.sprTPSAPaymentDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTPSAPaymentDetails_Sheet1.ColumnCount = 6
        Me.sprTPSAPaymentDetails_Sheet1.RowCount = 2
        Me.sprTPSAPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTPSAPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Bank"
        Me.sprTPSAPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTPSAPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Bank Branch"
        Me.sprTPSAPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTPSAPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "BSR Code"
        Me.sprTPSAPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTPSAPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Date of Deposit"
        Me.sprTPSAPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTPSAPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprTPSAPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Serial No. of challan"
        Me.sprTPSAPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTPSAPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount"
        Me.sprTPSAPaymentDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTPSAPaymentDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTPSAPaymentDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 29.0!
        TextCellType28.MaxLength = 500
        TextCellType28.WordWrap = True
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(0).CellType = TextCellType28
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(0).Label = "Name of Bank"
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(0).Width = 162.0!
        TextCellType29.WordWrap = True
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(1).CellType = TextCellType29
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(1).Label = "Bank Branch"
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(1).Width = 174.0!
        TextCellType30.MaxLength = 7
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(2).CellType = TextCellType30
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(2).Label = "BSR Code"
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(2).Locked = False
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(2).Width = 85.0!
        MaskCellType7.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType7.Mask = "##/##/####"
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(3).CellType = MaskCellType7
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(3).Label = "Date of Deposit"
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(3).Width = 101.0!
        NumberCellType19.DecimalPlaces = CType(0, Short)
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = -99999999999999.0R
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(4).CellType = NumberCellType19
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(4).Label = "Serial No. of challan"
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(4).Width = 123.0!
        NumberCellType20.DecimalPlaces = CType(0, Short)
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = -99999999999999.0R
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(5).CellType = NumberCellType20
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(5).Label = "Amount"
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(5).Locked = False
        Me.sprTPSAPaymentDetails_Sheet1.Columns.Get(5).Width = 97.0!
        Me.sprTPSAPaymentDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprTPSAPaymentDetails_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprTPSAPaymentDetails_Sheet1.RowHeader.Columns.Get(0).Width = 31.0!
        Me.sprTPSAPaymentDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTPSAPaymentDetails_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTPSAPaymentDetails_Sheet1.Rows.Default.Height = 18.0!
        Me.sprTPSAPaymentDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTPSAPaymentDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTPSAPaymentDetails_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprTPSAPaymentDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lblDDTPayment
        '
        Me.lblDDTPayment.AutoSize = True
        Me.lblDDTPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDDTPayment.Location = New System.Drawing.Point(5, 418)
        Me.lblDDTPayment.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDDTPayment.Name = "lblDDTPayment"
        Me.lblDDTPayment.Size = New System.Drawing.Size(168, 18)
        Me.lblDDTPayment.TabIndex = 14
        Me.lblDDTPayment.Text = "Details of Taxes Paid"
        '
        'txtNetTaxPayable
        '
        Me.txtNetTaxPayable.Location = New System.Drawing.Point(741, 362)
        Me.txtNetTaxPayable.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNetTaxPayable.Name = "txtNetTaxPayable"
        Me.txtNetTaxPayable.ReadOnly = True
        Me.txtNetTaxPayable.Size = New System.Drawing.Size(132, 24)
        Me.txtNetTaxPayable.TabIndex = 13
        Me.txtNetTaxPayable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxesPaid
        '
        Me.txtTaxesPaid.Location = New System.Drawing.Point(741, 314)
        Me.txtTaxesPaid.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxesPaid.Name = "txtTaxesPaid"
        Me.txtTaxesPaid.ReadOnly = True
        Me.txtTaxesPaid.Size = New System.Drawing.Size(132, 24)
        Me.txtTaxesPaid.TabIndex = 12
        Me.txtTaxesPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalAdditionalTax
        '
        Me.txtTotalAdditionalTax.Location = New System.Drawing.Point(741, 271)
        Me.txtTotalAdditionalTax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalAdditionalTax.Name = "txtTotalAdditionalTax"
        Me.txtTotalAdditionalTax.ReadOnly = True
        Me.txtTotalAdditionalTax.Size = New System.Drawing.Size(132, 24)
        Me.txtTotalAdditionalTax.TabIndex = 11
        Me.txtTotalAdditionalTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHealthEducationCess
        '
        Me.txtHealthEducationCess.Location = New System.Drawing.Point(741, 236)
        Me.txtHealthEducationCess.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHealthEducationCess.Name = "txtHealthEducationCess"
        Me.txtHealthEducationCess.ReadOnly = True
        Me.txtHealthEducationCess.Size = New System.Drawing.Size(132, 24)
        Me.txtHealthEducationCess.TabIndex = 10
        Me.txtHealthEducationCess.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSurcharge12Perc
        '
        Me.txtSurcharge12Perc.Location = New System.Drawing.Point(741, 197)
        Me.txtSurcharge12Perc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSurcharge12Perc.Name = "txtSurcharge12Perc"
        Me.txtSurcharge12Perc.Size = New System.Drawing.Size(132, 24)
        Me.txtSurcharge12Perc.TabIndex = 9
        Me.txtSurcharge12Perc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAdditionalIncTax18PercAbove
        '
        Me.txtAdditionalIncTax18PercAbove.Location = New System.Drawing.Point(741, 155)
        Me.txtAdditionalIncTax18PercAbove.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAdditionalIncTax18PercAbove.Name = "txtAdditionalIncTax18PercAbove"
        Me.txtAdditionalIncTax18PercAbove.Size = New System.Drawing.Size(132, 24)
        Me.txtAdditionalIncTax18PercAbove.TabIndex = 8
        Me.txtAdditionalIncTax18PercAbove.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(15, 362)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(155, 18)
        Me.Label23.TabIndex = 7
        Me.Label23.Text = "Net tax payable  (2d-3)"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(15, 197)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(195, 18)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "2b. Surcharge @ 12% on ""a"""
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(15, 236)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(244, 18)
        Me.Label21.TabIndex = 5
        Me.Label21.Text = "2c. Health & Education cess on (a+b)"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(15, 274)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(265, 18)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "2d. Total Additional tax payable (a+b+c)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(15, 318)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(95, 18)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "3. Taxes paid"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 162)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(342, 18)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "2a. Additional Income tax payable @ 18% on above"
        '
        'txtAmtPrimaryAdjUs92CE_2A
        '
        Me.txtAmtPrimaryAdjUs92CE_2A.Location = New System.Drawing.Point(741, 106)
        Me.txtAmtPrimaryAdjUs92CE_2A.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtPrimaryAdjUs92CE_2A.Name = "txtAmtPrimaryAdjUs92CE_2A"
        Me.txtAmtPrimaryAdjUs92CE_2A.Size = New System.Drawing.Size(132, 24)
        Me.txtAmtPrimaryAdjUs92CE_2A.TabIndex = 1
        Me.txtAmtPrimaryAdjUs92CE_2A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(11, 106)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(723, 52)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "1. Amount of primary adjustment on which option u/s 92CE(2A) is exercised & such " & _
            "excess money has not been repatriated within the prescribed time"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.PictureBox1)
        Me.TabPage7.Controls.Add(Me.txtMSMERegistrationNo)
        Me.TabPage7.Controls.Add(Me.Label39)
        Me.TabPage7.Controls.Add(Me.cboMSMEFlag)
        Me.TabPage7.Controls.Add(Me.Label40)
        Me.TabPage7.Controls.Add(Me.btnITR5Info)
        Me.TabPage7.Controls.Add(Me.txtCertificationNumber)
        Me.TabPage7.Controls.Add(Me.Label421)
        Me.TabPage7.Controls.Add(Me.cboInterMinisterialCertFlag)
        Me.TabPage7.Controls.Add(Me.Label28)
        Me.TabPage7.Controls.Add(Me.txtRecgnNumAllottedByDPIIT)
        Me.TabPage7.Controls.Add(Me.Label29)
        Me.TabPage7.Controls.Add(Me.cboStartUpDPIITFlag)
        Me.TabPage7.Controls.Add(Me.Label420)
        Me.TabPage7.Controls.Add(Me.cboSec115UB)
        Me.TabPage7.Controls.Add(Me.Label419)
        Me.TabPage7.Controls.Add(Me.cboNRIPE)
        Me.TabPage7.Controls.Add(Me.cboForeignExchangeFlag)
        Me.TabPage7.Controls.Add(Me.cboBusinessTrustFlag)
        Me.TabPage7.Controls.Add(Me.Label418)
        Me.TabPage7.Controls.Add(Me.Label204)
        Me.TabPage7.Controls.Add(Me.Label231)
        Me.TabPage7.Controls.Add(Me.cboPvtDiscTrustBusProfFlg)
        Me.TabPage7.Controls.Add(Me.cboPvtDiscTrustRelativesFlg)
        Me.TabPage7.Controls.Add(Me.cboPvtDiscTrustReceivableFlg)
        Me.TabPage7.Controls.Add(Me.cboPvtDiscTrustBasicFlg)
        Me.TabPage7.Controls.Add(Me.cboPvtDiscTrustWillFlg)
        Me.TabPage7.Controls.Add(Me.cboPvtDiscTrustBusIncFlg)
        Me.TabPage7.Controls.Add(Me.cboPvtDiscTrustShareFlg)
        Me.TabPage7.Controls.Add(Me.Label30)
        Me.TabPage7.Controls.Add(Me.Label31)
        Me.TabPage7.Controls.Add(Me.Label33)
        Me.TabPage7.Controls.Add(Me.Label34)
        Me.TabPage7.Controls.Add(Me.Label35)
        Me.TabPage7.Controls.Add(Me.Label36)
        Me.TabPage7.Controls.Add(Me.Label37)
        Me.TabPage7.Controls.Add(Me.Label38)
        Me.TabPage7.Controls.Add(Me.Label355)
        Me.TabPage7.Location = New System.Drawing.Point(4, 27)
        Me.TabPage7.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1321, 827)
        Me.TabPage7.TabIndex = 7
        Me.TabPage7.Text = "ITR-5 Gen. Info."
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.blink
        Me.PictureBox1.Location = New System.Drawing.Point(28, 724)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(31, 18)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 522
        Me.PictureBox1.TabStop = False
        '
        'txtMSMERegistrationNo
        '
        Me.txtMSMERegistrationNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMSMERegistrationNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMSMERegistrationNo.Location = New System.Drawing.Point(939, 719)
        Me.txtMSMERegistrationNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMSMERegistrationNo.MaxLength = 50
        Me.txtMSMERegistrationNo.Name = "txtMSMERegistrationNo"
        Me.txtMSMERegistrationNo.ReadOnly = True
        Me.txtMSMERegistrationNo.Size = New System.Drawing.Size(306, 23)
        Me.txtMSMERegistrationNo.TabIndex = 521
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Maroon
        Me.Label39.Location = New System.Drawing.Point(511, 719)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(414, 41)
        Me.Label39.TabIndex = 520
        Me.Label39.Text = "If yes, please provide registration number al lotted as per MSMED Act, 2006"
        '
        'cboMSMEFlag
        '
        Me.cboMSMEFlag.DropDownWidth = 58
        Me.cboMSMEFlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMSMEFlag.FormattingEnabled = True
        Me.cboMSMEFlag.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboMSMEFlag.Location = New System.Drawing.Point(386, 723)
        Me.cboMSMEFlag.Margin = New System.Windows.Forms.Padding(4)
        Me.cboMSMEFlag.Name = "cboMSMEFlag"
        Me.cboMSMEFlag.Size = New System.Drawing.Size(102, 25)
        Me.cboMSMEFlag.TabIndex = 519
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Maroon
        Me.Label40.Location = New System.Drawing.Point(64, 726)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(311, 20)
        Me.Label40.TabIndex = 518
        Me.Label40.Text = "Whether you are recognized as MSME? "
        '
        'btnITR5Info
        '
        Me.btnITR5Info.BackColor = System.Drawing.Color.Transparent
        Me.btnITR5Info.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnITR5Info.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnITR5Info.Location = New System.Drawing.Point(551, 771)
        Me.btnITR5Info.Margin = New System.Windows.Forms.Padding(4)
        Me.btnITR5Info.Name = "btnITR5Info"
        Me.btnITR5Info.Size = New System.Drawing.Size(128, 33)
        Me.btnITR5Info.TabIndex = 517
        Me.btnITR5Info.Text = "&Save"
        Me.btnITR5Info.UseVisualStyleBackColor = False
        '
        'txtCertificationNumber
        '
        Me.txtCertificationNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCertificationNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCertificationNumber.Location = New System.Drawing.Point(939, 686)
        Me.txtCertificationNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCertificationNumber.MaxLength = 15
        Me.txtCertificationNumber.Name = "txtCertificationNumber"
        Me.txtCertificationNumber.ReadOnly = True
        Me.txtCertificationNumber.Size = New System.Drawing.Size(306, 23)
        Me.txtCertificationNumber.TabIndex = 516
        '
        'Label421
        '
        Me.Label421.AutoSize = True
        Me.Label421.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label421.ForeColor = System.Drawing.Color.Maroon
        Me.Label421.Location = New System.Drawing.Point(800, 691)
        Me.Label421.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label421.Name = "Label421"
        Me.Label421.Size = New System.Drawing.Size(125, 20)
        Me.Label421.TabIndex = 515
        Me.Label421.Text = "Certification No"
        '
        'cboInterMinisterialCertFlag
        '
        Me.cboInterMinisterialCertFlag.DropDownWidth = 58
        Me.cboInterMinisterialCertFlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboInterMinisterialCertFlag.FormattingEnabled = True
        Me.cboInterMinisterialCertFlag.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboInterMinisterialCertFlag.Location = New System.Drawing.Point(628, 690)
        Me.cboInterMinisterialCertFlag.Margin = New System.Windows.Forms.Padding(4)
        Me.cboInterMinisterialCertFlag.Name = "cboInterMinisterialCertFlag"
        Me.cboInterMinisterialCertFlag.Size = New System.Drawing.Size(71, 25)
        Me.cboInterMinisterialCertFlag.TabIndex = 514
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Maroon
        Me.Label28.Location = New System.Drawing.Point(29, 691)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(575, 20)
        Me.Label28.TabIndex = 513
        Me.Label28.Text = "Whether certificate from inter-ministerial board for certification is received? "
        '
        'txtRecgnNumAllottedByDPIIT
        '
        Me.txtRecgnNumAllottedByDPIIT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRecgnNumAllottedByDPIIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecgnNumAllottedByDPIIT.Location = New System.Drawing.Point(1033, 641)
    End Sub
End Class
