Partial Class frm10BBAY2023
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm10BBAY2023))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType4 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType5 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType6 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType8 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        cboVC12.TabIndex = 325
        Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.Location = New System.Drawing.Point(39, 72)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(965, 25)
        Label8.TabIndex = 324
        Label8.Text = "12. Whether auditee has filed Form No. 10BD for the previous year < If No then sk" & _
    "ip to serial number 14 >"
        '
        'TabPage5
        '
        TabPage5.AutoScroll = True
        TabPage5.Controls.Add(Me.txtAD23viiiB)
        TabPage5.Controls.Add(Me.txtAD23viiiA)
        TabPage5.Controls.Add(Me.cbo23viiiB)
        TabPage5.Controls.Add(Me.Label33)
        TabPage5.Controls.Add(Me.cbo23viiiA)
        TabPage5.Controls.Add(Me.Label32)
        TabPage5.Controls.Add(Me.chk403A)
        TabPage5.Controls.Add(Me.chk40a3)
        TabPage5.Controls.Add(Me.Label281)
        TabPage5.Controls.Add(Me.sprSch40A3A)
        TabPage5.Controls.Add(Me.Label280)
        TabPage5.Controls.Add(Me.sprSch40A3)
        TabPage5.Controls.Add(Me.chk40b)
        TabPage5.Controls.Add(Me.chk40a)
        TabPage5.Controls.Add(Me.sprSchTDSdisallowB)
        TabPage5.Controls.Add(Me.Label279)
        TabPage5.Controls.Add(Me.Label278)
        TabPage5.Controls.Add(Me.Label277)
        TabPage5.Controls.Add(Me.sprSchTDSdisallowA)
        TabPage5.Controls.Add(Me.txtAI23vi)
        TabPage5.Controls.Add(Me.Label31)
        TabPage5.Controls.Add(Me.txtAI23v)
        TabPage5.Controls.Add(Me.Label30)
        TabPage5.Controls.Add(Me.txtTotalAI23iv)
        TabPage5.Controls.Add(Me.Label29)
        TabPage5.Controls.Add(Me.txtAI23iii)
        TabPage5.Controls.Add(Me.Label24)
        TabPage5.Controls.Add(Me.txtAI23ii)
        TabPage5.Controls.Add(Me.Label21)
        TabPage5.Controls.Add(Me.txtAI23i)
        TabPage5.Controls.Add(Me.txtTotalAD23xvi)
        TabPage5.Controls.Add(Me.txtAD23xix)
        TabPage5.Controls.Add(Me.txtAD23xviii)
        TabPage5.Controls.Add(Me.txtAD23xvii)
        TabPage5.Controls.Add(Me.txtAD23xv)
        TabPage5.Controls.Add(Me.txtAD23xiv)
        TabPage5.Controls.Add(Me.txtAD23xiii)
        TabPage5.Controls.Add(Me.txtAD23xii)
        TabPage5.Controls.Add(Me.txtAD23xi)
        TabPage5.Controls.Add(Me.txtAD23x)
        TabPage5.Controls.Add(Me.txtAD23ix)
        TabPage5.Controls.Add(Me.txtAD23viii)
        TabPage5.Controls.Add(Me.txtAD23vii)
        TabPage5.Controls.Add(Me.Label151)
        TabPage5.Controls.Add(Me.Label150)
        TabPage5.Controls.Add(Me.Label149)
        TabPage5.Controls.Add(Me.Label148)
        TabPage5.Controls.Add(Me.Label145)
        TabPage5.Controls.Add(Me.Label144)
        TabPage5.Controls.Add(Me.Label143)
        TabPage5.Controls.Add(Me.Label142)
        TabPage5.Controls.Add(Me.Label141)
        TabPage5.Controls.Add(Me.Label140)
        TabPage5.Controls.Add(Me.Label139)
        TabPage5.Controls.Add(Me.Label138)
        TabPage5.Controls.Add(Me.Label137)
        TabPage5.Controls.Add(Me.Label136)
        TabPage5.Controls.Add(Me.Label53)
        TabPage5.Controls.Add(Me.Label52)
        TabPage5.Controls.Add(Me.Label84)
        TabPage5.Location = New System.Drawing.Point(204, 4)
        TabPage5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        TabPage5.Name = "TabPage5"
        TabPage5.Size = New System.Drawing.Size(1841, 955)
        TabPage5.TabIndex = 4
        TabPage5.Text = "Application of Income"
        '
        'txtAD23viiiB
        '
        Me.txtAD23viiiB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAD23viiiB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAD23viiiB.Location = New System.Drawing.Point(1335, 1237)
        Me.txtAD23viiiB.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAD23viiiB.Name = "txtAD23viiiB"
        Me.txtAD23viiiB.Size = New System.Drawing.Size(139, 23)
        Me.txtAD23viiiB.TabIndex = 440
        Me.txtAD23viiiB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAD23viiiA
        '
        Me.txtAD23viiiA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAD23viiiA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAD23viiiA.Location = New System.Drawing.Point(1335, 1004)
        Me.txtAD23viiiA.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAD23viiiA.Name = "txtAD23viiiA"
        Me.txtAD23viiiA.Size = New System.Drawing.Size(139, 23)
        Me.txtAD23viiiA.TabIndex = 439
        Me.txtAD23viiiA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbo23viiiB
        '
        Me.cbo23viiiB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo23viiiB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo23viiiB.FormattingEnabled = True
        Me.cbo23viiiB.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo23viiiB.Location = New System.Drawing.Point(1238, 1237)
        Me.cbo23viiiB.Margin = New System.Windows.Forms.Padding(2)
        Me.cbo23viiiB.Name = "cbo23viiiB"
        Me.cbo23viiiB.Size = New System.Drawing.Size(90, 24)
        Me.cbo23viiiB.TabIndex = 438
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(83, 1238)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(1141, 18)
        Me.Label33.TabIndex = 437
        Me.Label33.Text = "B) Is any amount disallowable under thirteenth proviso to section 10(23C) or Expl" & _
    "anation 3 to section 11(1) read with sub-section (3A) of section 40A? "
        '
        'cbo23viiiA
        '
        Me.cbo23viiiA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo23viiiA.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo23viiiA.FormattingEnabled = True
        Me.cbo23viiiA.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo23viiiA.Location = New System.Drawing.Point(1238, 1003)
        Me.cbo23viiiA.Margin = New System.Windows.Forms.Padding(2)
        Me.cbo23viiiA.Name = "cbo23viiiA"
        Me.cbo23viiiA.Size = New System.Drawing.Size(90, 24)
        Me.cbo23viiiA.TabIndex = 436
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(83, 1004)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(1141, 18)
        Me.Label32.TabIndex = 435
        Me.Label32.Text = "A) Is any amount disallowable under thirteenth proviso to section 10(23C) or Expl" & _
    "anation 3 to section 11(1) read with sub-section (3) of section 40A? "
        '
        'chk403A
        '
        Me.chk403A.AutoSize = True
        Me.chk403A.BackColor = System.Drawing.Color.SteelBlue
        Me.chk403A.Location = New System.Drawing.Point(343, 1309)
        Me.chk403A.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chk403A.Name = "chk403A"
        Me.chk403A.Size = New System.Drawing.Size(18, 17)
        Me.chk403A.TabIndex = 434
        ToolTip1.SetToolTip(Me.chk403A, "Check and Unchecked For Maximised & Minimised")
        Me.chk403A.UseVisualStyleBackColor = False
        '
        'chk40a3
        '
        Me.chk40a3.AutoSize = True
        Me.chk40a3.BackColor = System.Drawing.Color.SteelBlue
        Me.chk40a3.Location = New System.Drawing.Point(1216, 1057)
        Me.chk40a3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chk40a3.Name = "chk40a3"
        Me.chk40a3.Size = New System.Drawing.Size(18, 17)
        Me.chk40a3.TabIndex = 433
        ToolTip1.SetToolTip(Me.chk40a3, "Check and Unchecked For Maximised & Minimised")
        Me.chk40a3.UseVisualStyleBackColor = False
        '
        'Label281
        '
        Me.Label281.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label281.ForeColor = System.Drawing.Color.Blue
        Me.Label281.Location = New System.Drawing.Point(77, 1265)
        Me.Label281.Name = "Label281"
        Me.Label281.Size = New System.Drawing.Size(1114, 40)
        Me.Label281.TabIndex = 432
        Me.Label281.Text = "Schedule 40A(3A): Details of Amount disallowable under thirteenth proviso to sect" & _
    "ion 10(23C )/sub-section (1) of section 11 read with sub-section (3A) of section" & _
    " 40A"
        '
        'sprSch40A3A
        '
        Me.sprSch40A3A.About = "3.0.2004.2005"
        Me.sprSch40A3A.AccessibleDescription = "sprSch40A3A, Sheet1, Row 0, Column 0, "
        Me.sprSch40A3A.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprSch40A3A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSch40A3A.ContextMenuStrip = Me.mnuSpread
        Me.sprSch40A3A.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSch40A3A.Location = New System.Drawing.Point(72, 1326)
        Me.sprSch40A3A.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.sprSch40A3A.Name = "sprSch40A3A"
        Me.sprSch40A3A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSch40A3A.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch40A3A_Sheet1})
        Me.sprSch40A3A.Size = New System.Drawing.Size(1362, 138)
        Me.sprSch40A3A.TabIndex = 431
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSch40A3A.TextTipAppearance = TipAppearance1
        Me.sprSch40A3A.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSch40A3A_Sheet1
        '
        Me.sprSch40A3A_Sheet1.Reset()
        Me.sprSch40A3A_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSch40A3A_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSch40A3A_Sheet1.ColumnCount = 7
        Me.sprSch40A3A_Sheet1.RowCount = 5
        Me.sprSch40A3A_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Date of Payment"
        Me.sprSch40A3A_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprSch40A3A_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Nature"
        Me.sprSch40A3A_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Name of Payee"
        Me.sprSch40A3A_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "PAN of Payee"
        Me.sprSch40A3A_Sheet1.ColumnHeader.Cells.Get(0, 5).CellType = TextCellType1
        Me.sprSch40A3A_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Aadhaar (If available)"
        Me.sprSch40A3A_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address of payee"
        Me.sprSch40A3A_Sheet1.ColumnHeader.Rows.Get(0).Height = 31.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "##/##/####"
        Me.sprSch40A3A_Sheet1.Columns.Get(0).CellType = MaskCellType1
        Me.sprSch40A3A_Sheet1.Columns.Get(0).Label = "Date of Payment"
        Me.sprSch40A3A_Sheet1.Columns.Get(0).Width = 127.0!
        Me.sprSch40A3A_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprSch40A3A_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprSch40A3A_Sheet1.Columns.Get(1).Width = 177.0!
        Me.sprSch40A3A_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.sprSch40A3A_Sheet1.Columns.Get(2).Label = "Nature"
        Me.sprSch40A3A_Sheet1.Columns.Get(2).Width = 158.0!
        TextCellType4.MaxLength = 500
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprSch40A3A_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.sprSch40A3A_Sheet1.Columns.Get(3).Label = "Name of Payee"
        Me.sprSch40A3A_Sheet1.Columns.Get(3).Width = 239.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "UUUUU####U"
        Me.sprSch40A3A_Sheet1.Columns.Get(4).CellType = MaskCellType2
        Me.sprSch40A3A_Sheet1.Columns.Get(4).Label = "PAN of Payee"
        Me.sprSch40A3A_Sheet1.Columns.Get(4).Width = 176.0!
        Me.sprSch40A3A_Sheet1.Columns.Get(5).Label = "Aadhaar (If available)"
        Me.sprSch40A3A_Sheet1.Columns.Get(5).Width = 148.0!
        Me.sprSch40A3A_Sheet1.Columns.Get(6).CellType = TextCellType5
        Me.sprSch40A3A_Sheet1.Columns.Get(6).Label = "Address of payee"
        Me.sprSch40A3A_Sheet1.Columns.Get(6).Width = 199.0!
        Me.sprSch40A3A_Sheet1.RowHeader.Columns.Default.Resizable = True
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSch40A3A_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label280
        '
        Me.Label280.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label280.ForeColor = System.Drawing.Color.Blue
        Me.Label280.Location = New System.Drawing.Point(70, 1029)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(1121, 45)
        Me.Label280.TabIndex = 430
        Me.Label280.Text = " Schedule 40A(3): Details of amount is disallowable under thirteenth proviso to s" & _
    "ection 10(23C ) or Explanation 3 sub-section(1) of section 11 read with sub-sect" & _
    "ion (3) of section 40A"
        '
        'sprSch40A3
        '
        Me.sprSch40A3.About = "3.0.2004.2005"
        Me.sprSch40A3.AccessibleDescription = "sprSch40A3, Sheet1, Row 0, Column 0, "
        Me.sprSch40A3.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprSch40A3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSch40A3.ContextMenuStrip = Me.mnuSpread
        Me.sprSch40A3.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSch40A3.Location = New System.Drawing.Point(80, 1078)
        Me.sprSch40A3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.sprSch40A3.Name = "sprSch40A3"
        Me.sprSch40A3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSch40A3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSch40A3_Sheet1})
        Me.sprSch40A3.Size = New System.Drawing.Size(1362, 138)
        Me.sprSch40A3.TabIndex = 429
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSch40A3.TextTipAppearance = TipAppearance2
        Me.sprSch40A3.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSch40A3_Sheet1
        '
        Me.sprSch40A3_Sheet1.Reset()
        Me.sprSch40A3_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSch40A3_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSch40A3_Sheet1.ColumnCount = 7
        Me.sprSch40A3_Sheet1.RowCount = 5
        Me.sprSch40A3_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Date of Payment"
        Me.sprSch40A3_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount of payment"
        Me.sprSch40A3_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Nature of payment"
        Me.sprSch40A3_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Name of Payee"
        Me.sprSch40A3_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "PAN of Payee"
        Me.sprSch40A3_Sheet1.ColumnHeader.Cells.Get(0, 5).CellType = TextCellType6
        Me.sprSch40A3_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Aadhaar (If available)"
        Me.sprSch40A3_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address of payee"
        Me.sprSch40A3_Sheet1.ColumnHeader.Rows.Get(0).Height = 31.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "##/##/####"
        Me.sprSch40A3_Sheet1.Columns.Get(0).CellType = MaskCellType3
        Me.sprSch40A3_Sheet1.Columns.Get(0).Label = "Date of Payment"
        Me.sprSch40A3_Sheet1.Columns.Get(0).Width = 127.0!
        Me.sprSch40A3_Sheet1.Columns.Get(1).CellType = TextCellType7
        Me.sprSch40A3_Sheet1.Columns.Get(1).Label = "Amount of payment"
        Me.sprSch40A3_Sheet1.Columns.Get(1).Width = 177.0!
        Me.sprSch40A3_Sheet1.Columns.Get(2).CellType = TextCellType8
        Me.sprSch40A3_Sheet1.Columns.Get(2).Label = "Nature of payment"
        Me.sprSch40A3_Sheet1.Columns.Get(2).Width = 158.0!
        TextCellType9.MaxLength = 500
        TextCellType9.Multiline = True
        TextCellType9.WordWrap = True
        Me.sprSch40A3_Sheet1.Columns.Get(3).CellType = TextCellType9
        Me.sprSch40A3_Sheet1.Columns.Get(3).Label = "Name of Payee"
        Me.sprSch40A3_Sheet1.Columns.Get(3).Width = 239.0!
        MaskCellType4.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType4.Mask = "UUUUU####U"
        Me.sprSch40A3_Sheet1.Columns.Get(4).CellType = MaskCellType4
        Me.sprSch40A3_Sheet1.Columns.Get(4).Label = "PAN of Payee"
        Me.sprSch40A3_Sheet1.Columns.Get(4).Width = 176.0!
        Me.sprSch40A3_Sheet1.Columns.Get(5).CellType = TextCellType10
        Me.sprSch40A3_Sheet1.Columns.Get(5).Label = "Aadhaar (If available)"
        Me.sprSch40A3_Sheet1.Columns.Get(5).Width = 148.0!
        Me.sprSch40A3_Sheet1.Columns.Get(6).CellType = TextCellType11
        Me.sprSch40A3_Sheet1.Columns.Get(6).Label = "Address of payee"
        Me.sprSch40A3_Sheet1.Columns.Get(6).Width = 199.0!
        Me.sprSch40A3_Sheet1.RowHeader.Columns.Default.Resizable = True
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSch40A3_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'chk40b
        '
        Me.chk40b.AutoSize = True
        Me.chk40b.BackColor = System.Drawing.Color.SteelBlue
        Me.chk40b.Location = New System.Drawing.Point(1112, 747)
        Me.chk40b.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chk40b.Name = "chk40b"
        Me.chk40b.Size = New System.Drawing.Size(18, 17)
        Me.chk40b.TabIndex = 428
        ToolTip1.SetToolTip(Me.chk40b, "Check and Unchecked For Maximised & Minimised")
        Me.chk40b.UseVisualStyleBackColor = False
        '
        'chk40a
        '
        Me.chk40a.AutoSize = True
        Me.chk40a.BackColor = System.Drawing.Color.SteelBlue
        Me.chk40a.Location = New System.Drawing.Point(440, 555)
        Me.chk40a.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chk40a.Name = "chk40a"
        Me.chk40a.Size = New System.Drawing.Size(18, 17)
        Me.chk40a.TabIndex = 427
        ToolTip1.SetToolTip(Me.chk40a, "Check and Unchecked For Maximised & Minimised")
        Me.chk40a.UseVisualStyleBackColor = False
        '
        'sprSchTDSdisallowB
        '
        Me.sprSchTDSdisallowB.About = "3.0.2004.2005"
        Me.sprSchTDSdisallowB.AccessibleDescription = "sprSchTDSdisallowB, Sheet1, Row 0, Column 0, "
        Me.sprSchTDSdisallowB.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprSchTDSdisallowB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchTDSdisallowB.ContextMenuStrip = Me.mnuSpread
        Me.sprSchTDSdisallowB.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchTDSdisallowB.Location = New System.Drawing.Point(59, 772)
        Me.sprSchTDSdisallowB.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.sprSchTDSdisallowB.Name = "sprSchTDSdisallowB"
        Me.sprSchTDSdisallowB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchTDSdisallowB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchTDSdisallowB_Sheet1})
        Me.sprSchTDSdisallowB.Size = New System.Drawing.Size(1362, 153)
        Me.sprSchTDSdisallowB.TabIndex = 426
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchTDSdisallowB.TextTipAppearance = TipAppearance3
        Me.sprSchTDSdisallowB.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSchTDSdisallowB_Sheet1
        '
        Me.sprSchTDSdisallowB_Sheet1.Reset()
        Me.sprSchTDSdisallowB_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSchTDSdisallowB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchTDSdisallowB_Sheet1.ColumnCount = 9
        Me.sprSchTDSdisallowB_Sheet1.RowCount = 5
        Me.sprSchTDSdisallowB_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Date of Payment"
        Me.sprSchTDSdisallowB_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount of payment"
        Me.sprSchTDSdisallowB_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Nature of payment"
        Me.sprSchTDSdisallowB_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Name of Payee"
        Me.sprSchTDSdisallowB_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "PAN of Payee"
        Me.sprSchTDSdisallowB_Sheet1.ColumnHeader.Cells.Get(0, 5).CellType = TextCellType12
        Me.sprSchTDSdisallowB_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Aadhaar (If available)"
        Me.sprSchTDSdisallowB_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address of payee"
        Me.sprSchTDSdisallowB_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Amount of tax deducted(7)"
        Me.sprSchTDSdisallowB_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Amount out of (7) deposited, if any"
        Me.sprSchTDSdisallowB_Sheet1.ColumnHeader.Rows.Get(0).Height = 31.0!
        MaskCellType5.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType5.Mask = "##/##/####"
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(0).CellType = MaskCellType5
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(0).Label = "Date of Payment"
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(0).Width = 127.0!
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(1).CellType = TextCellType13
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(1).Label = "Amount of payment"
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(1).Width = 177.0!
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(2).CellType = TextCellType14
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(2).Label = "Nature of payment"
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(2).Width = 158.0!
        TextCellType15.MaxLength = 500
        TextCellType15.Multiline = True
        TextCellType15.WordWrap = True
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(3).CellType = TextCellType15
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(3).Label = "Name of Payee"
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(3).Width = 239.0!
        MaskCellType6.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType6.Mask = "UUUUU####U"
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(4).CellType = MaskCellType6
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(4).Label = "PAN of Payee"
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(4).Width = 176.0!
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(5).CellType = TextCellType16
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(5).Label = "Aadhaar (If available)"
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(5).Width = 148.0!
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(6).Label = "Address of payee"
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(6).Width = 89.0!
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(7).Label = "Amount of tax deducted(7)"
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(7).Width = 144.0!
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(8).CellType = TextCellType17
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(8).Label = "Amount out of (7) deposited, if any"
        Me.sprSchTDSdisallowB_Sheet1.Columns.Get(8).Width = 199.0!
        Me.sprSchTDSdisallowB_Sheet1.RowHeader.Columns.Default.Resizable = True
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSchTDSdisallowB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label279
        '
        Me.Label279.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label279.ForeColor = System.Drawing.Color.Blue
        Me.Label279.Location = New System.Drawing.Point(56, 748)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(1033, 20)
        Me.Label279.TabIndex = 425
        Me.Label279.Text = "b) Details of payment on which tax has been deducted but has not been paid on or " & _
    "before the due date specified in sub- section (1) of section 139"
        '
        'Label278
        '
        Me.Label278.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label278.ForeColor = System.Drawing.Color.Blue
        Me.Label278.Location = New System.Drawing.Point(56, 554)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New System.Drawing.Size(426, 20)
        Me.Label278.TabIndex = 424
        Me.Label278.Text = "a) Details of payment on which tax is not deducted"
        '
        'Label277
        '
        Me.Label277.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label277.ForeColor = System.Drawing.Color.Blue
        Me.Label277.Location = New System.Drawing.Point(19, 491)
        Me.Label277.Name = "Label277"
        Me.Label277.Size = New System.Drawing.Size(995, 43)
        Me.Label277.TabIndex = 423
        Me.Label277.Text = resources.GetString("Label277.Text")
        '
        'sprSchTDSdisallowA
        '
        Me.sprSchTDSdisallowA.About = "3.0.2004.2005"
        Me.sprSchTDSdisallowA.AccessibleDescription = "sprSchTDSdisallowA, Sheet1, Row 0, Column 0, "
        Me.sprSchTDSdisallowA.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprSchTDSdisallowA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchTDSdisallowA.ContextMenuStrip = Me.mnuSpread
        Me.sprSchTDSdisallowA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchTDSdisallowA.Location = New System.Drawing.Point(59, 590)
        Me.sprSchTDSdisallowA.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.sprSchTDSdisallowA.Name = "sprSchTDSdisallowA"
        Me.sprSchTDSdisallowA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchTDSdisallowA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchTDSdisallowA_Sheet1})
        Me.sprSchTDSdisallowA.Size = New System.Drawing.Size(1362, 138)
        Me.sprSchTDSdisallowA.TabIndex = 422
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchTDSdisallowA.TextTipAppearance = TipAppearance4
        Me.sprSchTDSdisallowA.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSchTDSdisallowA_Sheet1
        '
        Me.sprSchTDSdisallowA_Sheet1.Reset()
        Me.sprSchTDSdisallowA_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSchTDSdisallowA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchTDSdisallowA_Sheet1.ColumnCount = 7
        Me.sprSchTDSdisallowA_Sheet1.RowCount = 5
        Me.sprSchTDSdisallowA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Date of Payment"
        Me.sprSchTDSdisallowA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount of payment"
        Me.sprSchTDSdisallowA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Nature of payment"
        Me.sprSchTDSdisallowA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Name of Payee"
        Me.sprSchTDSdisallowA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "PAN of Payee"
        Me.sprSchTDSdisallowA_Sheet1.ColumnHeader.Cells.Get(0, 5).CellType = TextCellType18
        Me.sprSchTDSdisallowA_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Aadhaar (If available)"
        Me.sprSchTDSdisallowA_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address of payee"
        Me.sprSchTDSdisallowA_Sheet1.ColumnHeader.Rows.Get(0).Height = 31.0!
        MaskCellType7.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType7.Mask = "##/##/####"
        Me.sprSchTDSdisallowA_Sheet1.Columns.Get(0).CellType = MaskCellType7
        Me.sprSchTDSdisallowA_Sheet1.Columns.Get(0).Label = "Date of Payment"
        Me.sprSchTDSdisallowA_Sheet1.Columns.Get(0).Width = 127.0!
        Me.sprSchTDSdisallowA_Sheet1.Columns.Get(1).Label = "Amount of payment"
        Me.sprSchTDSdisallowA_Sheet1.Columns.Get(1).Width = 177.0!
        Me.sprSchTDSdisallowA_Sheet1.Columns.Get(2).CellType = TextCellType19
        Me.sprSchTDSdisallowA_Sheet1.Columns.Get(2).Label = "Nature of payment"
        Me.sprSchTDSdisallowA_Sheet1.Columns.Get(2).Width = 158.0!
        TextCellType20.MaxLength = 500
        TextCellType20.Multiline = True
        TextCellType20.WordWrap = True
        Me.sprSchTDSdisallowA_Sheet1.Columns.Get(3).CellType = TextCellType20
        Me.sprSchTDSdisallowA_Sheet1.Columns.Get(3).Label = "Name of Payee"
        Me.sprSchTDSdisallowA_Sheet1.Columns.Get(3).Width = 239.0!
        MaskCellType8.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType8.Mask = "UUUUU####U"
        Me.sprSchTDSdisallowA_Sheet1.Columns.Get(4).CellType = MaskCellType8
        Me.sprSchTDSdisallowA_Sheet1.Columns.Get(4).Label = "PAN of Payee"
        Me.sprSchTDSdisallowA_Sheet1.Columns.Get(4).Width = 176.0!
        Me.sprSchTDSdisallowA_Sheet1.Columns.Get(5).CellType = TextCellType21
        Me.sprSchTDSdisallowA_Sheet1.Columns.Get(5).Label = "Aadhaar (If available)"
        Me.sprSchTDSdisallowA_Sheet1.Columns.Get(5).Width = 148.0!
        Me.sprSchTDSdisallowA_Sheet1.Columns.Get(6).CellType = TextCellType22
        Me.sprSchTDSdisallowA_Sheet1.Columns.Get(6).Label = "Address of payee"
        Me.sprSchTDSdisallowA_Sheet1.Columns.Get(6).Width = 199.0!
        Me.sprSchTDSdisallowA_Sheet1.RowHeader.Columns.Default.Resizable = True
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSchTDSdisallowA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtAI23vi
        '
        Me.txtAI23vi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAI23vi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAI23vi.Location = New System.Drawing.Point(982, 332)
        Me.txtAI23vi.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAI23vi.Name = "txtAI23vi"
        Me.txtAI23vi.Size = New System.Drawing.Size(139, 23)
        Me.txtAI23vi.TabIndex = 419
        Me.txtAI23vi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(48, 335)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(689, 47)
        Me.Label31.TabIndex = 418
        Me.Label31.Text = "vi) Repayment of loan or borrowing during the previous year which was earlier appl" & _
    "ied and not claimed as application during that previous year."
        '
        'txtAI23v
        '
        Me.txtAI23v.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAI23v.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAI23v.Location = New System.Drawing.Point(982, 276)
        Me.txtAI23v.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAI23v.Name = "txtAI23v"
        Me.txtAI23v.Size = New System.Drawing.Size(139, 23)
        Me.txtAI23v.TabIndex = 417
        Me.txtAI23v.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(48, 279)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(744, 47)
        Me.Label30.TabIndex = 416
        Me.Label30.Text = "v) Amount invested or deposited back in corpus which was applied during any prece" & _
    "ding previous year and not claimed as application during that previous year. "
        '
        'txtTotalAI23iv
        '
        Me.txtTotalAI23iv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalAI23iv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAI23iv.Location = New System.Drawing.Point(982, 228)
        Me.txtTotalAI23iv.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTotalAI23iv.Name = "txtTotalAI23iv"
        Me.txtTotalAI23iv.ReadOnly = True
        Me.txtTotalAI23iv.Size = New System.Drawing.Size(139, 23)
        Me.txtTotalAI23iv.TabIndex = 415
        Me.txtTotalAI23iv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(48, 231)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(538, 31)
        Me.Label29.TabIndex = 414
        Me.Label29.Text = "iv) Total amount to be allowed as application [23(i)- 23(ii) +23(iii)]."
        '
        'txtAI23iii
        '
        Me.txtAI23iii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAI23iii.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAI23iii.Location = New System.Drawing.Point(982, 183)
        Me.txtAI23iii.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAI23iii.Name = "txtAI23iii"
        Me.txtAI23iii.Size = New System.Drawing.Size(139, 23)
        Me.txtAI23iii.TabIndex = 413
        Me.txtAI23iii.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(48, 180)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(776, 38)
        Me.Label24.TabIndex = 412
        Me.Label24.Text = "iii) Amount actually paid during the previous year which accrued during any earlie" & _
    "r previous year but not claimed as application of income in earlier previous yea" & _
    "r."
        '
        'txtAI23ii
        '
        Me.txtAI23ii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAI23ii.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAI23ii.Location = New System.Drawing.Point(982, 137)
        Me.txtAI23ii.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAI23ii.Name = "txtAI23ii"
        Me.txtAI23ii.Size = New System.Drawing.Size(139, 23)
        Me.txtAI23ii.TabIndex = 411
        Me.txtAI23ii.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(48, 140)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(714, 31)
        Me.Label21.TabIndex = 410
        Me.Label21.Text = "ii) Amount which was not actually paid during the previous year [if included in (" & _
    "i)]."
        '
        'txtAI23i
        '
        Me.txtAI23i.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAI23i.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAI23i.Location = New System.Drawing.Point(982, 91)
        Me.txtAI23i.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAI23i.Name = "txtAI23i"
        Me.txtAI23i.Size = New System.Drawing.Size(139, 23)
        Me.txtAI23i.TabIndex = 409
        Me.txtAI23i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalAD23xvi
        '
        Me.txtTotalAD23xvi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalAD23xvi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAD23xvi.Location = New System.Drawing.Point(1299, 1874)
        Me.txtTotalAD23xvi.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTotalAD23xvi.Name = "txtTotalAD23xvi"
        Me.txtTotalAD23xvi.ReadOnly = True
        Me.txtTotalAD23xvi.Size = New System.Drawing.Size(139, 23)
        Me.txtTotalAD23xvi.TabIndex = 401
        Me.txtTotalAD23xvi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAD23xix
        '
        Me.txtAD23xix.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAD23xix.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAD23xix.Location = New System.Drawing.Point(1299, 2023)
        Me.txtAD23xix.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAD23xix.Name = "txtAD23xix"
        Me.txtAD23xix.Size = New System.Drawing.Size(139, 23)
        Me.txtAD23xix.TabIndex = 399
        Me.txtAD23xix.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAD23xviii
        '
        Me.txtAD23xviii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAD23xviii.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAD23xviii.Location = New System.Drawing.Point(1299, 1971)
        Me.txtAD23xviii.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAD23xviii.Name = "txtAD23xviii"
        Me.txtAD23xviii.Size = New System.Drawing.Size(139, 23)
        Me.txtAD23xviii.TabIndex = 398
        Me.txtAD23xviii.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAD23xvii
        '
        Me.txtAD23xvii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAD23xvii.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAD23xvii.Location = New System.Drawing.Point(1299, 1922)
        Me.txtAD23xvii.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAD23xvii.Name = "txtAD23xvii"
        Me.txtAD23xvii.Size = New System.Drawing.Size(139, 23)
        Me.txtAD23xvii.TabIndex = 397
        Me.txtAD23xvii.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAD23xv
        '
        Me.txtAD23xv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAD23xv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAD23xv.Location = New System.Drawing.Point(1299, 1828)
        Me.txtAD23xv.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAD23xv.Name = "txtAD23xv"
        Me.txtAD23xv.Size = New System.Drawing.Size(139, 23)
        Me.txtAD23xv.TabIndex = 396
        Me.txtAD23xv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAD23xiv
        '
        Me.txtAD23xiv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAD23xiv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAD23xiv.Location = New System.Drawing.Point(1299, 1784)
        Me.txtAD23xiv.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAD23xiv.Name = "txtAD23xiv"
        Me.txtAD23xiv.Size = New System.Drawing.Size(139, 23)
        Me.txtAD23xiv.TabIndex = 394
        Me.txtAD23xiv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAD23xiii
        '
        Me.txtAD23xiii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAD23xiii.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAD23xiii.Location = New System.Drawing.Point(1299, 1749)
        Me.txtAD23xiii.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAD23xiii.Name = "txtAD23xiii"
        Me.txtAD23xiii.Size = New System.Drawing.Size(139, 23)
        Me.txtAD23xiii.TabIndex = 393
        Me.txtAD23xiii.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAD23xii
        '
        Me.txtAD23xii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAD23xii.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAD23xii.Location = New System.Drawing.Point(1299, 1711)
        Me.txtAD23xii.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAD23xii.Name = "txtAD23xii"
        Me.txtAD23xii.Size = New System.Drawing.Size(139, 23)
        Me.txtAD23xii.TabIndex = 392
        Me.txtAD23xii.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAD23xi
        '
        Me.txtAD23xi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAD23xi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAD23xi.Location = New System.Drawing.Point(1296, 1653)
        Me.txtAD23xi.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAD23xi.Name = "txtAD23xi"
        Me.txtAD23xi.Size = New System.Drawing.Size(139, 23)
        Me.txtAD23xi.TabIndex = 391
        Me.txtAD23xi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAD23x
        '
        Me.txtAD23x.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAD23x.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAD23x.Location = New System.Drawing.Point(1296, 1567)
        Me.txtAD23x.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAD23x.Name = "txtAD23x"
        Me.txtAD23x.Size = New System.Drawing.Size(139, 23)
        Me.txtAD23x.TabIndex = 390
        Me.txtAD23x.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAD23ix
        '
        Me.txtAD23ix.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAD23ix.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAD23ix.Location = New System.Drawing.Point(1296, 1493)
        Me.txtAD23ix.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAD23ix.Name = "txtAD23ix"
        Me.txtAD23ix.Size = New System.Drawing.Size(139, 23)
        Me.txtAD23ix.TabIndex = 389
        Me.txtAD23ix.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAD23viii
        '
        Me.txtAD23viii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAD23viii.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAD23viii.Location = New System.Drawing.Point(1216, 964)
        Me.txtAD23viii.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAD23viii.Name = "txtAD23viii"
        Me.txtAD23viii.ReadOnly = True
        Me.txtAD23viii.Size = New System.Drawing.Size(139, 23)
        Me.txtAD23viii.TabIndex = 387
        Me.txtAD23viii.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAD23vii
        '
        Me.txtAD23vii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAD23vii.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAD23vii.Location = New System.Drawing.Point(1123, 443)
        Me.txtAD23vii.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAD23vii.Name = "txtAD23vii"
        Me.txtAD23vii.Size = New System.Drawing.Size(139, 23)
        Me.txtAD23vii.TabIndex = 385
        Me.txtAD23vii.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label151
        '
        Me.Label151.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label151.Location = New System.Drawing.Point(46, 2025)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(1178, 49)
        Me.Label151.TabIndex = 383
        Me.Label151.Text = "xix) Income accumulated or set apart for application to charitable or religious p" & _
    "urposes or stated objects of trust or institution to the extent it does not exce" & _
    "ed 15 % of the income."
        '
        'Label150
        '
        Me.Label150.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label150.Location = New System.Drawing.Point(45, 1830)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(637, 32)
        Me.Label150.TabIndex = 382
        Me.Label150.Text = "xv) Any other Disallowance."
        '
        'Label149
        '
        Me.Label149.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label149.Location = New System.Drawing.Point(45, 1878)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(1046, 38)
        Me.Label149.TabIndex = 381
        Me.Label149.Text = "xvi) Total allowable application [{23(iv)+23(v)+23(vi) – {23(vii) to 23(xv)}]."
        '
        'Label148
        '
        Me.Label148.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label148.ForeColor = System.Drawing.Color.Black
        Me.Label148.Location = New System.Drawing.Point(46, 1923)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(1193, 38)
        Me.Label148.TabIndex = 380
        Me.Label148.Text = "xvii) Amount deemed to have been applied during the previous year under clause (2" & _
    ") of Explanation 1 to sub-section (1) of section 11."
        '
        'Label145
        '
        Me.Label145.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label145.Location = New System.Drawing.Point(45, 1494)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(1146, 55)
        Me.Label145.TabIndex = 377
        Me.Label145.Text = resources.GetString("Label145.Text")
        '
        'Label144
        '
        Me.Label144.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label144.Location = New System.Drawing.Point(45, 1567)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(1134, 58)
        Me.Label144.TabIndex = 376
        Me.Label144.Text = resources.GetString("Label144.Text")
        '
        'Label143
        '
        Me.Label143.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label143.Location = New System.Drawing.Point(45, 1645)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(1113, 59)
        Me.Label143.TabIndex = 375
        Me.Label143.Text = resources.GetString("Label143.Text")
        '
        'Label142
        '
        Me.Label142.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label142.Location = New System.Drawing.Point(46, 1712)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(1178, 39)
        Me.Label142.TabIndex = 374
        Me.Label142.Text = "xii) Application outside India for which approval under proviso to clause (c) of s" & _
    "ub-section (1) of section 11 has not been obtained *"
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label141.Location = New System.Drawing.Point(46, 1754)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(968, 18)
        Me.Label141.TabIndex = 373
        Me.Label141.Text = "xiii) Application outside India for which approval under proviso to clause (c) of " & _
    "sub-section (1) of section 11 has been obtained *"
        '
        'Label140
        '
        Me.Label140.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label140.Location = New System.Drawing.Point(45, 1789)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(808, 18)
        Me.Label140.TabIndex = 372
        Me.Label140.Text = "xiv) Applied for any purpose beyond the objects of the auditee *"
        '
        'Label139
        '
        Me.Label139.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label139.Location = New System.Drawing.Point(70, 964)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(1085, 40)
        Me.Label139.TabIndex = 371
        Me.Label139.Text = "viii) Amount disallowable under thirteenth proviso to section 10(23C) or Explanat" & _
    "ion 3 to sub-section (1) of section 11 read with sub-section (3) or (3A) of sect" & _
    "ion 40A"
        '
        'Label138
        '
        Me.Label138.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label138.ForeColor = System.Drawing.Color.Black
        Me.Label138.Location = New System.Drawing.Point(45, 1974)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(1179, 41)
        Me.Label138.TabIndex = 370
        Me.Label138.Text = "xviii) Income accumulated under the provisions of Explanation 3 to the third provi" & _
    "so to clause (23C) of section 10 or sub-section (2) of section 11."
        '
        'Label137
        '
        Me.Label137.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label137.ForeColor = System.Drawing.Color.Black
        Me.Label137.Location = New System.Drawing.Point(19, 444)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(1035, 37)
        Me.Label137.TabIndex = 369
        Me.Label137.Text = "vii) Amount disallowable under thirteenth proviso to clause (23C) of section 10 or" & _
    " Explanation 3 to sub-section (1) of section 11 read with sub-clause (ia) of cla" & _
    "use (a) of section 40 "
        '
        'Label136
        '
        Me.Label136.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label136.ForeColor = System.Drawing.Color.Blue
        Me.Label136.Location = New System.Drawing.Point(18, 412)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(431, 24)
        Me.Label136.TabIndex = 368
        Me.Label136.Text = "Amount to be disallowed from application"
    End Sub

End Class
