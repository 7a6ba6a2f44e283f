Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.CellType.TextCellType
Imports FarPoint.Win.Spread.NamedStyle
Imports FarPoint.Win.Spread.TipAppearance


Partial Class frmITR1_19
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim NumberCellType80GD As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType81GD As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType82GD As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance7 As New FarPoint.Win.Spread.TipAppearance
        Dim MaskCellType6 As New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType7 As New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NumberCellType85 As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType86 As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType87 As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType88 As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance8 As New FarPoint.Win.Spread.TipAppearance
        Dim MaskCellType8 As New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType9 As New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NumberCellType92 As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType93 As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType94 As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType95 As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance9 As New FarPoint.Win.Spread.TipAppearance
        Dim MaskCellType10 As New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType11 As New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NumberCellType96 As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType97 As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType98 As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType99 As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance10 As New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType25 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim MaskCellType12 As New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType13 As New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NumberCellType100 As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType101 As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType102 As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType103 As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NamedStyle1 As New FarPoint.Win.Spread.NamedStyle("Color421", "DataAreaDefault")
        Dim NamedStyle37 As New FarPoint.Win.Spread.NamedStyle("Text511", "DataAreaDefault")
        Dim TextCellType8 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim namedStyle38 As New FarPoint.Win.Spread.NamedStyle("Color601")
        Dim namedStyle39 As New FarPoint.Win.Spread.NamedStyle("Text673")
        Dim TextCellType9 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TipAppearance11 As New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType10 As New FarPoint.Win.Spread.CellType.TextCellType
        NumberCellType80GD.DecimalPlaces = 0
        NumberCellType80GD.MaximumValue = 99999999999999.0R
        NumberCellType80GD.MinimumValue = 0
        Me.spr80GD_Sheet1.Columns.Get(7).CellType = NumberCellType80GD
        Me.spr80GD_Sheet1.Columns.Get(7).Label = "Amount of donation(Other Mode)"
        Me.spr80GD_Sheet1.Columns.Get(7).Width = 94.0!
        NumberCellType81GD.DecimalPlaces = 0
        NumberCellType81GD.MaximumValue = 99999999999999.0R
        NumberCellType81GD.MinimumValue = 0
        Me.spr80GD_Sheet1.Columns.Get(8).CellType = NumberCellType81GD
        Me.spr80GD_Sheet1.Columns.Get(8).Label = "Total Donation"
        Me.spr80GD_Sheet1.Columns.Get(8).Width = 78.0!
        NumberCellType82GD.DecimalPlaces = 0
        NumberCellType82GD.MaximumValue = 99999999999999.0R
        NumberCellType82GD.MinimumValue = 0
        Me.spr80GD_Sheet1.Columns.Get(9).CellType = NumberCellType82GD
        Me.spr80GD_Sheet1.Columns.Get(9).Label = "Eligible Amount of donation"
        Me.spr80GD_Sheet1.Columns.Get(9).Width = 98.0!
        Me.spr80GD_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.spr80GD_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.spr80GD_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GD_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GD_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GD_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr80GC
        '
        Me.spr80GC.About = "3.0.2004.2005"
        Me.spr80GC.AccessibleDescription = "spr80GC, Sheet1, Row 0, Column 0, "
        Me.spr80GC.BackColor = System.Drawing.Color.Transparent
        Me.spr80GC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr80GC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80GC.ContextMenuStrip = Me.mnuOption
        Me.spr80GC.EditModeReplace = True
        Me.spr80GC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GC.Location = New System.Drawing.Point(10, 299)
        Me.spr80GC.Name = "spr80GC"
        Me.spr80GC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GC_Sheet1})
        Me.spr80GC.Size = New System.Drawing.Size(1008, 101)
        Me.spr80GC.TabIndex = 12
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GC.TextTipAppearance = TipAppearance7
        Me.spr80GC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr80GC.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr80GC_Sheet1
        '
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
        Me.spr80GC_Sheet1.Columns.Get(2).Width = 94.0!
        Me.spr80GC_Sheet1.Columns.Get(3).Label = "State"
        Me.spr80GC_Sheet1.Columns.Get(3).Width = 88.0!
        MaskCellType6.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType6.Mask = "######"
        Me.spr80GC_Sheet1.Columns.Get(4).CellType = MaskCellType6
        Me.spr80GC_Sheet1.Columns.Get(4).Label = "Pincode"
        Me.spr80GC_Sheet1.Columns.Get(4).Width = 59.0!
        MaskCellType7.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType7.Mask = "UUUUU####U"
        Me.spr80GC_Sheet1.Columns.Get(5).CellType = MaskCellType7
        Me.spr80GC_Sheet1.Columns.Get(5).Label = "PAN of Donee"
        Me.spr80GC_Sheet1.Columns.Get(5).Width = 83.0!
        NumberCellType85.DecimalPlaces = 0
        NumberCellType85.MaximumValue = 9999999999999.0R
        NumberCellType85.MinimumValue = 0
        Me.spr80GC_Sheet1.Columns.Get(6).CellType = NumberCellType85
        Me.spr80GC_Sheet1.Columns.Get(6).Label = "Amount of donation(Cash)"
        Me.spr80GC_Sheet1.Columns.Get(6).Width = 87.0!
        NumberCellType86.DecimalPlaces = 0
        NumberCellType86.MaximumValue = 99999999999999.0R
        NumberCellType86.MinimumValue = 0
        Me.spr80GC_Sheet1.Columns.Get(7).CellType = NumberCellType86
        Me.spr80GC_Sheet1.Columns.Get(7).Label = "Amount of donation(Other Mode)"
        Me.spr80GC_Sheet1.Columns.Get(7).Width = 97.0!
        NumberCellType87.DecimalPlaces = 0
        NumberCellType87.MaximumValue = 99999999999999.0R
        NumberCellType87.MinimumValue = 0
        Me.spr80GC_Sheet1.Columns.Get(8).CellType = NumberCellType87
        Me.spr80GC_Sheet1.Columns.Get(8).Label = "Total donation"
        Me.spr80GC_Sheet1.Columns.Get(8).Width = 78.0!
        NumberCellType88.DecimalPlaces = 0
        NumberCellType88.MaximumValue = 99999999999999.0R
        NumberCellType88.MinimumValue = 0
        Me.spr80GC_Sheet1.Columns.Get(9).CellType = NumberCellType88
        Me.spr80GC_Sheet1.Columns.Get(9).Label = "Eligible Amount of donation"
        Me.spr80GC_Sheet1.Columns.Get(9).Width = 95.0!
        Me.spr80GC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.spr80GC_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.spr80GC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr80GB
        '
        Me.spr80GB.About = "3.0.2004.2005"
        Me.spr80GB.AccessibleDescription = "spr80GB, Sheet1, Row 0, Column 0, "
        Me.spr80GB.BackColor = System.Drawing.Color.Transparent
        Me.spr80GB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr80GB.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80GB.ContextMenuStrip = Me.mnuOption
        Me.spr80GB.EditModeReplace = True
        Me.spr80GB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GB.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GB.Location = New System.Drawing.Point(4, 160)
        Me.spr80GB.Name = "spr80GB"
        Me.spr80GB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GB_Sheet1})
        Me.spr80GB.Size = New System.Drawing.Size(1004, 104)
        Me.spr80GB.TabIndex = 11
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GB.TextTipAppearance = TipAppearance8
        Me.spr80GB.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr80GB.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr80GB_Sheet1
        '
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
        MaskCellType8.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType8.Mask = "######"
        Me.spr80GB_Sheet1.Columns.Get(4).CellType = MaskCellType8
        Me.spr80GB_Sheet1.Columns.Get(4).Label = "Pincode"
        Me.spr80GB_Sheet1.Columns.Get(4).Width = 61.0!
        MaskCellType9.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType9.Mask = "UUUUU####U"
        Me.spr80GB_Sheet1.Columns.Get(5).CellType = MaskCellType9
        Me.spr80GB_Sheet1.Columns.Get(5).Label = "PAN of Donee"
        Me.spr80GB_Sheet1.Columns.Get(5).Width = 81.0!
        NumberCellType92.DecimalPlaces = 0
        NumberCellType92.MaximumValue = 99999999999999.0R
        NumberCellType92.MinimumValue = 0
        Me.spr80GB_Sheet1.Columns.Get(6).CellType = NumberCellType92
        Me.spr80GB_Sheet1.Columns.Get(6).Label = "Amount of donation(Cash)"
        Me.spr80GB_Sheet1.Columns.Get(6).Width = 87.0!
        NumberCellType93.DecimalPlaces = 0
        NumberCellType93.MaximumValue = 9999999999.0R
        NumberCellType93.MinimumValue = 0
        Me.spr80GB_Sheet1.Columns.Get(7).CellType = NumberCellType93
        Me.spr80GB_Sheet1.Columns.Get(7).Label = "Amount of donation (Other Mode)"
        Me.spr80GB_Sheet1.Columns.Get(7).Width = 92.0!
        NumberCellType94.DecimalPlaces = 0
        NumberCellType94.MaximumValue = 99999999999999.0R
        NumberCellType94.MinimumValue = 0
        Me.spr80GB_Sheet1.Columns.Get(8).CellType = NumberCellType94
        Me.spr80GB_Sheet1.Columns.Get(8).Label = "Total Donation"
        Me.spr80GB_Sheet1.Columns.Get(8).Width = 82.0!
        NumberCellType95.DecimalPlaces = 0
        NumberCellType95.MaximumValue = 99999999999999.0R
        NumberCellType95.MinimumValue = 0
        Me.spr80GB_Sheet1.Columns.Get(9).CellType = NumberCellType95
        Me.spr80GB_Sheet1.Columns.Get(9).Label = "Eligible Amount of donation"
        Me.spr80GB_Sheet1.Columns.Get(9).Width = 95.0!
        Me.spr80GB_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.spr80GB_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.spr80GB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GB_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr80GA
        '
        Me.spr80GA.About = "3.0.2004.2005"
        Me.spr80GA.AccessibleDescription = "spr80GA, Sheet1, Row 0, Column 0, "
        Me.spr80GA.BackColor = System.Drawing.Color.Transparent
        Me.spr80GA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr80GA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80GA.ContextMenuStrip = Me.mnuOption
        Me.spr80GA.EditModeReplace = True
        Me.spr80GA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GA.Location = New System.Drawing.Point(3, 36)
        Me.spr80GA.Name = "spr80GA"
        Me.spr80GA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GA_Sheet1})
        Me.spr80GA.Size = New System.Drawing.Size(1015, 94)
        Me.spr80GA.TabIndex = 10
        TipAppearance9.BackColor = System.Drawing.SystemColors.Info
        TipAppearance9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance9.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GA.TextTipAppearance = TipAppearance9
        Me.spr80GA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr80GA.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr80GA_Sheet1
        '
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
        MaskCellType10.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType10.Mask = "######"
        Me.spr80GA_Sheet1.Columns.Get(4).CellType = MaskCellType10
        Me.spr80GA_Sheet1.Columns.Get(4).Label = "Pincode"
        Me.spr80GA_Sheet1.Columns.Get(4).Width = 54.0!
        MaskCellType11.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType11.Mask = "UUUUU####U"
        Me.spr80GA_Sheet1.Columns.Get(5).CellType = MaskCellType11
        Me.spr80GA_Sheet1.Columns.Get(5).Label = "PAN of Donee"
        Me.spr80GA_Sheet1.Columns.Get(5).Width = 83.0!
        NumberCellType96.DecimalPlaces = 0
        NumberCellType96.MaximumValue = 99999999999999.0R
        NumberCellType96.MinimumValue = 0
        Me.spr80GA_Sheet1.Columns.Get(6).CellType = NumberCellType96
        Me.spr80GA_Sheet1.Columns.Get(6).Label = "Amount of donation (Cash)"
        Me.spr80GA_Sheet1.Columns.Get(6).Width = 114.0!
        NumberCellType97.DecimalPlaces = 0
        NumberCellType97.MaximumValue = 99999999999999.0R
        NumberCellType97.MinimumValue = 0
        Me.spr80GA_Sheet1.Columns.Get(7).CellType = NumberCellType97
        Me.spr80GA_Sheet1.Columns.Get(7).Label = "Amount of donation (Other Mode)"
        Me.spr80GA_Sheet1.Columns.Get(7).Width = 120.0!
        NumberCellType98.DecimalPlaces = 0
        NumberCellType98.MaximumValue = 99999999999999.0R
        NumberCellType98.MinimumValue = 0
        Me.spr80GA_Sheet1.Columns.Get(8).CellType = NumberCellType98
        Me.spr80GA_Sheet1.Columns.Get(8).Label = "Total Donation"
        Me.spr80GA_Sheet1.Columns.Get(8).Width = 86.0!
        NumberCellType99.DecimalPlaces = 0
        NumberCellType99.MaximumValue = 99999999999999.0R
        NumberCellType99.MinimumValue = 0
        Me.spr80GA_Sheet1.Columns.Get(9).CellType = NumberCellType99
        Me.spr80GA_Sheet1.Columns.Get(9).Label = "Eligible Amount of donation"
        Me.spr80GA_Sheet1.Columns.Get(9).Width = 95.0!
        Me.spr80GA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.spr80GA_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.spr80GA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(423, 579)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(161, 15)
        Me.Label84.TabIndex = 9
        Me.Label84.Text = "E.Total donations[A+B+C+D]"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(4, 420)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(350, 15)
        Me.Label83.TabIndex = 8
        Me.Label83.Text = "D.Donation entitled for 50% deduction subject to qualifying limit"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(4, 282)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(362, 15)
        Me.Label82.TabIndex = 7
        Me.Label82.Text = "C.Donations entitled for 100% deduction subject to qualifying limit"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(4, 142)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(336, 15)
        Me.Label81.TabIndex = 6
        Me.Label81.Text = "B.Donation entitled for 50% deduction without qualifying limit"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(10, 18)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(348, 15)
        Me.Label80.TabIndex = 5
        Me.Label80.Text = "A.Donations entitled for 100% deduction without qualifying limit"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.txt80GGAOthMode)
        Me.TabPage9.Controls.Add(Me.txt80GGACash)
        Me.TabPage9.Controls.Add(Me.txt80GGAEligibleDon)
        Me.TabPage9.Controls.Add(Me.txt80GGADonation)
        Me.TabPage9.Controls.Add(Me.spr80GGA)
        Me.TabPage9.Controls.Add(Me.Label65)
        Me.TabPage9.Location = New System.Drawing.Point(124, 4)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(1041, 634)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "80GGA Details"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'txt80GGAOthMode
        '
        Me.txt80GGAOthMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt80GGAOthMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt80GGAOthMode.Location = New System.Drawing.Point(738, 279)
        Me.txt80GGAOthMode.Name = "txt80GGAOthMode"
        Me.txt80GGAOthMode.ReadOnly = True
        Me.txt80GGAOthMode.Size = New System.Drawing.Size(95, 21)
        Me.txt80GGAOthMode.TabIndex = 74
        Me.txt80GGAOthMode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt80GGACash
        '
        Me.txt80GGACash.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt80GGACash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt80GGACash.Location = New System.Drawing.Point(625, 279)
        Me.txt80GGACash.Name = "txt80GGACash"
        Me.txt80GGACash.ReadOnly = True
        Me.txt80GGACash.Size = New System.Drawing.Size(95, 21)
        Me.txt80GGACash.TabIndex = 73
        Me.txt80GGACash.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt80GGAEligibleDon
        '
        Me.txt80GGAEligibleDon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt80GGAEligibleDon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt80GGAEligibleDon.Location = New System.Drawing.Point(940, 279)
        Me.txt80GGAEligibleDon.Name = "txt80GGAEligibleDon"
        Me.txt80GGAEligibleDon.ReadOnly = True
        Me.txt80GGAEligibleDon.Size = New System.Drawing.Size(96, 21)
        Me.txt80GGAEligibleDon.TabIndex = 72
        Me.txt80GGAEligibleDon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt80GGADonation
        '
        Me.txt80GGADonation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt80GGADonation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt80GGADonation.Location = New System.Drawing.Point(839, 279)
        Me.txt80GGADonation.Name = "txt80GGADonation"
        Me.txt80GGADonation.ReadOnly = True
        Me.txt80GGADonation.Size = New System.Drawing.Size(95, 21)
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
        Me.spr80GGA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GGA.Location = New System.Drawing.Point(6, 45)
        Me.spr80GGA.Name = "spr80GGA"
        Me.spr80GGA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GGA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GGA_Sheet1})
        Me.spr80GGA.Size = New System.Drawing.Size(1047, 228)
        Me.spr80GGA.TabIndex = 70
        TipAppearance10.BackColor = System.Drawing.SystemColors.Info
        TipAppearance10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance10.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GGA.TextTipAppearance = TipAppearance10
        Me.spr80GGA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr80GGA.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr80GGA_Sheet1
        '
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
        ComboBoxCellType25.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType25.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType25.ItemData = New String() {"80GGA2a", "80GGA2aa", "80GGA2b", "80GGA2bb", "80GGA2c", "80GGA2cc", "80GGA2d", "80GGA2e"}
        ComboBoxCellType25.Items = New String() {"80GGA(2)(a) - Sum paid to Research Association or University, college or other institution for S" &
                "cientific Research", "80GGA(2)(aa) - Sum paid to Research Association or University, college or other inst" &
                "itution for Social science or Statistical Research", "80GGA(2)(b) - Sum paid to an association or institution for Rural Development", "80GGA(2)(bb) - Sum paid to PSU or Local Authority or an association or institution ap" &
                "proved by the National Committee for carrying out any eligible project", "80GGA(2)(c) - Sum paid to an association or institution for Conservation of Natur" &
                "al Resources or for afforestation", "80GGA(2)(cc) - Sum paid for Afforestation, to the funds, which are notified by Cent" &
                "ral Govt.", "80GGA(2)(d) - Sum paid for Rural Development to the funds, which are notified by " &
                "Central Govt.", "80GGA(2)(e) - Sum paid to National Urban Poverty Eradication Fund as setup and n" &
                "otified by Central Govt."}
        ComboBoxCellType25.ListWidth = 0
        ComboBoxCellType25.MaxDrop = 15
        ComboBoxCellType25.MaxLength = 500
        Me.spr80GGA_Sheet1.Columns.Get(0).CellType = ComboBoxCellType25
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
        MaskCellType12.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType12.Mask = "######"
        Me.spr80GGA_Sheet1.Columns.Get(5).CellType = MaskCellType12
        Me.spr80GGA_Sheet1.Columns.Get(5).Label = "Pincode"
        Me.spr80GGA_Sheet1.Columns.Get(5).Width = 54.0!
        MaskCellType13.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType13.Mask = "UUUUU####U"
        Me.spr80GGA_Sheet1.Columns.Get(6).CellType = MaskCellType13
        Me.spr80GGA_Sheet1.Columns.Get(6).Label = "PAN of Donee"
        Me.spr80GGA_Sheet1.Columns.Get(6).Width = 83.0!
        NumberCellType100.DecimalPlaces = 0
        NumberCellType100.MaximumValue = 99999999999999.0R
        NumberCellType100.MinimumValue = 0
        Me.spr80GGA_Sheet1.Columns.Get(7).CellType = NumberCellType100
        Me.spr80GGA_Sheet1.Columns.Get(7).Label = "Amount of donation (Cash)"
        Me.spr80GGA_Sheet1.Columns.Get(7).Width = 84.0!
        NumberCellType101.DecimalPlaces = 0
        NumberCellType101.MaximumValue = 99999999999999.0R
        NumberCellType101.MinimumValue = 0
        Me.spr80GGA_Sheet1.Columns.Get(8).CellType = NumberCellType101
        Me.spr80GGA_Sheet1.Columns.Get(8).Label = "Amount of donation (Other Mode)"
        Me.spr80GGA_Sheet1.Columns.Get(8).Width = 84.0!
        NumberCellType102.DecimalPlaces = 0
        NumberCellType102.MaximumValue = 99999999999999.0R
        NumberCellType102.MinimumValue = 0
        Me.spr80GGA_Sheet1.Columns.Get(9).CellType = NumberCellType102
        Me.spr80GGA_Sheet1.Columns.Get(9).Label = "Total Donation"
        Me.spr80GGA_Sheet1.Columns.Get(9).Locked = True
        Me.spr80GGA_Sheet1.Columns.Get(9).Width = 86.0!
        NumberCellType103.DecimalPlaces = 0
        NumberCellType103.MaximumValue = 99999999999999.0R
        NumberCellType103.MinimumValue = 0
        Me.spr80GGA_Sheet1.Columns.Get(10).CellType = NumberCellType103
        Me.spr80GGA_Sheet1.Columns.Get(10).Label = "Eligible Amount of donation"
        Me.spr80GGA_Sheet1.Columns.Get(10).Width = 80.0!
        Me.spr80GGA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.spr80GGA_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.spr80GGA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GGA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GGA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GGA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GGA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(11, 10)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(831, 22)
        Me.Label65.TabIndex = 69
        Me.Label65.Text = "SCHEDULE 80GGA -  Details of donations for scientific research or rural developme" &
    "nt"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label125)
        Me.TabPage7.Controls.Add(Me.sprValidation)
        Me.TabPage7.Location = New System.Drawing.Point(124, 4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(1041, 634)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Validation Report"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label125
        '
        Me.Label125.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label125.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label125.Location = New System.Drawing.Point(7, 8)
        Me.Label125.Name = "Label125"
        Me.Label125.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label125.Size = New System.Drawing.Size(864, 25)
        Me.Label125.TabIndex = 117
        Me.Label125.Text = "Validation"
        '
        'sprValidation
        '
        Me.sprValidation.About = "3.0.2004.2005"
        Me.sprValidation.AccessibleDescription = "sprValidation, Sheet1, Row 0, Column 0, "
        Me.sprValidation.BackColor = System.Drawing.Color.Transparent
        Me.sprValidation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprValidation.EditModeReplace = True
        Me.sprValidation.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprValidation.Location = New System.Drawing.Point(6, 40)
        Me.sprValidation.Name = "sprValidation"
        NamedStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle1.Parent = "DataAreaDefault"
        TextCellType8.MaxLength = 60
        NamedStyle37.CellType = TextCellType8
        NamedStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle37.Parent = "DataAreaDefault"
        namedStyle38.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        namedStyle38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        namedStyle38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        namedStyle39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType9.MaxLength = 500
        TextCellType9.Multiline = True
        namedStyle39.CellType = TextCellType9
        namedStyle39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        namedStyle39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        namedStyle39.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        namedStyle39.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprValidation.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle37, namedStyle38, namedStyle39})
        Me.sprValidation.RetainSelectionBlock = False
        Me.sprValidation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprValidation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprValidation_Sheet1})
        Me.sprValidation.Size = New System.Drawing.Size(871, 522)
        Me.sprValidation.TabIndex = 116
        TipAppearance11.BackColor = System.Drawing.SystemColors.Info
        TipAppearance11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance11.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprValidation.TextTipAppearance = TipAppearance11
        Me.sprValidation.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprValidation.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprValidation_Sheet1
        '
        Me.sprValidation_Sheet1.Reset()
        Me.sprValidation_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprValidation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprValidation_Sheet1.ColumnCount = 1
        Me.sprValidation_Sheet1.RowCount = 50
        Me.sprValidation_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "  "
        TextCellType10.Multiline = True
        TextCellType10.WordWrap = True
        Me.sprValidation_Sheet1.Columns.Get(0).CellType = TextCellType10
        Me.sprValidation_Sheet1.Columns.Get(0).Label = "  "
        Me.sprValidation_Sheet1.Columns.Get(0).Width = 814.0!
        CType(Me.sprValidation_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprValidation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.LemonChiffon
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.OwnerDraw = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'frmITR1_19
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1169, 713)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "frmITR1_19"
        Me.Text = "Form-ITR1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PicDSC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picValidateXML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicFillFrmComputation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicNonEReturnAckno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicValidateData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicUploadReturn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicImportXML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicGenerateXML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ITRTab.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.mnuOption.ResumeLayout(False)
        CType(Me.sprOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprOS_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSalAllowance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSalAllowance_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.sprDeduction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDeduction_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprExemptIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprExemptIncome_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.sprSchBA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchBA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.sprTDS26QC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTDS26QC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTCS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTCS_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTxPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTxPayment_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTDS16A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTDS16A_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTDS16AB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTDS16AB_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.sprPreviewTDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPreviewTDS_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.spr80GD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80GD_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80GC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80GC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80GB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80GB_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80GA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80GA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        CType(Me.spr80GGA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80GGA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        CType(Me.sprValidation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprValidation_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
