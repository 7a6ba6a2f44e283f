Partial Class frmSchSH_AL
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim CellType138 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType139 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType140 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType141 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim CellType142 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim CellType143 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType144 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType145 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType146 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyleDefault63 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyleDefault64 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim CellType147 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyleDefault65 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim CellType148 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyleDefault66 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim CellType149 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance18 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CellType150 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType151 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType152 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType153 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim CellType154 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim CellType155 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType156 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType157 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType158 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType159 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim CellType160 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType161 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NamedStyleDefault67 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyleDefault68 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim CellType162 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyleDefault69 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim CellType163 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyleDefault70 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim CellType164 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance19 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CellType165 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType166 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType167 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType168 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType169 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim CellType170 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim CellType171 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType172 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType173 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType174 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType175 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyleDefault71 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyleDefault72 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim CellType176 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyleDefault73 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim CellType177 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyleDefault74 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim CellType178 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance20 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CellType179 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType180 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType181 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType182 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType183 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim CellType184 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim CellType185 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType186 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType187 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType188 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType189 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        CellType138.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType138.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        CellType138.ItemData = New String() {"RES", "NRI", "NOR"}
        CellType138.Items = New String() {"Resident", "Non Resident", "Resident but not Ordinarily resident"}
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(1).CellType = CellType138
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(1).Label = "Residential status in India"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(1).Width = 171.0!
        CellType139.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType139.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        CellType139.ItemData = New String() {"ES", "PS", "RS", "SS", "BS", "OT"}
        CellType139.Items = New String() {"Equity Shares", "Preference Shares", "Rights Shares", "Sweat Equity Shares", "Bonus Shares", "Others"}
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(2).CellType = CellType139
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(2).Label = "Type of share"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(2).Width = 126.0!
        CellType140.WordWrap = True
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(3).CellType = CellType140
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(3).Label = "Others"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(3).Width = 97.0!
        CellType141.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType141.Mask = "UUUUU####U"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(4).CellType = CellType141
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(4).Label = "PAN"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(4).Width = 80.0!
        CellType142.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType142.Mask = "##/##/####"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(5).CellType = CellType142
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(5).Label = "Date of allotment"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(5).Width = 111.0!
        CellType143.DecimalPlaces = 2
        CellType143.MaximumValue = 99999999999999.0R
        CellType143.MinimumValue = 0R
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(6).CellType = CellType143
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(6).Label = "Number of shares held"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(6).Width = 135.0!
        CellType144.DecimalPlaces = 2
        CellType144.MaximumValue = 99999999999999.0R
        CellType144.MinimumValue = 0R
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(7).CellType = CellType144
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(7).Label = "Face value per share"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(7).Width = 93.0!
        CellType145.DecimalPlaces = 2
        CellType145.MaximumValue = 99999999999999.0R
        CellType145.MinimumValue = 0R
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(8).CellType = CellType145
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(8).Label = "Issue Price per share"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(8).Width = 94.0!
        CellType146.DecimalPlaces = 2
        CellType146.MaximumValue = 99999999999999.0R
        CellType146.MinimumValue = 0R
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(9).CellType = CellType146
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(9).Label = "Amount received"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(9).Width = 99.0!
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Protect = False
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.RowHeader.Columns.Default.Resizable = True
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
        Me.Label26.Location = New System.Drawing.Point(9, 39)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label26.Size = New System.Drawing.Size(444, 23)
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
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1235, 843)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Schedule SH-2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 28)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label8.Size = New System.Drawing.Size(1209, 47)
        Me.Label8.TabIndex = 346
        Me.Label8.Text = "If you are a start-up which has filed declaration in Form-2 under para 5 of DPIIT" &
    " notification dated 19.02.2019, please furnish the following details of sharehol" &
    "ding"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 6)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label7.Size = New System.Drawing.Size(392, 23)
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
        Me.sprSHDtlsAnyTimePrevYearSU.Location = New System.Drawing.Point(8, 506)
        Me.sprSHDtlsAnyTimePrevYearSU.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSHDtlsAnyTimePrevYearSU.Name = "sprSHDtlsAnyTimePrevYearSU"
        NamedStyleDefault63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyleDefault63.Parent = "DataAreaDefault"
        NamedStyleDefault64.BackColor = System.Drawing.Color.White
        CellType147.MaxLength = 60
        NamedStyleDefault64.CellType = CellType147
        NamedStyleDefault64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyleDefault64.Parent = "DataAreaDefault"
        CellType148.MaxLength = 60
        NamedStyleDefault65.CellType = CellType148
        NamedStyleDefault65.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyleDefault65.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CellType149.DecimalPlaces = 0
        CellType149.DecimalSeparator = "."
        CellType149.MaximumValue = 999999999999.0R
        CellType149.MinimumValue = 0R
        CellType149.Separator = ","
        NamedStyleDefault66.CellType = CellType149
        NamedStyleDefault66.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyleDefault66.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSHDtlsAnyTimePrevYearSU.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyleDefault63, NamedStyleDefault64, NamedStyleDefault65, NamedStyleDefault66})
        Me.sprSHDtlsAnyTimePrevYearSU.RetainSelectionBlock = False
        Me.sprSHDtlsAnyTimePrevYearSU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSHDtlsAnyTimePrevYearSU.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSHDtlsAnyTimePrevYearSU_Sheet1})
        Me.sprSHDtlsAnyTimePrevYearSU.Size = New System.Drawing.Size(1207, 130)
        Me.sprSHDtlsAnyTimePrevYearSU.TabIndex = 344
        Me.sprSHDtlsAnyTimePrevYearSU.TabStripRatio = 0.6R
        TipAppearance18.BackColor = System.Drawing.SystemColors.Info
        TipAppearance18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance18.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSHDtlsAnyTimePrevYearSU.TextTipAppearance = TipAppearance18
        Me.sprSHDtlsAnyTimePrevYearSU.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSHDtlsAnyTimePrevYearSU.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprSHDtlsAnyTimePrevYearSU_Sheet1
        '
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Reset()
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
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
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.ColumnHeader.Rows.Get(0).Height = 51.0!
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        CellType150.WordWrap = True
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(0).CellType = CellType150
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(0).Label = "Name of the shareholder"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(0).Width = 153.0!
        CellType151.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType151.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        CellType151.ItemData = New String() {"NRI", "VCP", "VCF", "SPC", "OTH"}
        CellType151.Items = New String() {"non-resident", "venture capital company", "venture capital fund", "specified company", "any other person"}
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(1).CellType = CellType151
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(1).Label = "Category of shareholder"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(1).Width = 115.0!
        CellType152.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType152.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        CellType152.ItemData = New String() {"ES", "PS", "RS", "SS"}
        CellType152.Items = New String() {"Equity Shares", "Preference Shares", "Rights Shares", "Sweat Equity Shares"}
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(2).CellType = CellType152
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(2).Label = "Type of share"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(2).Width = 126.0!
        CellType153.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType153.Mask = "UUUUU####U"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(3).CellType = CellType153
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(3).Label = "PAN"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(3).Width = 80.0!
        CellType154.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType154.Mask = "##/##/####"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(4).CellType = CellType154
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(4).Label = "Date of allotment"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(4).Width = 106.0!
        CellType155.DecimalPlaces = 2
        CellType155.FixedPoint = False
        CellType155.MaximumValue = 99999999999999.0R
        CellType155.MinimumValue = 0R
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(5).CellType = CellType155
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(5).Label = "Number of shares held"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(5).Width = 111.0!
        CellType156.DecimalPlaces = 2
        CellType156.MaximumValue = 99999999999999.0R
        CellType156.MinimumValue = 0R
        CellType156.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.None
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(6).CellType = CellType156
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(6).Label = "Face value per share"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(6).Width = 105.0!
        CellType157.DecimalPlaces = 2
        CellType157.MaximumValue = 99999999999999.0R
        CellType157.MinimumValue = 0R
        CellType157.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.None
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(7).CellType = CellType157
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(7).Label = "Issue Price per share"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(7).Width = 93.0!
        CellType158.DecimalPlaces = 2
        CellType158.MaximumValue = 9999990000009.99R
        CellType158.MinimumValue = 0R
        CellType158.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.None
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(8).CellType = CellType158
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(8).Label = "Paid up value per share"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(8).Width = 74.0!
        CellType159.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType159.Mask = "##/##/####"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(9).CellType = CellType159
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(9).Label = "Date on which cease to be shareholder"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(9).Width = 104.0!
        CellType160.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType160.ItemData = New String() {"TS", "RR"}
        CellType160.Items = New String() {"Transfer/Sale", "Relinquishment of rights"}
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(10).CellType = CellType160
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(10).Label = "Mode of cessation"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(10).Width = 73.0!
        CellType161.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType161.Mask = "UUUUU####U"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(11).CellType = CellType161
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(11).Label = "In case of transfer, PAN of the new shareholder"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Columns.Get(11).Width = 137.0!
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.DefaultStyleName = "Text407"
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.Protect = False
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1.RowHeader.Columns.Default.Resizable = True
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
        Me.Label4.Location = New System.Drawing.Point(4, 471)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label4.Size = New System.Drawing.Size(1072, 23)
        Me.Label4.TabIndex = 343
        Me.Label4.Text = "C. Details of shareholders who is not a shareholder at the end of the previous ye" &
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
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.Location = New System.Drawing.Point(8, 321)
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.Name = "sprDtlsShareAppMoneyAlltEndPrvYr"
        NamedStyleDefault67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyleDefault67.Parent = "DataAreaDefault"
        NamedStyleDefault68.BackColor = System.Drawing.Color.White
        CellType162.MaxLength = 60
        NamedStyleDefault68.CellType = CellType162
        NamedStyleDefault68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyleDefault68.Parent = "DataAreaDefault"
        CellType163.MaxLength = 60
        NamedStyleDefault69.CellType = CellType163
        NamedStyleDefault69.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyleDefault69.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CellType164.DecimalPlaces = 0
        CellType164.DecimalSeparator = "."
        CellType164.MaximumValue = 999999999999.0R
        CellType164.MinimumValue = 0R
        CellType164.Separator = ","
        NamedStyleDefault70.CellType = CellType164
        NamedStyleDefault70.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyleDefault70.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyleDefault67, NamedStyleDefault68, NamedStyleDefault69, NamedStyleDefault70})
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.RetainSelectionBlock = False
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1})
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.Size = New System.Drawing.Size(1207, 135)
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.TabIndex = 342
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.TabStripRatio = 0.6R
        TipAppearance19.BackColor = System.Drawing.SystemColors.Info
        TipAppearance19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance19.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.TextTipAppearance = TipAppearance19
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsShareAppMoneyAlltEndPrvYr.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1
        '
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Reset()
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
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
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.ColumnHeader.Rows.Get(0).Height = 51.0!
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        CellType165.WordWrap = True
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(0).CellType = CellType165
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(0).Label = "Name of the applicant"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(0).Width = 153.0!
        CellType166.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType166.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        CellType166.ItemData = New String() {"NRI", "VCP", "VCF", "SPC", "OTH"}
        CellType166.Items = New String() {"non-resident", "venture capital company", "venture capital fund", "specified company", "any other person"}
        CellType166.ListWidth = 0
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(1).CellType = CellType166
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(1).Label = "Category of applicant"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(1).Width = 103.0!
        CellType167.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType167.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        CellType167.ItemData = New String() {"ES", "PS", "RS", "SS", "OT"}
        CellType167.Items = New String() {"Equity Shares", "Preference Shares", "Rights Shares", "Sweat Equity Shares", "Others"}
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(2).CellType = CellType167
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(2).Label = "Type of share"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(2).Width = 126.0!
        CellType168.WordWrap = True
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(3).CellType = CellType168
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(3).Label = "Others"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(3).Width = 111.0!
        CellType169.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType169.Mask = "UUUUU####U"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(4).CellType = CellType169
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(4).Label = "PAN"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(4).Width = 88.0!
        CellType170.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType170.Mask = "##/##/####"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(5).CellType = CellType170
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(5).Label = "Date of application"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(5).Width = 135.0!
        CellType171.DecimalPlaces = 2
        CellType171.MaximumValue = 99999999999999.0R
        CellType171.MinimumValue = 0R
        CellType171.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.None
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(6).CellType = CellType171
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(6).Label = "Number of shares applied for"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(6).Width = 93.0!
        CellType172.DecimalPlaces = 2
        CellType172.MaximumValue = 99999999999999.0R
        CellType172.MinimumValue = 0R
        CellType172.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.None
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(7).CellType = CellType172
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(7).Label = "Face value per share"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(7).Width = 94.0!
        CellType173.DecimalPlaces = 2
        CellType173.MaximumValue = 99999999999999.0R
        CellType173.MinimumValue = 0R
        CellType173.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.None
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(8).CellType = CellType173
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(8).Label = "Proposed issue price per share"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(8).Width = 99.0!
        CellType174.DecimalPlaces = 2
        CellType174.MaximumValue = 99999999999999.0R
        CellType174.MinimumValue = 0R
        CellType174.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.None
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(9).CellType = CellType174
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(9).Label = "Share application money"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(9).Width = 104.0!
        CellType175.DecimalPlaces = 2
        CellType175.MaximumValue = 99999999999999.0R
        CellType175.MinimumValue = 0R
        CellType175.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.None
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(10).CellType = CellType175
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(10).Label = "Share application premium"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Columns.Get(10).Width = 104.0!
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Protect = False
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.RowHeader.Columns.Default.Resizable = True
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
        Me.Label5.Location = New System.Drawing.Point(4, 287)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label5.Size = New System.Drawing.Size(687, 23)
        Me.Label5.TabIndex = 341
        Me.Label5.Text = "B.  Details of share application money pending allotment as at the end of the pre" &
    "vious year"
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
        Me.sprDtlsSHEndPreviousYearSU.Location = New System.Drawing.Point(8, 107)
        Me.sprDtlsSHEndPreviousYearSU.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDtlsSHEndPreviousYearSU.Name = "sprDtlsSHEndPreviousYearSU"
        NamedStyleDefault71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyleDefault71.Parent = "DataAreaDefault"
        NamedStyleDefault72.BackColor = System.Drawing.Color.White
        CellType176.MaxLength = 60
        NamedStyleDefault72.CellType = CellType176
        NamedStyleDefault72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyleDefault72.Parent = "DataAreaDefault"
        CellType177.MaxLength = 60
        NamedStyleDefault73.CellType = CellType177
        NamedStyleDefault73.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyleDefault73.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CellType178.DecimalPlaces = 0
        CellType178.DecimalSeparator = "."
        CellType178.MaximumValue = 999999999999.0R
        CellType178.MinimumValue = 0R
        CellType178.Separator = ","
        NamedStyleDefault74.CellType = CellType178
        NamedStyleDefault74.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyleDefault74.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsSHEndPreviousYearSU.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyleDefault71, NamedStyleDefault72, NamedStyleDefault73, NamedStyleDefault74})
        Me.sprDtlsSHEndPreviousYearSU.RetainSelectionBlock = False
        Me.sprDtlsSHEndPreviousYearSU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsSHEndPreviousYearSU.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsSHEndPreviousYearSU_Sheet1})
        Me.sprDtlsSHEndPreviousYearSU.Size = New System.Drawing.Size(1207, 166)
        Me.sprDtlsSHEndPreviousYearSU.TabIndex = 340
        Me.sprDtlsSHEndPreviousYearSU.TabStripRatio = 0.6R
        TipAppearance20.BackColor = System.Drawing.SystemColors.Info
        TipAppearance20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance20.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsSHEndPreviousYearSU.TextTipAppearance = TipAppearance20
        Me.sprDtlsSHEndPreviousYearSU.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDtlsSHEndPreviousYearSU.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprDtlsSHEndPreviousYearSU_Sheet1
        '
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Reset()
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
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
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.ColumnHeader.Rows.Get(0).Height = 51.0!
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        CellType179.WordWrap = True
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(0).CellType = CellType179
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(0).Label = "Name of the Share Holder"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(0).Width = 153.0!
        CellType180.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType180.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        CellType180.ItemData = New String() {"NRI", "VCP", "VCF", "SPC", "OTH"}
        CellType180.Items = New String() {"non-resident", "venture capital company", "venture capital fund", "specified company", "any other person"}
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(1).CellType = CellType180
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(1).Label = "Category of shareholder"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(1).Width = 171.0!
        CellType181.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType181.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        CellType181.ItemData = New String() {"ES", "PS", "RS", "SS", "BS", "OT"}
        CellType181.Items = New String() {"Equity Shares", "Preference Shares", "Rights Shares", "Sweat Equity Shares", "Bonus Shares", "Others"}
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(2).CellType = CellType181
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(2).Label = "Type of share"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(2).Width = 126.0!
        CellType182.WordWrap = True
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(3).CellType = CellType182
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(3).Label = "Others"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(3).Width = 81.0!
        CellType183.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType183.Mask = "UUUUU####U"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(4).CellType = CellType183
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(4).Label = "PAN"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(4).Width = 80.0!
        CellType184.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType184.Mask = "##/##/####"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(5).CellType = CellType184
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(5).Label = "Date of allotment"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(5).Width = 111.0!
        CellType185.DecimalPlaces = 2
        CellType185.MaximumValue = 99999999999999.0R
        CellType185.MinimumValue = 0R
        CellType185.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.None
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(6).CellType = CellType185
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(6).Label = "Number of shares held"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(6).Width = 135.0!
        CellType186.DecimalPlaces = 2
        CellType186.MaximumValue = 99999999999999.0R
        CellType186.MinimumValue = 0R
        CellType186.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.None
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(7).CellType = CellType186
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(7).Label = "Face value per share"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(7).Width = 93.0!
        CellType187.DecimalPlaces = 2
        CellType187.MaximumValue = 99999999999999.0R
        CellType187.MinimumValue = 0R
        CellType187.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.None
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(8).CellType = CellType187
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(8).Label = "Issue Price per share"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(8).Width = 94.0!
        CellType188.DecimalPlaces = 2
        CellType188.MaximumValue = 99999999999999.0R
        CellType188.MinimumValue = 0R
        CellType188.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.None
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(9).CellType = CellType188
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(9).Label = "Paid up value per share"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(9).Width = 99.0!
        CellType189.DecimalPlaces = 2
        CellType189.MaximumValue = 99999999999999.0R
        CellType189.MinimumValue = -99999999999999.0R
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(10).CellType = CellType189
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(10).Label = "Share premium"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Columns.Get(10).Width = 63.0!
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.Protect = False
        Me.sprDtlsSHEndPreviousYearSU_Sheet1.RowHeader.Columns.Default.Resizable = True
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
        Me.Label6.Location = New System.Drawing.Point(4, 73)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label6.Size = New System.Drawing.Size(444, 23)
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
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1235, 843)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Schedule AL-1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
