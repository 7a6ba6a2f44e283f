Partial Class frmUtilizationOfFund22
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund22))
        Dim ENamedStyle151 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim ENamedStyle152 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim EditBaseCellType43 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ENamedStyle153 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim EditBaseCellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ENamedStyle154 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ETipAppearance27 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim EditBaseCellType45 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EditBaseCellType46 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EditBaseCellType47 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EditBaseCellType48 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EditBaseCellType49 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EditBaseCellType50 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ENamedStyle155 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim ENamedStyle156 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim EditBaseCellType51 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ENamedStyle157 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim EditBaseCellType52 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ENamedStyle158 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ETipAppearance28 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim EditBaseCellType53 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EditBaseCellType54 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EditBaseCellType55 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EditBaseCellType56 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EditBaseCellType57 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EditBaseCellType58 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ETipAppearance29 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim EditBaseCellType59 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType26 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim EditBaseCellType60 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EditBaseCellType61 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.sprSchLNamePY_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchLNamePY_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSchLNamePY_Sheet1.Columns.Get(5).Label = "Percentage of beneficial ownership"
        Me.sprSchLNamePY_Sheet1.Columns.Get(5).Width = 152.0!
        Me.sprSchLNamePY_Sheet1.DefaultStyleName = "Text407"
        Me.sprSchLNamePY_Sheet1.Protect = False
        CType(Me.sprSchLNamePY_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprSchLNamePY_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprSchLNamePY_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchLNamePY_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchLNamePY_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchLNamePY_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchLNamePY_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label519
        '
        Me.Label519.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label519.Location = New System.Drawing.Point(7, 419)
        Me.Label519.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label519.Name = "Label519"
        Me.Label519.Size = New System.Drawing.Size(1261, 49)
        Me.Label519.TabIndex = 329
        Me.Label519.Text = resources.GetString("Label519.Text")
        '
        'btnCopyTrusteeDtls
        '
        Me.btnCopyTrusteeDtls.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyTrusteeDtls.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyTrusteeDtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnCopyTrusteeDtls.Location = New System.Drawing.Point(831, 42)
        Me.btnCopyTrusteeDtls.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopyTrusteeDtls.Name = "btnCopyTrusteeDtls"
        Me.btnCopyTrusteeDtls.Size = New System.Drawing.Size(237, 31)
        Me.btnCopyTrusteeDtls.TabIndex = 318
        Me.btnCopyTrusteeDtls.Text = "Copy Previous Year Data"
        Me.ToolTip1.SetToolTip(Me.btnCopyTrusteeDtls, "Schedule J and Trustee Details")
        Me.btnCopyTrusteeDtls.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label64)
        Me.TabPage6.Controls.Add(Me.sprVC)
        Me.TabPage6.Location = New System.Drawing.Point(4, 29)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1363, 825)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Voluntary Contribution"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.Controls.Add(Me.btnSchIE)
        Me.TabPage5.Controls.Add(Me.Label394)
        Me.TabPage5.Controls.Add(Me.sprSchduleIE4)
        Me.TabPage5.Controls.Add(Me.sprSchduleIE3)
        Me.TabPage5.Controls.Add(Me.Label716)
        Me.TabPage5.Controls.Add(Me.cboIE2AnyIncomeTaxable)
        Me.TabPage5.Controls.Add(Me.txtIE2IncomeFromOS)
        Me.TabPage5.Controls.Add(Me.Label395)
        Me.TabPage5.Controls.Add(Me.txtIE2TotRcptVoluntaryContr)
        Me.TabPage5.Controls.Add(Me.txtIE2AppIncTwrdsObjInstn)
        Me.TabPage5.Controls.Add(Me.txtIE2AccmltnOfInc)
        Me.TabPage5.Controls.Add(Me.txtIE2IncomeFromHP)
        Me.TabPage5.Controls.Add(Me.txtIE2IncomeFromBP)
        Me.TabPage5.Controls.Add(Me.txtIE2IncomeFromCG)
        Me.TabPage5.Controls.Add(Me.txtTotRcptVoluntaryContr)
        Me.TabPage5.Controls.Add(Me.txtAppIncTwrdsObjInstn)
        Me.TabPage5.Controls.Add(Me.txtAccmltnOfInc)
        Me.TabPage5.Controls.Add(Me.Label722)
        Me.TabPage5.Controls.Add(Me.Label721)
        Me.TabPage5.Controls.Add(Me.Label720)
        Me.TabPage5.Controls.Add(Me.Label719)
        Me.TabPage5.Controls.Add(Me.Label718)
        Me.TabPage5.Controls.Add(Me.Label714)
        Me.TabPage5.Controls.Add(Me.Label713)
        Me.TabPage5.Controls.Add(Me.Label712)
        Me.TabPage5.Controls.Add(Me.Label90)
        Me.TabPage5.Controls.Add(Me.Label92)
        Me.TabPage5.Controls.Add(Me.Label672)
        Me.TabPage5.Controls.Add(Me.Label671)
        Me.TabPage5.Location = New System.Drawing.Point(4, 29)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1363, 825)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Schedule IE"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'btnSchIE
        '
        Me.btnSchIE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSchIE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSchIE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnSchIE.Location = New System.Drawing.Point(1001, 470)
        Me.btnSchIE.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSchIE.Name = "btnSchIE"
        Me.btnSchIE.Size = New System.Drawing.Size(237, 31)
        Me.btnSchIE.TabIndex = 11
        Me.btnSchIE.Text = "Copy Previous Year Data"
        Me.ToolTip1.SetToolTip(Me.btnSchIE, "Schedule J and Trustee Details")
        Me.btnSchIE.UseVisualStyleBackColor = True
        '
        'Label394
        '
        Me.Label394.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label394.ForeColor = System.Drawing.Color.Red
        Me.Label394.Location = New System.Drawing.Point(7, 708)
        Me.Label394.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label394.Name = "Label394"
        Me.Label394.Size = New System.Drawing.Size(1313, 42)
        Me.Label394.TabIndex = 372
        Me.Label394.Text = "Schedule IE-4    Income & Expenditure statement (applicable for assessees cl" &
    "aiming exemption under sections 10(23C)(iiiad) or 10(23C)(iiiae)( (please fill up" &
    " separate schedule for each institution)"
        '
        'sprSchduleIE4
        '
        Me.sprSchduleIE4.About = "3.0.2004.2005"
        Me.sprSchduleIE4.AccessibleDescription = "sprSchduleIE4, Sheet1, Row 0, Column 0, "
        Me.sprSchduleIE4.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchduleIE4.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchduleIE4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSchduleIE4.EditModeReplace = True
        Me.sprSchduleIE4.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchduleIE4.Location = New System.Drawing.Point(9, 753)
        Me.sprSchduleIE4.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchduleIE4.Name = "sprSchduleIE4"
        ENamedStyle151.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        ENamedStyle151.Parent = "DataAreaDefault"
        ENamedStyle152.BackColor = System.Drawing.Color.White
        EditBaseCellType43.MaxLength = 60
        ENamedStyle152.CellType = EditBaseCellType43
        ENamedStyle152.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        ENamedStyle152.Parent = "DataAreaDefault"
        EditBaseCellType44.MaxLength = 60
        ENamedStyle153.CellType = EditBaseCellType44
        ENamedStyle153.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ENamedStyle153.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.DecimalSeparator = "."
        NumberCellType2.MaximumValue = 999999999999.0R
        NumberCellType2.MinimumValue = 0.0R
        NumberCellType2.Separator = ","
        ENamedStyle154.CellType = NumberCellType2
        ENamedStyle154.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        ENamedStyle154.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSchduleIE4.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {ENamedStyle151, ENamedStyle152, ENamedStyle153, ENamedStyle154})
        Me.sprSchduleIE4.RetainSelectionBlock = False
        Me.sprSchduleIE4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchduleIE4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchduleIE4_Sheet1})
        Me.sprSchduleIE4.Size = New System.Drawing.Size(1274, 192)
        Me.sprSchduleIE4.TabIndex = 13
        Me.sprSchduleIE4.TabStripRatio = 0.6R
        ETipAppearance27.BackColor = System.Drawing.SystemColors.Info
        ETipAppearance27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        ETipAppearance27.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchduleIE4.TextTipAppearance = ETipAppearance27
        Me.sprSchduleIE4.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchduleIE4.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprSchduleIE4_Sheet1
        '
        Me.sprSchduleIE4_Sheet1.Reset()
        Me.sprSchduleIE4_Sheet1.SheetName = "Sheet1"
        Me.sprSchduleIE4_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchduleIE4_Sheet1.ColumnCount = 11
        Me.sprSchduleIE4_Sheet1.ColumnHeader.RowCount = 2
        Me.sprSchduleIE4_Sheet1.RowCount = 2
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Objective of the institution"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 7
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Addresses where activity is carrying out"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 8).RowSpan = 2
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Gross Annual receipts"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 9).RowSpan = 2
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Amount applied for objective"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 10).RowSpan = 2
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Balance accumulated"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Flat/Door/Block No."
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Name of Premises/Building/Village"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "Road/Street/Post Office"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Area/locality"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "Town/City/District"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "State"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "Pin code"
        CType(Me.sprSchduleIE4_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprSchduleIE4_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE4_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Rows.Get(1).Height = 41.0!
        CType(Me.sprSchduleIE4_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType1.ItemData = New String() {"EDU", "MED"}
        ComboBoxCellType1.Items = New String() {"Education", "Medical"}
        Me.sprSchduleIE4_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprSchduleIE4_Sheet1.Columns.Get(0).Width = 177.0!
        Me.sprSchduleIE4_Sheet1.Columns.Get(1).CellType = EditBaseCellType45
        Me.sprSchduleIE4_Sheet1.Columns.Get(1).Label = "Flat/Door/Block No."
        Me.sprSchduleIE4_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprSchduleIE4_Sheet1.Columns.Get(2).CellType = EditBaseCellType46
        Me.sprSchduleIE4_Sheet1.Columns.Get(2).Label = "Name of Premises/Building/Village"
        Me.sprSchduleIE4_Sheet1.Columns.Get(2).Width = 174.0!
        Me.sprSchduleIE4_Sheet1.Columns.Get(3).CellType = EditBaseCellType47
        Me.sprSchduleIE4_Sheet1.Columns.Get(3).Label = "Road/Street/Post Office"
        Me.sprSchduleIE4_Sheet1.Columns.Get(3).Width = 134.0!
        Me.sprSchduleIE4_Sheet1.Columns.Get(4).CellType = EditBaseCellType48
        Me.sprSchduleIE4_Sheet1.Columns.Get(4).Label = "Area/locality"
        Me.sprSchduleIE4_Sheet1.Columns.Get(4).Width = 90.0!
        Me.sprSchduleIE4_Sheet1.Columns.Get(5).CellType = EditBaseCellType49
        Me.sprSchduleIE4_Sheet1.Columns.Get(5).Label = "Town/City/District"
        Me.sprSchduleIE4_Sheet1.Columns.Get(5).Width = 122.0!
        EditBaseCellType50.MaxLength = 6
        Me.sprSchduleIE4_Sheet1.Columns.Get(7).CellType = EditBaseCellType50
        Me.sprSchduleIE4_Sheet1.Columns.Get(7).Label = "Pin code"
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -10000000000000.0R
        Me.sprSchduleIE4_Sheet1.Columns.Get(8).CellType = NumberCellType3
        Me.sprSchduleIE4_Sheet1.Columns.Get(8).Width = 111.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -10000000000000.0R
        Me.sprSchduleIE4_Sheet1.Columns.Get(9).CellType = NumberCellType4
        Me.sprSchduleIE4_Sheet1.Columns.Get(9).Width = 91.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -10000000000000.0R
        Me.sprSchduleIE4_Sheet1.Columns.Get(10).CellType = NumberCellType5
        Me.sprSchduleIE4_Sheet1.Columns.Get(10).Width = 108.0!
        Me.sprSchduleIE4_Sheet1.DefaultStyleName = "Text407"
        Me.sprSchduleIE4_Sheet1.Protect = False
        CType(Me.sprSchduleIE4_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprSchduleIE4_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprSchduleIE4_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE4_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchduleIE4_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE4_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchduleIE4_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprSchduleIE3
        '
        Me.sprSchduleIE3.About = "3.0.2004.2005"
        Me.sprSchduleIE3.AccessibleDescription = "sprSchduleIE3, Sheet1, Row 0, Column 0, "
        Me.sprSchduleIE3.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchduleIE3.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchduleIE3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSchduleIE3.EditModeReplace = True
        Me.sprSchduleIE3.Location = New System.Drawing.Point(9, 508)
        Me.sprSchduleIE3.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchduleIE3.Name = "sprSchduleIE3"
        ENamedStyle155.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        ENamedStyle155.Parent = "DataAreaDefault"
        ENamedStyle156.BackColor = System.Drawing.Color.White
        EditBaseCellType51.MaxLength = 60
        ENamedStyle156.CellType = EditBaseCellType51
        ENamedStyle156.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        ENamedStyle156.Parent = "DataAreaDefault"
        EditBaseCellType52.MaxLength = 60
        ENamedStyle157.CellType = EditBaseCellType52
        ENamedStyle157.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ENamedStyle157.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.DecimalSeparator = "."
        NumberCellType6.MaximumValue = 999999999999.0R
        NumberCellType6.MinimumValue = 0.0R
        NumberCellType6.Separator = ","
        ENamedStyle158.CellType = NumberCellType6
        ENamedStyle158.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        ENamedStyle158.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSchduleIE3.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {ENamedStyle155, ENamedStyle156, ENamedStyle157, ENamedStyle158})
        Me.sprSchduleIE3.RetainSelectionBlock = False
        Me.sprSchduleIE3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchduleIE3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchduleIE3_Sheet1})
        Me.sprSchduleIE3.Size = New System.Drawing.Size(1274, 192)
        Me.sprSchduleIE3.TabIndex = 12
        Me.sprSchduleIE3.TabStripRatio = 0.6R
        ETipAppearance28.BackColor = System.Drawing.SystemColors.Info
        ETipAppearance28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        ETipAppearance28.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchduleIE3.TextTipAppearance = ETipAppearance28
        Me.sprSchduleIE3.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchduleIE3.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprSchduleIE3_Sheet1
        '
        Me.sprSchduleIE3_Sheet1.Reset()
        Me.sprSchduleIE3_Sheet1.SheetName = "Sheet1"
        Me.sprSchduleIE3_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchduleIE3_Sheet1.ColumnCount = 12
        Me.sprSchduleIE3_Sheet1.ColumnHeader.RowCount = 2
        Me.sprSchduleIE3_Sheet1.RowCount = 2
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Objective of the institution"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 7
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Addresses where activity is carrying out"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 8).RowSpan = 2
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Total  receipts including any voluntary contribution"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 9).RowSpan = 2
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Government Grants out of Sl no 3 above"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 10).RowSpan = 2
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Amount applied for objective"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 11).RowSpan = 2
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Balance accumulated"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Flat/Door/Block No."
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Name of Premises/Building/Village"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "Road/Street/Post Office"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Area/locality"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "Town/City/District"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "State"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "Pin code"
        CType(Me.sprSchduleIE3_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprSchduleIE3_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE3_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Rows.Get(1).Height = 41.0!
        CType(Me.sprSchduleIE3_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType2.ItemData = New String() {"EDU", "MED"}
        ComboBoxCellType2.Items = New String() {"Education", "Medical"}
        Me.sprSchduleIE3_Sheet1.Columns.Get(0).CellType = ComboBoxCellType2
        Me.sprSchduleIE3_Sheet1.Columns.Get(0).Width = 177.0!
        Me.sprSchduleIE3_Sheet1.Columns.Get(1).CellType = EditBaseCellType53
        Me.sprSchduleIE3_Sheet1.Columns.Get(1).Label = "Flat/Door/Block No."
        Me.sprSchduleIE3_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprSchduleIE3_Sheet1.Columns.Get(2).CellType = EditBaseCellType54
        Me.sprSchduleIE3_Sheet1.Columns.Get(2).Label = "Name of Premises/Building/Village"
        Me.sprSchduleIE3_Sheet1.Columns.Get(2).Width = 174.0!
        Me.sprSchduleIE3_Sheet1.Columns.Get(3).CellType = EditBaseCellType55
        Me.sprSchduleIE3_Sheet1.Columns.Get(3).Label = "Road/Street/Post Office"
        Me.sprSchduleIE3_Sheet1.Columns.Get(3).Width = 134.0!
        Me.sprSchduleIE3_Sheet1.Columns.Get(4).CellType = EditBaseCellType56
        Me.sprSchduleIE3_Sheet1.Columns.Get(4).Label = "Area/locality"
        Me.sprSchduleIE3_Sheet1.Columns.Get(4).Width = 90.0!
        Me.sprSchduleIE3_Sheet1.Columns.Get(5).CellType = EditBaseCellType57
        Me.sprSchduleIE3_Sheet1.Columns.Get(5).Label = "Town/City/District"
        Me.sprSchduleIE3_Sheet1.Columns.Get(5).Width = 122.0!
        EditBaseCellType58.MaxLength = 6
        Me.sprSchduleIE3_Sheet1.Columns.Get(7).CellType = EditBaseCellType58
        Me.sprSchduleIE3_Sheet1.Columns.Get(7).Label = "Pin code"
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -10000000000000.0R
        Me.sprSchduleIE3_Sheet1.Columns.Get(8).CellType = NumberCellType7
        Me.sprSchduleIE3_Sheet1.Columns.Get(8).Width = 111.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -10000000000000.0R
        Me.sprSchduleIE3_Sheet1.Columns.Get(9).CellType = NumberCellType8
        Me.sprSchduleIE3_Sheet1.Columns.Get(9).Width = 94.0!
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -10000000000000.0R
        Me.sprSchduleIE3_Sheet1.Columns.Get(10).CellType = NumberCellType9
        Me.sprSchduleIE3_Sheet1.Columns.Get(10).Width = 91.0!
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -10000000000000.0R
        Me.sprSchduleIE3_Sheet1.Columns.Get(11).CellType = NumberCellType10
        Me.sprSchduleIE3_Sheet1.Columns.Get(11).Width = 108.0!
        Me.sprSchduleIE3_Sheet1.DefaultStyleName = "Text407"
        Me.sprSchduleIE3_Sheet1.Protect = False
        CType(Me.sprSchduleIE3_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprSchduleIE3_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprSchduleIE3_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE3_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchduleIE3_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE3_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchduleIE3_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label716
        '
        Me.Label716.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label716.ForeColor = System.Drawing.Color.Red
        Me.Label716.Location = New System.Drawing.Point(11, 468)
        Me.Label716.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label716.Name = "Label716"
        Me.Label716.Size = New System.Drawing.Size(983, 42)
        Me.Label716.TabIndex = 369
        Me.Label716.Text = "Schedule IE-3  Income and Expenditure statement (applicable for assessees claimin" &
    "g exemption under sections 10(23C)(iiiab) or 10(23C)(iiiac) (please fill up sepa" &
    "rate schedule for each institution)"
        '
        'cboIE2AnyIncomeTaxable
        '
        Me.cboIE2AnyIncomeTaxable.FormattingEnabled = True
        Me.cboIE2AnyIncomeTaxable.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIE2AnyIncomeTaxable.Location = New System.Drawing.Point(896, 308)
        Me.cboIE2AnyIncomeTaxable.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIE2AnyIncomeTaxable.Name = "cboIE2AnyIncomeTaxable"
        Me.cboIE2AnyIncomeTaxable.Size = New System.Drawing.Size(160, 28)
        Me.cboIE2AnyIncomeTaxable.TabIndex = 6
        '
        'txtIE2IncomeFromOS
        '
        Me.txtIE2IncomeFromOS.Location = New System.Drawing.Point(896, 437)
        Me.txtIE2IncomeFromOS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2IncomeFromOS.Name = "txtIE2IncomeFromOS"
        Me.txtIE2IncomeFromOS.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2IncomeFromOS.TabIndex = 10
        Me.txtIE2IncomeFromOS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label395
        '
        Me.Label395.AutoSize = True
        Me.Label395.Location = New System.Drawing.Point(87, 442)
        Me.Label395.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label395.Name = "Label395"
        Me.Label395.Size = New System.Drawing.Size(400, 20)
        Me.Label395.TabIndex = 366
        Me.Label395.Text = "Income from Other Source (Please fill Schedule OS)"
        '
        'txtIE2TotRcptVoluntaryContr
        '
        Me.txtIE2TotRcptVoluntaryContr.Location = New System.Drawing.Point(896, 214)
        Me.txtIE2TotRcptVoluntaryContr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2TotRcptVoluntaryContr.Name = "txtIE2TotRcptVoluntaryContr"
        Me.txtIE2TotRcptVoluntaryContr.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2TotRcptVoluntaryContr.TabIndex = 3
        Me.txtIE2TotRcptVoluntaryContr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIE2AppIncTwrdsObjInstn
        '
        Me.txtIE2AppIncTwrdsObjInstn.Location = New System.Drawing.Point(896, 244)
        Me.txtIE2AppIncTwrdsObjInstn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2AppIncTwrdsObjInstn.Name = "txtIE2AppIncTwrdsObjInstn"
        Me.txtIE2AppIncTwrdsObjInstn.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2AppIncTwrdsObjInstn.TabIndex = 4
        Me.txtIE2AppIncTwrdsObjInstn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIE2AccmltnOfInc
        '
        Me.txtIE2AccmltnOfInc.Location = New System.Drawing.Point(896, 274)
        Me.txtIE2AccmltnOfInc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2AccmltnOfInc.Name = "txtIE2AccmltnOfInc"
        Me.txtIE2AccmltnOfInc.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2AccmltnOfInc.TabIndex = 5
        Me.txtIE2AccmltnOfInc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIE2IncomeFromHP
        '
        Me.txtIE2IncomeFromHP.Location = New System.Drawing.Point(896, 338)
        Me.txtIE2IncomeFromHP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2IncomeFromHP.Name = "txtIE2IncomeFromHP"
        Me.txtIE2IncomeFromHP.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2IncomeFromHP.TabIndex = 7
        Me.txtIE2IncomeFromHP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIE2IncomeFromBP
        '
        Me.txtIE2IncomeFromBP.Location = New System.Drawing.Point(896, 372)
        Me.txtIE2IncomeFromBP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2IncomeFromBP.Name = "txtIE2IncomeFromBP"
        Me.txtIE2IncomeFromBP.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2IncomeFromBP.TabIndex = 8
        Me.txtIE2IncomeFromBP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIE2IncomeFromCG
        '
        Me.txtIE2IncomeFromCG.Location = New System.Drawing.Point(896, 402)
        Me.txtIE2IncomeFromCG.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2IncomeFromCG.Name = "txtIE2IncomeFromCG"
        Me.txtIE2IncomeFromCG.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2IncomeFromCG.TabIndex = 9
        Me.txtIE2IncomeFromCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotRcptVoluntaryContr
        '
        Me.txtTotRcptVoluntaryContr.Location = New System.Drawing.Point(896, 59)
        Me.txtTotRcptVoluntaryContr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotRcptVoluntaryContr.Name = "txtTotRcptVoluntaryContr"
        Me.txtTotRcptVoluntaryContr.Size = New System.Drawing.Size(159, 26)
        Me.txtTotRcptVoluntaryContr.TabIndex = 0
        Me.txtTotRcptVoluntaryContr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAppIncTwrdsObjInstn
        '
        Me.txtAppIncTwrdsObjInstn.Location = New System.Drawing.Point(896, 94)
        Me.txtAppIncTwrdsObjInstn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAppIncTwrdsObjInstn.Name = "txtAppIncTwrdsObjInstn"
        Me.txtAppIncTwrdsObjInstn.Size = New System.Drawing.Size(159, 26)
        Me.txtAppIncTwrdsObjInstn.TabIndex = 1
        Me.txtAppIncTwrdsObjInstn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccmltnOfInc
        '
        Me.txtAccmltnOfInc.Location = New System.Drawing.Point(896, 130)
        Me.txtAccmltnOfInc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccmltnOfInc.Name = "txtAccmltnOfInc"
        Me.txtAccmltnOfInc.Size = New System.Drawing.Size(159, 26)
        Me.txtAccmltnOfInc.TabIndex = 2
        Me.txtAccmltnOfInc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label722
        '
        Me.Label722.AutoSize = True
        Me.Label722.Location = New System.Drawing.Point(80, 214)
        Me.Label722.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label722.Name = "Label722"
        Me.Label722.Size = New System.Drawing.Size(377, 20)
        Me.Label722.TabIndex = 356
        Me.Label722.Text = "Total receipts including any voluntary contribution"
        '
        'Label721
        '
        Me.Label721.AutoSize = True
        Me.Label721.Location = New System.Drawing.Point(84, 245)
        Me.Label721.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label721.Name = "Label721"
        Me.Label721.Size = New System.Drawing.Size(407, 20)
        Me.Label721.TabIndex = 355
        Me.Label721.Text = "Application of income towards object of the institution"
        '
        'Label720
        '
        Me.Label720.AutoSize = True
        Me.Label720.Location = New System.Drawing.Point(84, 281)
        Me.Label720.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label720.Name = "Label720"
        Me.Label720.Size = New System.Drawing.Size(188, 20)
        Me.Label720.TabIndex = 354
        Me.Label720.Text = "Accumulation of income"
        '
        'Label719
        '
        Me.Label719.AutoSize = True
        Me.Label719.Location = New System.Drawing.Point(80, 315)
        Me.Label719.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label719.Name = "Label719"
        Me.Label719.Size = New System.Drawing.Size(677, 20)
        Me.Label719.TabIndex = 353
        Me.Label719.Text = "Do you have any income which is taxable? If Yes Please provide details of taxable" &
    " income"
        '
        'Label718
        '
        Me.Label718.AutoSize = True
        Me.Label718.Location = New System.Drawing.Point(84, 346)
        Me.Label718.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label718.Name = "Label718"
        Me.Label718.Size = New System.Drawing.Size(417, 20)
        Me.Label718.TabIndex = 352
        Me.Label718.Text = "Income from House Property (Please fill Schedule HP)"
        '
        'Label714
        '
        Me.Label714.AutoSize = True
        Me.Label714.Location = New System.Drawing.Point(87, 407)
        Me.Label714.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label714.Name = "Label714"
        Me.Label714.Size = New System.Drawing.Size(398, 20)
        Me.Label714.TabIndex = 351
        Me.Label714.Text = "Income from Capital gains (Please fill Schedule CG)"
        '
        'Label713
        '
        Me.Label713.AutoSize = True
        Me.Label713.Location = New System.Drawing.Point(84, 375)
        Me.Label713.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label713.Name = "Label713"
        Me.Label713.Size = New System.Drawing.Size(474, 20)
        Me.Label713.TabIndex = 350
        Me.Label713.Text = "Income from Business or Profession (Please fill Schedule BP)"
        '
        'Label712
        '
        Me.Label712.AutoSize = True
        Me.Label712.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label712.ForeColor = System.Drawing.Color.Red
        Me.Label712.Location = New System.Drawing.Point(11, 180)
        Me.Label712.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label712.Name = "Label712"
        Me.Label712.Size = New System.Drawing.Size(947, 17)
        Me.Label712.TabIndex = 349
        Me.Label712.Text = "Schedule IE-2  Income and Expenditure statement (Applicable for assessees claiming " &
    "exemption under sections 10(23A), 10(24) )"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(84, 101)
        Me.Label90.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(407, 20)
        Me.Label90.TabIndex = 348
        Me.Label90.Text = "Application of income towards object of the institution"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(87, 134)
        Me.Label92.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(188, 20)
        Me.Label92.TabIndex = 347
        Me.Label92.Text = "Accumulation of income"
        '
        'Label672
        '
        Me.Label672.AutoSize = True
        Me.Label672.Location = New System.Drawing.Point(84, 66)
        Me.Label672.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label672.Name = "Label672"
        Me.Label672.Size = New System.Drawing.Size(377, 20)
        Me.Label672.TabIndex = 346
        Me.Label672.Text = "Total receipts including any voluntary contribution"
        '
        'Label671
        '
        Me.Label671.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label671.ForeColor = System.Drawing.Color.Red
        Me.Label671.Location = New System.Drawing.Point(11, 12)
        Me.Label671.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label671.Name = "Label671"
        Me.Label671.Size = New System.Drawing.Size(1223, 39)
        Me.Label671.TabIndex = 345
        Me.Label671.Text = resources.GetString("Label671.Text")
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.pnl115TD)
        Me.TabPage4.Location = New System.Drawing.Point(4, 29)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1363, 825)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Schedule ET, LA"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.Controls.Add(Me.cboIsReportSubmittedYes)
        Me.TabPage8.Controls.Add(Me.Label75)
        Me.TabPage8.Controls.Add(Me.cboIsAuditedYes)
        Me.TabPage8.Controls.Add(Me.spr115TD)
        Me.TabPage8.Controls.Add(Me.cboIsRecordExcessYes)
        Me.TabPage8.Controls.Add(Me.spr115TDDetails)
        Me.TabPage8.Controls.Add(Me.Label15)
        Me.TabPage8.Controls.Add(Me.cboIsBooksMaintainedYes)
        Me.TabPage8.Controls.Add(Me.Label18)
        Me.TabPage8.Controls.Add(Me.mskAuditDate)
        Me.TabPage8.Controls.Add(Me.Label17)
        Me.TabPage8.Controls.Add(Me.Label19)
        Me.TabPage8.Controls.Add(Me.Label16)
        Me.TabPage8.Location = New System.Drawing.Point(4, 29)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1363, 825)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "115TD"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.sprBalanceSheet)
        Me.TabPage9.Location = New System.Drawing.Point(4, 29)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(1363, 825)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "PartA-BS"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'sprBalanceSheet
        '
        Me.sprBalanceSheet.About = "3.0.2004.2005"
        Me.sprBalanceSheet.AccessibleDescription = "sprBalanceSheet, Sheet1, Row 0, Column 0,  SOURCES OF FUNDS"
        Me.sprBalanceSheet.BackColor = System.Drawing.Color.Transparent
        Me.sprBalanceSheet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprBalanceSheet.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprBalanceSheet.EditModeReplace = True
        Me.sprBalanceSheet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprBalanceSheet.Location = New System.Drawing.Point(28, 24)
        Me.sprBalanceSheet.Margin = New System.Windows.Forms.Padding(4)
        Me.sprBalanceSheet.Name = "sprBalanceSheet"
        Me.sprBalanceSheet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBalanceSheet.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBalanceSheet_Sheet1})
        Me.sprBalanceSheet.Size = New System.Drawing.Size(1124, 794)
        Me.sprBalanceSheet.TabIndex = 29
        ETipAppearance29.BackColor = System.Drawing.SystemColors.Info
        ETipAppearance29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ETipAppearance29.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBalanceSheet.TextTipAppearance = ETipAppearance29
        Me.sprBalanceSheet.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprBalanceSheet.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprBalanceSheet_Sheet1
        '
        Me.sprBalanceSheet_Sheet1.Reset()
        Me.sprBalanceSheet_Sheet1.SheetName = "Sheet1"
        Me.sprBalanceSheet_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBalanceSheet_Sheet1.ColumnCount = 7
        Me.sprBalanceSheet_Sheet1.RowCount = 47
        EditBaseCellType59.TextOrientation = FarPoint.Win.TextOrientation.TextRotate90
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 0).CellType = EditBaseCellType59
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 0).RowSpan = 15
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 0).Value = " SOURCES OF FUNDS"
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 1).Value = "A"
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 2).ColumnSpan = 4
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 2).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 2).Value = " Sources of Funds"
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 3).Locked = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 5).Locked = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 6).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 6).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(1, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(1, 1).RowSpan = 8
        Me.sprBalanceSheet_Sheet1.Cells.Get(1, 2).Value = "1"
        Me.sprBalanceSheet_Sheet1.Cells.Get(1, 3).ColumnSpan = 3
        Me.sprBalanceSheet_Sheet1.Cells.Get(1, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprBalanceSheet_Sheet1.Cells.Get(1, 3).Tag = "OwnFund"
        Me.sprBalanceSheet_Sheet1.Cells.Get(1, 3).Value = "Own Funds"
        Me.sprBalanceSheet_Sheet1.Cells.Get(1, 5).Value = "Full value of consideration received/receivable"
        Me.sprBalanceSheet_Sheet1.Cells.Get(1, 6).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(2, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(2, 3).Value = "a"
        Me.sprBalanceSheet_Sheet1.Cells.Get(2, 4).ColumnSpan = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(2, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(2, 4).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(2, 4).Value = "Corpus out of the donations received for renovation or repair of places notified u/s" &
    " 80G(2)(b) (A1(6)i of schedule J)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(2, 5).Value = "Cost of acquisition without indexation"
        Me.sprBalanceSheet_Sheet1.Cells.Get(2, 6).Tag = "Corpus80G"
        Me.sprBalanceSheet_Sheet1.Cells.Get(3, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(3, 3).Value = "b"
        Me.sprBalanceSheet_Sheet1.Cells.Get(3, 4).ColumnSpan = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(3, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(3, 4).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(3, 4).Value = "Other corpus (A1(6)ii of schedule J)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(3, 5).Value = "Cost of Improvement without indexation"
        Me.sprBalanceSheet_Sheet1.Cells.Get(3, 6).Tag = "OtherCorpus"
        Me.sprBalanceSheet_Sheet1.Cells.Get(4, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(4, 3).Value = "c"
        Me.sprBalanceSheet_Sheet1.Cells.Get(4, 4).ColumnSpan = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(4, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(4, 4).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(4, 4).Value = "Income accumulated out of non-mandatory application (15% of income which is not mand" &
    "atory to be applied)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(4, 5).Value = "Expenditure wholly and exclusively in connection with transfer"
        Me.sprBalanceSheet_Sheet1.Cells.Get(4, 6).Tag = "AccumulatedInc"
        Me.sprBalanceSheet_Sheet1.Cells.Get(5, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(5, 3).Value = "d"
        Me.sprBalanceSheet_Sheet1.Cells.Get(5, 4).ColumnSpan = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(5, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(5, 4).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(5, 4).Value = "Income accumulated under third proviso to clause (23C) of section 10 or section 11" &
    "(2)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(5, 5).Value = "Total (bi + bii + biii)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(5, 6).BackColor = System.Drawing.Color.White
        Me.sprBalanceSheet_Sheet1.Cells.Get(5, 6).Locked = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(5, 6).TabStop = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(5, 6).Tag = "AccumulatedIncUS10_11"
        Me.sprBalanceSheet_Sheet1.Cells.Get(6, 3).Value = "e"
        Me.sprBalanceSheet_Sheet1.Cells.Get(6, 4).ColumnSpan = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(6, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBalanceSheet_Sheet1.Cells.Get(6, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(6, 4).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(6, 4).Value = "Balance Amount of deemed Income being exemption claimed in earlier years on account " &
    "of deemed application and required to be applied in FY 2022-23 onwards (Column 7" &
    " of Schedule D)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(6, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBalanceSheet_Sheet1.Cells.Get(6, 6).Tag = "BalDeemedInc"
        Me.sprBalanceSheet_Sheet1.Cells.Get(7, 3).Value = "f"
        ButtonCellType26.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType26.Text = "Any other reserve (Specify the nature)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(7, 4).CellType = ButtonCellType26
        Me.sprBalanceSheet_Sheet1.Cells.Get(7, 4).ColumnSpan = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(7, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprBalanceSheet_Sheet1.Cells.Get(7, 4).Tag = "BS_OthRes"
        Me.sprBalanceSheet_Sheet1.Cells.Get(7, 4).Value = "Any other reserve (Specify the nature)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(7, 6).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(7, 6).TabStop = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(7, 6).Tag = "BS_OthRes"
        Me.sprBalanceSheet_Sheet1.Cells.Get(8, 1).BackColor = System.Drawing.Color.GhostWhite
        Me.sprBalanceSheet_Sheet1.Cells.Get(8, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(8, 3).ColumnSpan = 3
        Me.sprBalanceSheet_Sheet1.Cells.Get(8, 3).Locked = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(8, 3).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(8, 3).Value = "g Total fund (a+ b+c+d+e+f)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(8, 5).BackColor = System.Drawing.Color.GhostWhite
        Me.sprBalanceSheet_Sheet1.Cells.Get(8, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(8, 6).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(8, 6).Formula = "SUM(R[-6]C:R[-1]C)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(8, 6).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(8, 6).TabStop = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(8, 6).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(9, 1).CellType = EditBaseCellType60
        Me.sprBalanceSheet_Sheet1.Cells.Get(9, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        EditBaseCellType61.MaxLength = 1000
        EditBaseCellType61.WordWrap = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(9, 2).CellType = EditBaseCellType61
        Me.sprBalanceSheet_Sheet1.Cells.Get(9, 2).ColumnSpan = 4
        Me.sprBalanceSheet_Sheet1.Cells.Get(9, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprBalanceSheet_Sheet1.Cells.Get(9, 2).Locked = False
        Me.sprBalanceSheet_Sheet1.Cells.Get(9, 2).Tag = ""
        Me.sprBalanceSheet_Sheet1.Cells.Get(9, 2).Value = "2.Loan and Borrowings"
        Me.sprBalanceSheet_Sheet1.Cells.Get(9, 3).BackColor = System.Drawing.Color.GhostWhite
        Me.sprBalanceSheet_Sheet1.Cells.Get(9, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalanceSheet_Sheet1.Cells.Get(9, 3).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(9, 5).BackColor = System.Drawing.Color.GhostWhite
        Me.sprBalanceSheet_Sheet1.Cells.Get(9, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalanceSheet_Sheet1.Cells.Get(9, 5).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(9, 6).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(9, 6).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(9, 6).Tag = "LongTermBorrowings"
        Me.sprBalanceSheet_Sheet1.Cells.Get(10, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBalanceSheet_Sheet1.Cells.Get(10, 1).RowSpan = 3
        Me.sprBalanceSheet_Sheet1.Cells.Get(10, 2).Value = "a "
        Me.sprBalanceSheet_Sheet1.Cells.Get(10, 3).ColumnSpan = 3
        Me.sprBalanceSheet_Sheet1.Cells.Get(10, 3).Tag = ""
    End Sub

End Class
