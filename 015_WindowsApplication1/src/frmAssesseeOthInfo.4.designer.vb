Partial Class frmAssesseeOthInfo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssesseeOthInfo))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType4 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType10 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType5 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType6 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.sprFB_Sheet1.Columns.Get(13).Width = 69.0!
        Me.sprFB_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprFB_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprFB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprFB_Sheet1.SelectionBackColor = System.Drawing.Color.Blue
        Me.sprFB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFB_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprFB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(7, 912)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(694, 17)
        Me.Label17.TabIndex = 36
        Me.Label17.Text = "F. Detauls of trust ,created under the laws of a country outside India,in which yo" & _
    "u are trustee  "
        Me.sprFF.About = "3.0.2004.2005"
        Me.sprFF.AccessibleDescription = "sprFF, Sheet1, Row 0, Column 0, "
        Me.sprFF.BackColor = System.Drawing.Color.Transparent
        Me.sprFF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprFF.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprFF.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprFF.EditModeReplace = True
        Me.sprFF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFF.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprFF.Location = New System.Drawing.Point(11, 933)
        Me.sprFF.Margin = New System.Windows.Forms.Padding(4)
        Me.sprFF.Name = "sprFF"
        Me.sprFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprFF.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprFF_Sheet1})
        Me.sprFF.Size = New System.Drawing.Size(1355, 148)
        Me.sprFF.TabIndex = 17
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprFF.TextTipAppearance = TipAppearance1
        Me.sprFF.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprFF.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprFF_Sheet1
        '
        Me.sprFF_Sheet1.Reset()
        Me.sprFF_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprFF_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprFF_Sheet1.ColumnCount = 17
        Me.sprFF_Sheet1.ColumnHeader.RowCount = 2
        Me.sprFF_Sheet1.RowCount = 2
        Me.sprFF_Sheet1.Cells.Get(0, 0).Value = ""
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Country Name"
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Country Code"
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 2
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Name of the trust"
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 3).RowSpan = 2
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address of the trust"
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 4).RowSpan = 2
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Name of trustees"
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 5).RowSpan = 2
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address of trustees"
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 6).RowSpan = 2
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Name of Settlor"
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 7).RowSpan = 2
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Address of Settlor"
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 8).RowSpan = 2
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Name  of Beneficiaries"
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 9).RowSpan = 2
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Address of Beneficiaries"
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 10).RowSpan = 2
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Date since position held"
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 11).RowSpan = 2
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Whether income derived is taxable in your hands?"
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 12).RowSpan = 2
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "If  is yes, Income derived from the trust"
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 13).ColumnSpan = 3
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Interest taxable and offered in this return"
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 16).RowSpan = 2
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "Zip Code"
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(1, 13).Value = "Amount"
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(1, 14).Value = "Schedule where offered"
        Me.sprFF_Sheet1.ColumnHeader.Cells.Get(1, 15).Value = "Item number of schedule"
        Me.sprFF_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFF_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprFF_Sheet1.ColumnHeader.Rows.Get(0).Height = 19.0!
        Me.sprFF_Sheet1.ColumnHeader.Rows.Get(1).Height = 27.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprFF_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprFF_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFF_Sheet1.Columns.Get(0).Width = 157.0!
        TextCellType10.MaxLength = 600
        TextCellType10.Multiline = True
        TextCellType10.WordWrap = True
        Me.sprFF_Sheet1.Columns.Get(1).CellType = TextCellType10
        Me.sprFF_Sheet1.Columns.Get(1).Width = 56.0!
        TextCellType11.MaxLength = 600
        TextCellType11.Multiline = True
        TextCellType11.WordWrap = True
        Me.sprFF_Sheet1.Columns.Get(2).CellType = TextCellType11
        Me.sprFF_Sheet1.Columns.Get(2).Width = 167.0!
        Me.sprFF_Sheet1.Columns.Get(3).CellType = TextCellType12
        Me.sprFF_Sheet1.Columns.Get(3).Width = 142.0!
        Me.sprFF_Sheet1.Columns.Get(4).CellType = TextCellType13
        Me.sprFF_Sheet1.Columns.Get(4).Width = 159.0!
        Me.sprFF_Sheet1.Columns.Get(5).Width = 98.0!
        Me.sprFF_Sheet1.Columns.Get(6).Width = 128.0!
        Me.sprFF_Sheet1.Columns.Get(7).Width = 79.0!
        Me.sprFF_Sheet1.Columns.Get(8).Width = 100.0!
        Me.sprFF_Sheet1.Columns.Get(9).Width = 86.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "##/##/####"
        Me.sprFF_Sheet1.Columns.Get(10).CellType = MaskCellType3
        Me.sprFF_Sheet1.Columns.Get(10).Width = 86.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"Yes", "No"}
        Me.sprFF_Sheet1.Columns.Get(11).CellType = ComboBoxCellType2
        Me.sprFF_Sheet1.Columns.Get(11).Width = 98.0!
        Me.sprFF_Sheet1.Columns.Get(12).Width = 91.0!
        Me.sprFF_Sheet1.Columns.Get(13).Label = "Amount"
        Me.sprFF_Sheet1.Columns.Get(13).Width = 83.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Items = New String() {"Salary", "Business", "House Property", "Capital Gains", "Other Sources", "Exempt Income", "No " & _
                "Income during the year"}
        ComboBoxCellType3.ListWidth = 0
        Me.sprFF_Sheet1.Columns.Get(14).CellType = ComboBoxCellType3
        Me.sprFF_Sheet1.Columns.Get(14).Label = "Schedule where offered"
        Me.sprFF_Sheet1.Columns.Get(14).Width = 94.0!
        Me.sprFF_Sheet1.Columns.Get(15).Label = "Item number of schedule"
        Me.sprFF_Sheet1.Columns.Get(15).Width = 81.0!
        TextCellType15.MaxLength = 8
        Me.sprFF_Sheet1.Columns.Get(16).CellType = TextCellType15
        Me.sprFF_Sheet1.Columns.Get(16).Width = 82.0!
        Me.sprFF_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprFF_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprFF_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFF_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprFF_Sheet1.SelectionBackColor = System.Drawing.Color.Blue
        Me.sprFF_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFF_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprFF_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(7, 250)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(317, 17)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "B. Details of financial interest in any entity"
        Me.sprFC.About = "3.0.2004.2005"
        Me.sprFC.AccessibleDescription = "sprFC, Sheet1, Row 0, Column 0, "
        Me.sprFC.BackColor = System.Drawing.Color.Transparent
        Me.sprFC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprFC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprFC.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprFC.EditModeReplace = True
        Me.sprFC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprFC.Location = New System.Drawing.Point(11, 430)
        Me.sprFC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprFC.Name = "sprFC"
        Me.sprFC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprFC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprFC_Sheet1})
        Me.sprFC.Size = New System.Drawing.Size(1355, 139)
        Me.sprFC.TabIndex = 14
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprFC.TextTipAppearance = TipAppearance2
        Me.sprFC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprFC.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprFC_Sheet1
        '
        Me.sprFC_Sheet1.Reset()
        Me.sprFC_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprFC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprFC_Sheet1.ColumnCount = 12
        Me.sprFC_Sheet1.ColumnHeader.RowCount = 2
        Me.sprFC_Sheet1.RowCount = 2
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Country Name"
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Country Code"
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 2
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Address of Property"
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 3).RowSpan = 2
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Ownership"
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 4).RowSpan = 2
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Date of acquisition"
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 5).RowSpan = 2
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Total Investment"
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 6).RowSpan = 2
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Income derived from the asset"
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 7).RowSpan = 2
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Nature of Income"
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 8).ColumnSpan = 3
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Interest taxable and offered in this return"
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 11).RowSpan = 2
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Zip Code"
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "Amount"
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "Schedule where offered"
        Me.sprFC_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "Item number of schedule"
        Me.sprFC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprFC_Sheet1.ColumnHeader.Rows.Get(0).Height = 19.0!
        Me.sprFC_Sheet1.ColumnHeader.Rows.Get(1).Height = 27.0!
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Editable = True
        Me.sprFC_Sheet1.Columns.Get(0).CellType = ComboBoxCellType4
        Me.sprFC_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFC_Sheet1.Columns.Get(0).Width = 157.0!
        TextCellType16.MaxLength = 600
        TextCellType16.Multiline = True
        TextCellType16.WordWrap = True
        Me.sprFC_Sheet1.Columns.Get(1).CellType = TextCellType16
        Me.sprFC_Sheet1.Columns.Get(1).Width = 56.0!
        Me.sprFC_Sheet1.Columns.Get(2).Width = 124.0!
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.Items = New String() {"Direct", "Beneficial owner", "Beneficiary"}
        Me.sprFC_Sheet1.Columns.Get(3).CellType = ComboBoxCellType5
        Me.sprFC_Sheet1.Columns.Get(3).Width = 109.0!
        MaskCellType4.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType4.Mask = "##/##/####"
        Me.sprFC_Sheet1.Columns.Get(4).CellType = MaskCellType4
        Me.sprFC_Sheet1.Columns.Get(4).Width = 91.0!
        Me.sprFC_Sheet1.Columns.Get(5).CellType = TextCellType17
        Me.sprFC_Sheet1.Columns.Get(5).Width = 92.0!
        Me.sprFC_Sheet1.Columns.Get(6).Width = 98.0!
        Me.sprFC_Sheet1.Columns.Get(7).Width = 128.0!
        Me.sprFC_Sheet1.Columns.Get(8).Label = "Amount"
        Me.sprFC_Sheet1.Columns.Get(8).Width = 83.0!
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Items = New String() {"Salary", "Business", "House Property", "Capital Gains", "Other Sources", "Exempt Income", "No " & _
                "Income during the year"}
        ComboBoxCellType6.ListWidth = 0
        Me.sprFC_Sheet1.Columns.Get(9).CellType = ComboBoxCellType6
        Me.sprFC_Sheet1.Columns.Get(9).Label = "Schedule where offered"
        Me.sprFC_Sheet1.Columns.Get(9).Width = 94.0!
        Me.sprFC_Sheet1.Columns.Get(10).Label = "Item number of schedule"
        Me.sprFC_Sheet1.Columns.Get(10).Width = 81.0!
        TextCellType18.MaxLength = 8
        Me.sprFC_Sheet1.Columns.Get(11).CellType = TextCellType18
        Me.sprFC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprFC_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprFC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprFC_Sheet1.SelectionBackColor = System.Drawing.Color.Blue
        Me.sprFC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprFC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprFE
        '
        Me.sprFE.About = "3.0.2004.2005"
        Me.sprFE.AccessibleDescription = "sprFE, Sheet1, Row 0, Column 0, "
        Me.sprFE.BackColor = System.Drawing.Color.Transparent
        Me.sprFE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprFE.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprFE.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprFE.EditModeReplace = True
        Me.sprFE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFE.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprFE.Location = New System.Drawing.Point(7, 770)
        Me.sprFE.Margin = New System.Windows.Forms.Padding(4)
        Me.sprFE.Name = "sprFE"
        Me.sprFE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprFE.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprFE_Sheet1})
        Me.sprFE.Size = New System.Drawing.Size(1355, 137)
        Me.sprFE.TabIndex = 16
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprFE.TextTipAppearance = TipAppearance3
        Me.sprFE.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprFE.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprFE_Sheet1
        '
        Me.sprFE_Sheet1.Reset()
        Me.sprFE_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprFE_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprFE_Sheet1.ColumnCount = 13
        Me.sprFE_Sheet1.ColumnHeader.RowCount = 2
        Me.sprFE_Sheet1.RowCount = 2
        Me.sprFE_Sheet1.Cells.Get(0, 0).Value = ""
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the Institution in which the account is held"
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Address of the Institution"
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 2
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Name of the account holder"
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 3).RowSpan = 2
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Account Number"
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 4).RowSpan = 2
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Peak Balance/ Investment during the year"
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 5).RowSpan = 2
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Whether income accrued is taxable in your hands?"
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 6).RowSpan = 2
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "If (7) is yes, Income accrued in the account"
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 7).ColumnSpan = 3
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Interest taxable and offered in this return"
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 10).RowSpan = 2
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Country Name"
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 11).RowSpan = 2
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Country Code"
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 12).RowSpan = 2
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Zip Code"
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "Amount"
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "Schedule where offered"
        Me.sprFE_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "Item number of schedule"
        Me.sprFE_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFE_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprFE_Sheet1.ColumnHeader.Rows.Get(0).Height = 19.0!
        Me.sprFE_Sheet1.ColumnHeader.Rows.Get(1).Height = 27.0!
        Me.sprFE_Sheet1.Columns.Get(0).CellType = TextCellType19
        Me.sprFE_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFE_Sheet1.Columns.Get(0).Width = 144.0!
        TextCellType20.MaxLength = 600
        TextCellType20.Multiline = True
        TextCellType20.WordWrap = True
        Me.sprFE_Sheet1.Columns.Get(1).CellType = TextCellType20
        Me.sprFE_Sheet1.Columns.Get(1).Width = 102.0!
        TextCellType21.MaxLength = 600
        TextCellType21.Multiline = True
        TextCellType21.WordWrap = True
        Me.sprFE_Sheet1.Columns.Get(2).CellType = TextCellType21
        Me.sprFE_Sheet1.Columns.Get(2).Width = 144.0!
        Me.sprFE_Sheet1.Columns.Get(3).CellType = TextCellType22
        Me.sprFE_Sheet1.Columns.Get(3).Width = 126.0!
        Me.sprFE_Sheet1.Columns.Get(4).CellType = TextCellType23
        Me.sprFE_Sheet1.Columns.Get(4).Width = 112.0!
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.Items = New String() {"Yes", "No"}
        Me.sprFE_Sheet1.Columns.Get(5).CellType = ComboBoxCellType7
        Me.sprFE_Sheet1.Columns.Get(5).Width = 98.0!
        Me.sprFE_Sheet1.Columns.Get(6).Width = 113.0!
        Me.sprFE_Sheet1.Columns.Get(7).Label = "Amount"
        Me.sprFE_Sheet1.Columns.Get(7).Width = 83.0!
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.Items = New String() {"Salary", "Business", "House Property", "Capital Gains", "Other Sources", "Exempt Income", "No " & _
                "Income during the year"}
        ComboBoxCellType8.ListWidth = 0
        Me.sprFE_Sheet1.Columns.Get(8).CellType = ComboBoxCellType8
        Me.sprFE_Sheet1.Columns.Get(8).Label = "Schedule where offered"
        Me.sprFE_Sheet1.Columns.Get(8).Width = 94.0!
        Me.sprFE_Sheet1.Columns.Get(9).Label = "Item number of schedule"
        Me.sprFE_Sheet1.Columns.Get(9).Width = 81.0!
        Me.sprFE_Sheet1.Columns.Get(10).Width = 71.0!
        Me.sprFE_Sheet1.Columns.Get(11).Width = 74.0!
        TextCellType24.MaxLength = 8
        Me.sprFE_Sheet1.Columns.Get(12).CellType = TextCellType24
        Me.sprFE_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprFE_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprFE_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFE_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprFE_Sheet1.SelectionBackColor = System.Drawing.Color.Blue
        Me.sprFE_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFE_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprFE_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(7, 751)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(713, 17)
        Me.Label16.TabIndex = 35
        Me.Label16.Text = "E. Details of account in which you have signing authority and which has not been " & _
    "in A to D above"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(7, 405)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(255, 17)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "C. Details of Immovable Property  "
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(7, 572)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(224, 17)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "D. Details of any other assets"
        '
        'sprFD
        '
        Me.sprFD.About = "3.0.2004.2005"
        Me.sprFD.AccessibleDescription = "sprFD, Sheet1, Row 0, Column 0, "
        Me.sprFD.BackColor = System.Drawing.Color.Transparent
        Me.sprFD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprFD.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprFD.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprFD.EditModeReplace = True
        Me.sprFD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFD.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprFD.Location = New System.Drawing.Point(11, 597)
        Me.sprFD.Margin = New System.Windows.Forms.Padding(4)
        Me.sprFD.Name = "sprFD"
        Me.sprFD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprFD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprFD_Sheet1})
        Me.sprFD.Size = New System.Drawing.Size(1355, 136)
        Me.sprFD.TabIndex = 15
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprFD.TextTipAppearance = TipAppearance4
        Me.sprFD.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprFD.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprFD_Sheet1
        '
        Me.sprFD_Sheet1.Reset()
        Me.sprFD_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprFD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprFD_Sheet1.ColumnCount = 12
        Me.sprFD_Sheet1.ColumnHeader.RowCount = 2
        Me.sprFD_Sheet1.RowCount = 2
        Me.sprFD_Sheet1.Cells.Get(0, 0).Value = ""
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Country Name"
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Country Code"
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 2
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Nature of Asset"
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 3).RowSpan = 2
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Ownership"
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 4).RowSpan = 2
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Date of acquisition"
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 5).RowSpan = 2
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Total Investment"
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 6).RowSpan = 2
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Income derived from the asset"
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 7).RowSpan = 2
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Nature of Income"
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 8).ColumnSpan = 3
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Interest taxable and offered in this return"
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 11).RowSpan = 2
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Zip Code"
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "Amount"
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "Schedule where offered"
        Me.sprFD_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "Item number of schedule"
        Me.sprFD_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFD_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprFD_Sheet1.ColumnHeader.Rows.Get(0).Height = 19.0!
        Me.sprFD_Sheet1.ColumnHeader.Rows.Get(1).Height = 27.0!
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprFD_Sheet1.Columns.Get(0).CellType = ComboBoxCellType9
        Me.sprFD_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFD_Sheet1.Columns.Get(0).Width = 157.0!
        TextCellType25.MaxLength = 600
        TextCellType25.Multiline = True
        TextCellType25.WordWrap = True
        Me.sprFD_Sheet1.Columns.Get(1).CellType = TextCellType25
        Me.sprFD_Sheet1.Columns.Get(1).Width = 56.0!
        Me.sprFD_Sheet1.Columns.Get(2).Width = 68.0!
        ComboBoxCellType10.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType10.Items = New String() {"Direct", "Beneficial owner", "Beneficiary"}
        Me.sprFD_Sheet1.Columns.Get(3).CellType = ComboBoxCellType10
        Me.sprFD_Sheet1.Columns.Get(3).Width = 109.0!
        MaskCellType5.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType5.Mask = "##/##/####"
        Me.sprFD_Sheet1.Columns.Get(4).CellType = MaskCellType5
        Me.sprFD_Sheet1.Columns.Get(4).Width = 142.0!
        Me.sprFD_Sheet1.Columns.Get(5).CellType = TextCellType26
        Me.sprFD_Sheet1.Columns.Get(5).Width = 119.0!
        Me.sprFD_Sheet1.Columns.Get(6).Width = 98.0!
        Me.sprFD_Sheet1.Columns.Get(7).Width = 128.0!
        Me.sprFD_Sheet1.Columns.Get(8).Label = "Amount"
        Me.sprFD_Sheet1.Columns.Get(8).Width = 83.0!
        ComboBoxCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType11.Items = New String() {"Salary", "Business", "House Property", "Capital Gains", "Other Sources", "Exempt Income", "No " & _
                "Income during the year"}
        ComboBoxCellType11.ListWidth = 0
        Me.sprFD_Sheet1.Columns.Get(9).CellType = ComboBoxCellType11
        Me.sprFD_Sheet1.Columns.Get(9).Label = "Schedule where offered"
        Me.sprFD_Sheet1.Columns.Get(9).Width = 94.0!
        Me.sprFD_Sheet1.Columns.Get(10).Label = "Item number of schedule"
        Me.sprFD_Sheet1.Columns.Get(10).Width = 81.0!
        TextCellType27.MaxLength = 8
        Me.sprFD_Sheet1.Columns.Get(11).CellType = TextCellType27
        Me.sprFD_Sheet1.Columns.Get(11).Width = 71.0!
        Me.sprFD_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprFD_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprFD_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFD_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprFD_Sheet1.SelectionBackColor = System.Drawing.Color.Blue
        Me.sprFD_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFD_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprFD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.Panel6.Controls.Add(Me.btnCopyPrevious)
        Me.Panel6.Controls.Add(Me.btnFA)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(4, 4)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1313, 43)
        Me.Panel6.TabIndex = 29
        '
        'btnCopyPrevious
        '
        Me.btnCopyPrevious.BackColor = System.Drawing.Color.Transparent
        Me.btnCopyPrevious.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyPrevious.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyPrevious.Location = New System.Drawing.Point(871, 4)
        Me.btnCopyPrevious.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopyPrevious.Name = "btnCopyPrevious"
        Me.btnCopyPrevious.Size = New System.Drawing.Size(231, 31)
        Me.btnCopyPrevious.TabIndex = 38
        Me.btnCopyPrevious.Text = "&Copy from Previous Year"
        Me.btnCopyPrevious.UseVisualStyleBackColor = False
        '
        'btnFA
        '
        Me.btnFA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFA.Location = New System.Drawing.Point(737, 4)
        Me.btnFA.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFA.Name = "btnFA"
        Me.btnFA.Size = New System.Drawing.Size(129, 31)
        Me.btnFA.TabIndex = 27
        Me.btnFA.Text = "&Save"
        Me.btnFA.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 27)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1321, 827)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Schedule AL"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.AutoScroll = True
        Me.Panel4.Controls.Add(Me.Label42)
        Me.Panel4.Controls.Add(Me.chkPdfAL)
        Me.Panel4.Controls.Add(Me.PicPreview)
        Me.Panel4.Controls.Add(Me.btnCopyAL)
        Me.Panel4.Controls.Add(Me.cboImmovableFlag)
        Me.Panel4.Controls.Add(Me.Label298)
        Me.Panel4.Controls.Add(Me.txtLiability17)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.Label63)
        Me.Panel4.Controls.Add(Me.sprAOPDetails)
        Me.Panel4.Controls.Add(Me.sprImmovableAsset)
        Me.Panel4.Controls.Add(Me.sprSchAL17)
        Me.Panel4.Controls.Add(Me.sprSchAL)
        Me.Panel4.Controls.Add(Me.btnScheduleAL)
        Me.Panel4.Controls.Add(Me.Label128)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1321, 827)
        Me.Panel4.TabIndex = 121
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(53, 25)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(1170, 54)
        Me.Label42.TabIndex = 291
        Me.Label42.Text = resources.GetString("Label42.Text")
        '
        'chkPdfAL
        '
        Me.chkPdfAL.AutoSize = True
        Me.chkPdfAL.Location = New System.Drawing.Point(1064, 103)
        Me.chkPdfAL.Name = "chkPdfAL"
        Me.chkPdfAL.Size = New System.Drawing.Size(60, 22)
        Me.chkPdfAL.TabIndex = 290
        Me.chkPdfAL.Text = "PDF"
        Me.chkPdfAL.UseVisualStyleBackColor = True
        '
        'PicPreview
        '
        Me.PicPreview.BackgroundImage = CType(resources.GetObject("PicPreview.BackgroundImage"), System.Drawing.Image)
        Me.PicPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPreview.Location = New System.Drawing.Point(1019, 101)
        Me.PicPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.PicPreview.Name = "PicPreview"
        Me.PicPreview.Size = New System.Drawing.Size(34, 24)
        Me.PicPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicPreview.TabIndex = 287
        Me.PicPreview.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicPreview, "Preview Sheet")
        '
        'btnCopyAL
        '
        Me.btnCopyAL.BackColor = System.Drawing.Color.Transparent
        Me.btnCopyAL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyAL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyAL.Location = New System.Drawing.Point(847, 101)
        Me.btnCopyAL.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopyAL.Name = "btnCopyAL"
        Me.btnCopyAL.Size = New System.Drawing.Size(164, 33)
        Me.btnCopyAL.TabIndex = 216
        Me.btnCopyAL.Text = "&Copy Previous Year"
        Me.btnCopyAL.UseVisualStyleBackColor = False
        '
        'cboImmovableFlag
        '
        Me.cboImmovableFlag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImmovableFlag.FormattingEnabled = True
        Me.cboImmovableFlag.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboImmovableFlag.Location = New System.Drawing.Point(651, 106)
        Me.cboImmovableFlag.Margin = New System.Windows.Forms.Padding(4)
        Me.cboImmovableFlag.Name = "cboImmovableFlag"
        Me.cboImmovableFlag.Size = New System.Drawing.Size(149, 26)
        Me.cboImmovableFlag.TabIndex = 215
        Me.cboImmovableFlag.Visible = False
        '
        'Label298
        '
        Me.Label298.AutoSize = True
        Me.Label298.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label298.Location = New System.Drawing.Point(343, 110)
        Me.Label298.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label298.Name = "Label298"
        Me.Label298.Size = New System.Drawing.Size(279, 20)
        Me.Label298.TabIndex = 214
        Me.Label298.Text = "A. Do you own any immovable asset"
        Me.Label298.Visible = False
        '
        'txtLiability17
        '
        Me.txtLiability17.Location = New System.Drawing.Point(404, 728)
        Me.txtLiability17.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLiability17.Name = "txtLiability17"
        Me.txtLiability17.Size = New System.Drawing.Size(168, 24)
        Me.txtLiability17.TabIndex = 213
        Me.txtLiability17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(30, 731)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(339, 17)
        Me.Label5.TabIndex = 122
        Me.Label5.Text = "D. Liability in relation to Assets at (A + B + C)"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(28, 565)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(774, 20)
        Me.Label63.TabIndex = 211
        Me.Label63.Text = "C. Interest held in the assets of a firm or association of persons (AOP) as a part" & _
    "ner or member thereof"
        '
        'sprAOPDetails
        '
        Me.sprAOPDetails.About = "3.0.2004.2005"
        Me.sprAOPDetails.AccessibleDescription = "sprAOPDetails, Sheet1, Row 0, Column 0, "
        Me.sprAOPDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprAOPDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAOPDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAOPDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAOPDetails.Location = New System.Drawing.Point(32, 589)
        Me.sprAOPDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAOPDetails.Name = "sprAOPDetails"
        Me.sprAOPDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAOPDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAOPDetails_Sheet1})
        Me.sprAOPDetails.Size = New System.Drawing.Size(1225, 125)
        Me.sprAOPDetails.TabIndex = 212
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAOPDetails.TextTipAppearance = TipAppearance5
        Me.sprAOPDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAOPDetails.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprAOPDetails_Sheet1
        '
        Me.sprAOPDetails_Sheet1.Reset()
        Me.sprAOPDetails_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAOPDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAOPDetails_Sheet1.ColumnCount = 11
        Me.sprAOPDetails_Sheet1.RowCount = 2
        Me.sprAOPDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the firm(s)/ AOP(s) *"
        Me.sprAOPDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN of the firm/ AOP *"
        Me.sprAOPDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Flat / Door / Block No. *"
        Me.sprAOPDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Name of Premises / Building / Village"
        Me.sprAOPDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Road / Street / Post Office"
        Me.sprAOPDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Area / Locality *"
        Me.sprAOPDetails_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Town / City / District *"
        Me.sprAOPDetails_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "State *"
        Me.sprAOPDetails_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Country *"
        Me.sprAOPDetails_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Pincode *"
        Me.sprAOPDetails_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Assessee’s investment in the firm/ AOP on cost basis"
        Me.sprAOPDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 41.0!
        Me.sprAOPDetails_Sheet1.Columns.Get(0).CellType = TextCellType28
        Me.sprAOPDetails_Sheet1.Columns.Get(0).Label = "Name of the firm(s)/ AOP(s) *"
        Me.sprAOPDetails_Sheet1.Columns.Get(0).Width = 220.0!
        MaskCellType6.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType6.Mask = "UUUUU####U"
        Me.sprAOPDetails_Sheet1.Columns.Get(1).CellType = MaskCellType6
        Me.sprAOPDetails_Sheet1.Columns.Get(1).Label = "PAN of the firm/ AOP *"
        Me.sprAOPDetails_Sheet1.Columns.Get(1).Width = 114.0!
        Me.sprAOPDetails_Sheet1.Columns.Get(2).CellType = TextCellType30
        Me.sprAOPDetails_Sheet1.Columns.Get(2).Label = "Flat / Door / Block No. *"
        Me.sprAOPDetails_Sheet1.Columns.Get(2).Width = 112.0!
    End Sub

End Class
