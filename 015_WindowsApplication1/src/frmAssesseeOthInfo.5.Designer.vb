Partial Class frmAssesseeOthInfo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim CellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CellType22 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CellType27 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType29 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim CellType30 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CellType36 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType37 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType

        sprAOPDetails_Sheet1.Columns.Get(3).CellType = CellType1
        sprAOPDetails_Sheet1.Columns.Get(3).Label = "Name of Premises / Building / Village"
        sprAOPDetails_Sheet1.Columns.Get(3).Width = 149.0!
        sprAOPDetails_Sheet1.Columns.Get(4).CellType = CellType2
        sprAOPDetails_Sheet1.Columns.Get(4).Label = "Road / Street / Post Office"
        sprAOPDetails_Sheet1.Columns.Get(4).Width = 110.0!
        sprAOPDetails_Sheet1.Columns.Get(5).CellType = CellType3
        sprAOPDetails_Sheet1.Columns.Get(5).Label = "Area / Locality *"
        sprAOPDetails_Sheet1.Columns.Get(5).Width = 82.0!
        sprAOPDetails_Sheet1.Columns.Get(6).CellType = CellType4
        sprAOPDetails_Sheet1.Columns.Get(6).Label = "Town / City / District *"
        sprAOPDetails_Sheet1.Columns.Get(6).Width = 109.0!
        sprAOPDetails_Sheet1.Columns.Get(7).CellType = CellType5
        sprAOPDetails_Sheet1.Columns.Get(7).Label = "State *"
        sprAOPDetails_Sheet1.Columns.Get(7).Width = 90.0!
        sprAOPDetails_Sheet1.Columns.Get(8).CellType = CellType6
        sprAOPDetails_Sheet1.Columns.Get(8).Label = "Country *"
        CellType7.MaxLength = 6
        sprAOPDetails_Sheet1.Columns.Get(9).CellType = CellType7
        sprAOPDetails_Sheet1.Columns.Get(9).Label = "Pincode *"
        sprAOPDetails_Sheet1.Columns.Get(9).Width = 86.0!
        CellType8.DecimalPlaces = 0
        CellType8.MaximumValue = 99999999999999.0R
        CellType8.MinimumValue = -99999999999999.0R
        sprAOPDetails_Sheet1.Columns.Get(10).CellType = CellType8
        sprAOPDetails_Sheet1.Columns.Get(10).Label = "Assessee’s investment in the firm/ AOP on cost basis"
        sprAOPDetails_Sheet1.Columns.Get(10).Width = 149.0!
        sprAOPDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        sprAOPDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprImmovableAsset
        '
        Me.sprImmovableAsset.About = "3.0.2004.2005"
        Me.sprImmovableAsset.AccessibleDescription = "sprImmovableAsset, Sheet1, Row 0, Column 0, "
        Me.sprImmovableAsset.BackColor = System.Drawing.Color.Transparent
        Me.sprImmovableAsset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprImmovableAsset.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprImmovableAsset.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprImmovableAsset.Location = New System.Drawing.Point(33, 149)
        Me.sprImmovableAsset.Margin = New System.Windows.Forms.Padding(4)
        Me.sprImmovableAsset.Name = "sprImmovableAsset"
        Me.sprImmovableAsset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprImmovableAsset.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprImmovableAsset_Sheet1})
        Me.sprImmovableAsset.Size = New System.Drawing.Size(1225, 124)
        Me.sprImmovableAsset.TabIndex = 210
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprImmovableAsset.TextTipAppearance = TipAppearance2
        Me.sprImmovableAsset.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprImmovableAsset.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprImmovableAsset_Sheet1
        '
        Me.sprImmovableAsset_Sheet1.Reset()
        Me.sprImmovableAsset_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprImmovableAsset_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprImmovableAsset_Sheet1.ColumnCount = 10
        Me.sprImmovableAsset_Sheet1.RowCount = 2
        Me.sprImmovableAsset_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Description *"
        Me.sprImmovableAsset_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Flat / Door / Block No. *"
        Me.sprImmovableAsset_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Name of Premises / Building / Village"
        Me.sprImmovableAsset_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Road / Street / Post Office"
        Me.sprImmovableAsset_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Area / Locality *"
        Me.sprImmovableAsset_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Town / City / District *"
        Me.sprImmovableAsset_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "State *"
        Me.sprImmovableAsset_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Country *"
        Me.sprImmovableAsset_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Pincode *"
        Me.sprImmovableAsset_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Amount(Cost in Rs.) *"
        Me.sprImmovableAsset_Sheet1.ColumnHeader.Rows.Get(0).Height = 41.0!
        CellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        CellType9.Editable = True
        CellType9.Items = New String() {"Land", "Building"}
        Me.sprImmovableAsset_Sheet1.Columns.Get(0).CellType = CellType9
        Me.sprImmovableAsset_Sheet1.Columns.Get(0).Label = "Description *"
        Me.sprImmovableAsset_Sheet1.Columns.Get(0).Width = 161.0!
        Me.sprImmovableAsset_Sheet1.Columns.Get(1).CellType = CellType10
        Me.sprImmovableAsset_Sheet1.Columns.Get(1).Label = "Flat / Door / Block No. *"
        Me.sprImmovableAsset_Sheet1.Columns.Get(1).Width = 99.0!
        Me.sprImmovableAsset_Sheet1.Columns.Get(2).CellType = CellType11
        Me.sprImmovableAsset_Sheet1.Columns.Get(2).Label = "Name of Premises / Building / Village"
        Me.sprImmovableAsset_Sheet1.Columns.Get(2).Width = 149.0!
        Me.sprImmovableAsset_Sheet1.Columns.Get(3).CellType = CellType12
        Me.sprImmovableAsset_Sheet1.Columns.Get(3).Label = "Road / Street / Post Office"
        Me.sprImmovableAsset_Sheet1.Columns.Get(3).Width = 110.0!
        Me.sprImmovableAsset_Sheet1.Columns.Get(4).CellType = CellType13
        Me.sprImmovableAsset_Sheet1.Columns.Get(4).Label = "Area / Locality *"
        Me.sprImmovableAsset_Sheet1.Columns.Get(4).Width = 82.0!
        Me.sprImmovableAsset_Sheet1.Columns.Get(5).CellType = CellType14
        Me.sprImmovableAsset_Sheet1.Columns.Get(5).Label = "Town / City / District *"
        Me.sprImmovableAsset_Sheet1.Columns.Get(5).Width = 109.0!
        Me.sprImmovableAsset_Sheet1.Columns.Get(6).Label = "State *"
        Me.sprImmovableAsset_Sheet1.Columns.Get(6).Width = 90.0!
        Me.sprImmovableAsset_Sheet1.Columns.Get(7).Label = "Country *"
        Me.sprImmovableAsset_Sheet1.Columns.Get(7).Width = 76.0!
        CellType15.MaxLength = 6
        Me.sprImmovableAsset_Sheet1.Columns.Get(8).CellType = CellType15
        Me.sprImmovableAsset_Sheet1.Columns.Get(8).Label = "Pincode *"
        Me.sprImmovableAsset_Sheet1.Columns.Get(8).Width = 86.0!
        CellType16.DecimalPlaces = 0
        CellType16.MaximumValue = 99999999999999.0R
        CellType16.MinimumValue = -99999999999999.0R
        Me.sprImmovableAsset_Sheet1.Columns.Get(9).CellType = CellType16
        Me.sprImmovableAsset_Sheet1.Columns.Get(9).Label = "Amount(Cost in Rs.) *"
        Me.sprImmovableAsset_Sheet1.Columns.Get(9).Width = 107.0!
        Me.sprImmovableAsset_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprImmovableAsset_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprSchAL17
        '
        Me.sprSchAL17.About = "3.0.2004.2005"
        Me.sprSchAL17.AccessibleDescription = "sprSchAL17, Sheet1, Row 0, Column 0, B.  Details of movable asset"
        Me.sprSchAL17.BackColor = System.Drawing.Color.Transparent
        Me.sprSchAL17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchAL17.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchAL17.EditModeReplace = True
        Me.sprSchAL17.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprSchAL17.Location = New System.Drawing.Point(33, 278)
        Me.sprSchAL17.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchAL17.Name = "sprSchAL17"
        Me.sprSchAL17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchAL17.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchAL17_Sheet1})
        Me.sprSchAL17.Size = New System.Drawing.Size(929, 251)
        Me.sprSchAL17.TabIndex = 209
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchAL17.TextTipAppearance = TipAppearance3
        Me.sprSchAL17.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        '
        'sprSchAL17_Sheet1
        '
        Me.sprSchAL17_Sheet1.Reset()
        Me.sprSchAL17_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSchAL17_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchAL17_Sheet1.ColumnCount = 2
        Me.sprSchAL17_Sheet1.RowCount = 10
        Me.sprSchAL17_Sheet1.Cells.Get(0, 0).Value = "B.  Details of movable asset"
        Me.sprSchAL17_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.SystemColors.Control
        Me.sprSchAL17_Sheet1.Cells.Get(1, 0).Value = "i. Jewellery, bullion etc."
        Me.sprSchAL17_Sheet1.Cells.Get(2, 0).Value = "ii. Archaeological collections, drawings, painting, sculpture or any work of art"
        Me.sprSchAL17_Sheet1.Cells.Get(3, 0).Value = "iii. Vehicles, yachts, boats and aircrafts"
        Me.sprSchAL17_Sheet1.Cells.Get(4, 0).Value = "iv. Financial Asset"
        Me.sprSchAL17_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.SystemColors.Control
        Me.sprSchAL17_Sheet1.Cells.Get(5, 0).Value = "        (a)  Bank (including all deposits)"
        Me.sprSchAL17_Sheet1.Cells.Get(6, 0).Value = "        (b)  Shares and securities"
        Me.sprSchAL17_Sheet1.Cells.Get(7, 0).Value = "        (c)  Insurance policies"
        Me.sprSchAL17_Sheet1.Cells.Get(8, 0).Value = "        (b)  Loans and advances given"
        Me.sprSchAL17_Sheet1.Cells.Get(9, 0).Value = "        (d)  Cash in hand"
        Me.sprSchAL17_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Particulars of Asset"
        Me.sprSchAL17_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount (Cost) (Rs.)"
        Me.sprSchAL17_Sheet1.ColumnHeader.Visible = False
        Me.sprSchAL17_Sheet1.Columns.Get(0).BackColor = System.Drawing.SystemColors.Control
        Me.sprSchAL17_Sheet1.Columns.Get(0).CellType = CellType17
        Me.sprSchAL17_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchAL17_Sheet1.Columns.Get(0).Label = "Particulars of Asset"
        Me.sprSchAL17_Sheet1.Columns.Get(0).Locked = False
        Me.sprSchAL17_Sheet1.Columns.Get(0).TabStop = False
        Me.sprSchAL17_Sheet1.Columns.Get(0).Width = 457.0!
        CellType18.DecimalPlaces = 0
        CellType18.MaximumValue = 99999999999999.0R
        CellType18.MinimumValue = -99999999999999.0R
        Me.sprSchAL17_Sheet1.Columns.Get(1).CellType = CellType18
        Me.sprSchAL17_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchAL17_Sheet1.Columns.Get(1).Label = "Amount (Cost) (Rs.)"
        Me.sprSchAL17_Sheet1.Columns.Get(1).Width = 230.0!
        Me.sprSchAL17_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSchAL17_Sheet1.RowHeader.Columns.Get(0).Width = 38.0!
        Me.sprSchAL17_Sheet1.RowHeader.Visible = False
        Me.sprSchAL17_Sheet1.Rows.Get(0).Locked = True
        Me.sprSchAL17_Sheet1.Rows.Get(4).Locked = True
        Me.sprSchAL17_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprSchAL
        '
        Me.sprSchAL.About = "3.0.2004.2005"
        Me.sprSchAL.AccessibleDescription = "sprSchAL, Sheet1, Row 0, Column 0, A Particulars of Assets"
        Me.sprSchAL.BackColor = System.Drawing.Color.Transparent
        Me.sprSchAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchAL.EditModeReplace = True
        Me.sprSchAL.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprSchAL.Location = New System.Drawing.Point(31, 148)
        Me.sprSchAL.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchAL.Name = "sprSchAL"
        Me.sprSchAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchAL.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchAL_Sheet1})
        Me.sprSchAL.Size = New System.Drawing.Size(954, 402)
        Me.sprSchAL.TabIndex = 119
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchAL.TextTipAppearance = TipAppearance4
        Me.sprSchAL.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        '
        'sprSchAL_Sheet1
        '
        Me.sprSchAL_Sheet1.Reset()
        Me.sprSchAL_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSchAL_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchAL_Sheet1.ColumnCount = 2
        Me.sprSchAL_Sheet1.RowCount = 16
        Me.sprSchAL_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchAL_Sheet1.Cells.Get(0, 0).Value = "A Particulars of Assets"
        Me.sprSchAL_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchAL_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprSchAL_Sheet1.Cells.Get(1, 0).Value = "1    Immovable Assets"
        Me.sprSchAL_Sheet1.Cells.Get(1, 1).Locked = True
        Me.sprSchAL_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchAL_Sheet1.Cells.Get(2, 0).Value = "        Land"
        Me.sprSchAL_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchAL_Sheet1.Cells.Get(3, 0).Value = "       Building"
        Me.sprSchAL_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchAL_Sheet1.Cells.Get(4, 0).Locked = False
        Me.sprSchAL_Sheet1.Cells.Get(4, 0).Value = "2    Movable Assets"
        Me.sprSchAL_Sheet1.Cells.Get(4, 1).Locked = False
        Me.sprSchAL_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchAL_Sheet1.Cells.Get(5, 0).Value = "      a). Financial Assets"
        Me.sprSchAL_Sheet1.Cells.Get(5, 1).Locked = False
        Me.sprSchAL_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprSchAL_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchAL_Sheet1.Cells.Get(6, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchAL_Sheet1.Cells.Get(6, 0).Value = "            i.  Deposit in Bank (including balance in any account) ( for ITR 3 / 4)"
        Me.sprSchAL_Sheet1.Cells.Get(6, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSchAL_Sheet1.Cells.Get(7, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprSchAL_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchAL_Sheet1.Cells.Get(7, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchAL_Sheet1.Cells.Get(7, 0).Value = "            ii.  Shared and Securities                                                        ( for ITR 3 / 4)"
        Me.sprSchAL_Sheet1.Cells.Get(7, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSchAL_Sheet1.Cells.Get(8, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprSchAL_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchAL_Sheet1.Cells.Get(8, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchAL_Sheet1.Cells.Get(8, 0).Value = "            iii.  Insurance Policies                                                               ( for ITR 3 /4)"
        Me.sprSchAL_Sheet1.Cells.Get(8, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSchAL_Sheet1.Cells.Get(9, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprSchAL_Sheet1.Cells.Get(9, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchAL_Sheet1.Cells.Get(9, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchAL_Sheet1.Cells.Get(9, 0).Value = "            iv.  Loans and Advance given                                               ( for ITR 3 /4)"
        Me.sprSchAL_Sheet1.Cells.Get(9, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSchAL_Sheet1.Cells.Get(10, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprSchAL_Sheet1.Cells.Get(10, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchAL_Sheet1.Cells.Get(10, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchAL_Sheet1.Cells.Get(10, 0).Value = "            v.  Cash in hand"
        Me.sprSchAL_Sheet1.Cells.Get(10, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSchAL_Sheet1.Cells.Get(11, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchAL_Sheet1.Cells.Get(11, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchAL_Sheet1.Cells.Get(11, 0).Value = "      b) Jewellery, bullion etc."
        CellType19.MaxLength = 500
        CellType19.Multiline = True
        CellType19.WordWrap = True
        Me.sprSchAL_Sheet1.Cells.Get(12, 0).CellType = CellType19
        Me.sprSchAL_Sheet1.Cells.Get(12, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchAL_Sheet1.Cells.Get(12, 0).Value = "      c) Archaeological collections, drawings, painting, sculpture or any work of art"
        Me.sprSchAL_Sheet1.Cells.Get(13, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchAL_Sheet1.Cells.Get(13, 0).Value = "      d) Vehicles, yachts, boats and aircrafts"
        Me.sprSchAL_Sheet1.Cells.Get(14, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchAL_Sheet1.Cells.Get(14, 0).Value = "Total"
        Me.sprSchAL_Sheet1.Cells.Get(14, 1).BackColor = System.Drawing.SystemColors.Control
        Me.sprSchAL_Sheet1.Cells.Get(14, 1).Formula = "SUM(R[-12]C:R[-1]C)"
        Me.sprSchAL_Sheet1.Cells.Get(14, 1).TabStop = False
        Me.sprSchAL_Sheet1.Cells.Get(14, 1).Value = 0.0R
        Me.sprSchAL_Sheet1.Cells.Get(15, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchAL_Sheet1.Cells.Get(15, 0).Value = "B. Liability in relation to Assets at A"
        Me.sprSchAL_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Particulars of Asset"
        Me.sprSchAL_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount (Cost) (Rs.)"
        Me.sprSchAL_Sheet1.ColumnHeader.Visible = False
        Me.sprSchAL_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprSchAL_Sheet1.Columns.Get(0).CellType = CellType20
        Me.sprSchAL_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchAL_Sheet1.Columns.Get(0).Label = "Particulars of Asset"
        Me.sprSchAL_Sheet1.Columns.Get(0).Locked = True
        Me.sprSchAL_Sheet1.Columns.Get(0).TabStop = False
        Me.sprSchAL_Sheet1.Columns.Get(0).Width = 477.0!
        CellType21.DecimalPlaces = 0
        CellType21.MaximumValue = 99999999999999.0R
        CellType21.MinimumValue = -99999999999999.0R
        Me.sprSchAL_Sheet1.Columns.Get(1).CellType = CellType21
        Me.sprSchAL_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchAL_Sheet1.Columns.Get(1).Label = "Amount (Cost) (Rs.)"
        Me.sprSchAL_Sheet1.Columns.Get(1).Width = 230.0!
        Me.sprSchAL_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSchAL_Sheet1.RowHeader.Columns.Get(0).Width = 38.0!
        Me.sprSchAL_Sheet1.RowHeader.Visible = False
        Me.sprSchAL_Sheet1.Rows.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprSchAL_Sheet1.Rows.Get(1).BackColor = System.Drawing.Color.Transparent
        Me.sprSchAL_Sheet1.Rows.Get(4).BackColor = System.Drawing.Color.Transparent
        Me.sprSchAL_Sheet1.Rows.Get(5).BackColor = System.Drawing.Color.Transparent
        Me.sprSchAL_Sheet1.Rows.Get(12).Height = 22.0!
        Me.sprSchAL_Sheet1.Rows.Get(15).Height = 21.0!
        Me.sprSchAL_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnScheduleAL
        '
        Me.btnScheduleAL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnScheduleAL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScheduleAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScheduleAL.Location = New System.Drawing.Point(596, 874)
        Me.btnScheduleAL.Margin = New System.Windows.Forms.Padding(4)
        Me.btnScheduleAL.Name = "btnScheduleAL"
        Me.btnScheduleAL.Size = New System.Drawing.Size(104, 31)
        Me.btnScheduleAL.TabIndex = 120
        Me.btnScheduleAL.Text = "&Save"
        Me.btnScheduleAL.UseVisualStyleBackColor = True
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.Location = New System.Drawing.Point(30, 109)
        Me.Label128.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label128.Name = "Label128"
        Me.Label128.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label128.Size = New System.Drawing.Size(255, 23)
        Me.Label128.TabIndex = 118
        Me.Label128.Text = "A. Details of Immovable Property"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 27)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1321, 827)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Schedule PTI and 5A"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.AutoScroll = True
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.txtSchICDSTotalN)
        Me.Panel5.Controls.Add(Me.btnSavePTI)
        Me.Panel5.Controls.Add(Me.Label238)
        Me.Panel5.Controls.Add(Me.sprPortuguese)
        Me.Panel5.Controls.Add(Me.Label13)
        Me.Panel5.Controls.Add(Me.Label45)
        Me.Panel5.Controls.Add(Me.txtSchICDSTotalP)
        Me.Panel5.Controls.Add(Me.sprPTI)
        Me.Panel5.Controls.Add(Me.sprSchICDS)
        Me.Panel5.Controls.Add(Me.txtSchPTITDS)
        Me.Panel5.Controls.Add(Me.Label32)
        Me.Panel5.Controls.Add(Me.Label47)
        Me.Panel5.Controls.Add(Me.txtSchPTIIncome)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1321, 827)
        Me.Panel5.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(597, 444)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 18)
        Me.Label4.TabIndex = 211
        Me.Label4.Text = "Total Negative Effect"
        '
        'txtSchICDSTotalN
        '
        Me.txtSchICDSTotalN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchICDSTotalN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchICDSTotalN.Location = New System.Drawing.Point(777, 439)
        Me.txtSchICDSTotalN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchICDSTotalN.Name = "txtSchICDSTotalN"
        Me.txtSchICDSTotalN.ReadOnly = True
        Me.txtSchICDSTotalN.Size = New System.Drawing.Size(163, 24)
        Me.txtSchICDSTotalN.TabIndex = 210
        Me.txtSchICDSTotalN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSavePTI
        '
        Me.btnSavePTI.BackColor = System.Drawing.Color.Transparent
        Me.btnSavePTI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSavePTI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSavePTI.Location = New System.Drawing.Point(447, 725)
        Me.btnSavePTI.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSavePTI.Name = "btnSavePTI"
        Me.btnSavePTI.Size = New System.Drawing.Size(104, 33)
        Me.btnSavePTI.TabIndex = 209
        Me.btnSavePTI.Text = "&Save"
        Me.btnSavePTI.UseVisualStyleBackColor = False
        '
        'Label238
        '
        Me.Label238.AutoSize = True
        Me.Label238.Location = New System.Drawing.Point(604, 399)
        Me.Label238.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label238.Name = "Label238"
        Me.Label238.Size = New System.Drawing.Size(139, 18)
        Me.Label238.TabIndex = 208
        Me.Label238.Text = "Total Positive Effect"
        '
        'sprPortuguese
        '
        Me.sprPortuguese.About = "3.0.2004.2005"
        Me.sprPortuguese.AccessibleDescription = "sprPortuguese, Sheet1, Row 0, Column 0, "
        Me.sprPortuguese.BackColor = System.Drawing.Color.Transparent
        Me.sprPortuguese.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPortuguese.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprPortuguese.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprPortuguese.EditModeReplace = True
        Me.sprPortuguese.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprPortuguese.Location = New System.Drawing.Point(23, 562)
        Me.sprPortuguese.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPortuguese.Name = "sprPortuguese"
        Me.sprPortuguese.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPortuguese.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPortuguese_Sheet1})
        Me.sprPortuguese.Size = New System.Drawing.Size(1035, 155)
        Me.sprPortuguese.TabIndex = 36
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPortuguese.TextTipAppearance = TipAppearance5
        Me.sprPortuguese.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprPortuguese.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPortuguese_Sheet1
        '
        Me.sprPortuguese_Sheet1.Reset()
        Me.sprPortuguese_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprPortuguese_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPortuguese_Sheet1.ColumnCount = 5
        Me.sprPortuguese_Sheet1.RowCount = 2
        Me.sprPortuguese_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Heads of Income"
        Me.sprPortuguese_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Income received under the head"
        Me.sprPortuguese_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount apportioned in the hands of the spouse"
        Me.sprPortuguese_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount of TDS deducted on income at (ii)"
        Me.sprPortuguese_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "TDS apportioned in the hands of spouse"
        Me.sprPortuguese_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPortuguese_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPortuguese_Sheet1.ColumnHeader.Rows.Get(0).Height = 35.0!
        CellType22.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        CellType22.Items = New String() {"House Property", "Business or profession", "Capital gains", "Other sources"}
        Me.sprPortuguese_Sheet1.Columns.Get(0).CellType = CellType22
        Me.sprPortuguese_Sheet1.Columns.Get(0).Label = "Heads of Income"
        Me.sprPortuguese_Sheet1.Columns.Get(0).Locked = False
        Me.sprPortuguese_Sheet1.Columns.Get(0).Width = 149.0!
        CellType23.DecimalPlaces = 0
        CellType23.MaximumValue = 99999999999999.0R
        CellType23.MinimumValue = -99999999999999.0R
        Me.sprPortuguese_Sheet1.Columns.Get(1).CellType = CellType23
        Me.sprPortuguese_Sheet1.Columns.Get(1).Label = "Income received under the head"
        Me.sprPortuguese_Sheet1.Columns.Get(1).Width = 124.0!
        CellType24.DecimalPlaces = 0
        CellType24.MaximumValue = 99999999999999.0R
        CellType24.MinimumValue = -99999999999999.0R
        Me.sprPortuguese_Sheet1.Columns.Get(2).CellType = CellType24
        Me.sprPortuguese_Sheet1.Columns.Get(2).Label = "Amount apportioned in the hands of the spouse"
        Me.sprPortuguese_Sheet1.Columns.Get(2).Width = 154.0!
        CellType25.DecimalPlaces = 0
        CellType25.MaximumValue = 99999999999999.0R
        CellType25.MinimumValue = -99999999999999.0R
        Me.sprPortuguese_Sheet1.Columns.Get(3).CellType = CellType25
        Me.sprPortuguese_Sheet1.Columns.Get(3).Label = "Amount of TDS deducted on income at (ii)"
        Me.sprPortuguese_Sheet1.Columns.Get(3).Width = 155.0!
        CellType26.DecimalPlaces = 0
        CellType26.MaximumValue = 99999999999999.0R
        CellType26.MinimumValue = -99999999999999.0R
        Me.sprPortuguese_Sheet1.Columns.Get(4).CellType = CellType26
        Me.sprPortuguese_Sheet1.Columns.Get(4).Label = "TDS apportioned in the hands of spouse"
        Me.sprPortuguese_Sheet1.Columns.Get(4).Width = 138.0!
        Me.sprPortuguese_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprPortuguese_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprPortuguese_Sheet1.RowHeader.Columns.Get(0).Width = 28.0!
        Me.sprPortuguese_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPortuguese_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPortuguese_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPortuguese_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPortuguese_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(15, 535)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(875, 18)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "Schedule 5A - Information regarding apportionment of income between spouses governed by Portuguese Civil Code"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(11, 2)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label45.Size = New System.Drawing.Size(863, 23)
        Me.Label45.TabIndex = 126
        Me.Label45.Text = "Schedule PTI - Pass Through Income details from business trust or investment fund as per section 115UA, 115UB"
        '
        'txtSchICDSTotalP
        '
        Me.txtSchICDSTotalP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchICDSTotalP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchICDSTotalP.Location = New System.Drawing.Point(779, 395)
        Me.txtSchICDSTotalP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchICDSTotalP.Name = "txtSchICDSTotalP"
        Me.txtSchICDSTotalP.ReadOnly = True
        Me.txtSchICDSTotalP.Size = New System.Drawing.Size(163, 24)
        Me.txtSchICDSTotalP.TabIndex = 207
        Me.txtSchICDSTotalP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprPTI
        '
        Me.sprPTI.About = "3.0.2004.2005"
        Me.sprPTI.AccessibleDescription = "sprPTI, Sheet1, Row 0, Column 0, "
        Me.sprPTI.BackColor = System.Drawing.Color.Transparent
        Me.sprPTI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPTI.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprPTI.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprPTI.EditModeReplace = True
        Me.sprPTI.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPTI.Location = New System.Drawing.Point(15, 37)
        Me.sprPTI.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPTI.Name = "sprPTI"
        Me.sprPTI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPTI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPTI_Sheet1})
        Me.sprPTI.Size = New System.Drawing.Size(1310, 224)
        Me.sprPTI.TabIndex = 127
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPTI.TextTipAppearance = TipAppearance6
        Me.sprPTI.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPTI.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPTI_Sheet1
        '
        Me.sprPTI_Sheet1.Reset()
        Me.sprPTI_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprPTI_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPTI_Sheet1.ColumnCount = 9
        Me.sprPTI_Sheet1.RowCount = 3
        Me.sprPTI_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Investment entity covered by section 115UA/115UB"
        Me.sprPTI_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name of Business Trust/Investment Fund"
        Me.sprPTI_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "PAN (Business Trust / Investment fund)"
        Me.sprPTI_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Income Head"
        Me.sprPTI_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Sec. Code for Exempt Income"
        Me.sprPTI_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Current Year Income  (A)"
        Me.sprPTI_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Share of current year loss distributed by Investment fund (B)"
        Me.sprPTI_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Net Income/ Loss(A-B)"
        Me.sprPTI_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "TDS on such amount"
        Me.sprPTI_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPTI_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPTI_Sheet1.ColumnHeader.Rows.Get(0).Height = 54.0!
        CellType27.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        CellType27.Items = New String() {"115UA", "115UB", "115U"}
        Me.sprPTI_Sheet1.Columns.Get(0).CellType = CellType27
        Me.sprPTI_Sheet1.Columns.Get(0).Label = "Investment entity covered by section 115UA/115UB"
        Me.sprPTI_Sheet1.Columns.Get(0).Width = 159.0!
        CellType28.MaxLength = 125
        Me.sprPTI_Sheet1.Columns.Get(1).CellType = CellType28
        Me.sprPTI_Sheet1.Columns.Get(1).Label = "Name of Business Trust/Investment Fund"
        Me.sprPTI_Sheet1.Columns.Get(1).Width = 194.0!
        CellType29.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        CellType29.Mask = "UUUUU####U"
        Me.sprPTI_Sheet1.Columns.Get(2).CellType = CellType29
        Me.sprPTI_Sheet1.Columns.Get(2).Label = "PAN (Business Trust / Investment fund)"
        Me.sprPTI_Sheet1.Columns.Get(2).Width = 120.0!
        CellType30.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        CellType30.ListWidth = 0
        CellType30.MaxDrop = 9
        Me.sprPTI_Sheet1.Columns.Get(3).CellType = CellType30
        Me.sprPTI_Sheet1.Columns.Get(3).Label = "Income Head"
        Me.sprPTI_Sheet1.Columns.Get(3).Width = 135.0!
        CellType31.MaxLength = 10
        Me.sprPTI_Sheet1.Columns.Get(4).CellType = CellType31
        Me.sprPTI_Sheet1.Columns.Get(4).Label = "Sec. Code for Exempt Income"
        Me.sprPTI_Sheet1.Columns.Get(4).Width = 84.0!
        CellType32.DecimalPlaces = 0
        CellType32.MaximumValue = 99999999999999.0R
        CellType32.MinimumValue = -99999999999999.0R
        CellType32.ShowSeparator = True
        Me.sprPTI_Sheet1.Columns.Get(5).CellType = CellType32
        Me.sprPTI_Sheet1.Columns.Get(5).Label = "Current Year Income  (A)"
        Me.sprPTI_Sheet1.Columns.Get(5).Width = 101.0!
        CellType33.DecimalPlaces = 0
        CellType33.MaximumValue = 99999999999999.0R
        CellType33.MinimumValue = 0.0R
        Me.sprPTI_Sheet1.Columns.Get(6).CellType = CellType33
        Me.sprPTI_Sheet1.Columns.Get(6).Label = "Share of current year loss distributed by Investment fund (B)"
        Me.sprPTI_Sheet1.Columns.Get(6).Width = 161.0!
        CellType34.DecimalPlaces = 0
        CellType34.MaximumValue = 99999999999999.0R
        CellType34.MinimumValue = -99999999999999.0R
        Me.sprPTI_Sheet1.Columns.Get(7).CellType = CellType34
        Me.sprPTI_Sheet1.Columns.Get(7).Label = "Net Income/ Loss(A-B)"
        Me.sprPTI_Sheet1.Columns.Get(7).Locked = True
        Me.sprPTI_Sheet1.Columns.Get(7).Width = 93.0!
        CellType35.DecimalPlaces = 0
        CellType35.MaximumValue = 99999999999999.0R
        CellType35.MinimumValue = -99999999999999.0R
        CellType35.ShowSeparator = True
        Me.sprPTI_Sheet1.Columns.Get(8).CellType = CellType35
        Me.sprPTI_Sheet1.Columns.Get(8).Label = "TDS on such amount"
        Me.sprPTI_Sheet1.Columns.Get(8).Width = 123.0!
        Me.sprPTI_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprPTI_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprPTI_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPTI_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPTI_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPTI_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPTI_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprSchICDS
        '
        Me.sprSchICDS.About = "3.0.2004.2005"
        Me.sprSchICDS.AccessibleDescription = "sprSchICDS, Sheet1, Row 0, Column 0, "
        Me.sprSchICDS.BackColor = System.Drawing.Color.Transparent
        Me.sprSchICDS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchICDS.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSchICDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprSchICDS.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchICDS.Location = New System.Drawing.Point(23, 366)
        Me.sprSchICDS.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchICDS.Name = "sprSchICDS"
        Me.sprSchICDS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchICDS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchICDS_Sheet1})
        Me.sprSchICDS.Size = New System.Drawing.Size(567, 130)
        Me.sprSchICDS.TabIndex = 205
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchICDS.TextTipAppearance = TipAppearance7
        Me.sprSchICDS.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchICDS.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSchICDS_Sheet1
        '
        Me.sprSchICDS_Sheet1.Reset()
        Me.sprSchICDS_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSchICDS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchICDS_Sheet1.ColumnCount = 2
        Me.sprSchICDS_Sheet1.RowCount = 3
        Me.sprSchICDS_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "ICDS Description"
        Me.sprSchICDS_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprSchICDS_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchICDS_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchICDS_Sheet1.ColumnHeader.Rows.Get(0).Height = 23.0!
        CellType36.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        CellType36.Items = New String() {"Accounting Policies", "Valuation of Inventories", "Construction Contracts", "Revenue Recognition", "Tangible Fixed Assets", "Changes in Foreign Exchange Rates", "Government Grants", "Securities", "Borrowing Costs", "Provisions, Contingent Liabilities and Contingent Assets"}
        CellType36.ListWidth = 0
        CellType36.MaxDrop = 11
        CellType36.MaxLength = 500
        Me.sprSchICDS_Sheet1.Columns.Get(0).CellType = CellType36
        Me.sprSchICDS_Sheet1.Columns.Get(0).Label = "ICDS Description"
        Me.sprSchICDS_Sheet1.Columns.Get(0).Width = 229.0!
        CellType37.DecimalPlaces = 0
        CellType37.MaximumValue = 99999999999999.0R
        CellType37.MinimumValue = -99999999999999.0R
        CellType37.ShowSeparator = True
        Me.sprSchICDS_Sheet1.Columns.Get(1).CellType = CellType37
        Me.sprSchICDS_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprSchICDS_Sheet1.Columns.Get(1).Width = 138.0!
        Me.sprSchICDS_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSchICDS_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSchICDS_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchICDS_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchICDS_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchICDS_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchICDS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtSchPTITDS
        '
        Me.txtSchPTITDS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchPTITDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchPTITDS.Location = New System.Drawing.Point(944, 283)
        Me.txtSchPTITDS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchPTITDS.Name = "txtSchPTITDS"
        Me.txtSchPTITDS.ReadOnly = True
        Me.txtSchPTITDS.Size = New System.Drawing.Size(149, 24)
        Me.txtSchPTITDS.TabIndex = 128
        Me.txtSchPTITDS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Red
        Me.Label32.Location = New System.Drawing.Point(15, 331)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label32.Size = New System.Drawing.Size(1138, 23)
        Me.Label32.TabIndex = 206
        Me.Label32.Text = "SCHEDULE ICDS : Effect of Income Computation Disclosure Standards on Profit . ( This Schedule is available in Business Form in Add/Less details.) "
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Maroon
        Me.Label47.Location = New System.Drawing.Point(15, 287)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(686, 18)
        Me.Label47.TabIndex = 130
        Me.Label47.Text = "Sec. Code Applicable for SectionBIncomeExmptDetails and SectionCIncomeExmptDetails."
        '
        'txtSchPTIIncome
        '
        Me.txtSchPTIIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchPTIIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchPTIIncome.Location = New System.Drawing.Point(791, 283)
        Me.txtSchPTIIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchPTIIncome.Name = "txtSchPTIIncome"
        Me.txtSchPTIIncome.ReadOnly = True
        Me.txtSchPTIIncome.Size = New System.Drawing.Size(139, 24)
        Me.txtSchPTIIncome.TabIndex = 129
        Me.txtSchPTIIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabPage6
        '
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.Controls.Add(Me.cboAnotherAssessee)
        Me.TabPage6.Controls.Add(Me.btnDirAntAssessee)
        Me.TabPage6.Controls.Add(Me.btnDirPreYear)
        Me.TabPage6.Controls.Add(Me.btnSaveUnlisted)
        Me.TabPage6.Controls.Add(Me.sprUnlisted)
        Me.TabPage6.Controls.Add(Me.Label359)
        Me.TabPage6.Controls.Add(Me.sprDirector)
        Me.TabPage6.Controls.Add(Me.Label12)
        Me.TabPage6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage6.Location = New System.Drawing.Point(4, 27)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1321, 827)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Director and Unlisted Equity Shares"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'cboAnotherAssessee
        '
        Me.cboAnotherAssessee.DropDownHeight = 200
    End Sub

End Class
