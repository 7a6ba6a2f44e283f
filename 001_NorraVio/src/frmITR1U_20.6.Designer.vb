Partial Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim componentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmITR1U_20))
        Dim tipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim maskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim maskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim numberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim numberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim numberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim numberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim tipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim maskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim maskCellType4 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim numberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim numberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim numberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim numberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim tipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim maskCellType5 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim maskCellType6 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim numberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim numberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim numberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim numberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim tipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim maskCellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim maskCellType8 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim numberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim numberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim numberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim numberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim tipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim comboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim maskCellType9 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim maskCellType10 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim numberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim numberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim numberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim numberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim tipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim comboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim comboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim comboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim tipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim comboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()

        tipAppearance1.BackColor = System.Drawing.SystemColors.Info
        tipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GD.TextTipAppearance = tipAppearance1
        Me.spr80GD.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GD.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr80GD_Sheet1.Reset()
        Me.spr80GD_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr80GD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr80GD_Sheet1.ColumnCount = 10
        Me.spr80GD_Sheet1.RowCount = 3
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Donee"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Address"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "City/Town/District"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "State"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Pincode"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PAN of Donee"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount of donation(Cash)"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Amount of donation(Other Mode)"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Total Donation"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Eligible Amount of donation"
        Me.spr80GD_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GD_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GD_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80GD_Sheet1.ColumnHeader.Rows.Get(0).Height = 40.0!
        Me.spr80GD_Sheet1.Columns.Get(0).Label = "Name of Donee"
        Me.spr80GD_Sheet1.Columns.Get(0).Width = 143.0!
        Me.spr80GD_Sheet1.Columns.Get(1).Label = "Address"
        Me.spr80GD_Sheet1.Columns.Get(1).Width = 122.0!
        Me.spr80GD_Sheet1.Columns.Get(2).Label = "City/Town/District"
        Me.spr80GD_Sheet1.Columns.Get(2).Width = 84.0!
        Me.spr80GD_Sheet1.Columns.Get(3).Label = "State"
        Me.spr80GD_Sheet1.Columns.Get(3).Width = 82.0!
        maskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        maskCellType1.Mask = "######"
        Me.spr80GD_Sheet1.Columns.Get(4).CellType = maskCellType1
        Me.spr80GD_Sheet1.Columns.Get(4).Label = "Pincode"
        Me.spr80GD_Sheet1.Columns.Get(4).Width = 55.0!
        maskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        maskCellType2.Mask = "UUUUU####U"
        Me.spr80GD_Sheet1.Columns.Get(5).CellType = maskCellType2
        Me.spr80GD_Sheet1.Columns.Get(5).Label = "PAN of Donee"
        Me.spr80GD_Sheet1.Columns.Get(5).Width = 83.0!
        numberCellType1.DecimalPlaces = 0
        numberCellType1.MaximumValue = 99999999999999.0R
        numberCellType1.MinimumValue = 0R
        Me.spr80GD_Sheet1.Columns.Get(6).CellType = numberCellType1
        Me.spr80GD_Sheet1.Columns.Get(6).Label = "Amount of donation(Cash)"
        Me.spr80GD_Sheet1.Columns.Get(6).Width = 80.0!
        numberCellType2.DecimalPlaces = 0
        numberCellType2.MaximumValue = 99999999999999.0R
        numberCellType2.MinimumValue = 0R
        Me.spr80GD_Sheet1.Columns.Get(7).CellType = numberCellType2
        Me.spr80GD_Sheet1.Columns.Get(7).Label = "Amount of donation(Other Mode)"
        Me.spr80GD_Sheet1.Columns.Get(7).Width = 94.0!
        numberCellType3.DecimalPlaces = 0
        numberCellType3.MaximumValue = 99999999999999.0R
        numberCellType3.MinimumValue = 0R
        Me.spr80GD_Sheet1.Columns.Get(8).CellType = numberCellType3
        Me.spr80GD_Sheet1.Columns.Get(8).Label = "Total Donation"
        Me.spr80GD_Sheet1.Columns.Get(8).Width = 78.0!
        numberCellType4.DecimalPlaces = 0
        numberCellType4.MaximumValue = 99999999999999.0R
        numberCellType4.MinimumValue = 0R
        Me.spr80GD_Sheet1.Columns.Get(9).CellType = numberCellType4
        Me.spr80GD_Sheet1.Columns.Get(9).Label = "Eligible Amount of donation"
        Me.spr80GD_Sheet1.Columns.Get(9).Width = 98.0!
        Me.spr80GD_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.spr80GD_Sheet1.RowHeader.Columns.[Default], FarPoint.Win.Spread.Column).Resizable = False
        Me.spr80GD_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GD_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GD_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GD_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.spr80GC.About = "3.0.2004.2005"
        Me.spr80GC.AccessibleDescription = "spr80GC, Sheet1, Row 0, Column 0, "
        Me.spr80GC.BackColor = System.Drawing.Color.Transparent
        Me.spr80GC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr80GC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80GC.ContextMenuStrip = Me.mnuOption
        Me.spr80GC.EditModeReplace = True
        Me.spr80GC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr80GC.Location = New System.Drawing.Point(13, 368)
        Me.spr80GC.Margin = New System.Windows.Forms.Padding(4)
        Me.spr80GC.Name = "spr80GC"
        Me.spr80GC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GC_Sheet1})
        Me.spr80GC.Size = New System.Drawing.Size(1343, 124)
        Me.spr80GC.TabIndex = 12
        tipAppearance2.BackColor = System.Drawing.SystemColors.Info
        tipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GC.TextTipAppearance = tipAppearance2
        Me.spr80GC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GC.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr80GC_Sheet1.Reset()
        Me.spr80GC_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr80GC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr80GC_Sheet1.ColumnCount = 10
        Me.spr80GC_Sheet1.RowCount = 3
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Donee"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Address"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "City/Town/District"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "State"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Pincode"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PAN of Donee"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount of donation(Cash)"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Amount of donation(Other Mode)"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Total donation"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Eligible Amount of donation"
        Me.spr80GC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GC_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80GC_Sheet1.ColumnHeader.Rows.Get(0).Height = 38.0!
        Me.spr80GC_Sheet1.Columns.Get(0).Label = "Name of Donee"
        Me.spr80GC_Sheet1.Columns.Get(0).Width = 143.0!
        Me.spr80GC_Sheet1.Columns.Get(1).Label = "Address"
        Me.spr80GC_Sheet1.Columns.Get(1).Width = 102.0!
        Me.spr80GC_Sheet1.Columns.Get(2).Label = "City/Town/District"
        Me.spr80GC_Sheet1.Columns.Get(2).Width = 106.0!
        Me.spr80GC_Sheet1.Columns.Get(3).Label = "State"
        Me.spr80GC_Sheet1.Columns.Get(3).Width = 88.0!
        maskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        maskCellType3.Mask = "######"
        Me.spr80GC_Sheet1.Columns.Get(4).CellType = maskCellType3
        Me.spr80GC_Sheet1.Columns.Get(4).Label = "Pincode"
        Me.spr80GC_Sheet1.Columns.Get(4).Width = 59.0!
        maskCellType4.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        maskCellType4.Mask = "UUUUU####U"
        Me.spr80GC_Sheet1.Columns.Get(5).CellType = maskCellType4
        Me.spr80GC_Sheet1.Columns.Get(5).Label = "PAN of Donee"
        Me.spr80GC_Sheet1.Columns.Get(5).Width = 83.0!
        numberCellType5.DecimalPlaces = 0
        numberCellType5.MaximumValue = 9999999999999.0R
        numberCellType5.MinimumValue = 0R
        Me.spr80GC_Sheet1.Columns.Get(6).CellType = numberCellType5
        Me.spr80GC_Sheet1.Columns.Get(6).Label = "Amount of donation(Cash)"
        Me.spr80GC_Sheet1.Columns.Get(6).Width = 87.0!
        numberCellType6.DecimalPlaces = 0
        numberCellType6.MaximumValue = 99999999999999.0R
        numberCellType6.MinimumValue = 0R
        Me.spr80GC_Sheet1.Columns.Get(7).CellType = numberCellType6
        Me.spr80GC_Sheet1.Columns.Get(7).Label = "Amount of donation(Other Mode)"
        Me.spr80GC_Sheet1.Columns.Get(7).Width = 97.0!
        numberCellType7.DecimalPlaces = 0
        numberCellType7.MaximumValue = 99999999999999.0R
        numberCellType7.MinimumValue = 0R
        Me.spr80GC_Sheet1.Columns.Get(8).CellType = numberCellType7
        Me.spr80GC_Sheet1.Columns.Get(8).Label = "Total donation"
        Me.spr80GC_Sheet1.Columns.Get(8).Width = 78.0!
        numberCellType8.DecimalPlaces = 0
        numberCellType8.MaximumValue = 99999999999999.0R
        numberCellType8.MinimumValue = 0R
        Me.spr80GC_Sheet1.Columns.Get(9).CellType = numberCellType8
        Me.spr80GC_Sheet1.Columns.Get(9).Label = "Eligible Amount of donation"
        Me.spr80GC_Sheet1.Columns.Get(9).Width = 95.0!
        Me.spr80GC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.spr80GC_Sheet1.RowHeader.Columns.[Default], FarPoint.Win.Spread.Column).Resizable = False
        Me.spr80GC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.spr80GB.About = "3.0.2004.2005"
        Me.spr80GB.AccessibleDescription = "spr80GB, Sheet1, Row 0, Column 0, "
        Me.spr80GB.BackColor = System.Drawing.Color.Transparent
        Me.spr80GB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr80GB.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80GB.ContextMenuStrip = Me.mnuOption
        Me.spr80GB.EditModeReplace = True
        Me.spr80GB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GB.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr80GB.Location = New System.Drawing.Point(5, 197)
        Me.spr80GB.Margin = New System.Windows.Forms.Padding(4)
        Me.spr80GB.Name = "spr80GB"
        Me.spr80GB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GB_Sheet1})
        Me.spr80GB.Size = New System.Drawing.Size(1338, 128)
        Me.spr80GB.TabIndex = 11
        tipAppearance3.BackColor = System.Drawing.SystemColors.Info
        tipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GB.TextTipAppearance = tipAppearance3
        Me.spr80GB.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GB.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr80GB_Sheet1.Reset()
        Me.spr80GB_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr80GB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr80GB_Sheet1.ColumnCount = 10
        Me.spr80GB_Sheet1.RowCount = 3
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Donee"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Address"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "City/Town/District"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "State"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Pincode"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PAN of Donee"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount of donation(Cash)"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Amount of donation (Other Mode)"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Total Donation"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Eligible Amount of donation"
        Me.spr80GB_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GB_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GB_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80GB_Sheet1.ColumnHeader.Rows.Get(0).Height = 41.0!
        Me.spr80GB_Sheet1.Columns.Get(0).Label = "Name of Donee"
        Me.spr80GB_Sheet1.Columns.Get(0).Width = 145.0!
        Me.spr80GB_Sheet1.Columns.Get(1).Label = "Address"
        Me.spr80GB_Sheet1.Columns.Get(1).Width = 114.0!
        Me.spr80GB_Sheet1.Columns.Get(2).Label = "City/Town/District"
        Me.spr80GB_Sheet1.Columns.Get(2).Width = 83.0!
        Me.spr80GB_Sheet1.Columns.Get(3).Label = "State"
        Me.spr80GB_Sheet1.Columns.Get(3).Width = 82.0!
        maskCellType5.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        maskCellType5.Mask = "######"
        Me.spr80GB_Sheet1.Columns.Get(4).CellType = maskCellType5
        Me.spr80GB_Sheet1.Columns.Get(4).Label = "Pincode"
        Me.spr80GB_Sheet1.Columns.Get(4).Width = 61.0!
        maskCellType6.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        maskCellType6.Mask = "UUUUU####U"
        Me.spr80GB_Sheet1.Columns.Get(5).CellType = maskCellType6
        Me.spr80GB_Sheet1.Columns.Get(5).Label = "PAN of Donee"
        Me.spr80GB_Sheet1.Columns.Get(5).Width = 81.0!
        numberCellType9.DecimalPlaces = 0
        numberCellType9.MaximumValue = 99999999999999.0R
        numberCellType9.MinimumValue = 0R
        Me.spr80GB_Sheet1.Columns.Get(6).CellType = numberCellType9
        Me.spr80GB_Sheet1.Columns.Get(6).Label = "Amount of donation(Cash)"
        Me.spr80GB_Sheet1.Columns.Get(6).Width = 87.0!
        numberCellType10.DecimalPlaces = 0
        numberCellType10.MaximumValue = 9999999999.0R
        numberCellType10.MinimumValue = 0R
        Me.spr80GB_Sheet1.Columns.Get(7).CellType = numberCellType10
        Me.spr80GB_Sheet1.Columns.Get(7).Label = "Amount of donation (Other Mode)"
        Me.spr80GB_Sheet1.Columns.Get(7).Width = 92.0!
        numberCellType11.DecimalPlaces = 0
        numberCellType11.MaximumValue = 99999999999999.0R
        numberCellType11.MinimumValue = 0R
        Me.spr80GB_Sheet1.Columns.Get(8).CellType = numberCellType11
        Me.spr80GB_Sheet1.Columns.Get(8).Label = "Total Donation"
        Me.spr80GB_Sheet1.Columns.Get(8).Width = 82.0!
        numberCellType12.DecimalPlaces = 0
        numberCellType12.MaximumValue = 99999999999999.0R
        numberCellType12.MinimumValue = 0R
        Me.spr80GB_Sheet1.Columns.Get(9).CellType = numberCellType12
        Me.spr80GB_Sheet1.Columns.Get(9).Label = "Eligible Amount of donation"
        Me.spr80GB_Sheet1.Columns.Get(9).Width = 95.0!
        Me.spr80GB_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.spr80GB_Sheet1.RowHeader.Columns.[Default], FarPoint.Win.Spread.Column).Resizable = False
        Me.spr80GB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GB_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.spr80GA.About = "3.0.2004.2005"
        Me.spr80GA.AccessibleDescription = "spr80GA, Sheet1, Row 0, Column 0, "
        Me.spr80GA.BackColor = System.Drawing.Color.Transparent
        Me.spr80GA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr80GA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80GA.ContextMenuStrip = Me.mnuOption
        Me.spr80GA.EditModeReplace = True
        Me.spr80GA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr80GA.Location = New System.Drawing.Point(4, 44)
        Me.spr80GA.Margin = New System.Windows.Forms.Padding(4)
        Me.spr80GA.Name = "spr80GA"
        Me.spr80GA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GA_Sheet1})
        Me.spr80GA.Size = New System.Drawing.Size(1353, 115)
        Me.spr80GA.TabIndex = 10
        tipAppearance4.BackColor = System.Drawing.SystemColors.Info
        tipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GA.TextTipAppearance = tipAppearance4
        Me.spr80GA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GA.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr80GA_Sheet1.Reset()
        Me.spr80GA_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr80GA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr80GA_Sheet1.ColumnCount = 10
        Me.spr80GA_Sheet1.RowCount = 3
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Donee"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Address"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "City/Town/District"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "State"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Pincode"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PAN of Donee"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount of donation (Cash)"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Amount of donation (Other Mode)"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Total Donation"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Eligible Amount of donation"
        Me.spr80GA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GA_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80GA_Sheet1.ColumnHeader.Rows.Get(0).Height = 31.0!
        Me.spr80GA_Sheet1.Columns.Get(0).Label = "Name of Donee"
        Me.spr80GA_Sheet1.Columns.Get(0).Width = 142.0!
        Me.spr80GA_Sheet1.Columns.Get(1).Label = "Address"
        Me.spr80GA_Sheet1.Columns.Get(1).Width = 81.0!
        Me.spr80GA_Sheet1.Columns.Get(2).Label = "City/Town/District"
        Me.spr80GA_Sheet1.Columns.Get(2).Width = 88.0!
        Me.spr80GA_Sheet1.Columns.Get(3).Label = "State"
        Me.spr80GA_Sheet1.Columns.Get(3).Width = 89.0!
        maskCellType7.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        maskCellType7.Mask = "######"
        Me.spr80GA_Sheet1.Columns.Get(4).CellType = maskCellType7
        Me.spr80GA_Sheet1.Columns.Get(4).Label = "Pincode"
        Me.spr80GA_Sheet1.Columns.Get(4).Width = 54.0!
        maskCellType8.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        maskCellType8.Mask = "UUUUU####U"
        Me.spr80GA_Sheet1.Columns.Get(5).CellType = maskCellType8
        Me.spr80GA_Sheet1.Columns.Get(5).Label = "PAN of Donee"
        Me.spr80GA_Sheet1.Columns.Get(5).Width = 83.0!
        numberCellType13.DecimalPlaces = 0
        numberCellType13.MaximumValue = 99999999999999.0R
        numberCellType13.MinimumValue = 0R
        Me.spr80GA_Sheet1.Columns.Get(6).CellType = numberCellType13
        Me.spr80GA_Sheet1.Columns.Get(6).Label = "Amount of donation (Cash)"
        Me.spr80GA_Sheet1.Columns.Get(6).Width = 114.0!
        numberCellType14.DecimalPlaces = 0
        numberCellType14.MaximumValue = 99999999999999.0R
        numberCellType14.MinimumValue = 0R
        Me.spr80GA_Sheet1.Columns.Get(7).CellType = numberCellType14
        Me.spr80GA_Sheet1.Columns.Get(7).Label = "Amount of donation (Other Mode)"
        Me.spr80GA_Sheet1.Columns.Get(7).Width = 120.0!
        numberCellType15.DecimalPlaces = 0
        numberCellType15.MaximumValue = 99999999999999.0R
        numberCellType15.MinimumValue = 0R
        Me.spr80GA_Sheet1.Columns.Get(8).CellType = numberCellType15
        Me.spr80GA_Sheet1.Columns.Get(8).Label = "Total Donation"
        Me.spr80GA_Sheet1.Columns.Get(8).Width = 86.0!
        numberCellType16.DecimalPlaces = 0
        numberCellType16.MaximumValue = 99999999999999.0R
        numberCellType16.MinimumValue = 0R
        Me.spr80GA_Sheet1.Columns.Get(9).CellType = numberCellType16
        Me.spr80GA_Sheet1.Columns.Get(9).Label = "Eligible Amount of donation"
        Me.spr80GA_Sheet1.Columns.Get(9).Width = 95.0!
        Me.spr80GA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.spr80GA_Sheet1.RowHeader.Columns.[Default], FarPoint.Win.Spread.Column).Resizable = False
        Me.spr80GA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(564, 713)
        Me.Label84.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(200, 18)
        Me.Label84.TabIndex = 9
        Me.Label84.Text = "E.Total donations[A+B+C+D]"
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(5, 517)
        Me.Label83.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(418, 18)
        Me.Label83.TabIndex = 8
        Me.Label83.Text = "D.Donation entitled for 50% deduction subject to qualifying limit"
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(5, 347)
        Me.Label82.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(434, 18)
        Me.Label82.TabIndex = 7
        Me.Label82.Text = "C.Donations entitled for 100% deduction subject to qualifying limit"
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(5, 175)
        Me.Label81.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(400, 18)
        Me.Label81.TabIndex = 6
        Me.Label81.Text = "B.Donation entitled for 50% deduction without qualifying limit"
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(13, 22)
        Me.Label80.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(415, 18)
        Me.Label80.TabIndex = 5
        Me.Label80.Text = "A.Donations entitled for 100% deduction without qualifying limit"
        Me.TabPage9.Controls.Add(Me.txt80GGAOthMode)
        Me.TabPage9.Controls.Add(Me.txt80GGACash)
        Me.TabPage9.Controls.Add(Me.txt80GGAEligibleDon)
        Me.TabPage9.Controls.Add(Me.txt80GGADonation)
        Me.TabPage9.Controls.Add(Me.spr80GGA)
        Me.TabPage9.Controls.Add(Me.Label65)
        Me.TabPage9.Location = New System.Drawing.Point(124, 4)
        Me.TabPage9.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(1243, 655)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "80GGA Details"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'txt80GGAOthMode
        '
        Me.txt80GGAOthMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt80GGAOthMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt80GGAOthMode.Location = New System.Drawing.Point(984, 343)
        Me.txt80GGAOthMode.Margin = New System.Windows.Forms.Padding(4)
        Me.txt80GGAOthMode.Name = "txt80GGAOthMode"
        Me.txt80GGAOthMode.ReadOnly = True
        Me.txt80GGAOthMode.Size = New System.Drawing.Size(126, 24)
        Me.txt80GGAOthMode.TabIndex = 74
        Me.txt80GGAOthMode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt80GGACash
        '
        Me.txt80GGACash.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt80GGACash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt80GGACash.Location = New System.Drawing.Point(833, 343)
        Me.txt80GGACash.Margin = New System.Windows.Forms.Padding(4)
        Me.txt80GGACash.Name = "txt80GGACash"
        Me.txt80GGACash.ReadOnly = True
        Me.txt80GGACash.Size = New System.Drawing.Size(126, 24)
        Me.txt80GGACash.TabIndex = 73
        Me.txt80GGACash.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt80GGAEligibleDon
        '
        Me.txt80GGAEligibleDon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt80GGAEligibleDon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt80GGAEligibleDon.Location = New System.Drawing.Point(1253, 343)
        Me.txt80GGAEligibleDon.Margin = New System.Windows.Forms.Padding(4)
        Me.txt80GGAEligibleDon.Name = "txt80GGAEligibleDon"
        Me.txt80GGAEligibleDon.ReadOnly = True
        Me.txt80GGAEligibleDon.Size = New System.Drawing.Size(127, 24)
        Me.txt80GGAEligibleDon.TabIndex = 72
        Me.txt80GGAEligibleDon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt80GGADonation
        '
        Me.txt80GGADonation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt80GGADonation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt80GGADonation.Location = New System.Drawing.Point(1119, 343)
        Me.txt80GGADonation.Margin = New System.Windows.Forms.Padding(4)
        Me.txt80GGADonation.Name = "txt80GGADonation"
        Me.txt80GGADonation.ReadOnly = True
        Me.txt80GGADonation.Size = New System.Drawing.Size(126, 24)
        Me.txt80GGADonation.TabIndex = 71
        Me.txt80GGADonation.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'spr80GGA
        '
        Me.spr80GGA.About = "3.0.2004.2005"
        Me.spr80GGA.AccessibleDescription = "spr80GGA, Sheet1, Row 0, Column 0, "
        Me.spr80GGA.BackColor = System.Drawing.Color.Transparent
        Me.spr80GGA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr80GGA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80GGA.ContextMenuStrip = Me.mnuOption
        Me.spr80GGA.EditModeReplace = True
        Me.spr80GGA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GGA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr80GGA.Location = New System.Drawing.Point(8, 55)
        Me.spr80GGA.Margin = New System.Windows.Forms.Padding(4)
        Me.spr80GGA.Name = "spr80GGA"
        Me.spr80GGA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GGA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GGA_Sheet1})
        Me.spr80GGA.Size = New System.Drawing.Size(1395, 280)
        Me.spr80GGA.TabIndex = 70
        tipAppearance5.BackColor = System.Drawing.SystemColors.Info
        tipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GGA.TextTipAppearance = tipAppearance5
        Me.spr80GGA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GGA.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr80GGA_Sheet1.Reset()
        Me.spr80GGA_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr80GGA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr80GGA_Sheet1.ColumnCount = 11
        Me.spr80GGA_Sheet1.RowCount = 3
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Relevant Caluse under which deduction is claimed"
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name of Donee"
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Address"
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "City/Town/District"
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "State"
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Pincode"
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "PAN of Donee"
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Amount of donation (Cash)"
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Amount of donation (Other Mode)"
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Total Donation"
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Eligible Amount of donation"
        Me.spr80GGA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GGA_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GGA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80GGA_Sheet1.ColumnHeader.Rows.Get(0).Height = 62.0!
        comboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        comboBoxCellType1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        comboBoxCellType1.ItemData = New String() {"80GGA2a", "80GGA2aa", "80GGA2b", "80GGA2bb", "80GGA2c", "80GGA2cc", "80GGA2d", "80GGA2e"}
        comboBoxCellType1.Items = New String() {"80GGA(2)(a) - Sum paid to Research Association or University, college or other institution" & _
                 " for Scientific Research", "80GGA(2)(aa) - Sum paid to Research Association or University, college or other institu" & _
                 "tion for Social science or Statistical Research", "80GGA(2)(b) - Sum paid to an association or institution for Rural Development", "80GGA(2)(bb) - Sum paid to PSU or Local Authority or an association or institution ap" & _
                 "proved by the National Committee for carrying out any eligible project", "80GGA(2)(c) - Sum paid to an association or institution for Conservation of Natural " & _
                 "Resources or for afforestation", "80GGA(2)(cc) - Sum paid for Afforestation, to the funds, which are notified by Central" & _
                 " Govt.", "80GGA(2)(d) - Sum paid for Rural Development to the funds, which are notified by Cent" & _
                 "ral Govt.", "80GGA(2)(e) - Sum paid to National Urban Poverty Eradication Fund as setup and noti" & _
                 "fied by Central Govt."}
        comboBoxCellType1.ListWidth = 0
        comboBoxCellType1.MaxDrop = 15
        comboBoxCellType1.MaxLength = 500
        Me.spr80GGA_Sheet1.Columns.Get(0).CellType = comboBoxCellType1
        Me.spr80GGA_Sheet1.Columns.Get(0).Label = "Relevant Caluse under which deduction is claimed"
        Me.spr80GGA_Sheet1.Columns.Get(0).Width = 142.0!
        Me.spr80GGA_Sheet1.Columns.Get(1).Label = "Name of Donee"
        Me.spr80GGA_Sheet1.Columns.Get(1).Width = 131.0!
        Me.spr80GGA_Sheet1.Columns.Get(2).Label = "Address"
        Me.spr80GGA_Sheet1.Columns.Get(2).Width = 81.0!
        Me.spr80GGA_Sheet1.Columns.Get(3).Label = "City/Town/District"
        Me.spr80GGA_Sheet1.Columns.Get(3).Width = 103.0!
        Me.spr80GGA_Sheet1.Columns.Get(4).Label = "State"
        Me.spr80GGA_Sheet1.Columns.Get(4).Width = 78.0!
        maskCellType9.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        maskCellType9.Mask = "######"
        Me.spr80GGA_Sheet1.Columns.Get(5).CellType = maskCellType9
        Me.spr80GGA_Sheet1.Columns.Get(5).Label = "Pincode"
        Me.spr80GGA_Sheet1.Columns.Get(5).Width = 54.0!
        maskCellType10.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        maskCellType10.Mask = "UUUUU####U"
        Me.spr80GGA_Sheet1.Columns.Get(6).CellType = maskCellType10
        Me.spr80GGA_Sheet1.Columns.Get(6).Label = "PAN of Donee"
        Me.spr80GGA_Sheet1.Columns.Get(6).Width = 83.0!
        numberCellType17.DecimalPlaces = 0
        numberCellType17.MaximumValue = 99999999999999.0R
        numberCellType17.MinimumValue = 0R
        Me.spr80GGA_Sheet1.Columns.Get(7).CellType = numberCellType17
        Me.spr80GGA_Sheet1.Columns.Get(7).Label = "Amount of donation (Cash)"
        Me.spr80GGA_Sheet1.Columns.Get(7).Width = 84.0!
        numberCellType18.DecimalPlaces = 0
        numberCellType18.MaximumValue = 99999999999999.0R
        numberCellType18.MinimumValue = 0R
        Me.spr80GGA_Sheet1.Columns.Get(8).CellType = numberCellType18
        Me.spr80GGA_Sheet1.Columns.Get(8).Label = "Amount of donation (Other Mode)"
        Me.spr80GGA_Sheet1.Columns.Get(8).Width = 84.0!
        numberCellType19.DecimalPlaces = 0
        numberCellType19.MaximumValue = 99999999999999.0R
        numberCellType19.MinimumValue = 0R
        Me.spr80GGA_Sheet1.Columns.Get(9).CellType = numberCellType19
        Me.spr80GGA_Sheet1.Columns.Get(9).Label = "Total Donation"
        Me.spr80GGA_Sheet1.Columns.Get(9).Locked = True
        Me.spr80GGA_Sheet1.Columns.Get(9).Width = 86.0!
        numberCellType20.DecimalPlaces = 0
        numberCellType20.MaximumValue = 99999999999999.0R
        numberCellType20.MinimumValue = 0R
        Me.spr80GGA_Sheet1.Columns.Get(10).CellType = numberCellType20
        Me.spr80GGA_Sheet1.Columns.Get(10).Label = "Eligible Amount of donation"
        Me.spr80GGA_Sheet1.Columns.Get(10).Width = 80.0!
        Me.spr80GGA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.spr80GGA_Sheet1.RowHeader.Columns.[Default], FarPoint.Win.Spread.Column).Resizable = False
        Me.spr80GGA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GGA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GGA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GGA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GGA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(15, 12)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(1108, 27)
        Me.Label65.TabIndex = 69
        Me.Label65.Text = "SCHEDULE 80GGA -  Details of donations for scientific research or rural developme" & _
    "nt"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage10
        '
        Me.TabPage10.AutoScroll = True
        Me.TabPage10.Controls.Add(Me.mskITRUPAN)
        Me.TabPage10.Controls.Add(Me.Label124)
        Me.TabPage10.Controls.Add(Me.cboITRUITRType)
        Me.TabPage10.Controls.Add(Me.sprITRUReturn)
        Me.TabPage10.Controls.Add(Me.sprITRUReasons)
        Me.TabPage10.Controls.Add(Me.txtITRUAssesseeName)
        Me.TabPage10.Controls.Add(Me.txtITRUAdhaarId)
        Me.TabPage10.Controls.Add(Me.txtITRUAdhaarNo)
        Me.TabPage10.Controls.Add(Me.txtITRUAck)
        Me.TabPage10.Controls.Add(Me.cboITRUTaxReturn)
        Me.TabPage10.Controls.Add(Me.Label126)
        Me.TabPage10.Controls.Add(Me.cboITRUTaxcredit)
        Me.TabPage10.Controls.Add(Me.Label127)
        Me.TabPage10.Controls.Add(Me.cboITRUAssyr)
        Me.TabPage10.Controls.Add(Me.Label128)
        Me.TabPage10.Controls.Add(Me.Label129)
        Me.TabPage10.Controls.Add(Me.cboITRUField139)
        Me.TabPage10.Controls.Add(Me.Label130)
        Me.TabPage10.Controls.Add(Me.Label131)
        Me.TabPage10.Controls.Add(Me.Label132)
        Me.TabPage10.Controls.Add(Me.Label133)
        Me.TabPage10.Controls.Add(Me.Label134)
        Me.TabPage10.Controls.Add(Me.cboITRUpdatingInc)
        Me.TabPage10.Controls.Add(Me.Label135)
        Me.TabPage10.Controls.Add(Me.cboITRUfill139)
        Me.TabPage10.Controls.Add(Me.Label136)
        Me.TabPage10.Controls.Add(Me.Label137)
        Me.TabPage10.Controls.Add(Me.Label138)
        Me.TabPage10.Controls.Add(Me.Label139)
        Me.TabPage10.Controls.Add(Me.mskITRUDate)
        Me.TabPage10.Controls.Add(Me.Label140)
        Me.TabPage10.Controls.Add(Me.Label141)
        Me.TabPage10.Location = New System.Drawing.Point(124, 4)
        Me.TabPage10.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage10.Size = New System.Drawing.Size(1243, 655)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "ITR U Part A Gen"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'mskITRUPAN
        '
        Me.mskITRUPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskITRUPAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskITRUPAN.Location = New System.Drawing.Point(900, 49)
        Me.mskITRUPAN.Margin = New System.Windows.Forms.Padding(4)
        Me.mskITRUPAN.Mask = "LLLLL0000L"
        Me.mskITRUPAN.Name = "mskITRUPAN"
        Me.mskITRUPAN.Size = New System.Drawing.Size(186, 23)
        Me.mskITRUPAN.TabIndex = 284
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.Location = New System.Drawing.Point(117, 238)
        Me.Label124.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(76, 20)
        Me.Label124.TabIndex = 283
        Me.Label124.Text = "ITR Type"
        '
        'cboITRUITRType
        '
        Me.cboITRUITRType.DropDownWidth = 275
        Me.cboITRUITRType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboITRUITRType.FormattingEnabled = True
        Me.cboITRUITRType.Items.AddRange(New Object() {"(Select)", "ITR1", "ITR2", "ITR3", "ITR4", "ITR5", "ITR6", "ITR7"})
        Me.cboITRUITRType.Location = New System.Drawing.Point(313, 236)
        Me.cboITRUITRType.Margin = New System.Windows.Forms.Padding(4)
        Me.cboITRUITRType.Name = "cboITRUITRType"
        Me.cboITRUITRType.Size = New System.Drawing.Size(144, 25)
        Me.cboITRUITRType.TabIndex = 282
        '
        'sprITRUReturn
        '
        Me.sprITRUReturn.About = "3.0.2004.2005"
        Me.sprITRUReturn.AccessibleDescription = "sprITRUReturn, Sheet1, Row 0, Column 0, "
        Me.sprITRUReturn.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUReturn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprITRUReturn.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprITRUReturn.ContextMenuStrip = Me.mnuOption
        Me.sprITRUReturn.EditModeReplace = True
        Me.sprITRUReturn.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprITRUReturn.Location = New System.Drawing.Point(24, 689)
        Me.sprITRUReturn.Margin = New System.Windows.Forms.Padding(4)
        Me.sprITRUReturn.Name = "sprITRUReturn"
        Me.sprITRUReturn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprITRUReturn.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITRUReturn_Sheet1})
        Me.sprITRUReturn.Size = New System.Drawing.Size(893, 86)
        Me.sprITRUReturn.TabIndex = 281
        tipAppearance6.BackColor = System.Drawing.SystemColors.Info
        tipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprITRUReturn.TextTipAppearance = tipAppearance6
        Me.sprITRUReturn.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprITRUReturn.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprITRUReturn_Sheet1.Reset()
        Me.sprITRUReturn_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprITRUReturn_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprITRUReturn_Sheet1.ColumnCount = 3
        Me.sprITRUReturn_Sheet1.RowCount = 2
        Me.sprITRUReturn_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Year"
        Me.sprITRUReturn_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Whether revised return has been filed for the AY"
        Me.sprITRUReturn_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Whether updated return is filed for the AY"
        Me.sprITRUReturn_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUReturn_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprITRUReturn_Sheet1.ColumnHeader.Rows.Get(0).Height = 21.0!
        comboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        comboBoxCellType2.Editable = True
        comboBoxCellType2.Items = New String() {"2021", "2022"}
        Me.sprITRUReturn_Sheet1.Columns.Get(0).CellType = comboBoxCellType2
        Me.sprITRUReturn_Sheet1.Columns.Get(0).Label = "Year"
        Me.sprITRUReturn_Sheet1.Columns.Get(0).Width = 110.0!
        comboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        comboBoxCellType3.Items = New String() {"Yes", "No"}
        Me.sprITRUReturn_Sheet1.Columns.Get(1).CellType = comboBoxCellType3
        Me.sprITRUReturn_Sheet1.Columns.Get(1).Label = "Whether revised return has been filed for the AY"
        Me.sprITRUReturn_Sheet1.Columns.Get(1).Width = 245.0!
        comboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        comboBoxCellType4.Items = New String() {"Yes", "No"}
        Me.sprITRUReturn_Sheet1.Columns.Get(2).CellType = comboBoxCellType4
        Me.sprITRUReturn_Sheet1.Columns.Get(2).Label = "Whether updated return is filed for the AY"
        Me.sprITRUReturn_Sheet1.Columns.Get(2).Width = 217.0!
        Me.sprITRUReturn_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprITRUReturn_Sheet1.RowHeader.Columns.[Default], FarPoint.Win.Spread.Column).Resizable = False
        Me.sprITRUReturn_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUReturn_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprITRUReturn_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUReturn_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprITRUReturn_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprITRUReturn_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprITRUReasons.About = "3.0.2004.2005"
        Me.sprITRUReasons.AccessibleDescription = "sprITRUReasons, Sheet1, Row 0, Column 0, "
        Me.sprITRUReasons.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUReasons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprITRUReasons.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprITRUReasons.ContextMenuStrip = Me.mnuOption
        Me.sprITRUReasons.EditModeReplace = True
        Me.sprITRUReasons.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprITRUReasons.Location = New System.Drawing.Point(24, 454)
        Me.sprITRUReasons.Margin = New System.Windows.Forms.Padding(4)
        Me.sprITRUReasons.Name = "sprITRUReasons"
        Me.sprITRUReasons.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprITRUReasons.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITRUReasons_Sheet1})
        Me.sprITRUReasons.Size = New System.Drawing.Size(699, 86)
        Me.sprITRUReasons.TabIndex = 279
        tipAppearance7.BackColor = System.Drawing.SystemColors.Info
        tipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprITRUReasons.TextTipAppearance = tipAppearance7
        Me.sprITRUReasons.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprITRUReasons.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprITRUReasons_Sheet1.Reset()
        Me.sprITRUReasons_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprITRUReasons_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprITRUReasons_Sheet1.ColumnCount = 1
        Me.sprITRUReasons_Sheet1.RowCount = 2
        Me.sprITRUReasons_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Reason"
        Me.sprITRUReasons_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUReasons_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprITRUReasons_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        comboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        comboBoxCellType5.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        comboBoxCellType5.ItemData = New String() {"1", "2", "3", "4", "5", "6", "7", "OTH"}
        comboBoxCellType5.Items = New String() {"Return previously not filed", "Income not reported correctly", "Wrong heads of income chosen", "Reduction of carried forward loss", "Reduction of unabsorbed depreciation", "Reduction of tax credit u/s 115JB/115JC", "Wrong rate of tax"}
        Me.sprITRUReasons_Sheet1.Columns.Get(0).CellType = comboBoxCellType5
        Me.sprITRUReasons_Sheet1.Columns.Get(0).Label = "Reason"
        Me.sprITRUReasons_Sheet1.Columns.Get(0).Width = 325.0!
        Me.sprITRUReasons_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprITRUReasons_Sheet1.RowHeader.Columns.[Default], FarPoint.Win.Spread.Column).Resizable = False
        Me.sprITRUReasons_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUReasons_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprITRUReasons_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUReasons_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprITRUReasons_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprITRUReasons_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.txtITRUAssesseeName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUAssesseeName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUAssesseeName.Location = New System.Drawing.Point(176, 49)
        Me.txtITRUAssesseeName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUAssesseeName.Name = "txtITRUAssesseeName"
        Me.txtITRUAssesseeName.Size = New System.Drawing.Size(445, 24)
        Me.txtITRUAssesseeName.TabIndex = 253
        '
        'txtITRUAdhaarId
        '
        Me.txtITRUAdhaarId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUAdhaarId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUAdhaarId.Location = New System.Drawing.Point(735, 86)
        Me.txtITRUAdhaarId.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUAdhaarId.MaxLength = 12
        Me.txtITRUAdhaarId.Name = "txtITRUAdhaarId"
        Me.txtITRUAdhaarId.Size = New System.Drawing.Size(351, 23)
        Me.txtITRUAdhaarId.TabIndex = 255
        Me.ToolTip1.SetToolTip(Me.txtITRUAdhaarId, componentResourceManager.GetString("txtITRUAdhaarId.ToolTip"))
    End Sub

End Class
