Partial Class frmUtilizationOfFund
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()

        Dim CellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType12 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim CellType13 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CellType16 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType17 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim CellType18 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType21 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CellType22 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType23 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim CellType24 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim CellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NamedStyle21 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle22 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim CellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle23 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim CellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle24 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim CellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CellType30 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType32 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType33 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType34 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType35 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType36 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType37 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType38 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType39 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NamedStyle25 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle26 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim CellType40 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle27 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim CellType41 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle28 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim CellType42 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CellType43 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType45 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType46 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType47 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType48 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType49 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType50 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType51 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType52 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType53 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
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
        CellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        CellType11.ListWidth = 250
        Me.sprPartC_Sheet1.Columns.Get(7).CellType = CellType11
        Me.sprPartC_Sheet1.Columns.Get(7).Label = "State"
        Me.sprPartC_Sheet1.Columns.Get(7).Width = 98.0!
        CellType12.Mask = "######"
        Me.sprPartC_Sheet1.Columns.Get(8).CellType = CellType12
        Me.sprPartC_Sheet1.Columns.Get(8).Label = "PIN"
        Me.sprPartC_Sheet1.Columns.Get(8).Width = 53.0!
        CellType13.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        CellType13.Items = New String() {"Yes", "No"}
        Me.sprPartC_Sheet1.Columns.Get(9).CellType = CellType13
        Me.sprPartC_Sheet1.Columns.Get(9).Label = "Where the concern is a company, class of share held"
        Me.sprPartC_Sheet1.Columns.Get(9).Width = 124.0!
        Me.sprPartC_Sheet1.Columns.Get(10).Label = "Class of shares held"
        Me.sprPartC_Sheet1.Columns.Get(10).Width = 86.0!
        CellType14.DecimalPlaces = 2
        CellType14.MaximumValue = 99999999999999
        CellType14.MinimumValue = 0.0R
        Me.sprPartC_Sheet1.Columns.Get(11).CellType = CellType14
        Me.sprPartC_Sheet1.Columns.Get(11).Label = "No. of Investment"
        Me.sprPartC_Sheet1.Columns.Get(11).Width = 78.0!
        CellType15.DecimalPlaces = 2
        CellType15.MaximumValue = 99999999999999
        CellType15.MinimumValue = 0.0R
        Me.sprPartC_Sheet1.Columns.Get(12).CellType = CellType15
        Me.sprPartC_Sheet1.Columns.Get(12).Label = "Nominal value of investment "
        Me.sprPartC_Sheet1.Columns.Get(12).Width = 114.0!
        Me.sprPartC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprPartC_Sheet1.RowHeader.Columns.Default.Resizable = False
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
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPartB.TextTipAppearance = TipAppearance3
        Me.sprPartB.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPartB_Sheet1
        '
        Me.sprPartB_Sheet1.Reset()
        Me.sprPartB_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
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
        Me.sprPartB_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "Wheather the amount in col 6 exceeds 5 percent of the capital of the concern dur" & _
            "ing the previous year say Yes/No "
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
        CellType16.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        CellType16.ListWidth = 250
        Me.sprPartB_Sheet1.Columns.Get(7).CellType = CellType16
        Me.sprPartB_Sheet1.Columns.Get(7).Label = "State "
        Me.sprPartB_Sheet1.Columns.Get(7).Width = 80.0!
        CellType17.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType17.Mask = "######"
        Me.sprPartB_Sheet1.Columns.Get(8).CellType = CellType17
        Me.sprPartB_Sheet1.Columns.Get(8).Label = "PIN "
        Me.sprPartB_Sheet1.Columns.Get(8).Width = 41.0!
        CellType18.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        CellType18.Items = New String() {"Yes", "No"}
        Me.sprPartB_Sheet1.Columns.Get(9).CellType = CellType18
        Me.sprPartB_Sheet1.Columns.Get(9).Label = "Where the concern is a company "
        Me.sprPartB_Sheet1.Columns.Get(9).Width = 79.0!
        Me.sprPartB_Sheet1.Columns.Get(10).Label = "Number of shares held "
        Me.sprPartB_Sheet1.Columns.Get(10).Width = 57.0!
        Me.sprPartB_Sheet1.Columns.Get(11).Label = "Class of shares held "
        Me.sprPartB_Sheet1.Columns.Get(11).Width = 54.0!
        CellType19.DecimalPlaces = 2
        CellType19.MaximumValue = 99999999999999
        CellType19.MinimumValue = 0.0R
        Me.sprPartB_Sheet1.Columns.Get(12).CellType = CellType19
        Me.sprPartB_Sheet1.Columns.Get(12).Label = "Normal value of the investment  "
        Me.sprPartB_Sheet1.Columns.Get(12).Width = 83.0!
        CellType20.DecimalPlaces = 2
        CellType20.MaximumValue = 99999999999999
        CellType20.MinimumValue = 0.0R
        Me.sprPartB_Sheet1.Columns.Get(13).CellType = CellType20
        Me.sprPartB_Sheet1.Columns.Get(13).Label = "Income from the investment  "
        Me.sprPartB_Sheet1.Columns.Get(13).Width = 85.0!
        CellType21.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        CellType21.Items = New String() {"Yes", "No"}
        Me.sprPartB_Sheet1.Columns.Get(14).CellType = CellType21
        Me.sprPartB_Sheet1.Columns.Get(14).Label = "Wheather the amount in col 6 exceeds 5 percent of the capital of the concern dur" & _
            "ing the previous year say Yes/No "
        Me.sprPartB_Sheet1.Columns.Get(14).Width = 204.0!
        Me.sprPartB_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprPartB_Sheet1.RowHeader.Columns.Default.Resizable = False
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
        Me.Label21.Text = "Part C - Investment held at any time during the previous year(s) [In concern in w" & _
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
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPartA.TextTipAppearance = TipAppearance4
        Me.sprPartA.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPartA_Sheet1
        '
        Me.sprPartA_Sheet1.Reset()
        Me.sprPartA_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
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
        CellType22.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        CellType22.Items = New String() {"Investment in Government Saving Scheme", "Post Office Saving Bank", "Deposit in Schedule Bank or co-operating societies as per section 11(5)(iii)", "Investment in UTI", "Any Other"}
        CellType22.ListWidth = 375
        Me.sprPartA_Sheet1.Columns.Get(0).CellType = CellType22
        Me.sprPartA_Sheet1.Columns.Get(0).Label = "Mode of investment as per section 11(5)"
        Me.sprPartA_Sheet1.Columns.Get(0).Width = 303.0!
        CellType23.Mask = "##/##/####"
        Me.sprPartA_Sheet1.Columns.Get(1).CellType = CellType23
        Me.sprPartA_Sheet1.Columns.Get(1).Label = "Investment Date"
        Me.sprPartA_Sheet1.Columns.Get(1).Width = 90.0!
        CellType24.Mask = "##/##/####"
        Me.sprPartA_Sheet1.Columns.Get(2).CellType = CellType24
        Me.sprPartA_Sheet1.Columns.Get(2).Label = "Maturity Date"
        Me.sprPartA_Sheet1.Columns.Get(2).Width = 90.0!
        CellType25.DecimalPlaces = 0
        CellType25.MaximumValue = 99999999999999
        CellType25.MinimumValue = 0.0R
        Me.sprPartA_Sheet1.Columns.Get(3).CellType = CellType25
        Me.sprPartA_Sheet1.Columns.Get(3).Label = "Investment Amount"
        Me.sprPartA_Sheet1.Columns.Get(3).Width = 100.0!
        CellType26.DecimalPlaces = 0
        CellType26.MaximumValue = 99999999999999
        CellType26.MinimumValue = 0.0R
        Me.sprPartA_Sheet1.Columns.Get(4).CellType = CellType26
        Me.sprPartA_Sheet1.Columns.Get(4).Label = "Maturity amount"
        Me.sprPartA_Sheet1.Columns.Get(4).Width = 100.0!
        Me.sprPartA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprPartA_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprPartA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPartA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPartA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPartA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1371, 858)
        Me.TabControl1.TabIndex = 391
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.pnlUtilization)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1363, 825)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Utilization of Funds"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.pnlInvestment)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1363, 825)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Investment of Funds of the Trust"
        Me.TabPage2.UseVisualStyleBackColor = True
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
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.pnlOtherDetails)
        Me.TabPage3.Location = New System.Drawing.Point(4, 29)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1363, 825)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Other Details"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.AutoScroll = True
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
        'Label394
        '
        Me.Label394.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label394.ForeColor = System.Drawing.Color.Red
        Me.Label394.Location = New System.Drawing.Point(7, 708)
        Me.Label394.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label394.Name = "Label394"
        Me.Label394.Size = New System.Drawing.Size(1313, 42)
        Me.Label394.TabIndex = 372
        Me.Label394.Text = "Schedule IE-4    Income & Expenditure statement (applicable for assessees cl" & _
            "aiming exemption under sections 10(23C)(iiiad) or 10(23C)(iiiae)( (please fill up" & _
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
        Me.sprSchduleIE4.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchduleIE4.Location = New System.Drawing.Point(9, 753)
        Me.sprSchduleIE4.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchduleIE4.Name = "sprSchduleIE4"
        NamedStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle21.Parent = "DataAreaDefault"
        NamedStyle22.BackColor = System.Drawing.Color.White
        CellType27.MaxLength = 60
        NamedStyle22.CellType = CellType27
        NamedStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle22.Parent = "DataAreaDefault"
        CellType28.MaxLength = 60
        NamedStyle23.CellType = CellType28
        NamedStyle23.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle23.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        CellType29.DecimalPlaces = 0
        CellType29.DecimalSeparator = "."
        CellType29.MaximumValue = 999999999999.0R
        CellType29.MinimumValue = 0.0R
        CellType29.Separator = ","
        NamedStyle24.CellType = CellType29
        NamedStyle24.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle24.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSchduleIE4.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle21, NamedStyle22, NamedStyle23, NamedStyle24})
        Me.sprSchduleIE4.RetainSelectionBlock = False
        Me.sprSchduleIE4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchduleIE4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchduleIE4_Sheet1})
        Me.sprSchduleIE4.Size = New System.Drawing.Size(1274, 192)
        Me.sprSchduleIE4.TabIndex = 371
        Me.sprSchduleIE4.TabStripRatio = 0.6R
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchduleIE4.TextTipAppearance = TipAppearance5
        Me.sprSchduleIE4.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchduleIE4.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSchduleIE4_Sheet1
        '
        Me.sprSchduleIE4_Sheet1.Reset()
        Me.sprSchduleIE4_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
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
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprSchduleIE4_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE4_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Rows.Get(1).Height = 41.0!
        Me.sprSchduleIE4_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        CellType30.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        CellType30.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        CellType30.ItemData = New String() {"EDU", "MED"}
        CellType30.Items = New String() {"Education", "Medical"}
        Me.sprSchduleIE4_Sheet1.Columns.Get(0).CellType = CellType30
        Me.sprSchduleIE4_Sheet1.Columns.Get(0).Width = 177.0!
        Me.sprSchduleIE4_Sheet1.Columns.Get(1).CellType = CellType31
        Me.sprSchduleIE4_Sheet1.Columns.Get(1).Label = "Flat/Door/Block No."
        Me.sprSchduleIE4_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprSchduleIE4_Sheet1.Columns.Get(2).CellType = CellType32
        Me.sprSchduleIE4_Sheet1.Columns.Get(2).Label = "Name of Premises/Building/Village"
        Me.sprSchduleIE4_Sheet1.Columns.Get(2).Width = 174.0!
        Me.sprSchduleIE4_Sheet1.Columns.Get(3).CellType = CellType33
        Me.sprSchduleIE4_Sheet1.Columns.Get(3).Label = "Road/Street/Post Office"
        Me.sprSchduleIE4_Sheet1.Columns.Get(3).Width = 134.0!
        Me.sprSchduleIE4_Sheet1.Columns.Get(4).CellType = CellType34
        Me.sprSchduleIE4_Sheet1.Columns.Get(4).Label = "Area/locality"
        Me.sprSchduleIE4_Sheet1.Columns.Get(4).Width = 90.0!
        Me.sprSchduleIE4_Sheet1.Columns.Get(5).CellType = CellType35
        Me.sprSchduleIE4_Sheet1.Columns.Get(5).Label = "Town/City/District"
        Me.sprSchduleIE4_Sheet1.Columns.Get(5).Width = 122.0!
        CellType36.MaxLength = 6
        Me.sprSchduleIE4_Sheet1.Columns.Get(7).CellType = CellType36
        Me.sprSchduleIE4_Sheet1.Columns.Get(7).Label = "Pin code"
        CellType37.DecimalPlaces = 0
        CellType37.MaximumValue = 99999999999999
        CellType37.MinimumValue = -10000000000000
        Me.sprSchduleIE4_Sheet1.Columns.Get(8).CellType = CellType37
        Me.sprSchduleIE4_Sheet1.Columns.Get(8).Width = 111.0!
        CellType38.DecimalPlaces = 0
        CellType38.MaximumValue = 99999999999999
        CellType38.MinimumValue = -10000000000000
        Me.sprSchduleIE4_Sheet1.Columns.Get(9).CellType = CellType38
        Me.sprSchduleIE4_Sheet1.Columns.Get(9).Width = 91.0!
        CellType39.DecimalPlaces = 0
        CellType39.MaximumValue = 99999999999999
        CellType39.MinimumValue = -10000000000000
        Me.sprSchduleIE4_Sheet1.Columns.Get(10).CellType = CellType39
        Me.sprSchduleIE4_Sheet1.Columns.Get(10).Width = 108.0!
        Me.sprSchduleIE4_Sheet1.DefaultStyleName = "Text407"
        Me.sprSchduleIE4_Sheet1.Protect = False
        Me.sprSchduleIE4_Sheet1.RowHeader.Columns.Default.Resizable = True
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
        NamedStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle25.Parent = "DataAreaDefault"
        NamedStyle26.BackColor = System.Drawing.Color.White
        CellType40.MaxLength = 60
        NamedStyle26.CellType = CellType40
        NamedStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle26.Parent = "DataAreaDefault"
        CellType41.MaxLength = 60
        NamedStyle27.CellType = CellType41
        NamedStyle27.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle27.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        CellType42.DecimalPlaces = 0
        CellType42.DecimalSeparator = "."
        CellType42.MaximumValue = 999999999999.0R
        CellType42.MinimumValue = 0.0R
        CellType42.Separator = ","
        NamedStyle28.CellType = CellType42
        NamedStyle28.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle28.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSchduleIE3.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle25, NamedStyle26, NamedStyle27, NamedStyle28})
        Me.sprSchduleIE3.RetainSelectionBlock = False
        Me.sprSchduleIE3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchduleIE3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchduleIE3_Sheet1})
        Me.sprSchduleIE3.Size = New System.Drawing.Size(1274, 192)
        Me.sprSchduleIE3.TabIndex = 370
        Me.sprSchduleIE3.TabStripRatio = 0.6R
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchduleIE3.TextTipAppearance = TipAppearance6
        Me.sprSchduleIE3.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchduleIE3.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSchduleIE3_Sheet1
        '
        Me.sprSchduleIE3_Sheet1.Reset()
        Me.sprSchduleIE3_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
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
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprSchduleIE3_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE3_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Rows.Get(1).Height = 41.0!
        Me.sprSchduleIE3_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        CellType43.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        CellType43.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        CellType43.ItemData = New String() {"EDU", "MED"}
        CellType43.Items = New String() {"Education", "Medical"}
        Me.sprSchduleIE3_Sheet1.Columns.Get(0).CellType = CellType43
        Me.sprSchduleIE3_Sheet1.Columns.Get(0).Width = 177.0!
        Me.sprSchduleIE3_Sheet1.Columns.Get(1).CellType = CellType44
        Me.sprSchduleIE3_Sheet1.Columns.Get(1).Label = "Flat/Door/Block No."
        Me.sprSchduleIE3_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprSchduleIE3_Sheet1.Columns.Get(2).CellType = CellType45
        Me.sprSchduleIE3_Sheet1.Columns.Get(2).Label = "Name of Premises/Building/Village"
        Me.sprSchduleIE3_Sheet1.Columns.Get(2).Width = 174.0!
        Me.sprSchduleIE3_Sheet1.Columns.Get(3).CellType = CellType46
        Me.sprSchduleIE3_Sheet1.Columns.Get(3).Label = "Road/Street/Post Office"
        Me.sprSchduleIE3_Sheet1.Columns.Get(3).Width = 134.0!
        Me.sprSchduleIE3_Sheet1.Columns.Get(4).CellType = CellType47
        Me.sprSchduleIE3_Sheet1.Columns.Get(4).Label = "Area/locality"
        Me.sprSchduleIE3_Sheet1.Columns.Get(4).Width = 90.0!
        Me.sprSchduleIE3_Sheet1.Columns.Get(5).CellType = CellType48
        Me.sprSchduleIE3_Sheet1.Columns.Get(5).Label = "Town/City/District"
        Me.sprSchduleIE3_Sheet1.Columns.Get(5).Width = 122.0!
        CellType49.MaxLength = 6
        Me.sprSchduleIE3_Sheet1.Columns.Get(7).CellType = CellType49
        Me.sprSchduleIE3_Sheet1.Columns.Get(7).Label = "Pin code"
        CellType50.DecimalPlaces = 0
        CellType50.MaximumValue = 99999999999999
        CellType50.MinimumValue = -10000000000000
        Me.sprSchduleIE3_Sheet1.Columns.Get(8).CellType = CellType50
        Me.sprSchduleIE3_Sheet1.Columns.Get(8).Width = 111.0!
        CellType51.DecimalPlaces = 0
        CellType51.MaximumValue = 99999999999999
        CellType51.MinimumValue = -10000000000000
        Me.sprSchduleIE3_Sheet1.Columns.Get(9).CellType = CellType51
        Me.sprSchduleIE3_Sheet1.Columns.Get(9).Width = 94.0!
        CellType52.DecimalPlaces = 0
        CellType52.MaximumValue = 99999999999999
        CellType52.MinimumValue = -10000000000000
        Me.sprSchduleIE3_Sheet1.Columns.Get(10).CellType = CellType52
        Me.sprSchduleIE3_Sheet1.Columns.Get(10).Width = 91.0!
        CellType53.DecimalPlaces = 0
        CellType53.MaximumValue = 99999999999999
        CellType53.MinimumValue = -10000000000000
        Me.sprSchduleIE3_Sheet1.Columns.Get(11).CellType = CellType53
        Me.sprSchduleIE3_Sheet1.Columns.Get(11).Width = 108.0!
        Me.sprSchduleIE3_Sheet1.DefaultStyleName = "Text407"
        Me.sprSchduleIE3_Sheet1.Protect = False
        Me.sprSchduleIE3_Sheet1.RowHeader.Columns.Default.Resizable = True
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
        Me.Label716.Size = New System.Drawing.Size(1303, 42)
        Me.Label716.TabIndex = 369
        Me.Label716.Text = "Schedule IE-3  Income and Expenditure statement (applicable for assessees claimin" & _
            "g exemption under sections 10(23C)(iiiab) or 10(23C)(iiiac) (please fill up separ" & _
            "ate schedule for each institution)"
        '
        'cboIE2AnyIncomeTaxable
        '
        Me.cboIE2AnyIncomeTaxable.FormattingEnabled = True
        Me.cboIE2AnyIncomeTaxable.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIE2AnyIncomeTaxable.Location = New System.Drawing.Point(896, 308)
        Me.cboIE2AnyIncomeTaxable.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIE2AnyIncomeTaxable.Name = "cboIE2AnyIncomeTaxable"
        Me.cboIE2AnyIncomeTaxable.Size = New System.Drawing.Size(160, 28)
        Me.cboIE2AnyIncomeTaxable.TabIndex = 368
        '
        'txtIE2IncomeFromOS
        '
        Me.txtIE2IncomeFromOS.Location = New System.Drawing.Point(896, 437)
        Me.txtIE2IncomeFromOS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2IncomeFromOS.Name = "txtIE2IncomeFromOS"
        Me.txtIE2IncomeFromOS.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2IncomeFromOS.TabIndex = 367
        Me.txtIE2IncomeFromOS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label395
        '
        Me.Label395.AutoSize = True
        Me.Label395.Location = New System.Drawing.Point(87, 442)
        Me.Label395.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label395.Name = "Label395"
        Me.Label395.Size = New System.Drawing.Size(395, 20)
        Me.Label395.TabIndex = 366
        Me.Label395.Text = "Income from Other Source(Please fill Schedule OS)"
        '
        'txtIE2TotRcptVoluntaryContr
        '
        Me.txtIE2TotRcptVoluntaryContr.Location = New System.Drawing.Point(896, 214)
        Me.txtIE2TotRcptVoluntaryContr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2TotRcptVoluntaryContr.Name = "txtIE2TotRcptVoluntaryContr"
        Me.txtIE2TotRcptVoluntaryContr.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2TotRcptVoluntaryContr.TabIndex = 365
        Me.txtIE2TotRcptVoluntaryContr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIE2AppIncTwrdsObjInstn
        '
        Me.txtIE2AppIncTwrdsObjInstn.Location = New System.Drawing.Point(896, 244)
        Me.txtIE2AppIncTwrdsObjInstn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2AppIncTwrdsObjInstn.Name = "txtIE2AppIncTwrdsObjInstn"
        Me.txtIE2AppIncTwrdsObjInstn.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2AppIncTwrdsObjInstn.TabIndex = 364
        Me.txtIE2AppIncTwrdsObjInstn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIE2AccmltnOfInc
        '
        Me.txtIE2AccmltnOfInc.Location = New System.Drawing.Point(896, 274)
        Me.txtIE2AccmltnOfInc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2AccmltnOfInc.Name = "txtIE2AccmltnOfInc"
        Me.txtIE2AccmltnOfInc.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2AccmltnOfInc.TabIndex = 363
        Me.txtIE2AccmltnOfInc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIE2IncomeFromHP
        '
        Me.txtIE2IncomeFromHP.Location = New System.Drawing.Point(896, 338)
        Me.txtIE2IncomeFromHP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2IncomeFromHP.Name = "txtIE2IncomeFromHP"
        Me.txtIE2IncomeFromHP.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2IncomeFromHP.TabIndex = 362
        Me.txtIE2IncomeFromHP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIE2IncomeFromBP
        '
        Me.txtIE2IncomeFromBP.Location = New System.Drawing.Point(896, 372)
        Me.txtIE2IncomeFromBP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2IncomeFromBP.Name = "txtIE2IncomeFromBP"
        Me.txtIE2IncomeFromBP.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2IncomeFromBP.TabIndex = 361
        Me.txtIE2IncomeFromBP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIE2IncomeFromCG
        '
        Me.txtIE2IncomeFromCG.Location = New System.Drawing.Point(896, 402)
        Me.txtIE2IncomeFromCG.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2IncomeFromCG.Name = "txtIE2IncomeFromCG"
        Me.txtIE2IncomeFromCG.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2IncomeFromCG.TabIndex = 360
        Me.txtIE2IncomeFromCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotRcptVoluntaryContr
        '
        Me.txtTotRcptVoluntaryContr.Location = New System.Drawing.Point(896, 59)
        Me.txtTotRcptVoluntaryContr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotRcptVoluntaryContr.Name = "txtTotRcptVoluntaryContr"
        Me.txtTotRcptVoluntaryContr.Size = New System.Drawing.Size(159, 26)
        Me.txtTotRcptVoluntaryContr.TabIndex = 359
        Me.txtTotRcptVoluntaryContr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAppIncTwrdsObjInstn
        '
        Me.txtAppIncTwrdsObjInstn.Location = New System.Drawing.Point(896, 94)
        Me.txtAppIncTwrdsObjInstn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAppIncTwrdsObjInstn.Name = "txtAppIncTwrdsObjInstn"
        Me.txtAppIncTwrdsObjInstn.Size = New System.Drawing.Size(159, 26)
        Me.txtAppIncTwrdsObjInstn.TabIndex = 358
        Me.txtAppIncTwrdsObjInstn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    End Sub

End Class
