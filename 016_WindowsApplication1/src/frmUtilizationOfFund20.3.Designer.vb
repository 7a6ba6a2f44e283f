Partial Class frmUtilizationOfFund20
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance14 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance15 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance16 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance17 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType8 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance18 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType10 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType9 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType12 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance19 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType13 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType10 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType11 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(3).Label = "Approval/Notification/Registration No. Max 25 Character"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(3).Width = 183.0!
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(4).Label = "Approving/Registering Authority"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(4).Width = 141.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType1.ItemData = New String() {"Y", "N"}
        ComboBoxCellType1.Items = New String() {"Yes", "No"}
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(5).CellType = ComboBoxCellType1
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(5).Label = "Whether Application for registration is made as per new provisions"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(5).Width = 195.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType2.ItemData = New String() {"I", "II", "III", "IV", "V", "VI"}
        ComboBoxCellType2.Items = New String() {"12A/12AA/12AB", "10(23C)(iv)", "10(23C)(v)", "10(23C)(vi)", "10(23C)(via)", "10(46)"}
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(6).CellType = ComboBoxCellType2
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(6).Label = "Section under which the registration is applied"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(6).Width = 129.0!
        MaskCellType2.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(7).CellType = MaskCellType2
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(7).Label = "Date on which the application forregistration/approval asper new provisions is made"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(7).Width = 175.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType3.ItemData = New String() {"I", "II", "III", "IV", "V", "VI"}
        ComboBoxCellType3.Items = New String() {"12A/12AA", "10(23C)(iv)", "10(23C)(v)", "10(23C)(vi)", "10(23C)(via)", "10(46)"}
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(8).CellType = ComboBoxCellType3
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(8).Label = "Section of exemption opted for under the new provisions"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(8).Width = 145.0!
        Me.sprRegApprUnderITADtls_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprRegApprUnderITADtls_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprRegApprUnderITADtls_Sheet1.RowHeader.Columns.Get(0).Width = 34.0!
        Me.sprRegApprUnderITADtls_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderITADtls_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprRegApprUnderITADtls_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderITADtls_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprRegApprUnderITADtls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnImportXML
        '
        Me.btnImportXML.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImportXML.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportXML.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnImportXML.Location = New System.Drawing.Point(880, 7)
        Me.btnImportXML.Margin = New System.Windows.Forms.Padding(4)
        Me.btnImportXML.Name = "btnImportXML"
        Me.btnImportXML.Size = New System.Drawing.Size(227, 31)
        Me.btnImportXML.TabIndex = 236
        Me.btnImportXML.Text = "Copy Previous Year Data"
        Me.btnImportXML.UseVisualStyleBackColor = True
        '
        'Label623
        '
        Me.Label623.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label623.Location = New System.Drawing.Point(361, 726)
        Me.Label623.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label623.Name = "Label623"
        Me.Label623.Size = New System.Drawing.Size(412, 25)
        Me.Label623.TabIndex = 263
        Me.Label623.Text = "If yes, then percentage of receipt from such activity"
        '
        'cboReturnFurnished
        '
        Me.cboReturnFurnished.DropDownWidth = 100
        Me.cboReturnFurnished.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReturnFurnished.FormattingEnabled = True
        Me.cboReturnFurnished.Items.AddRange(New Object() {"139-4A", "139-4B", "139-4C", "139-4D", "OTH"})
        Me.cboReturnFurnished.Location = New System.Drawing.Point(343, 10)
        Me.cboReturnFurnished.Margin = New System.Windows.Forms.Padding(4)
        Me.cboReturnFurnished.Name = "cboReturnFurnished"
        Me.cboReturnFurnished.Size = New System.Drawing.Size(261, 25)
        Me.cboReturnFurnished.TabIndex = 235
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Red
        Me.Label42.Location = New System.Drawing.Point(31, 12)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(172, 17)
        Me.Label42.TabIndex = 234
        Me.Label42.Text = "Return Furnished u/s *"
        '
        'sprProjectDetails
        '
        Me.sprProjectDetails.About = "3.0.2004.2005"
        Me.sprProjectDetails.AccessibleDescription = "sprProjectDetails, Sheet1, Row 0, Column 0, "
        Me.sprProjectDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprProjectDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprProjectDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprProjectDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprProjectDetails.Location = New System.Drawing.Point(35, 107)
        Me.sprProjectDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprProjectDetails.Name = "sprProjectDetails"
        Me.sprProjectDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprProjectDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprProjectDetails_Sheet1})
        Me.sprProjectDetails.Size = New System.Drawing.Size(1110, 142)
        Me.sprProjectDetails.TabIndex = 62
        TipAppearance14.BackColor = System.Drawing.SystemColors.Info
        TipAppearance14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance14.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprProjectDetails.TextTipAppearance = TipAppearance14
        Me.sprProjectDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprProjectDetails_Sheet1
        '
        Me.sprProjectDetails_Sheet1.Reset()
        Me.sprProjectDetails_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprProjectDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprProjectDetails_Sheet1.ColumnCount = 3
        Me.sprProjectDetails_Sheet1.RowCount = 3
        Me.sprProjectDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the project / institution"
        Me.sprProjectDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Nature of activity"
        Me.sprProjectDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Classification"
        Me.sprProjectDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprProjectDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprProjectDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 28.0!
        Me.sprProjectDetails_Sheet1.Columns.Get(0).Label = "Name of the project / institution"
        Me.sprProjectDetails_Sheet1.Columns.Get(0).Width = 304.0!
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Items = New String() {"CHARITABLE", "RELIGIOUS", "RESEARCH", "NEWSAGENCY", "PROFESSIONALBODIES", "TRADEUNION", "POLITICAL", "ELECTORALTRUST", "OTHERS"}
        ComboBoxCellType4.ListWidth = 0
        ComboBoxCellType4.MaxDrop = 15
        Me.sprProjectDetails_Sheet1.Columns.Get(1).CellType = ComboBoxCellType4
        Me.sprProjectDetails_Sheet1.Columns.Get(1).Label = "Nature of activity"
        Me.sprProjectDetails_Sheet1.Columns.Get(1).Width = 229.0!
        Me.sprProjectDetails_Sheet1.Columns.Get(2).Label = "Classification"
        Me.sprProjectDetails_Sheet1.Columns.Get(2).Width = 222.0!
        Me.sprProjectDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprProjectDetails_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprProjectDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprProjectDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprProjectDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprProjectDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprProjectDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Red
        Me.Label61.Location = New System.Drawing.Point(31, 89)
        Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(355, 17)
        Me.Label61.TabIndex = 61
        Me.Label61.Text = "Details of the projects / institutions run by you *"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(636, 1194)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(13, 20)
        Me.Label53.TabIndex = 37
        Me.Label53.Text = "."
        '
        'sprVC
        '
        Me.sprVC.About = "3.0.2004.2005"
        Me.sprVC.AccessibleDescription = "sprVC, Sheet1, Row 0, Column 0, A"
        Me.sprVC.BackColor = System.Drawing.Color.Transparent
        Me.sprVC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprVC.EditModeReplace = True
        Me.sprVC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprVC.Location = New System.Drawing.Point(28, 36)
        Me.sprVC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprVC.Name = "sprVC"
        Me.sprVC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprVC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprVC_Sheet1})
        Me.sprVC.Size = New System.Drawing.Size(899, 461)
        Me.sprVC.TabIndex = 68
        TipAppearance15.BackColor = System.Drawing.SystemColors.Info
        TipAppearance15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance15.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprVC.TextTipAppearance = TipAppearance15
        Me.sprVC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprVC.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprVC_Sheet1
        '
        Me.sprVC_Sheet1.Reset()
        Me.sprVC_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprVC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprVC_Sheet1.ColumnCount = 5
        Me.sprVC_Sheet1.RowCount = 18
        Me.sprVC_Sheet1.Cells.Get(0, 0).Value = "A"
        Me.sprVC_Sheet1.Cells.Get(0, 1).ColumnSpan = 3
        Me.sprVC_Sheet1.Cells.Get(0, 1).Value = "Local"
        Me.sprVC_Sheet1.Cells.Get(0, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprVC_Sheet1.Cells.Get(0, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(1, 0).RowSpan = 8
        Me.sprVC_Sheet1.Cells.Get(1, 1).Value = "i"
        Me.sprVC_Sheet1.Cells.Get(1, 2).Value = "Corpus fund donation"
        Me.sprVC_Sheet1.Cells.Get(1, 3).Value = "Ai"
        Me.sprVC_Sheet1.Cells.Get(2, 1).Value = "ii"
        Me.sprVC_Sheet1.Cells.Get(2, 2).Value = "Other than corpus fund donation"
        Me.sprVC_Sheet1.Cells.Get(2, 3).Value = "Aii"
        Me.sprVC_Sheet1.Cells.Get(2, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprVC_Sheet1.Cells.Get(2, 4).Locked = False
        Me.sprVC_Sheet1.Cells.Get(3, 1).Value = "a"
        Me.sprVC_Sheet1.Cells.Get(3, 2).Value = "    Grants Received from Government"
        Me.sprVC_Sheet1.Cells.Get(4, 1).Value = "b"
        Me.sprVC_Sheet1.Cells.Get(4, 2).Value = "    Grants Received from Companies under Corporate Social Responsibility"
        Me.sprVC_Sheet1.Cells.Get(5, 1).Value = "c"
        Me.sprVC_Sheet1.Cells.Get(5, 2).Value = "    Other specific grants"
        Me.sprVC_Sheet1.Cells.Get(6, 1).Value = "d"
        Me.sprVC_Sheet1.Cells.Get(6, 2).Value = "    Other Donations"
        Me.sprVC_Sheet1.Cells.Get(7, 1).Value = "e"
        Me.sprVC_Sheet1.Cells.Get(7, 2).Value = "    Total (a+b+c+e)"
        Me.sprVC_Sheet1.Cells.Get(7, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprVC_Sheet1.Cells.Get(7, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(7, 4).Value = 0
        Me.sprVC_Sheet1.Cells.Get(8, 1).Value = "iii"
        Me.sprVC_Sheet1.Cells.Get(8, 2).Value = "Voluntary contribution local (Ai + Aii)"
        Me.sprVC_Sheet1.Cells.Get(8, 3).Value = "Aiii"
        Me.sprVC_Sheet1.Cells.Get(8, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(8, 4).Value = 0
        Me.sprVC_Sheet1.Cells.Get(9, 0).Value = "B"
        Me.sprVC_Sheet1.Cells.Get(9, 1).ColumnSpan = 4
        Me.sprVC_Sheet1.Cells.Get(9, 1).Value = "Foreign contribution"
        Me.sprVC_Sheet1.Cells.Get(10, 0).RowSpan = 3
        Me.sprVC_Sheet1.Cells.Get(10, 1).Value = "i"
        Me.sprVC_Sheet1.Cells.Get(10, 2).Value = "Corpus fund donation"
        Me.sprVC_Sheet1.Cells.Get(10, 3).Value = "Bi"
        Me.sprVC_Sheet1.Cells.Get(11, 1).Value = "ii"
        Me.sprVC_Sheet1.Cells.Get(11, 2).Value = "Other than corpus fund donation"
        Me.sprVC_Sheet1.Cells.Get(11, 3).Value = "Bii"
        Me.sprVC_Sheet1.Cells.Get(12, 1).Value = "iii"
        Me.sprVC_Sheet1.Cells.Get(12, 2).Value = "Foreign contribution (Bi + Bii)"
        Me.sprVC_Sheet1.Cells.Get(12, 3).Value = "Biii"
        Me.sprVC_Sheet1.Cells.Get(12, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(13, 0).Value = "C"
        Me.sprVC_Sheet1.Cells.Get(13, 1).ColumnSpan = 2
        Me.sprVC_Sheet1.Cells.Get(13, 1).Value = "Total Contributions (Aiii + Biii)"
        Me.sprVC_Sheet1.Cells.Get(13, 3).Value = "C"
        Me.sprVC_Sheet1.Cells.Get(13, 4).Locked = True
        Me.sprVC_Sheet1.Cells.Get(13, 4).Value = 0
        Me.sprVC_Sheet1.Cells.Get(14, 0).Value = "D"
        Me.sprVC_Sheet1.Cells.Get(14, 1).ColumnSpan = 4
        Me.sprVC_Sheet1.Cells.Get(14, 1).Value = "Anonymous donations, included in C, chargeable u/s 115BBC"
        Me.sprVC_Sheet1.Cells.Get(15, 0).RowSpan = 3
        Me.sprVC_Sheet1.Cells.Get(15, 1).Value = "i"
        Me.sprVC_Sheet1.Cells.Get(15, 2).Value = "Aggregate of such anonymous donations received"
        Me.sprVC_Sheet1.Cells.Get(15, 3).Value = "Di"
        Me.sprVC_Sheet1.Cells.Get(16, 1).Value = "ii"
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprVC_Sheet1.Cells.Get(16, 2).CellType = TextCellType1
        Me.sprVC_Sheet1.Cells.Get(16, 2).Locked = True
        Me.sprVC_Sheet1.Cells.Get(16, 2).Value = "5% of total donations received at C or 1,00,000 whichever is higher"
        Me.sprVC_Sheet1.Cells.Get(16, 3).Value = "Dii"
        Me.sprVC_Sheet1.Cells.Get(17, 1).Value = "iii"
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprVC_Sheet1.Cells.Get(17, 2).CellType = TextCellType2
        Me.sprVC_Sheet1.Cells.Get(17, 2).Locked = True
        Me.sprVC_Sheet1.Cells.Get(17, 2).Value = "Anonymous donations chargeable u/s 115BBC @ 30% (i – ii)"
        Me.sprVC_Sheet1.Cells.Get(17, 3).Value = "Diii"
        Me.sprVC_Sheet1.Cells.Get(17, 4).Value = 0
        Me.sprVC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprVC_Sheet1.ColumnHeader.Rows.Get(0).Height = 42.0!
        Me.sprVC_Sheet1.ColumnHeader.Visible = False
        Me.sprVC_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.Columns.Get(0).Locked = True
        Me.sprVC_Sheet1.Columns.Get(0).Width = 17.0!
        Me.sprVC_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.Columns.Get(1).Locked = True
        Me.sprVC_Sheet1.Columns.Get(1).Width = 24.0!
        Me.sprVC_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.Columns.Get(2).Locked = True
        Me.sprVC_Sheet1.Columns.Get(2).Width = 465.0!
        Me.sprVC_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.Columns.Get(3).Locked = True
        Me.sprVC_Sheet1.Columns.Get(3).Width = 29.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        Me.sprVC_Sheet1.Columns.Get(4).CellType = NumberCellType8
        Me.sprVC_Sheet1.Columns.Get(4).Width = 125.0!
        Me.sprVC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprVC_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprVC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprVC_Sheet1.RowHeader.Visible = False
        Me.sprVC_Sheet1.Rows.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprVC_Sheet1.Rows.Get(9).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprVC_Sheet1.Rows.Get(13).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprVC_Sheet1.Rows.Get(14).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprVC_Sheet1.Rows.Get(16).Height = 21.0!
        Me.sprVC_Sheet1.Rows.Get(17).Height = 25.0!
        Me.sprVC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprVC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprVC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(24, 14)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(278, 17)
        Me.Label64.TabIndex = 67
        Me.Label64.Text = "Schedule VC - Voluntary Contribution"
        '
        'pnlInvestment
        '
        Me.pnlInvestment.AutoScroll = True
        Me.pnlInvestment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInvestment.Controls.Add(Me.Label512)
        Me.pnlInvestment.Controls.Add(Me.btnCopyPartC)
        Me.pnlInvestment.Controls.Add(Me.txtCorpusFund)
        Me.pnlInvestment.Controls.Add(Me.txtNonCorpusFund)
        Me.pnlInvestment.Controls.Add(Me.Label30)
        Me.pnlInvestment.Controls.Add(Me.Label29)
        Me.pnlInvestment.Controls.Add(Me.Label60)
        Me.pnlInvestment.Controls.Add(Me.Label54)
        Me.pnlInvestment.Controls.Add(Me.sprPartD)
        Me.pnlInvestment.Controls.Add(Me.Label22)
        Me.pnlInvestment.Controls.Add(Me.sprPartC)
        Me.pnlInvestment.Controls.Add(Me.sprPartB)
        Me.pnlInvestment.Controls.Add(Me.Label21)
        Me.pnlInvestment.Controls.Add(Me.Label20)
        Me.pnlInvestment.Controls.Add(Me.sprPartA)
        Me.pnlInvestment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlInvestment.Location = New System.Drawing.Point(4, 4)
        Me.pnlInvestment.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlInvestment.Name = "pnlInvestment"
        Me.pnlInvestment.Size = New System.Drawing.Size(1355, 817)
        Me.pnlInvestment.TabIndex = 3
        '
        'Label512
        '
        Me.Label512.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label512.Location = New System.Drawing.Point(5, -1)
        Me.Label512.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label512.Name = "Label512"
        Me.Label512.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label512.Size = New System.Drawing.Size(911, 26)
        Me.Label512.TabIndex = 318
        Me.Label512.Text = "SCHEDULE - J  (Part-A)  Statement showing the funds and investments as on the last" &
    " day of the previous year"
        '
        'btnCopyPartC
        '
        Me.btnCopyPartC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyPartC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyPartC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnCopyPartC.Location = New System.Drawing.Point(944, 4)
        Me.btnCopyPartC.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopyPartC.Name = "btnCopyPartC"
        Me.btnCopyPartC.Size = New System.Drawing.Size(237, 31)
        Me.btnCopyPartC.TabIndex = 237
        Me.btnCopyPartC.Text = "Copy Previous Year Data"
        Me.ToolTip1.SetToolTip(Me.btnCopyPartC, "Schedule J")
        Me.btnCopyPartC.UseVisualStyleBackColor = True
        '
        'txtCorpusFund
        '
        Me.txtCorpusFund.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCorpusFund.Location = New System.Drawing.Point(576, 25)
        Me.txtCorpusFund.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCorpusFund.Name = "txtCorpusFund"
        Me.txtCorpusFund.Size = New System.Drawing.Size(133, 26)
        Me.txtCorpusFund.TabIndex = 0
        Me.txtCorpusFund.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNonCorpusFund
        '
        Me.txtNonCorpusFund.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNonCorpusFund.Location = New System.Drawing.Point(576, 55)
        Me.txtNonCorpusFund.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNonCorpusFund.Name = "txtNonCorpusFund"
        Me.txtNonCorpusFund.Size = New System.Drawing.Size(133, 26)
        Me.txtNonCorpusFund.TabIndex = 1
        Me.txtNonCorpusFund.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(56, 27)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(488, 20)
        Me.Label30.TabIndex = 22
        Me.Label30.Text = "a. Balance in the corpus fund as on the day of the previous year."
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(56, 55)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(481, 20)
        Me.Label29.TabIndex = 21
        Me.Label29.Text = "b. Balance in the non-corpus fund as on the last day of the year"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(957, 1434)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(13, 20)
        Me.Label60.TabIndex = 19
        Me.Label60.Text = "."
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(25, 719)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(1115, 17)
        Me.Label54.TabIndex = 9
        Me.Label54.Text = "Part E -  Voluntary contributions/donations received in kind but not converted int" &
    "o investments in the specified modes u/s 11(5)  within the time provided"
        '
        'sprPartD
        '
        Me.sprPartD.About = "3.0.2004.2005"
        Me.sprPartD.AccessibleDescription = "sprPartD, Sheet1, Row 0, Column 0, "
        Me.sprPartD.BackColor = System.Drawing.Color.Transparent
        Me.sprPartD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPartD.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprPartD.EditModeReplace = True
        Me.sprPartD.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPartD.Location = New System.Drawing.Point(32, 742)
        Me.sprPartD.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPartD.Name = "sprPartD"
        Me.sprPartD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPartD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPartD_Sheet1})
        Me.sprPartD.Size = New System.Drawing.Size(1259, 182)
        Me.sprPartD.TabIndex = 8
        TipAppearance16.BackColor = System.Drawing.SystemColors.Info
        TipAppearance16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance16.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPartD.TextTipAppearance = TipAppearance16
        Me.sprPartD.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPartD.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPartD_Sheet1
        '
        Me.sprPartD_Sheet1.Reset()
        Me.sprPartD_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprPartD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPartD_Sheet1.ColumnCount = 13
        Me.sprPartD_Sheet1.RowCount = 5
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "First Name"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Middle Name"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Last Name"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address1"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Address2"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address3"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address4"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "State"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "PIN"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Value of contribution / donation (3)"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Amount out of (3) invested in modes prescribed under section11(5)"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Balance to be treated as income under section 11(3)"
        Me.sprPartD_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Value of contribution applied towards objective"
        Me.sprPartD_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartD_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPartD_Sheet1.ColumnHeader.Rows.Get(0).Height = 53.0!
        Me.sprPartD_Sheet1.Columns.Get(0).Label = "First Name"
        Me.sprPartD_Sheet1.Columns.Get(0).Width = 100.0!
        Me.sprPartD_Sheet1.Columns.Get(1).Label = "Middle Name"
        Me.sprPartD_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprPartD_Sheet1.Columns.Get(2).Label = "Last Name"
        Me.sprPartD_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprPartD_Sheet1.Columns.Get(3).Label = "Address1"
        Me.sprPartD_Sheet1.Columns.Get(3).Width = 100.0!
        Me.sprPartD_Sheet1.Columns.Get(4).Label = "Address2"
        Me.sprPartD_Sheet1.Columns.Get(4).Width = 100.0!
        Me.sprPartD_Sheet1.Columns.Get(5).Label = "Address3"
        Me.sprPartD_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprPartD_Sheet1.Columns.Get(6).Label = "Address4"
        Me.sprPartD_Sheet1.Columns.Get(6).Width = 100.0!
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprPartD_Sheet1.Columns.Get(7).CellType = ComboBoxCellType7
        Me.sprPartD_Sheet1.Columns.Get(7).Label = "State"
        Me.sprPartD_Sheet1.Columns.Get(7).Width = 80.0!
        MaskCellType7.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType7.Mask = "######"
        Me.sprPartD_Sheet1.Columns.Get(8).CellType = MaskCellType7
        Me.sprPartD_Sheet1.Columns.Get(8).Label = "PIN"
        Me.sprPartD_Sheet1.Columns.Get(8).Width = 49.0!
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.FixedPoint = False
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = 0.0R
        Me.sprPartD_Sheet1.Columns.Get(9).CellType = NumberCellType9
        Me.sprPartD_Sheet1.Columns.Get(9).Label = "Value of contribution / donation (3)"
        Me.sprPartD_Sheet1.Columns.Get(9).Width = 112.0!
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = 0.0R
        Me.sprPartD_Sheet1.Columns.Get(10).CellType = NumberCellType10
        Me.sprPartD_Sheet1.Columns.Get(10).Label = "Amount out of (3) invested in modes prescribed under section11(5)"
        Me.sprPartD_Sheet1.Columns.Get(10).Width = 163.0!
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = 0.0R
        Me.sprPartD_Sheet1.Columns.Get(11).CellType = NumberCellType11
        Me.sprPartD_Sheet1.Columns.Get(11).Label = "Balance to be treated as income under section 11(3)"
        Me.sprPartD_Sheet1.Columns.Get(11).Width = 149.0!
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = 0.0R
        Me.sprPartD_Sheet1.Columns.Get(12).CellType = NumberCellType12
        Me.sprPartD_Sheet1.Columns.Get(12).Label = "Value of contribution applied towards objective"
        Me.sprPartD_Sheet1.Columns.Get(12).Width = 131.0!
        Me.sprPartD_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprPartD_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprPartD_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartD_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPartD_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartD_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPartD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(25, 496)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(508, 17)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "Part D - Other investments as on the last day of the previous year(s)"
        '
        'sprPartC
        '
        Me.sprPartC.About = "3.0.2004.2005"
        Me.sprPartC.AccessibleDescription = "sprPartC, Sheet1, Row 0, Column 0, "
        Me.sprPartC.BackColor = System.Drawing.Color.Transparent
        Me.sprPartC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPartC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprPartC.EditModeReplace = True
        Me.sprPartC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPartC.Location = New System.Drawing.Point(32, 518)
        Me.sprPartC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPartC.Name = "sprPartC"
        Me.sprPartC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPartC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPartC_Sheet1})
        Me.sprPartC.Size = New System.Drawing.Size(1261, 198)
        Me.sprPartC.TabIndex = 6
        TipAppearance17.BackColor = System.Drawing.SystemColors.Info
        TipAppearance17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance17.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPartC.TextTipAppearance = TipAppearance17
        Me.sprPartC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPartC.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPartC_Sheet1
        '
        Me.sprPartC_Sheet1.Reset()
        Me.sprPartC_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprPartC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPartC_Sheet1.ColumnCount = 13
        Me.sprPartC_Sheet1.RowCount = 5
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "First Name "
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Middle Name"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Last Name"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address1"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Address2"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address3"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address4"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "State"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "PIN"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Where the concern is a company, class of share held"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Class of shares held"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "No. of Investment"
        Me.sprPartC_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Nominal value of investment "
        Me.sprPartC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPartC_Sheet1.ColumnHeader.Rows.Get(0).Height = 63.0!
        Me.sprPartC_Sheet1.Columns.Get(0).Label = "First Name "
        Me.sprPartC_Sheet1.Columns.Get(0).Width = 93.0!
        Me.sprPartC_Sheet1.Columns.Get(1).Label = "Middle Name"
        Me.sprPartC_Sheet1.Columns.Get(1).Width = 92.0!
        Me.sprPartC_Sheet1.Columns.Get(2).Label = "Last Name"
        Me.sprPartC_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprPartC_Sheet1.Columns.Get(3).Label = "Address1"
        Me.sprPartC_Sheet1.Columns.Get(3).Width = 112.0!
        Me.sprPartC_Sheet1.Columns.Get(4).Label = "Address2"
        Me.sprPartC_Sheet1.Columns.Get(4).Width = 110.0!
        Me.sprPartC_Sheet1.Columns.Get(5).Label = "Address3"
        Me.sprPartC_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprPartC_Sheet1.Columns.Get(6).Label = "Address4"
        Me.sprPartC_Sheet1.Columns.Get(6).Width = 100.0!
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.ListWidth = 250
        Me.sprPartC_Sheet1.Columns.Get(7).CellType = ComboBoxCellType8
        Me.sprPartC_Sheet1.Columns.Get(7).Label = "State"
        Me.sprPartC_Sheet1.Columns.Get(7).Width = 98.0!
        MaskCellType8.Mask = "######"
        Me.sprPartC_Sheet1.Columns.Get(8).CellType = MaskCellType8
        Me.sprPartC_Sheet1.Columns.Get(8).Label = "PIN"
        Me.sprPartC_Sheet1.Columns.Get(8).Width = 53.0!
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType9.Items = New String() {"Yes", "No"}
        Me.sprPartC_Sheet1.Columns.Get(9).CellType = ComboBoxCellType9
        Me.sprPartC_Sheet1.Columns.Get(9).Label = "Where the concern is a company, class of share held"
        Me.sprPartC_Sheet1.Columns.Get(9).Width = 124.0!
        Me.sprPartC_Sheet1.Columns.Get(10).Label = "Class of shares held"
        Me.sprPartC_Sheet1.Columns.Get(10).Width = 86.0!
        NumberCellType13.DecimalPlaces = 2
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = 0.0R
        Me.sprPartC_Sheet1.Columns.Get(11).CellType = NumberCellType13
        Me.sprPartC_Sheet1.Columns.Get(11).Label = "No. of Investment"
        Me.sprPartC_Sheet1.Columns.Get(11).Width = 78.0!
        NumberCellType14.DecimalPlaces = 2
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = 0.0R
        Me.sprPartC_Sheet1.Columns.Get(12).CellType = NumberCellType14
        Me.sprPartC_Sheet1.Columns.Get(12).Label = "Nominal value of investment "
        Me.sprPartC_Sheet1.Columns.Get(12).Width = 114.0!
        Me.sprPartC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprPartC_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprPartC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPartC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPartC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprPartB
        '
        Me.sprPartB.About = "3.0.2004.2005"
        Me.sprPartB.AccessibleDescription = "sprPartB, Sheet1, Row 0, Column 0, "
        Me.sprPartB.BackColor = System.Drawing.Color.Transparent
        Me.sprPartB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPartB.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprPartB.EditModeReplace = True
        Me.sprPartB.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPartB.Location = New System.Drawing.Point(29, 283)
        Me.sprPartB.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPartB.Name = "sprPartB"
        Me.sprPartB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPartB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPartB_Sheet1})
        Me.sprPartB.Size = New System.Drawing.Size(1261, 206)
        Me.sprPartB.TabIndex = 5
        TipAppearance18.BackColor = System.Drawing.SystemColors.Info
        TipAppearance18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance18.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPartB.TextTipAppearance = TipAppearance18
        Me.sprPartB.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPartB_Sheet1
        '
        Me.sprPartB_Sheet1.Reset()
        Me.sprPartB_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprPartB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPartB_Sheet1.ColumnCount = 15
        Me.sprPartB_Sheet1.RowCount = 5
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "First Name"
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Middle Name"
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Last Name"
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address1 "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Address2 "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address3 "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address4 "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "State "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "PIN "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Where the concern is a company "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Number of shares held "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Class of shares held "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Normal value of the investment  "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Income from the investment  "
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "Wheather the amount in col 6 exceeds 5 percent of the capital of the conce" &
    "rn during the previous year say Yes/No "
        Me.sprPartB_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartB_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPartB_Sheet1.ColumnHeader.Rows.Get(0).Height = 70.0!
        Me.sprPartB_Sheet1.Columns.Get(0).Label = "First Name"
        Me.sprPartB_Sheet1.Columns.Get(0).Width = 100.0!
        Me.sprPartB_Sheet1.Columns.Get(1).Label = "Middle Name"
        Me.sprPartB_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprPartB_Sheet1.Columns.Get(2).Label = "Last Name"
        Me.sprPartB_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprPartB_Sheet1.Columns.Get(3).Label = "Address1 "
        Me.sprPartB_Sheet1.Columns.Get(3).Width = 100.0!
        Me.sprPartB_Sheet1.Columns.Get(4).Label = "Address2 "
        Me.sprPartB_Sheet1.Columns.Get(4).Width = 100.0!
        Me.sprPartB_Sheet1.Columns.Get(5).Label = "Address3 "
        Me.sprPartB_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprPartB_Sheet1.Columns.Get(6).Label = "Address4 "
        Me.sprPartB_Sheet1.Columns.Get(6).Width = 100.0!
        ComboBoxCellType10.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType10.ListWidth = 250
        Me.sprPartB_Sheet1.Columns.Get(7).CellType = ComboBoxCellType10
        Me.sprPartB_Sheet1.Columns.Get(7).Label = "State "
        Me.sprPartB_Sheet1.Columns.Get(7).Width = 80.0!
        MaskCellType9.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType9.Mask = "######"
        Me.sprPartB_Sheet1.Columns.Get(8).CellType = MaskCellType9
        Me.sprPartB_Sheet1.Columns.Get(8).Label = "PIN "
        Me.sprPartB_Sheet1.Columns.Get(8).Width = 41.0!
        ComboBoxCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType11.Items = New String() {"Yes", "No"}
        Me.sprPartB_Sheet1.Columns.Get(9).CellType = ComboBoxCellType11
        Me.sprPartB_Sheet1.Columns.Get(9).Label = "Where the concern is a company "
        Me.sprPartB_Sheet1.Columns.Get(9).Width = 79.0!
        Me.sprPartB_Sheet1.Columns.Get(10).Label = "Number of shares held "
        Me.sprPartB_Sheet1.Columns.Get(10).Width = 57.0!
        Me.sprPartB_Sheet1.Columns.Get(11).Label = "Class of shares held "
        Me.sprPartB_Sheet1.Columns.Get(11).Width = 54.0!
        NumberCellType15.DecimalPlaces = 2
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = 0.0R
        Me.sprPartB_Sheet1.Columns.Get(12).CellType = NumberCellType15
        Me.sprPartB_Sheet1.Columns.Get(12).Label = "Normal value of the investment  "
        Me.sprPartB_Sheet1.Columns.Get(12).Width = 83.0!
        NumberCellType16.DecimalPlaces = 2
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = 0.0R
        Me.sprPartB_Sheet1.Columns.Get(13).CellType = NumberCellType16
        Me.sprPartB_Sheet1.Columns.Get(13).Label = "Income from the investment  "
        Me.sprPartB_Sheet1.Columns.Get(13).Width = 85.0!
        ComboBoxCellType12.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType12.Items = New String() {"Yes", "No"}
        Me.sprPartB_Sheet1.Columns.Get(14).CellType = ComboBoxCellType12
        Me.sprPartB_Sheet1.Columns.Get(14).Label = "Wheather the amount in col 6 exceeds 5 percent of the capital of the concern during" &
    " the previous year say Yes/No "
        Me.sprPartB_Sheet1.Columns.Get(14).Width = 204.0!
        Me.sprPartB_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprPartB_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprPartB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPartB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartB_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPartB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(25, 258)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(1088, 17)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "Part C - Investment held at any time during the previous year(s) [In concern in w" &
    "hich persons reffered to in section 13[3] have a substancial interest]"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(25, 81)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(494, 17)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "Part B - Details of investment / deposits made under section 11(5) "
        '
        'sprPartA
        '
        Me.sprPartA.About = "3.0.2004.2005"
        Me.sprPartA.AccessibleDescription = "sprPartA, Sheet1, Row 0, Column 0, "
        Me.sprPartA.BackColor = System.Drawing.Color.Transparent
        Me.sprPartA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPartA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprPartA.EditModeReplace = True
        Me.sprPartA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprPartA.Location = New System.Drawing.Point(29, 100)
        Me.sprPartA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPartA.Name = "sprPartA"
        Me.sprPartA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPartA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPartA_Sheet1})
        Me.sprPartA.Size = New System.Drawing.Size(983, 142)
        Me.sprPartA.TabIndex = 2
        TipAppearance19.BackColor = System.Drawing.SystemColors.Info
        TipAppearance19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance19.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPartA.TextTipAppearance = TipAppearance19
        Me.sprPartA.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPartA_Sheet1
        '
        Me.sprPartA_Sheet1.Reset()
        Me.sprPartA_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprPartA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPartA_Sheet1.ColumnCount = 5
        Me.sprPartA_Sheet1.RowCount = 5
        Me.sprPartA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Mode of investment as per section 11(5)"
        Me.sprPartA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Investment Date"
        Me.sprPartA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Maturity Date"
        Me.sprPartA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Investment Amount"
        Me.sprPartA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Maturity amount"
        Me.sprPartA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPartA_Sheet1.ColumnHeader.Rows.Get(0).Height = 34.0!
        ComboBoxCellType13.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType13.Items = New String() {"Investment in Government Saving Scheme", "Post Office Saving Bank", "Deposit in Schedule Bank or co-operating societies as per section 11(5)(iii)", "Investment in UTI", "Any Other"}
        ComboBoxCellType13.ListWidth = 375
        Me.sprPartA_Sheet1.Columns.Get(0).CellType = ComboBoxCellType13
        Me.sprPartA_Sheet1.Columns.Get(0).Label = "Mode of investment as per section 11(5)"
        Me.sprPartA_Sheet1.Columns.Get(0).Width = 303.0!
        MaskCellType10.Mask = "##/##/####"
        Me.sprPartA_Sheet1.Columns.Get(1).CellType = MaskCellType10
        Me.sprPartA_Sheet1.Columns.Get(1).Label = "Investment Date"
        Me.sprPartA_Sheet1.Columns.Get(1).Width = 90.0!
        MaskCellType11.Mask = "##/##/####"
        Me.sprPartA_Sheet1.Columns.Get(2).CellType = MaskCellType11
        Me.sprPartA_Sheet1.Columns.Get(2).Label = "Maturity Date"
        Me.sprPartA_Sheet1.Columns.Get(2).Width = 90.0!
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = 0.0R
        Me.sprPartA_Sheet1.Columns.Get(3).CellType = NumberCellType17
        Me.sprPartA_Sheet1.Columns.Get(3).Label = "Investment Amount"
        Me.sprPartA_Sheet1.Columns.Get(3).Width = 100.0!
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = 0.0R
        Me.sprPartA_Sheet1.Columns.Get(4).CellType = NumberCellType18
        Me.sprPartA_Sheet1.Columns.Get(4).Label = "Maturity amount"
        Me.sprPartA_Sheet1.Columns.Get(4).Width = 100.0!
        Me.sprPartA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprPartA_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprPartA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPartA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPartA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label517
        '
        Me.Label517.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label517.ForeColor = System.Drawing.Color.Red
    End Sub

End Class
