Partial Class frmSchSH_AL
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NamedStyle13 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle14 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle15 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle16 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType8 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NamedStyle17 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle18 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle19 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle20 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType9 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle21 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle22 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle23 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle24 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType10 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle25 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color379", "DataAreaDefault")
        Dim NamedStyle26 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text443", "DataAreaDefault")
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle27 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text567")
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle28 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number650")
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance9 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType11 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType36 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType37 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType38 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType39 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType40 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        '
        'TextCellType13
        '
        TextCellType13.WordWrap = True
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Columns.Get(1).CellType = TextCellType13
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Columns.Get(1).Label = "Others"
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Columns.Get(1).Width = 115.0!
        '
        'NumberCellType13
        '
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 10000000.0R
        NumberCellType13.MinimumValue = 0.0R
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Columns.Get(2).CellType = NumberCellType13
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Columns.Get(2).Label = "Quantity"
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Columns.Get(2).Width = 126.0!
        '
        'NumberCellType14
        '
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = 0.0R
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Columns.Get(3).CellType = NumberCellType14
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Columns.Get(3).Label = "Cost of acquisition"
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Columns.Get(3).Width = 130.0!
        '
        'MaskCellType7
        '
        MaskCellType7.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType7.Mask = "##/##/####"
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Columns.Get(4).CellType = MaskCellType7
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Columns.Get(4).Label = "Date of acquisition"
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Columns.Get(4).Width = 138.0!
        '
        'ComboBoxCellType5
        '
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType5.ItemData = New String() {"ST", "IN"}
        ComboBoxCellType5.Items = New String() {"Stock in trade", "Investment"}
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Columns.Get(5).CellType = ComboBoxCellType5
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Columns.Get(5).Label = "Purpose for which used"
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Columns.Get(5).Width = 142.0!
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Protect = False
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Rows.Get(0).Height = 27.0!
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(19, 1274)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label17.Size = New System.Drawing.Size(527, 23)
        Me.Label17.TabIndex = 348
        Me.Label17.Text = "H. Details of motor vehicle, aircraft, yacht or other mode of transport"
        '
        'sprDtlsVehiclestransportUC
        '
        Me.sprDtlsVehiclestransportUC.About = "3.0.2004.2005"
        Me.sprDtlsVehiclestransportUC.AccessibleDescription = "sprDtlsVehiclestransportUC, Sheet1, Row 0, Column 0, "
        Me.sprDtlsVehiclestransportUC.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsVehiclestransportUC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDtlsVehiclestransportUC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDtlsVehiclestransportUC.ContextMenuStrip = Me.mnuOption
        Me.sprDtlsVehiclestransportUC.EditModeReplace = True
        Me.sprDtlsVehiclestransportUC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsVehiclestransportUC.Location = New System.Drawing.Point(21, 1302)
        Me.sprDtlsVehiclestransportUC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDtlsVehiclestransportUC.Name = "sprDtlsVehiclestransportUC"
        NamedStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle13.Parent = "DataAreaDefault"
        NamedStyle14.BackColor = System.Drawing.Color.White
        TextCellType14.MaxLength = 60
        NamedStyle14.CellType = TextCellType14
        NamedStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle14.Parent = "DataAreaDefault"
        TextCellType15.MaxLength = 60
        NamedStyle15.CellType = TextCellType15
        NamedStyle15.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle15.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.DecimalSeparator = "."
        NumberCellType15.MaximumValue = 999999999999.0R
        NumberCellType15.MinimumValue = 0.0R
        NumberCellType15.Separator = ","
        NamedStyle16.CellType = NumberCellType15
        NamedStyle16.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle16.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsVehiclestransportUC.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle13, NamedStyle14, NamedStyle15, NamedStyle16})
        Me.sprDtlsVehiclestransportUC.RetainSelectionBlock = False
        Me.sprDtlsVehiclestransportUC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsVehiclestransportUC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsVehiclestransportUC_Sheet1})
        Me.sprDtlsVehiclestransportUC.Size = New System.Drawing.Size(1207, 118)
        Me.sprDtlsVehiclestransportUC.TabIndex = 347
        Me.sprDtlsVehiclestransportUC.TabStripRatio = 0.6R
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsVehiclestransportUC.TextTipAppearance = TipAppearance6
        Me.sprDtlsVehiclestransportUC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsVehiclestransportUC.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprDtlsVehiclestransportUC_Sheet1
        '
        Me.sprDtlsVehiclestransportUC_Sheet1.Reset()
        Me.sprDtlsVehiclestransportUC_Sheet1.SheetName = "Sheet1"
        Me.sprDtlsVehiclestransportUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDtlsVehiclestransportUC_Sheet1.ColumnCount = 6
        Me.sprDtlsVehiclestransportUC_Sheet1.RowCount = 1
        Me.sprDtlsVehiclestransportUC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Particulars of asset"
        Me.sprDtlsVehiclestransportUC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Others"
        Me.sprDtlsVehiclestransportUC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Registration number of vehicle"
        Me.sprDtlsVehiclestransportUC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Cost of acquisition"
        Me.sprDtlsVehiclestransportUC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Date of acquisition"
        Me.sprDtlsVehiclestransportUC_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Purpose for which used"
        Me.sprDtlsVehiclestransportUC_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDtlsVehiclestransportUC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsVehiclestransportUC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsVehiclestransportUC_Sheet1.ColumnHeader.Rows.Get(0).Height = 33.0!
        Me.sprDtlsVehiclestransportUC_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        '
        'ComboBoxCellType6
        '
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType6.ItemData = New String() {"M", "A", "Y", "O"}
        ComboBoxCellType6.Items = New String() {"Motor Vehicle", "Aircraft", "Yacht", "Others"}
        Me.sprDtlsVehiclestransportUC_Sheet1.Columns.Get(0).CellType = ComboBoxCellType6
        Me.sprDtlsVehiclestransportUC_Sheet1.Columns.Get(0).Label = "Particulars of asset"
        Me.sprDtlsVehiclestransportUC_Sheet1.Columns.Get(0).Width = 153.0!
        '
        'TextCellType16
        '
        TextCellType16.WordWrap = True
        Me.sprDtlsVehiclestransportUC_Sheet1.Columns.Get(1).CellType = TextCellType16
        Me.sprDtlsVehiclestransportUC_Sheet1.Columns.Get(1).Label = "Others"
        Me.sprDtlsVehiclestransportUC_Sheet1.Columns.Get(1).Width = 115.0!
        '
        'TextCellType17
        '
        TextCellType17.WordWrap = True
        Me.sprDtlsVehiclestransportUC_Sheet1.Columns.Get(2).CellType = TextCellType17
        Me.sprDtlsVehiclestransportUC_Sheet1.Columns.Get(2).Label = "Registration number of vehicle"
        Me.sprDtlsVehiclestransportUC_Sheet1.Columns.Get(2).Width = 126.0!
        '
        'NumberCellType16
        '
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = 0.0R
        Me.sprDtlsVehiclestransportUC_Sheet1.Columns.Get(3).CellType = NumberCellType16
        Me.sprDtlsVehiclestransportUC_Sheet1.Columns.Get(3).Label = "Cost of acquisition"
        Me.sprDtlsVehiclestransportUC_Sheet1.Columns.Get(3).Width = 130.0!
        '
        'MaskCellType8
        '
        MaskCellType8.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType8.Mask = "##/##/####"
        Me.sprDtlsVehiclestransportUC_Sheet1.Columns.Get(4).CellType = MaskCellType8
        Me.sprDtlsVehiclestransportUC_Sheet1.Columns.Get(4).Label = "Date of acquisition"
        Me.sprDtlsVehiclestransportUC_Sheet1.Columns.Get(4).Width = 138.0!
        '
        'ComboBoxCellType7
        '
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType7.ItemData = New String() {"OU", "EU", "DU", "ST", "IN", "RE", "LE", "BO"}
        ComboBoxCellType7.Items = New String() {"Own Business Use", "Employees Use", "Directors Use", "Stock in trade", "Investment", "Renting", "Leasing", "Persons who were beneficial owners of shares holding not less than 10% of the voting power at any time of the previous year"}
        Me.sprDtlsVehiclestransportUC_Sheet1.Columns.Get(5).CellType = ComboBoxCellType7
        Me.sprDtlsVehiclestransportUC_Sheet1.Columns.Get(5).Label = "Purpose for which used"
        Me.sprDtlsVehiclestransportUC_Sheet1.Columns.Get(5).Width = 142.0!
        Me.sprDtlsVehiclestransportUC_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsVehiclestransportUC_Sheet1.Protect = False
        Me.sprDtlsVehiclestransportUC_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDtlsVehiclestransportUC_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprDtlsVehiclestransportUC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsVehiclestransportUC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDtlsVehiclestransportUC_Sheet1.Rows.Get(0).Height = 27.0!
        Me.sprDtlsVehiclestransportUC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsVehiclestransportUC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDtlsVehiclestransportUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(19, 1098)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label16.Size = New System.Drawing.Size(841, 23)
        Me.Label16.TabIndex = 346
        Me.Label16.Text = "G. Details of  Loans & Advances to any other concern (If money lending is not ass" &
    "essee’s substantial business )"
        '
        'sprDtlsLoansAdvancesUC
        '
        Me.sprDtlsLoansAdvancesUC.About = "3.0.2004.2005"
        Me.sprDtlsLoansAdvancesUC.AccessibleDescription = "sprDtlsLoansAdvancesUC, Sheet1, Row 0, Column 0, "
        Me.sprDtlsLoansAdvancesUC.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsLoansAdvancesUC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDtlsLoansAdvancesUC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDtlsLoansAdvancesUC.ContextMenuStrip = Me.mnuOption
        Me.sprDtlsLoansAdvancesUC.EditModeReplace = True
        Me.sprDtlsLoansAdvancesUC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsLoansAdvancesUC.Location = New System.Drawing.Point(21, 1127)
        Me.sprDtlsLoansAdvancesUC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDtlsLoansAdvancesUC.Name = "sprDtlsLoansAdvancesUC"
        NamedStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle17.Parent = "DataAreaDefault"
        NamedStyle18.BackColor = System.Drawing.Color.White
        TextCellType18.MaxLength = 60
        NamedStyle18.CellType = TextCellType18
        NamedStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle18.Parent = "DataAreaDefault"
        TextCellType19.MaxLength = 60
        NamedStyle19.CellType = TextCellType19
        NamedStyle19.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle19.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.DecimalSeparator = "."
        NumberCellType17.MaximumValue = 999999999999.0R
        NumberCellType17.MinimumValue = 0.0R
        NumberCellType17.Separator = ","
        NamedStyle20.CellType = NumberCellType17
        NamedStyle20.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle20.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsLoansAdvancesUC.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle17, NamedStyle18, NamedStyle19, NamedStyle20})
        Me.sprDtlsLoansAdvancesUC.RetainSelectionBlock = False
        Me.sprDtlsLoansAdvancesUC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsLoansAdvancesUC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsLoansAdvancesUC_Sheet1})
        Me.sprDtlsLoansAdvancesUC.Size = New System.Drawing.Size(1207, 137)
        Me.sprDtlsLoansAdvancesUC.TabIndex = 345
        Me.sprDtlsLoansAdvancesUC.TabStripRatio = 0.6R
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsLoansAdvancesUC.TextTipAppearance = TipAppearance7
        Me.sprDtlsLoansAdvancesUC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsLoansAdvancesUC.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprDtlsLoansAdvancesUC_Sheet1
        '
        Me.sprDtlsLoansAdvancesUC_Sheet1.Reset()
        Me.sprDtlsLoansAdvancesUC_Sheet1.SheetName = "Sheet1"
        Me.sprDtlsLoansAdvancesUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDtlsLoansAdvancesUC_Sheet1.ColumnCount = 8
        Me.sprDtlsLoansAdvancesUC_Sheet1.RowCount = 1
        Me.sprDtlsLoansAdvancesUC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the person"
        Me.sprDtlsLoansAdvancesUC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.sprDtlsLoansAdvancesUC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Opening Banance"
        Me.sprDtlsLoansAdvancesUC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount received"
        Me.sprDtlsLoansAdvancesUC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount paid"
        Me.sprDtlsLoansAdvancesUC_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Interest credited if any"
        Me.sprDtlsLoansAdvancesUC_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Closing balance"
        Me.sprDtlsLoansAdvancesUC_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Rate of interest (%)"
        Me.sprDtlsLoansAdvancesUC_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDtlsLoansAdvancesUC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsLoansAdvancesUC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsLoansAdvancesUC_Sheet1.ColumnHeader.Rows.Get(0).Height = 33.0!
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        '
        'TextCellType20
        '
        TextCellType20.WordWrap = True
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(0).CellType = TextCellType20
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(0).Label = "Name of the person"
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(0).Width = 153.0!
        '
        'MaskCellType9
        '
        MaskCellType9.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType9.Mask = "UUUUU####U"
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(1).CellType = MaskCellType9
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(1).Label = "PAN"
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(1).Width = 115.0!
        '
        'NumberCellType18
        '
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = 0.0R
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(2).CellType = NumberCellType18
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(2).Label = "Opening Banance"
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(2).Width = 126.0!
        '
        'NumberCellType19
        '
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = 0.0R
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(3).CellType = NumberCellType19
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(3).Label = "Amount received"
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(3).Width = 80.0!
        '
        'NumberCellType20
        '
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = 0.0R
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(4).CellType = NumberCellType20
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(4).Label = "Amount paid"
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(4).Width = 138.0!
        '
        'NumberCellType21
        '
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = 0.0R
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(5).CellType = NumberCellType21
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(5).Label = "Interest credited if any"
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(5).Width = 142.0!
        '
        'NumberCellType22
        '
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = 0.0R
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(6).CellType = NumberCellType22
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(6).Label = "Closing balance"
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(6).Width = 172.0!
        '
        'NumberCellType23
        '
        NumberCellType23.DecimalPlaces = 2
        NumberCellType23.MaximumValue = 100.0R
        NumberCellType23.MinimumValue = 0.0R
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(7).CellType = NumberCellType23
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(7).Label = "Rate of interest (%)"
        Me.sprDtlsLoansAdvancesUC_Sheet1.Columns.Get(7).Width = 124.0!
        Me.sprDtlsLoansAdvancesUC_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsLoansAdvancesUC_Sheet1.Protect = False
        Me.sprDtlsLoansAdvancesUC_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDtlsLoansAdvancesUC_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprDtlsLoansAdvancesUC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsLoansAdvancesUC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDtlsLoansAdvancesUC_Sheet1.Rows.Get(0).Height = 27.0!
        Me.sprDtlsLoansAdvancesUC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsLoansAdvancesUC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDtlsLoansAdvancesUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(19, 929)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label15.Size = New System.Drawing.Size(357, 23)
        Me.Label15.TabIndex = 344
        Me.Label15.Text = "F. Details of capital contribution to other entity"
        '
        'sprDtlsCapitalContributionOthEntityUC
        '
        Me.sprDtlsCapitalContributionOthEntityUC.About = "3.0.2004.2005"
        Me.sprDtlsCapitalContributionOthEntityUC.AccessibleDescription = "sprDtlsCapitalContributionOthEntityUC, Sheet1, Row 0, Column 0, "
        Me.sprDtlsCapitalContributionOthEntityUC.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsCapitalContributionOthEntityUC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDtlsCapitalContributionOthEntityUC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDtlsCapitalContributionOthEntityUC.ContextMenuStrip = Me.mnuOption
        Me.sprDtlsCapitalContributionOthEntityUC.EditModeReplace = True
        Me.sprDtlsCapitalContributionOthEntityUC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsCapitalContributionOthEntityUC.Location = New System.Drawing.Point(23, 956)
        Me.sprDtlsCapitalContributionOthEntityUC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDtlsCapitalContributionOthEntityUC.Name = "sprDtlsCapitalContributionOthEntityUC"
        NamedStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle21.Parent = "DataAreaDefault"
        NamedStyle22.BackColor = System.Drawing.Color.White
        TextCellType21.MaxLength = 60
        NamedStyle22.CellType = TextCellType21
        NamedStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle22.Parent = "DataAreaDefault"
        TextCellType22.MaxLength = 60
        NamedStyle23.CellType = TextCellType22
        NamedStyle23.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle23.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType24.DecimalPlaces = 0
        NumberCellType24.DecimalSeparator = "."
        NumberCellType24.MaximumValue = 999999999999.0R
        NumberCellType24.MinimumValue = 0.0R
        NumberCellType24.Separator = ","
        NamedStyle24.CellType = NumberCellType24
        NamedStyle24.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle24.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsCapitalContributionOthEntityUC.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle21, NamedStyle22, NamedStyle23, NamedStyle24})
        Me.sprDtlsCapitalContributionOthEntityUC.RetainSelectionBlock = False
        Me.sprDtlsCapitalContributionOthEntityUC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsCapitalContributionOthEntityUC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsCapitalContributionOthEntityUC_Sheet1})
        Me.sprDtlsCapitalContributionOthEntityUC.Size = New System.Drawing.Size(1207, 137)
        Me.sprDtlsCapitalContributionOthEntityUC.TabIndex = 343
        Me.sprDtlsCapitalContributionOthEntityUC.TabStripRatio = 0.6R
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsCapitalContributionOthEntityUC.TextTipAppearance = TipAppearance8
        Me.sprDtlsCapitalContributionOthEntityUC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsCapitalContributionOthEntityUC.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprDtlsCapitalContributionOthEntityUC_Sheet1
        '
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Reset()
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.SheetName = "Sheet1"
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.ColumnCount = 7
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.RowCount = 1
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of entity"
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Opening Banance"
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount contributed during the year"
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount withdrawn during the year"
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount of profit/loss/ dividend/ interest debited or credited during the year"
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Closing balance"
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.ColumnHeader.Rows.Get(0).Height = 45.0!
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        '
        'TextCellType23
        '
        TextCellType23.WordWrap = True
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Get(0).CellType = TextCellType23
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Get(0).Label = "Name of entity"
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Get(0).Width = 153.0!
        '
        'MaskCellType10
        '
        MaskCellType10.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType10.Mask = "UUUUU####U"
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Get(1).CellType = MaskCellType10
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Get(1).Label = "PAN"
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Get(1).Width = 115.0!
        '
        'NumberCellType25
        '
        NumberCellType25.DecimalPlaces = 0
        NumberCellType25.MaximumValue = 99999999999999.0R
        NumberCellType25.MinimumValue = 0.0R
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Get(2).CellType = NumberCellType25
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Get(2).Label = "Opening Banance"
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Get(2).Width = 126.0!
        '
        'NumberCellType26
        '
        NumberCellType26.DecimalPlaces = 0
        NumberCellType26.MaximumValue = 99999999999999.0R
        NumberCellType26.MinimumValue = 0.0R
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Get(3).CellType = NumberCellType26
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Get(3).Label = "Amount contributed during the year"
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Get(3).Width = 138.0!
        '
        'NumberCellType27
        '
        NumberCellType27.DecimalPlaces = 0
        NumberCellType27.MaximumValue = 99999999999999.0R
        NumberCellType27.MinimumValue = 0.0R
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Get(4).CellType = NumberCellType27
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Get(4).Label = "Amount withdrawn during the year"
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Get(4).Width = 142.0!
        '
        'NumberCellType28
        '
        NumberCellType28.DecimalPlaces = 0
        NumberCellType28.MaximumValue = 99999999999999.0R
        NumberCellType28.MinimumValue = 0.0R
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Get(5).CellType = NumberCellType28
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Get(5).Label = "Amount of profit/loss/ dividend/ interest debited or credited during the year"
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Get(5).Width = 242.0!
        '
        'NumberCellType29
        '
        NumberCellType29.DecimalPlaces = 0
        NumberCellType29.MaximumValue = 99999999999999.0R
        NumberCellType29.MinimumValue = 0.0R
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Get(6).CellType = NumberCellType29
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Get(6).Label = "Closing balance"
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Columns.Get(6).Width = 93.0!
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.Protect = False
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprDtlsOtherSecuritiesUC
        '
        Me.sprDtlsOtherSecuritiesUC.About = "3.0.2004.2005"
        Me.sprDtlsOtherSecuritiesUC.AccessibleDescription = "sprDtlsOtherSecuritiesUC, Sheet1, Row 0, Column 0, "
        Me.sprDtlsOtherSecuritiesUC.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsOtherSecuritiesUC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDtlsOtherSecuritiesUC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDtlsOtherSecuritiesUC.ContextMenuStrip = Me.mnuOption
        Me.sprDtlsOtherSecuritiesUC.EditModeReplace = True
        Me.sprDtlsOtherSecuritiesUC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDtlsOtherSecuritiesUC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsOtherSecuritiesUC.Location = New System.Drawing.Point(21, 786)
        Me.sprDtlsOtherSecuritiesUC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDtlsOtherSecuritiesUC.Name = "sprDtlsOtherSecuritiesUC"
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
        NumberCellType30.DecimalPlaces = 2
        NumberCellType30.DecimalSeparator = "."
        NumberCellType30.MaximumValue = 99999999999.99R
        NumberCellType30.MinimumValue = -9999999999.9R
        NumberCellType30.Separator = ","
        NamedStyle28.CellType = NumberCellType30
        NamedStyle28.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle28.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsOtherSecuritiesUC.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle25, NamedStyle26, NamedStyle27, NamedStyle28})
        Me.sprDtlsOtherSecuritiesUC.RetainSelectionBlock = False
        Me.sprDtlsOtherSecuritiesUC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsOtherSecuritiesUC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsOtherSecuritiesUC_Sheet1})
        Me.sprDtlsOtherSecuritiesUC.Size = New System.Drawing.Size(1189, 141)
        Me.sprDtlsOtherSecuritiesUC.TabIndex = 342
        TipAppearance9.BackColor = System.Drawing.SystemColors.Info
        TipAppearance9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance9.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsOtherSecuritiesUC.TextTipAppearance = TipAppearance9
        Me.sprDtlsOtherSecuritiesUC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsOtherSecuritiesUC.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprDtlsOtherSecuritiesUC_Sheet1
        '
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Reset()
        Me.sprDtlsOtherSecuritiesUC_Sheet1.SheetName = "Sheet1"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnCount = 14
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.RowCount = 2
        Me.sprDtlsOtherSecuritiesUC_Sheet1.RowCount = 1
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Type of securities"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Others"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Whether listed or unlisted"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(0, 3).ColumnSpan = 2
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Openaning Balance"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Director Identification Number (DIN)"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(0, 5).ColumnSpan = 5
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Securities acquired during the year"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(0, 10).ColumnSpan = 2
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Securities transferred during the year"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(0, 12).ColumnSpan = 2
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Closing balance "
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "  "
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "  "
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "  "
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "No. of securities"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Cost of aquisition"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "No. of securities"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "Date of subscription  / purchase"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "Face value per share"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "Issue price of security (in case of fresh issue)"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "Purchase price per security (in case of purchase from existing holder)"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "No. of securities"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(1, 11).Value = "Sale considera tion "
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(1, 12).Value = "No. of securities"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Cells.Get(1, 13).Value = "Cost of acquisition "
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Rows.Get(0).Height = 28.0!
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ColumnHeader.Rows.Get(1).Height = 62.0!
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        '
        'ComboBoxCellType8
        '
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType8.ItemData = New String() {"B", "D", "E", "P", "O"}
        ComboBoxCellType8.Items = New String() {"Bonds", "Debentures", "Derivatives", "Preference Shares", "Others"}
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(0).CellType = ComboBoxCellType8
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(0).Label = "  "
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(0).Width = 165.0!
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(1).CellType = TextCellType26
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(1).Label = "  "
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(1).Width = 96.0!
        '
        'ComboBoxCellType9
        '
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType9.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType9.ItemData = New String() {"L", "U"}
        ComboBoxCellType9.Items = New String() {"Listed", "Unlisted"}
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(2).CellType = ComboBoxCellType9
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(2).Label = "  "
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(2).Width = 88.0!
        '
        'NumberCellType31
        '
        NumberCellType31.DecimalPlaces = 0
        NumberCellType31.MaximumValue = 99999999999999.0R
        NumberCellType31.MinimumValue = 0.0R
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(3).CellType = NumberCellType31
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(3).Label = "No. of securities"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(3).Width = 62.0!
        '
        'NumberCellType32
        '
        NumberCellType32.DecimalPlaces = 2
        NumberCellType32.MaximumValue = 99999999999999.0R
        NumberCellType32.MinimumValue = 0.0R
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(4).CellType = NumberCellType32
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(4).Label = "Cost of aquisition"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(4).Width = 75.0!
        '
        'NumberCellType33
        '
        NumberCellType33.DecimalPlaces = 0
        NumberCellType33.MaximumValue = 99999999999999.0R
        NumberCellType33.MinimumValue = 0.0R
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(5).CellType = NumberCellType33
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(5).Label = "No. of securities"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(5).Width = 49.0!
        '
        'MaskCellType11
        '
        MaskCellType11.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType11.Mask = "##/##/####"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(6).CellType = MaskCellType11
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(6).Label = "Date of subscription  / purchase"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(6).Width = 98.0!
        '
        'NumberCellType34
        '
        NumberCellType34.DecimalPlaces = 2
        NumberCellType34.MaximumValue = 99999999999999.0R
        NumberCellType34.MinimumValue = 0.0R
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(7).CellType = NumberCellType34
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(7).Label = "Face value per share"
        '
        'NumberCellType35
        '
        NumberCellType35.DecimalPlaces = 2
        NumberCellType35.MaximumValue = 99999999999999.0R
        NumberCellType35.MinimumValue = 0.0R
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(8).CellType = NumberCellType35
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(8).Label = "Issue price of security (in case of fresh issue)"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(8).Width = 111.0!
        '
        'NumberCellType36
        '
        NumberCellType36.DecimalPlaces = 2
        NumberCellType36.MaximumValue = 99999999999999.0R
        NumberCellType36.MinimumValue = 0.0R
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(9).CellType = NumberCellType36
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(9).Label = "Purchase price per security (in case of purchase from existing holder)"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(9).Width = 134.0!
        '
        'NumberCellType37
        '
        NumberCellType37.DecimalPlaces = 0
        NumberCellType37.MaximumValue = 99999999999999.0R
        NumberCellType37.MinimumValue = 0.0R
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(10).CellType = NumberCellType37
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(10).Label = "No. of securities"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(10).Width = 53.0!
        '
        'NumberCellType38
        '
        NumberCellType38.DecimalPlaces = 0
        NumberCellType38.MaximumValue = 99999999999999.0R
        NumberCellType38.MinimumValue = 0.0R
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(11).CellType = NumberCellType38
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(11).Label = "Sale considera tion "
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(11).Width = 84.0!
        '
        'NumberCellType39
        '
        NumberCellType39.DecimalPlaces = 0
        NumberCellType39.MaximumValue = 99999999999999.0R
        NumberCellType39.MinimumValue = 0.0R
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(12).CellType = NumberCellType39
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(12).Label = "No. of securities"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(12).Width = 53.0!
        '
        'NumberCellType40
        '
        NumberCellType40.DecimalPlaces = 2
        NumberCellType40.MaximumValue = 99999999999999.0R
        NumberCellType40.MinimumValue = 0.0R
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(13).CellType = NumberCellType40
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(13).Label = "Cost of acquisition "
        Me.sprDtlsOtherSecuritiesUC_Sheet1.Columns.Get(13).Width = 73.0!
        Me.sprDtlsOtherSecuritiesUC_Sheet1.DefaultStyleName = "Text443"
        Me.sprDtlsOtherSecuritiesUC_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprDtlsOtherSecuritiesUC_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDtlsOtherSecuritiesUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(19, 757)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label14.Size = New System.Drawing.Size(223, 23)
        Me.Label14.TabIndex = 341
        Me.Label14.Text = "E. Details of other securities"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(17, 585)
    End Sub

End Class
