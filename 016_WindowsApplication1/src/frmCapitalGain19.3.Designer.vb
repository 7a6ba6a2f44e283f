Partial Class frmCapitalGain19
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim ComboBoxCellType16 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType17 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CellType42 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType41 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType43 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType44 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle74 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color490", "DataAreaDefault")
        Dim NamedStyle75 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text572", "DataAreaDefault")
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle76 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ComboEx790")
        Dim ComboBoxCellType18 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NamedStyle77 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number889")
        Dim CellType43 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType45 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType46 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType32 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType33 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType34 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType35 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType36 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType38 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType39 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType40 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType41 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType42 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType43 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType45 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType46 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType19 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType47 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType48 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType49 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType50 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType51 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType52 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType53 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType8 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType54 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType55 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType56 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType9 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType57 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType58 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType59 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ButtonCellType4 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType60 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim PercentCellType4 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType()
        Dim NumberCellType61 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ButtonCellType5 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType62 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType63 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ButtonCellType6 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()

        '
        'ComboBoxCellType16
        '
        ComboBoxCellType16.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType16.Editable = True
        ComboBoxCellType16.Items = New String() {"Agricultural Land", "Agriculture Land Situated Beyond the Muncipal Corporation Limit  u/s 2(14" & _
                ")", "Asset under proviso to section 112(1)(Without Indexation)", "Bonus Issue", "Depriciable Asset", "Foreign Exchange Assets", "Goodwill", "Industrial Undertaking Compulsary Acquired", "Industrial Undertaking Shifted from Urban Areas", "Jewellery", "Listed Securities/Units", "Land", "Other Securities", "Plot", "Right Entitlement", "Residential Property", "Rights or Permits", "Shop", "Slump Sale", "Trade mark or Brand Name", "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation", "Other (Specify)"}
        ComboBoxCellType16.ListWidth = 0
        ComboBoxCellType16.MaxDrop = 10
        Me.sprDTAA_Sheet1.Columns.Get(0).CellType = ComboBoxCellType16
        Me.sprDTAA_Sheet1.Columns.Get(0).Label = "Country Name"
        Me.sprDTAA_Sheet1.Columns.Get(0).Width = 143.0!
        '
        'TextCellType16
        '
        TextCellType16.MaxLength = 500
        TextCellType16.WordWrap = True
        Me.sprDTAA_Sheet1.Columns.Get(1).CellType = TextCellType16
        Me.sprDTAA_Sheet1.Columns.Get(1).Label = "Country Code"
        Me.sprDTAA_Sheet1.Columns.Get(1).Width = 76.0!
        '
        'TextCellType17
        '
        TextCellType17.MaxLength = 500
        TextCellType17.WordWrap = True
        Me.sprDTAA_Sheet1.Columns.Get(2).CellType = TextCellType17
        Me.sprDTAA_Sheet1.Columns.Get(2).Label = "Article of DTAA"
        Me.sprDTAA_Sheet1.Columns.Get(2).Width = 153.0!
        '
        'ComboBoxCellType17
        '
        ComboBoxCellType17.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType17.Items = New String() {"Yes", "No"}
        ComboBoxCellType17.ListWidth = 0
        Me.sprDTAA_Sheet1.Columns.Get(3).CellType = ComboBoxCellType17
        Me.sprDTAA_Sheet1.Columns.Get(3).Label = "Tax Residency Certificate obtained"
        Me.sprDTAA_Sheet1.Columns.Get(3).Width = 145.0!
        '
        'CellType42
        '
        CellType42.DecimalPlaces = 0
        CellType42.MaximumValue = 99999999999999.0R
        CellType42.MinimumValue = -99999999999999.0R
        CellType42.ShowSeparator = True
        Me.sprDTAA_Sheet1.Columns.Get(4).CellType = CellType42
        Me.sprDTAA_Sheet1.Columns.Get(4).Label = "Amount "
        Me.sprDTAA_Sheet1.Columns.Get(4).Width = 97.0!
        '
        'NumberCellType41
        '
        NumberCellType41.DecimalPlaces = 2
        NumberCellType41.MaximumValue = 100.0R
        NumberCellType41.MinimumValue = 0R
        Me.sprDTAA_Sheet1.Columns.Get(5).CellType = NumberCellType41
        Me.sprDTAA_Sheet1.Columns.Get(5).Label = "Rate as per Treaty (A)"
        Me.sprDTAA_Sheet1.Columns.Get(5).Width = 87.0!
        '
        'TextCellType18
        '
        TextCellType18.MaxLength = 50
        Me.sprDTAA_Sheet1.Columns.Get(6).CellType = TextCellType18
        Me.sprDTAA_Sheet1.Columns.Get(6).Label = "Section of I.T. Act"
        Me.sprDTAA_Sheet1.Columns.Get(6).Width = 88.0!
        '
        'NumberCellType43
        '
        NumberCellType43.DecimalPlaces = 2
        NumberCellType43.MaximumValue = 100.0R
        NumberCellType43.MinimumValue = 0R
        Me.sprDTAA_Sheet1.Columns.Get(7).CellType = NumberCellType43
        Me.sprDTAA_Sheet1.Columns.Get(7).Label = "Rate as per I.T. Act (B)"
        Me.sprDTAA_Sheet1.Columns.Get(7).Width = 88.0!
        '
        'NumberCellType44
        '
        NumberCellType44.DecimalPlaces = 2
        NumberCellType44.MaximumValue = 100.0R
        NumberCellType44.MinimumValue = 0R
        Me.sprDTAA_Sheet1.Columns.Get(8).CellType = NumberCellType44
        Me.sprDTAA_Sheet1.Columns.Get(8).Label = "Applicable rate [lower of (A) or (B)] "
        Me.sprDTAA_Sheet1.Columns.Get(8).Locked = True
        Me.sprDTAA_Sheet1.Columns.Get(8).Width = 135.0!
        '
        'sprDTAA_Sheet1
        '
        Me.sprDTAA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDTAA_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprDTAA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDTAA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDTAA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDTAA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDTAA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lblCOA
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblCOA, "")
        Me.lblCOA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOA.ForeColor = System.Drawing.Color.Red
        Me.lblCOA.Location = New System.Drawing.Point(356, 891)
        Me.lblCOA.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblCOA, True)
        Me.lblCOA.Name = "lblCOA"
        Me.lblCOA.Size = New System.Drawing.Size(628, 27)
        Me.lblCOA.TabIndex = 302
        Me.lblCOA.Text = "COA:  Higher of (Cost of Acquisition and Lower of (FMV and Sale Value ))"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblCOA, "")
        '
        'chkAutoSalePrice
        '
        Me.chkAutoSalePrice.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkAutoSalePrice, "CheckedChanged")
        Me.chkAutoSalePrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoSalePrice.ForeColor = System.Drawing.Color.Red
        Me.chkAutoSalePrice.Location = New System.Drawing.Point(541, 6)
        Me.chkAutoSalePrice.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkAutoSalePrice, True)
        Me.chkAutoSalePrice.Name = "chkAutoSalePrice"
        Me.chkAutoSalePrice.Size = New System.Drawing.Size(146, 22)
        Me.chkAutoSalePrice.TabIndex = 308
        Me.chkAutoSalePrice.Text = "Auto Sale Price"
        Me.ToolTip1.SetToolTip(Me.chkAutoSalePrice, "Calculate Sale Price per share on (No. of Shares and Sale/Transfer Price entered)")
        Me.chkAutoSalePrice.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkAutoSalePrice, "Checked")
        '
        'grbCGBuyer
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbCGBuyer, "")
        Me.grbCGBuyer.Controls.Add(Me.btnBuyer)
        Me.grbCGBuyer.Controls.Add(Me.sprBuyer)
        Me.grbCGBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCGBuyer.Location = New System.Drawing.Point(1381, 753)
        Me.grbCGBuyer.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbCGBuyer, True)
        Me.grbCGBuyer.Name = "grbCGBuyer"
        Me.grbCGBuyer.Padding = New System.Windows.Forms.Padding(4)
        Me.grbCGBuyer.Size = New System.Drawing.Size(87, 73)
        Me.grbCGBuyer.TabIndex = 301
        Me.grbCGBuyer.TabStop = False
        Me.grbCGBuyer.Text = "Buyer(s) Detail"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbCGBuyer, "")
        Me.grbCGBuyer.Visible = False
        '
        'btnBuyer
        '
        Me.btnBuyer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnBuyer, "")
        Me.btnBuyer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuyer.Location = New System.Drawing.Point(485, 142)
        Me.btnBuyer.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnBuyer, True)
        Me.btnBuyer.Name = "btnBuyer"
        Me.btnBuyer.Size = New System.Drawing.Size(120, 32)
        Me.btnBuyer.TabIndex = 141
        Me.btnBuyer.Text = "&OK"
        Me.btnBuyer.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnBuyer, "")
        '
        'sprBuyer
        '
        Me.sprBuyer.About = "3.0.2004.2005"
        Me.sprBuyer.AccessibleDescription = "sprBuyer, Sheet1, Row 0, Column 0, "
        Me.sprBuyer.BackColor = System.Drawing.Color.Transparent
        Me.sprBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprBuyer, "")
        Me.sprBuyer.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprBuyer.EditModeReplace = True
        Me.sprBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBuyer.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprBuyer.Location = New System.Drawing.Point(8, 23)
        Me.sprBuyer.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprBuyer, True)
        Me.sprBuyer.Name = "sprBuyer"
        NamedStyle74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle74.Parent = "DataAreaDefault"
        TextCellType19.MaxLength = 60
        NamedStyle75.CellType = TextCellType19
        NamedStyle75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle75.Parent = "DataAreaDefault"
        ComboBoxCellType18.AutoSearch = CType(0, FarPoint.Win.AutoSearch)
        ComboBoxCellType18.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType18.Items = New String() {"80C", "80CCC", "80CCD(1)", "80CCD(2)", "80CCG", "80D", "80DD", "80DDB", "80E", "80G", "80GG", "80GGA", "80GGC", "80QQB", "80RRB", "80TTA", "80U"}
        ComboBoxCellType18.MaxDrop = 6
        ComboBoxCellType18.MaxLength = 150
        NamedStyle76.CellType = ComboBoxCellType18
        NamedStyle76.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle76.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CellType43.DecimalPlaces = 0
        CellType43.DecimalSeparator = "."
        CellType43.MaximumValue = 999999999999.0R
        CellType43.MinimumValue = -99999999.0R
        CellType43.Separator = ","
        CellType43.ShowSeparator = True
        NamedStyle77.CellType = CellType43
        NamedStyle77.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle77.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBuyer.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle74, NamedStyle75, NamedStyle76, NamedStyle77})
        Me.sprBuyer.RetainSelectionBlock = False
        Me.sprBuyer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBuyer.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBuyer_Sheet1})
        Me.sprBuyer.Size = New System.Drawing.Size(1211, 113)
        Me.sprBuyer.TabIndex = 140
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBuyer.TextTipAppearance = TipAppearance1
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprBuyer, "")
        Me.sprBuyer.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprBuyer.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprBuyer_Sheet1.Reset()
        Me.sprBuyer_Sheet1.SheetName = "Sheet1"
        Me.sprBuyer_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBuyer_Sheet1.ColumnCount = 7
        Me.sprBuyer_Sheet1.RowCount = 2
        Me.sprBuyer_Sheet1.Cells.Get(0, 3).Value = ""
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Buyer(s)"
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN of Buyer(s)"
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Aadhar of Buyer(s)"
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "% share"
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount"
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address of property"
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Pin code"
        Me.sprBuyer_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprBuyer_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBuyer_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprBuyer_Sheet1.ColumnHeader.Rows.Get(0).Height = 25.0!
        Me.sprBuyer_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprBuyer_Sheet1.Columns.Get(0).CellType = TextCellType20
        Me.sprBuyer_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBuyer_Sheet1.Columns.Get(0).Label = "Name of Buyer(s)"
        Me.sprBuyer_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBuyer_Sheet1.Columns.Get(0).Width = 176.0!
        MaskCellType7.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType7.Mask = "UUUUU####U"
        Me.sprBuyer_Sheet1.Columns.Get(1).CellType = MaskCellType7
        Me.sprBuyer_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprBuyer_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBuyer_Sheet1.Columns.Get(1).Label = "PAN of Buyer(s)"
        Me.sprBuyer_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBuyer_Sheet1.Columns.Get(1).Width = 98.0!
        TextCellType21.MaxLength = 12
        Me.sprBuyer_Sheet1.Columns.Get(2).CellType = TextCellType21
        Me.sprBuyer_Sheet1.Columns.Get(2).Label = "Aadhar of Buyer(s)"
        Me.sprBuyer_Sheet1.Columns.Get(2).Width = 115.0!
        NumberCellType45.DecimalPlaces = 2
        NumberCellType45.MaximumValue = 100.0R
        NumberCellType45.MinimumValue = 0R
        Me.sprBuyer_Sheet1.Columns.Get(3).CellType = NumberCellType45
        Me.sprBuyer_Sheet1.Columns.Get(3).Label = "% share"
        Me.sprBuyer_Sheet1.Columns.Get(3).Width = 67.0!
        NumberCellType46.DecimalPlaces = 0
        NumberCellType46.MaximumValue = 99999999999999.0R
        NumberCellType46.MinimumValue = 0R
        Me.sprBuyer_Sheet1.Columns.Get(4).CellType = NumberCellType46
        Me.sprBuyer_Sheet1.Columns.Get(4).Label = "Amount"
        Me.sprBuyer_Sheet1.Columns.Get(4).Width = 102.0!
        TextCellType22.WordWrap = True
        Me.sprBuyer_Sheet1.Columns.Get(5).CellType = TextCellType22
        Me.sprBuyer_Sheet1.Columns.Get(5).Label = "Address of property"
        Me.sprBuyer_Sheet1.Columns.Get(5).Width = 214.0!
        TextCellType23.MaxLength = 6
        TextCellType23.WordWrap = True
        Me.sprBuyer_Sheet1.Columns.Get(6).CellType = TextCellType23
        Me.sprBuyer_Sheet1.Columns.Get(6).Label = "Pin code"
        Me.sprBuyer_Sheet1.Columns.Get(6).Width = 61.0!
        Me.sprBuyer_Sheet1.DefaultStyleName = "Text572"
        Me.sprBuyer_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprBuyer_Sheet1.PrintInfo.ColEnd = 0
        Me.sprBuyer_Sheet1.PrintInfo.ColStart = 0
        Me.sprBuyer_Sheet1.PrintInfo.PageEnd = 1
        Me.sprBuyer_Sheet1.PrintInfo.PageStart = 1
        Me.sprBuyer_Sheet1.PrintInfo.RowEnd = 0
        Me.sprBuyer_Sheet1.PrintInfo.RowStart = 0
        Me.sprBuyer_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprBuyer_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBuyer_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprBuyer_Sheet1.Rows.Default.Height = 17.0!
        Me.sprBuyer_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprCapitalGain
        '
        Me.sprCapitalGain.About = "3.0.2004.2005"
        Me.sprCapitalGain.AccessibleDescription = "sprCapitalGain, Sheet1, Row 0, Column 0, "
        Me.sprCapitalGain.AllowCellOverflow = True
        Me.sprCapitalGain.AllowRowMove = True
        Me.sprCapitalGain.BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprCapitalGain, "")
        Me.sprCapitalGain.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprCapitalGain.ContextMenuStrip = Me.cmsAddDel
        Me.sprCapitalGain.EditModeReplace = True
        Me.sprCapitalGain.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGain.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprCapitalGain.Location = New System.Drawing.Point(4, 32)
        Me.sprCapitalGain.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprCapitalGain, True)
        Me.sprCapitalGain.Name = "sprCapitalGain"
        Me.sprCapitalGain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprCapitalGain.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCapitalGain_Sheet1})
        Me.sprCapitalGain.Size = New System.Drawing.Size(1326, 576)
        Me.sprCapitalGain.TabIndex = 0
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprCapitalGain.TextTipAppearance = TipAppearance2
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprCapitalGain, "")
        Me.sprCapitalGain.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprCapitalGain.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprCapitalGain_Sheet1.Reset()
        Me.sprCapitalGain_Sheet1.SheetName = "Sheet1"
        Me.sprCapitalGain_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCapitalGain_Sheet1.ColumnCount = 2
        Me.sprCapitalGain_Sheet1.RowCount = 26
        Me.sprCapitalGain_Sheet1.Cells.Get(0, 0).CellType = TextCellType24
        Me.sprCapitalGain_Sheet1.Cells.Get(0, 0).Value = "Type of Asset *"
        Me.sprCapitalGain_Sheet1.Cells.Get(1, 0).Value = "Asset Description / Name of the Share/Unit"
        Me.sprCapitalGain_Sheet1.Cells.Get(2, 0).CellType = TextCellType25
        Me.sprCapitalGain_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGain_Sheet1.Cells.Get(2, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprCapitalGain_Sheet1.Cells.Get(2, 0).Value = "ISIN CODE ( in case Share/Unit) / Buyer Details"
        Me.sprCapitalGain_Sheet1.Cells.Get(3, 0).CellType = TextCellType26
        Me.sprCapitalGain_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGain_Sheet1.Cells.Get(3, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprCapitalGain_Sheet1.Cells.Get(3, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCapitalGain_Sheet1.Cells.Get(3, 0).Value = "No. of Shares/Units ( in case Share/Unit)"
        Me.sprCapitalGain_Sheet1.Cells.Get(4, 0).CellType = TextCellType27
        Me.sprCapitalGain_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGain_Sheet1.Cells.Get(4, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprCapitalGain_Sheet1.Cells.Get(4, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCapitalGain_Sheet1.Cells.Get(4, 0).Value = "Sale-Price per Share/Unit ( in case Share/Unit)"
        Me.sprCapitalGain_Sheet1.Cells.Get(5, 0).CellType = TextCellType28
        Me.sprCapitalGain_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGain_Sheet1.Cells.Get(5, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprCapitalGain_Sheet1.Cells.Get(5, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCapitalGain_Sheet1.Cells.Get(5, 0).Value = "Fair Market Value per Share as on 31/01/2018"
        Me.sprCapitalGain_Sheet1.Cells.Get(6, 0).CellType = TextCellType29
        Me.sprCapitalGain_Sheet1.Cells.Get(6, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCapitalGain_Sheet1.Cells.Get(6, 0).Value = "Sale/Transfer Price *"
        Me.sprCapitalGain_Sheet1.Cells.Get(7, 0).CellType = TextCellType30
        Me.sprCapitalGain_Sheet1.Cells.Get(7, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCapitalGain_Sheet1.Cells.Get(7, 0).Note = "In case of Transfer of a Capital Asset being Land or Building or Both.(Sec.50C) [Fro" & _
            "m A.Y. 2019-20 105% of actual sale consideration]"
        Me.sprCapitalGain_Sheet1.Cells.Get(7, 0).NoteIndicatorColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprCapitalGain_Sheet1.Cells.Get(7, 0).Value = "Value by Stamp Valuation Authority"
        Me.sprCapitalGain_Sheet1.Cells.Get(8, 0).CellType = TextCellType31
        Me.sprCapitalGain_Sheet1.Cells.Get(8, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCapitalGain_Sheet1.Cells.Get(8, 0).Value = "Sale/Transfer Date *"
        Me.sprCapitalGain_Sheet1.Cells.Get(9, 0).CellType = TextCellType32
        Me.sprCapitalGain_Sheet1.Cells.Get(9, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCapitalGain_Sheet1.Cells.Get(9, 0).Value = "Fair Market Value as on 31/01/2018"
        Me.sprCapitalGain_Sheet1.Cells.Get(10, 0).CellType = TextCellType33
        Me.sprCapitalGain_Sheet1.Cells.Get(10, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCapitalGain_Sheet1.Cells.Get(10, 0).Value = "Cost of aquisition (in case of FMV)"
        Me.sprCapitalGain_Sheet1.Cells.Get(11, 0).CellType = TextCellType34
        Me.sprCapitalGain_Sheet1.Cells.Get(11, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCapitalGain_Sheet1.Cells.Get(11, 0).NoteIndicatorColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprCapitalGain_Sheet1.Cells.Get(11, 0).Value = "Acquisition Cost"
        Me.sprCapitalGain_Sheet1.Cells.Get(12, 0).CellType = TextCellType35
        Me.sprCapitalGain_Sheet1.Cells.Get(12, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCapitalGain_Sheet1.Cells.Get(12, 0).Value = "Acquisition Date *"
        TextCellType36.Multiline = True
        TextCellType36.WordWrap = True
        Me.sprCapitalGain_Sheet1.Cells.Get(13, 0).CellType = TextCellType36
        Me.sprCapitalGain_Sheet1.Cells.Get(13, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCapitalGain_Sheet1.Cells.Get(13, 0).Value = "Advanced Money Retained, if any"
        Me.sprCapitalGain_Sheet1.Cells.Get(14, 0).CellType = TextCellType37
        Me.sprCapitalGain_Sheet1.Cells.Get(14, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCapitalGain_Sheet1.Cells.Get(14, 0).Value = "Expenses on Transfer"
        Me.sprCapitalGain_Sheet1.Cells.Get(15, 0).CellType = TextCellType38
        Me.sprCapitalGain_Sheet1.Cells.Get(15, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCapitalGain_Sheet1.Cells.Get(15, 0).Value = "Indexed Cost of Acquisition"
        Me.sprCapitalGain_Sheet1.Cells.Get(16, 0).CellType = TextCellType39
        Me.sprCapitalGain_Sheet1.Cells.Get(16, 0).Note = "Cost of Improvement incurred before 1-Apr-1981 should be ignored."
        Me.sprCapitalGain_Sheet1.Cells.Get(16, 0).NoteIndicatorColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprCapitalGain_Sheet1.Cells.Get(16, 0).Value = "(Indexed) Cost of Improvement"
        Me.sprCapitalGain_Sheet1.Cells.Get(17, 0).CellType = TextCellType40
        Me.sprCapitalGain_Sheet1.Cells.Get(17, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCapitalGain_Sheet1.Cells.Get(17, 0).Value = "Capital Gain"
        Me.sprCapitalGain_Sheet1.Cells.Get(18, 0).CellType = TextCellType41
        Me.sprCapitalGain_Sheet1.Cells.Get(18, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCapitalGain_Sheet1.Cells.Get(18, 0).Note = "If Assessee Owning part of the Asset, specify percentage of Ownership. Default 100%"
        Me.sprCapitalGain_Sheet1.Cells.Get(18, 0).NoteIndicatorColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprCapitalGain_Sheet1.Cells.Get(18, 0).Value = "Share in Asset (%)"
        Me.sprCapitalGain_Sheet1.Cells.Get(19, 0).CellType = TextCellType42
        Me.sprCapitalGain_Sheet1.Cells.Get(19, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCapitalGain_Sheet1.Cells.Get(19, 0).Value = "Capital Gain Share"
        Me.sprCapitalGain_Sheet1.Cells.Get(20, 0).CellType = TextCellType43
        Me.sprCapitalGain_Sheet1.Cells.Get(20, 0).Value = "Exemption on Investment"
        Me.sprCapitalGain_Sheet1.Cells.Get(21, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.Cells.Get(21, 0).CellType = TextCellType44
        Me.sprCapitalGain_Sheet1.Cells.Get(21, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCapitalGain_Sheet1.Cells.Get(21, 0).Value = "Long Term Capital Gain"
        Me.sprCapitalGain_Sheet1.Cells.Get(22, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.Cells.Get(22, 0).CellType = TextCellType45
        Me.sprCapitalGain_Sheet1.Cells.Get(22, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCapitalGain_Sheet1.Cells.Get(22, 0).Value = "Short Term Capital Gain"
        Me.sprCapitalGain_Sheet1.Cells.Get(23, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCapitalGain_Sheet1.Cells.Get(23, 0).Value = "LTCG/STCG"
        Me.sprCapitalGain_Sheet1.Cells.Get(24, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCapitalGain_Sheet1.Cells.Get(24, 0).Value = "TaxRate"
        Me.sprCapitalGain_Sheet1.Cells.Get(25, 0).CellType = TextCellType46
        Me.sprCapitalGain_Sheet1.Cells.Get(25, 0).Note = "Applicable only in the case of a Non-Resident"
        Me.sprCapitalGain_Sheet1.Cells.Get(25, 0).Value = "Not Taxable as per DTAA"
        Me.sprCapitalGain_Sheet1.ColumnHeader.AutoText = CType(1, FarPoint.Win.Spread.HeaderAutoText)
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Asset Details"
        Me.sprCapitalGain_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprCapitalGain_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.Columns.Get(0).Label = "Asset Details"
        Me.sprCapitalGain_Sheet1.Columns.Get(0).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(0).Width = 273.0!
        Me.sprCapitalGain_Sheet1.Columns.Get(1).Width = 130.0!
        Me.sprCapitalGain_Sheet1.DataAutoSizeColumns = False
        Me.sprCapitalGain_Sheet1.FrozenColumnCount = 1
        Me.sprCapitalGain_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.PrintInfo.Footer = ""
        Me.sprCapitalGain_Sheet1.PrintInfo.Header = ""
        Me.sprCapitalGain_Sheet1.PrintInfo.JobName = ""
        Me.sprCapitalGain_Sheet1.PrintInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Portrait
        Me.sprCapitalGain_Sheet1.PrintInfo.Printer = ""
        Me.sprCapitalGain_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprCapitalGain_Sheet1.RowHeader.Columns.Get(0).Width = 30.0!
        Me.sprCapitalGain_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprCapitalGain_Sheet1.RowHeader.Visible = False
        ComboBoxCellType19.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType19.Editable = True
        ComboBoxCellType19.Items = New String() {"Listed Shares and Securities", "Unlisted Shares and Securities", "Units of UTI or Equity Oriented Mutual Fund", "Units of Debts Oriented Mutual Fund", "Zero Coupon Bonds", "Asset under proviso to section 112(1)(Without Indexation)", "Agricultural Land", "Land", "Jewellery", "Plot", "Residential Property", "Building", "Shop", "Depreciable Asset", "Bonus Issue on Listed Shares", "Bonus Issue on Unlisted Shares", "Right Entitlement", "LTCG bonds or debenture(other than capital indexed bond issued by Government)", "Convert to Stock in Trade", "Foreign Exchange Assets", "Rights or Permits", "Goodwill", "Industrial Undertaking Compulsary Acquired", "Industrial Undertaking Shifted from Urban Areas", "Slump Sale", "Trade Mark or Brand Name", "Transation in Foreign Currency on a Recognised Stock Exchange", "Redemption of Sovereign Gold Bond", "Transfer of Sovereign Gold Bond", "LTCG @ 10% (Specify)", "LTCG @ 20% (Specify)", "STCG111A @ 15% (Specify)", "STCG @ Applicable Rate (Specify)", "STCG @ 30% on Securities sold by FII (Foreign Institutional Investor)", "Other Securities", "Listed Securities/Units", "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation", "Pass Through Income in the nature of LTCG @ 10%", "Pass Through Income in the nature of LTCG @ 20%", "Pass Through Income in the nature of LTCG 112A", "Pass Through Income in the nature of STCG @ 15%", "Pass Through Income in the nature of STCG @ applicable rates"}
        ComboBoxCellType19.ListWidth = 0
        ComboBoxCellType19.MaxDrop = 20
        Me.sprCapitalGain_Sheet1.Rows.Get(0).CellType = ComboBoxCellType19
        Me.sprCapitalGain_Sheet1.Rows.Get(0).Height = 24.0!
        Me.sprCapitalGain_Sheet1.Rows.Get(1).CellType = TextCellType47
        Me.sprCapitalGain_Sheet1.Rows.Get(1).Height = 24.0!
        TextCellType48.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType48.MaxLength = 20
        Me.sprCapitalGain_Sheet1.Rows.Get(2).CellType = TextCellType48
        Me.sprCapitalGain_Sheet1.Rows.Get(2).Height = 24.0!
        NumberCellType49.DecimalPlaces = 4
        NumberCellType49.FixedPoint = False
        NumberCellType49.MaximumValue = 99999999999999.0R
        NumberCellType49.MinimumValue = 0R
        Me.sprCapitalGain_Sheet1.Rows.Get(3).CellType = NumberCellType49
        Me.sprCapitalGain_Sheet1.Rows.Get(3).Height = 24.0!
        Me.sprCapitalGain_Sheet1.Rows.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NumberCellType50.DecimalPlaces = 4
        NumberCellType50.FixedPoint = False
        NumberCellType50.MaximumValue = 99999999999999.0R
        NumberCellType50.MinimumValue = 0R
        Me.sprCapitalGain_Sheet1.Rows.Get(4).CellType = NumberCellType50
        Me.sprCapitalGain_Sheet1.Rows.Get(4).Height = 24.0!
        Me.sprCapitalGain_Sheet1.Rows.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NumberCellType51.DecimalPlaces = 4
        NumberCellType51.FixedPoint = False
        NumberCellType51.MaximumValue = 99999999999999.0R
        NumberCellType51.MinimumValue = 0R
        Me.sprCapitalGain_Sheet1.Rows.Get(5).CellType = NumberCellType51
        Me.sprCapitalGain_Sheet1.Rows.Get(5).Height = 24.0!
        Me.sprCapitalGain_Sheet1.Rows.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NumberCellType52.DecimalPlaces = 4
        NumberCellType52.DecimalSeparator = "."
        NumberCellType52.FixedPoint = False
        NumberCellType52.MaximumValue = 99999999999999.0R
        NumberCellType52.MinimumValue = -99999999999999.0R
        NumberCellType52.Separator = ","
        NumberCellType52.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Rows.Get(6).CellType = NumberCellType52
        Me.sprCapitalGain_Sheet1.Rows.Get(6).Height = 24.0!
        Me.sprCapitalGain_Sheet1.Rows.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NumberCellType53.DecimalPlaces = 0
        NumberCellType53.MaximumValue = 99999999999999.0R
        NumberCellType53.MinimumValue = -99999999999999.0R
        NumberCellType53.Separator = ","
        NumberCellType53.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Rows.Get(7).CellType = NumberCellType53
        Me.sprCapitalGain_Sheet1.Rows.Get(7).Height = 24.0!
        Me.sprCapitalGain_Sheet1.Rows.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        MaskCellType8.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType8.Mask = "##/##/####"
        Me.sprCapitalGain_Sheet1.Rows.Get(8).CellType = MaskCellType8
        Me.sprCapitalGain_Sheet1.Rows.Get(8).Height = 24.0!
        Me.sprCapitalGain_Sheet1.Rows.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCapitalGain_Sheet1.Rows.Get(9).BackColor = System.Drawing.Color.Transparent
        NumberCellType54.DecimalPlaces = 4
        NumberCellType54.FixedPoint = False
        NumberCellType54.MaximumValue = 99999999999999.0R
        NumberCellType54.MinimumValue = 0R
        NumberCellType54.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Rows.Get(9).CellType = NumberCellType54
        Me.sprCapitalGain_Sheet1.Rows.Get(9).Height = 22.0!
        Me.sprCapitalGain_Sheet1.Rows.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCapitalGain_Sheet1.Rows.Get(10).BackColor = System.Drawing.Color.Transparent
        NumberCellType55.DecimalPlaces = 4
        NumberCellType55.FixedPoint = False
        NumberCellType55.MaximumValue = 99999999999999.0R
        NumberCellType55.MinimumValue = -99999999999999.0R
        NumberCellType55.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Rows.Get(10).CellType = NumberCellType55
        Me.sprCapitalGain_Sheet1.Rows.Get(10).Height = 24.0!
        Me.sprCapitalGain_Sheet1.Rows.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCapitalGain_Sheet1.Rows.Get(10).Locked = True
        NumberCellType56.DecimalPlaces = 4
        NumberCellType56.FixedPoint = False
        NumberCellType56.MaximumValue = 99999999999999.0R
        NumberCellType56.MinimumValue = -99999999999999.0R
        NumberCellType56.Separator = ","
        NumberCellType56.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Rows.Get(11).CellType = NumberCellType56
        Me.sprCapitalGain_Sheet1.Rows.Get(11).Height = 24.0!
        Me.sprCapitalGain_Sheet1.Rows.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        MaskCellType9.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType9.Mask = "##/##/####"
        Me.sprCapitalGain_Sheet1.Rows.Get(12).CellType = MaskCellType9
        Me.sprCapitalGain_Sheet1.Rows.Get(12).Height = 24.0!
        Me.sprCapitalGain_Sheet1.Rows.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCapitalGain_Sheet1.Rows.Get(13).BackColor = System.Drawing.Color.Transparent
        NumberCellType57.DecimalPlaces = 4
        NumberCellType57.FixedPoint = False
        NumberCellType57.MaximumValue = 99999999999999.0R
        NumberCellType57.MinimumValue = -99999999999999.0R
        NumberCellType57.Separator = ","
        NumberCellType57.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Rows.Get(13).CellType = NumberCellType57
        Me.sprCapitalGain_Sheet1.Rows.Get(13).Height = 31.0!
        Me.sprCapitalGain_Sheet1.Rows.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCapitalGain_Sheet1.Rows.Get(13).Locked = True
        NumberCellType58.DecimalPlaces = 4
        NumberCellType58.FixedPoint = False
        NumberCellType58.MaximumValue = 99999999999999.0R
        NumberCellType58.MinimumValue = -99999999999999.0R
        NumberCellType58.Separator = ","
        NumberCellType58.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Rows.Get(14).CellType = NumberCellType58
        Me.sprCapitalGain_Sheet1.Rows.Get(14).Height = 24.0!
        Me.sprCapitalGain_Sheet1.Rows.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCapitalGain_Sheet1.Rows.Get(15).BackColor = System.Drawing.Color.Transparent
        NumberCellType59.DecimalPlaces = 0
        NumberCellType59.MaximumValue = 99999999999999.0R
        NumberCellType59.MinimumValue = -99999999999999.0R
        NumberCellType59.Separator = ","
        NumberCellType59.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Rows.Get(15).CellType = NumberCellType59
        Me.sprCapitalGain_Sheet1.Rows.Get(15).Height = 24.0!
        Me.sprCapitalGain_Sheet1.Rows.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCapitalGain_Sheet1.Rows.Get(15).Locked = True
        ButtonCellType4.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType4.Text = "Improvement Details"
        Me.sprCapitalGain_Sheet1.Rows.Get(16).CellType = ButtonCellType4
        Me.sprCapitalGain_Sheet1.Rows.Get(16).Height = 24.0!
        NumberCellType60.DecimalPlaces = 4
        NumberCellType60.FixedPoint = False
        NumberCellType60.MaximumValue = 99999999999999.0R
        NumberCellType60.MinimumValue = -99999999999999.0R
        NumberCellType60.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType60.Separator = ","
        NumberCellType60.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Rows.Get(17).CellType = NumberCellType60
        Me.sprCapitalGain_Sheet1.Rows.Get(17).Height = 24.0!
        Me.sprCapitalGain_Sheet1.Rows.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCapitalGain_Sheet1.Rows.Get(17).Locked = True
        PercentCellType4.DecimalPlaces = 2
        PercentCellType4.MaximumValue = 1.0R
        PercentCellType4.MinimumValue = 0R
        Me.sprCapitalGain_Sheet1.Rows.Get(18).CellType = PercentCellType4
        Me.sprCapitalGain_Sheet1.Rows.Get(18).Height = 24.0!
        Me.sprCapitalGain_Sheet1.Rows.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NumberCellType61.DecimalPlaces = 4
        NumberCellType61.FixedPoint = False
        NumberCellType61.MaximumValue = 99999999999999.0R
        NumberCellType61.MinimumValue = -99999999999999.0R
        NumberCellType61.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType61.Separator = ","
        NumberCellType61.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Rows.Get(19).CellType = NumberCellType61
        Me.sprCapitalGain_Sheet1.Rows.Get(19).Height = 24.0!
        Me.sprCapitalGain_Sheet1.Rows.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCapitalGain_Sheet1.Rows.Get(19).Locked = True
        ButtonCellType5.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType5.Text = "Investment Details"
        Me.sprCapitalGain_Sheet1.Rows.Get(20).CellType = ButtonCellType5
        Me.sprCapitalGain_Sheet1.Rows.Get(20).Height = 24.0!
        NumberCellType62.DecimalPlaces = 4
        NumberCellType62.FixedPoint = False
        NumberCellType62.MaximumValue = 99999999999999.0R
        NumberCellType62.MinimumValue = -99999999999999.0R
        NumberCellType62.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType62.Separator = ","
        NumberCellType62.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Rows.Get(21).CellType = NumberCellType62
        Me.sprCapitalGain_Sheet1.Rows.Get(21).Height = 22.0!
        Me.sprCapitalGain_Sheet1.Rows.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCapitalGain_Sheet1.Rows.Get(21).Locked = True
        NumberCellType63.DecimalPlaces = 4
        NumberCellType63.FixedPoint = False
        NumberCellType63.MaximumValue = 99999999999999.0R
        NumberCellType63.MinimumValue = -99999999999999.0R
        NumberCellType63.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        NumberCellType63.Separator = ","
        NumberCellType63.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Rows.Get(22).CellType = NumberCellType63
        Me.sprCapitalGain_Sheet1.Rows.Get(22).Height = 24.0!
        Me.sprCapitalGain_Sheet1.Rows.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCapitalGain_Sheet1.Rows.Get(22).Locked = True
        Me.sprCapitalGain_Sheet1.Rows.Get(23).Height = 24.0!
        Me.sprCapitalGain_Sheet1.Rows.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCapitalGain_Sheet1.Rows.Get(23).Locked = True
        Me.sprCapitalGain_Sheet1.Rows.Get(23).Visible = False
        Me.sprCapitalGain_Sheet1.Rows.Get(24).Height = 24.0!
        Me.sprCapitalGain_Sheet1.Rows.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCapitalGain_Sheet1.Rows.Get(24).Locked = True
        Me.sprCapitalGain_Sheet1.Rows.Get(24).Visible = False
        ButtonCellType6.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType6.Text = "DTAA"
        Me.sprCapitalGain_Sheet1.Rows.Get(25).CellType = ButtonCellType6
        Me.sprCapitalGain_Sheet1.Rows.Get(25).Height = 24.0!
        Me.sprCapitalGain_Sheet1.StartingColumnNumber = 0
        Me.sprCapitalGain_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprCapitalGain.SetViewportLeftColumn(0, 0, 1)
        Me.sprCapitalGain.SetActiveViewport(0, 0, -1)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label11, "")
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(11, 612)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label11, True)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(215, 18)
        Me.Label11.TabIndex = 307
        Me.Label11.Text = "Capital Gain Breakup Sheet"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label11, "")
        '
        'sprCapitalGainBreakUp
        '
        Me.sprCapitalGainBreakUp.About = "3.0.2004.2005"
        Me.sprCapitalGainBreakUp.AccessibleDescription = "sprCapitalGainBreakUp, Sheet1, Row 0, Column 0, Description"
        Me.sprCapitalGainBreakUp.BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprCapitalGainBreakUp, "")
        Me.sprCapitalGainBreakUp.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprCapitalGainBreakUp.EditModeReplace = True
        Me.sprCapitalGainBreakUp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprCapitalGainBreakUp.Location = New System.Drawing.Point(8, 631)
        Me.sprCapitalGainBreakUp.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprCapitalGainBreakUp, True)
        Me.sprCapitalGainBreakUp.Name = "sprCapitalGainBreakUp"
        Me.sprCapitalGainBreakUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprCapitalGainBreakUp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCapitalGainBreakUp_Sheet1})
        Me.sprCapitalGainBreakUp.Size = New System.Drawing.Size(997, 228)
        Me.sprCapitalGainBreakUp.TabIndex = 0
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprCapitalGainBreakUp.TextTipAppearance = TipAppearance3
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprCapitalGainBreakUp, "")
        Me.sprCapitalGainBreakUp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprCapitalGainBreakUp.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprCapitalGainBreakUp_Sheet1.Reset()
        Me.sprCapitalGainBreakUp_Sheet1.SheetName = "Sheet1"
        Me.sprCapitalGainBreakUp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCapitalGainBreakUp_Sheet1.ColumnCount = 7
        Me.sprCapitalGainBreakUp_Sheet1.RowCount = 7
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 0).Value = "Description"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 6).Formula = "RC[-5]+RC[-4]+RC[-3]+RC[-2]+RC[-1]"

    End Sub

End Class
