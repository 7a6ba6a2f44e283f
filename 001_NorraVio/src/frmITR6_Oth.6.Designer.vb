Partial Class frmITR6_Oth
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim TextCellType292097 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim MaskCellType163101 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NumberCellType2321 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2322 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2323 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim MaskCellType164101 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NumberCellType2324 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2325 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2326 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2327 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2328 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2329 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2330 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NamedStyle92097 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle92098 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType292098 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle92099 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType292099 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle92100 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType2331 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance92091 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType292100 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim MaskCellType164102 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NumberCellType2332 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2333 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2334 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2335 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2336 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2337 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NamedStyle92101 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle92102 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType292101 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle92103 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType292102 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle92104 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType2338 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance92092 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim NumberCellType2339 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2340 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim MaskCellType165101 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim ComboBoxCellType12 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType13 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim MaskCellType166101 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NumberCellType2341 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NamedStyle92105 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle92106 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType292103 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle92107 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType292104 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle92108 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType2342 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance92093 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType14 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim TextCellType292105 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType2343 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2344 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim MaskCellType167101 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim ComboBoxCellType15 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType16 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim MaskCellType168101 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NumberCellType2345 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NamedStyle92109 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle92110 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType292107 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle92111 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType292108 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle92112 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType2346 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance92094 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType17 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim TextCellType292109 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType292110 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType2347 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim MaskCellType169101 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Rows.Get(0).Height = 28.0!
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ColumnHeader.Rows.Get(1).Height = 62.0!
        CType(Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        CType(TextCellType292097, FarPoint.Win.Spread.CellType.EditBaseCellType).WordWrap = True
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(0).CellType = TextCellType292097
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(0).Label = "  "
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(0).Width = 165.0!
        MaskCellType163101.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType163101.Mask = "UUUUU####U"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(1).CellType = MaskCellType163101
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(1).Label = "  "
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(1).Width = 88.0!
        NumberCellType2321.DecimalPlaces = 0
        NumberCellType2321.MaximumValue = 99999999999999.0R
        NumberCellType2321.MinimumValue = 0.0R
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(2).CellType = NumberCellType2321
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(2).Label = "No of shares"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(2).Width = 62.0!
        NumberCellType2322.DecimalPlaces = 0
        NumberCellType2322.MaximumValue = 99999999999999.0R
        NumberCellType2322.MinimumValue = 0.0R
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(3).CellType = NumberCellType2322
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(3).Label = "Cost of aquisition"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(3).Width = 75.0!
        NumberCellType2323.DecimalPlaces = 0
        NumberCellType2323.MaximumValue = 99999999999999.0R
        NumberCellType2323.MinimumValue = 0.0R
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(4).CellType = NumberCellType2323
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(4).Label = "No of shares"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(4).Width = 49.0!
        MaskCellType164101.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType164101.Mask = "##/##/####"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(5).CellType = MaskCellType164101
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(5).Label = "Date of subscription  / purchase"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(5).Width = 98.0!
        NumberCellType2324.DecimalPlaces = 2
        NumberCellType2324.MaximumValue = 99999999999999.0R
        NumberCellType2324.MinimumValue = 0.0R
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(6).CellType = NumberCellType2324
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(6).Label = "Face value per share"
        NumberCellType2325.DecimalPlaces = 2
        NumberCellType2325.MaximumValue = 99999999999999.0R
        NumberCellType2325.MinimumValue = 0.0R
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(7).CellType = NumberCellType2325
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(7).Label = "Issue price per share (in case of fresh issue)"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(7).Width = 111.0!
        NumberCellType2326.DecimalPlaces = 2
        NumberCellType2326.MaximumValue = 99999999999999.0R
        NumberCellType2326.MinimumValue = 0.0R
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(8).CellType = NumberCellType2326
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(8).Label = "Purchase price per share (in case of purchase from existing shareholder) "
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(8).Width = 134.0!
        NumberCellType2327.DecimalPlaces = 0
        NumberCellType2327.MaximumValue = 99999999999999.0R
        NumberCellType2327.MinimumValue = 0.0R
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(9).CellType = NumberCellType2327
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(9).Label = "No. of shares"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(9).Width = 53.0!
        NumberCellType2328.DecimalPlaces = 2
        NumberCellType2328.MaximumValue = 99999999999999.0R
        NumberCellType2328.MinimumValue = 0.0R
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(10).CellType = NumberCellType2328
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(10).Label = "Sale considera tion "
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(10).Width = 84.0!
        NumberCellType2329.DecimalPlaces = 0
        NumberCellType2329.MaximumValue = 99999999999999.0R
        NumberCellType2329.MinimumValue = 0.0R
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(11).CellType = NumberCellType2329
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(11).Label = "No. of shares "
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(11).Width = 53.0!
        NumberCellType2330.DecimalPlaces = 2
        NumberCellType2330.MaximumValue = 99999999999999.0R
        NumberCellType2330.MinimumValue = 0.0R
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(12).CellType = NumberCellType2330
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(12).Label = "Cost of acquisition "
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.Columns.Get(12).Width = 73.0!
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.DefaultStyleName = "Text443"
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        CType(Me.sprDtlsUnListedEquitySharesUC_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprDtlsUnListedEquitySharesUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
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
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(894, 684)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Schedule AL-2"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(8, 962)
        Me.Label43.Name = "Label43"
        Me.Label43.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label43.Size = New System.Drawing.Size(740, 19)
        Me.Label43.TabIndex = 362
        Me.Label43.Text = "I.  Details of liabilities,  Details of loans, deposits and advances taken from a " &
    "person other than financial institution"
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
        Me.sprDtlsLiabilitiesSU.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsLiabilitiesSU.Location = New System.Drawing.Point(8, 992)
        Me.sprDtlsLiabilitiesSU.Name = "sprDtlsLiabilitiesSU"
        NamedStyle92097.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle92097.Parent = "DataAreaDefault"
        NamedStyle92098.BackColor = System.Drawing.Color.White
        TextCellType292098.MaxLength = 60
        NamedStyle92098.CellType = TextCellType292098
        NamedStyle92098.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle92098.Parent = "DataAreaDefault"
        TextCellType292099.MaxLength = 60
        NamedStyle92099.CellType = TextCellType292099
        NamedStyle92099.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle92099.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType2331.DecimalPlaces = 0
        NumberCellType2331.DecimalSeparator = "."
        NumberCellType2331.MaximumValue = 999999999999.0R
        NumberCellType2331.MinimumValue = 0.0R
        NumberCellType2331.Separator = ","
        NamedStyle92100.CellType = NumberCellType2331
        NamedStyle92100.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle92100.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprDtlsLiabilitiesSU.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle92097, NamedStyle92098, NamedStyle92099, NamedStyle92100})
        Me.sprDtlsLiabilitiesSU.RetainSelectionBlock = False
        Me.sprDtlsLiabilitiesSU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsLiabilitiesSU.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsLiabilitiesSU_Sheet1})
        Me.sprDtlsLiabilitiesSU.Size = New System.Drawing.Size(884, 84)
        Me.sprDtlsLiabilitiesSU.TabIndex = 361
        Me.sprDtlsLiabilitiesSU.TabStripRatio = 0.6R
        TipAppearance92091.BackColor = System.Drawing.SystemColors.Info
        TipAppearance92091.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance92091.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsLiabilitiesSU.TextTipAppearance = TipAppearance92091
        Me.sprDtlsLiabilitiesSU.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsLiabilitiesSU.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprDtlsLiabilitiesSU_Sheet1
        '
        Me.sprDtlsLiabilitiesSU_Sheet1.Reset()
        Me.sprDtlsLiabilitiesSU_Sheet1.SheetName = "Sheet1"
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
        CType(Me.sprDtlsLiabilitiesSU_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDtlsLiabilitiesSU_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsLiabilitiesSU_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsLiabilitiesSU_Sheet1.ColumnHeader.Rows.Get(0).Height = 39.0!
        CType(Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        CType(TextCellType292100, FarPoint.Win.Spread.CellType.EditBaseCellType).WordWrap = True
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(0).CellType = TextCellType292100
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(0).Label = "Name of the person"
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(0).Width = 145.0!
        MaskCellType164102.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType164102.Mask = "UUUUU####U"
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(1).CellType = MaskCellType164102
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(1).Label = "PAN"
        NumberCellType2332.DecimalPlaces = 0
        NumberCellType2332.MaximumValue = 99999999999999.0R
        NumberCellType2332.MinimumValue = 0.0R
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(2).CellType = NumberCellType2332
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(2).Label = "Opening Balance"
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(2).Width = 185.0!
        NumberCellType2333.DecimalPlaces = 0
        NumberCellType2333.MaximumValue = 99999999999999.0R
        NumberCellType2333.MinimumValue = 0.0R
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(3).CellType = NumberCellType2333
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(3).Label = "Amount received"
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(3).Width = 132.0!
        NumberCellType2334.DecimalPlaces = 0
        NumberCellType2334.MaximumValue = 99999999999999.0R
        NumberCellType2334.MinimumValue = 0.0R
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(4).CellType = NumberCellType2334
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(4).Label = "Amount paid"
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(4).Width = 124.0!
        NumberCellType2335.DecimalPlaces = 0
        NumberCellType2335.MaximumValue = 99999999999999.0R
        NumberCellType2335.MinimumValue = -10000000.0R
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(5).CellType = NumberCellType2335
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(5).Label = "Interest credited if any"
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(5).Width = 164.0!
        NumberCellType2336.DecimalPlaces = 0
        NumberCellType2336.MaximumValue = 99999999999999.0R
        NumberCellType2336.MinimumValue = 0.0R
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(6).CellType = NumberCellType2336
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(6).Label = "Closing balance"
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(6).Width = 129.0!
        NumberCellType2337.DecimalPlaces = 2
        NumberCellType2337.MaximumValue = 100.0R
        NumberCellType2337.MinimumValue = 0.0R
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(7).CellType = NumberCellType2337
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(7).Label = "Rate of interest (%)"
        Me.sprDtlsLiabilitiesSU_Sheet1.Columns.Get(7).Width = 103.0!
        Me.sprDtlsLiabilitiesSU_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsLiabilitiesSU_Sheet1.Protect = False
        CType(Me.sprDtlsLiabilitiesSU_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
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
        Me.Label42.Location = New System.Drawing.Point(6, 854)
        Me.Label42.Name = "Label42"
        Me.Label42.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label42.Size = New System.Drawing.Size(822, 19)
        Me.Label42.TabIndex = 360
        Me.Label42.Text = "H.  Details of archaeological collections, drawings, paintings, sculptures, any w" &
    "ork of art or bullion acquired since incorporation"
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
        Me.sprDtlsJewelleryAcquiredSU.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsJewelleryAcquiredSU.Location = New System.Drawing.Point(9, 763)
        Me.sprDtlsJewelleryAcquiredSU.Name = "sprDtlsJewelleryAcquiredSU"
        NamedStyle92101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle92101.Parent = "DataAreaDefault"
        NamedStyle92102.BackColor = System.Drawing.Color.White
        TextCellType292101.MaxLength = 60
        NamedStyle92102.CellType = TextCellType292101
        NamedStyle92102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle92102.Parent = "DataAreaDefault"
        TextCellType292102.MaxLength = 60
        NamedStyle92103.CellType = TextCellType292102
        NamedStyle92103.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle92103.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType2338.DecimalPlaces = 0
        NumberCellType2338.DecimalSeparator = "."
        NumberCellType2338.MaximumValue = 999999999999.0R
        NumberCellType2338.MinimumValue = 0.0R
        NumberCellType2338.Separator = ","
        NamedStyle92104.CellType = NumberCellType2338
        NamedStyle92104.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle92104.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprDtlsJewelleryAcquiredSU.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle92101, NamedStyle92102, NamedStyle92103, NamedStyle92104})
        Me.sprDtlsJewelleryAcquiredSU.RetainSelectionBlock = False
        Me.sprDtlsJewelleryAcquiredSU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsJewelleryAcquiredSU.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsJewelleryAcquiredSU_Sheet1})
        Me.sprDtlsJewelleryAcquiredSU.Size = New System.Drawing.Size(884, 84)
        Me.sprDtlsJewelleryAcquiredSU.TabIndex = 359
        Me.sprDtlsJewelleryAcquiredSU.TabStripRatio = 0.6R
        TipAppearance92092.BackColor = System.Drawing.SystemColors.Info
        TipAppearance92092.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance92092.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsJewelleryAcquiredSU.TextTipAppearance = TipAppearance92092
        Me.sprDtlsJewelleryAcquiredSU.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsJewelleryAcquiredSU.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprDtlsJewelleryAcquiredSU_Sheet1
        '
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Reset()
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.SheetName = "Sheet1"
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
        CType(Me.sprDtlsJewelleryAcquiredSU_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.ColumnHeader.Rows.Get(0).Height = 39.0!
        CType(Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        ComboBoxCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType11.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType11.ItemData = New String() {"GJ", "SJ", "PJ", "DJ", "OMJ", "OSJ", ""}
        ComboBoxCellType11.Items = New String() {"Gold Jewellery", "Silver Jewellery", "Platinum Jewellery", "Diamond Jewellery", "Other precious metal Jewellery", "Other precious stone Jewellery"}
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(0).CellType = ComboBoxCellType11
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(0).Label = "Particulars of asset"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(0).Width = 145.0!
        NumberCellType2339.DecimalPlaces = 0
        NumberCellType2339.MaximumValue = 99999999999999.0R
        NumberCellType2339.MinimumValue = 0.0R
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(1).CellType = NumberCellType2339
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(1).Label = "Quantity"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(1).Width = 185.0!
        NumberCellType2340.DecimalPlaces = 0
        NumberCellType2340.MaximumValue = 99999999999999.0R
        NumberCellType2340.MinimumValue = 0.0R
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(2).CellType = NumberCellType2340
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(2).Label = "Cost of acquisition"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(2).Width = 132.0!
        MaskCellType165101.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType165101.Mask = "##/##/####"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(3).CellType = MaskCellType165101
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(3).Label = "Date of acquisition"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(3).Width = 124.0!
        ComboBoxCellType12.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType12.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType12.ItemData = New String() {"ST", "IN"}
        ComboBoxCellType12.Items = New String() {"Stock in trade", "Investment"}
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(4).CellType = ComboBoxCellType12
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(4).Label = "Purpose for which used"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(4).Width = 164.0!
        ComboBoxCellType13.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType13.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType13.ItemData = New String() {"Y", "N"}
        ComboBoxCellType13.Items = New String() {"Yes", "No"}
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(5).CellType = ComboBoxCellType13
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(5).Label = "Whether transferred"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(5).Width = 129.0!
        MaskCellType166101.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType166101.Mask = "##/##/####"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(6).CellType = MaskCellType166101
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(6).Label = "If Yes date of transfer"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(6).Width = 103.0!
        NumberCellType2341.DecimalPlaces = 0
        NumberCellType2341.MaximumValue = 99999999999999.0R
        NumberCellType2341.MinimumValue = 0.0R
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(7).CellType = NumberCellType2341
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(7).Label = "Closing balance as at the end of the previous year, if any"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Columns.Get(7).Width = 135.0!
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsJewelleryAcquiredSU_Sheet1.Protect = False
        CType(Me.sprDtlsJewelleryAcquiredSU_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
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
        Me.Label41.Location = New System.Drawing.Point(6, 742)
        Me.Label41.Name = "Label41"
        Me.Label41.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label41.Size = New System.Drawing.Size(341, 19)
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
        Me.sprDtlsArchaeologicalCollctSU.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsArchaeologicalCollctSU.Location = New System.Drawing.Point(9, 876)
        Me.sprDtlsArchaeologicalCollctSU.Name = "sprDtlsArchaeologicalCollctSU"
        NamedStyle92105.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle92105.Parent = "DataAreaDefault"
        NamedStyle92106.BackColor = System.Drawing.Color.White
        TextCellType292103.MaxLength = 60
        NamedStyle92106.CellType = TextCellType292103
        NamedStyle92106.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle92106.Parent = "DataAreaDefault"
        TextCellType292104.MaxLength = 60
        NamedStyle92107.CellType = TextCellType292104
        NamedStyle92107.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle92107.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType2342.DecimalPlaces = 0
        NumberCellType2342.DecimalSeparator = "."
        NumberCellType2342.MaximumValue = 999999999999.0R
        NumberCellType2342.MinimumValue = 0.0R
        NumberCellType2342.Separator = ","
        NamedStyle92108.CellType = NumberCellType2342
        NamedStyle92108.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle92108.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprDtlsArchaeologicalCollctSU.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle92105, NamedStyle92106, NamedStyle92107, NamedStyle92108})
        Me.sprDtlsArchaeologicalCollctSU.RetainSelectionBlock = False
        Me.sprDtlsArchaeologicalCollctSU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsArchaeologicalCollctSU.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsArchaeologicalCollctSU_Sheet1})
        Me.sprDtlsArchaeologicalCollctSU.Size = New System.Drawing.Size(884, 84)
        Me.sprDtlsArchaeologicalCollctSU.TabIndex = 357
        Me.sprDtlsArchaeologicalCollctSU.TabStripRatio = 0.6R
        TipAppearance92093.BackColor = System.Drawing.SystemColors.Info
        TipAppearance92093.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance92093.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsArchaeologicalCollctSU.TextTipAppearance = TipAppearance92093
        Me.sprDtlsArchaeologicalCollctSU.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsArchaeologicalCollctSU.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprDtlsArchaeologicalCollctSU_Sheet1
        '
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Reset()
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.SheetName = "Sheet1"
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
        CType(Me.sprDtlsArchaeologicalCollctSU_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.ColumnHeader.Rows.Get(0).Height = 39.0!
        CType(Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        ComboBoxCellType14.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType14.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType14.ItemData = New String() {"AC", "DR", "PA", "WA", "BN", "OT"}
        ComboBoxCellType14.Items = New String() {"Archaeological Collections", "Drawings", "PaintingsSC - Sculptures", "Work of Art", "Bullion", "Others"}
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(0).CellType = ComboBoxCellType14
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(0).Label = "Particulars of asset"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(0).Width = 145.0!
        CType(TextCellType292105, FarPoint.Win.Spread.CellType.EditBaseCellType).WordWrap = True
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(1).CellType = TextCellType292105
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(1).Label = "Others"
        NumberCellType2343.DecimalPlaces = 0
        NumberCellType2343.MaximumValue = 99999999999999.0R
        NumberCellType2343.MinimumValue = 0.0R
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(2).CellType = NumberCellType2343
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(2).Label = "Quantity"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(2).Width = 185.0!
        NumberCellType2344.DecimalPlaces = 0
        NumberCellType2344.MaximumValue = 99999999999999.0R
        NumberCellType2344.MinimumValue = 0.0R
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(3).CellType = NumberCellType2344
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(3).Label = "Cost of acquisition"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(3).Width = 132.0!
        MaskCellType167101.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType167101.Mask = "##/##/####"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(4).CellType = MaskCellType167101
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(4).Label = "Date of acquisition"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(4).Width = 124.0!
        ComboBoxCellType15.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType15.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType15.ItemData = New String() {"ST", "IN"}
        ComboBoxCellType15.Items = New String() {"Stock in trade", "Investment"}
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(5).CellType = ComboBoxCellType15
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(5).Label = "Purpose for which used"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(5).Width = 164.0!
        ComboBoxCellType16.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType16.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType16.ItemData = New String() {"Y", "N"}
        ComboBoxCellType16.Items = New String() {"Yes", "No"}
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(6).CellType = ComboBoxCellType16
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(6).Label = "Whether transferred"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(6).Width = 129.0!
        MaskCellType168101.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType168101.Mask = "##/##/####"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(7).CellType = MaskCellType168101
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(7).Label = "If Yes date of transfer"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(7).Width = 103.0!
        NumberCellType2345.DecimalPlaces = 0
        NumberCellType2345.MaximumValue = 99999999999999.0R
        NumberCellType2345.MinimumValue = 0.0R
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(8).CellType = NumberCellType2345
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(8).Label = "Closing balance as at the end of the previous year, if any"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Columns.Get(8).Width = 170.0!
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsArchaeologicalCollctSU_Sheet1.Protect = False
        CType(Me.sprDtlsArchaeologicalCollctSU_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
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
        Me.sprDtlsVehiclestransportSU.AccessibleDescription = "sprDtlsVehiclestransportSU, Sheet1, Row 0, Column 0, "
        Me.sprDtlsVehiclestransportSU.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsVehiclestransportSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDtlsVehiclestransportSU.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDtlsVehiclestransportSU.ContextMenuStrip = Me.mnuOption
        Me.sprDtlsVehiclestransportSU.EditModeReplace = True
        Me.sprDtlsVehiclestransportSU.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsVehiclestransportSU.Location = New System.Drawing.Point(9, 655)
        Me.sprDtlsVehiclestransportSU.Name = "sprDtlsVehiclestransportSU"
        NamedStyle92109.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle92109.Parent = "DataAreaDefault"
        NamedStyle92110.BackColor = System.Drawing.Color.White
        TextCellType292107.MaxLength = 60
        NamedStyle92110.CellType = TextCellType292107
        NamedStyle92110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle92110.Parent = "DataAreaDefault"
        TextCellType292108.MaxLength = 60
        NamedStyle92111.CellType = TextCellType292108
        NamedStyle92111.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle92111.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType2346.DecimalPlaces = 0
        NumberCellType2346.DecimalSeparator = "."
        NumberCellType2346.MaximumValue = 999999999999.0R
        NumberCellType2346.MinimumValue = 0.0R
        NumberCellType2346.Separator = ","
        NamedStyle92112.CellType = NumberCellType2346
        NamedStyle92112.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle92112.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprDtlsVehiclestransportSU.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle92109, NamedStyle92110, NamedStyle92111, NamedStyle92112})
        Me.sprDtlsVehiclestransportSU.RetainSelectionBlock = False
        Me.sprDtlsVehiclestransportSU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsVehiclestransportSU.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsVehiclestransportSU_Sheet1})
        Me.sprDtlsVehiclestransportSU.Size = New System.Drawing.Size(884, 84)
        Me.sprDtlsVehiclestransportSU.TabIndex = 356
        Me.sprDtlsVehiclestransportSU.TabStripRatio = 0.6R
        TipAppearance92094.BackColor = System.Drawing.SystemColors.Info
        TipAppearance92094.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance92094.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsVehiclestransportSU.TextTipAppearance = TipAppearance92094
        Me.sprDtlsVehiclestransportSU.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsVehiclestransportSU.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprDtlsVehiclestransportSU_Sheet1
        '
        Me.sprDtlsVehiclestransportSU_Sheet1.Reset()
        Me.sprDtlsVehiclestransportSU_Sheet1.SheetName = "Sheet1"
        Me.sprDtlsVehiclestransportSU_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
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
        CType(Me.sprDtlsVehiclestransportSU_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDtlsVehiclestransportSU_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsVehiclestransportSU_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsVehiclestransportSU_Sheet1.ColumnHeader.Rows.Get(0).Height = 39.0!
        CType(Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        ComboBoxCellType17.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType17.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType17.ItemData = New String() {"M", "A", "Y", "O"}
        ComboBoxCellType17.Items = New String() {"Motor Vehicle", "Aircraft", "Yacht", "Others"}
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(0).CellType = ComboBoxCellType17
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(0).Label = "Particulars of asset"
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(0).Width = 145.0!
        CType(TextCellType292109, FarPoint.Win.Spread.CellType.EditBaseCellType).WordWrap = True
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(1).CellType = TextCellType292109
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(1).Label = "Others"
        CType(TextCellType292110, FarPoint.Win.Spread.CellType.EditBaseCellType).WordWrap = True
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(2).CellType = TextCellType292110
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(2).Label = "Registration number of vehicle"
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(2).Width = 185.0!
        NumberCellType2347.DecimalPlaces = 0
        NumberCellType2347.MaximumValue = 99999999999999.0R
        NumberCellType2347.MinimumValue = 0.0R
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(3).CellType = NumberCellType2347
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(3).Label = "Cost of acquisition"
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(3).Width = 132.0!
        MaskCellType169101.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType169101.Mask = "##/##/####"
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(4).CellType = MaskCellType169101
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(4).Label = "Date of acquisition"
        Me.sprDtlsVehiclestransportSU_Sheet1.Columns.Get(4).Width = 124.0!
    End Sub

End Class
