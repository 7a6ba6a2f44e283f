Partial Class frm10BBAY2023
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm10BBAY2023))
        Dim DataAreaDefault1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color490", "DataAreaDefault")
        Dim DataAreaDefault2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text598", "DataAreaDefault")
        Dim TextCellType91 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DefaultStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Mask747")
        Dim MaskCellType91 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim DefaultStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text803")
        Dim TextCellType92 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DefaultStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number948")
        Dim NumberCellType91 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance40 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType37 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType93 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType92 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType94 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType95 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType96 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType97 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType98 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType99 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType100 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.ToolTip1.SetToolTip(Me.Label136, resources.GetString("Label136.ToolTip"))
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(48, 91)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(830, 34)
        Me.Label53.TabIndex = 332
        Me.Label53.Text = "i)Total amount applied for charitable or religious purposes in India during the p" & _
    "revious year."
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(8, 56)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(1007, 31)
        Me.Label52.TabIndex = 331
        Me.Label52.Text = "23. Application of income (excluding application not eligible and reported under" & _
    " serial number 27)"
        '
        'Label84
        '
        Me.Label84.Font = New System.Drawing.Font("Arial", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Blue
        Me.Label84.Location = New System.Drawing.Point(8, 18)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(426, 25)
        Me.Label84.TabIndex = 327
        Me.Label84.Text = "Application of Income"
        '
        'TabPage6
        '
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.txt27FSpecify)
        Me.TabPage6.Controls.Add(Me.txt27F)
        Me.TabPage6.Controls.Add(Me.Label44)
        Me.TabPage6.Controls.Add(Me.txt27B)
        Me.TabPage6.Controls.Add(Me.Label43)
        Me.TabPage6.Controls.Add(Me.txt27C)
        Me.TabPage6.Controls.Add(Me.Label42)
        Me.TabPage6.Controls.Add(Me.txt27D)
        Me.TabPage6.Controls.Add(Me.Label41)
        Me.TabPage6.Controls.Add(Me.txt27E)
        Me.TabPage6.Controls.Add(Me.Label40)
        Me.TabPage6.Controls.Add(Me.txt27A)
        Me.TabPage6.Controls.Add(Me.Label38)
        Me.TabPage6.Controls.Add(Me.Label37)
        Me.TabPage6.Controls.Add(Me.txt26)
        Me.TabPage6.Controls.Add(Me.Label35)
        Me.TabPage6.Controls.Add(Me.txt25)
        Me.TabPage6.Controls.Add(Me.Label34)
        Me.TabPage6.Controls.Add(Me.txttotal24)
        Me.TabPage6.Controls.Add(Me.Label205)
        Me.TabPage6.Controls.Add(Me.Label166)
        Me.TabPage6.Location = New System.Drawing.Point(204, 4)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1841, 955)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Application of income out of different sources"
        '
        'txt27FSpecify
        '
        Me.txt27FSpecify.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt27FSpecify.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt27FSpecify.Location = New System.Drawing.Point(538, 598)
        Me.txt27FSpecify.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt27FSpecify.Multiline = True
        Me.txt27FSpecify.Name = "txt27FSpecify"
        Me.txt27FSpecify.Size = New System.Drawing.Size(288, 48)
        Me.txt27FSpecify.TabIndex = 409
        Me.txt27FSpecify.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt27F
        '
        Me.txt27F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt27F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt27F.Location = New System.Drawing.Point(866, 598)
        Me.txt27F.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt27F.Name = "txt27F"
        Me.txt27F.Size = New System.Drawing.Size(139, 23)
        Me.txt27F.TabIndex = 408
        Me.txt27F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(207, 590)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(293, 18)
        Me.Label44.TabIndex = 407
        Me.Label44.Text = "F) Any other(Please Specify)"
        '
        'txt27B
        '
        Me.txt27B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt27B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt27B.Location = New System.Drawing.Point(866, 365)
        Me.txt27B.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt27B.Name = "txt27B"
        Me.txt27B.Size = New System.Drawing.Size(139, 23)
        Me.txt27B.TabIndex = 406
        Me.txt27B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(207, 365)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(651, 43)
        Me.Label43.TabIndex = 405
        Me.Label43.Text = "B) Income deemed to be applied in any preceding year under clause (2) of Explanat" & _
    "ion 1 to sub-section (1) of section 11 during any earlier previous year "
        '
        'txt27C
        '
        Me.txt27C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt27C.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt27C.Location = New System.Drawing.Point(866, 421)
        Me.txt27C.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt27C.Name = "txt27C"
        Me.txt27C.Size = New System.Drawing.Size(139, 23)
        Me.txt27C.TabIndex = 404
        Me.txt27C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(207, 421)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(591, 41)
        Me.Label42.TabIndex = 403
        Me.Label42.Text = "C) Income of earlier previous years up to 15% accumulated or set apart "
        '
        'txt27D
        '
        Me.txt27D.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt27D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt27D.Location = New System.Drawing.Point(866, 473)
        Me.txt27D.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt27D.Name = "txt27D"
        Me.txt27D.Size = New System.Drawing.Size(139, 23)
        Me.txt27D.TabIndex = 402
        Me.txt27D.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(207, 477)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(417, 28)
        Me.Label41.TabIndex = 401
        Me.Label41.Text = "D) Corpus "
        '
        'txt27E
        '
        Me.txt27E.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt27E.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt27E.Location = New System.Drawing.Point(866, 528)
        Me.txt27E.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt27E.Name = "txt27E"
        Me.txt27E.Size = New System.Drawing.Size(139, 23)
        Me.txt27E.TabIndex = 400
        Me.txt27E.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(207, 532)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(417, 18)
        Me.Label40.TabIndex = 399
        Me.Label40.Text = "E) Borrowed Fund"
        '
        'txt27A
        '
        Me.txt27A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt27A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt27A.Location = New System.Drawing.Point(866, 299)
        Me.txt27A.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt27A.Name = "txt27A"
        Me.txt27A.Size = New System.Drawing.Size(139, 23)
        Me.txt27A.TabIndex = 398
        Me.txt27A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(207, 299)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(651, 46)
        Me.Label38.TabIndex = 397
        Me.Label38.Text = "A) Income accumulated under the third proviso to clause (23C) of section 10 or un" & _
    "der sub-section (2) of section 11 during any earlier previous year"
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(138, 229)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(671, 36)
        Me.Label37.TabIndex = 395
        Me.Label37.Text = "27) Application of Income out of the following sources during the previous year"
        '
        'txt26
        '
        Me.txt26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt26.Location = New System.Drawing.Point(866, 169)
        Me.txt26.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt26.Name = "txt26"
        Me.txt26.Size = New System.Drawing.Size(139, 23)
        Me.txt26.TabIndex = 394
        Me.txt26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(138, 170)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(688, 22)
        Me.Label35.TabIndex = 393
        Me.Label35.Text = "26) Anonymous donation which is chargeable to tax @ 30 % under section 115BBC "
        '
        'txt25
        '
        Me.txt25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt25.Location = New System.Drawing.Point(866, 115)
        Me.txt25.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt25.Name = "txt25"
        Me.txt25.Size = New System.Drawing.Size(139, 23)
        Me.txt25.TabIndex = 392
        Me.txt25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(138, 116)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(417, 22)
        Me.Label34.TabIndex = 391
        Me.Label34.Text = "25) Income taxable under section 115BBI"
        '
        'txttotal24
        '
        Me.txttotal24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txttotal24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttotal24.Location = New System.Drawing.Point(866, 64)
        Me.txttotal24.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txttotal24.Name = "txttotal24"
        Me.txttotal24.ReadOnly = True
        Me.txttotal24.Size = New System.Drawing.Size(210, 23)
        Me.txttotal24.TabIndex = 390
        Me.txttotal24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label205
        '
        Me.Label205.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label205.Location = New System.Drawing.Point(138, 65)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(417, 33)
        Me.Label205.TabIndex = 387
        Me.Label205.Text = "24) Taxable Income 22- [23(xvi) to 23(xix)]"
        '
        'Label166
        '
        Me.Label166.Font = New System.Drawing.Font("Arial", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label166.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label166.Location = New System.Drawing.Point(40, 15)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(526, 38)
        Me.Label166.TabIndex = 386
        Me.Label166.Text = "Application of income out of different sources"
        Me.Label166.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage16
        '
        Me.TabPage16.AutoScroll = True
        Me.TabPage16.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage16.Controls.Add(Me.txt30e)
        Me.TabPage16.Controls.Add(Me.cbo30e)
        Me.TabPage16.Controls.Add(Me.Label249)
        Me.TabPage16.Controls.Add(Me.Label248)
        Me.TabPage16.Controls.Add(Me.txt30f)
        Me.TabPage16.Controls.Add(Me.txt30d)
        Me.TabPage16.Controls.Add(Me.txt30c)
        Me.TabPage16.Controls.Add(Me.txt30b)
        Me.TabPage16.Controls.Add(Me.txt30a)
        Me.TabPage16.Controls.Add(Me.txt30)
        Me.TabPage16.Controls.Add(Me.cbo30f)
        Me.TabPage16.Controls.Add(Me.Label244)
        Me.TabPage16.Controls.Add(Me.cbo30d)
        Me.TabPage16.Controls.Add(Me.Label245)
        Me.TabPage16.Controls.Add(Me.cbo30c)
        Me.TabPage16.Controls.Add(Me.Label246)
        Me.TabPage16.Controls.Add(Me.cbo30b)
        Me.TabPage16.Controls.Add(Me.Label247)
        Me.TabPage16.Controls.Add(Me.cbo30a)
        Me.TabPage16.Controls.Add(Me.cbo30)
        Me.TabPage16.Controls.Add(Me.Label250)
        Me.TabPage16.Controls.Add(Me.txt29h)
        Me.TabPage16.Controls.Add(Me.txt29g)
        Me.TabPage16.Controls.Add(Me.txt29f)
        Me.TabPage16.Controls.Add(Me.txt29e)
        Me.TabPage16.Controls.Add(Me.txt29d)
        Me.TabPage16.Controls.Add(Me.txt29c)
        Me.TabPage16.Controls.Add(Me.txt29b)
        Me.TabPage16.Controls.Add(Me.txt29a)
        Me.TabPage16.Controls.Add(Me.chk41)
        Me.TabPage16.Controls.Add(Me.Label243)
        Me.TabPage16.Controls.Add(Me.cbo29g)
        Me.TabPage16.Controls.Add(Me.Label242)
        Me.TabPage16.Controls.Add(Me.cbo29h)
        Me.TabPage16.Controls.Add(Me.Label241)
        Me.TabPage16.Controls.Add(Me.cbo29f)
        Me.TabPage16.Controls.Add(Me.Label240)
        Me.TabPage16.Controls.Add(Me.cbo29e)
        Me.TabPage16.Controls.Add(Me.Label239)
        Me.TabPage16.Controls.Add(Me.cbo29d)
        Me.TabPage16.Controls.Add(Me.Label238)
        Me.TabPage16.Controls.Add(Me.cbo29c)
        Me.TabPage16.Controls.Add(Me.Label237)
        Me.TabPage16.Controls.Add(Me.cbo29b)
        Me.TabPage16.Controls.Add(Me.Label236)
        Me.TabPage16.Controls.Add(Me.cbo29a)
        Me.TabPage16.Controls.Add(Me.Label235)
        Me.TabPage16.Controls.Add(Me.SprSpecifyPers41)
        Me.TabPage16.Controls.Add(Me.Label234)
        Me.TabPage16.Controls.Add(Me.Label229)
        Me.TabPage16.Location = New System.Drawing.Point(204, 4)
        Me.TabPage16.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage16.Size = New System.Drawing.Size(1841, 955)
        Me.TabPage16.TabIndex = 15
        Me.TabPage16.Text = "Persons referred to in 13(3)"
        '
        'txt30e
        '
        Me.txt30e.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt30e.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt30e.Location = New System.Drawing.Point(1163, 1224)
        Me.txt30e.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt30e.Name = "txt30e"
        Me.txt30e.Size = New System.Drawing.Size(139, 23)
        Me.txt30e.TabIndex = 445
        Me.txt30e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbo30e
        '
        Me.cbo30e.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo30e.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo30e.FormattingEnabled = True
        Me.cbo30e.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo30e.Location = New System.Drawing.Point(1031, 1224)
        Me.cbo30e.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbo30e.Name = "cbo30e"
        Me.cbo30e.Size = New System.Drawing.Size(95, 25)
        Me.cbo30e.TabIndex = 444
        '
        'Label249
        '
        Me.Label249.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label249.ForeColor = System.Drawing.Color.Black
        Me.Label249.Location = New System.Drawing.Point(106, 1290)
        Me.Label249.Name = "Label249"
        Me.Label249.Size = New System.Drawing.Size(859, 63)
        Me.Label249.TabIndex = 443
        Me.Label249.Text = resources.GetString("Label249.Text")
        '
        'Label248
        '
        Me.Label248.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label248.Location = New System.Drawing.Point(104, 1004)
        Me.Label248.Name = "Label248"
        Me.Label248.Size = New System.Drawing.Size(827, 64)
        Me.Label248.TabIndex = 442
        Me.Label248.Text = resources.GetString("Label248.Text")
        '
        'txt30f
        '
        Me.txt30f.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt30f.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt30f.Location = New System.Drawing.Point(1163, 1287)
        Me.txt30f.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt30f.Name = "txt30f"
        Me.txt30f.Size = New System.Drawing.Size(139, 23)
        Me.txt30f.TabIndex = 441
        Me.txt30f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt30f.Visible = False
        '
        'txt30d
        '
        Me.txt30d.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt30d.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt30d.Location = New System.Drawing.Point(1163, 1165)
        Me.txt30d.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt30d.Name = "txt30d"
        Me.txt30d.Size = New System.Drawing.Size(139, 23)
        Me.txt30d.TabIndex = 440
        Me.txt30d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt30c
        '
        Me.txt30c.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt30c.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt30c.Location = New System.Drawing.Point(1163, 1085)
        Me.txt30c.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt30c.Name = "txt30c"
        Me.txt30c.Size = New System.Drawing.Size(139, 23)
        Me.txt30c.TabIndex = 439
        Me.txt30c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt30b
        '
        Me.txt30b.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt30b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt30b.Location = New System.Drawing.Point(1163, 1021)
        Me.txt30b.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt30b.Name = "txt30b"
        Me.txt30b.Size = New System.Drawing.Size(139, 23)
        Me.txt30b.TabIndex = 438
        Me.txt30b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt30a
        '
        Me.txt30a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt30a.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt30a.Location = New System.Drawing.Point(1163, 956)
        Me.txt30a.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt30a.Name = "txt30a"
        Me.txt30a.Size = New System.Drawing.Size(139, 23)
        Me.txt30a.TabIndex = 437
        Me.txt30a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt30
        '
        Me.txt30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt30.Location = New System.Drawing.Point(1164, 893)
        Me.txt30.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt30.Name = "txt30"
        Me.txt30.Size = New System.Drawing.Size(139, 23)
        Me.txt30.TabIndex = 436
        Me.txt30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbo30f
        '
        Me.cbo30f.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo30f.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo30f.FormattingEnabled = True
        Me.cbo30f.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo30f.Location = New System.Drawing.Point(1031, 1287)
        Me.cbo30f.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbo30f.Name = "cbo30f"
        Me.cbo30f.Size = New System.Drawing.Size(95, 25)
        Me.cbo30f.TabIndex = 435
        '
        'Label244
        '
        Me.Label244.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label244.Location = New System.Drawing.Point(106, 1220)
        Me.Label244.Name = "Label244"
        Me.Label244.Size = New System.Drawing.Size(859, 45)
        Me.Label244.TabIndex = 434
        Me.Label244.Text = "e) Whether any activity being carried out by the auditee is not genuine or is not " & _
    "being carried out in accordance with all or any of the conditions subject to whi" & _
    "ch it was registered. *"
        '
        'cbo30d
        '
        Me.cbo30d.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo30d.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo30d.FormattingEnabled = True
        Me.cbo30d.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo30d.Location = New System.Drawing.Point(1031, 1163)
        Me.cbo30d.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbo30d.Name = "cbo30d"
        Me.cbo30d.Size = New System.Drawing.Size(95, 25)
        Me.cbo30d.TabIndex = 433
        '
        'Label245
        '
        Me.Label245.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label245.Location = New System.Drawing.Point(106, 1156)
        Me.Label245.Name = "Label245"
        Me.Label245.Size = New System.Drawing.Size(859, 47)
        Me.Label245.TabIndex = 432
        Me.Label245.Text = "d) Whether the auditee, referred to in clause (b) of sub-section (1) of section 1" & _
    "3, has applied any part of its income for the benefit of any particular religiou" & _
    "s community or caste *"
        '
        'cbo30c
        '
        Me.cbo30c.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo30c.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo30c.FormattingEnabled = True
        Me.cbo30c.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo30c.Location = New System.Drawing.Point(1031, 1083)
        Me.cbo30c.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbo30c.Name = "cbo30c"
        Me.cbo30c.Size = New System.Drawing.Size(95, 25)
        Me.cbo30c.TabIndex = 431
        '
        'Label246
        '
        Me.Label246.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label246.Location = New System.Drawing.Point(106, 1083)
        Me.Label246.Name = "Label246"
        Me.Label246.Size = New System.Drawing.Size(901, 54)
        Me.Label246.TabIndex = 430
        Me.Label246.Text = resources.GetString("Label246.Text")
        '
        'cbo30b
        '
        Me.cbo30b.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo30b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo30b.FormattingEnabled = True
        Me.cbo30b.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo30b.Location = New System.Drawing.Point(1031, 1022)
        Me.cbo30b.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbo30b.Name = "cbo30b"
        Me.cbo30b.Size = New System.Drawing.Size(95, 25)
        Me.cbo30b.TabIndex = 429
        '
        'Label247
        '
        Me.Label247.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label247.Location = New System.Drawing.Point(104, 952)
        Me.Label247.Name = "Label247"
        Me.Label247.Size = New System.Drawing.Size(827, 41)
        Me.Label247.TabIndex = 428
        Me.Label247.Text = "a) Income of the auditee has been applied, other than for the objects of the trus" & _
    "t or institution. *"
        '
        'cbo30a
        '
        Me.cbo30a.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo30a.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo30a.FormattingEnabled = True
        Me.cbo30a.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo30a.Location = New System.Drawing.Point(1031, 955)
        Me.cbo30a.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbo30a.Name = "cbo30a"
        Me.cbo30a.Size = New System.Drawing.Size(95, 25)
        Me.cbo30a.TabIndex = 427
        '
        'cbo30
        '
        Me.cbo30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo30.FormattingEnabled = True
        Me.cbo30.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo30.Location = New System.Drawing.Point(1031, 894)
        Me.cbo30.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbo30.Name = "cbo30"
        Me.cbo30.Size = New System.Drawing.Size(95, 25)
        Me.cbo30.TabIndex = 426
        '
        'Label250
        '
        Me.Label250.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label250.Location = New System.Drawing.Point(75, 876)
        Me.Label250.Name = "Label250"
        Me.Label250.Size = New System.Drawing.Size(931, 59)
        Me.Label250.TabIndex = 425
        Me.Label250.Text = resources.GetString("Label250.Text")
        Me.Label250.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt29h
        '
        Me.txt29h.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt29h.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt29h.Location = New System.Drawing.Point(1165, 815)
        Me.txt29h.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt29h.Name = "txt29h"
        Me.txt29h.Size = New System.Drawing.Size(139, 23)
        Me.txt29h.TabIndex = 423
        Me.txt29h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt29g
        '
        Me.txt29g.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt29g.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt29g.Location = New System.Drawing.Point(1165, 761)
        Me.txt29g.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt29g.Name = "txt29g"
        Me.txt29g.Size = New System.Drawing.Size(139, 23)
        Me.txt29g.TabIndex = 422
        Me.txt29g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt29f
        '
        Me.txt29f.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt29f.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt29f.Location = New System.Drawing.Point(1165, 715)
        Me.txt29f.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt29f.Name = "txt29f"
        Me.txt29f.Size = New System.Drawing.Size(139, 23)
        Me.txt29f.TabIndex = 421
        Me.txt29f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt29e
        '
        Me.txt29e.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt29e.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt29e.Location = New System.Drawing.Point(1165, 669)
        Me.txt29e.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt29e.Name = "txt29e"
        Me.txt29e.Size = New System.Drawing.Size(139, 23)
        Me.txt29e.TabIndex = 420
        Me.txt29e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt29d
        '
        Me.txt29d.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt29d.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt29d.Location = New System.Drawing.Point(1165, 620)
        Me.txt29d.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt29d.Name = "txt29d"
        Me.txt29d.Size = New System.Drawing.Size(139, 23)
        Me.txt29d.TabIndex = 419
        Me.txt29d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt29c
        '
        Me.txt29c.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt29c.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt29c.Location = New System.Drawing.Point(1165, 559)
        Me.txt29c.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt29c.Name = "txt29c"
        Me.txt29c.Size = New System.Drawing.Size(139, 23)
        Me.txt29c.TabIndex = 418
        Me.txt29c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt29b
        '
        Me.txt29b.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt29b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt29b.Location = New System.Drawing.Point(1165, 485)
        Me.txt29b.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt29b.Name = "txt29b"
        Me.txt29b.Size = New System.Drawing.Size(139, 23)
        Me.txt29b.TabIndex = 417
        Me.txt29b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt29a
        '
        Me.txt29a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt29a.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt29a.Location = New System.Drawing.Point(1165, 418)
        Me.txt29a.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt29a.Name = "txt29a"
        Me.txt29a.Size = New System.Drawing.Size(139, 23)
        Me.txt29a.TabIndex = 416
        Me.txt29a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chk41
        '
        Me.chk41.AutoSize = True
        Me.chk41.BackColor = System.Drawing.Color.SteelBlue
        Me.chk41.Location = New System.Drawing.Point(686, 74)
        Me.chk41.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chk41.Name = "chk41"
        Me.chk41.Size = New System.Drawing.Size(18, 17)
        Me.chk41.TabIndex = 415
        Me.ToolTip1.SetToolTip(Me.chk41, "Check and Unchecked For Maximised & Minimised")
        Me.chk41.UseVisualStyleBackColor = False
        '
        'Label243
        '
        Me.Label243.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label243.ForeColor = System.Drawing.Color.Black
        Me.Label243.Location = New System.Drawing.Point(94, 766)
        Me.Label243.Name = "Label243"
        Me.Label243.Size = New System.Drawing.Size(913, 46)
        Me.Label243.TabIndex = 404
        Me.Label243.Text = "g) Whether any income or property of the auditee is diverted during the previous y" & _
    "ear in favour of any specified person "
        '
        'cbo29g
        '
        Me.cbo29g.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo29g.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo29g.FormattingEnabled = True
        Me.cbo29g.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo29g.Location = New System.Drawing.Point(1031, 760)
        Me.cbo29g.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbo29g.Name = "cbo29g"
        Me.cbo29g.Size = New System.Drawing.Size(95, 25)
        Me.cbo29g.TabIndex = 403
        '
        'Label242
        '
        Me.Label242.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label242.ForeColor = System.Drawing.Color.Black
        Me.Label242.Location = New System.Drawing.Point(94, 812)
        Me.Label242.Name = "Label242"
        Me.Label242.Size = New System.Drawing.Size(904, 46)
        Me.Label242.TabIndex = 402
        Me.Label242.Text = "h) Whether any funds of the auditee are, or continue to remain, invested for any " & _
    "period during the previous year, in any concern in which any specified person ha" & _
    "s a substantial interest."
        '
        'cbo29h
        '
        Me.cbo29h.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo29h.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo29h.FormattingEnabled = True
        Me.cbo29h.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo29h.Location = New System.Drawing.Point(1031, 812)
        Me.cbo29h.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbo29h.Name = "cbo29h"
        Me.cbo29h.Size = New System.Drawing.Size(95, 25)
        Me.cbo29h.TabIndex = 401
        '
        'Label241
        '
        Me.Label241.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label241.ForeColor = System.Drawing.Color.Black
        Me.Label241.Location = New System.Drawing.Point(94, 714)
        Me.Label241.Name = "Label241"
        Me.Label241.Size = New System.Drawing.Size(928, 46)
        Me.Label241.TabIndex = 400
        Me.Label241.Text = "f) Whether any share, security or other property is sold by or on behalf of the a" & _
    "uditee to any specified person during the previous year for consideration which " & _
    "is less than adequate "
        '
        'cbo29f
        '
        Me.cbo29f.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo29f.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo29f.FormattingEnabled = True
        Me.cbo29f.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo29f.Location = New System.Drawing.Point(1031, 712)
        Me.cbo29f.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbo29f.Name = "cbo29f"
        Me.cbo29f.Size = New System.Drawing.Size(95, 25)
        Me.cbo29f.TabIndex = 399
        '
        'Label240
        '
        Me.Label240.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label240.ForeColor = System.Drawing.Color.Black
        Me.Label240.Location = New System.Drawing.Point(94, 668)
        Me.Label240.Name = "Label240"
        Me.Label240.Size = New System.Drawing.Size(928, 46)
        Me.Label240.TabIndex = 398
        Me.Label240.Text = "e) Whether any share, security or other property is purchased by or on behalf of t" & _
    "he auditee from any specified person during the previous year for consideration " & _
    "which is more than adequate"
        '
        'cbo29e
        '
        Me.cbo29e.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo29e.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo29e.FormattingEnabled = True
        Me.cbo29e.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo29e.Location = New System.Drawing.Point(1031, 665)
        Me.cbo29e.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbo29e.Name = "cbo29e"
        Me.cbo29e.Size = New System.Drawing.Size(95, 25)
        Me.cbo29e.TabIndex = 397
        '
        'Label239
        '
        Me.Label239.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label239.ForeColor = System.Drawing.Color.Black
        Me.Label239.Location = New System.Drawing.Point(94, 622)
        Me.Label239.Name = "Label239"
        Me.Label239.Size = New System.Drawing.Size(928, 46)
        Me.Label239.TabIndex = 396
        Me.Label239.Text = "d) Whether the services of the auditee are made available to any specified person " & _
    "during the previous year without adequate remuneration or other compensation"
        '
        'cbo29d
        '
        Me.cbo29d.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo29d.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo29d.FormattingEnabled = True
        Me.cbo29d.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo29d.Location = New System.Drawing.Point(1031, 619)
        Me.cbo29d.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbo29d.Name = "cbo29d"
        Me.cbo29d.Size = New System.Drawing.Size(95, 25)
        Me.cbo29d.TabIndex = 395
        '
        'Label238
        '
        Me.Label238.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label238.ForeColor = System.Drawing.Color.Black
        Me.Label238.Location = New System.Drawing.Point(94, 554)
        Me.Label238.Name = "Label238"
        Me.Label238.Size = New System.Drawing.Size(928, 63)
        Me.Label238.TabIndex = 394
        Me.Label238.Text = resources.GetString("Label238.Text")
        '
        'cbo29c
        '
        Me.cbo29c.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo29c.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo29c.FormattingEnabled = True
        Me.cbo29c.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo29c.Location = New System.Drawing.Point(1031, 556)
        Me.cbo29c.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbo29c.Name = "cbo29c"
        Me.cbo29c.Size = New System.Drawing.Size(95, 25)
        Me.cbo29c.TabIndex = 393
        '
        'Label237
        '
        Me.Label237.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label237.ForeColor = System.Drawing.Color.Black
        Me.Label237.Location = New System.Drawing.Point(94, 485)
        Me.Label237.Name = "Label237"
        Me.Label237.Size = New System.Drawing.Size(896, 57)
        Me.Label237.TabIndex = 392
        Me.Label237.Text = resources.GetString("Label237.Text")
        '
        'cbo29b
        '
        Me.cbo29b.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo29b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo29b.FormattingEnabled = True
        Me.cbo29b.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo29b.Location = New System.Drawing.Point(1031, 485)
        Me.cbo29b.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbo29b.Name = "cbo29b"
        Me.cbo29b.Size = New System.Drawing.Size(95, 25)
        Me.cbo29b.TabIndex = 391
        '
        'Label236
        '
        Me.Label236.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label236.ForeColor = System.Drawing.Color.Black
        Me.Label236.Location = New System.Drawing.Point(94, 420)
        Me.Label236.Name = "Label236"
        Me.Label236.Size = New System.Drawing.Size(928, 46)
        Me.Label236.TabIndex = 390
        Me.Label236.Text = resources.GetString("Label236.Text")
        '
        'cbo29a
        '
        Me.cbo29a.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo29a.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo29a.FormattingEnabled = True
        Me.cbo29a.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo29a.Location = New System.Drawing.Point(1031, 417)
        Me.cbo29a.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbo29a.Name = "cbo29a"
        Me.cbo29a.Size = New System.Drawing.Size(95, 25)
        Me.cbo29a.TabIndex = 389
        '
        'Label235
        '
        Me.Label235.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label235.ForeColor = System.Drawing.Color.Black
        Me.Label235.Location = New System.Drawing.Point(70, 390)
        Me.Label235.Name = "Label235"
        Me.Label235.Size = New System.Drawing.Size(750, 30)
        Me.Label235.TabIndex = 388
        Me.Label235.Text = "29) Details of transactions referred to in section 13 (2)"
        '
        'SprSpecifyPers41
        '
        Me.SprSpecifyPers41.About = "3.0.2004.2005"
        Me.SprSpecifyPers41.AccessibleDescription = "SprSpecifyPers41, Sheet1, Row 0, Column 0, "
        Me.SprSpecifyPers41.BackColor = System.Drawing.Color.Transparent
        Me.SprSpecifyPers41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SprSpecifyPers41.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.SprSpecifyPers41.ContextMenuStrip = Me.mnuSpread
        Me.SprSpecifyPers41.EditModeReplace = True
        Me.SprSpecifyPers41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprSpecifyPers41.Location = New System.Drawing.Point(72, 106)
        Me.SprSpecifyPers41.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SprSpecifyPers41.Name = "SprSpecifyPers41"
        DataAreaDefault1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        DataAreaDefault1.Parent = "DataAreaDefault"
        TextCellType91.MaxLength = 60
        DataAreaDefault2.CellType = TextCellType91
        DataAreaDefault2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        DataAreaDefault2.Parent = "DataAreaDefault"
        MaskCellType91.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType91.Mask = "UUUU#####U"
        DefaultStyle1.CellType = MaskCellType91
        DefaultStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        DefaultStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType92.MaxLength = 125
        TextCellType92.Multiline = True
        DefaultStyle2.CellType = TextCellType92
        DefaultStyle2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        DefaultStyle2.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType91.DecimalPlaces = 0
        NumberCellType91.DecimalSeparator = "."
        NumberCellType91.MaximumValue = 9999999999999.0R
        NumberCellType91.MinimumValue = 0.0R
        NumberCellType91.Separator = ","
        DefaultStyle3.CellType = NumberCellType91
        DefaultStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        DefaultStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprSpecifyPers41.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {DataAreaDefault1, DataAreaDefault2, DefaultStyle1, DefaultStyle2, DefaultStyle3})
        Me.SprSpecifyPers41.RetainSelectionBlock = False
        Me.SprSpecifyPers41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SprSpecifyPers41.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprSpecifyPers41_Sheet1})
        Me.SprSpecifyPers41.Size = New System.Drawing.Size(1352, 232)
        Me.SprSpecifyPers41.TabIndex = 387
        TipAppearance40.BackColor = System.Drawing.SystemColors.Info
        TipAppearance40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance40.ForeColor = System.Drawing.SystemColors.InfoText
        Me.SprSpecifyPers41.TextTipAppearance = TipAppearance40
        Me.SprSpecifyPers41.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'SprSpecifyPers41_Sheet1
        '
        Me.SprSpecifyPers41_Sheet1.Reset()
        Me.SprSpecifyPers41_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.SprSpecifyPers41_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprSpecifyPers41_Sheet1.ColumnCount = 13
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.RowCount = 3
        Me.SprSpecifyPers41_Sheet1.RowCount = 5
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Code of Person referred to in sub-section (3) of section 13 *"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = " Name of such person *"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 2
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "PAN of such person"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(0, 3).RowSpan = 2
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Aadhar Number of such person, if allotted"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(0, 4).ColumnSpan = 3
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Address of such person"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(0, 7).ColumnSpan = 6
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Address of such person"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Country *"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "Flat / Door / Building *"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "Road / Street / Block / Sector"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "PIN /ZIP Code *"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "Post Office *"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "Area/ Locality *"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "District *"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(1, 11).Value = "State *"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(1, 12).Value = "If code 2 selected in column (1) specify the amount of contribution made to the " & _
    "auditee"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(2, 0).Value = "1"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(2, 1).Value = "2"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(2, 3).Value = "4"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(2, 4).Value = "5"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(2, 5).Value = "6"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(2, 6).Value = "7"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(2, 7).Value = "8"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(2, 8).Value = "9"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Cells.Get(2, 12).Value = "10"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Rows.Get(0).Height = 52.0!
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Rows.Get(1).Height = 40.0!
        Me.SprSpecifyPers41_Sheet1.ColumnHeader.Rows.Get(2).Height = 32.0!
        Me.SprSpecifyPers41_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        ComboBoxCellType37.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType37.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType37.ItemData = New String() {"1", "2", "3", "4", "5", "6"}
        ComboBoxCellType37.Items = New String() {"the author of the trust or the founder of the institution", resources.GetString("ComboBoxCellType37.Items"), "where such author, founder or person is a Hindu undivided family, a member of the fa" & _
        "mily", "any trustee of the trust or manager (by whatever name called) of the instit" & _
        "ution", "any relative of any such author, founder, member, trustee or manager as aforesaid", "any concern in which any of the persons referred above except code 2 has a substa" & _
        "ntial interest."}
        Me.SprSpecifyPers41_Sheet1.Columns.Get(0).CellType = ComboBoxCellType37
        Me.SprSpecifyPers41_Sheet1.Columns.Get(0).Width = 537.0!
        Me.SprSpecifyPers41_Sheet1.Columns.Get(1).CellType = TextCellType93
        Me.SprSpecifyPers41_Sheet1.Columns.Get(1).Width = 127.0!
        MaskCellType92.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType92.Mask = "UUUUU####U"
        Me.SprSpecifyPers41_Sheet1.Columns.Get(2).CellType = MaskCellType92
        Me.SprSpecifyPers41_Sheet1.Columns.Get(2).Width = 93.0!
        Me.SprSpecifyPers41_Sheet1.Columns.Get(3).CellType = TextCellType94
        Me.SprSpecifyPers41_Sheet1.Columns.Get(3).Width = 142.0!
        Me.SprSpecifyPers41_Sheet1.Columns.Get(4).CellType = TextCellType95
        Me.SprSpecifyPers41_Sheet1.Columns.Get(4).Width = 107.0!
        Me.SprSpecifyPers41_Sheet1.Columns.Get(5).CellType = TextCellType96
        Me.SprSpecifyPers41_Sheet1.Columns.Get(5).Width = 125.0!
        Me.SprSpecifyPers41_Sheet1.Columns.Get(6).CellType = TextCellType97
        Me.SprSpecifyPers41_Sheet1.Columns.Get(6).Width = 145.0!
        Me.SprSpecifyPers41_Sheet1.Columns.Get(7).CellType = TextCellType98
        Me.SprSpecifyPers41_Sheet1.Columns.Get(7).Width = 102.0!
        Me.SprSpecifyPers41_Sheet1.Columns.Get(8).CellType = TextCellType99
        Me.SprSpecifyPers41_Sheet1.Columns.Get(8).Width = 124.0!
        Me.SprSpecifyPers41_Sheet1.Columns.Get(9).Width = 115.0!
        Me.SprSpecifyPers41_Sheet1.Columns.Get(10).Width = 110.0!
        Me.SprSpecifyPers41_Sheet1.Columns.Get(11).Width = 106.0!
        Me.SprSpecifyPers41_Sheet1.Columns.Get(12).CellType = TextCellType100
        Me.SprSpecifyPers41_Sheet1.Columns.Get(12).Label = "10"
        Me.SprSpecifyPers41_Sheet1.Columns.Get(12).Width = 247.0!
        Me.SprSpecifyPers41_Sheet1.DefaultStyleName = "Text598"
        Me.SprSpecifyPers41_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.SprSpecifyPers41_Sheet1.PrintInfo.ColEnd = 0
        Me.SprSpecifyPers41_Sheet1.PrintInfo.ColStart = 0
        Me.SprSpecifyPers41_Sheet1.PrintInfo.PageEnd = 1
        Me.SprSpecifyPers41_Sheet1.PrintInfo.PageStart = 1
        Me.SprSpecifyPers41_Sheet1.PrintInfo.RowEnd = 0
        Me.SprSpecifyPers41_Sheet1.PrintInfo.RowStart = 0
        Me.SprSpecifyPers41_Sheet1.PrintInfo.ShowShadows = False
        Me.SprSpecifyPers41_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.SprSpecifyPers41_Sheet1.RowHeader.Columns.Get(0).Width = 32.0!
        Me.SprSpecifyPers41_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label234
        '
        Me.Label234.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label234.ForeColor = System.Drawing.Color.Red
        Me.Label234.Location = New System.Drawing.Point(70, 72)
        Me.Label234.Name = "Label234"
        Me.Label234.Size = New System.Drawing.Size(594, 30)
        Me.Label234.TabIndex = 361
        Me.Label234.Text = "28) Details of specified person* as referred to in sub-section (3) of section 13"
        '
        'Label229
        '
        Me.Label229.Font = New System.Drawing.Font("Arial", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label229.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label229.Location = New System.Drawing.Point(69, 28)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(433, 26)
        Me.Label229.TabIndex = 318
    End Sub

End Class
