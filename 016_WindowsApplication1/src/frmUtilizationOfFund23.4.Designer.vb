Partial Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund23))
        Dim TipAppearance34 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType28 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType85 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType76 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType86 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType87 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType88 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ButtonCellType22 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType89 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType90 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType91 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType92 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType93 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType94 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType95 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance35 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType77 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType96 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance36 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType21 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType98 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType22 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType78 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType99 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType100 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ButtonCellType23 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType101 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType102 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType103 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType104 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.Label32.Size = New System.Drawing.Size(18, 20)
        Me.Label32.TabIndex = 392
        Me.Label32.Text = "9"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(852, 522)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(18, 20)
        Me.Label30.TabIndex = 391
        Me.Label30.Text = "8"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(704, 523)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(18, 20)
        Me.Label29.TabIndex = 390
        Me.Label29.Text = "7"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(545, 523)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(18, 20)
        Me.Label20.TabIndex = 389
        Me.Label20.Text = "6"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(412, 522)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(18, 20)
        Me.Label8.TabIndex = 388
        Me.Label8.Text = "5"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(253, 524)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 20)
        Me.Label5.TabIndex = 387
        Me.Label5.Text = "4"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(74, 521)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(18, 20)
        Me.Label2.TabIndex = 386
        Me.Label2.Text = "2"
        '
        'txtAccumulate13
        '
        Me.txtAccumulate13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate13.Location = New System.Drawing.Point(1567, 517)
        Me.txtAccumulate13.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate13.Name = "txtAccumulate13"
        Me.txtAccumulate13.ReadOnly = True
        Me.txtAccumulate13.Size = New System.Drawing.Size(109, 24)
        Me.txtAccumulate13.TabIndex = 385
        Me.txtAccumulate13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccumulate12
        '
        Me.txtAccumulate12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate12.Location = New System.Drawing.Point(1416, 520)
        Me.txtAccumulate12.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate12.Name = "txtAccumulate12"
        Me.txtAccumulate12.ReadOnly = True
        Me.txtAccumulate12.Size = New System.Drawing.Size(109, 24)
        Me.txtAccumulate12.TabIndex = 384
        Me.txtAccumulate12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccumulate11
        '
        Me.txtAccumulate11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate11.Location = New System.Drawing.Point(1262, 520)
        Me.txtAccumulate11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate11.Name = "txtAccumulate11"
        Me.txtAccumulate11.ReadOnly = True
        Me.txtAccumulate11.Size = New System.Drawing.Size(109, 24)
        Me.txtAccumulate11.TabIndex = 383
        Me.txtAccumulate11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccumulate4
        '
        Me.txtAccumulate4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate4.Location = New System.Drawing.Point(273, 520)
        Me.txtAccumulate4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate4.Name = "txtAccumulate4"
        Me.txtAccumulate4.ReadOnly = True
        Me.txtAccumulate4.Size = New System.Drawing.Size(121, 24)
        Me.txtAccumulate4.TabIndex = 382
        Me.txtAccumulate4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccumulate10
        '
        Me.txtAccumulate10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate10.Location = New System.Drawing.Point(1131, 520)
        Me.txtAccumulate10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate10.Name = "txtAccumulate10"
        Me.txtAccumulate10.ReadOnly = True
        Me.txtAccumulate10.Size = New System.Drawing.Size(87, 24)
        Me.txtAccumulate10.TabIndex = 381
        Me.txtAccumulate10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccumulate9
        '
        Me.txtAccumulate9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate9.Location = New System.Drawing.Point(1005, 520)
        Me.txtAccumulate9.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate9.Name = "txtAccumulate9"
        Me.txtAccumulate9.ReadOnly = True
        Me.txtAccumulate9.Size = New System.Drawing.Size(86, 24)
        Me.txtAccumulate9.TabIndex = 380
        Me.txtAccumulate9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccumulate8
        '
        Me.txtAccumulate8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate8.Location = New System.Drawing.Point(874, 520)
        Me.txtAccumulate8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate8.Name = "txtAccumulate8"
        Me.txtAccumulate8.ReadOnly = True
        Me.txtAccumulate8.Size = New System.Drawing.Size(90, 24)
        Me.txtAccumulate8.TabIndex = 379
        Me.txtAccumulate8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccumulate7
        '
        Me.txtAccumulate7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate7.Location = New System.Drawing.Point(722, 520)
        Me.txtAccumulate7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate7.Name = "txtAccumulate7"
        Me.txtAccumulate7.ReadOnly = True
        Me.txtAccumulate7.Size = New System.Drawing.Size(104, 24)
        Me.txtAccumulate7.TabIndex = 378
        Me.txtAccumulate7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccumulate6
        '
        Me.txtAccumulate6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate6.Location = New System.Drawing.Point(573, 520)
        Me.txtAccumulate6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate6.Name = "txtAccumulate6"
        Me.txtAccumulate6.ReadOnly = True
        Me.txtAccumulate6.Size = New System.Drawing.Size(111, 24)
        Me.txtAccumulate6.TabIndex = 377
        Me.txtAccumulate6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccumulate5
        '
        Me.txtAccumulate5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate5.Location = New System.Drawing.Point(439, 520)
        Me.txtAccumulate5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate5.Name = "txtAccumulate5"
        Me.txtAccumulate5.ReadOnly = True
        Me.txtAccumulate5.Size = New System.Drawing.Size(90, 24)
        Me.txtAccumulate5.TabIndex = 376
        Me.txtAccumulate5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccumulate2
        '
        Me.txtAccumulate2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccumulate2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccumulate2.Location = New System.Drawing.Point(104, 520)
        Me.txtAccumulate2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccumulate2.Name = "txtAccumulate2"
        Me.txtAccumulate2.ReadOnly = True
        Me.txtAccumulate2.Size = New System.Drawing.Size(104, 24)
        Me.txtAccumulate2.TabIndex = 375
        Me.txtAccumulate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(11, 1)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(1288, 37)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = resources.GetString("Label23.Text")
        '
        'btnIclose
        '
        Me.btnIclose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnIclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIclose.Location = New System.Drawing.Point(675, 589)
        Me.btnIclose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnIclose.Name = "btnIclose"
        Me.btnIclose.Size = New System.Drawing.Size(155, 31)
        Me.btnIclose.TabIndex = 35
        Me.btnIclose.Text = "&Close"
        Me.btnIclose.UseVisualStyleBackColor = True
        '
        'sprAccumulated
        '
        Me.sprAccumulated.About = "3.0.2004.2005"
        Me.sprAccumulated.AccessibleDescription = "sprAccumulated, Sheet1, Row 0, Column 0, "
        Me.sprAccumulated.BackColor = System.Drawing.Color.Transparent
        Me.sprAccumulated.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAccumulated.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprAccumulated.EditModeReplace = True
        Me.sprAccumulated.Location = New System.Drawing.Point(14, 42)
        Me.sprAccumulated.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAccumulated.Name = "sprAccumulated"
        Me.sprAccumulated.RetainSelectionBlock = False
        Me.sprAccumulated.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAccumulated.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAccumulated_Sheet1})
        Me.sprAccumulated.Size = New System.Drawing.Size(2453, 467)
        Me.sprAccumulated.TabIndex = 1
        Me.sprAccumulated.TabStripRatio = 0.6R
        TipAppearance34.BackColor = System.Drawing.SystemColors.Info
        TipAppearance34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance34.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAccumulated.TextTipAppearance = TipAppearance34
        Me.sprAccumulated.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAccumulated.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprAccumulated_Sheet1
        '
        Me.sprAccumulated_Sheet1.Reset()
        Me.sprAccumulated_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAccumulated_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAccumulated_Sheet1.ColumnCount = 16
        Me.sprAccumulated_Sheet1.ColumnHeader.RowCount = 2
        Me.sprAccumulated_Sheet1.RowCount = 7
        Me.sprAccumulated_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprAccumulated_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprAccumulated_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprAccumulated_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprAccumulated_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprAccumulated_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprAccumulated_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprAccumulated_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "F.Y. of accumulation"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount accumulated in the year of accumulation"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Purpose of accumulation"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount applied for charitable/religious/Scientificresearch/ social science or sta" &
            "tistical research purposes upto the beginning of the previous year"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Balance to be applied"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount taxed in any earlier AY"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Sch.IA"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Balance available for application"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 8).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Amounts applied for charitable or religious or scientific or social science or sta" &
            "tistical research purpose during the previous year out of previous years’ accumul" &
            "ation"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 9).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Amount applied for purposes other than the purpose for which such accumulation wa" &
            "s made (if applicable)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 10).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Amount credited or paid to any trust or institution registered u/s 12AA/12AB or a" &
            "pproved under subclauses (iv)/(v)/(vi)/(via) of clause (23C) of section 10 (if a" &
            "pplicable)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Balance amount available for application"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Amount invested or deposited in the modes specified in section 11(5) out of 11"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Amount invested or deposited in the modes other than specified in section 11(5) o" &
            "ut of 11 (if applicable)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "Amount which is not utilized during the period of accumulation (if applicable)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "Amount deemed to be income within meaning of subsection (3) of section 11 (if app" &
            "licable) "
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "5=(2-4)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "  "
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "7=(5-6)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "8"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "9"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "10"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(1, 11).Value = "11=(7-8-9-10)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(1, 12).Value = "12"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(1, 13).Value = "13"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(1, 14).Value = "14"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(1, 15).Value = "15=(9+10+13+14)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprAccumulated_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAccumulated_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAccumulated_Sheet1.ColumnHeader.Rows.Get(0).Height = 178.0!
        Me.sprAccumulated_Sheet1.ColumnHeader.Rows.Get(1).Height = 37.0!
        Me.sprAccumulated_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        MaskCellType28.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType28.Mask = "####-##"
        Me.sprAccumulated_Sheet1.Columns.Get(0).CellType = MaskCellType28
        Me.sprAccumulated_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.sprAccumulated_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAccumulated_Sheet1.Columns.Get(0).Locked = True
        Me.sprAccumulated_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprAccumulated_Sheet1.Columns.Get(0).Width = 86.0!
        NumberCellType85.DecimalPlaces = 0
        NumberCellType85.DecimalSeparator = "."
        NumberCellType85.MaximumValue = 99999999999999.0R
        NumberCellType85.MinimumValue = -99999999999999.0R
        NumberCellType85.Separator = ","
        Me.sprAccumulated_Sheet1.Columns.Get(1).CellType = NumberCellType85
        Me.sprAccumulated_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAccumulated_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprAccumulated_Sheet1.Columns.Get(1).Width = 98.0!
        TextCellType76.MaxLength = 5000
        TextCellType76.Multiline = True
        TextCellType76.WordWrap = True
        Me.sprAccumulated_Sheet1.Columns.Get(2).CellType = TextCellType76
        Me.sprAccumulated_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAccumulated_Sheet1.Columns.Get(2).Width = 110.0!
        NumberCellType86.DecimalPlaces = 0
        NumberCellType86.MaximumValue = 99999999999999.0R
        NumberCellType86.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(3).CellType = NumberCellType86
        Me.sprAccumulated_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccumulated_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAccumulated_Sheet1.Columns.Get(3).Width = 150.0!
        Me.sprAccumulated_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.Transparent
        NumberCellType87.DecimalPlaces = 0
        NumberCellType87.MaximumValue = 99999999999999.0R
        NumberCellType87.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(4).CellType = NumberCellType87
        Me.sprAccumulated_Sheet1.Columns.Get(4).Label = "5=(2-4)"
        Me.sprAccumulated_Sheet1.Columns.Get(4).Locked = True
        Me.sprAccumulated_Sheet1.Columns.Get(4).Width = 97.0!
        NumberCellType88.DecimalPlaces = 0
        NumberCellType88.MaximumValue = 99999999999999.0R
        NumberCellType88.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(5).CellType = NumberCellType88
        Me.sprAccumulated_Sheet1.Columns.Get(5).Locked = True
        Me.sprAccumulated_Sheet1.Columns.Get(5).Width = 118.0!
        ButtonCellType22.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        ButtonCellType22.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType22.Text = "...."
        Me.sprAccumulated_Sheet1.Columns.Get(6).CellType = ButtonCellType22
        Me.sprAccumulated_Sheet1.Columns.Get(6).Label = "  "
        Me.sprAccumulated_Sheet1.Columns.Get(6).Width = 64.0!
        NumberCellType89.DecimalPlaces = 0
        NumberCellType89.MaximumValue = 99999999999999.0R
        NumberCellType89.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(7).CellType = NumberCellType89
        Me.sprAccumulated_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAccumulated_Sheet1.Columns.Get(7).Label = "7=(5-6)"
        Me.sprAccumulated_Sheet1.Columns.Get(7).Width = 106.0!
        NumberCellType90.DecimalPlaces = 0
        NumberCellType90.MaximumValue = 99999999999999.0R
        NumberCellType90.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(8).CellType = NumberCellType90
        Me.sprAccumulated_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAccumulated_Sheet1.Columns.Get(8).Label = "8"
        Me.sprAccumulated_Sheet1.Columns.Get(8).Width = 170.0!
        Me.sprAccumulated_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.White
        NumberCellType91.DecimalPlaces = 0
        NumberCellType91.MaximumValue = 99999999999999.0R
        NumberCellType91.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(9).CellType = NumberCellType91
        Me.sprAccumulated_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAccumulated_Sheet1.Columns.Get(9).Label = "9"
        Me.sprAccumulated_Sheet1.Columns.Get(9).Locked = False
        Me.sprAccumulated_Sheet1.Columns.Get(9).Width = 99.0!
        NumberCellType92.DecimalPlaces = 0
        NumberCellType92.MaximumValue = 99999999999999.0R
        NumberCellType92.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(10).CellType = NumberCellType92
        Me.sprAccumulated_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAccumulated_Sheet1.Columns.Get(10).Label = "10"
        Me.sprAccumulated_Sheet1.Columns.Get(10).Width = 156.0!
        Me.sprAccumulated_Sheet1.Columns.Get(11).BackColor = System.Drawing.Color.Transparent
        NumberCellType93.DecimalPlaces = 0
        NumberCellType93.MaximumValue = 99999999999999.0R
        NumberCellType93.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(11).CellType = NumberCellType93
        Me.sprAccumulated_Sheet1.Columns.Get(11).Label = "11=(7-8-9-10)"
        Me.sprAccumulated_Sheet1.Columns.Get(11).Locked = True
        Me.sprAccumulated_Sheet1.Columns.Get(11).Width = 132.0!
        NumberCellType94.DecimalPlaces = 0
        NumberCellType94.MaximumValue = 99999999999999.0R
        NumberCellType94.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(12).CellType = NumberCellType94
        Me.sprAccumulated_Sheet1.Columns.Get(12).Label = "12"
        Me.sprAccumulated_Sheet1.Columns.Get(12).Width = 114.0!
        Me.sprAccumulated_Sheet1.Columns.Get(13).Label = "13"
        Me.sprAccumulated_Sheet1.Columns.Get(13).Width = 195.0!
        Me.sprAccumulated_Sheet1.Columns.Get(14).Label = "14"
        Me.sprAccumulated_Sheet1.Columns.Get(14).Width = 139.0!
        Me.sprAccumulated_Sheet1.Columns.Get(15).BackColor = System.Drawing.Color.Transparent
        NumberCellType95.DecimalPlaces = 0
        NumberCellType95.MaximumValue = 99999999999999.0R
        NumberCellType95.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(15).CellType = NumberCellType95
        Me.sprAccumulated_Sheet1.Columns.Get(15).Label = "15=(9+10+13+14)"
        Me.sprAccumulated_Sheet1.Columns.Get(15).Locked = True
        Me.sprAccumulated_Sheet1.Columns.Get(15).Width = 163.0!
        Me.sprAccumulated_Sheet1.DefaultStyleName = "Text407"
        Me.sprAccumulated_Sheet1.Protect = False
        Me.sprAccumulated_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprAccumulated_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprAccumulated_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAccumulated_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAccumulated_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAccumulated_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAccumulated_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbER
        '
        Me.grbER.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grbER.Controls.Add(Me.btnDescOk)
        Me.grbER.Controls.Add(Me.sprERDetails)
        Me.grbER.Location = New System.Drawing.Point(1418, 500)
        Me.grbER.Margin = New System.Windows.Forms.Padding(4)
        Me.grbER.Name = "grbER"
        Me.grbER.Padding = New System.Windows.Forms.Padding(4)
        Me.grbER.Size = New System.Drawing.Size(74, 208)
        Me.grbER.TabIndex = 328
        Me.grbER.TabStop = False
        Me.grbER.Visible = False
        '
        'btnDescOk
        '
        Me.btnDescOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDescOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDescOk.Location = New System.Drawing.Point(428, 235)
        Me.btnDescOk.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDescOk.Name = "btnDescOk"
        Me.btnDescOk.Size = New System.Drawing.Size(155, 31)
        Me.btnDescOk.TabIndex = 24
        Me.btnDescOk.Text = "Save/Close"
        Me.btnDescOk.UseVisualStyleBackColor = True
        '
        'sprERDetails
        '
        Me.sprERDetails.About = "3.0.2004.2005"
        Me.sprERDetails.AccessibleDescription = "sprERDetails, Sheet1, Row 0, Column 0, "
        Me.sprERDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprERDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprERDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprERDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprERDetails.EditModeReplace = True
        Me.sprERDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprERDetails.Location = New System.Drawing.Point(3, 7)
        Me.sprERDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprERDetails.Name = "sprERDetails"
        Me.sprERDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprERDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprERDetails_Sheet1})
        Me.sprERDetails.Size = New System.Drawing.Size(978, 226)
        Me.sprERDetails.TabIndex = 23
        TipAppearance35.BackColor = System.Drawing.SystemColors.Info
        TipAppearance35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance35.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprERDetails.TextTipAppearance = TipAppearance35
        Me.sprERDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprERDetails.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprERDetails_Sheet1
        '
        Me.sprERDetails_Sheet1.Reset()
        Me.sprERDetails_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprERDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprERDetails_Sheet1.ColumnCount = 2
        Me.sprERDetails_Sheet1.RowCount = 2
        Me.sprERDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Nature"
        Me.sprERDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprERDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 36.0!
        Me.sprERDetails_Sheet1.Columns.Get(0).CellType = TextCellType77
        Me.sprERDetails_Sheet1.Columns.Get(0).Label = "Nature"
        Me.sprERDetails_Sheet1.Columns.Get(0).Width = 353.0!
        NumberCellType96.DecimalPlaces = 0
        NumberCellType96.MaximumValue = 99999999999999.0R
        NumberCellType96.MinimumValue = -99999999999999.0R
        Me.sprERDetails_Sheet1.Columns.Get(1).CellType = NumberCellType96
        Me.sprERDetails_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprERDetails_Sheet1.Columns.Get(1).Width = 222.0!
        Me.sprERDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprERDetails_Sheet1.Rows.Get(0).Height = 27.0!
        Me.sprERDetails_Sheet1.Rows.Get(1).Height = 27.0!
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprERDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pnlD
        '
        Me.pnlD.AutoScroll = True
        Me.pnlD.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.pnlD.Controls.Add(Me.txtamttaxanyay)
        Me.pnlD.Controls.Add(Me.txtamtreqrdapp)
        Me.pnlD.Controls.Add(Me.btnClose)
        Me.pnlD.Controls.Add(Me.txtTotBalanceAmount)
        Me.pnlD.Controls.Add(Me.Label740)
        Me.pnlD.Controls.Add(Me.txtTotAmountNotAppliedCurrAY)
        Me.pnlD.Controls.Add(Me.txtTotAmountAppliedCurrAY)
        Me.pnlD.Controls.Add(Me.txtTotAmountToBeApplied)
        Me.pnlD.Controls.Add(Me.txtTotAmountAppliedPY)
        Me.pnlD.Controls.Add(Me.sprScheduleD)
        Me.pnlD.Location = New System.Drawing.Point(692, 494)
        Me.pnlD.Name = "pnlD"
        Me.pnlD.Size = New System.Drawing.Size(447, 246)
        Me.pnlD.TabIndex = 409
        Me.pnlD.Visible = False
        '
        'txtamttaxanyay
        '
        Me.txtamttaxanyay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtamttaxanyay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtamttaxanyay.Location = New System.Drawing.Point(711, 359)
        Me.txtamttaxanyay.Margin = New System.Windows.Forms.Padding(4)
        Me.txtamttaxanyay.Name = "txtamttaxanyay"
        Me.txtamttaxanyay.ReadOnly = True
        Me.txtamttaxanyay.Size = New System.Drawing.Size(121, 24)
        Me.txtamttaxanyay.TabIndex = 389
        Me.txtamttaxanyay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamtreqrdapp
        '
        Me.txtamtreqrdapp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtamtreqrdapp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtamtreqrdapp.Location = New System.Drawing.Point(582, 360)
        Me.txtamtreqrdapp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtamtreqrdapp.Name = "txtamtreqrdapp"
        Me.txtamtreqrdapp.ReadOnly = True
        Me.txtamtreqrdapp.Size = New System.Drawing.Size(121, 24)
        Me.txtamtreqrdapp.TabIndex = 388
        Me.txtamtreqrdapp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(659, 423)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(155, 31)
        Me.btnClose.TabIndex = 387
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'txtTotBalanceAmount
        '
        Me.txtTotBalanceAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotBalanceAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotBalanceAmount.Location = New System.Drawing.Point(1307, 355)
        Me.txtTotBalanceAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotBalanceAmount.Name = "txtTotBalanceAmount"
        Me.txtTotBalanceAmount.ReadOnly = True
        Me.txtTotBalanceAmount.Size = New System.Drawing.Size(121, 24)
        Me.txtTotBalanceAmount.TabIndex = 385
        Me.txtTotBalanceAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label740
        '
        Me.Label740.AutoSize = True
        Me.Label740.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label740.Location = New System.Drawing.Point(4, 4)
        Me.Label740.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label740.Name = "Label740"
        Me.Label740.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label740.Size = New System.Drawing.Size(938, 23)
        Me.Label740.TabIndex = 386
        Me.Label740.Text = " SCHEDULE D - Details of deemed application of income under clause (2) of Explana" &
    "tion 1 to sub-section (1) of section 11."
        '
        'txtTotAmountNotAppliedCurrAY
        '
        Me.txtTotAmountNotAppliedCurrAY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAmountNotAppliedCurrAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAmountNotAppliedCurrAY.Location = New System.Drawing.Point(1144, 355)
        Me.txtTotAmountNotAppliedCurrAY.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotAmountNotAppliedCurrAY.Name = "txtTotAmountNotAppliedCurrAY"
        Me.txtTotAmountNotAppliedCurrAY.ReadOnly = True
        Me.txtTotAmountNotAppliedCurrAY.Size = New System.Drawing.Size(121, 24)
        Me.txtTotAmountNotAppliedCurrAY.TabIndex = 384
        Me.txtTotAmountNotAppliedCurrAY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotAmountAppliedCurrAY
        '
        Me.txtTotAmountAppliedCurrAY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAmountAppliedCurrAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAmountAppliedCurrAY.Location = New System.Drawing.Point(987, 355)
        Me.txtTotAmountAppliedCurrAY.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotAmountAppliedCurrAY.Name = "txtTotAmountAppliedCurrAY"
        Me.txtTotAmountAppliedCurrAY.ReadOnly = True
        Me.txtTotAmountAppliedCurrAY.Size = New System.Drawing.Size(121, 24)
        Me.txtTotAmountAppliedCurrAY.TabIndex = 383
        Me.txtTotAmountAppliedCurrAY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotAmountToBeApplied
        '
        Me.txtTotAmountToBeApplied.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAmountToBeApplied.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAmountToBeApplied.Location = New System.Drawing.Point(840, 359)
        Me.txtTotAmountToBeApplied.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotAmountToBeApplied.Name = "txtTotAmountToBeApplied"
        Me.txtTotAmountToBeApplied.ReadOnly = True
        Me.txtTotAmountToBeApplied.Size = New System.Drawing.Size(121, 24)
        Me.txtTotAmountToBeApplied.TabIndex = 382
        Me.txtTotAmountToBeApplied.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotAmountAppliedPY
        '
        Me.txtTotAmountAppliedPY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAmountAppliedPY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAmountAppliedPY.Location = New System.Drawing.Point(153, 355)
        Me.txtTotAmountAppliedPY.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotAmountAppliedPY.Name = "txtTotAmountAppliedPY"
        Me.txtTotAmountAppliedPY.ReadOnly = True
        Me.txtTotAmountAppliedPY.Size = New System.Drawing.Size(121, 24)
        Me.txtTotAmountAppliedPY.TabIndex = 381
        Me.txtTotAmountAppliedPY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprScheduleD
        '
        Me.sprScheduleD.About = "3.0.2004.2005"
        Me.sprScheduleD.AccessibleDescription = "sprScheduleD, Sheet1, Row 0, Column 0, "
        Me.sprScheduleD.BackColor = System.Drawing.Color.Transparent
        Me.sprScheduleD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprScheduleD.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprScheduleD.EditModeReplace = True
        Me.sprScheduleD.Location = New System.Drawing.Point(0, 32)
        Me.sprScheduleD.Margin = New System.Windows.Forms.Padding(4)
        Me.sprScheduleD.Name = "sprScheduleD"
        Me.sprScheduleD.RetainSelectionBlock = False
        Me.sprScheduleD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprScheduleD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprScheduleD_Sheet1})
        Me.sprScheduleD.Size = New System.Drawing.Size(1401, 315)
        Me.sprScheduleD.TabIndex = 380
        Me.sprScheduleD.TabStripRatio = 0.6R
        TipAppearance36.BackColor = System.Drawing.SystemColors.Info
        TipAppearance36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance36.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprScheduleD.TextTipAppearance = TipAppearance36
        Me.sprScheduleD.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprScheduleD.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprScheduleD_Sheet1
        '
        Me.sprScheduleD_Sheet1.Reset()
        Me.sprScheduleD_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprScheduleD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprScheduleD_Sheet1.ColumnCount = 11
        Me.sprScheduleD_Sheet1.ColumnHeader.RowCount = 2
        Me.sprScheduleD_Sheet1.RowCount = 2
        Me.sprScheduleD_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Year in which income is deemed to be applied(F.Y.) prior to"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount deemed to be applied during the previous year of deeming"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Reason of deeming application(a) income has not been received duringthat year(b) " &
            "any other reason"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Reason  Description"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Out of the deemed application claimed,amount required to be applied"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount taxed in any earlier AY(s)"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(0, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Sch.DA"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Out of the deemed application claimed, amount required to be applied during the fi" &
            "nancial year pertaining to current Assessment year"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Amount of deemed application claimed in earlier years, applied during the financi" &
            "al year pertaining to current AY"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Amount which could not be applied and deemed to be income u/s 11(1B) during the p" &
            "revious year (4-5)"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Balance Amount of deemed income being exemption claimed in earlier yearson account" &
            " of deemed application and required to be applied in FY 2023-24 onwards"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = " "
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "4"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "5"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "  "
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "6"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "7"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "8=(6-7)"
        Me.sprScheduleD_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "9=(4-6)"
        Me.sprScheduleD_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprScheduleD_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprScheduleD_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprScheduleD_Sheet1.ColumnHeader.Rows.Get(0).Height = 141.0!
        Me.sprScheduleD_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        ComboBoxCellType21.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType21.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType21.ItemData = New String() {"4", "5", "6", "7", "8", "9", "10"}
        ComboBoxCellType21.Items = New String() {"prior to FY 2017-18", "2017-18", "2018-19", "2019-20", "2020-21", "2021-22", "2022-23"}
        Me.sprScheduleD_Sheet1.Columns.Get(0).CellType = ComboBoxCellType21
        Me.sprScheduleD_Sheet1.Columns.Get(0).Width = 125.0!
        NumberCellType98.DecimalPlaces = 0
        NumberCellType98.MaximumValue = 99999999999999.0R
        NumberCellType98.MinimumValue = -99999999999999.0R
        Me.sprScheduleD_Sheet1.Columns.Get(1).CellType = NumberCellType98
        Me.sprScheduleD_Sheet1.Columns.Get(1).Width = 133.0!
        ComboBoxCellType22.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType22.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType22.ItemData = New String() {"1", "2"}
        ComboBoxCellType22.Items = New String() {"Income has not been received during that year", "Any other reason"}
        ComboBoxCellType22.ListWidth = 0
        Me.sprScheduleD_Sheet1.Columns.Get(2).CellType = ComboBoxCellType22
        Me.sprScheduleD_Sheet1.Columns.Get(2).Width = 200.0!
        Me.sprScheduleD_Sheet1.Columns.Get(3).CellType = TextCellType78
        Me.sprScheduleD_Sheet1.Columns.Get(3).Label = " "
        Me.sprScheduleD_Sheet1.Columns.Get(3).Width = 98.0!
        NumberCellType99.DecimalPlaces = 0
        NumberCellType99.MaximumValue = 99999999999999.0R
        NumberCellType99.MinimumValue = -99999999999999.0R
        Me.sprScheduleD_Sheet1.Columns.Get(4).CellType = NumberCellType99
        Me.sprScheduleD_Sheet1.Columns.Get(4).Label = "4"
        Me.sprScheduleD_Sheet1.Columns.Get(4).Width = 134.0!
        NumberCellType100.DecimalPlaces = 0
        NumberCellType100.MaximumValue = 99999999999999.0R
        NumberCellType100.MinimumValue = -99999999999999.0R
        Me.sprScheduleD_Sheet1.Columns.Get(5).CellType = NumberCellType100
        Me.sprScheduleD_Sheet1.Columns.Get(5).Label = "5"
        Me.sprScheduleD_Sheet1.Columns.Get(5).Width = 109.0!
        ButtonCellType23.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        ButtonCellType23.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType23.Text = "....."
        Me.sprScheduleD_Sheet1.Columns.Get(6).CellType = ButtonCellType23
        Me.sprScheduleD_Sheet1.Columns.Get(6).Label = "  "
        Me.sprScheduleD_Sheet1.Columns.Get(6).Width = 70.0!
        NumberCellType101.DecimalPlaces = 0
        NumberCellType101.MaximumValue = 99999999999999.0R
        NumberCellType101.MinimumValue = -99999999999999.0R
        Me.sprScheduleD_Sheet1.Columns.Get(7).CellType = NumberCellType101
        Me.sprScheduleD_Sheet1.Columns.Get(7).Label = "6"
        Me.sprScheduleD_Sheet1.Columns.Get(7).Width = 211.0!
        NumberCellType102.DecimalPlaces = 0
        NumberCellType102.MaximumValue = 99999999999999.0R
        NumberCellType102.MinimumValue = -99999999999999.0R
        Me.sprScheduleD_Sheet1.Columns.Get(8).CellType = NumberCellType102
        Me.sprScheduleD_Sheet1.Columns.Get(8).Label = "7"
        Me.sprScheduleD_Sheet1.Columns.Get(8).Width = 165.0!
        NumberCellType103.DecimalPlaces = 0
        NumberCellType103.MaximumValue = 99999999999999.0R
        NumberCellType103.MinimumValue = -99999999999999.0R
        Me.sprScheduleD_Sheet1.Columns.Get(9).CellType = NumberCellType103
        Me.sprScheduleD_Sheet1.Columns.Get(9).Label = "8=(6-7)"
        Me.sprScheduleD_Sheet1.Columns.Get(9).Locked = True
        Me.sprScheduleD_Sheet1.Columns.Get(9).Width = 185.0!
        NumberCellType104.DecimalPlaces = 0
        NumberCellType104.MaximumValue = 99999999999999.0R
        NumberCellType104.MinimumValue = -99999999999999.0R
        Me.sprScheduleD_Sheet1.Columns.Get(10).CellType = NumberCellType104
        Me.sprScheduleD_Sheet1.Columns.Get(10).Label = "9=(4-6)"
        Me.sprScheduleD_Sheet1.Columns.Get(10).Locked = True
        Me.sprScheduleD_Sheet1.Columns.Get(10).Width = 215.0!
        Me.sprScheduleD_Sheet1.DefaultStyleName = "Text407"
        Me.sprScheduleD_Sheet1.Protect = False
        Me.sprScheduleD_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprScheduleD_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprScheduleD_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprScheduleD_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprScheduleD_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprScheduleD_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprScheduleD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'chkAuto6
        '
        Me.chkAuto6.AutoSize = True
        Me.chkAuto6.Location = New System.Drawing.Point(665, 757)
        Me.chkAuto6.Name = "chkAuto6"
        Me.chkAuto6.Size = New System.Drawing.Size(101, 24)
        Me.chkAuto6.TabIndex = 411
        Me.chkAuto6.Text = "Calculate"
        Me.chkAuto6.UseVisualStyleBackColor = True
        '
        'grbEC19
        '
        Me.grbEC19.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grbEC19.Controls.Add(Me.Label748)
        Me.grbEC19.Controls.Add(Me.Label747)
        Me.grbEC19.Controls.Add(Me.Label746)
        Me.grbEC19.Controls.Add(Me.txtTotAmountAllowedApplication)
        Me.grbEC19.Controls.Add(Me.txtAmountPaidPY)
        Me.grbEC19.Controls.Add(Me.txtAmountNotPaidPY)
        Me.grbEC19.Controls.Add(Me.txtECIncAccumulatedEarlierYr)
        Me.grbEC19.Controls.Add(Me.Label380)
        Me.grbEC19.Controls.Add(Me.txtECCorpusFund)
        Me.grbEC19.Controls.Add(Me.Label48)
        Me.grbEC19.Controls.Add(Me.txtTotAmtAppDrngYrCapAcc)
        Me.grbEC19.Controls.Add(Me.Label381)
        Me.grbEC19.Controls.Add(Me.btnEC_OthInc)
        Me.grbEC19.Controls.Add(Me.btnEC_CapitalExp)
        Me.grbEC19.Controls.Add(Me.txtECTotOthInc)
        Me.grbEC19.Controls.Add(Me.txtECBorrowedFund)
        Me.grbEC19.Controls.Add(Me.txtECEarlierYrIncUpto15Per)
        Me.grbEC19.Controls.Add(Me.txtECIncDeemdPrcdngYr)
        Me.grbEC19.Controls.Add(Me.txtECIncDerFrmPrprty)
        Me.grbEC19.Controls.Add(Me.txtECTotofOthCapExp)
        Me.grbEC19.Controls.Add(Me.txtECOtherCapitalExp)
        Me.grbEC19.Controls.Add(Me.txtECExetnus111A)
        Me.grbEC19.Controls.Add(Me.txtECAcqtFixAsst)
        Me.grbEC19.Controls.Add(Me.Label711)
        Me.grbEC19.Controls.Add(Me.Label81)
        Me.grbEC19.Controls.Add(Me.Label88)
        Me.grbEC19.Controls.Add(Me.Label669)
        Me.grbEC19.Controls.Add(Me.Label670)
        Me.grbEC19.Controls.Add(Me.Label673)
        Me.grbEC19.Controls.Add(Me.Label674)
        Me.grbEC19.Controls.Add(Me.Label675)
        Me.grbEC19.Controls.Add(Me.Label543)
        Me.grbEC19.Controls.Add(Me.txtSchECCapitalWork19)
        Me.grbEC19.Controls.Add(Me.btnEC19Close)
        Me.grbEC19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbEC19.Location = New System.Drawing.Point(1447, 850)
        Me.grbEC19.Margin = New System.Windows.Forms.Padding(4)
        Me.grbEC19.Name = "grbEC19"
        Me.grbEC19.Padding = New System.Windows.Forms.Padding(4)
        Me.grbEC19.Size = New System.Drawing.Size(93, 68)
        Me.grbEC19.TabIndex = 310
        Me.grbEC19.TabStop = False
        Me.grbEC19.Text = "Schedule EC - Amount applied to charitable or religious purposes in India during " &
    "the previous year–Capital Account [excluding application from borrowed funds and" &
    " amount exempt u/s 11(1A)]"
        Me.grbEC19.Visible = False
        '
        'Label748
        '
        Me.Label748.AutoSize = True
        Me.Label748.Location = New System.Drawing.Point(16, 583)
        Me.Label748.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label748.Name = "Label748"
        Me.Label748.Size = New System.Drawing.Size(431, 18)
        Me.Label748.TabIndex = 67
        Me.Label748.Text = "E. Total amount to be allowed as application (E=B-C+D)"
        '
        'Label747
        '
        Me.Label747.Location = New System.Drawing.Point(16, 526)
        Me.Label747.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label747.Name = "Label747"
        Me.Label747.Size = New System.Drawing.Size(825, 48)
        Me.Label747.TabIndex = 66
        Me.Label747.Text = "D. Amount actually paid during the previous year which accrued during any earlier" &
    " previous year but not claimed as application of income in earlier previous year" &
    " "
        '
        'Label746
        '
        Me.Label746.Location = New System.Drawing.Point(16, 492)
        Me.Label746.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label746.Name = "Label746"
        Me.Label746.Size = New System.Drawing.Size(680, 27)
        Me.Label746.TabIndex = 65
        Me.Label746.Text = "C.Amount which was not actually paid during the previouss year out of B"
    End Sub

End Class
