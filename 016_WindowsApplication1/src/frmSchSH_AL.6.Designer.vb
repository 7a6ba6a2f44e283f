Partial Class frmSchSH_AL
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()


        Dim NamedStyle13 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color379", "DataAreaDefault")
        Dim NamedStyle14 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text443", "DataAreaDefault")
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle15 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text567")
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle16 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number650")
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType28 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType36 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType37 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType29 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType38 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType39 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType40 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType41 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType42 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType43 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType44 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle22 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle23 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType33 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle24 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType34 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle25 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType47 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType35 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType32 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType48 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType49 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType50 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType51 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType52 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType53 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle27 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle28 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle29 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType38 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle30 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType54 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType13 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType55 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType56 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType33 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType14 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType15 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType34 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType57 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle31 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle32 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType39 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle33 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType40 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle34 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType58 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType16 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType41 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType59 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType60 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType35 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType17 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType18 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType36 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType61 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label13.Size = New System.Drawing.Size(270, 23)
        Me.Label13.TabIndex = 340
        Me.Label13.Text = "D. Details of unlisted equity shares"
        '
        'sprDtlsUnListedEquitySharesUC
        '
        Me.sprDtlsUnListedEquitySharesUC.About = "3.0.2004.2005"
        Me.sprDtlsUnListedEquitySharesUC.AccessibleDescription = "sprDtlsUnListedEquitySharesUC, Sheet1, Row 0, Column 0, "
        Me.sprDtlsUnListedEquitySharesUC.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsUnListedEquitySharesUC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDtlsUnListedEquitySharesUC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDtlsUnListedEquitySharesUC.ContextMenuStrip = Me.mnuOption
        Me.sprDtlsUnListedEquitySharesUC.EditModeReplace = True
        Me.sprDtlsUnListedEquitySharesUC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDtlsUnListedEquitySharesUC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsUnListedEquitySharesUC.Location = New System.Drawing.Point(23, 612)
        Me.sprDtlsUnListedEquitySharesUC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDtlsUnListedEquitySharesUC.Name = "sprDtlsUnListedEquitySharesUC"
        NamedStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle13.Parent = "DataAreaDefault"
        TextCellType27.MaxLength = 60
        NamedStyle14.CellType = TextCellType27
        NamedStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle14.Parent = "DataAreaDefault"
        TextCellType28.MaxLength = 1000
        NamedStyle15.CellType = TextCellType28
        NamedStyle15.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle15.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType34.DecimalPlaces = 2
        NumberCellType34.DecimalSeparator = "."
        NumberCellType34.MaximumValue = 99999999999.99R
        NumberCellType34.MinimumValue = -9999999999.99R
        NumberCellType34.Separator = ","
        NamedStyle16.CellType = NumberCellType34
        NamedStyle16.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle16.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsUnListedEquitySharesUC.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle13, NamedStyle14, NamedStyle15, NamedStyle16})
        Me.sprDtlsUnListedEquitySharesUC.RetainSelectionBlock = False
        Me.sprDtlsUnListedEquitySharesUC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsUnListedEquitySharesUC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsUnListedEquitySharesUC_Sheet1})
        Me.sprDtlsUnListedEquitySharesUC.Size = New System.Drawing.Size(1189, 141)
        Me.sprDtlsUnListedEquitySharesUC.TabIndex = 339
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsUnListedEquitySharesUC.TextTipAppearance = TipAppearance5
        Me.sprDtlsUnListedEquitySharesUC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsUnListedEquitySharesUC.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprDtlsUnListedEquitySharesUC_Sheet1
        '
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Reset()
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnCount = 13
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.RowCount = 2
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.RowCount = 1
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Company Name"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(0, 2).ColumnSpan = 2
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Openaning Balance"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Director Identification Number (DIN)"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(0, 4).ColumnSpan = 5
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Shares acquired during the year "
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(0, 9).ColumnSpan = 2
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Shares transferred during the year"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(0, 11).ColumnSpan = 2
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Closing balance "
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "  "
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "  "
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "No of shares"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "Cost of aquisition"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "No of shares"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "Date of subscription  / purchase"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "Face value per share"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "Issue price per share (in case of fresh issue)"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "Purchase price per share (in case of purchase from existing shareholder) "
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "No. of shares"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "Sale considera tion "
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 11).Value = "No. of shares "
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 12).Value = "Cost of acquisition "
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.[Auto]
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Rows.Get(0).Height = 28.0!
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Rows.Get(1).Height = 62.0!
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.[Auto]
        TextCellType29.WordWrap = True
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(0).CellType = TextCellType29
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(0).Label = "  "
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(0).Width = 165.0!
        MaskCellType28.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType28.Mask = "UUUUU####U"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(1).CellType = MaskCellType28
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(1).Label = "  "
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(1).Width = 88.0!
        NumberCellType35.DecimalPlaces = 0
        NumberCellType35.MaximumValue = 99999999999999.0R
        NumberCellType35.MinimumValue = 0R
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(2).CellType = NumberCellType35
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(2).Label = "No of shares"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(2).Width = 62.0!
        NumberCellType36.DecimalPlaces = 0
        NumberCellType36.MaximumValue = 99999999999999.0R
        NumberCellType36.MinimumValue = 0R
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(3).CellType = NumberCellType36
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(3).Label = "Cost of aquisition"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(3).Width = 75.0!
        NumberCellType37.DecimalPlaces = 0
        NumberCellType37.MaximumValue = 99999999999999.0R
        NumberCellType37.MinimumValue = 0R
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(4).CellType = NumberCellType37
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(4).Label = "No of shares"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(4).Width = 49.0!
        MaskCellType29.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType29.Mask = "##/##/####"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(5).CellType = MaskCellType29
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(5).Label = "Date of subscription  / purchase"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(5).Width = 98.0!
        NumberCellType38.DecimalPlaces = 2
        NumberCellType38.MaximumValue = 99999999999999.0R
        NumberCellType38.MinimumValue = 0R
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(6).CellType = NumberCellType38
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(6).Label = "Face value per share"
        NumberCellType39.DecimalPlaces = 2
        NumberCellType39.MaximumValue = 99999999999999.0R
        NumberCellType39.MinimumValue = 0R
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(7).CellType = NumberCellType39
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(7).Label = "Issue price per share (in case of fresh issue)"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(7).Width = 111.0!
        NumberCellType40.DecimalPlaces = 2
        NumberCellType40.MaximumValue = 99999999999999.0R
        NumberCellType40.MinimumValue = 0R
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(8).CellType = NumberCellType40
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(8).Label = "Purchase price per share (in case of purchase from existing shareholder) "
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(8).Width = 134.0!
        NumberCellType41.DecimalPlaces = 0
        NumberCellType41.MaximumValue = 99999999999999.0R
        NumberCellType41.MinimumValue = 0R
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(9).CellType = NumberCellType41
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(9).Label = "No. of shares"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(9).Width = 53.0!
        NumberCellType42.DecimalPlaces = 2
        NumberCellType42.MaximumValue = 99999999999999.0R
        NumberCellType42.MinimumValue = 0R
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(10).CellType = NumberCellType42
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(10).Label = "Sale considera tion "
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(10).Width = 84.0!
        NumberCellType43.DecimalPlaces = 0
        NumberCellType43.MaximumValue = 99999999999999.0R
        NumberCellType43.MinimumValue = 0R
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(11).CellType = NumberCellType43
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(11).Label = "No. of shares "
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(11).Width = 53.0!
        NumberCellType44.DecimalPlaces = 2
        NumberCellType44.MaximumValue = 99999999999999.0R
        NumberCellType44.MinimumValue = 0R
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(12).CellType = NumberCellType44
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(12).Label = "Cost of acquisition "
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(12).Width = 73.0!
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.DefaultStyleName = "Text443"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Controls.Add(Me.Label43)
        Me.TabPage3.Controls.Add(Me.sprDtlsLiabilitiesSU)
        Me.TabPage3.Controls.Add(Me.Label42)
        Me.TabPage3.Controls.Add(Me.sprDtlsJewelleryAcquiredSU)
        Me.TabPage3.Controls.Add(Me.Label41)
        Me.TabPage3.Controls.Add(Me.sprDtlsArchaeologicalCollctSU)
        Me.TabPage3.Controls.Add(Me.sprDtlsVehiclestransportSU)
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.TabPage3.Controls.Add(Me.sprDtlsAcqustSharesSecuritiesSU)
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.TabPage3.Controls.Add(Me.sprDtlsCapitalContributionSU)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.sprDtlsBldLandNotResHouseSU)
        Me.TabPage3.Controls.Add(Me.sprDtlsBldLandResHouseSU)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.sprDtlsLoansAdvancesSU)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Location = New System.Drawing.Point(126, 4)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1235, 843)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Schedule AL-2"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(11, 1184)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label43.Size = New System.Drawing.Size(867, 23)
        Me.Label43.TabIndex = 362
        Me.Label43.Text = "I.  Details of liabilities,  Details of loans, deposits and advances taken from a" & _
            " person other than financial institution"
        '
        'sprDtlsLiabilitiesSU
        '
        Me.sprDtlsLiabilitiesSU.About = "3.0.2004.2005"
        Me.sprDtlsLiabilitiesSU.AccessibleDescription = "sprDtlsLiabilitiesSU, Sheet1, Row 0, Column 0, "
        Me.sprDtlsLiabilitiesSU.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsLiabilitiesSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDtlsLiabilitiesSU.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDtlsLiabilitiesSU.ContextMenuStrip = Me.mnuOption
        Me.sprDtlsLiabilitiesSU.EditModeReplace = True
        Me.sprDtlsLiabilitiesSU.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsLiabilitiesSU.Location = New System.Drawing.Point(11, 1221)
        Me.sprDtlsLiabilitiesSU.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDtlsLiabilitiesSU.Name = "sprDtlsLiabilitiesSU"
        NamedStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle22.Parent = "DataAreaDefault"
        NamedStyle23.BackColor = System.Drawing.Color.White
        TextCellType33.MaxLength = 60
        NamedStyle23.CellType = TextCellType33
        NamedStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle23.Parent = "DataAreaDefault"
        TextCellType34.MaxLength = 60
        NamedStyle24.CellType = TextCellType34
        NamedStyle24.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle24.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType47.DecimalPlaces = 0
        NumberCellType47.DecimalSeparator = "."
        NumberCellType47.MaximumValue = 999999999999.0R
        NumberCellType47.MinimumValue = 0R
        NumberCellType47.Separator = ","
        NamedStyle25.CellType = NumberCellType47
        NamedStyle25.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle25.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsLiabilitiesSU.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle22, NamedStyle23, NamedStyle24, NamedStyle25})
        Me.sprDtlsLiabilitiesSU.RetainSelectionBlock = False
        Me.sprDtlsLiabilitiesSU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsLiabilitiesSU.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsLiabilitiesSU_Sheet1})
        Me.sprDtlsLiabilitiesSU.Size = New System.Drawing.Size(1178, 103)
        Me.sprDtlsLiabilitiesSU.TabIndex = 361
        Me.sprDtlsLiabilitiesSU.TabStripRatio = 0.6R
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsLiabilitiesSU.TextTipAppearance = TipAppearance6
        Me.sprDtlsLiabilitiesSU.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsLiabilitiesSU.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprDtlsLiabilitiesSU_Sheet1
        '
        Me.sprDtlsLiabilitiesSU_Sheet1.Reset()
        Me.sprDtlsLiabilitiesSU_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprDtlsLiabilitiesSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDtlsLiabilitiesSU_Sheet1.ColumnCount = 8
        Me.sprDtlsLiabilitiesSU_Sheet1.RowCount = 2
        Me.sprDtlsLiabilitiesSU_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the person"
        Me.sprDtlsLiabilitiesSU_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.sprDtlsLiabilitiesSU_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Opening Balance"
        Me.sprDtlsLiabilitiesSU_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount received"
        Me.sprDtlsLiabilitiesSU_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount paid"
        Me.sprDtlsLiabilitiesSU_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Interest credited if any"
        Me.sprDtlsLiabilitiesSU_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Closing balance"
        Me.sprDtlsLiabilitiesSU_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Rate of interest (%)"
        Me.sprDtlsLiabilitiesSU_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.[Auto]
        Me.sprDtlsLiabilitiesSU_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsLiabilitiesSU_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsLiabilitiesSU_Sheet1.ColumnHeader.Rows.Get(0).Height = 39.0!
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.[Auto]
        TextCellType35.WordWrap = True
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(0).CellType = TextCellType35
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(0).Label = "Name of the person"
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(0).Width = 145.0!
        MaskCellType32.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType32.Mask = "UUUUU####U"
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(1).CellType = MaskCellType32
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(1).Label = "PAN"
        NumberCellType48.DecimalPlaces = 0
        NumberCellType48.MaximumValue = 99999999999999.0R
        NumberCellType48.MinimumValue = 0R
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(2).CellType = NumberCellType48
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(2).Label = "Opening Balance"
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(2).Width = 185.0!
        NumberCellType49.DecimalPlaces = 0
        NumberCellType49.MaximumValue = 99999999999999.0R
        NumberCellType49.MinimumValue = 0R
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(3).CellType = NumberCellType49
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(3).Label = "Amount received"
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(3).Width = 132.0!
        NumberCellType50.DecimalPlaces = 0
        NumberCellType50.MaximumValue = 99999999999999.0R
        NumberCellType50.MinimumValue = 0R
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(4).CellType = NumberCellType50
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(4).Label = "Amount paid"
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(4).Width = 124.0!
        NumberCellType51.DecimalPlaces = 0
        NumberCellType51.MaximumValue = 99999999999999.0R
        NumberCellType51.MinimumValue = -10000000.0R
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(5).CellType = NumberCellType51
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(5).Label = "Interest credited if any"
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(5).Width = 164.0!
        NumberCellType52.DecimalPlaces = 0
        NumberCellType52.MaximumValue = 99999999999999.0R
        NumberCellType52.MinimumValue = 0R
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(6).CellType = NumberCellType52
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(6).Label = "Closing balance"
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(6).Width = 129.0!
        NumberCellType53.DecimalPlaces = 2
        NumberCellType53.MaximumValue = 100.0R
        NumberCellType53.MinimumValue = 0R
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(7).CellType = NumberCellType53
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(7).Label = "Rate of interest (%)"
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(7).Width = 103.0!
        Me.sprDtlsLiabilitiesSU_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsLiabilitiesSU_Sheet1.Protect = False
        Me.sprDtlsLiabilitiesSU_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDtlsLiabilitiesSU_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprDtlsLiabilitiesSU_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsLiabilitiesSU_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDtlsLiabilitiesSU_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsLiabilitiesSU_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDtlsLiabilitiesSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(8, 1051)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label42.Size = New System.Drawing.Size(968, 23)
        Me.Label42.TabIndex = 360
        Me.Label42.Text = "H.  Details of archaeological collections, drawings, paintings, sculptures, any " & _
            "work of art or bullion acquired since incorporation"
        '
        'sprDtlsJewelleryAcquiredSU
        '
        Me.sprDtlsJewelleryAcquiredSU.About = "3.0.2004.2005"
        Me.sprDtlsJewelleryAcquiredSU.AccessibleDescription = "sprDtlsJewelleryAcquiredSU, Sheet1, Row 0, Column 0, "
        Me.sprDtlsJewelleryAcquiredSU.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsJewelleryAcquiredSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDtlsJewelleryAcquiredSU.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDtlsJewelleryAcquiredSU.ContextMenuStrip = Me.mnuOption
        Me.sprDtlsJewelleryAcquiredSU.EditModeReplace = True
        Me.sprDtlsJewelleryAcquiredSU.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsJewelleryAcquiredSU.Location = New System.Drawing.Point(12, 939)
        Me.sprDtlsJewelleryAcquiredSU.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDtlsJewelleryAcquiredSU.Name = "sprDtlsJewelleryAcquiredSU"
        NamedStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle27.Parent = "DataAreaDefault"
        NamedStyle28.BackColor = System.Drawing.Color.White
        TextCellType37.MaxLength = 60
        NamedStyle28.CellType = TextCellType37
        NamedStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle28.Parent = "DataAreaDefault"
        TextCellType38.MaxLength = 60
        NamedStyle29.CellType = TextCellType38
        NamedStyle29.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle29.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType54.DecimalPlaces = 0
        NumberCellType54.DecimalSeparator = "."
        NumberCellType54.MaximumValue = 999999999999.0R
        NumberCellType54.MinimumValue = 0R
        NumberCellType54.Separator = ","
        NamedStyle30.CellType = NumberCellType54
        NamedStyle30.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle30.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsJewelleryAcquiredSU.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle27, NamedStyle28, NamedStyle29, NamedStyle30})
        Me.sprDtlsJewelleryAcquiredSU.RetainSelectionBlock = False
        Me.sprDtlsJewelleryAcquiredSU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsJewelleryAcquiredSU.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsJewelleryAcquiredSU_Sheet1})
        Me.sprDtlsJewelleryAcquiredSU.Size = New System.Drawing.Size(1178, 103)
        Me.sprDtlsJewelleryAcquiredSU.TabIndex = 359
        Me.sprDtlsJewelleryAcquiredSU.TabStripRatio = 0.6R
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsJewelleryAcquiredSU.TextTipAppearance = TipAppearance7
        Me.sprDtlsJewelleryAcquiredSU.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsJewelleryAcquiredSU.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprDtlsJewelleryAcquiredSU_Sheet1
        '
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Reset()
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.ColumnCount = 8
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.RowCount = 2
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Particulars of asset"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Quantity"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Cost of acquisition"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Date of acquisition"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Purpose for which used"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Whether transferred"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "If Yes date of transfer"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Closing balance as at the end of the previous year, if any"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.[Auto]
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.ColumnHeader.Rows.Get(0).Height = 39.0!
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.[Auto]
        ComboBoxCellType13.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType13.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType13.ItemData = New String() {"GJ", "SJ", "PJ", "DJ", "OMJ", "OSJ", ""}
        ComboBoxCellType13.Items = New String() {"Gold Jewellery", "Silver Jewellery", "Platinum Jewellery", "Diamond Jewellery", "Other precious metal Jewellery", "Other precious stone Jewellery"}
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(0).CellType = ComboBoxCellType13
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(0).Label = "Particulars of asset"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(0).Width = 145.0!
        NumberCellType55.DecimalPlaces = 0
        NumberCellType55.MaximumValue = 99999999999999.0R
        NumberCellType55.MinimumValue = 0R
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(1).CellType = NumberCellType55
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(1).Label = "Quantity"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(1).Width = 185.0!
        NumberCellType56.DecimalPlaces = 0
        NumberCellType56.MaximumValue = 99999999999999.0R
        NumberCellType56.MinimumValue = 0R
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(2).CellType = NumberCellType56
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(2).Label = "Cost of acquisition"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(2).Width = 132.0!
        MaskCellType33.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType33.Mask = "##/##/####"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(3).CellType = MaskCellType33
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(3).Label = "Date of acquisition"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(3).Width = 124.0!
        ComboBoxCellType14.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType14.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType14.ItemData = New String() {"ST", "IN"}
        ComboBoxCellType14.Items = New String() {"Stock in trade", "Investment"}
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(4).CellType = ComboBoxCellType14
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(4).Label = "Purpose for which used"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(4).Width = 164.0!
        ComboBoxCellType15.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType15.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType15.ItemData = New String() {"Y", "N"}
        ComboBoxCellType15.Items = New String() {"Yes", "No"}
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(5).CellType = ComboBoxCellType15
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(5).Label = "Whether transferred"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(5).Width = 129.0!
        MaskCellType34.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType34.Mask = "##/##/####"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(6).CellType = MaskCellType34
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(6).Label = "If Yes date of transfer"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(6).Width = 103.0!
        NumberCellType57.DecimalPlaces = 0
        NumberCellType57.MaximumValue = 99999999999999.0R
        NumberCellType57.MinimumValue = 0R
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(7).CellType = NumberCellType57
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(7).Label = "Closing balance as at the end of the previous year, if any"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(7).Width = 194.0!
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Protect = False
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(8, 913)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label41.Size = New System.Drawing.Size(402, 23)
        Me.Label41.TabIndex = 358
        Me.Label41.Text = "G.  Details of Jewellery acquired since incorporation"
        '
        'sprDtlsArchaeologicalCollctSU
        '
        Me.sprDtlsArchaeologicalCollctSU.About = "3.0.2004.2005"
        Me.sprDtlsArchaeologicalCollctSU.AccessibleDescription = "sprDtlsArchaeologicalCollctSU, Sheet1, Row 0, Column 0, "
        Me.sprDtlsArchaeologicalCollctSU.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsArchaeologicalCollctSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDtlsArchaeologicalCollctSU.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDtlsArchaeologicalCollctSU.ContextMenuStrip = Me.mnuOption
        Me.sprDtlsArchaeologicalCollctSU.EditModeReplace = True
        Me.sprDtlsArchaeologicalCollctSU.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsArchaeologicalCollctSU.Location = New System.Drawing.Point(12, 1078)
        Me.sprDtlsArchaeologicalCollctSU.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDtlsArchaeologicalCollctSU.Name = "sprDtlsArchaeologicalCollctSU"
        NamedStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle31.Parent = "DataAreaDefault"
        NamedStyle32.BackColor = System.Drawing.Color.White
        TextCellType39.MaxLength = 60
        NamedStyle32.CellType = TextCellType39
        NamedStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle32.Parent = "DataAreaDefault"
        TextCellType40.MaxLength = 60
        NamedStyle33.CellType = TextCellType40
        NamedStyle33.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle33.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType58.DecimalPlaces = 0
        NumberCellType58.DecimalSeparator = "."
        NumberCellType58.MaximumValue = 999999999999.0R
        NumberCellType58.MinimumValue = 0R
        NumberCellType58.Separator = ","
        NamedStyle34.CellType = NumberCellType58
        NamedStyle34.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle34.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsArchaeologicalCollctSU.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle31, NamedStyle32, NamedStyle33, NamedStyle34})
        Me.sprDtlsArchaeologicalCollctSU.RetainSelectionBlock = False
        Me.sprDtlsArchaeologicalCollctSU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsArchaeologicalCollctSU.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsArchaeologicalCollctSU_Sheet1})
        Me.sprDtlsArchaeologicalCollctSU.Size = New System.Drawing.Size(1178, 103)
        Me.sprDtlsArchaeologicalCollctSU.TabIndex = 357
        Me.sprDtlsArchaeologicalCollctSU.TabStripRatio = 0.6R
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsArchaeologicalCollctSU.TextTipAppearance = TipAppearance8
        Me.sprDtlsArchaeologicalCollctSU.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsArchaeologicalCollctSU.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprDtlsArchaeologicalCollctSU_Sheet1
        '
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Reset()
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.ColumnCount = 9
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.RowCount = 2
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Particulars of asset"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Others"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Quantity"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Cost of acquisition"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Date of acquisition"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Purpose for which used"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Whether transferred"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "If Yes date of transfer"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Closing balance as at the end of the previous year, if any"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.[Auto]
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.ColumnHeader.Rows.Get(0).Height = 39.0!
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.[Auto]
        ComboBoxCellType16.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType16.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType16.ItemData = New String() {"AC", "DR", "PA", "WA", "BN", "OT"}
        ComboBoxCellType16.Items = New String() {"Archaeological Collections", "Drawings", "PaintingsSC - Sculptures", "Work of Art", "Bullion", "Others"}
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(0).CellType = ComboBoxCellType16
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(0).Label = "Particulars of asset"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(0).Width = 145.0!
        TextCellType41.WordWrap = True
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(1).CellType = TextCellType41
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(1).Label = "Others"
        NumberCellType59.DecimalPlaces = 0
        NumberCellType59.MaximumValue = 99999999999999.0R
        NumberCellType59.MinimumValue = 0R
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(2).CellType = NumberCellType59
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(2).Label = "Quantity"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(2).Width = 185.0!
        NumberCellType60.DecimalPlaces = 0
        NumberCellType60.MaximumValue = 99999999999999.0R
        NumberCellType60.MinimumValue = 0R
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(3).CellType = NumberCellType60
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(3).Label = "Cost of acquisition"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(3).Width = 132.0!
        MaskCellType35.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType35.Mask = "##/##/####"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(4).CellType = MaskCellType35
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(4).Label = "Date of acquisition"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(4).Width = 124.0!
        ComboBoxCellType17.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType17.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType17.ItemData = New String() {"ST", "IN"}
        ComboBoxCellType17.Items = New String() {"Stock in trade", "Investment"}
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(5).CellType = ComboBoxCellType17
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(5).Label = "Purpose for which used"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(5).Width = 164.0!
        ComboBoxCellType18.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType18.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType18.ItemData = New String() {"Y", "N"}
        ComboBoxCellType18.Items = New String() {"Yes", "No"}
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(6).CellType = ComboBoxCellType18
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(6).Label = "Whether transferred"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(6).Width = 129.0!
        MaskCellType36.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType36.Mask = "##/##/####"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(7).CellType = MaskCellType36
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(7).Label = "If Yes date of transfer"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(7).Width = 103.0!
        NumberCellType61.DecimalPlaces = 0
        NumberCellType61.MaximumValue = 99999999999999.0R
        NumberCellType61.MinimumValue = 0R
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(8).CellType = NumberCellType61
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(8).Label = "Closing balance as at the end of the previous year, if any"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(8).Width = 188.0!
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Protect = False
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprDtlsVehiclestransportSU
        '
        Me.sprDtlsVehiclestransportSU.About = "3.0.2004.2005"
    End Sub

End Class
