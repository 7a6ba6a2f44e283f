Partial Class frmQuickLinks
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuickLinks))
        Dim TipAppearance9 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType42 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType43 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType45 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance10 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType46 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(1).Width = 115.0!
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(2).Label = "Edu Cess"
        Me.sprForSeniorCitizen_Sheet1.Columns.Get(2).Width = 114.0!
        Me.sprForSeniorCitizen_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprForSeniorCitizen_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprForSeniorCitizen_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForSeniorCitizen_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprForSeniorCitizen_Sheet1.RowHeader.Visible = False
        Me.sprForSeniorCitizen_Sheet1.Rows.Get(9).Height = 110.0!
        Me.sprForSeniorCitizen_Sheet1.Rows.Get(19).Height = 66.0!
        Me.sprForSeniorCitizen_Sheet1.Rows.Get(38).Height = 33.0!
        Me.sprForSeniorCitizen_Sheet1.Rows.Get(39).Height = 62.0!
        Me.sprForSeniorCitizen_Sheet1.Rows.Get(50).Height = 22.0!
        Me.sprForSeniorCitizen_Sheet1.Rows.Get(51).Height = 22.0!
        Me.sprForSeniorCitizen_Sheet1.Rows.Get(52).Height = 22.0!
        Me.sprForSeniorCitizen_Sheet1.Rows.Get(53).Height = 22.0!
        Me.sprForSeniorCitizen_Sheet1.Rows.Get(54).Height = 22.0!
        Me.sprForSeniorCitizen_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForSeniorCitizen_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprForSeniorCitizen_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprForWomen
        '
        Me.sprForWomen.About = "3.0.2004.2005"
        Me.sprForWomen.AccessibleDescription = "sprForWomen, Sheet1, Row 0, Column 0, From  From A.Y.  2020-21 "
        Me.sprForWomen.BackColor = System.Drawing.Color.Transparent
        Me.sprForWomen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprForWomen.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprForWomen.Location = New System.Drawing.Point(108, 65)
        Me.sprForWomen.Margin = New System.Windows.Forms.Padding(4)
        Me.sprForWomen.Name = "sprForWomen"
        Me.sprForWomen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprForWomen.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprForWomen_Sheet1})
        Me.sprForWomen.Size = New System.Drawing.Size(69, 40)
        Me.sprForWomen.TabIndex = 2
        TipAppearance9.BackColor = System.Drawing.SystemColors.Info
        TipAppearance9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance9.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprForWomen.TextTipAppearance = TipAppearance9
        Me.sprForWomen.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprForWomen_Sheet1.Reset()
        Me.sprForWomen_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprForWomen_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprForWomen_Sheet1.ColumnCount = 3
        Me.sprForWomen_Sheet1.RowCount = 46
        Me.sprForWomen_Sheet1.Cells.Get(0, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForWomen_Sheet1.Cells.Get(0, 0).Value = "From  From A.Y.  2020-21 "
        Me.sprForWomen_Sheet1.Cells.Get(1, 0).Value = "Up to Rs. 2,50,000"
        Me.sprForWomen_Sheet1.Cells.Get(1, 1).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(1, 2).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(2, 0).Value = "> Rs. 2,50,000 & <= Rs. 5,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(2, 1).Value = 0.05R
        Me.sprForWomen_Sheet1.Cells.Get(2, 2).Value = 0.04R
        Me.sprForWomen_Sheet1.Cells.Get(3, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(3, 1).Value = 0.2R
        Me.sprForWomen_Sheet1.Cells.Get(3, 2).Value = 0.04R
        Me.sprForWomen_Sheet1.Cells.Get(4, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(4, 1).Value = 0.3R
        Me.sprForWomen_Sheet1.Cells.Get(4, 2).Value = 0.04R
        TextCellType42.MaxLength = 1000
        TextCellType42.Multiline = True
        TextCellType42.WordWrap = True
        Me.sprForWomen_Sheet1.Cells.Get(5, 0).CellType = TextCellType42
        Me.sprForWomen_Sheet1.Cells.Get(5, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(5, 0).Value = resources.GetString("resource.Value10")
        Me.sprForWomen_Sheet1.Cells.Get(6, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForWomen_Sheet1.Cells.Get(6, 0).Value = "For  A.Y. ( 2019-20 and 2018-19 ) "
        Me.sprForWomen_Sheet1.Cells.Get(7, 0).Value = "Up to Rs. 2,50,000"
        Me.sprForWomen_Sheet1.Cells.Get(7, 1).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(7, 2).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(8, 0).Value = "> Rs. 2,50,000 & <= Rs. 5,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(8, 1).Value = 0.05R
        Me.sprForWomen_Sheet1.Cells.Get(8, 2).Value = "AY 2018-19 (3 %)  /  2019-20 (4%)"
        Me.sprForWomen_Sheet1.Cells.Get(9, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(9, 1).Value = 0.2R
        Me.sprForWomen_Sheet1.Cells.Get(9, 2).Value = "AY 2018-19 (3 %)  / 2019-20 (4%)"
        Me.sprForWomen_Sheet1.Cells.Get(10, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(10, 1).Value = 0.3R
        Me.sprForWomen_Sheet1.Cells.Get(10, 2).Value = "AY 2018-19 (3 %)  / 2019-20 (4%)"
        TextCellType43.MaxLength = 1000
        TextCellType43.Multiline = True
        Me.sprForWomen_Sheet1.Cells.Get(11, 0).CellType = TextCellType43
        Me.sprForWomen_Sheet1.Cells.Get(11, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(11, 0).Value = "Surcharge is 10% of Income Tax if net income exceed Rs. 50 Lakh, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "15% of Income Tax if net income exceed Rs. 1 crore" & Global.Microsoft.VisualBasic.ChrW(13) &
            Global.Microsoft.VisualBasic.ChrW(10) & " (Rebate u/s 87A Rs. 2,500 from  whose net income does not exceed Rs. 3,50,000)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprForWomen_Sheet1.Cells.Get(12, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(12, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForWomen_Sheet1.Cells.Get(12, 0).Value = "For  A.Y. ( 2017-18, 2016-17 and 2015-16 ) "
        Me.sprForWomen_Sheet1.Cells.Get(13, 0).Value = "Up to Rs. 2,50,000"
        Me.sprForWomen_Sheet1.Cells.Get(13, 1).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(13, 2).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(14, 0).Value = "> Rs. 2,50,000 & <= Rs. 5,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(14, 1).Value = 0.1R
        Me.sprForWomen_Sheet1.Cells.Get(14, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(15, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(15, 1).Value = 0.2R
        Me.sprForWomen_Sheet1.Cells.Get(15, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(16, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(16, 1).Value = 0.3R
        Me.sprForWomen_Sheet1.Cells.Get(16, 2).Value = 0.03R
        TextCellType44.Multiline = True
        Me.sprForWomen_Sheet1.Cells.Get(17, 0).CellType = TextCellType44
        Me.sprForWomen_Sheet1.Cells.Get(17, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(17, 0).Value = "Surcharge is 15% of Income Tax if net income exceed Rs. 1 crore" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " (Rebate u/s 87A Rs. 5000 for " &
            "A.Y. 2017-18,Rs. 2000 from AY 2014-15)"
        Me.sprForWomen_Sheet1.Cells.Get(18, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(18, 0).Value = "Surcharge is 12% of Income Tax if net income exceed Rs. 1 crore"
        Me.sprForWomen_Sheet1.Cells.Get(19, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(19, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprForWomen_Sheet1.Cells.Get(19, 0).Value = "For  A.Y ( 2014-15   and  2013-14) "
        Me.sprForWomen_Sheet1.Cells.Get(20, 0).Value = "Up to Rs. 2,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(20, 1).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(20, 2).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(21, 0).Value = "> Rs. 2,00,000 & <= Rs. 5,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(21, 1).Value = 0.1R
        Me.sprForWomen_Sheet1.Cells.Get(21, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(22, 0).Value = "> Rs.5,00,000 & <=  Rs. 10,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(22, 1).Value = 0.2R
        Me.sprForWomen_Sheet1.Cells.Get(22, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(23, 0).Value = "Above  Rs. 10,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(23, 1).Value = 0.3R
        Me.sprForWomen_Sheet1.Cells.Get(23, 2).Value = 0.03R
        TextCellType45.MaxLength = 2550000
        TextCellType45.Multiline = True
        TextCellType45.WordWrap = True
        Me.sprForWomen_Sheet1.Cells.Get(24, 0).CellType = TextCellType45
        Me.sprForWomen_Sheet1.Cells.Get(24, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(24, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprForWomen_Sheet1.Cells.Get(24, 0).Value = "If adjusted total income exceed Rs. 20 Lakh, then Alternate Minimum Tax (AMT) sec 11" &
  "5JC . i.e., 18.5 % +EC+SHEC (Rebate 87A Rs. 2000 applicable)"
        Me.sprForWomen_Sheet1.Cells.Get(25, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(25, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprForWomen_Sheet1.Cells.Get(25, 0).Value = "For  A.Y ( 2012 - 13 )"
        Me.sprForWomen_Sheet1.Cells.Get(26, 0).Value = "Up to Rs. 1,90,000"
        Me.sprForWomen_Sheet1.Cells.Get(26, 1).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(26, 2).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(27, 0).Value = "> Rs. 1,90,000 & <= Rs. 5,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(27, 1).Value = 0.1R
        Me.sprForWomen_Sheet1.Cells.Get(27, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(28, 0).Value = "> Rs.5,00,000 & <=  Rs. 8,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(28, 1).Value = 0.2R
        Me.sprForWomen_Sheet1.Cells.Get(28, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(29, 0).Value = "Above  Rs. 8,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(29, 1).Value = 0.3R
        Me.sprForWomen_Sheet1.Cells.Get(29, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(30, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(30, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForWomen_Sheet1.Cells.Get(30, 0).Value = "For  A.Y ( 2011 - 12 )"
        Me.sprForWomen_Sheet1.Cells.Get(31, 0).Value = "Up to Rs. 1,90,000"
        Me.sprForWomen_Sheet1.Cells.Get(31, 1).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(31, 2).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(32, 0).Value = "> Rs. 1,90,000 & <= Rs. 5,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(32, 1).Value = 0.1R
        Me.sprForWomen_Sheet1.Cells.Get(32, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(33, 0).Value = "> Rs.5,00,000 & <=  Rs. 8,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(33, 1).Value = 0.2R
        Me.sprForWomen_Sheet1.Cells.Get(33, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(34, 0).Value = "Above  Rs. 8,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(34, 1).Value = 0.3R
        Me.sprForWomen_Sheet1.Cells.Get(34, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(35, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(35, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForWomen_Sheet1.Cells.Get(35, 0).Value = "For  A.Y ( 2010 - 11 )"
        Me.sprForWomen_Sheet1.Cells.Get(36, 0).Value = "Up to Rs. 1,90,000"
        Me.sprForWomen_Sheet1.Cells.Get(36, 1).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(36, 2).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(37, 0).Value = "> Rs. 1,90,000 & <= Rs. 3,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(37, 1).Value = 0.1R
        Me.sprForWomen_Sheet1.Cells.Get(37, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(38, 0).Value = "> Rs.3,00,000 & <=  Rs. 5,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(38, 1).Value = 0.2R
        Me.sprForWomen_Sheet1.Cells.Get(38, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(39, 0).Value = "Above  Rs. 5,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(39, 1).Value = 0.3R
        Me.sprForWomen_Sheet1.Cells.Get(39, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(40, 0).ColumnSpan = 3
        Me.sprForWomen_Sheet1.Cells.Get(40, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprForWomen_Sheet1.Cells.Get(40, 0).Value = "For  A.Y ( 2009 - 10 )"
        Me.sprForWomen_Sheet1.Cells.Get(41, 0).Value = "Up to Rs. 1,80,000"
        Me.sprForWomen_Sheet1.Cells.Get(41, 1).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(41, 2).Value = "Nil"
        Me.sprForWomen_Sheet1.Cells.Get(42, 0).Value = "> Rs. 1,80,000 & <= Rs. 3,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(42, 1).Value = 0.1R
        Me.sprForWomen_Sheet1.Cells.Get(42, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(43, 0).Value = "> Rs.3,00,000 & <=  Rs. 5,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(43, 1).Value = 0.2R
        Me.sprForWomen_Sheet1.Cells.Get(43, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.Cells.Get(44, 0).Value = "Above  Rs. 5,00,000"
        Me.sprForWomen_Sheet1.Cells.Get(44, 1).Value = 0.3R
        Me.sprForWomen_Sheet1.Cells.Get(44, 2).Value = 0.03R
        Me.sprForWomen_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Income Range"
        Me.sprForWomen_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Income Tax Rates"
        Me.sprForWomen_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Edu. Cess and S.H. Edu. Cess"
        Me.sprForWomen_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForWomen_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprForWomen_Sheet1.ColumnHeader.Rows.Get(0).Height = 31.0!
        Me.sprForWomen_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprForWomen_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForWomen_Sheet1.Columns.Get(0).Label = "Income Range"
        Me.sprForWomen_Sheet1.Columns.Get(0).Width = 261.0!
        Me.sprForWomen_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForWomen_Sheet1.Columns.Get(1).Label = "Income Tax Rates"
        Me.sprForWomen_Sheet1.Columns.Get(1).Width = 138.0!
        Me.sprForWomen_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprForWomen_Sheet1.Columns.Get(2).Label = "Edu. Cess and S.H. Edu. Cess"
        Me.sprForWomen_Sheet1.Columns.Get(2).Width = 256.0!
        Me.sprForWomen_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprForWomen_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprForWomen_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForWomen_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprForWomen_Sheet1.RowHeader.Visible = False
        Me.sprForWomen_Sheet1.Rows.Get(5).Height = 108.0!
        Me.sprForWomen_Sheet1.Rows.Get(11).Height = 54.0!
        Me.sprForWomen_Sheet1.Rows.Get(17).Height = 33.0!
        Me.sprForWomen_Sheet1.Rows.Get(24).Height = 37.0!
        Me.sprForWomen_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForWomen_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprForWomen_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        '  Reset the ReferenceStyle back to A1 after loading
        Me.sprForWomen_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cboTaxRateFor
        '
        Me.cboTaxRateFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaxRateFor.FormattingEnabled = True
        Me.cboTaxRateFor.Items.AddRange(New Object() {"Any Other Individual every HUF/AOP/BOI/Artificial Juridical Person", "Residential Women", "Resident Senior Citizen", "Firms / Co-operative society / local authority", "New Tax Regime u/s 115BAC"})
        Me.cboTaxRateFor.Location = New System.Drawing.Point(143, 22)
        Me.cboTaxRateFor.Margin = New System.Windows.Forms.Padding(4)
        Me.cboTaxRateFor.Name = "cboTaxRateFor"
        Me.cboTaxRateFor.Size = New System.Drawing.Size(583, 28)
        Me.cboTaxRateFor.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 26)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 20)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Tax Rate For"
        '
        'sprForFirm
        '
        Me.sprForFirm.About = "3.0.2004.2005"
        Me.sprForFirm.AccessibleDescription = "sprForFirm, Sheet1, Row 0, Column 0, A Limited Liability Partnership Firm is Taxable at Rate 30 % , Edu. cess upto AY 2018-1" &
  "9 (3 %)  and From AY 2019-20 (4%)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprForFirm.BackColor = System.Drawing.Color.Transparent
        Me.sprForFirm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprForFirm.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprForFirm.Location = New System.Drawing.Point(199, 66)
        Me.sprForFirm.Margin = New System.Windows.Forms.Padding(4)
        Me.sprForFirm.Name = "sprForFirm"
        Me.sprForFirm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprForFirm.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprForFirm_Sheet1})
        Me.sprForFirm.Size = New System.Drawing.Size(74, 35)
        Me.sprForFirm.TabIndex = 5
        TipAppearance10.BackColor = System.Drawing.SystemColors.Info
        TipAppearance10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance10.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprForFirm.TextTipAppearance = TipAppearance10
        Me.sprForFirm.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprForFirm_Sheet1.Reset()
        Me.sprForFirm_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprForFirm_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprForFirm_Sheet1.ColumnCount = 1
        Me.sprForFirm_Sheet1.RowCount = 5
        Me.sprForFirm_Sheet1.Cells.Get(0, 0).Value = "A Limited Liability Partnership Firm is Taxable at Rate 30 % , Edu. cess upto AY 2018-1" &
  "9 (3 %)  and From AY 2019-20 (4%)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprForFirm_Sheet1.Cells.Get(1, 0).Value = " Alternate Minimum Tax (AMT) sec. 115JC  Applicable From A.Y. 2012-13 of  i.e., 18.5 % +EC+S" &
  "HEC"
        Me.sprForFirm_Sheet1.Cells.Get(2, 0).Value = "Any Other Firm is Taxable at Rate 30 % ,  Edu. cess upto AY 2018-19 (3 %)  and From AY 2019" &
  "-20 (4%)"
        Me.sprForFirm_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprForFirm_Sheet1.Cells.Get(3, 0).Value = "For Co-operative society, AY 2023-24 Surcharge @7% if Net Income exceeds 1 crore but" &
  " does not exceed Rs. 10 Crore,if Income exceed 10 crore then 12%."
        Me.sprForFirm_Sheet1.Cells.Get(4, 0).Value = "Surcharge is 10% for AY 2015-16 and 12% from A.Y. 2016-17 whose total income exceeds Rs. 1 " &
  "crore"
        Me.sprForFirm_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForFirm_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprForFirm_Sheet1.ColumnHeader.Visible = False
        TextCellType46.MaxLength = 255000
        TextCellType46.Multiline = True
        TextCellType46.WordWrap = True
        Me.sprForFirm_Sheet1.Columns.Get(0).CellType = TextCellType46
        Me.sprForFirm_Sheet1.Columns.Get(0).Width = 710.0!
        Me.sprForFirm_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprForFirm_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprForFirm_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForFirm_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprForFirm_Sheet1.Rows.Get(0).Height = 36.0!
        Me.sprForFirm_Sheet1.Rows.Get(1).Height = 38.0!
        Me.sprForFirm_Sheet1.Rows.Get(2).Height = 42.0!
        Me.sprForFirm_Sheet1.Rows.Get(3).Height = 54.0!
        Me.sprForFirm_Sheet1.Rows.Get(4).Height = 53.0!
        Me.sprForFirm_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprForFirm_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprForFirm_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        '  Reset the ReferenceStyle back to A1 after loading
        Me.sprForFirm_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'gpb1
        '
        Me.gpb1.Controls.Add(Me.LinkLabel14)
        Me.gpb1.Controls.Add(Me.LinkLabel13)
        Me.gpb1.Controls.Add(Me.PictureBox2)
        Me.gpb1.Controls.Add(Me.LinkLabel11)
        Me.gpb1.Controls.Add(Me.lblLargeFile)
        Me.gpb1.Controls.Add(Me.lblForm10IC)
        Me.gpb1.Controls.Add(Me.LinkPANVerify)
        Me.gpb1.Controls.Add(Me.LinkKnowYourAO)
        Me.gpb1.Controls.Add(Me.LinkITRStatus)
        Me.gpb1.Controls.Add(Me.LinkAAdharStatus)
        Me.gpb1.Controls.Add(Me.LinkLabel10)
        Me.gpb1.Controls.Add(Me.lblNewTaxRegime)
        Me.gpb1.Controls.Add(Me.lblNewPANAllotment)
        Me.gpb1.Controls.Add(Me.lnkITR)
        Me.gpb1.Controls.Add(Me.lblEverifywithoughtpass)
        Me.gpb1.Controls.Add(Me.lblUploadedITR)
        Me.gpb1.Controls.Add(Me.lblJson)
        Me.gpb1.Controls.Add(Me.lblprevalidate)
        Me.gpb1.Controls.Add(Me.lblDematAccount)
        Me.gpb1.Controls.Add(Me.lblChangePassword)
        Me.gpb1.Controls.Add(Me.lblMyprofile)
        Me.gpb1.Controls.Add(Me.lblLinkaadharStatus)
        Me.gpb1.Controls.Add(Me.lblNDSL)
        Me.gpb1.Controls.Add(Me.lblAckReturnForm)
        Me.gpb1.Controls.Add(Me.lblAISReport)
        Me.gpb1.Controls.Add(Me.lblRestification)
        Me.gpb1.Controls.Add(Me.lblloginmyaccount)
        Me.gpb1.Controls.Add(Me.lblForgotPassword)
        Me.gpb1.Controls.Add(Me.lblChangeSecreteQuestion)
        Me.gpb1.Controls.Add(Me.lbloOtstandingTaxDemand)
        Me.gpb1.Controls.Add(Me.lblEriLogin)
        Me.gpb1.Controls.Add(Me.lblEVerifyReturn)
        Me.gpb1.Controls.Add(Me.lblUploadOtherForms)
        Me.gpb1.Controls.Add(Me.lblUploadFormBB)
        Me.gpb1.Controls.Add(Me.lblIntiOrd)
        Me.gpb1.Controls.Add(Me.lblGenerateEvc)
        Me.gpb1.Controls.Add(Me.lblForm10IB)
        Me.gpb1.Controls.Add(Me.lbleFilldReturn)
        Me.gpb1.Controls.Add(Me.lbl26ASPdf)
        Me.gpb1.Controls.Add(Me.lbl26ASText)
        Me.gpb1.Controls.Add(Me.lblUploadItr)
        Me.gpb1.Controls.Add(Me.lblLinkAadhar)
        Me.gpb1.Controls.Add(Me.Label1)
        Me.gpb1.Controls.Add(Me.txtAadharNo)
        Me.gpb1.Controls.Add(Me.txtPAN)
        Me.gpb1.Controls.Add(Me.chkPassword)
        Me.gpb1.Controls.Add(Me.txtDOB)
        Me.gpb1.Controls.Add(Me.txtPANAndDOB)
        Me.gpb1.Controls.Add(Me.cboAY)
        Me.gpb1.Controls.Add(Me.txtEFillingPassword)
        Me.gpb1.Controls.Add(Me.Label9)
        Me.gpb1.Controls.Add(Me.Label7)
        Me.gpb1.Controls.Add(Me.Label6)
        Me.gpb1.Controls.Add(Me.Label5)
        Me.gpb1.Controls.Add(Me.Label3)
        Me.gpb1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpb1.Location = New System.Drawing.Point(436, 75)
        Me.gpb1.Margin = New System.Windows.Forms.Padding(4)
        Me.gpb1.Name = "gpb1"
        Me.gpb1.Padding = New System.Windows.Forms.Padding(4)
        Me.gpb1.Size = New System.Drawing.Size(896, 561)
        Me.gpb1.TabIndex = 2
        Me.gpb1.TabStop = False
        Me.gpb1.Text = "Main Links"
        '
        'LinkLabel14
        '
        Me.LinkLabel14.AutoSize = True
        Me.LinkLabel14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel14.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel14.Location = New System.Drawing.Point(518, 504)
        Me.LinkLabel14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel14.Name = "LinkLabel14"
        Me.LinkLabel14.Size = New System.Drawing.Size(169, 18)
        Me.LinkLabel14.TabIndex = 306
        Me.LinkLabel14.TabStop = True
        Me.LinkLabel14.Text = "Rectification Request"
        Me.ToolTip1.SetToolTip(Me.LinkLabel14, "Click here to download Tax payment report.")
        '
        'LinkLabel13
        '
        Me.LinkLabel13.AutoSize = True
        Me.LinkLabel13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel13.Location = New System.Drawing.Point(72, 516)
        Me.LinkLabel13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel13.Name = "LinkLabel13"
        Me.LinkLabel13.Size = New System.Drawing.Size(162, 18)
        Me.LinkLabel13.TabIndex = 305
        Me.LinkLabel13.TabStop = True
        Me.LinkLabel13.Text = "Import Oltas Challan"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.blink
        Me.PictureBox2.Location = New System.Drawing.Point(732, 475)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(31, 18)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 304
        Me.PictureBox2.TabStop = False
        '
        'LinkLabel11
        '
        Me.LinkLabel11.AutoSize = True
        Me.LinkLabel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel11.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel11.Location = New System.Drawing.Point(517, 472)
        Me.LinkLabel11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel11.Name = "LinkLabel11"
        Me.LinkLabel11.Size = New System.Drawing.Size(191, 18)
        Me.LinkLabel11.TabIndex = 303
        Me.LinkLabel11.TabStop = True
        Me.LinkLabel11.Text = "AIS Tax Payment Report"
        Me.ToolTip1.SetToolTip(Me.LinkLabel11, "Click here to download Tax payment report.")
        '
        'lblLargeFile
        '
        Me.lblLargeFile.AutoSize = True
        Me.lblLargeFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLargeFile.LinkColor = System.Drawing.Color.Blue
        Me.lblLargeFile.Location = New System.Drawing.Point(73, 486)
        Me.lblLargeFile.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLargeFile.Name = "lblLargeFile"
        Me.lblLargeFile.Size = New System.Drawing.Size(201, 18)
        Me.lblLargeFile.TabIndex = 302
        Me.lblLargeFile.TabStop = True
        Me.lblLargeFile.Text = "PAN Reg in Traces Portal"
        Me.ToolTip1.SetToolTip(Me.lblLargeFile, "In case of large 26AS file, click here for PAN Registration in Traces Protal")
        '
        'lblForm10IC
        '
        Me.lblForm10IC.AutoSize = True
        Me.lblForm10IC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForm10IC.Location = New System.Drawing.Point(517, 350)
        Me.lblForm10IC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblForm10IC.Name = "lblForm10IC"
        Me.lblForm10IC.Size = New System.Drawing.Size(145, 18)
        Me.lblForm10IC.TabIndex = 119
        Me.lblForm10IC.TabStop = True
        Me.lblForm10IC.Text = "Upload Form 10IC"
        '
        'LinkPANVerify
        '
        Me.LinkPANVerify.AutoSize = True
        Me.LinkPANVerify.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkPANVerify.Location = New System.Drawing.Point(517, 286)
        Me.LinkPANVerify.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkPANVerify.Name = "LinkPANVerify"
        Me.LinkPANVerify.Size = New System.Drawing.Size(128, 18)
        Me.LinkPANVerify.TabIndex = 118
        Me.LinkPANVerify.TabStop = True
        Me.LinkPANVerify.Text = "Verify Your PAN"
        '
        'LinkKnowYourAO
        '
        Me.LinkKnowYourAO.AutoSize = True
        Me.LinkKnowYourAO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkKnowYourAO.Location = New System.Drawing.Point(517, 254)
        Me.LinkKnowYourAO.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkKnowYourAO.Name = "LinkKnowYourAO"
        Me.LinkKnowYourAO.Size = New System.Drawing.Size(118, 18)
        Me.LinkKnowYourAO.TabIndex = 117
        Me.LinkKnowYourAO.TabStop = True
        Me.LinkKnowYourAO.Text = "Know Your AO"
        '
        'LinkITRStatus
        '
        Me.LinkITRStatus.AutoSize = True
        Me.LinkITRStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkITRStatus.Location = New System.Drawing.Point(73, 343)
        Me.LinkITRStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkITRStatus.Name = "LinkITRStatus"
        Me.LinkITRStatus.Size = New System.Drawing.Size(203, 18)
        Me.LinkITRStatus.TabIndex = 116
        Me.LinkITRStatus.TabStop = True
        Me.LinkITRStatus.Text = "Income Tax Return Status"
        '
        'LinkAAdharStatus
        '
        Me.LinkAAdharStatus.AutoSize = True
        Me.LinkAAdharStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkAAdharStatus.Location = New System.Drawing.Point(516, 223)
        Me.LinkAAdharStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkAAdharStatus.Name = "LinkAAdharStatus"
        Me.LinkAAdharStatus.Size = New System.Drawing.Size(207, 18)
        Me.LinkAAdharStatus.TabIndex = 115
        Me.LinkAAdharStatus.TabStop = True
        Me.LinkAAdharStatus.Text = "Check Aadhar Link  Status"
        '
        'LinkLabel10
        '
        Me.LinkLabel10.AutoSize = True
        Me.LinkLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel10.Location = New System.Drawing.Point(53, 723)
        Me.LinkLabel10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel10.Name = "LinkLabel10"
        Me.LinkLabel10.Size = New System.Drawing.Size(49, 18)
        Me.LinkLabel10.TabIndex = 113
        Me.LinkLabel10.TabStop = True
        Me.LinkLabel10.Text = "Login"
        Me.LinkLabel10.Visible = False
        '
        'lblNewTaxRegime
        '
        Me.lblNewTaxRegime.AutoSize = True
        Me.lblNewTaxRegime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewTaxRegime.Location = New System.Drawing.Point(517, 412)
        Me.lblNewTaxRegime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewTaxRegime.Name = "lblNewTaxRegime"
        Me.lblNewTaxRegime.Size = New System.Drawing.Size(213, 18)
        Me.lblNewTaxRegime.TabIndex = 111
        Me.lblNewTaxRegime.TabStop = True
        Me.lblNewTaxRegime.Text = "Check TDS Cash Withdraw"
        '
        'lblNewPANAllotment
        '
        Me.lblNewPANAllotment.AutoSize = True
        Me.lblNewPANAllotment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewPANAllotment.Location = New System.Drawing.Point(435, 680)
        Me.lblNewPANAllotment.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewPANAllotment.Name = "lblNewPANAllotment"
        Me.lblNewPANAllotment.Size = New System.Drawing.Size(224, 18)
        Me.lblNewPANAllotment.TabIndex = 110
        Me.lblNewPANAllotment.TabStop = True
        Me.lblNewPANAllotment.Text = "Instant PAN through Aadhaar"
        Me.lblNewPANAllotment.Visible = False
        '
        'lnkITR
        '
        Me.lnkITR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkITR.Location = New System.Drawing.Point(435, 723)
        Me.lnkITR.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkITR.Name = "lnkITR"
        Me.lnkITR.Size = New System.Drawing.Size(425, 41)
        Me.lnkITR.TabIndex = 105
        Me.lnkITR.TabStop = True
        Me.lnkITR.Text = "Ack and ITRs for all Years of selected Assessee (DIT website)"
        Me.ToolTip1.SetToolTip(Me.lnkITR, "Click here to get Acknowledgement and Income Tax Return for all Years of selecte" &
        "d Assessee (DIT website)")
        Me.lnkITR.Visible = False
        '
        'lblEverifywithoughtpass
        '
        Me.lblEverifywithoughtpass.AutoSize = True
        Me.lblEverifywithoughtpass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEverifywithoughtpass.Location = New System.Drawing.Point(73, 373)
        Me.lblEverifywithoughtpass.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEverifywithoughtpass.Name = "lblEverifywithoughtpass"
        Me.lblEverifywithoughtpass.Size = New System.Drawing.Size(241, 18)
        Me.lblEverifywithoughtpass.TabIndex = 99
        Me.lblEverifywithoughtpass.TabStop = True
        Me.lblEverifywithoughtpass.Text = "e-Verify Return (Without Login)"
        '
        'lblUploadedITR
        '
        Me.lblUploadedITR.AutoSize = True
        Me.lblUploadedITR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUploadedITR.Location = New System.Drawing.Point(73, 225)
        Me.lblUploadedITR.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUploadedITR.Name = "lblUploadedITR"
        Me.lblUploadedITR.Size = New System.Drawing.Size(190, 18)
        Me.lblUploadedITR.TabIndex = 93
        Me.lblUploadedITR.TabStop = True
        Me.lblUploadedITR.Text = "Download Uploaded ITR"
        '
        'lblJson
        '
        Me.lblJson.AutoSize = True
        Me.lblJson.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJson.Location = New System.Drawing.Point(73, 255)
        Me.lblJson.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblJson.Name = "lblJson"
        Me.lblJson.Size = New System.Drawing.Size(236, 18)
        Me.lblJson.TabIndex = 92
        Me.lblJson.TabStop = True
        Me.lblJson.Text = "Download Uploaded JSON file"
        '
        'lblprevalidate
        '
        Me.lblprevalidate.AutoSize = True
        Me.lblprevalidate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblprevalidate.Location = New System.Drawing.Point(435, 609)
        Me.lblprevalidate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblprevalidate.Name = "lblprevalidate"
        Me.lblprevalidate.Size = New System.Drawing.Size(242, 18)
        Me.lblprevalidate.TabIndex = 91
        Me.lblprevalidate.TabStop = True
        Me.lblprevalidate.Text = "PreValidate Your Bank Account"
        Me.lblprevalidate.Visible = False
        '
        'lblDematAccount
        '
        Me.lblDematAccount.AutoSize = True
        Me.lblDematAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDematAccount.Location = New System.Drawing.Point(435, 638)
        Me.lblDematAccount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDematAccount.Name = "lblDematAccount"
        Me.lblDematAccount.Size = New System.Drawing.Size(258, 18)
        Me.lblDematAccount.TabIndex = 90
        Me.lblDematAccount.TabStop = True
        Me.lblDematAccount.Text = "Pre Validate Your Demat Account"
        Me.lblDematAccount.Visible = False
        '
        'lblChangePassword
        '
        Me.lblChangePassword.AutoSize = True
        Me.lblChangePassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChangePassword.Location = New System.Drawing.Point(514, 193)
        Me.lblChangePassword.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblChangePassword.Name = "lblChangePassword"
        Me.lblChangePassword.Size = New System.Drawing.Size(145, 18)
        Me.lblChangePassword.TabIndex = 89
        Me.lblChangePassword.TabStop = True
        Me.lblChangePassword.Text = "Change Password"
        '
        'lblMyprofile
        '
        Me.lblMyprofile.AutoSize = True
        Me.lblMyprofile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMyprofile.Location = New System.Drawing.Point(515, 131)
        Me.lblMyprofile.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMyprofile.Name = "lblMyprofile"
        Me.lblMyprofile.Size = New System.Drawing.Size(93, 18)
        Me.lblMyprofile.TabIndex = 88
        Me.lblMyprofile.TabStop = True
        Me.lblMyprofile.Text = "My Profiles"
        '
        'lblLinkaadharStatus
        '
        Me.lblLinkaadharStatus.AutoSize = True
        Me.lblLinkaadharStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinkaadharStatus.Location = New System.Drawing.Point(438, 661)
        Me.lblLinkaadharStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLinkaadharStatus.Name = "lblLinkaadharStatus"
        Me.lblLinkaadharStatus.Size = New System.Drawing.Size(149, 18)
        Me.lblLinkaadharStatus.TabIndex = 87
        Me.lblLinkaadharStatus.TabStop = True
        Me.lblLinkaadharStatus.Text = "Link Aadhar Status"
        Me.lblLinkaadharStatus.Visible = False
        '
        'lblNDSL
        '
        Me.lblNDSL.AutoSize = True
        Me.lblNDSL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNDSL.Location = New System.Drawing.Point(517, 442)
        Me.lblNDSL.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNDSL.Name = "lblNDSL"
        Me.lblNDSL.Size = New System.Drawing.Size(228, 18)
        Me.lblNDSL.TabIndex = 85
        Me.lblNDSL.TabStop = True
        Me.lblNDSL.Text = "Check Refund Status (NSDL)"
        '
        'lblAckReturnForm
        '
        Me.lblAckReturnForm.AutoSize = True
        Me.lblAckReturnForm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAckReturnForm.Location = New System.Drawing.Point(73, 195)
        Me.lblAckReturnForm.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAckReturnForm.Name = "lblAckReturnForm"
        Me.lblAckReturnForm.Size = New System.Drawing.Size(215, 18)
        Me.lblAckReturnForm.TabIndex = 84
        Me.lblAckReturnForm.TabStop = True
        Me.lblAckReturnForm.Text = "Download Acknowledgment"
        '
        'lblAISReport
        '
        Me.lblAISReport.AutoSize = True
        Me.lblAISReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAISReport.LinkColor = System.Drawing.Color.Blue
        Me.lblAISReport.Location = New System.Drawing.Point(517, 382)
        Me.lblAISReport.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAISReport.Name = "lblAISReport"
        Me.lblAISReport.Size = New System.Drawing.Size(145, 18)
        Me.lblAISReport.TabIndex = 83
        Me.lblAISReport.TabStop = True
        Me.lblAISReport.Text = "AIS Report in PDF"
        '
        'lblRestification
        '
        Me.lblRestification.AutoSize = True
        Me.lblRestification.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRestification.Location = New System.Drawing.Point(26, 705)
        Me.lblRestification.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRestification.Name = "lblRestification"
        Me.lblRestification.Size = New System.Drawing.Size(102, 18)
        Me.lblRestification.TabIndex = 82
        Me.lblRestification.TabStop = True
        Me.lblRestification.Text = "Rectification"
        Me.lblRestification.Visible = False
        '
        'lblloginmyaccount
        '
        Me.lblloginmyaccount.AutoSize = True
        Me.lblloginmyaccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblloginmyaccount.Location = New System.Drawing.Point(517, 104)
        Me.lblloginmyaccount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblloginmyaccount.Name = "lblloginmyaccount"
        Me.lblloginmyaccount.Size = New System.Drawing.Size(142, 18)
        Me.lblloginmyaccount.TabIndex = 81
        Me.lblloginmyaccount.TabStop = True
        Me.lblloginmyaccount.Text = "Login My Account"
        '
        'lblForgotPassword
        '
        Me.lblForgotPassword.AutoSize = True
        Me.lblForgotPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForgotPassword.Location = New System.Drawing.Point(515, 163)
        Me.lblForgotPassword.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblForgotPassword.Name = "lblForgotPassword"
        Me.lblForgotPassword.Size = New System.Drawing.Size(212, 18)
        Me.lblForgotPassword.TabIndex = 80
        Me.lblForgotPassword.TabStop = True
        Me.lblForgotPassword.Text = "Forgot e - Filling Password"
        '
        'lblChangeSecreteQuestion
        '
        Me.lblChangeSecreteQuestion.AutoSize = True
        Me.lblChangeSecreteQuestion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChangeSecreteQuestion.Location = New System.Drawing.Point(73, 433)
        Me.lblChangeSecreteQuestion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblChangeSecreteQuestion.Name = "lblChangeSecreteQuestion"
        Me.lblChangeSecreteQuestion.Size = New System.Drawing.Size(111, 18)
        Me.lblChangeSecreteQuestion.TabIndex = 79
        Me.lblChangeSecreteQuestion.TabStop = True
        Me.lblChangeSecreteQuestion.Text = "e_Proceeding"
        '
        'lbloOtstandingTaxDemand
        '
        Me.lbloOtstandingTaxDemand.AutoSize = True
        Me.lbloOtstandingTaxDemand.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbloOtstandingTaxDemand.LinkColor = System.Drawing.Color.Blue
        Me.lbloOtstandingTaxDemand.Location = New System.Drawing.Point(73, 459)
        Me.lbloOtstandingTaxDemand.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbloOtstandingTaxDemand.Name = "lbloOtstandingTaxDemand"
        Me.lbloOtstandingTaxDemand.Size = New System.Drawing.Size(250, 18)
        Me.lbloOtstandingTaxDemand.TabIndex = 78
        Me.lbloOtstandingTaxDemand.TabStop = True
        Me.lbloOtstandingTaxDemand.Text = "Outstanding Tax Demand Status"
        '
        'lblEriLogin
        '
        Me.lblEriLogin.AutoSize = True
        Me.lblEriLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEriLogin.Location = New System.Drawing.Point(73, 581)
        Me.lblEriLogin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEriLogin.Name = "lblEriLogin"
        Me.lblEriLogin.Size = New System.Drawing.Size(81, 18)
        Me.lblEriLogin.TabIndex = 77
        Me.lblEriLogin.TabStop = True
        Me.lblEriLogin.Text = "ERI Login"
        Me.lblEriLogin.Visible = False
        '
        'lblEVerifyReturn
        '
        Me.lblEVerifyReturn.AutoSize = True
        Me.lblEVerifyReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEVerifyReturn.Location = New System.Drawing.Point(73, 313)
        Me.lblEVerifyReturn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEVerifyReturn.Name = "lblEVerifyReturn"
        Me.lblEVerifyReturn.Size = New System.Drawing.Size(125, 18)
        Me.lblEVerifyReturn.TabIndex = 76
        Me.lblEVerifyReturn.TabStop = True
        Me.lblEVerifyReturn.Text = "e- Verify Return"
        '
        'lblUploadOtherForms
        '
        Me.lblUploadOtherForms.AutoSize = True
        Me.lblUploadOtherForms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUploadOtherForms.Location = New System.Drawing.Point(21, 687)
        Me.lblUploadOtherForms.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUploadOtherForms.Name = "lblUploadOtherForms"
        Me.lblUploadOtherForms.Size = New System.Drawing.Size(162, 18)
        Me.lblUploadOtherForms.TabIndex = 75
        Me.lblUploadOtherForms.TabStop = True
        Me.lblUploadOtherForms.Text = "Upload Other Forms"
        Me.lblUploadOtherForms.Visible = False
        '
        'lblUploadFormBB
        '
        Me.lblUploadFormBB.AutoSize = True
        Me.lblUploadFormBB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUploadFormBB.Location = New System.Drawing.Point(73, 403)
        Me.lblUploadFormBB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUploadFormBB.Name = "lblUploadFormBB"
        Me.lblUploadFormBB.Size = New System.Drawing.Size(288, 18)
        Me.lblUploadFormBB.TabIndex = 73
        Me.lblUploadFormBB.TabStop = True
        Me.lblUploadFormBB.Text = "Upload Form 10IE (New Tax Regime)"
        '
        'lblIntiOrd
        '
        Me.lblIntiOrd.AutoSize = True
        Me.lblIntiOrd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntiOrd.LinkColor = System.Drawing.Color.Blue
        Me.lblIntiOrd.Location = New System.Drawing.Point(71, 283)
        Me.lblIntiOrd.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIntiOrd.Name = "lblIntiOrd"
        Me.lblIntiOrd.Size = New System.Drawing.Size(237, 18)
        Me.lblIntiOrd.TabIndex = 72
        Me.lblIntiOrd.TabStop = True
        Me.lblIntiOrd.Text = "Download the Intimation Order"
        Me.ToolTip1.SetToolTip(Me.lblIntiOrd, "Click here to login in department website after that click on selected Year's ac" &
        "k no and download intimation order.")
        '
        'lblGenerateEvc
        '
        Me.lblGenerateEvc.AutoSize = True
        Me.lblGenerateEvc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGenerateEvc.Location = New System.Drawing.Point(439, 698)
        Me.lblGenerateEvc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGenerateEvc.Name = "lblGenerateEvc"
        Me.lblGenerateEvc.Size = New System.Drawing.Size(115, 18)
        Me.lblGenerateEvc.TabIndex = 71
        Me.lblGenerateEvc.TabStop = True
        Me.lblGenerateEvc.Text = "Generate EVC"
        Me.lblGenerateEvc.Visible = False
        '
        'lblForm10IB
        '
        Me.lblForm10IB.AutoSize = True
        Me.lblForm10IB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForm10IB.Location = New System.Drawing.Point(515, 318)
        Me.lblForm10IB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblForm10IB.Name = "lblForm10IB"
        Me.lblForm10IB.Size = New System.Drawing.Size(144, 18)
        Me.lblForm10IB.TabIndex = 69
        Me.lblForm10IB.TabStop = True
        Me.lblForm10IB.Text = "Upload Form 10IB"
        '
        'lbleFilldReturn
        '
        Me.lbleFilldReturn.AutoSize = True
        Me.lbleFilldReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbleFilldReturn.Location = New System.Drawing.Point(21, 654)
        Me.lbleFilldReturn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbleFilldReturn.Name = "lbleFilldReturn"
        Me.lbleFilldReturn.Size = New System.Drawing.Size(257, 18)
        Me.lbleFilldReturn.TabIndex = 68
        Me.lbleFilldReturn.TabStop = True
        Me.lbleFilldReturn.Text = "View e-Filled Return (PDF / XML)"
        Me.lbleFilldReturn.Visible = False
        '
        'lbl26ASPdf
        '
        Me.lbl26ASPdf.AutoSize = True
        Me.lbl26ASPdf.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl26ASPdf.Location = New System.Drawing.Point(73, 165)
        Me.lbl26ASPdf.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl26ASPdf.Name = "lbl26ASPdf"
        Me.lbl26ASPdf.Size = New System.Drawing.Size(197, 18)
        Me.lbl26ASPdf.TabIndex = 67
        Me.lbl26ASPdf.TabStop = True
        Me.lbl26ASPdf.Text = "Download 26AS PDF File"
        '
        'lbl26ASText
        '
        Me.lbl26ASText.AutoSize = True
        Me.lbl26ASText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl26ASText.Location = New System.Drawing.Point(73, 135)
        Me.lbl26ASText.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl26ASText.Name = "lbl26ASText"
        Me.lbl26ASText.Size = New System.Drawing.Size(196, 18)
        Me.lbl26ASText.TabIndex = 66
        Me.lbl26ASText.TabStop = True
        Me.lbl26ASText.Text = "Download 26AS Text File"
        '
        'lblUploadItr
        '
        Me.lblUploadItr.AutoSize = True
        Me.lblUploadItr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUploadItr.Location = New System.Drawing.Point(73, 103)
        Me.lblUploadItr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUploadItr.Name = "lblUploadItr"
        Me.lblUploadItr.Size = New System.Drawing.Size(92, 18)
        Me.lblUploadItr.TabIndex = 65
        Me.lblUploadItr.TabStop = True
        Me.lblUploadItr.Text = "Upload ITR"
        '
        'lblLinkAadhar
        '
        Me.lblLinkAadhar.AutoSize = True
    End Sub
#End Region

End Class
