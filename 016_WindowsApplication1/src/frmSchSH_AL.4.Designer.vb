Partial Class frmSchSH_AL
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
    Dim NamedStyle343 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
    Dim NamedStyle344 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
    Dim TextCellType288 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
    Dim NamedStyle345 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
    Dim TextCellType289 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
    Dim NamedStyle346 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
    Dim NumberCellType202 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Dim TipAppearance23 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
    Dim NumberCellType203 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Dim ComboBoxCellType53 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
    Dim NumberCellType204 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Dim NumberCellType205 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Dim ComboBoxCellType54 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
    Dim NumberCellType206 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Dim NumberCellType207 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Dim ComboBoxCellType55 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
    Dim NumberCellType208 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Dim NumberCellType209 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Dim ComboBoxCellType56 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
    Dim NumberCellType210 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Dim NamedStyle347 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
    Dim NamedStyle348 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
    Dim TextCellType290 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
    Dim NamedStyle349 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
    Dim TextCellType291 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
    Dim NamedStyle350 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
    Dim NumberCellType211 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Dim TipAppearance24 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
    Dim TextCellType292 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
    Dim TextCellType293 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
    Dim MaskCellType53 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
    Dim NumberCellType212 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Dim ComboBoxCellType57 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
    Dim NamedStyle351 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
    Dim NamedStyle352 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
    Dim TextCellType294 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
    Dim NamedStyle353 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
    Dim TextCellType295 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
    Dim NamedStyle354 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
    Dim NumberCellType213 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Dim TipAppearance25 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
    Dim TextCellType296 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
    Dim TextCellType297 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
    Dim MaskCellType54 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
    Dim NumberCellType214 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Dim ComboBoxCellType58 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
    Dim NamedStyle355 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
    Dim NamedStyle356 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
    Dim TextCellType298 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
    Dim NamedStyle357 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
    Dim TextCellType299 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
    Dim NamedStyle358 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
    Dim NumberCellType215 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Dim TipAppearance26 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
    Dim TextCellType300 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
    Dim MaskCellType55 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
    Dim NumberCellType216 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Dim NumberCellType217 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Dim NumberCellType218 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Dim NumberCellType219 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Dim NumberCellType220 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Dim NumberCellType221 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Dim NamedStyle359 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
    Dim NamedStyle360 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
    Dim TextCellType301 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
    Dim NamedStyle361 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
    Dim TextCellType302 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
    Dim NamedStyle362 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
    Dim NumberCellType222 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
    Dim TipAppearance27 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
    Dim ComboBoxCellType59 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
    Me.Label28.Location = New System.Drawing.Point(21, 416)
    Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label28.Name = "Label28"
    Me.Label28.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
    Me.Label28.Size = New System.Drawing.Size(257, 23)
    Me.Label28.TabIndex = 366
    Me.Label28.Text = "C.  Details of listed equity shares"
    '
    'Label29
    '
    Me.Label29.AutoSize = True
    Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label29.Location = New System.Drawing.Point(23, 244)
    Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label29.Name = "Label29"
    Me.Label29.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
    Me.Label29.Size = New System.Drawing.Size(614, 23)
    Me.Label29.TabIndex = 365
    Me.Label29.Text = "B.   Details of land or building or both not being in the nature of residential h" &
    "ouse"
    '
    'Label30
    '
    Me.Label30.AutoSize = True
    Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label30.Location = New System.Drawing.Point(19, 70)
    Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label30.Name = "Label30"
    Me.Label30.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
    Me.Label30.Size = New System.Drawing.Size(646, 23)
    Me.Label30.TabIndex = 364
    Me.Label30.Text = "A.   Details of building or land appurtenant there to, or both, being a residenti" &
    "al house"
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
    Me.sprDtlsListedEquitySharesUC.Location = New System.Drawing.Point(21, 443)
    Me.sprDtlsListedEquitySharesUC.Margin = New System.Windows.Forms.Padding(4)
    Me.sprDtlsListedEquitySharesUC.Name = "sprDtlsListedEquitySharesUC"
    NamedStyle343.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
    NamedStyle343.Parent = "DataAreaDefault"
    NamedStyle344.BackColor = System.Drawing.Color.White
    TextCellType288.MaxLength = 60
    NamedStyle344.CellType = TextCellType288
    NamedStyle344.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
    NamedStyle344.Parent = "DataAreaDefault"
    TextCellType289.MaxLength = 60
    NamedStyle345.CellType = TextCellType289
    NamedStyle345.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    NamedStyle345.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
    NumberCellType202.DecimalPlaces = 0
    NumberCellType202.DecimalSeparator = "."
    NumberCellType202.MaximumValue = 999999999999.0R
    NumberCellType202.MinimumValue = 0R
    NumberCellType202.Separator = ","
    NamedStyle346.CellType = NumberCellType202
    NamedStyle346.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
    NamedStyle346.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
    Me.sprDtlsListedEquitySharesUC.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle343, NamedStyle344, NamedStyle345, NamedStyle346})
    Me.sprDtlsListedEquitySharesUC.RetainSelectionBlock = False
    Me.sprDtlsListedEquitySharesUC.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.sprDtlsListedEquitySharesUC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsListedEquitySharesUC_Sheet1})
    Me.sprDtlsListedEquitySharesUC.Size = New System.Drawing.Size(1178, 140)
    Me.sprDtlsListedEquitySharesUC.TabIndex = 363
    Me.sprDtlsListedEquitySharesUC.TabStripRatio = 0.6R
    TipAppearance23.BackColor = System.Drawing.SystemColors.Info
    TipAppearance23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
    TipAppearance23.ForeColor = System.Drawing.SystemColors.InfoText
    Me.sprDtlsListedEquitySharesUC.TextTipAppearance = TipAppearance23
    Me.sprDtlsListedEquitySharesUC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
    Me.sprDtlsListedEquitySharesUC.VisualStyles = FarPoint.Win.VisualStyles.Off
    '
    'sprDtlsListedEquitySharesUC_Sheet1
    '
    Me.sprDtlsListedEquitySharesUC_Sheet1.Reset()
    Me.sprDtlsListedEquitySharesUC_Sheet1.SheetName = "Sheet1"
    Me.sprDtlsListedEquitySharesUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnCount = 12
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.RowCount = 2
    Me.sprDtlsListedEquitySharesUC_Sheet1.RowCount = 2
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 3
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Opening balance"
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(0, 3).ColumnSpan = 3
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Shares acquired during the year"
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(0, 6).ColumnSpan = 3
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Shares transferred during the year"
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(0, 9).ColumnSpan = 3
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Closing Balance"
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "No. of Shares"
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Types of Shares"
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "cost of acquisition"
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "No. of Shares"
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Types of Shares"
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "cost of acquisition"
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "No. of Shares"
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "Types of Shares"
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "Sale consideration"
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "No. of Shares"
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "Types of Shares"
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Cells.Get(1, 11).Value = "cost of acquisition"
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Rows.Get(0).Height = 27.0!
    Me.sprDtlsListedEquitySharesUC_Sheet1.ColumnHeader.Rows.Get(1).Height = 42.0!
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
    NumberCellType203.DecimalPlaces = 0
    NumberCellType203.MaximumValue = 99999999999999.0R
    NumberCellType203.MinimumValue = 0R
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(0).CellType = NumberCellType203
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(0).Label = "No. of Shares"
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(0).Locked = False
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(0).Width = 86.0!
    ComboBoxCellType53.ButtonAlign = FarPoint.Win.ButtonAlign.Right
    ComboBoxCellType53.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
    ComboBoxCellType53.ItemData = New String() {"ES", "BS"}
    ComboBoxCellType53.Items = New String() {"Equity Shares", "Bonus Shares"}
    ComboBoxCellType53.ListWidth = 0
    ComboBoxCellType53.MaxDrop = 15
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(1).CellType = ComboBoxCellType53
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(1).Label = "Types of Shares"
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(1).Width = 83.0!
    NumberCellType204.DecimalPlaces = 2
    NumberCellType204.MaximumValue = 99999999999999.0R
    NumberCellType204.MinimumValue = 0R
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(2).CellType = NumberCellType204
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(2).Label = "cost of acquisition"
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(2).Width = 111.0!
    NumberCellType205.DecimalPlaces = 0
    NumberCellType205.MaximumValue = 99999999999999.0R
    NumberCellType205.MinimumValue = 0R
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(3).CellType = NumberCellType205
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(3).Label = "No. of Shares"
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(3).Width = 74.0!
    ComboBoxCellType54.ButtonAlign = FarPoint.Win.ButtonAlign.Right
    ComboBoxCellType54.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
    ComboBoxCellType54.ItemData = New String() {"ES", "BS"}
    ComboBoxCellType54.Items = New String() {"Equity Shares", "Bonus Shares"}
    ComboBoxCellType54.ListWidth = 0
    ComboBoxCellType54.MaxDrop = 15
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(4).CellType = ComboBoxCellType54
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(4).Label = "Types of Shares"
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(4).Width = 99.0!
    NumberCellType206.DecimalPlaces = 0
    NumberCellType206.MaximumValue = 99999999999999.0R
    NumberCellType206.MinimumValue = 0R
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(5).CellType = NumberCellType206
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(5).Label = "cost of acquisition"
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(5).Width = 99.0!
    NumberCellType207.DecimalPlaces = 0
    NumberCellType207.MaximumValue = 99999999999999.0R
    NumberCellType207.MinimumValue = 0R
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(6).CellType = NumberCellType207
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(6).Label = "No. of Shares"
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(6).Width = 75.0!
    ComboBoxCellType55.ButtonAlign = FarPoint.Win.ButtonAlign.Right
    ComboBoxCellType55.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
    ComboBoxCellType55.ItemData = New String() {"ES", "BS"}
    ComboBoxCellType55.Items = New String() {"Equity Shares", "Bonus Shares"}
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(7).CellType = ComboBoxCellType55
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(7).Label = "Types of Shares"
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(7).Width = 98.0!
    NumberCellType208.DecimalPlaces = 2
    NumberCellType208.MaximumValue = 99999999999999.0R
    NumberCellType208.MinimumValue = 0R
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(8).CellType = NumberCellType208
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(8).Label = "Sale consideration"
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(8).Width = 98.0!
    NumberCellType209.DecimalPlaces = 0
    NumberCellType209.MaximumValue = 99999999999999.0R
    NumberCellType209.MinimumValue = 0R
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(9).CellType = NumberCellType209
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(9).Label = "No. of Shares"
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(9).Width = 75.0!
    ComboBoxCellType56.ButtonAlign = FarPoint.Win.ButtonAlign.Right
    ComboBoxCellType56.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
    ComboBoxCellType56.ItemData = New String() {"ES", "BS"}
    ComboBoxCellType56.Items = New String() {"Equity Shares", "Bonus Shares"}
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(10).CellType = ComboBoxCellType56
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(10).Label = "Types of Shares"
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(10).Width = 84.0!
    NumberCellType210.DecimalPlaces = 2
    NumberCellType210.MaximumValue = 99999999999999.0R
    NumberCellType210.MinimumValue = 0R
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(11).CellType = NumberCellType210
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(11).Label = "cost of acquisition"
    Me.sprDtlsListedEquitySharesUC_Sheet1.Columns.Get(11).Width = 103.0!
    Me.sprDtlsListedEquitySharesUC_Sheet1.DefaultStyleName = "Text407"
    Me.sprDtlsListedEquitySharesUC_Sheet1.Protect = False
    Me.sprDtlsListedEquitySharesUC_Sheet1.RowHeader.Columns.Default.Resizable = True
    Me.sprDtlsListedEquitySharesUC_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
    Me.sprDtlsListedEquitySharesUC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
    Me.sprDtlsListedEquitySharesUC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
    Me.sprDtlsListedEquitySharesUC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
    Me.sprDtlsListedEquitySharesUC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
    Me.sprDtlsListedEquitySharesUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    '
    'sprDtlsBldLandNotResHouseUC
    '
    Me.sprDtlsBldLandNotResHouseUC.About = "3.0.2004.2005"
    Me.sprDtlsBldLandNotResHouseUC.AccessibleDescription = "sprDtlsBldLandNotResHouseUC, Sheet1, Row 0, Column 0, "
    Me.sprDtlsBldLandNotResHouseUC.BackColor = System.Drawing.Color.Transparent
    Me.sprDtlsBldLandNotResHouseUC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.sprDtlsBldLandNotResHouseUC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
    Me.sprDtlsBldLandNotResHouseUC.ContextMenuStrip = Me.mnuOption
    Me.sprDtlsBldLandNotResHouseUC.EditModeReplace = True
    Me.sprDtlsBldLandNotResHouseUC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
    Me.sprDtlsBldLandNotResHouseUC.Location = New System.Drawing.Point(21, 272)
    Me.sprDtlsBldLandNotResHouseUC.Margin = New System.Windows.Forms.Padding(4)
    Me.sprDtlsBldLandNotResHouseUC.Name = "sprDtlsBldLandNotResHouseUC"
    NamedStyle347.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
    NamedStyle347.Parent = "DataAreaDefault"
    NamedStyle348.BackColor = System.Drawing.Color.White
    TextCellType290.MaxLength = 60
    NamedStyle348.CellType = TextCellType290
    NamedStyle348.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
    NamedStyle348.Parent = "DataAreaDefault"
    TextCellType291.MaxLength = 60
    NamedStyle349.CellType = TextCellType291
    NamedStyle349.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    NamedStyle349.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
    NumberCellType211.DecimalPlaces = 0
    NumberCellType211.DecimalSeparator = "."
    NumberCellType211.MaximumValue = 999999999999.0R
    NumberCellType211.MinimumValue = 0R
    NumberCellType211.Separator = ","
    NamedStyle350.CellType = NumberCellType211
    NamedStyle350.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
    NamedStyle350.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
    Me.sprDtlsBldLandNotResHouseUC.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle347, NamedStyle348, NamedStyle349, NamedStyle350})
    Me.sprDtlsBldLandNotResHouseUC.RetainSelectionBlock = False
    Me.sprDtlsBldLandNotResHouseUC.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.sprDtlsBldLandNotResHouseUC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsBldLandNotResHouseUC_Sheet1})
    Me.sprDtlsBldLandNotResHouseUC.Size = New System.Drawing.Size(1178, 140)
    Me.sprDtlsBldLandNotResHouseUC.TabIndex = 362
    Me.sprDtlsBldLandNotResHouseUC.TabStripRatio = 0.6R
    TipAppearance24.BackColor = System.Drawing.SystemColors.Info
    TipAppearance24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
    TipAppearance24.ForeColor = System.Drawing.SystemColors.InfoText
    Me.sprDtlsBldLandNotResHouseUC.TextTipAppearance = TipAppearance24
    Me.sprDtlsBldLandNotResHouseUC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
    Me.sprDtlsBldLandNotResHouseUC.VisualStyles = FarPoint.Win.VisualStyles.Off
    '
    'sprDtlsBldLandNotResHouseUC_Sheet1
    '
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.Reset()
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.SheetName = "Sheet1"
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.ColumnCount = 5
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.RowCount = 1
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Address"
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PIN"
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date of acquisition"
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Cost of acquisition Rs"
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Purpose for which used"
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.ColumnHeader.Rows.Get(0).Height = 27.0!
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
    TextCellType292.WordWrap = True
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.Columns.Get(0).CellType = TextCellType292
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.Columns.Get(0).Label = "Address"
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.Columns.Get(0).Locked = False
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.Columns.Get(0).Width = 256.0!
    TextCellType293.MaxLength = 8
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.Columns.Get(1).CellType = TextCellType293
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.Columns.Get(1).Label = "PIN"
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.Columns.Get(1).Width = 101.0!
    MaskCellType53.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
    MaskCellType53.Mask = "##/##/####"
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.Columns.Get(2).CellType = MaskCellType53
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.Columns.Get(2).Label = "Date of acquisition"
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.Columns.Get(2).Width = 126.0!
    NumberCellType212.DecimalPlaces = 2
    NumberCellType212.MaximumValue = 99999999999999.0R
    NumberCellType212.MinimumValue = 0R
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.Columns.Get(3).CellType = NumberCellType212
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.Columns.Get(3).Label = "Cost of acquisition Rs"
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.Columns.Get(3).Width = 151.0!
    ComboBoxCellType57.ButtonAlign = FarPoint.Win.ButtonAlign.Right
    ComboBoxCellType57.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
    ComboBoxCellType57.ItemData = New String() {"OO", "FA", "WH", "GD", "RE", "LE", "ST", "IN", "BO"}
    ComboBoxCellType57.Items = New String() {"Own Office", "Factory", "Warehouse", "Godown", "Renting", "Leasing", "Stock in trade", "Investment", "Persons who were beneficial owners of shares holding not less than 10% of the voting power " &
        "at any time of the previous year"}
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.Columns.Get(4).CellType = ComboBoxCellType57
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.Columns.Get(4).Label = "Purpose for which used"
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.Columns.Get(4).Width = 196.0!
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.DefaultStyleName = "Text407"
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.Protect = False
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.RowHeader.Columns.Default.Resizable = True
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
    Me.sprDtlsBldLandNotResHouseUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    '
    'sprDtlsBldLandResHouseUC
    '
    Me.sprDtlsBldLandResHouseUC.About = "3.0.2004.2005"
    Me.sprDtlsBldLandResHouseUC.AccessibleDescription = "sprDtlsBldLandResHouseUC, Sheet1, Row 0, Column 0, "
    Me.sprDtlsBldLandResHouseUC.BackColor = System.Drawing.Color.Transparent
    Me.sprDtlsBldLandResHouseUC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.sprDtlsBldLandResHouseUC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
    Me.sprDtlsBldLandResHouseUC.ContextMenuStrip = Me.mnuOption
    Me.sprDtlsBldLandResHouseUC.EditModeReplace = True
    Me.sprDtlsBldLandResHouseUC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
    Me.sprDtlsBldLandResHouseUC.Location = New System.Drawing.Point(12, 97)
    Me.sprDtlsBldLandResHouseUC.Margin = New System.Windows.Forms.Padding(4)
    Me.sprDtlsBldLandResHouseUC.Name = "sprDtlsBldLandResHouseUC"
    NamedStyle351.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
    NamedStyle351.Parent = "DataAreaDefault"
    NamedStyle352.BackColor = System.Drawing.Color.White
    TextCellType294.MaxLength = 60
    NamedStyle352.CellType = TextCellType294
    NamedStyle352.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
    NamedStyle352.Parent = "DataAreaDefault"
    TextCellType295.MaxLength = 60
    NamedStyle353.CellType = TextCellType295
    NamedStyle353.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    NamedStyle353.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
    NumberCellType213.DecimalPlaces = 0
    NumberCellType213.DecimalSeparator = "."
    NumberCellType213.MaximumValue = 999999999999.0R
    NumberCellType213.MinimumValue = 0R
    NumberCellType213.Separator = ","
    NamedStyle354.CellType = NumberCellType213
    NamedStyle354.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
    NamedStyle354.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
    Me.sprDtlsBldLandResHouseUC.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle351, NamedStyle352, NamedStyle353, NamedStyle354})
    Me.sprDtlsBldLandResHouseUC.RetainSelectionBlock = False
    Me.sprDtlsBldLandResHouseUC.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.sprDtlsBldLandResHouseUC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsBldLandResHouseUC_Sheet1})
    Me.sprDtlsBldLandResHouseUC.Size = New System.Drawing.Size(1178, 140)
    Me.sprDtlsBldLandResHouseUC.TabIndex = 361
    Me.sprDtlsBldLandResHouseUC.TabStripRatio = 0.6R
    TipAppearance25.BackColor = System.Drawing.SystemColors.Info
    TipAppearance25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
    TipAppearance25.ForeColor = System.Drawing.SystemColors.InfoText
    Me.sprDtlsBldLandResHouseUC.TextTipAppearance = TipAppearance25
    Me.sprDtlsBldLandResHouseUC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
    Me.sprDtlsBldLandResHouseUC.VisualStyles = FarPoint.Win.VisualStyles.Off
    '
    'sprDtlsBldLandResHouseUC_Sheet1
    '
    Me.sprDtlsBldLandResHouseUC_Sheet1.Reset()
    Me.sprDtlsBldLandResHouseUC_Sheet1.SheetName = "Sheet1"
    Me.sprDtlsBldLandResHouseUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    Me.sprDtlsBldLandResHouseUC_Sheet1.ColumnCount = 5
    Me.sprDtlsBldLandResHouseUC_Sheet1.RowCount = 1
    Me.sprDtlsBldLandResHouseUC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Address"
    Me.sprDtlsBldLandResHouseUC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PIN"
    Me.sprDtlsBldLandResHouseUC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date of acquisition"
    Me.sprDtlsBldLandResHouseUC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Cost of acquisition Rs"
    Me.sprDtlsBldLandResHouseUC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Purpose for which used"
    Me.sprDtlsBldLandResHouseUC_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
    Me.sprDtlsBldLandResHouseUC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
    Me.sprDtlsBldLandResHouseUC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
    Me.sprDtlsBldLandResHouseUC_Sheet1.ColumnHeader.Rows.Get(0).Height = 27.0!
    Me.sprDtlsBldLandResHouseUC_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
    TextCellType296.WordWrap = True
    Me.sprDtlsBldLandResHouseUC_Sheet1.Columns.Get(0).CellType = TextCellType296
    Me.sprDtlsBldLandResHouseUC_Sheet1.Columns.Get(0).Label = "Address"
    Me.sprDtlsBldLandResHouseUC_Sheet1.Columns.Get(0).Locked = False
    Me.sprDtlsBldLandResHouseUC_Sheet1.Columns.Get(0).Width = 256.0!
    TextCellType297.MaxLength = 8
    Me.sprDtlsBldLandResHouseUC_Sheet1.Columns.Get(1).CellType = TextCellType297
    Me.sprDtlsBldLandResHouseUC_Sheet1.Columns.Get(1).Label = "PIN"
    Me.sprDtlsBldLandResHouseUC_Sheet1.Columns.Get(1).Width = 101.0!
    MaskCellType54.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
    MaskCellType54.Mask = "##/##/####"
    Me.sprDtlsBldLandResHouseUC_Sheet1.Columns.Get(2).CellType = MaskCellType54
    Me.sprDtlsBldLandResHouseUC_Sheet1.Columns.Get(2).Label = "Date of acquisition"
    Me.sprDtlsBldLandResHouseUC_Sheet1.Columns.Get(2).Width = 126.0!
    NumberCellType214.DecimalPlaces = 2
    NumberCellType214.MaximumValue = 99999999999999.0R
    NumberCellType214.MinimumValue = 0R
    Me.sprDtlsBldLandResHouseUC_Sheet1.Columns.Get(3).CellType = NumberCellType214
    Me.sprDtlsBldLandResHouseUC_Sheet1.Columns.Get(3).Label = "Cost of acquisition Rs"
    Me.sprDtlsBldLandResHouseUC_Sheet1.Columns.Get(3).Width = 151.0!
    ComboBoxCellType58.ButtonAlign = FarPoint.Win.ButtonAlign.Right
    ComboBoxCellType58.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
    ComboBoxCellType58.ItemData = New String() {"GH", "DQ", "DU", "SQ", "OO", "RE", "LE", "ST", "IN", "BO"}
    ComboBoxCellType58.Items = New String() {"Guest House", "Director Quarter", "Director Use", "Staff Quarters", "Own Office", "Renting", "Leasing", "Stock in trade", "Investment", "Persons who were beneficial owners of shares holding not less than 10% of the voting power " &
        "at any time of the previous year"}
    Me.sprDtlsBldLandResHouseUC_Sheet1.Columns.Get(4).CellType = ComboBoxCellType58
    Me.sprDtlsBldLandResHouseUC_Sheet1.Columns.Get(4).Label = "Purpose for which used"
    Me.sprDtlsBldLandResHouseUC_Sheet1.Columns.Get(4).Width = 196.0!
    Me.sprDtlsBldLandResHouseUC_Sheet1.DefaultStyleName = "Text407"
    Me.sprDtlsBldLandResHouseUC_Sheet1.Protect = False
    Me.sprDtlsBldLandResHouseUC_Sheet1.RowHeader.Columns.Default.Resizable = True
    Me.sprDtlsBldLandResHouseUC_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
    Me.sprDtlsBldLandResHouseUC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
    Me.sprDtlsBldLandResHouseUC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
    Me.sprDtlsBldLandResHouseUC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
    Me.sprDtlsBldLandResHouseUC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
    Me.sprDtlsBldLandResHouseUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    '
    'Label27
    '
    Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label27.Location = New System.Drawing.Point(8, 14)
    Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label27.Name = "Label27"
    Me.Label27.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
    Me.Label27.Size = New System.Drawing.Size(1209, 47)
    Me.Label27.TabIndex = 360
    Me.Label27.Text = "Schedule AL-1 : Assets and liabilities as at the end of the year (mandatorily req" &
    "uired to be filled up by an unlisted company) (other than a start-up for which S" &
    "chedule AL-2 is to be filled up)"
    '
    'Label19
    '
    Me.Label19.AutoSize = True
    Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label19.Location = New System.Drawing.Point(17, 1563)
    Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label19.Name = "Label19"
    Me.Label19.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
    Me.Label19.Size = New System.Drawing.Size(169, 23)
    Me.Label19.TabIndex = 352
    Me.Label19.Text = "J. Details of liabilities"
    '
    'sprDtlsLiabilitiesUC
    '
    Me.sprDtlsLiabilitiesUC.About = "3.0.2004.2005"
    Me.sprDtlsLiabilitiesUC.AccessibleDescription = "sprDtlsLiabilitiesUC, Sheet1, Row 0, Column 0, "
    Me.sprDtlsLiabilitiesUC.BackColor = System.Drawing.Color.Transparent
    Me.sprDtlsLiabilitiesUC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.sprDtlsLiabilitiesUC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
    Me.sprDtlsLiabilitiesUC.ContextMenuStrip = Me.mnuOption
    Me.sprDtlsLiabilitiesUC.EditModeReplace = True
    Me.sprDtlsLiabilitiesUC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
    Me.sprDtlsLiabilitiesUC.Location = New System.Drawing.Point(16, 1590)
    Me.sprDtlsLiabilitiesUC.Margin = New System.Windows.Forms.Padding(4)
    Me.sprDtlsLiabilitiesUC.Name = "sprDtlsLiabilitiesUC"
    NamedStyle355.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
    NamedStyle355.Parent = "DataAreaDefault"
    NamedStyle356.BackColor = System.Drawing.Color.White
    TextCellType298.MaxLength = 60
    NamedStyle356.CellType = TextCellType298
    NamedStyle356.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
    NamedStyle356.Parent = "DataAreaDefault"
    TextCellType299.MaxLength = 60
    NamedStyle357.CellType = TextCellType299
    NamedStyle357.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    NamedStyle357.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
    NumberCellType215.DecimalPlaces = 0
    NumberCellType215.DecimalSeparator = "."
    NumberCellType215.MaximumValue = 999999999999.0R
    NumberCellType215.MinimumValue = 0R
    NumberCellType215.Separator = ","
    NamedStyle358.CellType = NumberCellType215
    NamedStyle358.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
    NamedStyle358.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
    Me.sprDtlsLiabilitiesUC.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle355, NamedStyle356, NamedStyle357, NamedStyle358})
    Me.sprDtlsLiabilitiesUC.RetainSelectionBlock = False
    Me.sprDtlsLiabilitiesUC.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.sprDtlsLiabilitiesUC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsLiabilitiesUC_Sheet1})
    Me.sprDtlsLiabilitiesUC.Size = New System.Drawing.Size(1207, 108)
    Me.sprDtlsLiabilitiesUC.TabIndex = 351
    Me.sprDtlsLiabilitiesUC.TabStripRatio = 0.6R
    TipAppearance26.BackColor = System.Drawing.SystemColors.Info
    TipAppearance26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
    TipAppearance26.ForeColor = System.Drawing.SystemColors.InfoText
    Me.sprDtlsLiabilitiesUC.TextTipAppearance = TipAppearance26
    Me.sprDtlsLiabilitiesUC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
    Me.sprDtlsLiabilitiesUC.VisualStyles = FarPoint.Win.VisualStyles.Off
    '
    'sprDtlsLiabilitiesUC_Sheet1
    '
    Me.sprDtlsLiabilitiesUC_Sheet1.Reset()
    Me.sprDtlsLiabilitiesUC_Sheet1.SheetName = "Sheet1"
    Me.sprDtlsLiabilitiesUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    Me.sprDtlsLiabilitiesUC_Sheet1.ColumnCount = 8
    Me.sprDtlsLiabilitiesUC_Sheet1.RowCount = 1
    Me.sprDtlsLiabilitiesUC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the person"
    Me.sprDtlsLiabilitiesUC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
    Me.sprDtlsLiabilitiesUC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Opening Balance"
    Me.sprDtlsLiabilitiesUC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount received"
    Me.sprDtlsLiabilitiesUC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount paid"
    Me.sprDtlsLiabilitiesUC_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Interest credited if any"
    Me.sprDtlsLiabilitiesUC_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Closing balance"
    Me.sprDtlsLiabilitiesUC_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Rate of interest (%)"
    Me.sprDtlsLiabilitiesUC_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
    Me.sprDtlsLiabilitiesUC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
    Me.sprDtlsLiabilitiesUC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
    Me.sprDtlsLiabilitiesUC_Sheet1.ColumnHeader.Rows.Get(0).Height = 33.0!
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
    TextCellType300.WordWrap = True
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(0).CellType = TextCellType300
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(0).Label = "Name of the person"
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(0).Width = 153.0!
    MaskCellType55.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
    MaskCellType55.Mask = "UUUUU####U"
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(1).CellType = MaskCellType55
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(1).Label = "PAN"
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(1).Width = 115.0!
    NumberCellType216.DecimalPlaces = 0
    NumberCellType216.MaximumValue = 99999999999999.0R
    NumberCellType216.MinimumValue = 0R
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(2).CellType = NumberCellType216
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(2).Label = "Opening Balance"
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(2).Width = 126.0!
    NumberCellType217.DecimalPlaces = 0
    NumberCellType217.MaximumValue = 99999999999999.0R
    NumberCellType217.MinimumValue = 0R
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(3).CellType = NumberCellType217
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(3).Label = "Amount received"
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(3).Width = 130.0!
    NumberCellType218.DecimalPlaces = 0
    NumberCellType218.FixedPoint = False
    NumberCellType218.MaximumValue = 99999999999999.0R
    NumberCellType218.MinimumValue = 0R
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(4).CellType = NumberCellType218
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(4).Label = "Amount paid"
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(4).Width = 138.0!
    NumberCellType219.DecimalPlaces = 0
    NumberCellType219.MaximumValue = 99999999999999.0R
    NumberCellType219.MinimumValue = 0R
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(5).CellType = NumberCellType219
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(5).Label = "Interest credited if any"
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(5).Width = 142.0!
    NumberCellType220.DecimalPlaces = 0
    NumberCellType220.MaximumValue = 99999999999999.0R
    NumberCellType220.MinimumValue = 0R
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(6).CellType = NumberCellType220
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(6).Label = "Closing balance"
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(6).Width = 89.0!
    NumberCellType221.DecimalPlaces = 2
    NumberCellType221.FixedPoint = False
    NumberCellType221.MaximumValue = 100.0R
    NumberCellType221.MinimumValue = 0R
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(7).CellType = NumberCellType221
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(7).Label = "Rate of interest (%)"
    Me.sprDtlsLiabilitiesUC_Sheet1.Columns.Get(7).Width = 120.0!
    Me.sprDtlsLiabilitiesUC_Sheet1.DefaultStyleName = "Text407"
    Me.sprDtlsLiabilitiesUC_Sheet1.Protect = False
    Me.sprDtlsLiabilitiesUC_Sheet1.RowHeader.Columns.Default.Resizable = True
    Me.sprDtlsLiabilitiesUC_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
    Me.sprDtlsLiabilitiesUC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
    Me.sprDtlsLiabilitiesUC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
    Me.sprDtlsLiabilitiesUC_Sheet1.Rows.Get(0).Height = 27.0!
    Me.sprDtlsLiabilitiesUC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
    Me.sprDtlsLiabilitiesUC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
    Me.sprDtlsLiabilitiesUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    '
    'Label18
    '
    Me.Label18.AutoSize = True
    Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label18.Location = New System.Drawing.Point(19, 1424)
    Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label18.Name = "Label18"
    Me.Label18.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
    Me.Label18.Size = New System.Drawing.Size(816, 23)
    Me.Label18.TabIndex = 350
    Me.Label18.Text = "I. Details of Jewellery, archaeological collections, drawings, paintings, sculptu" &
    "res, any work of art or bullion"
    '
    'sprDtlsJewelleryArchCollectionsUC
    '
    Me.sprDtlsJewelleryArchCollectionsUC.About = "3.0.2004.2005"
    Me.sprDtlsJewelleryArchCollectionsUC.AccessibleDescription = "sprDtlsJewelleryArchCollectionsUC, Sheet1, Row 0, Column 0, "
    Me.sprDtlsJewelleryArchCollectionsUC.BackColor = System.Drawing.Color.Transparent
    Me.sprDtlsJewelleryArchCollectionsUC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.sprDtlsJewelleryArchCollectionsUC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
    Me.sprDtlsJewelleryArchCollectionsUC.ContextMenuStrip = Me.mnuOption
    Me.sprDtlsJewelleryArchCollectionsUC.EditModeReplace = True
    Me.sprDtlsJewelleryArchCollectionsUC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
    Me.sprDtlsJewelleryArchCollectionsUC.Location = New System.Drawing.Point(16, 1454)
    Me.sprDtlsJewelleryArchCollectionsUC.Margin = New System.Windows.Forms.Padding(4)
    Me.sprDtlsJewelleryArchCollectionsUC.Name = "sprDtlsJewelleryArchCollectionsUC"
    NamedStyle359.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
    NamedStyle359.Parent = "DataAreaDefault"
    NamedStyle360.BackColor = System.Drawing.Color.White
    TextCellType301.MaxLength = 60
    NamedStyle360.CellType = TextCellType301
    NamedStyle360.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
    NamedStyle360.Parent = "DataAreaDefault"
    TextCellType302.MaxLength = 60
    NamedStyle361.CellType = TextCellType302
    NamedStyle361.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    NamedStyle361.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
    NumberCellType222.DecimalPlaces = 0
    NumberCellType222.DecimalSeparator = "."
    NumberCellType222.MaximumValue = 999999999999.0R
    NumberCellType222.MinimumValue = 0R
    NumberCellType222.Separator = ","
    NamedStyle362.CellType = NumberCellType222
    NamedStyle362.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
    NamedStyle362.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
    Me.sprDtlsJewelleryArchCollectionsUC.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle359, NamedStyle360, NamedStyle361, NamedStyle362})
    Me.sprDtlsJewelleryArchCollectionsUC.RetainSelectionBlock = False
    Me.sprDtlsJewelleryArchCollectionsUC.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.sprDtlsJewelleryArchCollectionsUC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsJewelleryArchCollectionsUC_Sheet1})
    Me.sprDtlsJewelleryArchCollectionsUC.Size = New System.Drawing.Size(1207, 108)
    Me.sprDtlsJewelleryArchCollectionsUC.TabIndex = 349
    Me.sprDtlsJewelleryArchCollectionsUC.TabStripRatio = 0.6R
    TipAppearance27.BackColor = System.Drawing.SystemColors.Info
    TipAppearance27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
    TipAppearance27.ForeColor = System.Drawing.SystemColors.InfoText
    Me.sprDtlsJewelleryArchCollectionsUC.TextTipAppearance = TipAppearance27
    Me.sprDtlsJewelleryArchCollectionsUC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
    Me.sprDtlsJewelleryArchCollectionsUC.VisualStyles = FarPoint.Win.VisualStyles.Off
    '
    'sprDtlsJewelleryArchCollectionsUC_Sheet1
    '
    Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Reset()
    Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.SheetName = "Sheet1"
    Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.ColumnCount = 6
    Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.RowCount = 1
    Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Particulars of asset"
    Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Others"
    Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Quantity"
    Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Cost of acquisition"
    Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Date of acquisition"
    Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Purpose for which used"
    Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
    Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
    Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
    Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.ColumnHeader.Rows.Get(0).Height = 33.0!
    Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
    ComboBoxCellType59.ButtonAlign = FarPoint.Win.ButtonAlign.Right
    ComboBoxCellType59.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
    ComboBoxCellType59.ItemData = New String() {"GJ", "SJ", "PJ", "DJ", "OMJ", "OSJ", "AC", "DR", "PA", "SC", "WA", "BN", "OT"}
    ComboBoxCellType59.Items = New String() {"Gold Jewellery", "Silver Jewellery", "Platinum Jewellery", "Diamond Jewellery", "Other precious metal Jewellery", "Other precious stone Jewellery", "Archaeological Collections", "Drawings", "Paintings", "Sculptures", "Work of A" &
        "rt", "Bullion", "Others"}
    Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Columns.Get(0).CellType = ComboBoxCellType59
    Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Columns.Get(0).Label = "Particulars of asset"
    Me.sprDtlsJewelleryArchCollectionsUC_Sheet1.Columns.Get(0).Width = 153.0!

    End Sub
End Class
