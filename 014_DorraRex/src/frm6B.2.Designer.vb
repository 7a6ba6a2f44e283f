Partial Class frm6B
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm6B))
        Dim TipAppearance109 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim DateTimeCellType21 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance110 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim DateTimeCellType22 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance111 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType19 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType20 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance112 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType21 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType22 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance113 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType10 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType23 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType24 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance114 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance115 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType25 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType11 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TipAppearance116 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType26 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType27 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance117 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance118 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType12 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType23 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.TabPage5.Controls.Add(Me.Label21)
        Me.TabPage5.Controls.Add(Me.Label20)
        Me.TabPage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1272, 659)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Annexure 8-9"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(482, 933)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(28, 16)
        Me.Label31.TabIndex = 273
        Me.Label31.Text = "Rs."
        '
        'txt9f
        '
        Me.txt9f.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt9f.Location = New System.Drawing.Point(511, 976)
        Me.txt9f.Name = "txt9f"
        Me.txt9f.Size = New System.Drawing.Size(334, 22)
        Me.txt9f.TabIndex = 272
        '
        'txt9e
        '
        Me.txt9e.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt9e.Location = New System.Drawing.Point(511, 930)
        Me.txt9e.Name = "txt9e"
        Me.txt9e.Size = New System.Drawing.Size(334, 22)
        Me.txt9e.TabIndex = 271
        Me.txt9e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt9d
        '
        Me.txt9d.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt9d.Location = New System.Drawing.Point(511, 875)
        Me.txt9d.Name = "txt9d"
        Me.txt9d.Size = New System.Drawing.Size(334, 22)
        Me.txt9d.TabIndex = 270
        '
        'txt9c
        '
        Me.txt9c.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt9c.Location = New System.Drawing.Point(511, 822)
        Me.txt9c.Name = "txt9c"
        Me.txt9c.Size = New System.Drawing.Size(334, 22)
        Me.txt9c.TabIndex = 269
        '
        'spr9b
        '
        Me.spr9b.About = "3.0.2004.2005"
        Me.spr9b.AccessibleDescription = "spr9b, Sheet1, Row 0, Column 0, "
        Me.spr9b.BackColor = System.Drawing.SystemColors.Control
        Me.spr9b.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr9b.ContextMenuStrip = Me.mnuSpread
        Me.spr9b.EditModeReplace = True
        Me.spr9b.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr9b.Location = New System.Drawing.Point(75, 678)
        Me.spr9b.Name = "spr9b"
        Me.spr9b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr9b.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr9b_Sheet1})
        Me.spr9b.Size = New System.Drawing.Size(546, 130)
        Me.spr9b.TabIndex = 268
        TipAppearance109.BackColor = System.Drawing.SystemColors.Info
        TipAppearance109.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance109.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr9b.TextTipAppearance = TipAppearance109
        Me.spr9b.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'spr9b_Sheet1
        '
        Me.spr9b_Sheet1.Reset()
        Me.spr9b_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.spr9b_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr9b_Sheet1.ColumnCount = 3
        Me.spr9b_Sheet1.ColumnHeader.RowCount = 2
        Me.spr9b_Sheet1.RowCount = 5
        Me.spr9b_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "Particulars of payment"
        Me.spr9b_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Date of payment"
        Me.spr9b_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Amount"
        Me.spr9b_Sheet1.ColumnHeader.Rows.Get(0).Height = 2.0!
        Me.spr9b_Sheet1.Columns.Get(0).Label = "Particulars of payment"
        Me.spr9b_Sheet1.Columns.Get(0).Width = 165.0!
        DateTimeCellType21.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType21.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType21.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType21.DateDefault = New Date(2013, 10, 29, 17, 33, 27, 0)
        DateTimeCellType21.TimeDefault = New Date(2013, 10, 29, 17, 33, 27, 0)
        Me.spr9b_Sheet1.Columns.Get(1).CellType = DateTimeCellType21
        Me.spr9b_Sheet1.Columns.Get(1).Label = "Date of payment"
        Me.spr9b_Sheet1.Columns.Get(1).Width = 181.0!
        NumberCellType24.DecimalPlaces = 0
        NumberCellType24.MaximumValue = 99999999999999.0R
        NumberCellType24.MinimumValue = -10000000.0R
        Me.spr9b_Sheet1.Columns.Get(2).CellType = NumberCellType24
        Me.spr9b_Sheet1.Columns.Get(2).Label = "Amount"
        Me.spr9b_Sheet1.Columns.Get(2).Width = 136.0!
        Me.spr9b_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.spr9b_Sheet1.RowHeader.Columns.Get(0).Width = 36.0!
        Me.spr9b_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(58, 1133)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(0, 16)
        Me.Label30.TabIndex = 267
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(46, 976)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(366, 32)
        Me.Label29.TabIndex = 266
        Me.Label29.Text = "(f)   Where the assessee is a company, the amount of interest" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "       on deposits not allowable under sect" & _
            "ion 40A(8)"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(46, 930)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(364, 32)
        Me.Label28.TabIndex = 265
        Me.Label28.Text = "(e)   Provisions for payment of gratuity not allowable - section" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "       40A(7)"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(46, 875)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(348, 48)
        Me.Label27.TabIndex = 264
        Me.Label27.Text = "(d)   Particulars of expenditure incurred by way of fees and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        salary to an ex-employee in excess of Rs. 6" & _
            "0,000 -" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        section 40A(6) **"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(46, 822)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(355, 32)
        Me.Label26.TabIndex = 263
        Me.Label26.Text = "(c)   Particulars of expenditure or allowance in excess of the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "       limits specified in s" & _
            "ection 40A(5)(c) **"
        '
        'spr9a
        '
        Me.spr9a.About = "3.0.2004.2005"
        Me.spr9a.AccessibleDescription = "spr9a, Sheet1, Row 0, Column 0, "
        Me.spr9a.BackColor = System.Drawing.SystemColors.Control
        Me.spr9a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr9a.ContextMenuStrip = Me.mnuSpread
        Me.spr9a.EditModeReplace = True
        Me.spr9a.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr9a.Location = New System.Drawing.Point(75, 518)
        Me.spr9a.Name = "spr9a"
        Me.spr9a.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr9a.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr9a_Sheet1})
        Me.spr9a.Size = New System.Drawing.Size(546, 133)
        Me.spr9a.TabIndex = 261
        TipAppearance110.BackColor = System.Drawing.SystemColors.Info
        TipAppearance110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance110.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr9a.TextTipAppearance = TipAppearance110
        Me.spr9a.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'spr9a_Sheet1
        '
        Me.spr9a_Sheet1.Reset()
        Me.spr9a_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.spr9a_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr9a_Sheet1.ColumnCount = 3
        Me.spr9a_Sheet1.ColumnHeader.RowCount = 2
        Me.spr9a_Sheet1.RowCount = 5
        Me.spr9a_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "Particulars of payment"
        Me.spr9a_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Date of payment"
        Me.spr9a_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Amount"
        Me.spr9a_Sheet1.ColumnHeader.Rows.Get(0).Height = 2.0!
        Me.spr9a_Sheet1.Columns.Get(0).Label = "Particulars of payment"
        Me.spr9a_Sheet1.Columns.Get(0).Width = 165.0!
        DateTimeCellType22.Calendar = CType(resources.GetObject("DateTimeCellType2.Calendar"), System.Globalization.Calendar)
        DateTimeCellType22.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType22.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType22.DateDefault = New Date(2013, 10, 29, 17, 32, 20, 0)
        DateTimeCellType22.TimeDefault = New Date(2013, 10, 29, 17, 32, 20, 0)
        Me.spr9a_Sheet1.Columns.Get(1).CellType = DateTimeCellType22
        Me.spr9a_Sheet1.Columns.Get(1).Label = "Date of payment"
        Me.spr9a_Sheet1.Columns.Get(1).Width = 181.0!
        NumberCellType25.DecimalPlaces = 0
        NumberCellType25.MaximumValue = 10000000.0R
        NumberCellType25.MinimumValue = -10000000.0R
        Me.spr9a_Sheet1.Columns.Get(2).CellType = NumberCellType25
        Me.spr9a_Sheet1.Columns.Get(2).Label = "Amount"
        Me.spr9a_Sheet1.Columns.Get(2).Width = 136.0!
        Me.spr9a_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.spr9a_Sheet1.RowHeader.Columns.Get(0).Width = 36.0!
        Me.spr9a_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(46, 659)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(710, 16)
        Me.Label25.TabIndex = 260
        Me.Label25.Text = "(b)   Particulars of payments in excess of Rs. 20,000 * made otherwise than by a c" & _
            "rossed cheque or draft - section 40A(3)"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(46, 492)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(734, 23)
        Me.Label24.TabIndex = 259
        Me.Label24.Text = "(a)  Particulars of payments which appear to be excessive or unreasonable in terms" & _
            " of section 40A(2)(a)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(27, 471)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(336, 16)
        Me.Label23.TabIndex = 258
        Me.Label23.Text = "9.  Details of amounts not deductible under section 40A :"
        '
        'spr8ii
        '
        Me.spr8ii.About = "3.0.2004.2005"
        Me.spr8ii.AccessibleDescription = "spr8ii, Sheet1, Row 0, Column 0, "
        Me.spr8ii.BackColor = System.Drawing.SystemColors.Control
        Me.spr8ii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr8ii.ContextMenuStrip = Me.mnuSpread
        Me.spr8ii.EditModeReplace = True
        Me.spr8ii.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr8ii.Location = New System.Drawing.Point(30, 307)
        Me.spr8ii.Name = "spr8ii"
        Me.spr8ii.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr8ii.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr8ii_Sheet1})
        Me.spr8ii.Size = New System.Drawing.Size(1040, 158)
        Me.spr8ii.TabIndex = 257
        TipAppearance111.BackColor = System.Drawing.SystemColors.Info
        TipAppearance111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance111.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr8ii.TextTipAppearance = TipAppearance111
        Me.spr8ii.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'spr8ii_Sheet1
        '
        Me.spr8ii_Sheet1.Reset()
        Me.spr8ii_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.spr8ii_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr8ii_Sheet1.ColumnCount = 5
        Me.spr8ii_Sheet1.RowCount = 5
        Me.spr8ii_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of person"
        Me.spr8ii_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Relation to Company"
        Me.spr8ii_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Wheather any such person(Col 1/2) is an employee of the assessee or not"
        Me.spr8ii_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Expenditure/allowance in respect of assets of the company"
        Me.spr8ii_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Remarks, if any"
        Me.spr8ii_Sheet1.ColumnHeader.Rows.Get(0).Height = 52.0!
        Me.spr8ii_Sheet1.Columns.Get(0).Label = "Name of person"
        Me.spr8ii_Sheet1.Columns.Get(0).Width = 234.0!
        ComboBoxCellType19.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType19.Items = New String() {"Director", "Person who has a substantial intrest in the company", "Relative of the director or of person who has a substancial intrest in the company"}
        Me.spr8ii_Sheet1.Columns.Get(1).CellType = ComboBoxCellType19
        Me.spr8ii_Sheet1.Columns.Get(1).Label = "Relation to Company"
        Me.spr8ii_Sheet1.Columns.Get(1).Width = 156.0!
        ComboBoxCellType20.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType20.ItemData = New String() {"Yes", "No"}
        ComboBoxCellType20.Items = New String() {"Yes", "No"}
        Me.spr8ii_Sheet1.Columns.Get(2).CellType = ComboBoxCellType20
        Me.spr8ii_Sheet1.Columns.Get(2).Label = "Wheather any such person(Col 1/2) is an employee of the assessee or not"
        Me.spr8ii_Sheet1.Columns.Get(2).Width = 227.0!
        NumberCellType26.DecimalPlaces = 0
        NumberCellType26.MaximumValue = 99999999999999.0R
        NumberCellType26.MinimumValue = -10000000.0R
        Me.spr8ii_Sheet1.Columns.Get(3).CellType = NumberCellType26
        Me.spr8ii_Sheet1.Columns.Get(3).Label = "Expenditure/allowance in respect of assets of the company"
        Me.spr8ii_Sheet1.Columns.Get(3).Width = 174.0!
        Me.spr8ii_Sheet1.Columns.Get(4).Label = "Remarks, if any"
        Me.spr8ii_Sheet1.Columns.Get(4).Width = 190.0!
        Me.spr8ii_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.spr8ii_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cbo8ii
        '
        Me.cbo8ii.AutoCompleteCustomSource.AddRange(New String() {"Select", "Yes ", "No"})
        Me.cbo8ii.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo8ii.Enabled = False
        Me.cbo8ii.FormattingEnabled = True
        Me.cbo8ii.Items.AddRange(New Object() {"Select", "Yes", "No"})
        Me.cbo8ii.Location = New System.Drawing.Point(503, 277)
        Me.cbo8ii.Name = "cbo8ii"
        Me.cbo8ii.Size = New System.Drawing.Size(121, 24)
        Me.cbo8ii.TabIndex = 256
        '
        'spr8i
        '
        Me.spr8i.About = "3.0.2004.2005"
        Me.spr8i.AccessibleDescription = "spr8i, Sheet1, Row 0, Column 0, "
        Me.spr8i.BackColor = System.Drawing.SystemColors.Control
        Me.spr8i.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr8i.ContextMenuStrip = Me.mnuSpread
        Me.spr8i.EditModeReplace = True
        Me.spr8i.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr8i.Location = New System.Drawing.Point(30, 114)
        Me.spr8i.Name = "spr8i"
        Me.spr8i.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr8i.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr8i_Sheet1})
        Me.spr8i.Size = New System.Drawing.Size(978, 138)
        Me.spr8i.TabIndex = 255
        TipAppearance112.BackColor = System.Drawing.SystemColors.Info
        TipAppearance112.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance112.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr8i.TextTipAppearance = TipAppearance112
        Me.spr8i.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'spr8i_Sheet1
        '
        Me.spr8i_Sheet1.Reset()
        Me.spr8i_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.spr8i_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr8i_Sheet1.ColumnCount = 5
        Me.spr8i_Sheet1.RowCount = 5
        Me.spr8i_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of person"
        Me.spr8i_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Relation to Company"
        Me.spr8i_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Type of Expenditure"
        Me.spr8i_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount of Expenditure"
        Me.spr8i_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Remarks, if any"
        Me.spr8i_Sheet1.ColumnHeader.Rows.Get(0).Height = 29.0!
        Me.spr8i_Sheet1.Columns.Get(0).Label = "Name of person"
        Me.spr8i_Sheet1.Columns.Get(0).Width = 262.0!
        ComboBoxCellType21.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType21.Items = New String() {"Director", "Person who has a substantial intrest in the company", "Relative of the director or of person who has a substancial intrest in the company"}
        Me.spr8i_Sheet1.Columns.Get(1).CellType = ComboBoxCellType21
        Me.spr8i_Sheet1.Columns.Get(1).Label = "Relation to Company"
        Me.spr8i_Sheet1.Columns.Get(1).Width = 156.0!
        ComboBoxCellType22.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType22.Items = New String() {"Amenity", "Benefit", "Remunaration"}
        Me.spr8i_Sheet1.Columns.Get(2).CellType = ComboBoxCellType22
        Me.spr8i_Sheet1.Columns.Get(2).Label = "Type of Expenditure"
        Me.spr8i_Sheet1.Columns.Get(2).Width = 149.0!
        NumberCellType27.DecimalPlaces = 0
        NumberCellType27.MaximumValue = 99999999999999.0R
        NumberCellType27.MinimumValue = -10000000.0R
        Me.spr8i_Sheet1.Columns.Get(3).CellType = NumberCellType27
        Me.spr8i_Sheet1.Columns.Get(3).Label = "Amount of Expenditure"
        Me.spr8i_Sheet1.Columns.Get(3).Width = 135.0!
        Me.spr8i_Sheet1.Columns.Get(4).Label = "Remarks, if any"
        Me.spr8i_Sheet1.Columns.Get(4).Width = 217.0!
        Me.spr8i_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.spr8i_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cbo8i
        '
        Me.cbo8i.AutoCompleteCustomSource.AddRange(New String() {"Select", "Yes ", "No"})
        Me.cbo8i.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo8i.Enabled = False
        Me.cbo8i.FormattingEnabled = True
        Me.cbo8i.Items.AddRange(New Object() {"Select", "Yes", "No"})
        Me.cbo8i.Location = New System.Drawing.Point(582, 65)
        Me.cbo8i.Name = "cbo8i"
        Me.cbo8i.Size = New System.Drawing.Size(121, 24)
        Me.cbo8i.TabIndex = 4
        '
        'cbo8
        '
        Me.cbo8.AutoCompleteCustomSource.AddRange(New String() {"Select", "Yes ", "No"})
        Me.cbo8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo8.FormattingEnabled = True
        Me.cbo8.Items.AddRange(New Object() {"Select", "Yes", "No"})
        Me.cbo8.Location = New System.Drawing.Point(582, 28)
        Me.cbo8.Name = "cbo8"
        Me.cbo8.Size = New System.Drawing.Size(121, 24)
        Me.cbo8.TabIndex = 3
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(46, 255)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(962, 36)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = resources.GetString("Label22.Text")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(46, 47)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(456, 64)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = resources.GetString("Label21.Text")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(27, 28)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(320, 16)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "8.  Where the assessee is a company, give details of"
        '
        'TabPage6
        '
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage6.Controls.Add(Me.Label19)
        Me.TabPage6.Controls.Add(Me.spr12)
        Me.TabPage6.Controls.Add(Me.cbo12)
        Me.TabPage6.Controls.Add(Me.Label18)
        Me.TabPage6.Controls.Add(Me.spr11c)
        Me.TabPage6.Controls.Add(Me.Label17)
        Me.TabPage6.Controls.Add(Me.spr11b)
        Me.TabPage6.Controls.Add(Me.Label16)
        Me.TabPage6.Controls.Add(Me.spr11a)
        Me.TabPage6.Controls.Add(Me.Label15)
        Me.TabPage6.Controls.Add(Me.spr10)
        Me.TabPage6.Controls.Add(Me.cbo10)
        Me.TabPage6.Controls.Add(Me.Label14)
        Me.TabPage6.Controls.Add(Me.Label13)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(1272, 659)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Annexure 10-12"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(66, 989)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(0, 13)
        Me.Label19.TabIndex = 255
        '
        'spr12
        '
        Me.spr12.About = "3.0.2004.2005"
        Me.spr12.AccessibleDescription = "spr12, Sheet1, Row 0, Column 0, "
        Me.spr12.BackColor = System.Drawing.SystemColors.Control
        Me.spr12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr12.ContextMenuStrip = Me.mnuSpread
        Me.spr12.EditModeReplace = True
        Me.spr12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr12.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr12.Location = New System.Drawing.Point(55, 742)
        Me.spr12.Name = "spr12"
        Me.spr12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr12.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr12_Sheet1})
        Me.spr12.Size = New System.Drawing.Size(1146, 161)
        Me.spr12.TabIndex = 254
        TipAppearance113.BackColor = System.Drawing.SystemColors.Info
        TipAppearance113.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance113.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr12.TextTipAppearance = TipAppearance113
        Me.spr12.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'spr12_Sheet1
        '
        Me.spr12_Sheet1.Reset()
        Me.spr12_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.spr12_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr12_Sheet1.ColumnCount = 9
        Me.spr12_Sheet1.RowCount = 5
        Me.spr12_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of lender"
        Me.spr12_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Address of lender"
        Me.spr12_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "PAN of lender"
        Me.spr12_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Wheather Amount borrowed on Hundi?"
        Me.spr12_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Wheather loan account squared up during the year"
        Me.spr12_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Maximum amount outstanding at any time during the year"
        Me.spr12_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Rate of interest paid"
        Me.spr12_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Details of security including collateral security offered if any"
        Me.spr12_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Name and address of the guarantor, if any"
        Me.spr12_Sheet1.ColumnHeader.Rows.Get(0).Height = 69.0!
        Me.spr12_Sheet1.Columns.Get(0).Label = "Name of lender"
        Me.spr12_Sheet1.Columns.Get(0).Width = 150.0!
        Me.spr12_Sheet1.Columns.Get(1).Label = "Address of lender"
        Me.spr12_Sheet1.Columns.Get(1).Width = 120.0!
        MaskCellType10.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType10.Mask = "UUUUU####U"
        Me.spr12_Sheet1.Columns.Get(2).CellType = MaskCellType10
        Me.spr12_Sheet1.Columns.Get(2).Label = "PAN of lender"
        Me.spr12_Sheet1.Columns.Get(2).Width = 106.0!
        ComboBoxCellType23.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType23.ItemData = New String() {"Yes", "No"}
        ComboBoxCellType23.Items = New String() {"Yes", "No"}
        Me.spr12_Sheet1.Columns.Get(3).CellType = ComboBoxCellType23
        Me.spr12_Sheet1.Columns.Get(3).Label = "Wheather Amount borrowed on Hundi?"
        Me.spr12_Sheet1.Columns.Get(3).Width = 99.0!
        ComboBoxCellType24.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType24.ItemData = New String() {"Yes", "No"}
        ComboBoxCellType24.Items = New String() {"Yes", "No"}
        Me.spr12_Sheet1.Columns.Get(4).CellType = ComboBoxCellType24
        Me.spr12_Sheet1.Columns.Get(4).Label = "Wheather loan account squared up during the year"
        Me.spr12_Sheet1.Columns.Get(4).Width = 114.0!
        NumberCellType28.DecimalPlaces = 0
        NumberCellType28.MaximumValue = 99999999999999.0R
        NumberCellType28.MinimumValue = -10000000.0R
        Me.spr12_Sheet1.Columns.Get(5).CellType = NumberCellType28
        Me.spr12_Sheet1.Columns.Get(5).Label = "Maximum amount outstanding at any time during the year"
        Me.spr12_Sheet1.Columns.Get(5).Width = 129.0!
        NumberCellType29.DecimalPlaces = 0
        NumberCellType29.MaximumValue = 100.0R
        NumberCellType29.MinimumValue = -10000000.0R
        Me.spr12_Sheet1.Columns.Get(6).CellType = NumberCellType29
        Me.spr12_Sheet1.Columns.Get(6).Label = "Rate of interest paid"
        Me.spr12_Sheet1.Columns.Get(6).Width = 79.0!
        Me.spr12_Sheet1.Columns.Get(7).Label = "Details of security including collateral security offered if any"
        Me.spr12_Sheet1.Columns.Get(7).Width = 133.0!
        Me.spr12_Sheet1.Columns.Get(8).Label = "Name and address of the guarantor, if any"
        Me.spr12_Sheet1.Columns.Get(8).Width = 158.0!
        Me.spr12_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.spr12_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cbo12
        '
        Me.cbo12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo12.FormattingEnabled = True
        Me.cbo12.Items.AddRange(New Object() {"Select", "Yes", "No"})
        Me.cbo12.Location = New System.Drawing.Point(262, 715)
        Me.cbo12.Name = "cbo12"
        Me.cbo12.Size = New System.Drawing.Size(92, 21)
        Me.cbo12.TabIndex = 253
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(20, 695)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(618, 32)
        Me.Label18.TabIndex = 252
        Me.Label18.Text = "12        Particulars of each loan taken by the assessee (other than any loan taken" & _
            " from a bank or financial" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            institution) in the following" & _
            " form: *"
        '
        'spr11c
        '
        Me.spr11c.About = "3.0.2004.2005"
        Me.spr11c.AccessibleDescription = "spr11c, Sheet1, Row 0, Column 0, "
        Me.spr11c.BackColor = System.Drawing.SystemColors.Control
        Me.spr11c.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr11c.ContextMenuStrip = Me.mnuSpread
        Me.spr11c.EditModeReplace = True
        Me.spr11c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr11c.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.spr11c.Location = New System.Drawing.Point(231, 550)
        Me.spr11c.Name = "spr11c"
        Me.spr11c.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr11c.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr11c_Sheet1})
        Me.spr11c.Size = New System.Drawing.Size(512, 129)
        Me.spr11c.TabIndex = 251
        TipAppearance114.BackColor = System.Drawing.SystemColors.Info
        TipAppearance114.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance114.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr11c.TextTipAppearance = TipAppearance114
        Me.spr11c.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'spr11c_Sheet1
        '
        Me.spr11c_Sheet1.Reset()
        Me.spr11c_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.spr11c_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr11c_Sheet1.ColumnCount = 2
        Me.spr11c_Sheet1.ColumnHeader.RowCount = 2
        Me.spr11c_Sheet1.RowCount = 5
        Me.spr11c_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "Particulars"
        Me.spr11c_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Amount"
        Me.spr11c_Sheet1.ColumnHeader.Rows.Get(0).Height = 2.0!
        TextCellType13.WordWrap = True
        Me.spr11c_Sheet1.Columns.Get(0).CellType = TextCellType13
        Me.spr11c_Sheet1.Columns.Get(0).Label = "Particulars"
        Me.spr11c_Sheet1.Columns.Get(0).Width = 212.0!
        NumberCellType30.DecimalPlaces = 0
        NumberCellType30.MaximumValue = 99999999999999.0R
        NumberCellType30.MinimumValue = -10000000.0R
        Me.spr11c_Sheet1.Columns.Get(1).CellType = NumberCellType30
        Me.spr11c_Sheet1.Columns.Get(1).Label = "Amount"
        Me.spr11c_Sheet1.Columns.Get(1).Width = 242.0!
        Me.spr11c_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.spr11c_Sheet1.RowHeader.Columns.Get(0).Width = 36.0!
        Me.spr11c_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(38, 531)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(524, 16)
        Me.Label17.TabIndex = 250
        Me.Label17.Text = "(c)  Particulars of any liability of a contingent nature debited to the profit an" & _
            "d loss account"
        '
        'spr11b
        '
        Me.spr11b.About = "3.0.2004.2005"
        Me.spr11b.AccessibleDescription = "spr11b, Sheet1, Row 0, Column 0, "
        Me.spr11b.BackColor = System.Drawing.SystemColors.Control
        Me.spr11b.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr11b.ContextMenuStrip = Me.mnuSpread
        Me.spr11b.EditModeReplace = True
        Me.spr11b.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr11b.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr11b.Location = New System.Drawing.Point(231, 384)
        Me.spr11b.Name = "spr11b"
        Me.spr11b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr11b.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr11b_Sheet1})
        Me.spr11b.Size = New System.Drawing.Size(621, 126)
        Me.spr11b.TabIndex = 249
        TipAppearance115.BackColor = System.Drawing.SystemColors.Info
        TipAppearance115.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance115.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr11b.TextTipAppearance = TipAppearance115
        Me.spr11b.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'spr11b_Sheet1
        '
        Me.spr11b_Sheet1.Reset()
        Me.spr11b_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.spr11b_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr11b_Sheet1.ColumnCount = 4
        Me.spr11b_Sheet1.ColumnHeader.RowCount = 2
        Me.spr11b_Sheet1.RowCount = 5
        Me.spr11b_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "Type "
        Me.spr11b_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Particulars"
        Me.spr11b_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Amount"
        Me.spr11b_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "Year to which it relates"
        Me.spr11b_Sheet1.ColumnHeader.Rows.Get(0).Height = 2.0!
        Me.spr11b_Sheet1.ColumnHeader.Rows.Get(1).Height = 26.0!
        ComboBoxCellType25.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType25.ItemData = New String() {"Expenditure", "Income"}
        ComboBoxCellType25.Items = New String() {"Expenditure", "Income"}
        Me.spr11b_Sheet1.Columns.Get(0).CellType = ComboBoxCellType25
        Me.spr11b_Sheet1.Columns.Get(0).Label = "Type "
        Me.spr11b_Sheet1.Columns.Get(0).Width = 121.0!
        Me.spr11b_Sheet1.Columns.Get(1).CellType = TextCellType14
        Me.spr11b_Sheet1.Columns.Get(1).Label = "Particulars"
        Me.spr11b_Sheet1.Columns.Get(1).Width = 148.0!
        NumberCellType31.DecimalPlaces = 0
        NumberCellType31.MaximumValue = 99999999999999.0R
        NumberCellType31.MinimumValue = -10000000.0R
        Me.spr11b_Sheet1.Columns.Get(2).CellType = NumberCellType31
        Me.spr11b_Sheet1.Columns.Get(2).Label = "Amount"
        Me.spr11b_Sheet1.Columns.Get(2).Width = 150.0!
        MaskCellType11.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType11.Mask = "####-##"
        Me.spr11b_Sheet1.Columns.Get(3).CellType = MaskCellType11
        Me.spr11b_Sheet1.Columns.Get(3).Label = "Year to which it relates"
        Me.spr11b_Sheet1.Columns.Get(3).Width = 142.0!
        Me.spr11b_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.spr11b_Sheet1.RowHeader.Columns.Get(0).Width = 36.0!
        Me.spr11b_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(38, 365)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(782, 16)
        Me.Label16.TabIndex = 248
        Me.Label16.Text = "(b)  Particulars of expenditure/income of any earlier year debited/credited to th" & _
            "e profit and loss account of the relevant previous year"
        '
        'spr11a
        '
        Me.spr11a.About = "3.0.2004.2005"
        Me.spr11a.AccessibleDescription = "spr11a, Sheet1, Row 0, Column 0, "
        Me.spr11a.BackColor = System.Drawing.SystemColors.Control
        Me.spr11a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr11a.ContextMenuStrip = Me.mnuSpread
        Me.spr11a.EditModeReplace = True
        Me.spr11a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr11a.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr11a.Location = New System.Drawing.Point(231, 223)
        Me.spr11a.Name = "spr11a"
        Me.spr11a.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr11a.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr11a_Sheet1})
        Me.spr11a.Size = New System.Drawing.Size(727, 139)
        Me.spr11a.TabIndex = 247
        TipAppearance116.BackColor = System.Drawing.SystemColors.Info
        TipAppearance116.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance116.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr11a.TextTipAppearance = TipAppearance116
        Me.spr11a.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'spr11a_Sheet1
        '
        Me.spr11a_Sheet1.Reset()
        Me.spr11a_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.spr11a_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr11a_Sheet1.ColumnCount = 4
        Me.spr11a_Sheet1.ColumnHeader.RowCount = 2
        Me.spr11a_Sheet1.RowCount = 5
        Me.spr11a_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "Particulars"
        Me.spr11a_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Wheather credited to the profit and loss account"
        Me.spr11a_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Amount"
        Me.spr11a_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "Remarks,if any"
        Me.spr11a_Sheet1.ColumnHeader.Rows.Get(0).Height = 2.0!
        Me.spr11a_Sheet1.ColumnHeader.Rows.Get(1).Height = 34.0!
        ComboBoxCellType26.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType26.Items = New String() {"drawbacks", "others", "proforma credits", "refund of duties of custom", "refund of duties of excise", "refund of sales tax"}
        Me.spr11a_Sheet1.Columns.Get(0).CellType = ComboBoxCellType26
        Me.spr11a_Sheet1.Columns.Get(0).Label = "Particulars"
        Me.spr11a_Sheet1.Columns.Get(0).Width = 212.0!
        ComboBoxCellType27.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType27.ItemData = New String() {"Yes", "No"}
        ComboBoxCellType27.Items = New String() {"Yes", "No"}
        Me.spr11a_Sheet1.Columns.Get(1).CellType = ComboBoxCellType27
        Me.spr11a_Sheet1.Columns.Get(1).Label = "Wheather credited to the profit and loss account"
        Me.spr11a_Sheet1.Columns.Get(1).Width = 164.0!
        NumberCellType32.DecimalPlaces = 0
        NumberCellType32.MaximumValue = 99999999999999.0R
        NumberCellType32.MinimumValue = -10000000.0R
        Me.spr11a_Sheet1.Columns.Get(2).CellType = NumberCellType32
        Me.spr11a_Sheet1.Columns.Get(2).Label = "Amount"
        Me.spr11a_Sheet1.Columns.Get(2).Width = 158.0!
        Me.spr11a_Sheet1.Columns.Get(3).Label = "Remarks,if any"
        Me.spr11a_Sheet1.Columns.Get(3).Width = 129.0!
        Me.spr11a_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.spr11a_Sheet1.RowHeader.Columns.Get(0).Width = 36.0!
        Me.spr11a_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(20, 196)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(938, 48)
        Me.Label15.TabIndex = 246
        Me.Label15.Text = "11  (a)  Particulars of profarma credits/drawbacks/refund of duties of customs exe" & _
            "rcise or both/refund of sales tax. Wheather they have been credited to the profi" & _
            "t and loss account?"
        '
        'spr10
        '
        Me.spr10.About = "3.0.2004.2005"
        Me.spr10.AccessibleDescription = "spr10, Sheet1, Row 0, Column 0, "
        Me.spr10.BackColor = System.Drawing.SystemColors.Control
        Me.spr10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr10.ContextMenuStrip = Me.mnuSpread
        Me.spr10.EditModeReplace = True
        Me.spr10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr10.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.spr10.Location = New System.Drawing.Point(231, 56)
        Me.spr10.Name = "spr10"
        Me.spr10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr10.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr10_Sheet1})
        Me.spr10.Size = New System.Drawing.Size(512, 125)
        Me.spr10.TabIndex = 245
        TipAppearance117.BackColor = System.Drawing.SystemColors.Info
        TipAppearance117.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance117.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr10.TextTipAppearance = TipAppearance117
        Me.spr10.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'spr10_Sheet1
        '
        Me.spr10_Sheet1.Reset()
        Me.spr10_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.spr10_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr10_Sheet1.ColumnCount = 2
        Me.spr10_Sheet1.ColumnHeader.RowCount = 2
        Me.spr10_Sheet1.RowCount = 5
        Me.spr10_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "Particulars of payment"
        Me.spr10_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Payment"
        Me.spr10_Sheet1.ColumnHeader.Rows.Get(0).Height = 2.0!
        TextCellType15.WordWrap = True
        Me.spr10_Sheet1.Columns.Get(0).CellType = TextCellType15
        Me.spr10_Sheet1.Columns.Get(0).Label = "Particulars of payment"
        Me.spr10_Sheet1.Columns.Get(0).Width = 212.0!
        NumberCellType33.DecimalPlaces = 0
        NumberCellType33.MaximumValue = 99999999999999.0R
        NumberCellType33.MinimumValue = -10000000.0R
        Me.spr10_Sheet1.Columns.Get(1).CellType = NumberCellType33
        Me.spr10_Sheet1.Columns.Get(1).Label = "Payment"
        Me.spr10_Sheet1.Columns.Get(1).Width = 242.0!
        Me.spr10_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.spr10_Sheet1.RowHeader.Columns.Get(0).Width = 36.0!
        Me.spr10_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cbo10
        '
        Me.cbo10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo10.FormattingEnabled = True
        Me.cbo10.Items.AddRange(New Object() {"Select", "Yes", "No"})
        Me.cbo10.Location = New System.Drawing.Point(349, 34)
        Me.cbo10.Name = "cbo10"
        Me.cbo10.Size = New System.Drawing.Size(91, 21)
        Me.cbo10.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(464, 37)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(107, 16)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "If so, give details"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(20, 13)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(925, 35)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = resources.GetString("Label13.Text")
        '
        'TabPage7
        '
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage7.Controls.Add(Me.Label12)
        Me.TabPage7.Controls.Add(Me.spr14iv)
        Me.TabPage7.Controls.Add(Me.spr14iii)
        Me.TabPage7.Controls.Add(Me.spr14ii)
        Me.TabPage7.Controls.Add(Me.spr14i)
        Me.TabPage7.Controls.Add(Me.Label11)
        Me.TabPage7.Controls.Add(Me.Label10)
        Me.TabPage7.Controls.Add(Me.Label9)
        Me.TabPage7.Controls.Add(Me.Label8)
        Me.TabPage7.Controls.Add(Me.Label7)
        Me.TabPage7.Controls.Add(Me.Label6)
        Me.TabPage7.Controls.Add(Me.cbo14)
        Me.TabPage7.Controls.Add(Me.Label5)
        Me.TabPage7.Controls.Add(Me.spr13)
        Me.TabPage7.Controls.Add(Me.cbo13)
        Me.TabPage7.Controls.Add(Me.Label4)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(1272, 659)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Annexure 13-14"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(695, 1183)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(0, 13)
        Me.Label12.TabIndex = 256
        '
        'spr14iv
        '
        Me.spr14iv.About = "3.0.2004.2005"
        Me.spr14iv.AccessibleDescription = "spr14iv, Sheet1, Row 0, Column 0, "
        Me.spr14iv.BackColor = System.Drawing.SystemColors.Control
        Me.spr14iv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr14iv.ContextMenuStrip = Me.mnuSpread
        Me.spr14iv.EditModeReplace = True
        Me.spr14iv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr14iv.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.spr14iv.Location = New System.Drawing.Point(31, 943)
        Me.spr14iv.Name = "spr14iv"
        Me.spr14iv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr14iv.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr14iv_Sheet1})
        Me.spr14iv.Size = New System.Drawing.Size(950, 123)
        Me.spr14iv.TabIndex = 255
        TipAppearance118.BackColor = System.Drawing.SystemColors.Info
        TipAppearance118.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance118.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr14iv.TextTipAppearance = TipAppearance118
        Me.spr14iv.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'spr14iv_Sheet1
        '
        Me.spr14iv_Sheet1.Reset()
        Me.spr14iv_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.spr14iv_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr14iv_Sheet1.ColumnCount = 6
        Me.spr14iv_Sheet1.RowCount = 5
        Me.spr14iv_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of party"
        Me.spr14iv_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.spr14iv_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Section under which tax was deducted"
        Me.spr14iv_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Date of deduction"
        Me.spr14iv_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount deducted"
        Me.spr14iv_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Reasons for not making payment to credit of Central "
        Me.spr14iv_Sheet1.ColumnHeader.Rows.Get(0).Height = 43.0!
        TextCellType16.WordWrap = True
        Me.spr14iv_Sheet1.Columns.Get(0).CellType = TextCellType16
        Me.spr14iv_Sheet1.Columns.Get(0).Label = "Name of party"
        Me.spr14iv_Sheet1.Columns.Get(0).Width = 249.0!
        MaskCellType12.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType12.Mask = "UUUUU####U"
        Me.spr14iv_Sheet1.Columns.Get(1).CellType = MaskCellType12
        Me.spr14iv_Sheet1.Columns.Get(1).Label = "PAN"
        Me.spr14iv_Sheet1.Columns.Get(1).Width = 109.0!
        TextCellType17.WordWrap = True
        Me.spr14iv_Sheet1.Columns.Get(2).CellType = TextCellType17
        Me.spr14iv_Sheet1.Columns.Get(2).Label = "Section under which tax was deducted"
        Me.spr14iv_Sheet1.Columns.Get(2).Width = 133.0!
        DateTimeCellType23.Calendar = CType(resources.GetObject("DateTimeCellType3.Calendar"), System.Globalization.Calendar)
        DateTimeCellType23.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType23.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType23.DateDefault = New Date(2013, 9, 12, 15, 57, 11, 0)
        DateTimeCellType23.TimeDefault = New Date(2013, 9, 12, 15, 57, 11, 0)
        Me.spr14iv_Sheet1.Columns.Get(3).CellType = DateTimeCellType23
        Me.spr14iv_Sheet1.Columns.Get(3).Label = "Date of deduction"
        Me.spr14iv_Sheet1.Columns.Get(3).Width = 118.0!
        NumberCellType34.DecimalPlaces = 0
        NumberCellType34.MaximumValue = 99999999999999.0R
        NumberCellType34.MinimumValue = -10000000.0R
        Me.spr14iv_Sheet1.Columns.Get(4).CellType = NumberCellType34
        Me.spr14iv_Sheet1.Columns.Get(4).Label = "Amount deducted"
        Me.spr14iv_Sheet1.Columns.Get(4).Width = 121.0!
        TextCellType18.WordWrap = True
        Me.spr14iv_Sheet1.Columns.Get(5).CellType = TextCellType18
        Me.spr14iv_Sheet1.Columns.Get(5).Label = "Reasons for not making payment to credit of Central "
        Me.spr14iv_Sheet1.Columns.Get(5).Width = 165.0!
        Me.spr14iv_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.spr14iv_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr14iii
        '
        Me.spr14iii.About = "3.0.2004.2005"
        Me.spr14iii.AccessibleDescription = "spr14iii, Sheet1, Row 0, Column 0, "
        Me.spr14iii.BackColor = System.Drawing.SystemColors.Control
        Me.spr14iii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr14iii.ContextMenuStrip = Me.mnuSpread
        Me.spr14iii.EditModeReplace = True
        Me.spr14iii.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr14iii.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.spr14iii.Location = New System.Drawing.Point(31, 744)
        Me.spr14iii.Name = "spr14iii"
    End Sub

End Class
