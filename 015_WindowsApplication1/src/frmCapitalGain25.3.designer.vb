Partial Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType23 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType24 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType25 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType8 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType26 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType27 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType28 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType29 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType30 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        'sprDeemedCapitalGain
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDeemedCapitalGain.TextTipAppearance = TipAppearance1
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprDeemedCapitalGain, "")
        Me.sprDeemedCapitalGain.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDeemedCapitalGain.VisualStyles = FarPoint.Win.VisualStyles.Off
        'sprDeemedCapitalGain_Sheet1
        Me.sprDeemedCapitalGain_Sheet1.Reset()
        Me.sprDeemedCapitalGain_Sheet1.SheetName = "Sheet1"
        Me.sprDeemedCapitalGain_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDeemedCapitalGain_Sheet1.ColumnCount = 10
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.RowCount = 2
        Me.sprDeemedCapitalGain_Sheet1.RowCount = 2
        Me.sprDeemedCapitalGain_Sheet1.Cells.Get(0, 9).Note = "Only for LTCG - Whether date of limitation /withdrawal was before 23rd July 2024"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Asset"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Deduction claimed u/s"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Claimed for"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "F.Y. in which asset transferred"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "New Asset Acquired / Constructed   (F.Y.)"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount Invested"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount Utilised"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Deemed CG (Amount not used for new asset or remained unutilized)"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Amount utilised between 01.04.2020 to 30.09.2020 out of Col 7"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 9).ForeColor = System.Drawing.Color.Red
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Only for LTCG - Whether date of limitation /withdrawal was before 23rd July 2024"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Rows.Get(0).Height = 67.0!
        ComboBoxCellType23.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType23.Editable = True
        ComboBoxCellType23.Items = New String() {"Agricultural Land", "Agriculture Land Situated Beyond the Muncipal Corporation Limit  u/s 2(1" &
                "4)", "Asset under proviso to section 112(1)(Without Indexation)", "Bonus Issue", "Depriciable Asset", "Foreign Exchange Assets", "Goodwill", "Industrial Undertaking Compulsary Acquired", "Industrial Undertaking Shifted from Urban Areas", "Jewellery", "Listed Securities/Units", "Land", "Other Securities", "Plot", "Right Entitlement", "Residential Property", "Rights or Permits", "Shop", "Slump Sale", "Trade mark or Brand Name", "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation", "Other (Specify)"}
        ComboBoxCellType23.ListWidth = 0
        ComboBoxCellType23.MaxDrop = 10
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(0).CellType = ComboBoxCellType23
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(0).Width = 188.0!
        ComboBoxCellType24.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType24.Items = New String() {"54", "54B", "54D", "54EC", "54F", "54G", "54GA", "54GB", "115F"}
        ComboBoxCellType24.ListWidth = 0
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(1).CellType = ComboBoxCellType24
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(1).Width = 83.0!
        ComboBoxCellType25.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType25.Items = New String() {"LTCG", "STCG"}
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(2).CellType = ComboBoxCellType25
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(2).Width = 66.0!
        MaskCellType7.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType7.Mask = "####-##"
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(3).CellType = MaskCellType7
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(3).Width = 87.0!
        MaskCellType8.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType8.Mask = "####-##"
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(4).CellType = MaskCellType8
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(4).Width = 134.0!
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = -99999999999999.0R
        NumberCellType19.ShowSeparator = True
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(5).CellType = NumberCellType19
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(5).Width = 77.0!
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = -99999999999999.0R
        NumberCellType20.ShowSeparator = True
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(6).CellType = NumberCellType20
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(6).Width = 88.0!
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = -99999999999999.0R
        NumberCellType21.ShowSeparator = True
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(7).CellType = NumberCellType21
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(7).Width = 178.0!
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = 0.0R
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(8).CellType = NumberCellType22
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(8).Width = 130.0!
        ComboBoxCellType26.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType26.Items = New String() {"Yes", "No"}
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(9).CellType = ComboBoxCellType26
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(9).Width = 234.0!
        Me.sprDeemedCapitalGain_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDeemedCapitalGain_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDeemedCapitalGain_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeemedCapitalGain_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDeemedCapitalGain_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeemedCapitalGain_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDeemedCapitalGain_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'txtDeemedLTCG
        Me.txtDeemedLTCG.BackColor = System.Drawing.Color.White
        Me.txtDeemedLTCG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtDeemedLTCG, "TextChanged")
        Me.txtDeemedLTCG.Location = New System.Drawing.Point(716, 252)
        Me.txtDeemedLTCG.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtDeemedLTCG, True)
        Me.txtDeemedLTCG.Name = "txtDeemedLTCG"
        Me.txtDeemedLTCG.ReadOnly = True
        Me.txtDeemedLTCG.Size = New System.Drawing.Size(127, 22)
        Me.txtDeemedLTCG.TabIndex = 40
        Me.txtDeemedLTCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtDeemedLTCG, "Text")
        'txtDeemedTotal
        Me.txtDeemedTotal.BackColor = System.Drawing.Color.White
        Me.txtDeemedTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtDeemedTotal, "TextChanged")
        Me.txtDeemedTotal.Location = New System.Drawing.Point(905, 252)
        Me.txtDeemedTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtDeemedTotal, True)
        Me.txtDeemedTotal.Name = "txtDeemedTotal"
        Me.txtDeemedTotal.ReadOnly = True
        Me.txtDeemedTotal.Size = New System.Drawing.Size(127, 22)
        Me.txtDeemedTotal.TabIndex = 36
        Me.txtDeemedTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtDeemedTotal, "Text")
        'txtDeemedSTCG
        Me.txtDeemedSTCG.BackColor = System.Drawing.Color.White
        Me.txtDeemedSTCG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtDeemedSTCG, "TextChanged")
        Me.txtDeemedSTCG.Location = New System.Drawing.Point(521, 252)
        Me.txtDeemedSTCG.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtDeemedSTCG, True)
        Me.txtDeemedSTCG.Name = "txtDeemedSTCG"
        Me.txtDeemedSTCG.ReadOnly = True
        Me.txtDeemedSTCG.Size = New System.Drawing.Size(127, 22)
        Me.txtDeemedSTCG.TabIndex = 37
        Me.txtDeemedSTCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtDeemedSTCG, "Text")
        'Label5
        Me.Label5.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label5, "")
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(655, 254)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label5, True)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 18)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "LTCG"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label5, "")
        'grbDTAA
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbDTAA, "")
        Me.grbDTAA.Controls.Add(Me.Label15)
        Me.grbDTAA.Controls.Add(Me.btnDTAAOk)
        Me.grbDTAA.Controls.Add(Me.sprDTAA)
        Me.grbDTAA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbDTAA.Location = New System.Drawing.Point(1452, 364)
        Me.grbDTAA.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbDTAA, True)
        Me.grbDTAA.Name = "grbDTAA"
        Me.grbDTAA.Padding = New System.Windows.Forms.Padding(4)
        Me.grbDTAA.Size = New System.Drawing.Size(152, 37)
        Me.grbDTAA.TabIndex = 293
        Me.grbDTAA.TabStop = False
        Me.grbDTAA.Text = "Not Taxable as per DTAA"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbDTAA, "")
        Me.grbDTAA.Visible = False
        'Label15
        Me.Label15.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label15, "")
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(731, 158)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label15, True)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(603, 18)
        Me.Label15.TabIndex = 303
        Me.Label15.Text = "If Tax Residency Certificate obtained 'Yes' then it deducted from above income."
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label15, "")
        'btnDTAAOk
        Me.btnDTAAOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnDTAAOk, "")
        Me.btnDTAAOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDTAAOk.Location = New System.Drawing.Point(616, 153)
        Me.btnDTAAOk.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnDTAAOk, True)
        Me.btnDTAAOk.Name = "btnDTAAOk"
        Me.btnDTAAOk.Size = New System.Drawing.Size(100, 31)
        Me.btnDTAAOk.TabIndex = 45
        Me.btnDTAAOk.Text = "&OK"
        Me.btnDTAAOk.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnDTAAOk, "")
        'sprDTAA
        Me.sprDTAA.About = "3.0.2004.2005"
        Me.sprDTAA.AccessibleDescription = "sprDTAA, Sheet1, Row 0, Column 0, "
        Me.sprDTAA.BackColor = System.Drawing.Color.Transparent
        Me.sprDTAA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprDTAA, "")
        Me.sprDTAA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDTAA.ContextMenuStrip = Me.cmsAddDel
        Me.sprDTAA.EditModeReplace = True
        Me.sprDTAA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprDTAA.Location = New System.Drawing.Point(8, 23)
        Me.sprDTAA.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprDTAA, True)
        Me.sprDTAA.Name = "sprDTAA"
        Me.sprDTAA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDTAA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDTAA_Sheet1})
        Me.sprDTAA.Size = New System.Drawing.Size(1474, 121)
        Me.sprDTAA.TabIndex = 33
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDTAA.TextTipAppearance = TipAppearance2
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprDTAA, "")
        Me.sprDTAA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDTAA.VisualStyles = FarPoint.Win.VisualStyles.Off
        'sprDTAA_Sheet1
        Me.sprDTAA_Sheet1.Reset()
        Me.sprDTAA_Sheet1.SheetName = "Sheet1"
        Me.sprDTAA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDTAA_Sheet1.ColumnCount = 11
        Me.sprDTAA_Sheet1.RowCount = 1
        Me.sprDTAA_Sheet1.Cells.Get(0, 9).Value = ""
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Country Name"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Country Code"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Article of DTAA"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Tax Residency Certificate obtained"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount "
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Rate as per Treaty (A)"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Section of I.T. Act"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Rate as per I.T. Act (B)"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Applicable rate [lower of (A) or (B)] "
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Capital Gain Type"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "DTAA Income related to"
        Me.sprDTAA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDTAA_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDTAA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDTAA_Sheet1.ColumnHeader.Rows.Get(0).Height = 34.0!
        ComboBoxCellType27.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType27.Editable = True
        ComboBoxCellType27.Items = New String() {"Agricultural Land", "Agriculture Land Situated Beyond the Muncipal Corporation Limit  u/s 2(1" &
                "4)", "Asset under proviso to section 112(1)(Without Indexation)", "Bonus Issue", "Depriciable Asset", "Foreign Exchange Assets", "Goodwill", "Industrial Undertaking Compulsary Acquired", "Industrial Undertaking Shifted from Urban Areas", "Jewellery", "Listed Securities/Units", "Land", "Other Securities", "Plot", "Right Entitlement", "Residential Property", "Rights or Permits", "Shop", "Slump Sale", "Trade mark or Brand Name", "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation", "Other (Specify)"}
        ComboBoxCellType27.ListWidth = 0
        ComboBoxCellType27.MaxDrop = 10
        Me.sprDTAA_Sheet1.Columns.Get(0).CellType = ComboBoxCellType27
        Me.sprDTAA_Sheet1.Columns.Get(0).Label = "Country Name"
        Me.sprDTAA_Sheet1.Columns.Get(0).Width = 134.0!
        TextCellType1.MaxLength = 500
        TextCellType1.WordWrap = True
        Me.sprDTAA_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprDTAA_Sheet1.Columns.Get(1).Label = "Country Code"
        Me.sprDTAA_Sheet1.Columns.Get(1).Width = 134.0!
        TextCellType2.MaxLength = 500
        TextCellType2.WordWrap = True
        Me.sprDTAA_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.sprDTAA_Sheet1.Columns.Get(2).Label = "Article of DTAA"
        Me.sprDTAA_Sheet1.Columns.Get(2).Width = 134.0!
        ComboBoxCellType28.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType28.Items = New String() {"Yes", "No"}
        ComboBoxCellType28.ListWidth = 0
        Me.sprDTAA_Sheet1.Columns.Get(3).CellType = ComboBoxCellType28
        Me.sprDTAA_Sheet1.Columns.Get(3).Label = "Tax Residency Certificate obtained"
        Me.sprDTAA_Sheet1.Columns.Get(3).Width = 134.0!
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = -99999999999999.0R
        NumberCellType23.ShowSeparator = True
        Me.sprDTAA_Sheet1.Columns.Get(4).CellType = NumberCellType23
        Me.sprDTAA_Sheet1.Columns.Get(4).Label = "Amount "
        Me.sprDTAA_Sheet1.Columns.Get(4).Width = 134.0!
        NumberCellType24.DecimalPlaces = 2
        NumberCellType24.MaximumValue = 100.0R
        NumberCellType24.MinimumValue = 0.0R
        Me.sprDTAA_Sheet1.Columns.Get(5).CellType = NumberCellType24
        Me.sprDTAA_Sheet1.Columns.Get(5).Label = "Rate as per Treaty (A)"
        Me.sprDTAA_Sheet1.Columns.Get(5).Width = 134.0!
        TextCellType3.MaxLength = 50
        Me.sprDTAA_Sheet1.Columns.Get(6).CellType = TextCellType3
        Me.sprDTAA_Sheet1.Columns.Get(6).Label = "Section of I.T. Act"
        Me.sprDTAA_Sheet1.Columns.Get(6).Width = 134.0!
        NumberCellType25.DecimalPlaces = 2
        NumberCellType25.MaximumValue = 100.0R
        NumberCellType25.MinimumValue = 0.0R
        Me.sprDTAA_Sheet1.Columns.Get(7).CellType = NumberCellType25
        Me.sprDTAA_Sheet1.Columns.Get(7).Label = "Rate as per I.T. Act (B)"
        Me.sprDTAA_Sheet1.Columns.Get(7).Width = 134.0!
        NumberCellType26.DecimalPlaces = 2
        NumberCellType26.MaximumValue = 100.0R
        NumberCellType26.MinimumValue = 0.0R
        Me.sprDTAA_Sheet1.Columns.Get(8).CellType = NumberCellType26
        Me.sprDTAA_Sheet1.Columns.Get(8).Label = "Applicable rate [lower of (A) or (B)] "
        Me.sprDTAA_Sheet1.Columns.Get(8).Locked = True
        Me.sprDTAA_Sheet1.Columns.Get(8).Width = 134.0!
        ComboBoxCellType29.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType29.Editable = True
        ComboBoxCellType29.Items = New String() {"STCG", "LTCG"}
        Me.sprDTAA_Sheet1.Columns.Get(9).CellType = ComboBoxCellType29
        Me.sprDTAA_Sheet1.Columns.Get(9).Label = "Capital Gain Type"
        Me.sprDTAA_Sheet1.Columns.Get(9).Width = 134.0!
        ComboBoxCellType30.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType30.Items = New String() {"LTCG125_Other", "LTCG20_Other", "LTCG_112A_125", "LTCG_112A_10", "LTCG10", "PTI_LTCG125_Ot" &
                "her", "PTI_LTCG20_Other", "PTI_LTCG112A_125", "PTI_LTCG112A_10", "PTI_LTCG10", "LT" &
                "CG125_Property", "LTCG20_Property", "STCG_111A_15", "STCG_111A_20", "PTI_STCG_20",
                "PTI_STCG_15", "PTI_STCG_App", "PTI_STCG_30", "STCGApp_Property", "STCGApp_Other"}
        ComboBoxCellType30.ListWidth = 0
        Me.sprDTAA_Sheet1.Columns.Get(10).CellType = ComboBoxCellType30
        Me.sprDTAA_Sheet1.Columns.Get(10).Label = "DTAA Income related to"
        Me.sprDTAA_Sheet1.Columns.Get(10).Width = 134.0!
        Me.sprDTAA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDTAA_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprDTAA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDTAA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDTAA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDTAA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDTAA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'chkAutoSalePrice
        Me.chkAutoSalePrice.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkAutoSalePrice, "CheckedChanged")
        Me.chkAutoSalePrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoSalePrice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutoSalePrice.Location = New System.Drawing.Point(1267, 7)
        Me.chkAutoSalePrice.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkAutoSalePrice, True)
        Me.chkAutoSalePrice.Name = "chkAutoSalePrice"
        Me.chkAutoSalePrice.Size = New System.Drawing.Size(188, 22)
        Me.chkAutoSalePrice.TabIndex = 308
        Me.chkAutoSalePrice.Text = "Auto Sale Price Per Unit"
        Me.ToolTip1.SetToolTip(Me.chkAutoSalePrice, "Calculate Sale Price per share on (No. of Shares and Sale/Transfer Price entered)" &
        "")
        Me.chkAutoSalePrice.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkAutoSalePrice, "Checked")
        'Label11
        Me.Label11.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label11, "")
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(11, 510)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label11, True)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(215, 18)
        Me.Label11.TabIndex = 307
        Me.Label11.Text = "Capital Gain Breakup Sheet"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label11, "")
        'sprCapitalGainBreakUp
        Me.sprCapitalGainBreakUp.About = "3.0.2004.2005"
        Me.sprCapitalGainBreakUp.AccessibleDescription = "sprCapitalGainBreakUp, Sheet1, Row 0, Column 0, Description"
        Me.sprCapitalGainBreakUp.BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprCapitalGainBreakUp, "")
        Me.sprCapitalGainBreakUp.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprCapitalGainBreakUp.EditModeReplace = True
        Me.sprCapitalGainBreakUp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprCapitalGainBreakUp.Location = New System.Drawing.Point(7, 538)
        Me.sprCapitalGainBreakUp.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprCapitalGainBreakUp, True)
        Me.sprCapitalGainBreakUp.Name = "sprCapitalGainBreakUp"
        Me.sprCapitalGainBreakUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprCapitalGainBreakUp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCapitalGainBreakUp_Sheet1})
        Me.sprCapitalGainBreakUp.Size = New System.Drawing.Size(1200, 228)
        Me.sprCapitalGainBreakUp.TabIndex = 0
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprCapitalGainBreakUp.TextTipAppearance = TipAppearance3
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprCapitalGainBreakUp, "")
        Me.sprCapitalGainBreakUp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprCapitalGainBreakUp.VisualStyles = FarPoint.Win.VisualStyles.Off
        'sprCapitalGainBreakUp_Sheet1
        Me.sprCapitalGainBreakUp_Sheet1.Reset()
        Me.sprCapitalGainBreakUp_Sheet1.SheetName = "Sheet1"
        Me.sprCapitalGainBreakUp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCapitalGainBreakUp_Sheet1.ColumnCount = 13
        Me.sprCapitalGainBreakUp_Sheet1.RowCount = 7
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 0).Value = "Description"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 7).CellType = TextCellType4
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 7).ColumnSpan = 2
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 7).ForeColor = System.Drawing.Color.Red
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 7).Note = "(please provide income details here if date of transfer is on or after 23-07-2024 " &
    "as applicable)"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 7).NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 7).Value = "(Sale Date after 22/07/2024)"
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 8).CellType = TextCellType5
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 8).Note = "(please provide income details here if date of transfer is on or after 23-07-2024 " &
    "as applicable)"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 9).Locked = False
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 0).Value = "Upto 15/6"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 1).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 2).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 3).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 4).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 5).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 6).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 7).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 8).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 9).Formula = "SUM(RC[-8]:RC[-1])"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 9).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 9).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 0).Value = "16/6 to15/9"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 1).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 2).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 3).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 4).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 5).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 6).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 7).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 8).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 9).Formula = "SUM(RC[-8]:RC[-1])"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 9).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 9).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 0).Value = "16/9 to 15/12"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 1).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 2).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 3).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 4).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 5).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 6).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 7).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 8).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 9).Formula = "SUM(RC[-8]:RC[-1])"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 9).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 9).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 0).Value = "16/12 to 15/3"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 1).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 2).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 3).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 4).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 5).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 6).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 7).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 8).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 9).Formula = "SUM(RC[-8]:RC[-1])"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 9).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 9).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 0).Value = "16/3 to 31/3"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 1).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 2).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 3).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 4).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 5).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 6).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 7).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 8).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 9).Formula = "SUM(RC[-8]:RC[-1])"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 9).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(5, 9).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 0).Value = "Total"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 1).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 1).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 1).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 2).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 2).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 2).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 3).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 3).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 3).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 4).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 4).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 4).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 5).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 5).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 5).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 6).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 6).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 6).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 7).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 7).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 7).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 8).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 8).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 8).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 9).Formula = "SUM(RC[-8]:RC[-1])"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 9).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 9).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 10).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(6, 11).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Capital Gain"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "LTCG @ 10%"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "LTCG @ 20%"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "STCG 111A @15%"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "STCG App."
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "STCG @30%"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Digital Asset @30%"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 7).ForeColor = System.Drawing.Color.Black
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "STCG @20%"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 8).ForeColor = System.Drawing.Color.Black
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "LTCG @ 12.5%"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Total"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "LTCG@10%(Normal)"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "LTCG@12.5%(Normal)"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "234C(L/B)"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprCapitalGainBreakUp_Sheet1.ColumnHeader.Rows.Get(0).Height = 29.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(0).Label = "Capital Gain"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(0).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(0).Width = 85.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        NumberCellType27.DecimalPlaces = 4
        NumberCellType27.FixedPoint = False
        NumberCellType27.MaximumValue = 99999999999999.0R
        NumberCellType27.MinimumValue = -99999999999999.0R
        NumberCellType27.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(1).CellType = NumberCellType27
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(1).Label = "LTCG @ 10%"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(1).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(1).Width = 85.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Transparent
        NumberCellType28.DecimalPlaces = 4
        NumberCellType28.FixedPoint = False
        NumberCellType28.MaximumValue = 99999999999999.0R
        NumberCellType28.MinimumValue = -99999999999999.0R
        NumberCellType28.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(2).CellType = NumberCellType28
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(2).Label = "LTCG @ 20%"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(2).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(2).Width = 85.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Transparent
        NumberCellType29.DecimalPlaces = 4
        NumberCellType29.FixedPoint = False
        NumberCellType29.MaximumValue = 99999999999999.0R
        NumberCellType29.MinimumValue = -99999999999999.0R
        NumberCellType29.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(3).CellType = NumberCellType29
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(3).Label = "STCG 111A @15%"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(3).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(3).Width = 85.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.Transparent
        NumberCellType30.DecimalPlaces = 4
        NumberCellType30.FixedPoint = False
        NumberCellType30.MaximumValue = 99999999999999.0R
        NumberCellType30.MinimumValue = -99999999999999.0R
        NumberCellType30.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(4).CellType = NumberCellType30
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(4).Label = "STCG App."
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(4).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(4).Width = 85.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Transparent
        NumberCellType31.DecimalPlaces = 4
        NumberCellType31.FixedPoint = False
        NumberCellType31.MaximumValue = 99999999999999.0R
        NumberCellType31.MinimumValue = -99999999999999.0R
        NumberCellType31.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(5).CellType = NumberCellType31
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(5).Label = "STCG @30%"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(5).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(5).Width = 85.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.Transparent
        NumberCellType32.DecimalPlaces = 0
        NumberCellType32.MaximumValue = 99999999999999.0R
        NumberCellType32.MinimumValue = -99999999999999.0R
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(6).CellType = NumberCellType32
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(6).Label = "Digital Asset @30%"
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(6).Locked = True
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(6).Width = 85.0!
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.Transparent
        NumberCellType33.DecimalPlaces = 0
        NumberCellType33.MaximumValue = 99999999999999.0R
        NumberCellType33.MinimumValue = -99999999999999.0R
        Me.sprCapitalGainBreakUp_Sheet1.Columns.Get(7).CellType = NumberCellType33
    End Sub

End Class
