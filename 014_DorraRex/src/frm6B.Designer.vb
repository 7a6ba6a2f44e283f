Partial Class frm6B
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm6B))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.txtBranch.Size = New System.Drawing.Size(445, 20)
        Me.txtBranch.TabIndex = 19
        '
        'txtoffice
        '
        Me.txtoffice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtoffice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtoffice.Location = New System.Drawing.Point(29, 159)
        Me.txtoffice.Name = "txtoffice"
        Me.txtoffice.Size = New System.Drawing.Size(343, 20)
        Me.txtoffice.TabIndex = 18
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(26, 141)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(770, 16)
        Me.Label60.TabIndex = 15
        Me.Label60.Text = "and loss account for the year ended on that date which are in agreement with the b" &
    "ooks of account maintained at the head office at"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(708, 111)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(84, 16)
        Me.Label59.TabIndex = 14
        Me.Label59.Text = "and the profit"
        '
        'txtdate1
        '
        Me.txtdate1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtdate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdate1.Location = New System.Drawing.Point(603, 111)
        Me.txtdate1.Mask = "00/00/0000"
        Me.txtdate1.Name = "txtdate1"
        Me.txtdate1.Size = New System.Drawing.Size(100, 20)
        Me.txtdate1.TabIndex = 13
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(550, 111)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(45, 16)
        Me.Label58.TabIndex = 12
        Me.Label58.Text = "as at *"
        '
        'txtPAN
        '
        Me.txtPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPAN.Location = New System.Drawing.Point(406, 111)
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.Size = New System.Drawing.Size(138, 20)
        Me.txtPAN.TabIndex = 11
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(26, 111)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(375, 16)
        Me.Label57.TabIndex = 10
        Me.Label57.Text = "[name and address of the assessee] Permanent Account No.*"
        '
        'txtaddress
        '
        Me.txtaddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtaddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtaddress.Location = New System.Drawing.Point(84, 62)
        Me.txtaddress.Multiline = True
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.Size = New System.Drawing.Size(846, 41)
        Me.txtaddress.TabIndex = 9
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(26, 62)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(59, 16)
        Me.Label56.TabIndex = 8
        Me.Label56.Text = "Address"
        '
        'txtname
        '
        Me.txtname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtname.Location = New System.Drawing.Point(402, 35)
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(528, 20)
        Me.txtname.TabIndex = 7
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(132, 38)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(271, 16)
        Me.Label55.TabIndex = 6
        Me.Label55.Text = "have examined the balance sheet of*  Name"
        '
        'cboi_we1
        '
        Me.cboi_we1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboi_we1.FormattingEnabled = True
        Me.cboi_we1.Items.AddRange(New Object() {"Select", "I", "We"})
        Me.cboi_we1.Location = New System.Drawing.Point(43, 35)
        Me.cboi_we1.Name = "cboi_we1"
        Me.cboi_we1.Size = New System.Drawing.Size(83, 21)
        Me.cboi_we1.TabIndex = 5
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(26, 35)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(11, 13)
        Me.Label54.TabIndex = 4
        Me.Label54.Text = "*"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(158, 7)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(515, 20)
        Me.Label53.TabIndex = 3
        Me.Label53.Text = "Audit report under section 142(2A) of the Income-tax Act, 1961"
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.txt2ii)
        Me.TabPage2.Controls.Add(Me.Label109)
        Me.TabPage2.Controls.Add(Me.txt3iii)
        Me.TabPage2.Controls.Add(Me.cbo3ii)
        Me.TabPage2.Controls.Add(Me.txt3id)
        Me.TabPage2.Controls.Add(Me.txt3ic)
        Me.TabPage2.Controls.Add(Me.txt3ib)
        Me.TabPage2.Controls.Add(Me.txt3ia)
        Me.TabPage2.Controls.Add(Me.cbo2ii)
        Me.TabPage2.Controls.Add(Me.cbo2i)
        Me.TabPage2.Controls.Add(Me.txt1)
        Me.TabPage2.Controls.Add(Me.Label108)
        Me.TabPage2.Controls.Add(Me.Label107)
        Me.TabPage2.Controls.Add(Me.Label106)
        Me.TabPage2.Controls.Add(Me.Label105)
        Me.TabPage2.Controls.Add(Me.Label104)
        Me.TabPage2.Controls.Add(Me.Label103)
        Me.TabPage2.Controls.Add(Me.Label102)
        Me.TabPage2.Controls.Add(Me.Label101)
        Me.TabPage2.Controls.Add(Me.Label100)
        Me.TabPage2.Controls.Add(Me.Label99)
        Me.TabPage2.Controls.Add(Me.Label98)
        Me.TabPage2.Controls.Add(Me.Label89)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1272, 659)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Annexure 1-3"
        '
        'txt2ii
        '
        Me.txt2ii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt2ii.Enabled = False
        Me.txt2ii.Location = New System.Drawing.Point(316, 149)
        Me.txt2ii.Multiline = True
        Me.txt2ii.Name = "txt2ii"
        Me.txt2ii.Size = New System.Drawing.Size(611, 43)
        Me.txt2ii.TabIndex = 22
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(130, 905)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(0, 13)
        Me.Label109.TabIndex = 21
        '
        'txt3iii
        '
        Me.txt3iii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3iii.Location = New System.Drawing.Point(316, 518)
        Me.txt3iii.Multiline = True
        Me.txt3iii.Name = "txt3iii"
        Me.txt3iii.Size = New System.Drawing.Size(611, 48)
        Me.txt3iii.TabIndex = 20
        '
        'cbo3ii
        '
        Me.cbo3ii.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo3ii.FormattingEnabled = True
        Me.cbo3ii.Items.AddRange(New Object() {"Select", "Yes", "No"})
        Me.cbo3ii.Location = New System.Drawing.Point(316, 443)
        Me.cbo3ii.Name = "cbo3ii"
        Me.cbo3ii.Size = New System.Drawing.Size(121, 21)
        Me.cbo3ii.TabIndex = 19
        '
        'txt3id
        '
        Me.txt3id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3id.Location = New System.Drawing.Point(316, 364)
        Me.txt3id.Multiline = True
        Me.txt3id.Name = "txt3id"
        Me.txt3id.Size = New System.Drawing.Size(611, 46)
        Me.txt3id.TabIndex = 18
        '
        'txt3ic
        '
        Me.txt3ic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3ic.Location = New System.Drawing.Point(316, 314)
        Me.txt3ic.Multiline = True
        Me.txt3ic.Name = "txt3ic"
        Me.txt3ic.Size = New System.Drawing.Size(611, 42)
        Me.txt3ic.TabIndex = 17
        '
        'txt3ib
        '
        Me.txt3ib.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3ib.Location = New System.Drawing.Point(316, 262)
        Me.txt3ib.Multiline = True
        Me.txt3ib.Name = "txt3ib"
        Me.txt3ib.Size = New System.Drawing.Size(611, 46)
        Me.txt3ib.TabIndex = 16
        '
        'txt3ia
        '
        Me.txt3ia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3ia.Location = New System.Drawing.Point(316, 214)
        Me.txt3ia.Multiline = True
        Me.txt3ia.Name = "txt3ia"
        Me.txt3ia.Size = New System.Drawing.Size(611, 42)
        Me.txt3ia.TabIndex = 15
        '
        'cbo2ii
        '
        Me.cbo2ii.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo2ii.FormattingEnabled = True
        Me.cbo2ii.Items.AddRange(New Object() {"Select", "Yes", "No"})
        Me.cbo2ii.Location = New System.Drawing.Point(804, 120)
        Me.cbo2ii.Name = "cbo2ii"
        Me.cbo2ii.Size = New System.Drawing.Size(121, 21)
        Me.cbo2ii.TabIndex = 14
        '
        'cbo2i
        '
        Me.cbo2i.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo2i.FormattingEnabled = True
        Me.cbo2i.Items.AddRange(New Object() {"Select", "Cash", "Mercantile"})
        Me.cbo2i.Location = New System.Drawing.Point(316, 94)
        Me.cbo2i.Name = "cbo2i"
        Me.cbo2i.Size = New System.Drawing.Size(121, 21)
        Me.cbo2i.TabIndex = 13
        '
        'txt1
        '
        Me.txt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1.Location = New System.Drawing.Point(316, 41)
        Me.txt1.Multiline = True
        Me.txt1.Name = "txt1"
        Me.txt1.Size = New System.Drawing.Size(611, 38)
        Me.txt1.TabIndex = 12
        '
        'Label108
        '
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(23, 474)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(913, 24)
        Me.Label108.TabIndex = 11
        Me.Label108.Text = "(iii) If the answer to (ii) above is in the affirmative, specify the amount by wh" &
    "ich the profit or loss for the year has been affected by such change"
        '
        'Label107
        '
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(23, 424)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(887, 43)
        Me.Label107.TabIndex = 10
        Me.Label107.Text = "(ii) State whether there is any change in the method of valuation of any of the a" &
    "foresaid items as compared to the method employed in the immediately preceding p" &
    "revious year"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(78, 365)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(110, 16)
        Me.Label106.TabIndex = 9
        Me.Label106.Text = "(d) Stock-in-trade"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(78, 315)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(130, 16)
        Me.Label105.TabIndex = 8
        Me.Label105.Text = "(c) Work-in-progress"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(78, 266)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(66, 16)
        Me.Label104.TabIndex = 7
        Me.Label104.Text = "(b) Stores"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(78, 218)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(112, 16)
        Me.Label103.TabIndex = 6
        Me.Label103.Text = "(a) Raw materials"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(23, 196)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(338, 16)
        Me.Label102.TabIndex = 5
        Me.Label102.Text = "3. (i) Method of valuation of opening and closing stock of"
        '
        'Label101
        '
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(63, 121)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(735, 25)
        Me.Label101.TabIndex = 4
        Me.Label101.Text = "Indicate whether there is any change from the method of accounting employed in th" &
    "e immediately preceding previous year"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(23, 99)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(229, 16)
        Me.Label100.TabIndex = 3
        Me.Label100.Text = "2. Method of accounting employed.   *"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(23, 41)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(204, 16)
        Me.Label99.TabIndex = 2
        Me.Label99.Text = "1. Books of account maintained  *"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(575, 14)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(203, 20)
        Me.Label98.TabIndex = 1
        Me.Label98.Text = "Statement of particulars"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(434, 14)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(125, 24)
        Me.Label89.TabIndex = 0
        Me.Label89.Text = "ANNEXURE"
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.Label51)
        Me.TabPage3.Controls.Add(Me.Label50)
        Me.TabPage3.Controls.Add(Me.spr4by)
        Me.TabPage3.Controls.Add(Me.Label49)
        Me.TabPage3.Controls.Add(Me.spr4finished)
        Me.TabPage3.Controls.Add(Me.Label48)
        Me.TabPage3.Controls.Add(Me.spr4raw)
        Me.TabPage3.Controls.Add(Me.Label47)
        Me.TabPage3.Controls.Add(Me.Label46)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1272, 659)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Annexure 4"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(262, 770)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(0, 13)
        Me.Label51.TabIndex = 250
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(26, 587)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(798, 48)
        Me.Label50.TabIndex = 249
        Me.Label50.Text = resources.GetString("Label50.Text")
        '
        'spr4by
        '
        Me.spr4by.About = "3.0.2004.2005"
        Me.spr4by.AccessibleDescription = "spr4by, Sheet1, Row 0, Column 0, "
        Me.spr4by.BackColor = System.Drawing.SystemColors.Control
        Me.spr4by.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr4by.ContextMenuStrip = Me.mnuSpread
        Me.spr4by.EditModeReplace = True
        Me.spr4by.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr4by.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr4by.Location = New System.Drawing.Point(29, 396)
        Me.spr4by.Name = "spr4by"
        Me.spr4by.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr4by.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr4by_Sheet1})
        Me.spr4by.Size = New System.Drawing.Size(996, 164)
        Me.spr4by.TabIndex = 248
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr4by.TextTipAppearance = TipAppearance1
        Me.spr4by.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'mnuSpread
        '
        Me.mnuSpread.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sprDeleteRow, Me.sprAddRow, Me.sprPreviewsheet})
        Me.mnuSpread.Name = "mnuSpread"
        Me.mnuSpread.Size = New System.Drawing.Size(148, 70)
        '
        'sprDeleteRow
        '
        Me.sprDeleteRow.Name = "sprDeleteRow"
        Me.sprDeleteRow.Size = New System.Drawing.Size(147, 22)
        Me.sprDeleteRow.Text = "Delete Row"
        '
        'sprAddRow
        '
        Me.sprAddRow.Name = "sprAddRow"
        Me.sprAddRow.Size = New System.Drawing.Size(147, 22)
        Me.sprAddRow.Text = "Add Row"
        '
        'sprPreviewsheet
        '
        Me.sprPreviewsheet.Name = "sprPreviewsheet"
        Me.sprPreviewsheet.Size = New System.Drawing.Size(147, 22)
        Me.sprPreviewsheet.Text = "Preview Sheet"
        '
        'spr4by_Sheet1
        '
        Me.spr4by_Sheet1.Reset()
        Me.spr4by_Sheet1.SheetName = "Sheet1"
        '
        'Column Setup
        '
        Me.spr4by_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.spr4by_Sheet1.ColumnCount = 9
        Me.spr4by_Sheet1.RowCount = 5
        Me.spr4by_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Item Name"
        Me.spr4by_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Unit"
        Me.spr4by_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Opening Stock"
        Me.spr4by_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Purchases during the year"
        Me.spr4by_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Quantity manufactured during the year"
        Me.spr4by_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Sales during the year"
        Me.spr4by_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Closing Stock at the end of the year"
        Me.spr4by_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Shortage"
        Me.spr4by_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Percentage thereof"
        Me.spr4by_Sheet1.ColumnHeader.Rows.Get(0).Height = 43.0!
        Me.spr4by_Sheet1.Columns.Get(0).Label = "Item Name"
        Me.spr4by_Sheet1.Columns.Get(0).Width = 147.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"101-gms", "102-kilograms", "103-litre", "104-kilolitre", "105-meter", "106-kilometer", "107-numbers", "108-quintal", "109-ton", "110-pound", "111-milligrams", "112-carat", "113-numbers(1000s)", "114-kwatt", "115-mwatt", "116-inch", "117-feet", "118-sqft", "119-acre", "120-cubicft", "121-sqmetre", "122-cubicmetre", "999-residual"}
        Me.spr4by_Sheet1.Columns.Get(1).CellType = ComboBoxCellType1
        Me.spr4by_Sheet1.Columns.Get(1).Label = "Unit"
        Me.spr4by_Sheet1.Columns.Get(1).Width = 119.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -10000000.0R
        Me.spr4by_Sheet1.Columns.Get(2).CellType = NumberCellType1
        Me.spr4by_Sheet1.Columns.Get(2).Label = "Opening Stock"
        Me.spr4by_Sheet1.Columns.Get(2).Width = 109.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -10000000.0R
        Me.spr4by_Sheet1.Columns.Get(3).CellType = NumberCellType2
        Me.spr4by_Sheet1.Columns.Get(3).Label = "Purchases during the year"
        Me.spr4by_Sheet1.Columns.Get(3).Width = 101.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -10000000.0R
        Me.spr4by_Sheet1.Columns.Get(4).CellType = NumberCellType3
        Me.spr4by_Sheet1.Columns.Get(4).Label = "Quantity manufactured during the year"
        Me.spr4by_Sheet1.Columns.Get(4).Width = 122.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -10000000.0R
        Me.spr4by_Sheet1.Columns.Get(5).CellType = NumberCellType4
        Me.spr4by_Sheet1.Columns.Get(5).Label = "Sales during the year"
        Me.spr4by_Sheet1.Columns.Get(5).Width = 101.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -10000000.0R
        Me.spr4by_Sheet1.Columns.Get(6).CellType = NumberCellType5
        Me.spr4by_Sheet1.Columns.Get(6).Label = "Closing Stock at the end of the year"
        Me.spr4by_Sheet1.Columns.Get(6).Width = 99.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -10000000.0R
        Me.spr4by_Sheet1.Columns.Get(7).CellType = NumberCellType6
        Me.spr4by_Sheet1.Columns.Get(7).Label = "Shortage"
        Me.spr4by_Sheet1.Columns.Get(7).Width = 94.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 100.0R
        NumberCellType7.MinimumValue = 0R
        Me.spr4by_Sheet1.Columns.Get(8).CellType = NumberCellType7
        Me.spr4by_Sheet1.Columns.Get(8).Label = "Percentage thereof"
        Me.spr4by_Sheet1.Columns.Get(8).Width = 105.0!
        Me.spr4by_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.spr4by_Sheet1.Rows.Get(0).Height = 26.0!
        Me.spr4by_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(26, 377)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(80, 16)
        Me.Label49.TabIndex = 247
        Me.Label49.Text = "By Products"
        '
        'spr4finished
        '
        Me.spr4finished.About = "3.0.2004.2005"
        Me.spr4finished.AccessibleDescription = "spr4finished, Sheet1, Row 0, Column 0, "
        Me.spr4finished.BackColor = System.Drawing.SystemColors.Control
        Me.spr4finished.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr4finished.ContextMenuStrip = Me.mnuSpread
        Me.spr4finished.EditModeReplace = True
        Me.spr4finished.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr4finished.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr4finished.Location = New System.Drawing.Point(29, 234)
        Me.spr4finished.Name = "spr4finished"
        Me.spr4finished.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr4finished.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr4finished_Sheet1})
        Me.spr4finished.Size = New System.Drawing.Size(996, 140)
        Me.spr4finished.TabIndex = 246
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr4finished.TextTipAppearance = TipAppearance2
        Me.spr4finished.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr4finished_Sheet1
        '
        Me.spr4finished_Sheet1.Reset()
        Me.spr4finished_Sheet1.SheetName = "Sheet1"
        '
        'Column Setup
        '
        Me.spr4finished_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.spr4finished_Sheet1.ColumnCount = 9
        Me.spr4finished_Sheet1.RowCount = 5
        Me.spr4finished_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Item Name"
        Me.spr4finished_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Unit"
        Me.spr4finished_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Opening stock"
        Me.spr4finished_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Purchases during the year"
        Me.spr4finished_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Quantity manufactured during the year"
        Me.spr4finished_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Sales during the year"
        Me.spr4finished_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Closing stock at the end of the year"
        Me.spr4finished_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Shortage"
        Me.spr4finished_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Percentage thereof"
        Me.spr4finished_Sheet1.ColumnHeader.Rows.Get(0).Height = 48.0!
        Me.spr4finished_Sheet1.Columns.Get(0).Label = "Item Name"
        Me.spr4finished_Sheet1.Columns.Get(0).Width = 141.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"101-gms", "102-kilograms", "103-litre", "104-kilolitre", "105-meter", "106-kilometer", "107-numbers", "108-quintal", "109-ton", "110-pound", "111-milligrams", "112-carat", "113-numbers(1000s)", "114-kwatt", "115-mwatt", "116-inch", "117-feet", "118-sqft", "119-acre", "120-cubicft", "121-sqmetre", "122-cubicmetre", "999-residual"}
        Me.spr4finished_Sheet1.Columns.Get(1).CellType = ComboBoxCellType2
        Me.spr4finished_Sheet1.Columns.Get(1).Label = "Unit"
        Me.spr4finished_Sheet1.Columns.Get(1).Width = 111.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -10000000.0R
        Me.spr4finished_Sheet1.Columns.Get(2).CellType = NumberCellType8
        Me.spr4finished_Sheet1.Columns.Get(2).Label = "Opening stock"
        Me.spr4finished_Sheet1.Columns.Get(2).Width = 116.0!
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -10000000.0R
        Me.spr4finished_Sheet1.Columns.Get(3).CellType = NumberCellType9
        Me.spr4finished_Sheet1.Columns.Get(3).Label = "Purchases during the year"
        Me.spr4finished_Sheet1.Columns.Get(3).Width = 104.0!
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -10000000.0R
        Me.spr4finished_Sheet1.Columns.Get(4).CellType = NumberCellType10
        Me.spr4finished_Sheet1.Columns.Get(4).Label = "Quantity manufactured during the year"
        Me.spr4finished_Sheet1.Columns.Get(4).Width = 123.0!
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -10000000.0R
        Me.spr4finished_Sheet1.Columns.Get(5).CellType = NumberCellType11
        Me.spr4finished_Sheet1.Columns.Get(5).Label = "Sales during the year"
        Me.spr4finished_Sheet1.Columns.Get(5).Width = 107.0!
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = -10000000.0R
        Me.spr4finished_Sheet1.Columns.Get(6).CellType = NumberCellType12
        Me.spr4finished_Sheet1.Columns.Get(6).Label = "Closing stock at the end of the year"
        Me.spr4finished_Sheet1.Columns.Get(6).Width = 108.0!
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = -10000000.0R
        Me.spr4finished_Sheet1.Columns.Get(7).CellType = NumberCellType13
        Me.spr4finished_Sheet1.Columns.Get(7).Label = "Shortage"
        Me.spr4finished_Sheet1.Columns.Get(7).Width = 118.0!
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 100.0R
        NumberCellType14.MinimumValue = 0R
        Me.spr4finished_Sheet1.Columns.Get(8).CellType = NumberCellType14
        Me.spr4finished_Sheet1.Columns.Get(8).Label = "Percentage thereof"
        Me.spr4finished_Sheet1.Columns.Get(8).Width = 100.0!
        Me.spr4finished_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr4finished_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(26, 215)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(115, 16)
        Me.Label48.TabIndex = 245
        Me.Label48.Text = "Finished Products"
        '
        'spr4raw
        '
        Me.spr4raw.About = "3.0.2004.2005"
        Me.spr4raw.AccessibleDescription = "spr4raw, Sheet1, Row 0, Column 0, "
        Me.spr4raw.BackColor = System.Drawing.SystemColors.Control
        Me.spr4raw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr4raw.ContextMenuStrip = Me.mnuSpread
        Me.spr4raw.EditModeReplace = True
        Me.spr4raw.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr4raw.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr4raw.Location = New System.Drawing.Point(29, 48)
        Me.spr4raw.Name = "spr4raw"
        Me.spr4raw.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr4raw.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr4raw_Sheet1})
        Me.spr4raw.Size = New System.Drawing.Size(996, 164)
        Me.spr4raw.TabIndex = 244
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr4raw.TextTipAppearance = TipAppearance3
        Me.spr4raw.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr4raw_Sheet1
        '
        Me.spr4raw_Sheet1.Reset()
        Me.spr4raw_Sheet1.SheetName = "Sheet1"
        '
        'Column Setup
        '
        Me.spr4raw_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.spr4raw_Sheet1.ColumnCount = 10
        Me.spr4raw_Sheet1.RowCount = 5
        Me.spr4raw_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Item Name"
        Me.spr4raw_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Unit"
        Me.spr4raw_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Opening Stock"
        Me.spr4raw_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Purchases during the year"
        Me.spr4raw_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Consumption during the year"
        Me.spr4raw_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Sales during the year"
        Me.spr4raw_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Closing Stock"
        Me.spr4raw_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Yiels of finished products"
        Me.spr4raw_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Percentage of yields"
        Me.spr4raw_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Shortage"
        Me.spr4raw_Sheet1.ColumnHeader.Rows.Get(0).Height = 43.0!
        Me.spr4raw_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.spr4raw_Sheet1.Columns.Get(0).Label = "Item Name"
        Me.spr4raw_Sheet1.Columns.Get(0).Width = 146.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Items = New String() {"101-gms", "102-kilograms", "103-litre", "104-kilolitre", "105-meter", "106-kilometer", "107-numbers", "108-quintal", "109-ton", "110-pound", "111-milligrams", "112-carat", "113-numbers(1000s)", "114-kwatt", "115-mwatt", "116-inch", "117-feet", "118-sqft", "119-acre", "120-cubicft", "121-sqmetre", "122-cubicmetre", "999-residual"}
        Me.spr4raw_Sheet1.Columns.Get(1).CellType = ComboBoxCellType3
        Me.spr4raw_Sheet1.Columns.Get(1).Label = "Unit"
        Me.spr4raw_Sheet1.Columns.Get(1).Width = 108.0!
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -10000000.0R
        Me.spr4raw_Sheet1.Columns.Get(2).CellType = NumberCellType15
        Me.spr4raw_Sheet1.Columns.Get(2).Label = "Opening Stock"
        Me.spr4raw_Sheet1.Columns.Get(2).Width = 113.0!
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 1000000000.0R
        NumberCellType16.MinimumValue = 0R
        Me.spr4raw_Sheet1.Columns.Get(3).CellType = NumberCellType16
        Me.spr4raw_Sheet1.Columns.Get(3).Label = "Purchases during the year"
        Me.spr4raw_Sheet1.Columns.Get(3).Width = 100.0!
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 1000000000.0R
        NumberCellType17.MinimumValue = 0R
        Me.spr4raw_Sheet1.Columns.Get(4).CellType = NumberCellType17
        Me.spr4raw_Sheet1.Columns.Get(4).Label = "Consumption during the year"
        Me.spr4raw_Sheet1.Columns.Get(4).Width = 104.0!
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 10000000000.0R
        NumberCellType18.MinimumValue = 0R
        Me.spr4raw_Sheet1.Columns.Get(5).CellType = NumberCellType18
        Me.spr4raw_Sheet1.Columns.Get(5).Label = "Sales during the year"
        Me.spr4raw_Sheet1.Columns.Get(5).Width = 105.0!
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 1000000000.0R
        NumberCellType19.MinimumValue = 0R
        Me.spr4raw_Sheet1.Columns.Get(6).CellType = NumberCellType19
        Me.spr4raw_Sheet1.Columns.Get(6).Label = "Closing Stock"
        Me.spr4raw_Sheet1.Columns.Get(6).Width = 101.0!
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.MaximumValue = 10000000000.0R
        NumberCellType20.MinimumValue = 0R
        Me.spr4raw_Sheet1.Columns.Get(7).CellType = NumberCellType20
        Me.spr4raw_Sheet1.Columns.Get(7).Label = "Yiels of finished products"
        Me.spr4raw_Sheet1.Columns.Get(7).Width = 119.0!
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 100.0R
        NumberCellType21.MinimumValue = 0R
        Me.spr4raw_Sheet1.Columns.Get(8).CellType = NumberCellType21
        Me.spr4raw_Sheet1.Columns.Get(8).Label = "Percentage of yields"
        Me.spr4raw_Sheet1.Columns.Get(8).Width = 90.0!
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 1000000000000.0R
        NumberCellType22.MinimumValue = 0R
        Me.spr4raw_Sheet1.Columns.Get(9).CellType = NumberCellType22
        Me.spr4raw_Sheet1.Columns.Get(9).Label = "Shortage"
        Me.spr4raw_Sheet1.Columns.Get(9).Width = 86.0!
        Me.spr4raw_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.spr4raw_Sheet1.Rows.Get(0).Height = 26.0!
        Me.spr4raw_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(26, 29)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(93, 16)
        Me.Label47.TabIndex = 1
        Me.Label47.Text = "Raw materials"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(7, 13)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(695, 16)
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "4.   In respect of items manufactured full quantitative details of raw materials " &
    "and finished products as indicated below:"
        '
        'TabPage4
        '
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.Label44)
        Me.TabPage4.Controls.Add(Me.Label43)
        Me.TabPage4.Controls.Add(Me.Label41)
        Me.TabPage4.Controls.Add(Me.Label45)
        Me.TabPage4.Controls.Add(Me.spr7)
        Me.TabPage4.Controls.Add(Me.cbo7)
        Me.TabPage4.Controls.Add(Me.txt6b)
        Me.TabPage4.Controls.Add(Me.txt6aiv)
        Me.TabPage4.Controls.Add(Me.txt6aiii)
        Me.TabPage4.Controls.Add(Me.txt6aii)
        Me.TabPage4.Controls.Add(Me.txt6ai)
        Me.TabPage4.Controls.Add(Me.Label42)
        Me.TabPage4.Controls.Add(Me.txt5ii)
        Me.TabPage4.Controls.Add(Me.cbo5i)
        Me.TabPage4.Controls.Add(Me.Label40)
        Me.TabPage4.Controls.Add(Me.Label39)
        Me.TabPage4.Controls.Add(Me.Label38)
        Me.TabPage4.Controls.Add(Me.Label37)
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.TabPage4.Controls.Add(Me.Label35)
        Me.TabPage4.Controls.Add(Me.Label34)
        Me.TabPage4.Controls.Add(Me.Label33)
        Me.TabPage4.Controls.Add(Me.Label32)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1272, 659)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Annexure 5-7"
        '
        'Label44
        '
        Me.Label44.Image = CType(resources.GetObject("Label44.Image"), System.Drawing.Image)
        Me.Label44.Location = New System.Drawing.Point(699, 120)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(23, 13)
        Me.Label44.TabIndex = 254
        '
        'Label43
        '
        Me.Label43.Image = CType(resources.GetObject("Label43.Image"), System.Drawing.Image)
        Me.Label43.Location = New System.Drawing.Point(699, 148)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(23, 13)
        Me.Label43.TabIndex = 253
        '
        'Label41
        '
        Me.Label41.Image = CType(resources.GetObject("Label41.Image"), System.Drawing.Image)
        Me.Label41.Location = New System.Drawing.Point(696, 188)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(23, 13)
        Me.Label41.TabIndex = 252
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(19, 679)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(0, 13)
        Me.Label45.TabIndex = 251
        '
        'spr7
        '
        Me.spr7.About = "3.0.2004.2005"
        Me.spr7.AccessibleDescription = "spr7, Sheet1, Row 0, Column 0, "
        Me.spr7.BackColor = System.Drawing.SystemColors.Control
        Me.spr7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr7.ContextMenuStrip = Me.mnuSpread
        Me.spr7.EditModeReplace = True
        Me.spr7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr7.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr7.Location = New System.Drawing.Point(49, 383)
        Me.spr7.Name = "spr7"
        Me.spr7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr7.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr7_Sheet1})
        Me.spr7.Size = New System.Drawing.Size(759, 131)
        Me.spr7.TabIndex = 250
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr7.TextTipAppearance = TipAppearance4
        Me.spr7.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr7_Sheet1
        '
        Me.spr7_Sheet1.Reset()
        Me.spr7_Sheet1.SheetName = "Sheet1"
        '
        'Column Setup
        '
        Me.spr7_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.spr7_Sheet1.ColumnCount = 3
        Me.spr7_Sheet1.ColumnHeader.RowCount = 2
        Me.spr7_Sheet1.RowCount = 5
        Me.spr7_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "Payment Type"
        Me.spr7_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Amount"
        Me.spr7_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Remarks,if any"
        Me.spr7_Sheet1.ColumnHeader.Rows.Get(0).Height = 2.0!
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Items = New String() {"Bonus", "Commission", "Interest", "Remunartion", "Salary"}
        Me.spr7_Sheet1.Columns.Get(0).CellType = ComboBoxCellType4
        Me.spr7_Sheet1.Columns.Get(0).Label = "Payment Type"
        Me.spr7_Sheet1.Columns.Get(0).Width = 179.0!
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = -10000000.0R
        Me.spr7_Sheet1.Columns.Get(1).CellType = NumberCellType23
        Me.spr7_Sheet1.Columns.Get(1).Label = "Amount"
        Me.spr7_Sheet1.Columns.Get(1).Width = 187.0!
        Me.spr7_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr7_Sheet1.Columns.Get(2).Label = "Remarks,if any"
        Me.spr7_Sheet1.Columns.Get(2).Width = 335.0!
        Me.spr7_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.spr7_Sheet1.RowHeader.Columns.Get(0).Width = 36.0!
        Me.spr7_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'cbo7
        '
        Me.cbo7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo7.FormattingEnabled = True
        Me.cbo7.Items.AddRange(New Object() {"Select", "Yes", "No"})
        Me.cbo7.Location = New System.Drawing.Point(49, 359)
        Me.cbo7.Name = "cbo7"
        Me.cbo7.Size = New System.Drawing.Size(121, 21)
        Me.cbo7.TabIndex = 20
        '
        'txt6b
        '
        Me.txt6b.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt6b.Location = New System.Drawing.Point(49, 295)
        Me.txt6b.Multiline = True
        Me.txt6b.Name = "txt6b"
        Me.txt6b.Size = New System.Drawing.Size(643, 39)
        Me.txt6b.TabIndex = 19
        '
        'txt6aiv
        '
        Me.txt6aiv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt6aiv.Location = New System.Drawing.Point(724, 228)
        Me.txt6aiv.Name = "txt6aiv"
        Me.txt6aiv.Size = New System.Drawing.Size(166, 20)
        Me.txt6aiv.TabIndex = 18
        Me.txt6aiv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt6aiii
        '
        Me.txt6aiii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt6aiii.Location = New System.Drawing.Point(723, 186)
        Me.txt6aiii.Name = "txt6aiii"
        Me.txt6aiii.Size = New System.Drawing.Size(166, 20)
        Me.txt6aiii.TabIndex = 17
        Me.txt6aiii.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt6aii
        '
        Me.txt6aii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt6aii.Location = New System.Drawing.Point(723, 146)
        Me.txt6aii.Name = "txt6aii"
        Me.txt6aii.Size = New System.Drawing.Size(166, 20)
        Me.txt6aii.TabIndex = 16
        Me.txt6aii.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt6ai
        '
        Me.txt6ai.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt6ai.Location = New System.Drawing.Point(723, 118)
        Me.txt6ai.Name = "txt6ai"
        Me.txt6ai.Size = New System.Drawing.Size(166, 20)
        Me.txt6ai.TabIndex = 15
        Me.txt6ai.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.Image = CType(resources.GetObject("Label42.Image"), System.Drawing.Image)
        Me.Label42.Location = New System.Drawing.Point(699, 232)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(23, 13)
        Me.Label42.TabIndex = 12
        '
        'txt5ii
        '
        Me.txt5ii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt5ii.Location = New System.Drawing.Point(246, 43)
        Me.txt5ii.Multiline = True
        Me.txt5ii.Name = "txt5ii"
        Me.txt5ii.Size = New System.Drawing.Size(643, 40)
        Me.txt5ii.TabIndex = 10
        '
        'cbo5i
        '
        Me.cbo5i.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo5i.FormattingEnabled = True
        Me.cbo5i.Items.AddRange(New Object() {"Select", "Yes", "No", "Not applicable"})
        Me.cbo5i.Location = New System.Drawing.Point(771, 15)
        Me.cbo5i.Name = "cbo5i"
        Me.cbo5i.Size = New System.Drawing.Size(121, 21)
        Me.cbo5i.TabIndex = 9
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(19, 340)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(846, 32)
        Me.Label40.TabIndex = 8
        Me.Label40.Text = "7.   Where the assessee is a firm, details of payments by way of interest, salary" &
    ", bonus, commission or remuneration to the partners of the firm"
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(34, 261)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(843, 48)
        Me.Label39.TabIndex = 7
        Me.Label39.Text = "(b)   Whether the expenditure incurred by the assessee in respect of any of the i" &
    "tems referred to in (a) above exceeds the amount admissible under the Income-tax" &
    " Act/Rules? If so,give details."
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(59, 232)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(792, 32)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "(iv)  Entertainment [including the amount of entertainment allowance paid to any " &
    "employee or other person]"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(59, 197)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(91, 16)
        Me.Label37.TabIndex = 5
        Me.Label37.Text = "(iii)  Travelling"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(59, 157)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(391, 16)
        Me.Label36.TabIndex = 4
        Me.Label36.Text = "(ii)  Maintenance of accommodation in the nature of guest house *"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(59, 125)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(111, 16)
        Me.Label35.TabIndex = 3
        Me.Label35.Text = "(i)  Advertisement"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(19, 96)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(412, 16)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = "6.  (a)  Amount of expenditure incurred by the assessee in respect of :"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(34, 43)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(206, 16)
        Me.Label33.TabIndex = 1
        Me.Label33.Text = "(ii) Details of discrepancies, if any"
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(19, 16)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(858, 32)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "5.  (i)  Has the assessee conducted physical verification of raw materials, store" &
    "s and finished products, or the goods dealt in? *"
        '
        'TabPage5
        '
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.Label31)
        Me.TabPage5.Controls.Add(Me.txt9f)
        Me.TabPage5.Controls.Add(Me.txt9e)
        Me.TabPage5.Controls.Add(Me.txt9d)
        Me.TabPage5.Controls.Add(Me.txt9c)
        Me.TabPage5.Controls.Add(Me.spr9b)
        Me.TabPage5.Controls.Add(Me.Label30)
        Me.TabPage5.Controls.Add(Me.Label29)
        Me.TabPage5.Controls.Add(Me.Label28)
        Me.TabPage5.Controls.Add(Me.Label27)
        Me.TabPage5.Controls.Add(Me.Label26)
        Me.TabPage5.Controls.Add(Me.spr9a)
        Me.TabPage5.Controls.Add(Me.Label25)
        Me.TabPage5.Controls.Add(Me.Label24)
        Me.TabPage5.Controls.Add(Me.Label23)
        Me.TabPage5.Controls.Add(Me.spr8ii)
        Me.TabPage5.Controls.Add(Me.cbo8ii)
        Me.TabPage5.Controls.Add(Me.spr8i)
        Me.TabPage5.Controls.Add(Me.cbo8i)
        Me.TabPage5.Controls.Add(Me.cbo8)
        Me.TabPage5.Controls.Add(Me.Label22)
    End Sub

End Class
