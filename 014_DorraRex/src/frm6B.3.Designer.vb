Partial Class frm6B
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm6B))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim DateTimeCellType4 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim DateTimeCellType5 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType6 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim DateTimeCellType7 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.spr14iii.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr14iii.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr14iii_Sheet1})
        Me.spr14iii.Size = New System.Drawing.Size(1058, 131)
        Me.spr14iii.TabIndex = 254
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr14iii.TextTipAppearance = TipAppearance1
        Me.spr14iii.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'spr14iii_Sheet1
        '
        Me.spr14iii_Sheet1.Reset()
        Me.spr14iii_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr14iii_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr14iii_Sheet1.ColumnCount = 6
        Me.spr14iii_Sheet1.RowCount = 5
        Me.spr14iii_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of party"
        Me.spr14iii_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.spr14iii_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Section under which tax was deducted "
        Me.spr14iii_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Due date of deduction"
        Me.spr14iii_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Actual date of deduction"
        Me.spr14iii_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount"
        Me.spr14iii_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        TextCellType1.WordWrap = True
        Me.spr14iii_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.spr14iii_Sheet1.Columns.Get(0).Label = "Name of party"
        Me.spr14iii_Sheet1.Columns.Get(0).Width = 271.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "UUUUU####U"
        Me.spr14iii_Sheet1.Columns.Get(1).CellType = MaskCellType1
        Me.spr14iii_Sheet1.Columns.Get(1).Label = "PAN"
        Me.spr14iii_Sheet1.Columns.Get(1).Width = 126.0!
        Me.spr14iii_Sheet1.Columns.Get(2).Label = "Section under which tax was deducted "
        Me.spr14iii_Sheet1.Columns.Get(2).Width = 186.0!
        DateTimeCellType4.Calendar = CType(resources.GetObject("DateTimeCellType4.Calendar"), System.Globalization.Calendar)
        DateTimeCellType4.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType4.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType4.DateDefault = New Date(2013, 9, 12, 15, 48, 13, 0)
        DateTimeCellType4.TimeDefault = New Date(2013, 9, 12, 15, 48, 13, 0)
        Me.spr14iii_Sheet1.Columns.Get(3).CellType = DateTimeCellType4
        Me.spr14iii_Sheet1.Columns.Get(3).Label = "Due date of deduction"
        Me.spr14iii_Sheet1.Columns.Get(3).Width = 151.0!
        DateTimeCellType5.Calendar = CType(resources.GetObject("DateTimeCellType5.Calendar"), System.Globalization.Calendar)
        DateTimeCellType5.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType5.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType5.DateDefault = New Date(2013, 9, 12, 15, 48, 38, 0)
        DateTimeCellType5.TimeDefault = New Date(2013, 9, 12, 15, 48, 38, 0)
        Me.spr14iii_Sheet1.Columns.Get(4).CellType = DateTimeCellType5
        Me.spr14iii_Sheet1.Columns.Get(4).Label = "Actual date of deduction"
        Me.spr14iii_Sheet1.Columns.Get(4).Width = 141.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -10000000.0R
        Me.spr14iii_Sheet1.Columns.Get(5).CellType = NumberCellType1
        Me.spr14iii_Sheet1.Columns.Get(5).Label = "Amount"
        Me.spr14iii_Sheet1.Columns.Get(5).Width = 129.0!
        CType(Me.spr14iii_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr14iii_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr14ii
        '
        Me.spr14ii.About = "3.0.2004.2005"
        Me.spr14ii.AccessibleDescription = "spr14ii, Sheet1, Row 0, Column 0, "
        Me.spr14ii.BackColor = System.Drawing.SystemColors.Control
        Me.spr14ii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr14ii.ContextMenuStrip = Me.mnuSpread
        Me.spr14ii.EditModeReplace = True
        Me.spr14ii.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr14ii.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr14ii.Location = New System.Drawing.Point(31, 538)
        Me.spr14ii.Name = "spr14ii"
        Me.spr14ii.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr14ii.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr14ii_Sheet1})
        Me.spr14ii.Size = New System.Drawing.Size(837, 129)
        Me.spr14ii.TabIndex = 253
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr14ii.TextTipAppearance = TipAppearance2
        Me.spr14ii.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'spr14ii_Sheet1
        '
        Me.spr14ii_Sheet1.Reset()
        Me.spr14ii_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr14ii_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr14ii_Sheet1.ColumnCount = 4
        Me.spr14ii_Sheet1.RowCount = 5
        Me.spr14ii_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of party"
        Me.spr14ii_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.spr14ii_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Section under which tax was deducted"
        Me.spr14ii_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount"
        Me.spr14ii_Sheet1.ColumnHeader.Rows.Get(0).Height = 34.0!
        Me.spr14ii_Sheet1.Columns.Get(0).Label = "Name of party"
        Me.spr14ii_Sheet1.Columns.Get(0).Width = 302.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "UUUUU####U"
        Me.spr14ii_Sheet1.Columns.Get(1).CellType = MaskCellType2
        Me.spr14ii_Sheet1.Columns.Get(1).Label = "PAN"
        Me.spr14ii_Sheet1.Columns.Get(1).Width = 137.0!
        Me.spr14ii_Sheet1.Columns.Get(2).Label = "Section under which tax was deducted"
        Me.spr14ii_Sheet1.Columns.Get(2).Width = 205.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -10000000.0R
        Me.spr14ii_Sheet1.Columns.Get(3).CellType = NumberCellType2
        Me.spr14ii_Sheet1.Columns.Get(3).Label = "Amount"
        Me.spr14ii_Sheet1.Columns.Get(3).Width = 139.0!
        CType(Me.spr14ii_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr14ii_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr14i
        '
        Me.spr14i.About = "3.0.2004.2005"
        Me.spr14i.AccessibleDescription = "spr14i, Sheet1, Row 0, Column 0, "
        Me.spr14i.BackColor = System.Drawing.SystemColors.Control
        Me.spr14i.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr14i.ContextMenuStrip = Me.mnuSpread
        Me.spr14i.EditModeReplace = True
        Me.spr14i.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr14i.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr14i.Location = New System.Drawing.Point(31, 336)
        Me.spr14i.Name = "spr14i"
        Me.spr14i.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr14i.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr14i_Sheet1})
        Me.spr14i.Size = New System.Drawing.Size(741, 127)
        Me.spr14i.TabIndex = 252
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr14i.TextTipAppearance = TipAppearance3
        Me.spr14i.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'spr14i_Sheet1
        '
        Me.spr14i_Sheet1.Reset()
        Me.spr14i_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr14i_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr14i_Sheet1.ColumnCount = 4
        Me.spr14i_Sheet1.RowCount = 5
        Me.spr14i_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of party"
        Me.spr14i_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.spr14i_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Section under which tax was deductible"
        Me.spr14i_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount"
        Me.spr14i_Sheet1.ColumnHeader.Rows.Get(0).Height = 35.0!
        Me.spr14i_Sheet1.Columns.Get(0).Label = "Name of party"
        Me.spr14i_Sheet1.Columns.Get(0).Width = 276.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "UUUUU####U"
        Me.spr14i_Sheet1.Columns.Get(1).CellType = MaskCellType3
        Me.spr14i_Sheet1.Columns.Get(1).Label = "PAN"
        Me.spr14i_Sheet1.Columns.Get(1).Width = 105.0!
        Me.spr14i_Sheet1.Columns.Get(2).Label = "Section under which tax was deductible"
        Me.spr14i_Sheet1.Columns.Get(2).Width = 176.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -10000000.0R
        Me.spr14i_Sheet1.Columns.Get(3).CellType = NumberCellType3
        Me.spr14i_Sheet1.Columns.Get(3).Label = "Amount"
        Me.spr14i_Sheet1.Columns.Get(3).Width = 129.0!
        CType(Me.spr14i_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr14i_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(28, 922)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(411, 16)
        Me.Label11.TabIndex = 251
        Me.Label11.Text = "(iv) Tax deducted but not paid to the credit of the Central Government"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(28, 724)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(136, 16)
        Me.Label10.TabIndex = 250
        Me.Label10.Text = "(iii) Tax deducted late"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(28, 512)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(431, 16)
        Me.Label9.TabIndex = 249
        Me.Label9.Text = "(ii) Shortfall on account of lesser deduction than required to be deducted"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(28, 305)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(252, 16)
        Me.Label8.TabIndex = 248
        Me.Label8.Text = "(i)  Tax deductible and not deducted at all"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(109, 320)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 13)
        Me.Label7.TabIndex = 247
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(28, 264)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(239, 32)
        Me.Label6.TabIndex = 246
        Me.Label6.Text = vbCrLf & "If not, give details of defaults committed"
        '
        'cbo14
        '
        Me.cbo14.AutoCompleteCustomSource.AddRange(New String() {"Select", "Yes", "No"})
        Me.cbo14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo14.FormattingEnabled = True
        Me.cbo14.Items.AddRange(New Object() {"Select", "Yes", "No", "Not Applicable"})
        Me.cbo14.Location = New System.Drawing.Point(660, 227)
        Me.cbo14.Name = "cbo14"
        Me.cbo14.Size = New System.Drawing.Size(83, 21)
        Me.cbo14.TabIndex = 245
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 228)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(641, 32)
        Me.Label5.TabIndex = 244
        Me.Label5.Text = "14 Wheather the assessee has deducted tax at source and paid the amount so deduc" &
    "ted to the credit of the " & vbCrLf & "     Central Government in accordance with the pr" &
    "ovisions of Chapter XVIIB? *"
        '
        'spr13
        '
        Me.spr13.About = "3.0.2004.2005"
        Me.spr13.AccessibleDescription = "spr13, Sheet1, Row 0, Column 0, "
        Me.spr13.BackColor = System.Drawing.SystemColors.Control
        Me.spr13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr13.ContextMenuStrip = Me.mnuSpread
        Me.spr13.EditModeReplace = True
        Me.spr13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr13.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr13.Location = New System.Drawing.Point(3, 45)
        Me.spr13.Name = "spr13"
        Me.spr13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr13.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr13_Sheet1})
        Me.spr13.Size = New System.Drawing.Size(929, 146)
        Me.spr13.TabIndex = 243
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr13.TextTipAppearance = TipAppearance4
        Me.spr13.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'spr13_Sheet1
        '
        Me.spr13_Sheet1.Reset()
        Me.spr13_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr13_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr13_Sheet1.ColumnCount = 4
        Me.spr13_Sheet1.RowCount = 5
        Me.spr13_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Banks/Financial Institution from whom loan/overdraft taken"
        Me.spr13_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Maximum amount outstanding at any time during the year"
        Me.spr13_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Details of Security including collateral security offered, if any"
        Me.spr13_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Name and address of the guarantor, if any"
        Me.spr13_Sheet1.ColumnHeader.Rows.Get(0).Height = 54.0!
        TextCellType2.MaxLength = 66666666
        TextCellType2.WordWrap = True
        Me.spr13_Sheet1.Columns.Get(0).CellType = TextCellType2
        Me.spr13_Sheet1.Columns.Get(0).Label = "Name of Banks/Financial Institution from whom loan/overdraft taken"
        Me.spr13_Sheet1.Columns.Get(0).Width = 289.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999.0R
        Me.spr13_Sheet1.Columns.Get(1).CellType = NumberCellType4
        Me.spr13_Sheet1.Columns.Get(1).Label = "Maximum amount outstanding at any time during the year"
        Me.spr13_Sheet1.Columns.Get(1).Width = 157.0!
        TextCellType3.MaxLength = 9999999
        TextCellType3.WordWrap = True
        Me.spr13_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.spr13_Sheet1.Columns.Get(2).Label = "Details of Security including collateral security offered, if any"
        Me.spr13_Sheet1.Columns.Get(2).Width = 175.0!
        TextCellType4.MaxLength = 2147483647
        TextCellType4.WordWrap = True
        Me.spr13_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.spr13_Sheet1.Columns.Get(3).Label = "Name and address of the guarantor, if any"
        Me.spr13_Sheet1.Columns.Get(3).Width = 254.0!
        CType(Me.spr13_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.spr13_Sheet1.Rows.Get(0).Height = 26.0!
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr13_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cbo13
        '
        Me.cbo13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo13.FormattingEnabled = True
        Me.cbo13.Items.AddRange(New Object() {"Select", "Yes", "No"})
        Me.cbo13.Location = New System.Drawing.Point(660, 13)
        Me.cbo13.Name = "cbo13"
        Me.cbo13.Size = New System.Drawing.Size(83, 21)
        Me.cbo13.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(586, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "13  Particulars of each loan/overdraft taken from a bank or financial instituti" &
    "on in the following form: *"
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage8.Controls.Add(Me.txt15b)
        Me.TabPage8.Controls.Add(Me.spr15)
        Me.TabPage8.Controls.Add(Me.Label3)
        Me.TabPage8.Controls.Add(Me.cbo15b)
        Me.TabPage8.Controls.Add(Me.Label2)
        Me.TabPage8.Controls.Add(Me.Label1)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(1272, 659)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Annexure 15"
        '
        'txt15b
        '
        Me.txt15b.Enabled = False
        Me.txt15b.Location = New System.Drawing.Point(233, 238)
        Me.txt15b.Multiline = True
        Me.txt15b.Name = "txt15b"
        Me.txt15b.Size = New System.Drawing.Size(435, 59)
        Me.txt15b.TabIndex = 245
        '
        'spr15
        '
        Me.spr15.About = "3.0.2004.2005"
        Me.spr15.AccessibleDescription = "spr15, Sheet1, Row 0, Column 0, "
        Me.spr15.BackColor = System.Drawing.SystemColors.Control
        Me.spr15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr15.ContextMenuStrip = Me.mnuSpread
        Me.spr15.EditModeReplace = True
        Me.spr15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr15.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr15.Location = New System.Drawing.Point(91, 33)
        Me.spr15.Name = "spr15"
        Me.spr15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr15.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr15_Sheet1})
        Me.spr15.Size = New System.Drawing.Size(577, 127)
        Me.spr15.TabIndex = 244
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr15.TextTipAppearance = TipAppearance5
        Me.spr15.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'spr15_Sheet1
        '
        Me.spr15_Sheet1.Reset()
        Me.spr15_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr15_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr15_Sheet1.ColumnCount = 3
        Me.spr15_Sheet1.ColumnHeader.RowCount = 2
        Me.spr15_Sheet1.RowCount = 5
        TextCellType5.WordWrap = True
        Me.spr15_Sheet1.Cells.Get(0, 0).CellType = TextCellType5
        DateTimeCellType6.Calendar = CType(resources.GetObject("DateTimeCellType6.Calendar"), System.Globalization.Calendar)
        DateTimeCellType6.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType6.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType6.DateDefault = New Date(2013, 9, 12, 15, 4, 6, 0)
        DateTimeCellType6.MaximumTime = System.TimeSpan.Parse("23:59:00")
        DateTimeCellType6.TimeDefault = New Date(2013, 9, 12, 15, 4, 6, 0)
        Me.spr15_Sheet1.Cells.Get(0, 1).CellType = DateTimeCellType6
        Me.spr15_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "Description of taxes"
        Me.spr15_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Payment date"
        Me.spr15_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Amount paid"
        Me.spr15_Sheet1.ColumnHeader.Rows.Get(0).Height = 2.0!
        Me.spr15_Sheet1.Columns.Get(0).Label = "Description of taxes"
        Me.spr15_Sheet1.Columns.Get(0).Width = 187.0!
        DateTimeCellType7.Calendar = CType(resources.GetObject("DateTimeCellType7.Calendar"), System.Globalization.Calendar)
        DateTimeCellType7.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType7.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType7.DateDefault = New Date(2013, 9, 12, 14, 43, 41, 0)
        DateTimeCellType7.MaximumTime = System.TimeSpan.Parse("00:00:00")
        DateTimeCellType7.TimeDefault = New Date(2013, 9, 12, 14, 43, 41, 0)
        Me.spr15_Sheet1.Columns.Get(1).CellType = DateTimeCellType7
        Me.spr15_Sheet1.Columns.Get(1).Label = "Payment date"
        Me.spr15_Sheet1.Columns.Get(1).Width = 161.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -10000000.0R
        Me.spr15_Sheet1.Columns.Get(2).CellType = NumberCellType5
        Me.spr15_Sheet1.Columns.Get(2).Label = "Amount paid"
        Me.spr15_Sheet1.Columns.Get(2).Width = 174.0!
        CType(Me.spr15_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.spr15_Sheet1.RowHeader.Columns.Get(0).Width = 36.0!
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr15_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(154, 201)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(179, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "  If so, give particulars thereof"
        '
        'cbo15b
        '
        Me.cbo15b.AutoCompleteCustomSource.AddRange(New String() {"Select", "Yes", "No"})
        Me.cbo15b.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo15b.FormattingEnabled = True
        Me.cbo15b.Items.AddRange(New Object() {"Select", "Yes", "No"})
        Me.cbo15b.Location = New System.Drawing.Point(368, 200)
        Me.cbo15b.Name = "cbo15b"
        Me.cbo15b.Size = New System.Drawing.Size(121, 21)
        Me.cbo15b.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(58, 181)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(741, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "(b)  wheather any discrepancy has been noticed in the respective dates of paymen" &
    "ts and the entries in the books of account?"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(36, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(479, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "15 (a)  Details of taxes,duties,etc, paid by the assessee during the previous ye" &
    "ar"
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage9.Controls.Add(Me.lstview)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(1272, 659)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Validation  Error"
        '
        'lstview
        '
        Me.lstview.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lstview.Location = New System.Drawing.Point(8, 6)
        Me.lstview.Name = "lstview"
        Me.lstview.Size = New System.Drawing.Size(806, 665)
        Me.lstview.TabIndex = 0
        Me.lstview.UseCompatibleStateImageBehavior = False
        Me.lstview.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Error"
        Me.ColumnHeader1.Width = 721
        '
        'frm6B
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1280, 741)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frm6B"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.spr4by, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuSpread.ResumeLayout(False)
        CType(Me.spr4by_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr4finished, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr4finished_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr4raw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr4raw_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.spr7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr7_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.spr9b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr9b_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr9a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr9a_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr8ii, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr8ii_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr8i, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr8i_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.spr12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr12_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr11c, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr11c_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr11b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr11b_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr11a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr11a_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr10_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.spr14iv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr14iv_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr14iii, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr14iii_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr14ii, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr14ii_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr14i, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr14i_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr13_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.spr15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr15_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
