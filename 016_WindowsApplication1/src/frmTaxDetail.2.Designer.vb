Partial Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaxDetail))
        Dim TipAppearance19 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TipAppearance20 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance21 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance22 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.btnArrears3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArrears3.ForeColor = System.Drawing.Color.Indigo
        Me.btnArrears3.Location = New System.Drawing.Point(445, 233)
        Me.btnArrears3.Margin = New System.Windows.Forms.Padding(4)
        Me.btnArrears3.Name = "btnArrears3"
        Me.btnArrears3.Size = New System.Drawing.Size(35, 31)
        Me.btnArrears3.TabIndex = 41
        Me.btnArrears3.UseVisualStyleBackColor = True
        '
        'btnArrears1
        '
        Me.btnArrears1.BackgroundImage = CType(resources.GetObject("btnArrears1.BackgroundImage"), System.Drawing.Image)
        Me.btnArrears1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnArrears1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnArrears1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArrears1.ForeColor = System.Drawing.Color.Indigo
        Me.btnArrears1.Location = New System.Drawing.Point(348, 233)
        Me.btnArrears1.Margin = New System.Windows.Forms.Padding(4)
        Me.btnArrears1.Name = "btnArrears1"
        Me.btnArrears1.Size = New System.Drawing.Size(35, 31)
        Me.btnArrears1.TabIndex = 39
        Me.btnArrears1.UseVisualStyleBackColor = True
        '
        'btnArrears2
        '
        Me.btnArrears2.BackgroundImage = CType(resources.GetObject("btnArrears2.BackgroundImage"), System.Drawing.Image)
        Me.btnArrears2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnArrears2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnArrears2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArrears2.ForeColor = System.Drawing.Color.Indigo
        Me.btnArrears2.Location = New System.Drawing.Point(396, 233)
        Me.btnArrears2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnArrears2.Name = "btnArrears2"
        Me.btnArrears2.Size = New System.Drawing.Size(35, 31)
        Me.btnArrears2.TabIndex = 40
        Me.btnArrears2.UseVisualStyleBackColor = True
        '
        'btnUn3
        '
        Me.btnUn3.BackgroundImage = CType(resources.GetObject("btnUn3.BackgroundImage"), System.Drawing.Image)
        Me.btnUn3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUn3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUn3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUn3.ForeColor = System.Drawing.Color.Indigo
        Me.btnUn3.Location = New System.Drawing.Point(445, 194)
        Me.btnUn3.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUn3.Name = "btnUn3"
        Me.btnUn3.Size = New System.Drawing.Size(35, 31)
        Me.btnUn3.TabIndex = 38
        Me.btnUn3.UseVisualStyleBackColor = True
        '
        'btnUn1
        '
        Me.btnUn1.BackgroundImage = CType(resources.GetObject("btnUn1.BackgroundImage"), System.Drawing.Image)
        Me.btnUn1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUn1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUn1.ForeColor = System.Drawing.Color.Indigo
        Me.btnUn1.Location = New System.Drawing.Point(348, 194)
        Me.btnUn1.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUn1.Name = "btnUn1"
        Me.btnUn1.Size = New System.Drawing.Size(35, 31)
        Me.btnUn1.TabIndex = 36
        Me.btnUn1.UseVisualStyleBackColor = True
        '
        'btnUn2
        '
        Me.btnUn2.BackgroundImage = CType(resources.GetObject("btnUn2.BackgroundImage"), System.Drawing.Image)
        Me.btnUn2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUn2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUn2.ForeColor = System.Drawing.Color.Indigo
        Me.btnUn2.Location = New System.Drawing.Point(396, 194)
        Me.btnUn2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUn2.Name = "btnUn2"
        Me.btnUn2.Size = New System.Drawing.Size(35, 31)
        Me.btnUn2.TabIndex = 37
        Me.btnUn2.UseVisualStyleBackColor = True
        '
        'btnSetoffB3
        '
        Me.btnSetoffB3.BackgroundImage = CType(resources.GetObject("btnSetoffB3.BackgroundImage"), System.Drawing.Image)
        Me.btnSetoffB3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSetoffB3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSetoffB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetoffB3.ForeColor = System.Drawing.Color.Indigo
        Me.btnSetoffB3.Location = New System.Drawing.Point(445, 155)
        Me.btnSetoffB3.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetoffB3.Name = "btnSetoffB3"
        Me.btnSetoffB3.Size = New System.Drawing.Size(35, 31)
        Me.btnSetoffB3.TabIndex = 35
        Me.btnSetoffB3.UseVisualStyleBackColor = True
        '
        'btnSetoffB2
        '
        Me.btnSetoffB2.BackgroundImage = CType(resources.GetObject("btnSetoffB2.BackgroundImage"), System.Drawing.Image)
        Me.btnSetoffB2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSetoffB2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSetoffB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetoffB2.ForeColor = System.Drawing.Color.Indigo
        Me.btnSetoffB2.Location = New System.Drawing.Point(396, 155)
        Me.btnSetoffB2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetoffB2.Name = "btnSetoffB2"
        Me.btnSetoffB2.Size = New System.Drawing.Size(35, 31)
        Me.btnSetoffB2.TabIndex = 34
        Me.btnSetoffB2.UseVisualStyleBackColor = True
        '
        'btnSetoff3
        '
        Me.btnSetoff3.BackgroundImage = CType(resources.GetObject("btnSetoff3.BackgroundImage"), System.Drawing.Image)
        Me.btnSetoff3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSetoff3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSetoff3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetoff3.ForeColor = System.Drawing.Color.Indigo
        Me.btnSetoff3.Location = New System.Drawing.Point(445, 118)
        Me.btnSetoff3.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetoff3.Name = "btnSetoff3"
        Me.btnSetoff3.Size = New System.Drawing.Size(35, 31)
        Me.btnSetoff3.TabIndex = 32
        Me.btnSetoff3.UseVisualStyleBackColor = True
        '
        'btnSetoff1
        '
        Me.btnSetoff1.BackgroundImage = CType(resources.GetObject("btnSetoff1.BackgroundImage"), System.Drawing.Image)
        Me.btnSetoff1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSetoff1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSetoff1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetoff1.ForeColor = System.Drawing.Color.Indigo
        Me.btnSetoff1.Location = New System.Drawing.Point(348, 118)
        Me.btnSetoff1.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetoff1.Name = "btnSetoff1"
        Me.btnSetoff1.Size = New System.Drawing.Size(35, 31)
        Me.btnSetoff1.TabIndex = 30
        Me.btnSetoff1.UseVisualStyleBackColor = True
        '
        'btnSetoff2
        '
        Me.btnSetoff2.BackgroundImage = CType(resources.GetObject("btnSetoff2.BackgroundImage"), System.Drawing.Image)
        Me.btnSetoff2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSetoff2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSetoff2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetoff2.ForeColor = System.Drawing.Color.Indigo
        Me.btnSetoff2.Location = New System.Drawing.Point(396, 118)
        Me.btnSetoff2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetoff2.Name = "btnSetoff2"
        Me.btnSetoff2.Size = New System.Drawing.Size(35, 31)
        Me.btnSetoff2.TabIndex = 31
        Me.btnSetoff2.UseVisualStyleBackColor = True
        '
        'btnPartner3
        '
        Me.btnPartner3.BackgroundImage = CType(resources.GetObject("btnPartner3.BackgroundImage"), System.Drawing.Image)
        Me.btnPartner3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPartner3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPartner3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPartner3.ForeColor = System.Drawing.Color.Indigo
        Me.btnPartner3.Location = New System.Drawing.Point(445, 80)
        Me.btnPartner3.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPartner3.Name = "btnPartner3"
        Me.btnPartner3.Size = New System.Drawing.Size(35, 31)
        Me.btnPartner3.TabIndex = 29
        Me.btnPartner3.UseVisualStyleBackColor = True
        '
        'btnPartner1
        '
        Me.btnPartner1.BackgroundImage = CType(resources.GetObject("btnPartner1.BackgroundImage"), System.Drawing.Image)
        Me.btnPartner1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPartner1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPartner1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPartner1.ForeColor = System.Drawing.Color.Indigo
        Me.btnPartner1.Location = New System.Drawing.Point(348, 80)
        Me.btnPartner1.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPartner1.Name = "btnPartner1"
        Me.btnPartner1.Size = New System.Drawing.Size(35, 31)
        Me.btnPartner1.TabIndex = 27
        Me.btnPartner1.UseVisualStyleBackColor = True
        '
        'btnPartner2
        '
        Me.btnPartner2.BackgroundImage = CType(resources.GetObject("btnPartner2.BackgroundImage"), System.Drawing.Image)
        Me.btnPartner2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPartner2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPartner2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPartner2.ForeColor = System.Drawing.Color.Indigo
        Me.btnPartner2.Location = New System.Drawing.Point(396, 80)
        Me.btnPartner2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPartner2.Name = "btnPartner2"
        Me.btnPartner2.Size = New System.Drawing.Size(35, 31)
        Me.btnPartner2.TabIndex = 28
        Me.btnPartner2.UseVisualStyleBackColor = True
        '
        'btnStatementOfIncomeExport
        '
        Me.btnStatementOfIncomeExport.BackgroundImage = CType(resources.GetObject("btnStatementOfIncomeExport.BackgroundImage"), System.Drawing.Image)
        Me.btnStatementOfIncomeExport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStatementOfIncomeExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnStatementOfIncomeExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStatementOfIncomeExport.ForeColor = System.Drawing.Color.Indigo
        Me.btnStatementOfIncomeExport.Location = New System.Drawing.Point(445, 43)
        Me.btnStatementOfIncomeExport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnStatementOfIncomeExport.Name = "btnStatementOfIncomeExport"
        Me.btnStatementOfIncomeExport.Size = New System.Drawing.Size(35, 31)
        Me.btnStatementOfIncomeExport.TabIndex = 25
        Me.btnStatementOfIncomeExport.UseVisualStyleBackColor = True
        '
        'btnStatementOfIncome
        '
        Me.btnStatementOfIncome.BackgroundImage = CType(resources.GetObject("btnStatementOfIncome.BackgroundImage"), System.Drawing.Image)
        Me.btnStatementOfIncome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStatementOfIncome.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnStatementOfIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStatementOfIncome.ForeColor = System.Drawing.Color.Indigo
        Me.btnStatementOfIncome.Location = New System.Drawing.Point(348, 43)
        Me.btnStatementOfIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.btnStatementOfIncome.Name = "btnStatementOfIncome"
        Me.btnStatementOfIncome.Size = New System.Drawing.Size(35, 31)
        Me.btnStatementOfIncome.TabIndex = 23
        Me.btnStatementOfIncome.UseVisualStyleBackColor = True
        '
        'btnStatementOfIncomePrint
        '
        Me.btnStatementOfIncomePrint.BackgroundImage = CType(resources.GetObject("btnStatementOfIncomePrint.BackgroundImage"), System.Drawing.Image)
        Me.btnStatementOfIncomePrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStatementOfIncomePrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnStatementOfIncomePrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStatementOfIncomePrint.ForeColor = System.Drawing.Color.Indigo
        Me.btnStatementOfIncomePrint.Location = New System.Drawing.Point(396, 43)
        Me.btnStatementOfIncomePrint.Margin = New System.Windows.Forms.Padding(4)
        Me.btnStatementOfIncomePrint.Name = "btnStatementOfIncomePrint"
        Me.btnStatementOfIncomePrint.Size = New System.Drawing.Size(35, 31)
        Me.btnStatementOfIncomePrint.TabIndex = 24
        Me.btnStatementOfIncomePrint.UseVisualStyleBackColor = True
        '
        'sprPrintConsole
        '
        Me.sprPrintConsole.About = "3.0.2004.2005"
        Me.sprPrintConsole.AccessibleDescription = "sprPrintConsole, Sheet1, Row 0, Column 0, True"
        Me.sprPrintConsole.BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sprPrintConsole.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.sprPrintConsole.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPrintConsole.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprPrintConsole.Location = New System.Drawing.Point(44, 39)
        Me.sprPrintConsole.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPrintConsole.Name = "sprPrintConsole"
        Me.sprPrintConsole.RetainSelectionBlock = False
        Me.sprPrintConsole.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPrintConsole.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPrintConsole_Sheet1})
        Me.sprPrintConsole.Size = New System.Drawing.Size(296, 409)
        Me.sprPrintConsole.TabIndex = 1
        TipAppearance19.BackColor = System.Drawing.SystemColors.Info
        TipAppearance19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance19.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPrintConsole.TextTipAppearance = TipAppearance19
        Me.sprPrintConsole.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'sprPrintConsole_Sheet1
        '
        Me.sprPrintConsole_Sheet1.Reset()
        Me.sprPrintConsole_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprPrintConsole_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPrintConsole_Sheet1.ColumnCount = 2
        Me.sprPrintConsole_Sheet1.RowCount = 11
        Me.sprPrintConsole_Sheet1.Cells.Get(0, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprPrintConsole_Sheet1.Cells.Get(0, 1).Value = "Statement of Income"
        Me.sprPrintConsole_Sheet1.Cells.Get(1, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Cells.Get(1, 1).Value = "Partner's Details Sheet"
        Me.sprPrintConsole_Sheet1.Cells.Get(2, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Cells.Get(2, 1).Value = "Set Off Current Losses"
        Me.sprPrintConsole_Sheet1.Cells.Get(3, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Cells.Get(3, 1).Value = "Set off Brought Forward Losses"
        Me.sprPrintConsole_Sheet1.Cells.Get(4, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Cells.Get(4, 1).Value = "Unabsorbed Losses to be C/F"
        Me.sprPrintConsole_Sheet1.Cells.Get(5, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Cells.Get(5, 1).Value = "Arrears Worksheet"
        Me.sprPrintConsole_Sheet1.Cells.Get(6, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(6, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPrintConsole_Sheet1.Cells.Get(6, 1).Value = "Compensation Worksheet"
        Me.sprPrintConsole_Sheet1.Cells.Get(6, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(7, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(7, 1).Value = "Capital Gain Worksheet"
        Me.sprPrintConsole_Sheet1.Cells.Get(7, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(8, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(8, 1).Value = "MAT Details"
        Me.sprPrintConsole_Sheet1.Cells.Get(8, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(9, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(9, 1).Value = "MAT Credit Details u/s 115JAA"
        Me.sprPrintConsole_Sheet1.Cells.Get(9, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(10, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(10, 1).Value = "Depreciation Details"
        Me.sprPrintConsole_Sheet1.ColumnHeader.Visible = False
        CheckBoxCellType1.Picture.True = CType(resources.GetObject("resource.True"), System.Drawing.Image)
        Me.sprPrintConsole_Sheet1.Columns.Get(0).CellType = CheckBoxCellType1
        Me.sprPrintConsole_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPrintConsole_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Columns.Get(0).Width = 35.0!
        Me.sprPrintConsole_Sheet1.Columns.Get(1).Locked = True
        Me.sprPrintConsole_Sheet1.Columns.Get(1).Width = 193.0!
        Me.sprPrintConsole_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprPrintConsole_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Transparent)
        Me.sprPrintConsole_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprPrintConsole_Sheet1.RowHeader.Visible = False
        Me.sprPrintConsole_Sheet1.Rows.Get(0).Height = 31.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Rows.Get(1).Height = 31.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Rows.Get(2).Height = 31.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Rows.Get(3).Height = 31.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Rows.Get(4).Height = 31.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Rows.Get(5).Height = 31.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Rows.Get(6).Height = 31.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(7).Height = 31.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(8).Height = 31.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(9).Height = 31.0!
        Me.sprPrintConsole_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Transparent)
        Me.sprPrintConsole_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'picSI
        '
        Me.picSI.BackgroundImage = My.Resources.Resources.TaxProAIR
        Me.picSI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSI.Location = New System.Drawing.Point(611, 486)
        Me.picSI.Margin = New System.Windows.Forms.Padding(4)
        Me.picSI.Name = "picSI"
        Me.picSI.Size = New System.Drawing.Size(30, 24)
        Me.picSI.TabIndex = 0
        Me.picSI.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSI, "Enter Enclosure details to show in statement of income")
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnPt7)
        Me.GroupBox3.Controls.Add(Me.btnITRU)
        Me.GroupBox3.Controls.Add(Me.btnTaxCredit)
        Me.GroupBox3.Controls.Add(Me.txtTaxCredit)
        Me.GroupBox3.Controls.Add(Me.lblTaxCredit)
        Me.GroupBox3.Controls.Add(Me.lblITR)
        Me.GroupBox3.Controls.Add(Me.btnPt6)
        Me.GroupBox3.Controls.Add(Me.btnAOPBOI)
        Me.GroupBox3.Controls.Add(Me.btnPt5)
        Me.GroupBox3.Controls.Add(Me.btnPt4)
        Me.GroupBox3.Controls.Add(Me.btnPt3)
        Me.GroupBox3.Controls.Add(Me.btnPt2)
        Me.GroupBox3.Controls.Add(Me.btnPt1)
        Me.GroupBox3.Controls.Add(Me.btnForm10E)
        Me.GroupBox3.Controls.Add(Me.btnForm16)
        Me.GroupBox3.Controls.Add(Me.btnChallan281)
        Me.GroupBox3.Controls.Add(Me.btnChallan280)
        Me.GroupBox3.Controls.Add(Me.btnReturnOfIncome)
        Me.GroupBox3.Controls.Add(Me.cboReturn)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox3.Location = New System.Drawing.Point(9, 23)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(212, 395)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Return / Challan "
        '
        'btnPt7
        '
        Me.btnPt7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPt7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPt7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPt7.ForeColor = System.Drawing.Color.Indigo
        Me.btnPt7.Location = New System.Drawing.Point(181, 280)
        Me.btnPt7.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPt7.Name = "btnPt7"
        Me.btnPt7.Size = New System.Drawing.Size(25, 28)
        Me.btnPt7.TabIndex = 96
        Me.btnPt7.Text = "7"
        Me.btnPt7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPt7.UseVisualStyleBackColor = True
        Me.btnPt7.Visible = False
        '
        'btnITRU
        '
        Me.btnITRU.BackColor = System.Drawing.SystemColors.Control
        Me.btnITRU.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnITRU.Enabled = False
        Me.btnITRU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnITRU.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnITRU.ForeColor = System.Drawing.Color.Indigo
        Me.btnITRU.Location = New System.Drawing.Point(10, 166)
        Me.btnITRU.Margin = New System.Windows.Forms.Padding(4)
        Me.btnITRU.Name = "btnITRU"
        Me.btnITRU.Size = New System.Drawing.Size(165, 33)
        Me.btnITRU.TabIndex = 95
        Me.btnITRU.Text = "&ITR-U"
        Me.ToolTip1.SetToolTip(Me.btnITRU, "Click here to Fill ITR-U details after that select ITR-U from list and " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "click on Return of Inco" & _
        "me button to generate XML/Json to Submit DIT.")
        Me.btnITRU.UseVisualStyleBackColor = False
        '
        'btnTaxCredit
        '
        Me.btnTaxCredit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTaxCredit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTaxCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnTaxCredit.Location = New System.Drawing.Point(165, 358)
        Me.btnTaxCredit.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTaxCredit.Name = "btnTaxCredit"
        Me.btnTaxCredit.Size = New System.Drawing.Size(45, 28)
        Me.btnTaxCredit.TabIndex = 94
        Me.btnTaxCredit.Text = ">>"
        Me.ToolTip1.SetToolTip(Me.btnTaxCredit, "Tax Credit Details")
        Me.btnTaxCredit.UseVisualStyleBackColor = True
        '
        'txtTaxCredit
        '
        Me.txtTaxCredit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxCredit.Location = New System.Drawing.Point(15, 360)
        Me.txtTaxCredit.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxCredit.Name = "txtTaxCredit"
        Me.txtTaxCredit.Size = New System.Drawing.Size(143, 23)
        Me.txtTaxCredit.TabIndex = 32
        Me.txtTaxCredit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTaxCredit
        '
        Me.lblTaxCredit.AutoSize = True
        Me.lblTaxCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxCredit.Location = New System.Drawing.Point(15, 331)
        Me.lblTaxCredit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTaxCredit.Name = "lblTaxCredit"
        Me.lblTaxCredit.Size = New System.Drawing.Size(162, 20)
        Me.lblTaxCredit.TabIndex = 5
        Me.lblTaxCredit.Text = "Tax Credit Allowable"
        '
        'lblITR
        '
        Me.lblITR.AutoSize = True
        Me.lblITR.Location = New System.Drawing.Point(116, 25)
        Me.lblITR.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblITR.Name = "lblITR"
        Me.lblITR.Size = New System.Drawing.Size(66, 17)
        Me.lblITR.TabIndex = 35
        Me.lblITR.Text = "Label49"
        Me.ToolTip1.SetToolTip(Me.lblITR, "ITR saved in Assessee Index.")
        '
        'btnPt6
        '
        Me.btnPt6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPt6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPt6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPt6.ForeColor = System.Drawing.Color.Indigo
        Me.btnPt6.Location = New System.Drawing.Point(179, 240)
        Me.btnPt6.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPt6.Name = "btnPt6"
        Me.btnPt6.Size = New System.Drawing.Size(25, 28)
        Me.btnPt6.TabIndex = 34
        Me.btnPt6.Text = "6"
        Me.btnPt6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPt6.UseVisualStyleBackColor = True
        Me.btnPt6.Visible = False
        '
        'btnAOPBOI
        '
        Me.btnAOPBOI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAOPBOI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAOPBOI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnAOPBOI.ForeColor = System.Drawing.Color.Indigo
        Me.btnAOPBOI.Location = New System.Drawing.Point(10, 276)
        Me.btnAOPBOI.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAOPBOI.Name = "btnAOPBOI"
        Me.btnAOPBOI.Size = New System.Drawing.Size(165, 33)
        Me.btnAOPBOI.TabIndex = 93
        Me.btnAOPBOI.Text = "&AOP / BOI "
        Me.ToolTip1.SetToolTip(Me.btnAOPBOI, "AOP / BOI Cofiguration")
        Me.btnAOPBOI.UseVisualStyleBackColor = True
        Me.btnAOPBOI.Visible = False
        '
        'btnPt5
        '
        Me.btnPt5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPt5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPt5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPt5.ForeColor = System.Drawing.Color.Indigo
        Me.btnPt5.Location = New System.Drawing.Point(179, 206)
        Me.btnPt5.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPt5.Name = "btnPt5"
        Me.btnPt5.Size = New System.Drawing.Size(25, 28)
        Me.btnPt5.TabIndex = 33
        Me.btnPt5.Text = "5"
        Me.btnPt5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPt5.UseVisualStyleBackColor = True
        Me.btnPt5.Visible = False
        '
        'btnPt4
        '
        Me.btnPt4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPt4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPt4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPt4.ForeColor = System.Drawing.Color.Indigo
        Me.btnPt4.Location = New System.Drawing.Point(179, 169)
        Me.btnPt4.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPt4.Name = "btnPt4"
        Me.btnPt4.Size = New System.Drawing.Size(25, 28)
        Me.btnPt4.TabIndex = 32
        Me.btnPt4.Text = "4"
        Me.btnPt4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPt4.UseVisualStyleBackColor = True
        Me.btnPt4.Visible = False
        '
        'btnPt3
        '
        Me.btnPt3.BackColor = System.Drawing.SystemColors.Control
        Me.btnPt3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPt3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPt3.ForeColor = System.Drawing.Color.Indigo
        Me.btnPt3.Location = New System.Drawing.Point(179, 132)
        Me.btnPt3.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPt3.Name = "btnPt3"
        Me.btnPt3.Size = New System.Drawing.Size(25, 28)
        Me.btnPt3.TabIndex = 31
        Me.btnPt3.Text = "3"
        Me.btnPt3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPt3.UseVisualStyleBackColor = False
        Me.btnPt3.Visible = False
        '
        'btnPt2
        '
        Me.btnPt2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPt2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPt2.ForeColor = System.Drawing.Color.Indigo
        Me.btnPt2.Location = New System.Drawing.Point(179, 95)
        Me.btnPt2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPt2.Name = "btnPt2"
        Me.btnPt2.Size = New System.Drawing.Size(25, 28)
        Me.btnPt2.TabIndex = 30
        Me.btnPt2.Text = "2"
        Me.btnPt2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPt2.UseVisualStyleBackColor = True
        Me.btnPt2.Visible = False
        '
        'btnPt1
        '
        Me.btnPt1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPt1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPt1.ForeColor = System.Drawing.Color.Indigo
        Me.btnPt1.Location = New System.Drawing.Point(179, 58)
        Me.btnPt1.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPt1.Name = "btnPt1"
        Me.btnPt1.Size = New System.Drawing.Size(25, 28)
        Me.btnPt1.TabIndex = 29
        Me.btnPt1.Text = "1"
        Me.btnPt1.UseVisualStyleBackColor = True
        Me.btnPt1.Visible = False
        '
        'btnForm10E
        '
        Me.btnForm10E.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnForm10E.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForm10E.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnForm10E.ForeColor = System.Drawing.Color.Indigo
        Me.btnForm10E.Location = New System.Drawing.Point(10, 239)
        Me.btnForm10E.Margin = New System.Windows.Forms.Padding(4)
        Me.btnForm10E.Name = "btnForm10E"
        Me.btnForm10E.Size = New System.Drawing.Size(165, 33)
        Me.btnForm10E.TabIndex = 12
        Me.btnForm10E.Text = "&Form 10E"
        Me.btnForm10E.UseVisualStyleBackColor = True
        Me.btnForm10E.Visible = False
        '
        'btnForm16
        '
        Me.btnForm16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnForm16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForm16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnForm16.ForeColor = System.Drawing.Color.Indigo
        Me.btnForm16.Location = New System.Drawing.Point(10, 202)
        Me.btnForm16.Margin = New System.Windows.Forms.Padding(4)
        Me.btnForm16.Name = "btnForm16"
        Me.btnForm16.Size = New System.Drawing.Size(165, 33)
        Me.btnForm16.TabIndex = 11
        Me.btnForm16.Text = "F&orm 16"
        Me.btnForm16.UseVisualStyleBackColor = True
        Me.btnForm16.Visible = False
        '
        'btnChallan281
        '
        Me.btnChallan281.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnChallan281.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChallan281.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChallan281.ForeColor = System.Drawing.Color.Indigo
        Me.btnChallan281.Location = New System.Drawing.Point(10, 129)
        Me.btnChallan281.Margin = New System.Windows.Forms.Padding(4)
        Me.btnChallan281.Name = "btnChallan281"
        Me.btnChallan281.Size = New System.Drawing.Size(165, 33)
        Me.btnChallan281.TabIndex = 10
        Me.btnChallan281.Text = "C&hallan 281"
        Me.btnChallan281.UseVisualStyleBackColor = True
        '
        'btnChallan280
        '
        Me.btnChallan280.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnChallan280.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChallan280.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChallan280.ForeColor = System.Drawing.Color.Indigo
        Me.btnChallan280.Location = New System.Drawing.Point(10, 92)
        Me.btnChallan280.Margin = New System.Windows.Forms.Padding(4)
        Me.btnChallan280.Name = "btnChallan280"
        Me.btnChallan280.Size = New System.Drawing.Size(165, 33)
        Me.btnChallan280.TabIndex = 9
        Me.btnChallan280.Text = "&Challan 280"
        Me.btnChallan280.UseVisualStyleBackColor = True
        '
        'btnReturnOfIncome
        '
        Me.btnReturnOfIncome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnReturnOfIncome.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReturnOfIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReturnOfIncome.ForeColor = System.Drawing.Color.Indigo
        Me.btnReturnOfIncome.Location = New System.Drawing.Point(10, 55)
        Me.btnReturnOfIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.btnReturnOfIncome.Name = "btnReturnOfIncome"
        Me.btnReturnOfIncome.Size = New System.Drawing.Size(165, 33)
        Me.btnReturnOfIncome.TabIndex = 8
        Me.btnReturnOfIncome.Text = "&Return of Income"
        Me.ToolTip1.SetToolTip(Me.btnReturnOfIncome, "Open Selected ITR Return")
        Me.btnReturnOfIncome.UseVisualStyleBackColor = True
        '
        'cboReturn
        '
        Me.cboReturn.FormattingEnabled = True
        Me.cboReturn.Location = New System.Drawing.Point(8, 21)
        Me.cboReturn.Margin = New System.Windows.Forms.Padding(4)
        Me.cboReturn.Name = "cboReturn"
        Me.cboReturn.Size = New System.Drawing.Size(101, 25)
        Me.cboReturn.TabIndex = 4
        '
        'picEmail
        '
        Me.picEmail.BackgroundImage = My.Resources.Resources.Mail
        Me.picEmail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picEmail.Location = New System.Drawing.Point(647, 486)
        Me.picEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.picEmail.Name = "picEmail"
        Me.picEmail.Size = New System.Drawing.Size(30, 24)
        Me.picEmail.TabIndex = 94
        Me.picEmail.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picEmail, "e-Mail Statement of Income")
        '
        'grbLTCG
        '
        Me.grbLTCG.Controls.Add(Me.Label22)
        Me.grbLTCG.Controls.Add(Me.sprLTCG)
        Me.grbLTCG.Location = New System.Drawing.Point(1282, 240)
        Me.grbLTCG.Margin = New System.Windows.Forms.Padding(4)
        Me.grbLTCG.Name = "grbLTCG"
        Me.grbLTCG.Padding = New System.Windows.Forms.Padding(4)
        Me.grbLTCG.Size = New System.Drawing.Size(57, 55)
        Me.grbLTCG.TabIndex = 10
        Me.grbLTCG.TabStop = False
        Me.grbLTCG.Text = "LTCG Tax Details "
        Me.grbLTCG.Visible = False
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Maroon
        Me.Label22.Location = New System.Drawing.Point(12, 145)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(627, 32)
        Me.Label22.TabIndex = 36
        Me.Label22.Text = "From AY 2019-20 On Sale of Listed Securities Taxable amount is after exemption of " & _
    "1 Lakhs u/s 112A"
        '
        'sprLTCG
        '
        Me.sprLTCG.About = "3.0.2004.2005"
        Me.sprLTCG.AccessibleDescription = "sprLTCG, Sheet1, Row 0, Column 0, On Sale of without indexation"
        Me.sprLTCG.BackColor = System.Drawing.Color.Transparent
        Me.sprLTCG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprLTCG.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprLTCG.Location = New System.Drawing.Point(15, 26)
        Me.sprLTCG.Margin = New System.Windows.Forms.Padding(4)
        Me.sprLTCG.Name = "sprLTCG"
        Me.sprLTCG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprLTCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprLTCG_Sheet1})
        Me.sprLTCG.Size = New System.Drawing.Size(595, 108)
        Me.sprLTCG.TabIndex = 8
        TipAppearance20.BackColor = System.Drawing.SystemColors.Info
        TipAppearance20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance20.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprLTCG.TextTipAppearance = TipAppearance20
        Me.sprLTCG.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprLTCG.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprLTCG_Sheet1
        '
        Me.sprLTCG_Sheet1.Reset()
        Me.sprLTCG_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprLTCG_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprLTCG_Sheet1.ColumnCount = 4
        Me.sprLTCG_Sheet1.RowCount = 3
        Me.sprLTCG_Sheet1.Cells.Get(0, 0).Value = "On Sale of without indexation"
        Me.sprLTCG_Sheet1.Cells.Get(0, 2).Formula = "RC[-1]*(10/100)"
        Me.sprLTCG_Sheet1.Cells.Get(0, 2).Value = 0.0R
        Me.sprLTCG_Sheet1.Cells.Get(0, 3).ParseFormatString = "P"
        Me.sprLTCG_Sheet1.Cells.Get(0, 3).Value = 0.1R
        Me.sprLTCG_Sheet1.Cells.Get(1, 0).Value = "On Sale of Other Assets"
        Me.sprLTCG_Sheet1.Cells.Get(1, 2).Formula = "RC[-1]*(20/100)"
        Me.sprLTCG_Sheet1.Cells.Get(1, 2).Value = 0.0R
        Me.sprLTCG_Sheet1.Cells.Get(1, 3).ParseFormatString = "P"
        Me.sprLTCG_Sheet1.Cells.Get(1, 3).Value = 0.2R
        Me.sprLTCG_Sheet1.Cells.Get(2, 0).Value = "On Sale of Listed Securities"
        Me.sprLTCG_Sheet1.Cells.Get(2, 2).Formula = "RC[-1]*(10/100)"
        Me.sprLTCG_Sheet1.Cells.Get(2, 2).Value = 0.0R
        Me.sprLTCG_Sheet1.Cells.Get(2, 3).ParseFormatString = "P"
        Me.sprLTCG_Sheet1.Cells.Get(2, 3).Value = 0.1R
        Me.sprLTCG_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprLTCG_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Taxable LTCG"
        Me.sprLTCG_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Tax"
        Me.sprLTCG_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Rate"
        Me.sprLTCG_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprLTCG_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprLTCG_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprLTCG_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprLTCG_Sheet1.Columns.Get(0).Label = " "
        Me.sprLTCG_Sheet1.Columns.Get(0).Locked = True
        Me.sprLTCG_Sheet1.Columns.Get(0).Width = 190.0!
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -99999999999999.0R
        Me.sprLTCG_Sheet1.Columns.Get(1).CellType = NumberCellType14
        Me.sprLTCG_Sheet1.Columns.Get(1).Label = "Taxable LTCG"
        Me.sprLTCG_Sheet1.Columns.Get(1).Locked = True
        Me.sprLTCG_Sheet1.Columns.Get(1).Width = 99.0!
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -99999999999999.0R
        Me.sprLTCG_Sheet1.Columns.Get(2).CellType = NumberCellType15
        Me.sprLTCG_Sheet1.Columns.Get(2).Label = "Tax"
        Me.sprLTCG_Sheet1.Columns.Get(2).Locked = True
        Me.sprLTCG_Sheet1.Columns.Get(2).Width = 93.0!
        Me.sprLTCG_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Transparent
        Me.sprLTCG_Sheet1.Columns.Get(3).Label = "Rate"
        Me.sprLTCG_Sheet1.Columns.Get(3).Locked = True
        Me.sprLTCG_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprLTCG_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprLTCG_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprLTCG_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprLTCG_Sheet1.RowHeader.Visible = False
        Me.sprLTCG_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprLTCG_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprLTCG_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbSA
        '
        Me.grbSA.BackColor = System.Drawing.Color.Transparent
        Me.grbSA.Controls.Add(Me.btnSAFillFromChallan)
        Me.grbSA.Controls.Add(Me.sprSATax)
        Me.grbSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbSA.Location = New System.Drawing.Point(1052, 630)
        Me.grbSA.Margin = New System.Windows.Forms.Padding(4)
        Me.grbSA.Name = "grbSA"
        Me.grbSA.Padding = New System.Windows.Forms.Padding(4)
        Me.grbSA.Size = New System.Drawing.Size(314, 111)
        Me.grbSA.TabIndex = 9
        Me.grbSA.TabStop = False
        Me.grbSA.Text = "Self Assessment Tax"
        Me.grbSA.Visible = False
        '
        'btnSAFillFromChallan
        '
        Me.btnSAFillFromChallan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSAFillFromChallan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSAFillFromChallan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSAFillFromChallan.Location = New System.Drawing.Point(240, 9)
        Me.btnSAFillFromChallan.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSAFillFromChallan.Name = "btnSAFillFromChallan"
        Me.btnSAFillFromChallan.Size = New System.Drawing.Size(221, 26)
        Me.btnSAFillFromChallan.TabIndex = 103
        Me.btnSAFillFromChallan.Text = "&Fill From Challan"
        Me.btnSAFillFromChallan.UseVisualStyleBackColor = True
        '
        'sprSATax
        '
        Me.sprSATax.About = "3.0.2004.2005"
        Me.sprSATax.AccessibleDescription = "sprSATax, Sheet1, Row 0, Column 0, "
        Me.sprSATax.BackColor = System.Drawing.Color.Transparent
        Me.sprSATax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSATax.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSATax.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSATax.EditModeReplace = True
        Me.sprSATax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSATax.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSATax.Location = New System.Drawing.Point(4, 27)
        Me.sprSATax.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSATax.Name = "sprSATax"
        Me.sprSATax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSATax.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSATax_Sheet1})
        Me.sprSATax.Size = New System.Drawing.Size(814, 89)
        Me.sprSATax.TabIndex = 2
        TipAppearance21.BackColor = System.Drawing.SystemColors.Info
        TipAppearance21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance21.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSATax.TextTipAppearance = TipAppearance21
        Me.sprSATax.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSATax.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(162, 100)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem1.Text = "Add Rows"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem2.Text = "Delete Rows"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem3.Text = "Preview"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem4.Text = "Print"
        '
        'sprSATax_Sheet1
        '
        Me.sprSATax_Sheet1.Reset()
        Me.sprSATax_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSATax_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSATax_Sheet1.ColumnCount = 6
        Me.sprSATax_Sheet1.RowCount = 3
        Me.sprSATax_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Bank Name"
        Me.sprSATax_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "BSR Code"
        Me.sprSATax_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date of Deposite"
        Me.sprSATax_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Challan Sr.No."
        Me.sprSATax_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount"
        Me.sprSATax_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSATax_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSATax_Sheet1.ColumnHeader.Rows.Get(0).Height = 31.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Editable = True
        ComboBoxCellType2.ListWidth = 0
        ComboBoxCellType2.MaxDrop = 10
        ComboBoxCellType2.MaxLength = 6000
        Me.sprSATax_Sheet1.Columns.Get(0).CellType = ComboBoxCellType2
        Me.sprSATax_Sheet1.Columns.Get(0).Label = "Bank Name"
        Me.sprSATax_Sheet1.Columns.Get(0).Width = 176.0!
        TextCellType11.MaxLength = 7
        Me.sprSATax_Sheet1.Columns.Get(1).CellType = TextCellType11
        Me.sprSATax_Sheet1.Columns.Get(1).Label = "BSR Code"
        Me.sprSATax_Sheet1.Columns.Get(1).Width = 75.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.sprSATax_Sheet1.Columns.Get(2).CellType = MaskCellType2
        Me.sprSATax_Sheet1.Columns.Get(2).Label = "Date of Deposite"
        Me.sprSATax_Sheet1.Columns.Get(2).Width = 96.0!
        Me.sprSATax_Sheet1.Columns.Get(3).CellType = TextCellType12
        Me.sprSATax_Sheet1.Columns.Get(3).Label = "Challan Sr.No."
        Me.sprSATax_Sheet1.Columns.Get(3).Width = 90.0!
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = -99999999999999.0R
        NumberCellType16.ShowSeparator = True
        Me.sprSATax_Sheet1.Columns.Get(4).CellType = NumberCellType16
        Me.sprSATax_Sheet1.Columns.Get(4).Label = "Amount"
        Me.sprSATax_Sheet1.Columns.Get(4).Width = 119.0!
        Me.sprSATax_Sheet1.Columns.Get(5).Width = 202.0!
        Me.sprSATax_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSATax_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSATax_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSATax_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSATax_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSATax_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSATax_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbTaxDetails
        '
        Me.grbTaxDetails.BackColor = System.Drawing.Color.Transparent
        Me.grbTaxDetails.Controls.Add(Me.sprTaxDetails)
        Me.grbTaxDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbTaxDetails.Location = New System.Drawing.Point(719, 322)
        Me.grbTaxDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.grbTaxDetails.Name = "grbTaxDetails"
        Me.grbTaxDetails.Padding = New System.Windows.Forms.Padding(4)
        Me.grbTaxDetails.Size = New System.Drawing.Size(135, 69)
        Me.grbTaxDetails.TabIndex = 2
        Me.grbTaxDetails.TabStop = False
        Me.grbTaxDetails.Text = "Tax Details"
        Me.grbTaxDetails.Visible = False
        '
        'sprTaxDetails
        '
        Me.sprTaxDetails.About = "3.0.2004.2005"
        Me.sprTaxDetails.AccessibleDescription = "sprTaxDetails, Sheet1, Row 0, Column 0, Winning Receipts"
        Me.sprTaxDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTaxDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprTaxDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTaxDetails.Location = New System.Drawing.Point(4, 23)
        Me.sprTaxDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprTaxDetails.Name = "sprTaxDetails"
        Me.sprTaxDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTaxDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTaxDetails_Sheet1})
        Me.sprTaxDetails.Size = New System.Drawing.Size(127, 42)
        Me.sprTaxDetails.TabIndex = 47
        TipAppearance22.BackColor = System.Drawing.SystemColors.Info
        TipAppearance22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance22.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTaxDetails.TextTipAppearance = TipAppearance22
        Me.sprTaxDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTaxDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprTaxDetails_Sheet1
        '
        Me.sprTaxDetails_Sheet1.Reset()
        Me.sprTaxDetails_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprTaxDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTaxDetails_Sheet1.ColumnCount = 4
        Me.sprTaxDetails_Sheet1.RowCount = 8
        Me.sprTaxDetails_Sheet1.Cells.Get(0, 0).Value = "Winning Receipts"
        Me.sprTaxDetails_Sheet1.Cells.Get(0, 2).Formula = "RC[-1]*(30/100)"
        Me.sprTaxDetails_Sheet1.Cells.Get(0, 2).Value = 0.0R
        Me.sprTaxDetails_Sheet1.Cells.Get(0, 3).ParseFormatString = "P"
        Me.sprTaxDetails_Sheet1.Cells.Get(0, 3).Value = 0.3R

    End Sub

End Class
