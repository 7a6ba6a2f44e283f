Partial Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund23))
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType31 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType155 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType156 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType157 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType158 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType159 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType32 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType160 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType161 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType162 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType163 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType164 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType165 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.cboPartB3Id.Name = "cboPartB3Id"
        Me.cboPartB3Id.Size = New System.Drawing.Size(99, 26)
        Me.cboPartB3Id.TabIndex = 395
        '
        'cboPartB3Ic
        '
        Me.cboPartB3Ic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPartB3Ic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPartB3Ic.FormattingEnabled = True
        Me.cboPartB3Ic.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboPartB3Ic.Location = New System.Drawing.Point(1289, 169)
        Me.cboPartB3Ic.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPartB3Ic.Name = "cboPartB3Ic"
        Me.cboPartB3Ic.Size = New System.Drawing.Size(99, 26)
        Me.cboPartB3Ic.TabIndex = 396
        '
        'txtPartB34iii
        '
        Me.txtPartB34iii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartB34iii.Location = New System.Drawing.Point(1049, 959)
        Me.txtPartB34iii.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartB34iii.Name = "txtPartB34iii"
        Me.txtPartB34iii.Size = New System.Drawing.Size(133, 24)
        Me.txtPartB34iii.TabIndex = 431
        Me.txtPartB34iii.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboPartB3Ib
        '
        Me.cboPartB3Ib.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPartB3Ib.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPartB3Ib.FormattingEnabled = True
        Me.cboPartB3Ib.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboPartB3Ib.Location = New System.Drawing.Point(1290, 126)
        Me.cboPartB3Ib.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPartB3Ib.Name = "cboPartB3Ib"
        Me.cboPartB3Ib.Size = New System.Drawing.Size(99, 26)
        Me.cboPartB3Ib.TabIndex = 397
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(34, 1122)
        Me.Label117.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(663, 18)
        Me.Label117.TabIndex = 435
        Me.Label117.Text = "5.  Add Income from profit && gain of business or profession chargeable to Tax u/s" &
    " 11[4]"
        '
        'txtPartB34ii
        '
        Me.txtPartB34ii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartB34ii.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartB34ii.Location = New System.Drawing.Point(1049, 924)
        Me.txtPartB34ii.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartB34ii.Name = "txtPartB34ii"
        Me.txtPartB34ii.ReadOnly = True
        Me.txtPartB34ii.Size = New System.Drawing.Size(133, 24)
        Me.txtPartB34ii.TabIndex = 430
        Me.txtPartB34ii.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboPartB3Ia
        '
        Me.cboPartB3Ia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPartB3Ia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPartB3Ia.FormattingEnabled = True
        Me.cboPartB3Ia.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboPartB3Ia.Location = New System.Drawing.Point(1291, 86)
        Me.cboPartB3Ia.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPartB3Ia.Name = "cboPartB3Ia"
        Me.cboPartB3Ia.Size = New System.Drawing.Size(99, 26)
        Me.cboPartB3Ia.TabIndex = 398
        '
        'txtPartB34i
        '
        Me.txtPartB34i.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartB34i.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartB34i.Location = New System.Drawing.Point(1049, 885)
        Me.txtPartB34i.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartB34i.Name = "txtPartB34i"
        Me.txtPartB34i.ReadOnly = True
        Me.txtPartB34i.Size = New System.Drawing.Size(133, 24)
        Me.txtPartB34i.TabIndex = 429
        Me.txtPartB34i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.Maroon
        Me.Label93.Location = New System.Drawing.Point(25, 248)
        Me.Label93.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(1398, 18)
        Me.Label93.TabIndex = 399
        Me.Label93.Text = "II. If yes in Sl. No. (E) of Part A-General, please the provide computation of Inc" &
    "ome chargeable under twenty second proviso to Clause (23C) of section 10/Sub-sec" &
    "tion (10) of section 13"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.Black
        Me.Label94.Location = New System.Drawing.Point(34, 280)
        Me.Label94.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(469, 17)
        Me.Label94.TabIndex = 400
        Me.Label94.Text = "1 Total Income for the previous year other than (HP,BP,OS CG)"
        '
        'txttotalPartB33x
        '
        Me.txttotalPartB33x.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txttotalPartB33x.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttotalPartB33x.Location = New System.Drawing.Point(1049, 803)
        Me.txttotalPartB33x.Margin = New System.Windows.Forms.Padding(4)
        Me.txttotalPartB33x.Name = "txttotalPartB33x"
        Me.txttotalPartB33x.Size = New System.Drawing.Size(133, 24)
        Me.txttotalPartB33x.TabIndex = 424
        Me.txttotalPartB33x.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.Black
        Me.Label95.Location = New System.Drawing.Point(34, 312)
        Me.Label95.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(508, 17)
        Me.Label95.TabIndex = 402
        Me.Label95.Text = "2 Total Expenditure incurred in India, for the objects of the assessee"
        '
        'Label112
        '
        Me.Label112.BackColor = System.Drawing.SystemColors.Control
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(34, 848)
        Me.Label112.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(1151, 25)
        Me.Label112.TabIndex = 436
        Me.Label112.Text = "4. Additions"
        '
        'txtPartB33ix
        '
        Me.txtPartB33ix.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartB33ix.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartB33ix.Location = New System.Drawing.Point(1049, 765)
        Me.txtPartB33ix.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartB33ix.Name = "txtPartB33ix"
        Me.txtPartB33ix.Size = New System.Drawing.Size(133, 24)
        Me.txtPartB33ix.TabIndex = 422
        Me.txtPartB33ix.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPartB31
        '
        Me.txtPartB31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartB31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartB31.Location = New System.Drawing.Point(1050, 276)
        Me.txtPartB31.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartB31.Name = "txtPartB31"
        Me.txtPartB31.Size = New System.Drawing.Size(133, 24)
        Me.txtPartB31.TabIndex = 401
        Me.txtPartB31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPartB33viii
        '
        Me.txtPartB33viii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartB33viii.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartB33viii.Location = New System.Drawing.Point(1049, 716)
        Me.txtPartB33viii.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartB33viii.Name = "txtPartB33viii"
        Me.txtPartB33viii.Size = New System.Drawing.Size(133, 24)
        Me.txtPartB33viii.TabIndex = 417
        Me.txtPartB33viii.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.ForeColor = System.Drawing.Color.Black
        Me.Label115.Location = New System.Drawing.Point(45, 926)
        Me.Label115.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(859, 18)
        Me.Label115.TabIndex = 426
        Me.Label115.Text = "ii. Income in respect of which exemption u/s 11 is not available Being anonymous " &
    "donation at Diii of schedule VC "
        '
        'txtPartB33ii
        '
        Me.txtPartB33ii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartB33ii.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartB33ii.Location = New System.Drawing.Point(1049, 445)
        Me.txtPartB33ii.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartB33ii.Name = "txtPartB33ii"
        Me.txtPartB33ii.Size = New System.Drawing.Size(133, 24)
        Me.txtPartB33ii.TabIndex = 419
        Me.txtPartB33ii.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.ForeColor = System.Drawing.Color.Black
        Me.Label116.Location = New System.Drawing.Point(45, 887)
        Me.Label116.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(645, 18)
        Me.Label116.TabIndex = 425
        Me.Label116.Text = "i.    Income chargeable under section 115BBI < Total of SI.No 7 of Schedule 115BB" &
    "I>"
        '
        'txtPartB33vi
        '
        Me.txtPartB33vi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartB33vi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartB33vi.Location = New System.Drawing.Point(1049, 606)
        Me.txtPartB33vi.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartB33vi.Name = "txtPartB33vi"
        Me.txtPartB33vi.Size = New System.Drawing.Size(133, 24)
        Me.txtPartB33vi.TabIndex = 413
        Me.txtPartB33vi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPartB32
        '
        Me.txtPartB32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartB32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartB32.Location = New System.Drawing.Point(1050, 313)
        Me.txtPartB32.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartB32.Name = "txtPartB32"
        Me.txtPartB32.Size = New System.Drawing.Size(133, 24)
        Me.txtPartB32.TabIndex = 403
        Me.txtPartB32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPartB33vii
        '
        Me.txtPartB33vii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartB33vii.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartB33vii.Location = New System.Drawing.Point(1049, 660)
        Me.txtPartB33vii.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartB33vii.Name = "txtPartB33vii"
        Me.txtPartB33vii.Size = New System.Drawing.Size(133, 24)
        Me.txtPartB33vii.TabIndex = 409
        Me.txtPartB33vii.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label96
        '
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.Black
        Me.Label96.Location = New System.Drawing.Point(33, 380)
        Me.Label96.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(982, 60)
        Me.Label96.TabIndex = 404
        Me.Label96.Text = resources.GetString("Label96.Text")
        '
        'txtPartB33v
        '
        Me.txtPartB33v.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartB33v.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartB33v.Location = New System.Drawing.Point(1049, 559)
        Me.txtPartB33v.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartB33v.Name = "txtPartB33v"
        Me.txtPartB33v.Size = New System.Drawing.Size(133, 24)
        Me.txtPartB33v.TabIndex = 415
        Me.txtPartB33v.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.Black
        Me.Label99.Location = New System.Drawing.Point(33, 560)
        Me.Label99.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(177, 20)
        Me.Label99.TabIndex = 410
        Me.Label99.Text = "(v) Capital expenditure"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = System.Drawing.Color.Black
        Me.Label100.Location = New System.Drawing.Point(33, 528)
        Me.Label100.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(520, 20)
        Me.Label100.TabIndex = 412
        Me.Label100.Text = "(iv) Expenditure in the form of contribution or donation to any person."
        '
        'txtPartB33iii
        '
        Me.txtPartB33iii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartB33iii.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartB33iii.Location = New System.Drawing.Point(1049, 487)
        Me.txtPartB33iii.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartB33iii.Name = "txtPartB33iii"
        Me.txtPartB33iii.Size = New System.Drawing.Size(133, 24)
        Me.txtPartB33iii.TabIndex = 411
        Me.txtPartB33iii.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.ForeColor = System.Drawing.Color.Black
        Me.Label101.Location = New System.Drawing.Point(33, 484)
        Me.Label101.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(777, 40)
        Me.Label101.TabIndex = 414
        Me.Label101.Text = "(iii) Depreciation in respect of an asset, acquisition of which has been claimed " &
    "as applicationof income," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        in the same or a" &
    "ny other previous year; and"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.ForeColor = System.Drawing.Color.Black
        Me.Label103.Location = New System.Drawing.Point(33, 454)
        Me.Label103.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(326, 20)
        Me.Label103.TabIndex = 418
        Me.Label103.Text = "(ii) Expenditure from any loan or borrowing"
        '
        'txtPartB33iv
        '
        Me.txtPartB33iv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartB33iv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartB33iv.Location = New System.Drawing.Point(1049, 524)
        Me.txtPartB33iv.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartB33iv.Name = "txtPartB33iv"
        Me.txtPartB33iv.Size = New System.Drawing.Size(133, 24)
        Me.txtPartB33iv.TabIndex = 407
        Me.txtPartB33iv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPartB33i
        '
        Me.txtPartB33i.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartB33i.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartB33i.Location = New System.Drawing.Point(1049, 389)
        Me.txtPartB33i.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartB33i.Name = "txtPartB33i"
        Me.txtPartB33i.Size = New System.Drawing.Size(133, 24)
        Me.txtPartB33i.TabIndex = 405
        Me.txtPartB33i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(32, 803)
        Me.Label106.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(584, 20)
        Me.Label106.TabIndex = 423
        Me.Label106.Text = "(x) Total expenditure to be disallowed (i)+(ii)+(iii)+(iv)+(v)+(vi)+(vii)+(viii)+(" &
    "ix)"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(33, 593)
        Me.Label98.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(882, 40)
        Me.Label98.TabIndex = 408
        Me.Label98.Text = resources.GetString("Label98.Text")
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(32, 763)
        Me.Label105.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(210, 20)
        Me.Label105.TabIndex = 421
        Me.Label105.Text = "(ix) Any other disallowance"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(33, 649)
        Me.Label97.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(876, 40)
        Me.Label97.TabIndex = 406
        Me.Label97.Text = "(vii)Amount disallowable under Explanation to sub-section (10) of section 13 or E" &
    "xplanation to twenty second proviso" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "       to clause (23C) of s" &
    "ection 10 read with sub-section 3 of section 40A"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(33, 708)
        Me.Label102.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(880, 40)
        Me.Label102.TabIndex = 416
        Me.Label102.Text = "(viii)Amount disallowable under Explanation to sub-section (10) of section 13 or " &
    "Explanation to twenty second proviso" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "       to clause (23C) of se" &
    "ction 10 read with section (3A) of section 40A"
        '
        'cbo22provisionFlag
        '
        Me.cbo22provisionFlag.FormattingEnabled = True
        Me.cbo22provisionFlag.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo22provisionFlag.Location = New System.Drawing.Point(1011, 10)
        Me.cbo22provisionFlag.Margin = New System.Windows.Forms.Padding(4)
        Me.cbo22provisionFlag.Name = "cbo22provisionFlag"
        Me.cbo22provisionFlag.Size = New System.Drawing.Size(94, 26)
        Me.cbo22provisionFlag.TabIndex = 429
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.Maroon
        Me.Label89.Location = New System.Drawing.Point(71, 10)
        Me.Label89.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(766, 18)
        Me.Label89.TabIndex = 428
        Me.Label89.Text = "E. Whether provisions of twenty second proviso to section 10(23C) or section 13(1" &
    "0) are applicable?"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.pnlInvestment)
        Me.TabPage2.Location = New System.Drawing.Point(124, 4)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1693, 1008)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Investment (Schedule J)"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'pnlInvestment
        '
        Me.pnlInvestment.AutoScroll = True
        Me.pnlInvestment.Controls.Add(Me.txtAmtTaxed)
        Me.pnlInvestment.Controls.Add(Me.txtTotAmtDepositedBack2)
        Me.pnlInvestment.Controls.Add(Me.txtTotSchJb)
        Me.pnlInvestment.Controls.Add(Me.txtTotInvestment_11_5_Other)
        Me.pnlInvestment.Controls.Add(Me.txtTotAmtDepositedBack)
        Me.pnlInvestment.Controls.Add(Me.txtTotAppliedPY)
        Me.pnlInvestment.Controls.Add(Me.txtTotReceivedCorpus)
        Me.pnlInvestment.Controls.Add(Me.txtTotOpeningBlc)
        Me.pnlInvestment.Controls.Add(Me.txtTotInvestment_11_5)
        Me.pnlInvestment.Controls.Add(Me.txtTotClosingBlc)
        Me.pnlInvestment.Controls.Add(Me.sprSchKPartB)
        Me.pnlInvestment.Controls.Add(Me.txtA2TotInvestment_11_5)
        Me.pnlInvestment.Controls.Add(Me.txtA2TotClosingBlc)
        Me.pnlInvestment.Controls.Add(Me.txtA2TotRepayment)
        Me.pnlInvestment.Controls.Add(Me.txtA2TotAppliedPY)
        Me.pnlInvestment.Controls.Add(Me.txtA2TotLoanBorrow)
        Me.pnlInvestment.Controls.Add(Me.txtA2TotOpeningBlc)
        Me.pnlInvestment.Controls.Add(Me.Label739)
        Me.pnlInvestment.Controls.Add(Me.sprSchjA2)
        Me.pnlInvestment.Controls.Add(Me.Label756)
        Me.pnlInvestment.Controls.Add(Me.Label513)
        Me.pnlInvestment.Controls.Add(Me.Label512)
        Me.pnlInvestment.Controls.Add(Me.btnCopyPartC)
        Me.pnlInvestment.Controls.Add(Me.Label60)
        Me.pnlInvestment.Controls.Add(Me.Label54)
        Me.pnlInvestment.Controls.Add(Me.sprPartD)
        Me.pnlInvestment.Controls.Add(Me.Label22)
        Me.pnlInvestment.Controls.Add(Me.sprPartC)
        Me.pnlInvestment.Controls.Add(Me.sprPartB)
        Me.pnlInvestment.Controls.Add(Me.Label21)
        Me.pnlInvestment.Controls.Add(Me.sprSchJB)
        Me.pnlInvestment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlInvestment.Location = New System.Drawing.Point(4, 4)
        Me.pnlInvestment.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlInvestment.Name = "pnlInvestment"
        Me.pnlInvestment.Size = New System.Drawing.Size(1685, 1000)
        Me.pnlInvestment.TabIndex = 3
        '
        'txtAmtTaxed
        '
        Me.txtAmtTaxed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtTaxed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmtTaxed.Location = New System.Drawing.Point(1181, 356)
        Me.txtAmtTaxed.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtTaxed.Name = "txtAmtTaxed"
        Me.txtAmtTaxed.ReadOnly = True
        Me.txtAmtTaxed.Size = New System.Drawing.Size(123, 24)
        Me.txtAmtTaxed.TabIndex = 375
        Me.txtAmtTaxed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotAmtDepositedBack2
        '
        Me.txtTotAmtDepositedBack2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAmtDepositedBack2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAmtDepositedBack2.Location = New System.Drawing.Point(706, 353)
        Me.txtTotAmtDepositedBack2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotAmtDepositedBack2.Name = "txtTotAmtDepositedBack2"
        Me.txtTotAmtDepositedBack2.ReadOnly = True
        Me.txtTotAmtDepositedBack2.Size = New System.Drawing.Size(123, 24)
        Me.txtTotAmtDepositedBack2.TabIndex = 374
        Me.txtTotAmtDepositedBack2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotSchJb
        '
        Me.txtTotSchJb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotSchJb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotSchJb.Location = New System.Drawing.Point(1141, 717)
        Me.txtTotSchJb.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotSchJb.Name = "txtTotSchJb"
        Me.txtTotSchJb.ReadOnly = True
        Me.txtTotSchJb.Size = New System.Drawing.Size(126, 24)
        Me.txtTotSchJb.TabIndex = 373
        Me.txtTotSchJb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotInvestment_11_5_Other
        '
        Me.txtTotInvestment_11_5_Other.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotInvestment_11_5_Other.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotInvestment_11_5_Other.Location = New System.Drawing.Point(1312, 356)
        Me.txtTotInvestment_11_5_Other.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotInvestment_11_5_Other.Name = "txtTotInvestment_11_5_Other"
        Me.txtTotInvestment_11_5_Other.ReadOnly = True
        Me.txtTotInvestment_11_5_Other.Size = New System.Drawing.Size(126, 24)
        Me.txtTotInvestment_11_5_Other.TabIndex = 372
        Me.txtTotInvestment_11_5_Other.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotAmtDepositedBack
        '
        Me.txtTotAmtDepositedBack.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAmtDepositedBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAmtDepositedBack.Location = New System.Drawing.Point(572, 353)
        Me.txtTotAmtDepositedBack.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotAmtDepositedBack.Name = "txtTotAmtDepositedBack"
        Me.txtTotAmtDepositedBack.ReadOnly = True
        Me.txtTotAmtDepositedBack.Size = New System.Drawing.Size(126, 24)
        Me.txtTotAmtDepositedBack.TabIndex = 371
        Me.txtTotAmtDepositedBack.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotAppliedPY
        '
        Me.txtTotAppliedPY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAppliedPY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAppliedPY.Location = New System.Drawing.Point(438, 353)
        Me.txtTotAppliedPY.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotAppliedPY.Name = "txtTotAppliedPY"
        Me.txtTotAppliedPY.ReadOnly = True
        Me.txtTotAppliedPY.Size = New System.Drawing.Size(126, 24)
        Me.txtTotAppliedPY.TabIndex = 370
        Me.txtTotAppliedPY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotReceivedCorpus
        '
        Me.txtTotReceivedCorpus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotReceivedCorpus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotReceivedCorpus.Location = New System.Drawing.Point(304, 353)
        Me.txtTotReceivedCorpus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotReceivedCorpus.Name = "txtTotReceivedCorpus"
        Me.txtTotReceivedCorpus.ReadOnly = True
        Me.txtTotReceivedCorpus.Size = New System.Drawing.Size(126, 24)
        Me.txtTotReceivedCorpus.TabIndex = 369
        Me.txtTotReceivedCorpus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotOpeningBlc
        '
        Me.txtTotOpeningBlc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotOpeningBlc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotOpeningBlc.Location = New System.Drawing.Point(167, 353)
        Me.txtTotOpeningBlc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotOpeningBlc.Name = "txtTotOpeningBlc"
        Me.txtTotOpeningBlc.ReadOnly = True
        Me.txtTotOpeningBlc.Size = New System.Drawing.Size(126, 24)
        Me.txtTotOpeningBlc.TabIndex = 368
        Me.txtTotOpeningBlc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotInvestment_11_5
        '
        Me.txtTotInvestment_11_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotInvestment_11_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotInvestment_11_5.Location = New System.Drawing.Point(1050, 356)
        Me.txtTotInvestment_11_5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotInvestment_11_5.Name = "txtTotInvestment_11_5"
        Me.txtTotInvestment_11_5.ReadOnly = True
        Me.txtTotInvestment_11_5.Size = New System.Drawing.Size(123, 24)
        Me.txtTotInvestment_11_5.TabIndex = 367
        Me.txtTotInvestment_11_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotClosingBlc
        '
        Me.txtTotClosingBlc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotClosingBlc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotClosingBlc.Location = New System.Drawing.Point(897, 356)
        Me.txtTotClosingBlc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotClosingBlc.Name = "txtTotClosingBlc"
        Me.txtTotClosingBlc.ReadOnly = True
        Me.txtTotClosingBlc.Size = New System.Drawing.Size(145, 24)
        Me.txtTotClosingBlc.TabIndex = 366
        Me.txtTotClosingBlc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprSchKPartB
        '
        Me.sprSchKPartB.About = "3.0.2004.2005"
        Me.sprSchKPartB.AccessibleDescription = "sprSchKPartB, Sheet1, Row 0, Column 0, "
        Me.sprSchKPartB.BackColor = System.Drawing.Color.Transparent
        Me.sprSchKPartB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchKPartB.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprSchKPartB.EditModeReplace = True
        Me.sprSchKPartB.Location = New System.Drawing.Point(17, 77)
        Me.sprSchKPartB.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchKPartB.Name = "sprSchKPartB"
        Me.sprSchKPartB.RetainSelectionBlock = False
        Me.sprSchKPartB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchKPartB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchKPartB_Sheet1})
        Me.sprSchKPartB.Size = New System.Drawing.Size(1713, 268)
        Me.sprSchKPartB.TabIndex = 365
        Me.sprSchKPartB.TabStripRatio = 0.6R
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchKPartB.TextTipAppearance = TipAppearance6
        Me.sprSchKPartB.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprSchKPartB_Sheet1
        '
        Me.sprSchKPartB_Sheet1.Reset()
        Me.sprSchKPartB_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSchKPartB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchKPartB_Sheet1.ColumnCount = 11
        Me.sprSchKPartB_Sheet1.ColumnHeader.RowCount = 2
        Me.sprSchKPartB_Sheet1.RowCount = 5
        Me.sprSchKPartB_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Corpus Donation"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Opening Balance as on 01.04.2022 (corpus not applied till 31.03.2022))"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Received/Treated as corpus during the year"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Applied during the year"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount invested or deposited back in to corpus (which was earlier applied and no" &
    "t claimed as application)"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 5).ForeColor = System.Drawing.Color.Maroon
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Total amount invested or deposited back in to corpus"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Financial year in which (4) was applied earlier"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Closing Balanceas on 31.03.2023"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Invested in modes specified in section11(5) as on 31.03.2023"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 9).ForeColor = System.Drawing.Color.Maroon
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Amount taxed in assessment year 2022-23"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Invested in modes other than specified in section 11(5)as on31.03.2022(8)"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "7=(1+2+5-3)"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "10=(7-8-9)"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprSchKPartB_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchKPartB_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchKPartB_Sheet1.ColumnHeader.Rows.Get(0).Height = 95.0!
        Me.sprSchKPartB_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        ComboBoxCellType31.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType31.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType31.ItemData = New String() {"(80G2B)", "(OTIA)", "(OTHER)"}
        ComboBoxCellType31.Items = New String() {"(i.)Representing donations received for the renovation or repair of places notified u/" &
                    "s 80G(2)(b) on or after 01.04.2020", "(ii.) Other than (i) above received on or after 01.04.2021", "(iii.) Other than (i) and (ii) above"}
        Me.sprSchKPartB_Sheet1.Columns.Get(0).CellType = ComboBoxCellType31
        Me.sprSchKPartB_Sheet1.Columns.Get(0).Width = 123.0!
        NumberCellType155.DecimalPlaces = 0
        NumberCellType155.MaximumValue = 99999999999999.0R
        NumberCellType155.MinimumValue = -99999999999999.0R
        Me.sprSchKPartB_Sheet1.Columns.Get(1).CellType = NumberCellType155
        Me.sprSchKPartB_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchKPartB_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSchKPartB_Sheet1.Columns.Get(1).Width = 126.0!
        NumberCellType156.DecimalPlaces = 0
        NumberCellType156.MaximumValue = 99999999999999.0R
        NumberCellType156.MinimumValue = -99999999999999.0R
        Me.sprSchKPartB_Sheet1.Columns.Get(2).CellType = NumberCellType156
        Me.sprSchKPartB_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchKPartB_Sheet1.Columns.Get(2).Width = 105.0!
        NumberCellType157.DecimalPlaces = 0
        NumberCellType157.MaximumValue = 99999999999999.0R
        NumberCellType157.MinimumValue = -99999999999999.0R
        Me.sprSchKPartB_Sheet1.Columns.Get(3).CellType = NumberCellType157
        Me.sprSchKPartB_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchKPartB_Sheet1.Columns.Get(3).Width = 105.0!
        NumberCellType158.DecimalPlaces = 0
        NumberCellType158.MaximumValue = 99999999999999.0R
        NumberCellType158.MinimumValue = -99999999999999.0R
        Me.sprSchKPartB_Sheet1.Columns.Get(4).CellType = NumberCellType158
        Me.sprSchKPartB_Sheet1.Columns.Get(4).Width = 160.0!
        NumberCellType159.DecimalPlaces = 0
        NumberCellType159.MaximumValue = 99999999999999.0R
        NumberCellType159.MinimumValue = -999999999999.0R
        NumberCellType159.WordWrap = True
        Me.sprSchKPartB_Sheet1.Columns.Get(5).CellType = NumberCellType159
        Me.sprSchKPartB_Sheet1.Columns.Get(5).Width = 130.0!
        ComboBoxCellType32.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType32.Items = New String() {"2021-22", "2022-23"}
        Me.sprSchKPartB_Sheet1.Columns.Get(6).CellType = ComboBoxCellType32
        Me.sprSchKPartB_Sheet1.Columns.Get(6).Width = 109.0!
        NumberCellType160.DecimalPlaces = 0
        NumberCellType160.MaximumValue = 99999999999999.0R
        NumberCellType160.MinimumValue = -99999999999999.0R
        Me.sprSchKPartB_Sheet1.Columns.Get(7).CellType = NumberCellType160
        Me.sprSchKPartB_Sheet1.Columns.Get(7).Label = "7=(1+2+5-3)"
        Me.sprSchKPartB_Sheet1.Columns.Get(7).Locked = True
        Me.sprSchKPartB_Sheet1.Columns.Get(7).Width = 124.0!
        NumberCellType161.DecimalPlaces = 0
        NumberCellType161.MaximumValue = 99999999999999.0R
        NumberCellType161.MinimumValue = -99999999999999.0R
        Me.sprSchKPartB_Sheet1.Columns.Get(8).CellType = NumberCellType161
        Me.sprSchKPartB_Sheet1.Columns.Get(8).Width = 140.0!
        NumberCellType162.DecimalPlaces = 0
        NumberCellType162.MaximumValue = 99999999999.0R
        NumberCellType162.MinimumValue = -9999999999999.0R
        NumberCellType162.WordWrap = True
        Me.sprSchKPartB_Sheet1.Columns.Get(9).CellType = NumberCellType162
        Me.sprSchKPartB_Sheet1.Columns.Get(9).Width = 101.0!
        NumberCellType163.DecimalPlaces = 0
        NumberCellType163.MaximumValue = 99999999999999.0R
        NumberCellType163.MinimumValue = -99999999999999.0R
        Me.sprSchKPartB_Sheet1.Columns.Get(10).CellType = NumberCellType163
        Me.sprSchKPartB_Sheet1.Columns.Get(10).Label = "10=(7-8-9)"
        Me.sprSchKPartB_Sheet1.Columns.Get(10).Locked = True
        Me.sprSchKPartB_Sheet1.Columns.Get(10).Width = 153.0!
        Me.sprSchKPartB_Sheet1.DefaultStyleName = "Text407"
        Me.sprSchKPartB_Sheet1.Protect = False
        Me.sprSchKPartB_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSchKPartB_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprSchKPartB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchKPartB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchKPartB_Sheet1.Rows.Get(0).Height = 21.0!
        Me.sprSchKPartB_Sheet1.Rows.Get(4).Height = 19.0!
        Me.sprSchKPartB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchKPartB_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchKPartB_Sheet1.StartingColumnNumber = 0
        Me.sprSchKPartB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtA2TotInvestment_11_5
        '
        Me.txtA2TotInvestment_11_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtA2TotInvestment_11_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA2TotInvestment_11_5.Location = New System.Drawing.Point(985, 618)
        Me.txtA2TotInvestment_11_5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtA2TotInvestment_11_5.Name = "txtA2TotInvestment_11_5"
        Me.txtA2TotInvestment_11_5.ReadOnly = True
        Me.txtA2TotInvestment_11_5.Size = New System.Drawing.Size(126, 24)
        Me.txtA2TotInvestment_11_5.TabIndex = 363
        Me.txtA2TotInvestment_11_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtA2TotClosingBlc
        '
        Me.txtA2TotClosingBlc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtA2TotClosingBlc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA2TotClosingBlc.Location = New System.Drawing.Point(849, 618)
        Me.txtA2TotClosingBlc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtA2TotClosingBlc.Name = "txtA2TotClosingBlc"
        Me.txtA2TotClosingBlc.ReadOnly = True
        Me.txtA2TotClosingBlc.Size = New System.Drawing.Size(126, 24)
        Me.txtA2TotClosingBlc.TabIndex = 362
        Me.txtA2TotClosingBlc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtA2TotRepayment
        '
        Me.txtA2TotRepayment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtA2TotRepayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA2TotRepayment.Location = New System.Drawing.Point(653, 618)
        Me.txtA2TotRepayment.Margin = New System.Windows.Forms.Padding(4)
        Me.txtA2TotRepayment.Name = "txtA2TotRepayment"
        Me.txtA2TotRepayment.ReadOnly = True
        Me.txtA2TotRepayment.Size = New System.Drawing.Size(126, 24)
        Me.txtA2TotRepayment.TabIndex = 361
        Me.txtA2TotRepayment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtA2TotAppliedPY
        '
        Me.txtA2TotAppliedPY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtA2TotAppliedPY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA2TotAppliedPY.Location = New System.Drawing.Point(438, 618)
        Me.txtA2TotAppliedPY.Margin = New System.Windows.Forms.Padding(4)
        Me.txtA2TotAppliedPY.Name = "txtA2TotAppliedPY"
        Me.txtA2TotAppliedPY.ReadOnly = True
        Me.txtA2TotAppliedPY.Size = New System.Drawing.Size(126, 24)
        Me.txtA2TotAppliedPY.TabIndex = 360
        Me.txtA2TotAppliedPY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtA2TotLoanBorrow
        '
        Me.txtA2TotLoanBorrow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtA2TotLoanBorrow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA2TotLoanBorrow.Location = New System.Drawing.Point(200, 618)
        Me.txtA2TotLoanBorrow.Margin = New System.Windows.Forms.Padding(4)
        Me.txtA2TotLoanBorrow.Name = "txtA2TotLoanBorrow"
        Me.txtA2TotLoanBorrow.ReadOnly = True
        Me.txtA2TotLoanBorrow.Size = New System.Drawing.Size(126, 24)
        Me.txtA2TotLoanBorrow.TabIndex = 359
        Me.txtA2TotLoanBorrow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtA2TotOpeningBlc
        '
        Me.txtA2TotOpeningBlc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtA2TotOpeningBlc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA2TotOpeningBlc.Location = New System.Drawing.Point(32, 619)
        Me.txtA2TotOpeningBlc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtA2TotOpeningBlc.Name = "txtA2TotOpeningBlc"
        Me.txtA2TotOpeningBlc.ReadOnly = True
        Me.txtA2TotOpeningBlc.Size = New System.Drawing.Size(126, 24)
        Me.txtA2TotOpeningBlc.TabIndex = 358
        Me.txtA2TotOpeningBlc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label739
        '
        Me.Label739.AutoSize = True
        Me.Label739.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label739.Location = New System.Drawing.Point(13, 393)
        Me.Label739.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label739.Name = "Label739"
        Me.Label739.Size = New System.Drawing.Size(278, 18)
        Me.Label739.TabIndex = 357
        Me.Label739.Text = " A2- Details of loan and borrowings "
        '
        'sprSchjA2
        '
        Me.sprSchjA2.About = "3.0.2004.2005"
        Me.sprSchjA2.AccessibleDescription = "sprSchjA2, Sheet1, Row 0, Column 0, "
        Me.sprSchjA2.BackColor = System.Drawing.Color.Transparent
        Me.sprSchjA2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchjA2.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprSchjA2.EditModeReplace = True
        Me.sprSchjA2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchjA2.Location = New System.Drawing.Point(17, 420)
        Me.sprSchjA2.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchjA2.Name = "sprSchjA2"
        Me.sprSchjA2.RetainSelectionBlock = False
        Me.sprSchjA2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchjA2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchjA2_Sheet1})
        Me.sprSchjA2.Size = New System.Drawing.Size(1637, 191)
        Me.sprSchjA2.TabIndex = 356
        Me.sprSchjA2.TabStripRatio = 0.6R
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchjA2.TextTipAppearance = TipAppearance7
        Me.sprSchjA2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchjA2.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprSchjA2_Sheet1
        '
        Me.sprSchjA2_Sheet1.Reset()
        Me.sprSchjA2_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSchjA2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchjA2_Sheet1.ColumnCount = 9
        Me.sprSchjA2_Sheet1.ColumnHeader.RowCount = 2
        Me.sprSchjA2_Sheet1.RowCount = 2
        Me.sprSchjA2_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.White
        Me.sprSchjA2_Sheet1.Cells.Get(1, 0).Locked = False
        Me.sprSchjA2_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Opening BalanceAs on 01.04.2022(1)"
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Loan & Borrowings taken for applications towards objectivesduring the year(2)"
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Applied for the objects of the trust or institution during the year(3)"
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount of repayment of loan or borrowing during the year (which was earlier appl" &
    "ied and not claimed as application)(4)"
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Financial year in which (4) was applied earlier(5)"
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 5).ForeColor = System.Drawing.Color.Maroon
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Total Repayment of loan of borrowing during the year(6)"
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Closing Balance as on 31.03.2023(7)(1+2-6=7)"
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Invested in modes specified in section 11(5)as on 31.03.2022(7)"
        Me.sprSchjA2_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Invested in modes other than specified in section 11(5) as on 31.03.2022(8)"
        Me.sprSchjA2_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprSchjA2_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchjA2_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchjA2_Sheet1.ColumnHeader.Rows.Get(0).Height = 91.0!
        Me.sprSchjA2_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        NumberCellType164.DecimalPlaces = 0
        NumberCellType164.MaximumValue = 99999999999999.0R
        NumberCellType164.MinimumValue = -99999999999999.0R
        Me.sprSchjA2_Sheet1.Columns.Get(0).CellType = NumberCellType164
        Me.sprSchjA2_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchjA2_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchjA2_Sheet1.Columns.Get(0).Locked = True
        Me.sprSchjA2_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSchjA2_Sheet1.Columns.Get(0).Width = 123.0!
        NumberCellType165.DecimalPlaces = 0
        NumberCellType165.MaximumValue = 99999999999999.0R
        NumberCellType165.MinimumValue = -99999999999999.0R
        Me.sprSchjA2_Sheet1.Columns.Get(1).CellType = NumberCellType165
        Me.sprSchjA2_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSchjA2_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSchjA2_Sheet1.Columns.Get(1).Width = 183.0!
    End Sub

End Class
