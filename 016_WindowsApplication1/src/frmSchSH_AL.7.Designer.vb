Partial Class frmSchSH_AL
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim Color343 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim Text407 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType102 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Text519 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType103 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Number591 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType41 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType10 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType104 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType105 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType42 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType49 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType12 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType50 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim Color3431 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim Text4071 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType106 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Text5191 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType107 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Number5911 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType43 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType108 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType51 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType13 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType109 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType44 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType45 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType52 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType14 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType53 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType46 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim Color3432 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim Text4072 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType110 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Text5192 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType111 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Number5912 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType47 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType112 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType54 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType55 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType48 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType49 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType50 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType51 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim Color3433 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim Text4073 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType113 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Text5193 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType114 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Number5913 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType52 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType115 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType116 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType56 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType53 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType15 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType16 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType57 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim Color3434 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim Text4074 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType117 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Text5194 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType118 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Number5914 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType54 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType119 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType120 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        '
        'sprDtlsVehiclestransportSU
        '
        Me.sprDtlsVehiclestransportSU.AccessibleDescription = "sprDtlsVehiclestransportSU, Sheet1, Row 0, Column 0, "
        Me.sprDtlsVehiclestransportSU.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsVehiclestransportSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDtlsVehiclestransportSU.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDtlsVehiclestransportSU.ContextMenuStrip = Me.mnuOption
        Me.sprDtlsVehiclestransportSU.EditModeReplace = True
        Me.sprDtlsVehiclestransportSU.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsVehiclestransportSU.Location = New System.Drawing.Point(12, 806)
        Me.sprDtlsVehiclestransportSU.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDtlsVehiclestransportSU.Name = "sprDtlsVehiclestransportSU"
        Color343.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Color343.Parent = "DataAreaDefault"
        Text407.BackColor = System.Drawing.Color.White
        TextCellType102.MaxLength = 60
        Text407.CellType = TextCellType102
        Text407.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Text407.Parent = "DataAreaDefault"
        TextCellType103.MaxLength = 60
        Text519.CellType = TextCellType103
        Text519.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Text519.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType41.DecimalPlaces = 0
        NumberCellType41.DecimalSeparator = "."
        NumberCellType41.MaximumValue = 999999999999.0R
        NumberCellType41.MinimumValue = 0R
        NumberCellType41.Separator = ","
        Number591.CellType = NumberCellType41
        Number591.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Number591.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsVehiclestransportSU.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {Color343, Text407, Text519, Number591})
        Me.sprDtlsVehiclestransportSU.RetainSelectionBlock = False
        Me.sprDtlsVehiclestransportSU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsVehiclestransportSU.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsVehiclestransportSU_Sheet1})
        Me.sprDtlsVehiclestransportSU.Size = New System.Drawing.Size(1178, 103)
        Me.sprDtlsVehiclestransportSU.TabIndex = 356
        Me.sprDtlsVehiclestransportSU.TabStripRatio = 0.6R
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsVehiclestransportSU.TextTipAppearance = TipAppearance4
        Me.sprDtlsVehiclestransportSU.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsVehiclestransportSU.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprDtlsVehiclestransportSU_Sheet1
        '
        Me.sprDtlsVehiclestransportSU_Sheet1.Reset()
        Me.sprDtlsVehiclestransportSU_Sheet1.SheetName = "Sheet1"
        Me.sprDtlsVehiclestransportSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'sprDtlsVehiclestransportSU_Sheet1
        '
        Me.sprDtlsVehiclestransportSU_Sheet1.ColumnCount = 8
        Me.sprDtlsVehiclestransportSU_Sheet1.RowCount = 2
        Me.sprDtlsVehiclestransportSU_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Particulars of asset"
        Me.sprDtlsVehiclestransportSU_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Others"
        Me.sprDtlsVehiclestransportSU_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Registration number of vehicle"
        Me.sprDtlsVehiclestransportSU_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Cost of acquisition"
        Me.sprDtlsVehiclestransportSU_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Date of acquisition"
        Me.sprDtlsVehiclestransportSU_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Purpose for which used"
        Me.sprDtlsVehiclestransportSU_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Whether transferred"
        Me.sprDtlsVehiclestransportSU_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "If Yes date of transfer"
        Me.sprDtlsVehiclestransportSU_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDtlsVehiclestransportSU_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsVehiclestransportSU_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsVehiclestransportSU_Sheet1.ColumnHeader.Rows.Get(0).Height = 39.0!
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        ComboBoxCellType10.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType10.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType10.ItemData = New String() {"M", "A", "Y", "O"}
        ComboBoxCellType10.Items = New String() {"Motor Vehicle", "Aircraft", "Yacht", "Others"}
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(0).CellType = ComboBoxCellType10
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(0).Label = "Particulars of asset"
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(0).Width = 145.0!
        TextCellType104.WordWrap = True
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(1).CellType = TextCellType104
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(1).Label = "Others"
        TextCellType105.WordWrap = True
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(2).CellType = TextCellType105
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(2).Label = "Registration number of vehicle"
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(2).Width = 185.0!
        NumberCellType42.DecimalPlaces = 0
        NumberCellType42.MaximumValue = 99999999999999.0R
        NumberCellType42.MinimumValue = 0R
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(3).CellType = NumberCellType42
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(3).Label = "Cost of acquisition"
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(3).Width = 132.0!
        MaskCellType49.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType49.Mask = "##/##/####"
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(4).CellType = MaskCellType49
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(4).Label = "Date of acquisition"
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(4).Width = 108.0!
        ComboBoxCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType11.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType11.ItemData = New String() {"OU", "EU", "DU", "ST", "IN", "RE", "LE", "BO"}
        ComboBoxCellType11.Items = New String() {"Own Business Use", "Employees Use", "Directors Use", "Stock in trade", "Investment", "Renting", "Leasing", "Persons who were beneficial owners of shares holding not less than 10% of the voting power at " & _
            "any time of the previous year"}
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(5).CellType = ComboBoxCellType11
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(5).Label = "Purpose for which used"
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(5).Width = 164.0!
        ComboBoxCellType12.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType12.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType12.ItemData = New String() {"Y", "N"}
        ComboBoxCellType12.Items = New String() {"Yes", "No"}
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(6).CellType = ComboBoxCellType12
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(6).Label = "Whether transferred"
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(6).Width = 129.0!
        MaskCellType50.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType50.Mask = "##/##/####"
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(7).CellType = MaskCellType50
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(7).Label = "If Yes date of transfer"
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(7).Width = 103.0!
        Me.sprDtlsVehiclestransportSU_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsVehiclestransportSU_Sheet1.Protect = False
        Me.sprDtlsVehiclestransportSU_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDtlsVehiclestransportSU_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprDtlsVehiclestransportSU_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsVehiclestransportSU_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDtlsVehiclestransportSU_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsVehiclestransportSU_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDtlsVehiclestransportSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(8, 778)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label40.Size = New System.Drawing.Size(1125, 23)
        Me.Label40.TabIndex = 355
        Me.Label40.Text = "F.  Details of motor vehicle, aircraft, yacht or other mode of transport, the ac" & _
    "tual cost of which exceeds ten lakh rupees acquired since incorporation"
        '
        'sprDtlsAcqustSharesSecuritiesSU
        '
        Me.sprDtlsAcqustSharesSecuritiesSU.About = "3.0.2004.2005"
        Me.sprDtlsAcqustSharesSecuritiesSU.AccessibleDescription = "sprDtlsAcqustSharesSecuritiesSU, Sheet1, Row 0, Column 0, "
        Me.sprDtlsAcqustSharesSecuritiesSU.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsAcqustSharesSecuritiesSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDtlsAcqustSharesSecuritiesSU.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDtlsAcqustSharesSecuritiesSU.ContextMenuStrip = Me.mnuOption
        Me.sprDtlsAcqustSharesSecuritiesSU.EditModeReplace = True
        Me.sprDtlsAcqustSharesSecuritiesSU.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsAcqustSharesSecuritiesSU.Location = New System.Drawing.Point(11, 672)
        Me.sprDtlsAcqustSharesSecuritiesSU.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDtlsAcqustSharesSecuritiesSU.Name = "sprDtlsAcqustSharesSecuritiesSU"
        Color3431.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Color3431.Parent = "DataAreaDefault"
        Text4071.BackColor = System.Drawing.Color.White
        TextCellType106.MaxLength = 60
        Text4071.CellType = TextCellType106
        Text4071.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Text4071.Parent = "DataAreaDefault"
        TextCellType107.MaxLength = 60
        Text5191.CellType = TextCellType107
        Text5191.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Text5191.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType43.DecimalPlaces = 0
        NumberCellType43.DecimalSeparator = "."
        NumberCellType43.MaximumValue = 999999999999.0R
        NumberCellType43.MinimumValue = 0R
        NumberCellType43.Separator = ","
        Number5911.CellType = NumberCellType43
        Number5911.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Number5911.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsAcqustSharesSecuritiesSU.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {Color3431, Text4071, Text5191, Number5911})
        Me.sprDtlsAcqustSharesSecuritiesSU.RetainSelectionBlock = False
        Me.sprDtlsAcqustSharesSecuritiesSU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsAcqustSharesSecuritiesSU.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1})
        Me.sprDtlsAcqustSharesSecuritiesSU.Size = New System.Drawing.Size(1178, 103)
        Me.sprDtlsAcqustSharesSecuritiesSU.TabIndex = 354
        Me.sprDtlsAcqustSharesSecuritiesSU.TabStripRatio = 0.6R
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsAcqustSharesSecuritiesSU.TextTipAppearance = TipAppearance5
        Me.sprDtlsAcqustSharesSecuritiesSU.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsAcqustSharesSecuritiesSU.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprDtlsAcqustSharesSecuritiesSU_Sheet1
        '
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Reset()
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.SheetName = "Sheet1"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'sprDtlsAcqustSharesSecuritiesSU_Sheet1
        '
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.ColumnCount = 10
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.RowCount = 2
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of entity"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Type of shares/securities"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Others"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Number of shares/securities acquired"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Cost of acquisition"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Date of acquisition"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Whether transferred"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "If yes, Date of Transfer"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "If Yes date of transfer" & Global.Microsoft.VisualBasic.ChrW(9) & "Closing balance as" & _
    " at the end of the previous year, if any"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.ColumnHeader.Rows.Get(0).Height = 61.0!
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        TextCellType108.WordWrap = True
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(0).CellType = TextCellType108
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(0).Label = "Name of entity"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(0).Width = 145.0!
        MaskCellType51.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType51.Mask = "UUUUU####U"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(1).CellType = MaskCellType51
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(1).Label = "PAN"
        ComboBoxCellType13.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType13.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType13.ItemData = New String() {"BN", "DB", "DE", "ES", "PS", "BS", "OT"}
        ComboBoxCellType13.Items = New String() {"Bonds", "Debentures", "Derivatives", "Equity Shares", "Preference Shares", "Bonus Shares", "Others"}
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(2).CellType = ComboBoxCellType13
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(2).Label = "Type of shares/securities"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(2).Width = 185.0!
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(3).CellType = TextCellType109
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(3).Label = "Others"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(3).Width = 132.0!
        NumberCellType44.DecimalPlaces = 0
        NumberCellType44.MaximumValue = 100000000000.0R
        NumberCellType44.MinimumValue = 0R
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(4).CellType = NumberCellType44
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(4).Label = "Number of shares/securities acquired"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(4).Width = 167.0!
        NumberCellType45.DecimalPlaces = 2
        NumberCellType45.MaximumValue = 999999999999.99R
        NumberCellType45.MinimumValue = 0R
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(5).CellType = NumberCellType45
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(5).Label = "Cost of acquisition"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(5).Width = 164.0!
        MaskCellType52.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType52.Mask = "##/##/####"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(6).CellType = MaskCellType52
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(6).Label = "Date of acquisition"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(6).Width = 129.0!
        ComboBoxCellType14.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType14.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType14.ItemData = New String() {"Y", "N"}
        ComboBoxCellType14.Items = New String() {"Yes", "No"}
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(7).CellType = ComboBoxCellType14
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(7).Label = "Whether transferred"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(7).Width = 80.0!
        MaskCellType53.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType53.Mask = "##/##/####"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(8).CellType = MaskCellType53
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(8).Label = "If yes, Date of Transfer"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(8).Width = 87.0!
        NumberCellType46.DecimalPlaces = 0
        NumberCellType46.MaximumValue = 99999999999999.0R
        NumberCellType46.MinimumValue = 0R
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(9).CellType = NumberCellType46
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(9).Label = "If Yes date of transfer" & Global.Microsoft.VisualBasic.ChrW(9) & "Closing balance as" & _
    " at the end of the previous year, if any"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Columns.Get(9).Width = 201.0!
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.Protect = False
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(8, 645)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label39.Size = New System.Drawing.Size(378, 23)
        Me.Label39.TabIndex = 353
        Me.Label39.Text = "E.  Details of acquisition of shares and securities"
        '
        'sprDtlsCapitalContributionSU
        '
        Me.sprDtlsCapitalContributionSU.About = "3.0.2004.2005"
        Me.sprDtlsCapitalContributionSU.AccessibleDescription = "sprDtlsCapitalContributionSU, Sheet1, Row 0, Column 0, "
        Me.sprDtlsCapitalContributionSU.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsCapitalContributionSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDtlsCapitalContributionSU.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDtlsCapitalContributionSU.ContextMenuStrip = Me.mnuOption
        Me.sprDtlsCapitalContributionSU.EditModeReplace = True
        Me.sprDtlsCapitalContributionSU.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsCapitalContributionSU.Location = New System.Drawing.Point(4, 538)
        Me.sprDtlsCapitalContributionSU.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDtlsCapitalContributionSU.Name = "sprDtlsCapitalContributionSU"
        Color3432.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Color3432.Parent = "DataAreaDefault"
        Text4072.BackColor = System.Drawing.Color.White
        TextCellType110.MaxLength = 60
        Text4072.CellType = TextCellType110
        Text4072.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Text4072.Parent = "DataAreaDefault"
        TextCellType111.MaxLength = 60
        Text5192.CellType = TextCellType111
        Text5192.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Text5192.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType47.DecimalPlaces = 0
        NumberCellType47.DecimalSeparator = "."
        NumberCellType47.MaximumValue = 999999999999.0R
        NumberCellType47.MinimumValue = 0R
        NumberCellType47.Separator = ","
        Number5912.CellType = NumberCellType47
        Number5912.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Number5912.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsCapitalContributionSU.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {Color3432, Text4072, Text5192, Number5912})
        Me.sprDtlsCapitalContributionSU.RetainSelectionBlock = False
        Me.sprDtlsCapitalContributionSU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsCapitalContributionSU.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsCapitalContributionSU_Sheet1})
        Me.sprDtlsCapitalContributionSU.Size = New System.Drawing.Size(1178, 103)
        Me.sprDtlsCapitalContributionSU.TabIndex = 352
        Me.sprDtlsCapitalContributionSU.TabStripRatio = 0.6R
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsCapitalContributionSU.TextTipAppearance = TipAppearance6
        Me.sprDtlsCapitalContributionSU.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsCapitalContributionSU.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprDtlsCapitalContributionSU_Sheet1
        '
        Me.sprDtlsCapitalContributionSU_Sheet1.Reset()
        Me.sprDtlsCapitalContributionSU_Sheet1.SheetName = "Sheet1"
        Me.sprDtlsCapitalContributionSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'sprDtlsCapitalContributionSU_Sheet1
        '
        Me.sprDtlsCapitalContributionSU_Sheet1.ColumnCount = 7
        Me.sprDtlsCapitalContributionSU_Sheet1.RowCount = 2
        Me.sprDtlsCapitalContributionSU_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of entity"
        Me.sprDtlsCapitalContributionSU_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.sprDtlsCapitalContributionSU_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date on which capital contribution has been made"
        Me.sprDtlsCapitalContributionSU_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount of contribution"
        Me.sprDtlsCapitalContributionSU_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount withdrawn, if any"
        Me.sprDtlsCapitalContributionSU_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount of profit/loss/ dividend/ interest debited or credited during the year"
        Me.sprDtlsCapitalContributionSU_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Closing balance as at the end of the previous year, if any"
        Me.sprDtlsCapitalContributionSU_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDtlsCapitalContributionSU_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsCapitalContributionSU_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsCapitalContributionSU_Sheet1.ColumnHeader.Rows.Get(0).Height = 47.0!
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        TextCellType112.WordWrap = True
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Get(0).CellType = TextCellType112
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Get(0).Label = "Name of entity"
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Get(0).Width = 145.0!
        MaskCellType54.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType54.Mask = "UUUUU####U"
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Get(1).CellType = MaskCellType54
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Get(1).Label = "PAN"
        MaskCellType55.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType55.Mask = "##/##/####"
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Get(2).CellType = MaskCellType55
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Get(2).Label = "Date on which capital contribution has been made"
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Get(2).Width = 185.0!
        NumberCellType48.DecimalPlaces = 0
        NumberCellType48.MaximumValue = 99999999999999.0R
        NumberCellType48.MinimumValue = 0R
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Get(3).CellType = NumberCellType48
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Get(3).Label = "Amount of contribution"
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Get(3).Width = 132.0!
        NumberCellType49.DecimalPlaces = 0
        NumberCellType49.MaximumValue = 99999999999999.0R
        NumberCellType49.MinimumValue = 0R
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Get(4).CellType = NumberCellType49
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Get(4).Label = "Amount withdrawn, if any"
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Get(4).Width = 124.0!
        NumberCellType50.DecimalPlaces = 0
        NumberCellType50.MaximumValue = 99999999999999.0R
        NumberCellType50.MinimumValue = 0R
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Get(5).CellType = NumberCellType50
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Get(5).Label = "Amount of profit/loss/ dividend/ interest debited or credited during the year"
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Get(5).Width = 203.0!
        NumberCellType51.DecimalPlaces = 0
        NumberCellType51.MaximumValue = 1000000000000.0R
        NumberCellType51.MinimumValue = 0R
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Get(6).CellType = NumberCellType51
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Get(6).Label = "Closing balance as at the end of the previous year, if any"
        Me.sprDtlsCapitalContributionSU_Sheet1.Columns.Get(6).Width = 173.0!
        Me.sprDtlsCapitalContributionSU_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsCapitalContributionSU_Sheet1.Protect = False
        Me.sprDtlsCapitalContributionSU_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDtlsCapitalContributionSU_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprDtlsCapitalContributionSU_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsCapitalContributionSU_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDtlsCapitalContributionSU_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsCapitalContributionSU_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDtlsCapitalContributionSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(7, 511)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label38.Size = New System.Drawing.Size(591, 23)
        Me.Label38.TabIndex = 351
        Me.Label38.Text = "D.  Details of capital contribution made to any other entity since incorporation"
        '
        'sprDtlsBldLandNotResHouseSU
        '
        Me.sprDtlsBldLandNotResHouseSU.About = "3.0.2004.2005"
        Me.sprDtlsBldLandNotResHouseSU.AccessibleDescription = "sprDtlsBldLandNotResHouseSU, Sheet1, Row 0, Column 0, "
        Me.sprDtlsBldLandNotResHouseSU.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsBldLandNotResHouseSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDtlsBldLandNotResHouseSU.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDtlsBldLandNotResHouseSU.ContextMenuStrip = Me.mnuOption
        Me.sprDtlsBldLandNotResHouseSU.EditModeReplace = True
        Me.sprDtlsBldLandNotResHouseSU.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsBldLandNotResHouseSU.Location = New System.Drawing.Point(9, 239)
        Me.sprDtlsBldLandNotResHouseSU.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDtlsBldLandNotResHouseSU.Name = "sprDtlsBldLandNotResHouseSU"
        Color3433.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Color3433.Parent = "DataAreaDefault"
        Text4073.BackColor = System.Drawing.Color.White
        TextCellType113.MaxLength = 60
        Text4073.CellType = TextCellType113
        Text4073.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Text4073.Parent = "DataAreaDefault"
        TextCellType114.MaxLength = 60
        Text5193.CellType = TextCellType114
        Text5193.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Text5193.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType52.DecimalPlaces = 0
        NumberCellType52.DecimalSeparator = "."
        NumberCellType52.MaximumValue = 999999999999.0R
        NumberCellType52.MinimumValue = 0R
        NumberCellType52.Separator = ","
        Number5913.CellType = NumberCellType52
        Number5913.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Number5913.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsBldLandNotResHouseSU.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {Color3433, Text4073, Text5193, Number5913})
        Me.sprDtlsBldLandNotResHouseSU.RetainSelectionBlock = False
        Me.sprDtlsBldLandNotResHouseSU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsBldLandNotResHouseSU.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsBldLandNotResHouseSU_Sheet1})
        Me.sprDtlsBldLandNotResHouseSU.Size = New System.Drawing.Size(1178, 97)
        Me.sprDtlsBldLandNotResHouseSU.TabIndex = 350
        Me.sprDtlsBldLandNotResHouseSU.TabStripRatio = 0.6R
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsBldLandNotResHouseSU.TextTipAppearance = TipAppearance7
        Me.sprDtlsBldLandNotResHouseSU.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsBldLandNotResHouseSU.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprDtlsBldLandNotResHouseSU_Sheet1
        '
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Reset()
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.SheetName = "Sheet1"
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'sprDtlsBldLandNotResHouseSU_Sheet1
        '
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.ColumnCount = 7
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.RowCount = 1
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Address"
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PIN"
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date of acquisition"
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Cost of acquisition Rs"
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Purpose for which used"
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Whether transferred on or before the end of the previous year"
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "If Yes date of transfer"
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.ColumnHeader.Rows.Get(0).Height = 27.0!
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        TextCellType115.WordWrap = True
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(0).CellType = TextCellType115
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(0).Label = "Address"
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(0).Locked = False
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(0).Width = 256.0!
        TextCellType116.MaxLength = 8
        TextCellType116.WordWrap = True
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(1).CellType = TextCellType116
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(1).Label = "PIN"
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(1).Width = 101.0!
        MaskCellType56.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType56.Mask = "##/##/####"
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(2).CellType = MaskCellType56
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(2).Label = "Date of acquisition"
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(2).Width = 126.0!
        NumberCellType53.DecimalPlaces = 0
        NumberCellType53.MaximumValue = 99999999999999.0R
        NumberCellType53.MinimumValue = 0R
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(3).CellType = NumberCellType53
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(3).Label = "Cost of acquisition Rs"
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(3).Width = 151.0!
        ComboBoxCellType15.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType15.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType15.ItemData = New String() {"OO", "FA", "WH", "GD", "RE", "LE", "ST", "IN", "BO"}
        ComboBoxCellType15.Items = New String() {"Own Office", "Factory", "Warehouse", "Godown", "Renting", "Leasing", "Stock in trade", "Investment", "Persons who were beneficial owners of shares holding not less than 10% of the voting power at " & _
            "any time of the previous year"}
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(4).CellType = ComboBoxCellType15
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(4).Label = "Purpose for which used"
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(4).Width = 196.0!
        ComboBoxCellType16.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType16.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType16.ItemData = New String() {"Y", "N"}
        ComboBoxCellType16.Items = New String() {"Yes", "No"}
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(5).CellType = ComboBoxCellType16
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(5).Label = "Whether transferred on or before the end of the previous year"
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(5).Width = 219.0!
        MaskCellType57.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType57.Mask = "##/##/####"
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(6).CellType = MaskCellType57
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(6).Label = "If Yes date of transfer"
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Columns.Get(6).Width = 156.0!
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.Protect = False
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDtlsBldLandNotResHouseSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprDtlsBldLandResHouseSU
        '
        Me.sprDtlsBldLandResHouseSU.About = "3.0.2004.2005"
        Me.sprDtlsBldLandResHouseSU.AccessibleDescription = "sprDtlsBldLandResHouseSU, Sheet1, Row 0, Column 0, "
        Me.sprDtlsBldLandResHouseSU.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsBldLandResHouseSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDtlsBldLandResHouseSU.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDtlsBldLandResHouseSU.ContextMenuStrip = Me.mnuOption
        Me.sprDtlsBldLandResHouseSU.EditModeReplace = True
        Me.sprDtlsBldLandResHouseSU.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsBldLandResHouseSU.Location = New System.Drawing.Point(8, 108)
        Me.sprDtlsBldLandResHouseSU.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDtlsBldLandResHouseSU.Name = "sprDtlsBldLandResHouseSU"
        Color3434.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Color3434.Parent = "DataAreaDefault"
        Text4074.BackColor = System.Drawing.Color.White
        TextCellType117.MaxLength = 60
        Text4074.CellType = TextCellType117
        Text4074.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Text4074.Parent = "DataAreaDefault"
        TextCellType118.MaxLength = 60
        Text5194.CellType = TextCellType118
        Text5194.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Text5194.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType54.DecimalPlaces = 0
        NumberCellType54.DecimalSeparator = "."
        NumberCellType54.MaximumValue = 999999999999.0R
        NumberCellType54.MinimumValue = 0R
        NumberCellType54.Separator = ","
        Number5914.CellType = NumberCellType54
        Number5914.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Number5914.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsBldLandResHouseSU.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {Color3434, Text4074, Text5194, Number5914})
        Me.sprDtlsBldLandResHouseSU.RetainSelectionBlock = False
        Me.sprDtlsBldLandResHouseSU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsBldLandResHouseSU.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsBldLandResHouseSU_Sheet1})
        Me.sprDtlsBldLandResHouseSU.Size = New System.Drawing.Size(1178, 97)
        Me.sprDtlsBldLandResHouseSU.TabIndex = 349
        Me.sprDtlsBldLandResHouseSU.TabStripRatio = 0.6R
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsBldLandResHouseSU.TextTipAppearance = TipAppearance8
        Me.sprDtlsBldLandResHouseSU.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsBldLandResHouseSU.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprDtlsBldLandResHouseSU_Sheet1
        '
        Me.sprDtlsBldLandResHouseSU_Sheet1.Reset()
        Me.sprDtlsBldLandResHouseSU_Sheet1.SheetName = "Sheet1"
        Me.sprDtlsBldLandResHouseSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'sprDtlsBldLandResHouseSU_Sheet1
        '
        Me.sprDtlsBldLandResHouseSU_Sheet1.ColumnCount = 7
        Me.sprDtlsBldLandResHouseSU_Sheet1.RowCount = 1
        Me.sprDtlsBldLandResHouseSU_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Address"
        Me.sprDtlsBldLandResHouseSU_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PIN"
        Me.sprDtlsBldLandResHouseSU_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date of acquisition"
        Me.sprDtlsBldLandResHouseSU_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Cost of acquisition Rs"
        Me.sprDtlsBldLandResHouseSU_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Purpose for which used"
        Me.sprDtlsBldLandResHouseSU_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Whether transferred on or before the end of the previous year"
        Me.sprDtlsBldLandResHouseSU_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "If Yes date of transfer"
        Me.sprDtlsBldLandResHouseSU_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDtlsBldLandResHouseSU_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsBldLandResHouseSU_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsBldLandResHouseSU_Sheet1.ColumnHeader.Rows.Get(0).Height = 27.0!
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        TextCellType119.WordWrap = True
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(0).CellType = TextCellType119
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(0).Label = "Address"
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(0).Locked = False
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(0).Width = 256.0!
        TextCellType120.MaxLength = 8
        TextCellType120.WordWrap = True
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(1).CellType = TextCellType120
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(1).Label = "PIN"
        Me.sprDtlsBldLandResHouseSU_Sheet1.Columns.Get(1).Width = 101.0!
    End Sub

End Class
