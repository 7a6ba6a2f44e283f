Partial Class frmITR6_Oth
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyleColor343 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyleText407 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyleText519 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyleNumber591 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType4 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType5 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType6 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NamedStyleColor34 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyleText4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyleText5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyleNumber5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyleColor341 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyleText406 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyleText51 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyleNumber51 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType8 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyleColor342 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyleText408 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyleText52 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyleNumber52 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(8).Label = "Issue Price per share"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(8).Width = 94.0!
        NumberCellType1.DecimalPlaces = 2
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = 0R
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(9).CellType = NumberCellType1
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(9).Label = "Amount received"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(9).Width = 99.0!
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Protect = False
        CType(Me.sprDtlsSHEndPreviousYearUC_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Rows.Get(0).Height = 27.0!
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(8, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label26.Size = New System.Drawing.Size(377, 19)
        Me.Label26.TabIndex = 339
        Me.Label26.Text = "A.   Details of shareholding at the end of the previous year"
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.sprSHDtlsAnyTimePrevYearSU)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.sprDtlsShareAppMoneyAlltEndPrvYr)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.sprDtlsSHEndPreviousYearSU)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Location = New System.Drawing.Point(126, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(894, 684)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Schedule SH-2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label8.Size = New System.Drawing.Size(907, 38)
        Me.Label8.TabIndex = 346
        Me.Label8.Text = "If you are a start-up which has filed declaration in Form-2 under para 5 of DPIIT" & _
    " notification dated 19.02.2019, please furnish the following details of sharehol" & _
    "ding"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label7.Size = New System.Drawing.Size(325, 19)
        Me.Label7.TabIndex = 345
        Me.Label7.Text = "Schedule SH-2   SHAREHOLDING OF START-UPS"
        '
        'sprSHDtlsAnyTimePrevYearSU
        '
        Me.sprSHDtlsAnyTimePrevYearSU.About = "3.0.2004.2005"
        Me.sprSHDtlsAnyTimePrevYearSU.AccessibleDescription = "sprSHDtlsAnyTimePrevYearSU, Sheet1, Row 0, Column 0, "
        Me.sprSHDtlsAnyTimePrevYearSU.BackColor = System.Drawing.Color.Transparent
        Me.sprSHDtlsAnyTimePrevYearSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSHDtlsAnyTimePrevYearSU.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSHDtlsAnyTimePrevYearSU.ContextMenuStrip = Me.mnuOption
        Me.sprSHDtlsAnyTimePrevYearSU.EditModeReplace = True
        Me.sprSHDtlsAnyTimePrevYearSU.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSHDtlsAnyTimePrevYearSU.Location = New System.Drawing.Point(6, 411)
        Me.sprSHDtlsAnyTimePrevYearSU.Name = "sprSHDtlsAnyTimePrevYearSU"
        NamedStyleColor343.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyleColor343.Parent = "DataAreaDefault"
        NamedStyleText407.BackColor = System.Drawing.Color.White
        TextCellType14.MaxLength = 60
        NamedStyleText407.CellType = TextCellType14
        NamedStyleText407.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyleText407.Parent = "DataAreaDefault"
        TextCellType15.MaxLength = 60
        NamedStyleText519.CellType = TextCellType15
        NamedStyleText519.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyleText519.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.DecimalSeparator = "."
        NumberCellType2.MaximumValue = 999999999999.0R
        NumberCellType2.MinimumValue = 0R
        NumberCellType2.Separator = ","
        NamedStyleNumber591.CellType = NumberCellType2
        NamedStyleNumber591.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyleNumber591.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSHDtlsAnyTimePrevYearSU.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyleColor343, NamedStyleText407, NamedStyleText519, NamedStyleNumber591})
        Me.sprSHDtlsAnyTimePrevYearSU.RetainSelectionBlock = False
        Me.sprSHDtlsAnyTimePrevYearSU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSHDtlsAnyTimePrevYearSU.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSHDtlsAnyTimePrevYearSU_Sheet1})
        Me.sprSHDtlsAnyTimePrevYearSU.Size = New System.Drawing.Size(906, 106)
        Me.sprSHDtlsAnyTimePrevYearSU.TabIndex = 344
        Me.sprSHDtlsAnyTimePrevYearSU.TabStripRatio = 0.6R
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSHDtlsAnyTimePrevYearSU.TextTipAppearance = TipAppearance1
        Me.sprSHDtlsAnyTimePrevYearSU.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSHDtlsAnyTimePrevYearSU.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprSHDtlsAnyTimePrevYearSU_Sheet1
        '
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Reset()
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.SheetName = "Sheet1"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ColumnCount = 12
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.RowCount = 1
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the shareholder"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Category of shareholder"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Type of share"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "PAN"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Date of allotment"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Number of shares held"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Face value per share"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Issue Price per share"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Paid up value per share"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Date on which cease to be shareholder"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Mode of cessation"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "In case of transfer, PAN of the new shareholder"
        CType(Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ColumnHeader.Rows.Get(0).Height = 51.0!
        CType(Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        TextCellType16.WordWrap = True
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(0).CellType = TextCellType16
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(0).Label = "Name of the shareholder"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(0).Width = 153.0!
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType4.ItemData = New String() {"NRI", "VCP", "VCF", "SPC", "OTH"}
        ComboBoxCellType4.Items = New String() {"non-resident", "venture capital company", "venture capital fund", "specified company", "any other " & _
            "person"}
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(1).CellType = ComboBoxCellType4
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(1).Label = "Category of shareholder"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(1).Width = 115.0!
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType5.ItemData = New String() {"ES", "PS", "RS", "SS"}
        ComboBoxCellType5.Items = New String() {"Equity Shares", "Preference Shares", "Rights Shares", "Sweat Equity Shares"}
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(2).CellType = ComboBoxCellType5
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(2).Label = "Type of share"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(2).Width = 126.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "UUUUU####U"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(3).CellType = MaskCellType3
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(3).Label = "PAN"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(3).Width = 80.0!
        MaskCellType4.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType4.Mask = "##/##/####"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(4).CellType = MaskCellType4
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(4).Label = "Date of allotment"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(4).Width = 106.0!
        NumberCellType3.DecimalPlaces = 2
        NumberCellType3.FixedPoint = False
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = 0R
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(5).CellType = NumberCellType3
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(5).Label = "Number of shares held"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(5).Width = 111.0!
        NumberCellType4.DecimalPlaces = 2
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = 0R
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(6).CellType = NumberCellType4
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(6).Label = "Face value per share"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(6).Width = 105.0!
        NumberCellType5.DecimalPlaces = 2
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = 0R
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(7).CellType = NumberCellType5
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(7).Label = "Issue Price per share"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(7).Width = 93.0!
        NumberCellType6.DecimalPlaces = 2
        NumberCellType6.MaximumValue = 9999990000009.99R
        NumberCellType6.MinimumValue = 0R
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(8).CellType = NumberCellType6
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(8).Label = "Paid up value per share"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(8).Width = 74.0!
        MaskCellType5.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType5.Mask = "##/##/####"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(9).CellType = MaskCellType5
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(9).Label = "Date on which cease to be shareholder"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(9).Width = 104.0!
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.ItemData = New String() {"TS", "RR"}
        ComboBoxCellType6.Items = New String() {"Transfer/Sale", "Relinquishment of rights"}
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(10).CellType = ComboBoxCellType6
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(10).Label = "Mode of cessation"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(10).Width = 73.0!
        MaskCellType6.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType6.Mask = "UUUUU####U"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(11).CellType = MaskCellType6
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(11).Label = "In case of transfer, PAN of the new shareholder"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(11).Width = 137.0!
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.DefaultStyleName = "Text407"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Protect = False
        CType(Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 383)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label4.Size = New System.Drawing.Size(910, 19)
        Me.Label4.TabIndex = 343
        Me.Label4.Text = "C. Details of shareholders who is not a shareholder at the end of the previous ye" & _
    "ar but was a shareholder at any time during the previous year"
        '
        'sprDtlsShareAppMoneyAlltEndPrvYr
        '
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.About = "3.0.2004.2005"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.AccessibleDescription = "sprDtlsShareAppMoneyAlltEndPrvYr, Sheet1, Row 0, Column 0, "
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.ContextMenuStrip = Me.mnuOption
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.EditModeReplace = True
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.Location = New System.Drawing.Point(6, 261)
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.Name = "sprDtlsShareAppMoneyAlltEndPrvYr"
        NamedStyleColor34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyleColor34.Parent = "DataAreaDefault"
        NamedStyleText4.BackColor = System.Drawing.Color.White
        TextCellType1.MaxLength = 60
        NamedStyleText4.CellType = TextCellType1
        NamedStyleText4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyleText4.Parent = "DataAreaDefault"
        TextCellType2.MaxLength = 60
        NamedStyleText5.CellType = TextCellType2
        NamedStyleText5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyleText5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.DecimalSeparator = "."
        NumberCellType7.MaximumValue = 999999999999.0R
        NumberCellType7.MinimumValue = 0R
        NumberCellType7.Separator = ","
        NamedStyleNumber5.CellType = NumberCellType7
        NamedStyleNumber5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyleNumber5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyleColor34, NamedStyleText4, NamedStyleText5, NamedStyleNumber5})
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.RetainSelectionBlock = False
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1})
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.Size = New System.Drawing.Size(906, 110)
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.TabIndex = 342
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.TabStripRatio = 0.6R
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.TextTipAppearance = TipAppearance2
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1
        '
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Reset()
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.SheetName = "Sheet1"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ColumnCount = 11
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.RowCount = 1
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the applicant"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Category of applicant"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Type of share"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Others"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "PAN"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Date of application"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Number of shares applied for"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Face value per share"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Proposed issue price per share"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Share application money"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Share application premium"
        CType(Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ColumnHeader.Rows.Get(0).Height = 51.0!
        CType(Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        TextCellType3.WordWrap = True
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(0).CellType = TextCellType3
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(0).Label = "Name of the applicant"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(0).Width = 153.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType1.ItemData = New String() {"NRI", "VCP", "VCF", "SPC", "OTH"}
        ComboBoxCellType1.Items = New String() {"non-resident", "venture capital company", "venture capital fund", "specified company", "any other " & _
            "person"}
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(1).CellType = ComboBoxCellType1
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(1).Label = "Category of applicant"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(1).Width = 103.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType2.ItemData = New String() {"ES", "PS", "RS", "SS", "OT"}
        ComboBoxCellType2.Items = New String() {"Equity Shares", "Preference Shares", "Rights Shares", "Sweat Equity Shares", "Others"}
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(2).CellType = ComboBoxCellType2
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(2).Label = "Type of share"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(2).Width = 126.0!
        TextCellType4.WordWrap = True
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(3).Label = "Others"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(3).Width = 111.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "UUUUU####U"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(4).CellType = MaskCellType1
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(4).Label = "PAN"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(4).Width = 88.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(5).CellType = MaskCellType2
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(5).Label = "Date of application"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(5).Width = 135.0!
        NumberCellType8.DecimalPlaces = 2
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = 0R
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(6).CellType = NumberCellType8
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(6).Label = "Number of shares applied for"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(6).Width = 93.0!
        NumberCellType9.DecimalPlaces = 2
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = 0R
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(7).CellType = NumberCellType9
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(7).Label = "Face value per share"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(7).Width = 94.0!
        NumberCellType10.DecimalPlaces = 2
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = 0R
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(8).CellType = NumberCellType10
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(8).Label = "Proposed issue price per share"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(8).Width = 99.0!
        NumberCellType11.DecimalPlaces = 2
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = 0R
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(9).CellType = NumberCellType11
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(9).Label = "Share application money"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(9).Width = 104.0!
        NumberCellType12.DecimalPlaces = 2
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = 0R
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(10).CellType = NumberCellType12
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(10).Label = "Share application premium"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(10).Width = 104.0!
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Protect = False
        CType(Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Rows.Get(0).Height = 27.0!
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 233)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label5.Size = New System.Drawing.Size(586, 19)
        Me.Label5.TabIndex = 341
        Me.Label5.Text = "B.  Details of share application money pending allotment as at the end of the prev" & _
    "ious year"
        '
        'sprDtlsSHEndPreviousYearSU
        '
        Me.sprDtlsSHEndPreviousYearSU.About = "3.0.2004.2005"
        Me.sprDtlsSHEndPreviousYearSU.AccessibleDescription = "sprDtlsSHEndPreviousYearSU, Sheet1, Row 0, Column 0, "
        Me.sprDtlsSHEndPreviousYearSU.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsSHEndPreviousYearSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDtlsSHEndPreviousYearSU.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDtlsSHEndPreviousYearSU.ContextMenuStrip = Me.mnuOption
        Me.sprDtlsSHEndPreviousYearSU.EditModeReplace = True
        Me.sprDtlsSHEndPreviousYearSU.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsSHEndPreviousYearSU.Location = New System.Drawing.Point(6, 87)
        Me.sprDtlsSHEndPreviousYearSU.Name = "sprDtlsSHEndPreviousYearSU"
        NamedStyleColor341.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyleColor341.Parent = "DataAreaDefault"
        NamedStyleText406.BackColor = System.Drawing.Color.White
        TextCellType5.MaxLength = 60
        NamedStyleText406.CellType = TextCellType5
        NamedStyleText406.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyleText406.Parent = "DataAreaDefault"
        TextCellType6.MaxLength = 60
        NamedStyleText51.CellType = TextCellType6
        NamedStyleText51.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyleText51.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.DecimalSeparator = "."
        NumberCellType13.MaximumValue = 999999999999.0R
        NumberCellType13.MinimumValue = 0R
        NumberCellType13.Separator = ","
        NamedStyleNumber51.CellType = NumberCellType13
        NamedStyleNumber51.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyleNumber51.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprDtlsSHEndPreviousYearSU.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyleColor341, NamedStyleText406, NamedStyleText51, NamedStyleNumber51})
        Me.sprDtlsSHEndPreviousYearSU.RetainSelectionBlock = False
        Me.sprDtlsSHEndPreviousYearSU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsSHEndPreviousYearSU.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsSHEndPreviousYearSU_Sheet1})
        Me.sprDtlsSHEndPreviousYearSU.Size = New System.Drawing.Size(906, 135)
        Me.sprDtlsSHEndPreviousYearSU.TabIndex = 340
        Me.sprDtlsSHEndPreviousYearSU.TabStripRatio = 0.6R
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsSHEndPreviousYearSU.TextTipAppearance = TipAppearance3
        Me.sprDtlsSHEndPreviousYearSU.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsSHEndPreviousYearSU.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprDtlsSHEndPreviousYearSU_Sheet1
        '
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Reset()
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.SheetName = "Sheet1"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.ColumnCount = 11
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.RowCount = 1
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the Share Holder"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Category of shareholder"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Type of share"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Others"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "PAN"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Date of allotment"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Number of shares held"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Face value per share"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Issue Price per share"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Paid up value per share"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Share premium"
        CType(Me.sprDtlsSHEndPreviousYearSU_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.ColumnHeader.Rows.Get(0).Height = 51.0!
        CType(Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        TextCellType7.WordWrap = True
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(0).CellType = TextCellType7
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(0).Label = "Name of the Share Holder"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(0).Width = 153.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType3.ItemData = New String() {"NRI", "VCP", "VCF", "SPC", "OTH"}
        ComboBoxCellType3.Items = New String() {"non-resident", "venture capital company", "venture capital fund", "specified company", "any other " & _
            "person"}
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(1).CellType = ComboBoxCellType3
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(1).Label = "Category of shareholder"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(1).Width = 171.0!
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType7.ItemData = New String() {"ES", "PS", "RS", "SS", "BS", "OT"}
        ComboBoxCellType7.Items = New String() {"Equity Shares", "Preference Shares", "Rights Shares", "Sweat Equity Shares", "Bonus Shares", "Other" & _
            "s"}
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(2).CellType = ComboBoxCellType7
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(2).Label = "Type of share"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(2).Width = 126.0!
        TextCellType8.WordWrap = True
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(3).CellType = TextCellType8
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(3).Label = "Others"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(3).Width = 81.0!
        MaskCellType7.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType7.Mask = "UUUUU####U"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(4).CellType = MaskCellType7
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(4).Label = "PAN"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(4).Width = 80.0!
        MaskCellType8.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType8.Mask = "##/##/####"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(5).CellType = MaskCellType8
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(5).Label = "Date of allotment"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(5).Width = 111.0!
        NumberCellType14.DecimalPlaces = 2
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = 0R
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(6).CellType = NumberCellType14
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(6).Label = "Number of shares held"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(6).Width = 135.0!
        NumberCellType15.DecimalPlaces = 2
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = 0R
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(7).CellType = NumberCellType15
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(7).Label = "Face value per share"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(7).Width = 93.0!
        NumberCellType16.DecimalPlaces = 2
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = 0R
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(8).CellType = NumberCellType16
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(8).Label = "Issue Price per share"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(8).Width = 94.0!
        NumberCellType17.DecimalPlaces = 2
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = 0R
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(9).CellType = NumberCellType17
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(9).Label = "Paid up value per share"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(9).Width = 99.0!
        NumberCellType18.DecimalPlaces = 2
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = -99999999999999.0R
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(10).CellType = NumberCellType18
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(10).Label = "Share premium"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(10).Width = 63.0!
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Protect = False
        CType(Me.sprDtlsSHEndPreviousYearSU_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 59)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label6.Size = New System.Drawing.Size(377, 19)
        Me.Label6.TabIndex = 339
        Me.Label6.Text = "A.   Details of shareholding at the end of the previous year"
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.sprDtlsListedEquitySharesUC)
        Me.TabPage1.Controls.Add(Me.sprDtlsBldLandNotResHouseUC)
        Me.TabPage1.Controls.Add(Me.sprDtlsBldLandResHouseUC)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.sprDtlsLiabilitiesUC)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.sprDtlsJewelleryArchCollectionsUC)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.sprDtlsVehiclestransportUC)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.sprDtlsLoansAdvancesUC)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.sprDtlsCapitalContributionOthEntityUC)
        Me.TabPage1.Controls.Add(Me.sprDtlsOtherSecuritiesUC)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.sprDtlsUnListedEquitySharesUC)
        Me.TabPage1.Location = New System.Drawing.Point(126, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(894, 684)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Schedule AL-1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(16, 338)
        Me.Label28.Name = "Label28"
        Me.Label28.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label28.Size = New System.Drawing.Size(217, 19)
        Me.Label28.TabIndex = 366
        Me.Label28.Text = "C.  Details of listed equity shares"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(17, 199)
        Me.Label29.Name = "Label29"
        Me.Label29.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label29.Size = New System.Drawing.Size(527, 19)
        Me.Label29.TabIndex = 365
        Me.Label29.Text = "B.   Details of land or building or both not being in the nature of residential h" & _
    "ouse"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(14, 58)
        Me.Label30.Name = "Label30"
        Me.Label30.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label30.Size = New System.Drawing.Size(555, 19)
        Me.Label30.TabIndex = 364
        Me.Label30.Text = "A.   Details of building or land appurtenant there to, or both, being a residentia" & _
    "l house"
        '
        'sprDtlsListedEquitySharesUC
        '
        Me.sprDtlsListedEquitySharesUC.About = "3.0.2004.2005"
        Me.sprDtlsListedEquitySharesUC.AccessibleDescription = "sprDtlsListedEquitySharesUC, Sheet1, Row 0, Column 0, "
        Me.sprDtlsListedEquitySharesUC.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsListedEquitySharesUC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDtlsListedEquitySharesUC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDtlsListedEquitySharesUC.ContextMenuStrip = Me.mnuOption
        Me.sprDtlsListedEquitySharesUC.EditModeReplace = True
        Me.sprDtlsListedEquitySharesUC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsListedEquitySharesUC.Location = New System.Drawing.Point(16, 360)
        Me.sprDtlsListedEquitySharesUC.Name = "sprDtlsListedEquitySharesUC"
        NamedStyleColor342.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyleColor342.Parent = "DataAreaDefault"
        NamedStyleText408.BackColor = System.Drawing.Color.White
        TextCellType9.MaxLength = 60
        NamedStyleText408.CellType = TextCellType9
        NamedStyleText408.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyleText408.Parent = "DataAreaDefault"
        TextCellType10.MaxLength = 60
        NamedStyleText52.CellType = TextCellType10
        NamedStyleText52.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyleText52.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.DecimalSeparator = "."
        NumberCellType19.MaximumValue = 999999999999.0R
        NumberCellType19.MinimumValue = 0R
        NumberCellType19.Separator = ","
        NamedStyleNumber52.CellType = NumberCellType19
        NamedStyleNumber52.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyleNumber52.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprDtlsListedEquitySharesUC.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyleColor342, NamedStyleText408, NamedStyleText52, NamedStyleNumber52})
        Me.sprDtlsListedEquitySharesUC.RetainSelectionBlock = False
        Me.sprDtlsListedEquitySharesUC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsListedEquitySharesUC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsListedEquitySharesUC_Sheet1})
        Me.sprDtlsListedEquitySharesUC.Size = New System.Drawing.Size(884, 114)
        Me.sprDtlsListedEquitySharesUC.TabIndex = 363
        Me.sprDtlsListedEquitySharesUC.TabStripRatio = 0.6R
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsListedEquitySharesUC.TextTipAppearance = TipAppearance4
        Me.sprDtlsListedEquitySharesUC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsListedEquitySharesUC.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprDtlsListedEquitySharesUC_Sheet1
        '
        Me.sprDtlsListedEquitySharesUC_Sheet1.Reset()
        Me.sprDtlsListedEquitySharesUC_Sheet1.SheetName = "Sheet1"
        Me.sprDtlsListedEquitySharesUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnCount = 12
        Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.RowCount = 2
        Me.sprDtlsListedEquitySharesUC_Sheet1.RowCount = 2
    End Sub

End Class
