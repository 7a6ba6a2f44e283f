Partial Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaxDetail))
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.sprReliefDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Editable = True
        ComboBoxCellType1.Items = New String() {"89", "90", "91"}
        Me.sprReliefDetails_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprReliefDetails_Sheet1.Columns.Get(0).Label = "Section"
        Me.sprReliefDetails_Sheet1.Columns.Get(0).Width = 66.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        NumberCellType1.ShowSeparator = True
        Me.sprReliefDetails_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.sprReliefDetails_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprReliefDetails_Sheet1.Columns.Get(1).Width = 115.0!
        Me.sprReliefDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprReliefDetails_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprReliefDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReliefDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprReliefDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReliefDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprReliefDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbAgriculture
        '
        Me.grbAgriculture.Controls.Add(Me.lnkAgri)
        Me.grbAgriculture.Controls.Add(Me.Label55)
        Me.grbAgriculture.Controls.Add(Me.txtUnabAgriLoss)
        Me.grbAgriculture.Controls.Add(Me.txtAgriReceipts)
        Me.grbAgriculture.Controls.Add(Me.txtAgriExpenses)
        Me.grbAgriculture.Controls.Add(Me.Label14)
        Me.grbAgriculture.Controls.Add(Me.Label15)
        Me.grbAgriculture.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbAgriculture.Location = New System.Drawing.Point(533, 277)
        Me.grbAgriculture.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAgriculture.Name = "grbAgriculture"
        Me.grbAgriculture.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAgriculture.Size = New System.Drawing.Size(112, 42)
        Me.grbAgriculture.TabIndex = 8
        Me.grbAgriculture.TabStop = False
        Me.grbAgriculture.Text = "Agricultural Income Detail"
        Me.grbAgriculture.Visible = False
        '
        'lnkAgri
        '
        Me.lnkAgri.AutoSize = True
        Me.lnkAgri.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkAgri.Location = New System.Drawing.Point(48, 144)
        Me.lnkAgri.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkAgri.Name = "lnkAgri"
        Me.lnkAgri.Size = New System.Drawing.Size(655, 17)
        Me.lnkAgri.TabIndex = 36
        Me.lnkAgri.TabStop = True
        Me.lnkAgri.Text = "If net agricultural income exceeds Rs.5 lakh then click here to fill Agricultural " &
    "land details"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(329, 100)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(187, 20)
        Me.Label55.TabIndex = 35
        Me.Label55.Text = "Less : Agricultural loss "
        '
        'txtUnabAgriLoss
        '
        Me.txtUnabAgriLoss.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUnabAgriLoss.Location = New System.Drawing.Point(520, 100)
        Me.txtUnabAgriLoss.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUnabAgriLoss.Name = "txtUnabAgriLoss"
        Me.txtUnabAgriLoss.Size = New System.Drawing.Size(161, 26)
        Me.txtUnabAgriLoss.TabIndex = 34
        Me.txtUnabAgriLoss.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtUnabAgriLoss, "Less : Unabsorbed agricultural loss ")
        '
        'txtAgriReceipts
        '
        Me.txtAgriReceipts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAgriReceipts.Location = New System.Drawing.Point(520, 38)
        Me.txtAgriReceipts.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAgriReceipts.Name = "txtAgriReceipts"
        Me.txtAgriReceipts.Size = New System.Drawing.Size(161, 26)
        Me.txtAgriReceipts.TabIndex = 32
        Me.txtAgriReceipts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAgriExpenses
        '
        Me.txtAgriExpenses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAgriExpenses.Location = New System.Drawing.Point(520, 69)
        Me.txtAgriExpenses.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAgriExpenses.Name = "txtAgriExpenses"
        Me.txtAgriExpenses.Size = New System.Drawing.Size(161, 26)
        Me.txtAgriExpenses.TabIndex = 33
        Me.txtAgriExpenses.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(329, 43)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(117, 20)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "Gross Receipt"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(329, 71)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(134, 20)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "Less : Expenses"
        '
        'grbRebate
        '
        Me.grbRebate.Controls.Add(Me.sprRebate)
        Me.grbRebate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbRebate.Location = New System.Drawing.Point(837, 260)
        Me.grbRebate.Margin = New System.Windows.Forms.Padding(4)
        Me.grbRebate.Name = "grbRebate"
        Me.grbRebate.Padding = New System.Windows.Forms.Padding(4)
        Me.grbRebate.Size = New System.Drawing.Size(56, 37)
        Me.grbRebate.TabIndex = 87
        Me.grbRebate.TabStop = False
        Me.grbRebate.Text = "Rebate Details"
        Me.grbRebate.Visible = False
        '
        'sprRebate
        '
        Me.sprRebate.About = "3.0.2004.2005"
        Me.sprRebate.AccessibleDescription = "sprRebate, Sheet1, Row 0, Column 0, "
        Me.sprRebate.BackColor = System.Drawing.Color.Transparent
        Me.sprRebate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprRebate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRebate.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprRebate.Location = New System.Drawing.Point(8, 25)
        Me.sprRebate.Margin = New System.Windows.Forms.Padding(4)
        Me.sprRebate.Name = "sprRebate"
        Me.sprRebate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprRebate.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRebate_Sheet1})
        Me.sprRebate.Size = New System.Drawing.Size(314, 82)
        Me.sprRebate.TabIndex = 5
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprRebate.TextTipAppearance = TipAppearance1
        Me.sprRebate.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprRebate.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprRebate_Sheet1
        '
        Me.sprRebate_Sheet1.Reset()
        Me.sprRebate_Sheet1.SheetName = "Sheet1"
        Me.sprRebate_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprRebate_Sheet1.ColumnCount = 2
        Me.sprRebate_Sheet1.RowCount = 2
        Me.sprRebate_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Section"
        Me.sprRebate_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprRebate_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRebate_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprRebate_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Editable = True
        ComboBoxCellType2.Items = New String() {"87A", "86"}
        Me.sprRebate_Sheet1.Columns.Get(0).CellType = ComboBoxCellType2
        Me.sprRebate_Sheet1.Columns.Get(0).Label = "Section"
        Me.sprRebate_Sheet1.Columns.Get(0).Width = 66.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.ShowSeparator = True
        Me.sprRebate_Sheet1.Columns.Get(1).CellType = NumberCellType2
        Me.sprRebate_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprRebate_Sheet1.Columns.Get(1).Width = 115.0!
        Me.sprRebate_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprRebate_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprRebate_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRebate_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprRebate_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRebate_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprRebate_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbInterest
        '
        Me.grbInterest.Controls.Add(Me.ChkBasicLimit)
        Me.grbInterest.Controls.Add(Me.chk234I)
        Me.grbInterest.Controls.Add(Me.txt234IUser)
        Me.grbInterest.Controls.Add(Me.txt234I)
        Me.grbInterest.Controls.Add(Me.Label57)
        Me.grbInterest.Controls.Add(Me.LinkLabel4)
        Me.grbInterest.Controls.Add(Me.lnk234F)
        Me.grbInterest.Controls.Add(Me.chk234F)
        Me.grbInterest.Controls.Add(Me.txt234FUser)
        Me.grbInterest.Controls.Add(Me.txt234F)
        Me.grbInterest.Controls.Add(Me.Label56)
        Me.grbInterest.Controls.Add(Me.Label23)
        Me.grbInterest.Controls.Add(Me.chk234C)
        Me.grbInterest.Controls.Add(Me.chk234B)
        Me.grbInterest.Controls.Add(Me.chk234A)
        Me.grbInterest.Controls.Add(Me.btn234A)
        Me.grbInterest.Controls.Add(Me.btn234B)
        Me.grbInterest.Controls.Add(Me.btn234C)
        Me.grbInterest.Controls.Add(Me.txt234CUser)
        Me.grbInterest.Controls.Add(Me.txt234BUser)
        Me.grbInterest.Controls.Add(Me.txt234AUser)
        Me.grbInterest.Controls.Add(Me.txt234C)
        Me.grbInterest.Controls.Add(Me.txt234B)
        Me.grbInterest.Controls.Add(Me.txt234A)
        Me.grbInterest.Controls.Add(Me.Label20)
        Me.grbInterest.Controls.Add(Me.Label19)
        Me.grbInterest.Controls.Add(Me.Label18)
        Me.grbInterest.Location = New System.Drawing.Point(527, 555)
        Me.grbInterest.Margin = New System.Windows.Forms.Padding(4)
        Me.grbInterest.Name = "grbInterest"
        Me.grbInterest.Padding = New System.Windows.Forms.Padding(4)
        Me.grbInterest.Size = New System.Drawing.Size(368, 218)
        Me.grbInterest.TabIndex = 61
        Me.grbInterest.TabStop = False
        Me.grbInterest.Text = "Interest u/s"
        Me.grbInterest.Visible = False
        '
        'chk234I
        '
        Me.chk234I.AutoSize = True
        Me.chk234I.Location = New System.Drawing.Point(69, 163)
        Me.chk234I.Margin = New System.Windows.Forms.Padding(4)
        Me.chk234I.Name = "chk234I"
        Me.chk234I.Size = New System.Drawing.Size(18, 17)
        Me.chk234I.TabIndex = 118
        Me.chk234I.UseVisualStyleBackColor = True
        Me.chk234I.Visible = False
        '
        'txt234IUser
        '
        Me.txt234IUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt234IUser.Enabled = False
        Me.txt234IUser.Location = New System.Drawing.Point(93, 160)
        Me.txt234IUser.Margin = New System.Windows.Forms.Padding(4)
        Me.txt234IUser.Name = "txt234IUser"
        Me.txt234IUser.Size = New System.Drawing.Size(102, 22)
        Me.txt234IUser.TabIndex = 117
        Me.txt234IUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt234IUser.Visible = False
        '
        'txt234I
        '
        Me.txt234I.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt234I.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt234I.Location = New System.Drawing.Point(204, 160)
        Me.txt234I.Margin = New System.Windows.Forms.Padding(4)
        Me.txt234I.Name = "txt234I"
        Me.txt234I.ReadOnly = True
        Me.txt234I.Size = New System.Drawing.Size(102, 24)
        Me.txt234I.TabIndex = 116
        Me.txt234I.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txt234I, resources.GetString("txt234I.ToolTip"))
        Me.txt234I.Visible = False
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(8, 161)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(46, 20)
        Me.Label57.TabIndex = 115
        Me.Label57.Text = "234-I"
        Me.Label57.Visible = False
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel4.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel4.Location = New System.Drawing.Point(221, 20)
        Me.LinkLabel4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(35, 17)
        Me.LinkLabel4.TabIndex = 114
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Info"
        Me.ToolTip1.SetToolTip(Me.LinkLabel4, "Click here for more info about int.234A,234B and 234C")
        '
        'lnk234F
        '
        Me.lnk234F.AutoSize = True
        Me.lnk234F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnk234F.Location = New System.Drawing.Point(313, 139)
        Me.lnk234F.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnk234F.Name = "lnk234F"
        Me.lnk234F.Size = New System.Drawing.Size(44, 17)
        Me.lnk234F.TabIndex = 113
        Me.lnk234F.TabStop = True
        Me.lnk234F.Text = "234F"
        '
        'chk234F
        '
        Me.chk234F.AutoSize = True
        Me.chk234F.Location = New System.Drawing.Point(69, 135)
        Me.chk234F.Margin = New System.Windows.Forms.Padding(4)
        Me.chk234F.Name = "chk234F"
        Me.chk234F.Size = New System.Drawing.Size(18, 17)
        Me.chk234F.TabIndex = 112
        Me.chk234F.UseVisualStyleBackColor = True
        Me.chk234F.Visible = False
        '
        'txt234FUser
        '
        Me.txt234FUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt234FUser.Enabled = False
        Me.txt234FUser.Location = New System.Drawing.Point(93, 132)
        Me.txt234FUser.Margin = New System.Windows.Forms.Padding(4)
        Me.txt234FUser.Name = "txt234FUser"
        Me.txt234FUser.Size = New System.Drawing.Size(102, 22)
        Me.txt234FUser.TabIndex = 110
        Me.txt234FUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt234FUser.Visible = False
        '
        'txt234F
        '
        Me.txt234F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt234F.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt234F.Location = New System.Drawing.Point(204, 132)
        Me.txt234F.Margin = New System.Windows.Forms.Padding(4)
        Me.txt234F.Name = "txt234F"
        Me.txt234F.ReadOnly = True
        Me.txt234F.Size = New System.Drawing.Size(102, 24)
        Me.txt234F.TabIndex = 109
        Me.txt234F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt234F.Visible = False
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(8, 133)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(46, 20)
        Me.Label56.TabIndex = 108
        Me.Label56.Text = "234F"
        Me.Label56.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(19, 21)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(175, 17)
        Me.Label23.TabIndex = 107
        Me.Label23.Text = "Check for User Calculation"
        '
        'chk234C
        '
        Me.chk234C.AutoSize = True
        Me.chk234C.Location = New System.Drawing.Point(69, 106)
        Me.chk234C.Margin = New System.Windows.Forms.Padding(4)
        Me.chk234C.Name = "chk234C"
        Me.chk234C.Size = New System.Drawing.Size(18, 17)
        Me.chk234C.TabIndex = 106
        Me.chk234C.UseVisualStyleBackColor = True
        '
        'chk234B
        '
        Me.chk234B.AutoSize = True
        Me.chk234B.Location = New System.Drawing.Point(69, 75)
        Me.chk234B.Margin = New System.Windows.Forms.Padding(4)
        Me.chk234B.Name = "chk234B"
        Me.chk234B.Size = New System.Drawing.Size(18, 17)
        Me.chk234B.TabIndex = 105
        Me.chk234B.UseVisualStyleBackColor = True
        '
        'chk234A
        '
        Me.chk234A.AutoSize = True
        Me.chk234A.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.chk234A.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chk234A.Location = New System.Drawing.Point(69, 47)
        Me.chk234A.Margin = New System.Windows.Forms.Padding(4)
        Me.chk234A.Name = "chk234A"
        Me.chk234A.Size = New System.Drawing.Size(18, 17)
        Me.chk234A.TabIndex = 104
        Me.chk234A.UseVisualStyleBackColor = True
        '
        'btn234A
        '
        Me.btn234A.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn234A.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn234A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn234A.Location = New System.Drawing.Point(311, 42)
        Me.btn234A.Margin = New System.Windows.Forms.Padding(4)
        Me.btn234A.Name = "btn234A"
        Me.btn234A.Size = New System.Drawing.Size(44, 27)
        Me.btn234A.TabIndex = 103
        Me.btn234A.Text = ">>"
        Me.btn234A.UseVisualStyleBackColor = True
        '
        'btn234B
        '
        Me.btn234B.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn234B.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn234B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn234B.Location = New System.Drawing.Point(311, 71)
        Me.btn234B.Margin = New System.Windows.Forms.Padding(4)
        Me.btn234B.Name = "btn234B"
        Me.btn234B.Size = New System.Drawing.Size(44, 27)
        Me.btn234B.TabIndex = 102
        Me.btn234B.Text = ">>"
        Me.btn234B.UseVisualStyleBackColor = True
        '
        'btn234C
        '
        Me.btn234C.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn234C.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn234C.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn234C.Location = New System.Drawing.Point(311, 102)
        Me.btn234C.Margin = New System.Windows.Forms.Padding(4)
        Me.btn234C.Name = "btn234C"
        Me.btn234C.Size = New System.Drawing.Size(44, 27)
        Me.btn234C.TabIndex = 101
        Me.btn234C.Text = ">>"
        Me.btn234C.UseVisualStyleBackColor = True
        '
        'txt234CUser
        '
        Me.txt234CUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt234CUser.Enabled = False
        Me.txt234CUser.Location = New System.Drawing.Point(93, 102)
        Me.txt234CUser.Margin = New System.Windows.Forms.Padding(4)
        Me.txt234CUser.Name = "txt234CUser"
        Me.txt234CUser.Size = New System.Drawing.Size(102, 22)
        Me.txt234CUser.TabIndex = 100
        Me.txt234CUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt234BUser
        '
        Me.txt234BUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt234BUser.Enabled = False
        Me.txt234BUser.Location = New System.Drawing.Point(93, 72)
        Me.txt234BUser.Margin = New System.Windows.Forms.Padding(4)
        Me.txt234BUser.Name = "txt234BUser"
        Me.txt234BUser.Size = New System.Drawing.Size(102, 22)
        Me.txt234BUser.TabIndex = 99
        Me.txt234BUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt234AUser
        '
        Me.txt234AUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt234AUser.Enabled = False
        Me.txt234AUser.Location = New System.Drawing.Point(93, 43)
        Me.txt234AUser.Margin = New System.Windows.Forms.Padding(4)
        Me.txt234AUser.Name = "txt234AUser"
        Me.txt234AUser.Size = New System.Drawing.Size(102, 22)
        Me.txt234AUser.TabIndex = 98
        Me.txt234AUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt234C
        '
        Me.txt234C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt234C.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt234C.Location = New System.Drawing.Point(204, 102)
        Me.txt234C.Margin = New System.Windows.Forms.Padding(4)
        Me.txt234C.Name = "txt234C"
        Me.txt234C.ReadOnly = True
        Me.txt234C.Size = New System.Drawing.Size(102, 24)
        Me.txt234C.TabIndex = 78
        Me.txt234C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt234B
        '
        Me.txt234B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt234B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt234B.Location = New System.Drawing.Point(204, 71)
        Me.txt234B.Margin = New System.Windows.Forms.Padding(4)
        Me.txt234B.Name = "txt234B"
        Me.txt234B.ReadOnly = True
        Me.txt234B.Size = New System.Drawing.Size(102, 24)
        Me.txt234B.TabIndex = 77
        Me.txt234B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt234A
        '
        Me.txt234A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt234A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt234A.Location = New System.Drawing.Point(204, 43)
        Me.txt234A.Margin = New System.Windows.Forms.Padding(4)
        Me.txt234A.Name = "txt234A"
        Me.txt234A.ReadOnly = True
        Me.txt234A.Size = New System.Drawing.Size(102, 24)
        Me.txt234A.TabIndex = 76
        Me.txt234A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 103)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(48, 20)
        Me.Label20.TabIndex = 64
        Me.Label20.Text = "234C"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 75)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(48, 20)
        Me.Label19.TabIndex = 63
        Me.Label19.Text = "234B"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 48)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(47, 20)
        Me.Label18.TabIndex = 62
        Me.Label18.Text = "234A"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label54)
        Me.GroupBox1.Controls.Add(Me.txtSpecifiedBuss)
        Me.GroupBox1.Controls.Add(Me.txtTotalLossSetOff)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.txtAllowableDeduction)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.txtSTCGNormal)
        Me.GroupBox1.Controls.Add(Me.txtSTCG30)
        Me.GroupBox1.Controls.Add(Me.txtDedcution)
        Me.GroupBox1.Controls.Add(Me.txtClubbingIncome)
        Me.GroupBox1.Controls.Add(Me.txtRaceHorsesProfit)
        Me.GroupBox1.Controls.Add(Me.txtCasualIncome)
        Me.GroupBox1.Controls.Add(Me.txtSpeculationProfit)
        Me.GroupBox1.Controls.Add(Me.txtOthIncome)
        Me.GroupBox1.Controls.Add(Me.txtSTCG111A)
        Me.GroupBox1.Controls.Add(Me.txtBussIncome)
        Me.GroupBox1.Controls.Add(Me.txtHPIncome)
        Me.GroupBox1.Controls.Add(Me.txtSalIncome)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(527, 6)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(727, 246)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Income Details (Before Set Off)"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(12, 129)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(153, 20)
        Me.Label54.TabIndex = 46
        Me.Label54.Text = "Specified Business"
        '
        'txtSpecifiedBuss
        '
        Me.txtSpecifiedBuss.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSpecifiedBuss.Location = New System.Drawing.Point(192, 129)
        Me.txtSpecifiedBuss.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSpecifiedBuss.Name = "txtSpecifiedBuss"
        Me.txtSpecifiedBuss.ReadOnly = True
        Me.txtSpecifiedBuss.Size = New System.Drawing.Size(161, 24)
        Me.txtSpecifiedBuss.TabIndex = 45
        Me.txtSpecifiedBuss.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalLossSetOff
        '
        Me.txtTotalLossSetOff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalLossSetOff.Location = New System.Drawing.Point(552, 185)
        Me.txtTotalLossSetOff.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalLossSetOff.Name = "txtTotalLossSetOff"
        Me.txtTotalLossSetOff.ReadOnly = True
        Me.txtTotalLossSetOff.Size = New System.Drawing.Size(161, 24)
        Me.txtTotalLossSetOff.TabIndex = 44
        Me.txtTotalLossSetOff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(369, 187)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(117, 20)
        Me.Label37.TabIndex = 43
        Me.Label37.Text = "Losses SetOff"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(369, 160)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(161, 20)
        Me.Label27.TabIndex = 42
        Me.Label27.Text = "Allowable Deduction"
        '
        'txtAllowableDeduction
        '
        Me.txtAllowableDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAllowableDeduction.Location = New System.Drawing.Point(552, 158)
        Me.txtAllowableDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAllowableDeduction.Name = "txtAllowableDeduction"
        Me.txtAllowableDeduction.ReadOnly = True
        Me.txtAllowableDeduction.Size = New System.Drawing.Size(161, 24)
        Me.txtAllowableDeduction.TabIndex = 41
        Me.txtAllowableDeduction.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(12, 210)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(136, 20)
        Me.Label26.TabIndex = 40
        Me.Label26.Text = "STCG @ Normal"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(12, 183)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(155, 20)
        Me.Label25.TabIndex = 39
        Me.Label25.Text = "VDA/STCG @30 %"
        '
        'txtSTCGNormal
        '
        Me.txtSTCGNormal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSTCGNormal.Location = New System.Drawing.Point(192, 210)
        Me.txtSTCGNormal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSTCGNormal.Name = "txtSTCGNormal"
        Me.txtSTCGNormal.ReadOnly = True
        Me.txtSTCGNormal.Size = New System.Drawing.Size(161, 24)
        Me.txtSTCGNormal.TabIndex = 38
        Me.txtSTCGNormal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSTCG30
        '
        Me.txtSTCG30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSTCG30.Location = New System.Drawing.Point(192, 183)
        Me.txtSTCG30.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSTCG30.Name = "txtSTCG30"
        Me.txtSTCG30.ReadOnly = True
        Me.txtSTCG30.Size = New System.Drawing.Size(161, 24)
        Me.txtSTCG30.TabIndex = 37
        Me.txtSTCG30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDedcution
        '
        Me.txtDedcution.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDedcution.Location = New System.Drawing.Point(552, 130)
        Me.txtDedcution.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDedcution.Name = "txtDedcution"
        Me.txtDedcution.ReadOnly = True
        Me.txtDedcution.Size = New System.Drawing.Size(161, 24)
        Me.txtDedcution.TabIndex = 36
        Me.txtDedcution.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtClubbingIncome
        '
        Me.txtClubbingIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtClubbingIncome.Location = New System.Drawing.Point(552, 76)
        Me.txtClubbingIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClubbingIncome.Name = "txtClubbingIncome"
        Me.txtClubbingIncome.ReadOnly = True
        Me.txtClubbingIncome.Size = New System.Drawing.Size(161, 24)
        Me.txtClubbingIncome.TabIndex = 35
        Me.txtClubbingIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRaceHorsesProfit
        '
        Me.txtRaceHorsesProfit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRaceHorsesProfit.Location = New System.Drawing.Point(552, 49)
        Me.txtRaceHorsesProfit.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRaceHorsesProfit.Name = "txtRaceHorsesProfit"
        Me.txtRaceHorsesProfit.ReadOnly = True
        Me.txtRaceHorsesProfit.Size = New System.Drawing.Size(161, 24)
        Me.txtRaceHorsesProfit.TabIndex = 34
        Me.txtRaceHorsesProfit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCasualIncome
        '
        Me.txtCasualIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCasualIncome.Location = New System.Drawing.Point(552, 22)
        Me.txtCasualIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCasualIncome.Name = "txtCasualIncome"
        Me.txtCasualIncome.ReadOnly = True
        Me.txtCasualIncome.Size = New System.Drawing.Size(161, 24)
        Me.txtCasualIncome.TabIndex = 33
        Me.txtCasualIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSpeculationProfit
        '
        Me.txtSpeculationProfit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSpeculationProfit.Location = New System.Drawing.Point(192, 102)
        Me.txtSpeculationProfit.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSpeculationProfit.Name = "txtSpeculationProfit"
        Me.txtSpeculationProfit.ReadOnly = True
        Me.txtSpeculationProfit.Size = New System.Drawing.Size(161, 24)
        Me.txtSpeculationProfit.TabIndex = 32
        Me.txtSpeculationProfit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOthIncome
        '
        Me.txtOthIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOthIncome.Location = New System.Drawing.Point(552, 103)
        Me.txtOthIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOthIncome.Name = "txtOthIncome"
        Me.txtOthIncome.ReadOnly = True
        Me.txtOthIncome.Size = New System.Drawing.Size(161, 24)
        Me.txtOthIncome.TabIndex = 31
        Me.txtOthIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSTCG111A
        '
        Me.txtSTCG111A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSTCG111A.Location = New System.Drawing.Point(192, 156)
        Me.txtSTCG111A.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSTCG111A.Name = "txtSTCG111A"
        Me.txtSTCG111A.ReadOnly = True
        Me.txtSTCG111A.Size = New System.Drawing.Size(161, 24)
        Me.txtSTCG111A.TabIndex = 30
        Me.txtSTCG111A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBussIncome
        '
        Me.txtBussIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBussIncome.Location = New System.Drawing.Point(192, 75)
        Me.txtBussIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBussIncome.Name = "txtBussIncome"
        Me.txtBussIncome.ReadOnly = True
        Me.txtBussIncome.Size = New System.Drawing.Size(161, 24)
        Me.txtBussIncome.TabIndex = 29
        Me.txtBussIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHPIncome
        '
        Me.txtHPIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHPIncome.Location = New System.Drawing.Point(192, 48)
        Me.txtHPIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHPIncome.Name = "txtHPIncome"
        Me.txtHPIncome.ReadOnly = True
        Me.txtHPIncome.Size = New System.Drawing.Size(161, 24)
        Me.txtHPIncome.TabIndex = 28
        Me.txtHPIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalIncome
        '
        Me.txtSalIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalIncome.Location = New System.Drawing.Point(192, 21)
        Me.txtSalIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSalIncome.Name = "txtSalIncome"
        Me.txtSalIncome.ReadOnly = True
        Me.txtSalIncome.Size = New System.Drawing.Size(161, 24)
        Me.txtSalIncome.TabIndex = 27
        Me.txtSalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(369, 133)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 20)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Deduction"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(369, 79)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(133, 20)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Clubbing Income"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(369, 52)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(169, 20)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Owning Race Horses"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(369, 25)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 20)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Casual Income"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 102)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(171, 20)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Speculation Business"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(369, 106)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(109, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Other Source"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 156)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(175, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "STCG111A(20%,15%)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(174, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Business / Profession"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "House Property"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 21)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Salary"
        '
        'lblRemark
        '
        Me.lblRemark.BackColor = System.Drawing.Color.Transparent
        Me.lblRemark.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark.ForeColor = System.Drawing.Color.Maroon
        Me.lblRemark.Location = New System.Drawing.Point(932, 367)
        Me.lblRemark.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRemark.Name = "lblRemark"
        Me.lblRemark.Size = New System.Drawing.Size(79, 43)
        Me.lblRemark.TabIndex = 427
        Me.lblRemark.Text = "Return Form are selected as per the best possible criterion of the Income details" &
    " entered. Users are free to select the Return Form as per their requirement and " &
    "satisfaction from the dropdown list."
        '
        'grb234BDetails
        '
        Me.grb234BDetails.Controls.Add(Me.spr234BDetails)
        Me.grb234BDetails.Location = New System.Drawing.Point(944, 268)
        Me.grb234BDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.grb234BDetails.Name = "grb234BDetails"
        Me.grb234BDetails.Padding = New System.Windows.Forms.Padding(4)
        Me.grb234BDetails.Size = New System.Drawing.Size(57, 54)
        Me.grb234BDetails.TabIndex = 91
        Me.grb234BDetails.TabStop = False
        Me.grb234BDetails.Text = "234B Calculation Details"
        Me.grb234BDetails.Visible = False
        '
        'spr234BDetails
        '
        Me.spr234BDetails.About = "3.0.2004.2005"
        Me.spr234BDetails.AccessibleDescription = "spr234BDetails, Sheet1, Row 0, Column 0, "
        Me.spr234BDetails.BackColor = System.Drawing.Color.Transparent
        Me.spr234BDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr234BDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr234BDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr234BDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr234BDetails.Location = New System.Drawing.Point(4, 19)
        Me.spr234BDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.spr234BDetails.Name = "spr234BDetails"
        Me.spr234BDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr234BDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr234BDetails_Sheet1})
        Me.spr234BDetails.Size = New System.Drawing.Size(49, 31)
        Me.spr234BDetails.TabIndex = 6
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr234BDetails.TextTipAppearance = TipAppearance2
        Me.spr234BDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr234BDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr234BDetails_Sheet1
        '
        Me.spr234BDetails_Sheet1.Reset()
        Me.spr234BDetails_Sheet1.SheetName = "Sheet1"
        Me.spr234BDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr234BDetails_Sheet1.ColumnCount = 11
        Me.spr234BDetails_Sheet1.ColumnHeader.RowCount = 2
        Me.spr234BDetails_Sheet1.RowCount = 3
        Me.spr234BDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Month"
        Me.spr234BDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Year"
        Me.spr234BDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Balance Tax Payable"
        Me.spr234BDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Interest 234B"
        Me.spr234BDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Interest (234A+234C)"
        Me.spr234BDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Balance Total Interest (D+E)"
        Me.spr234BDetails_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "SA Tax Paid"
        Me.spr234BDetails_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Adjusted Interest"
        Me.spr234BDetails_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Adjusted Principal"
        Me.spr234BDetails_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "c/f Principal (C-I>0)"
        Me.spr234BDetails_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Total Interest (F-H>0)"
        Me.spr234BDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr234BDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr234BDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.spr234BDetails_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.spr234BDetails_Sheet1.Columns.Get(0).Locked = True
        Me.spr234BDetails_Sheet1.Columns.Get(0).Width = 51.0!
        Me.spr234BDetails_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.spr234BDetails_Sheet1.Columns.Get(1).Locked = True
        Me.spr234BDetails_Sheet1.Columns.Get(1).Width = 56.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        NumberCellType3.ShowSeparator = True
        Me.spr234BDetails_Sheet1.Columns.Get(2).CellType = NumberCellType3
        Me.spr234BDetails_Sheet1.Columns.Get(2).Locked = True
        Me.spr234BDetails_Sheet1.Columns.Get(2).Width = 112.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.ShowSeparator = True
        Me.spr234BDetails_Sheet1.Columns.Get(3).CellType = NumberCellType4
        Me.spr234BDetails_Sheet1.Columns.Get(3).Locked = True
        Me.spr234BDetails_Sheet1.Columns.Get(3).Width = 89.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        NumberCellType5.ShowSeparator = True
        Me.spr234BDetails_Sheet1.Columns.Get(4).CellType = NumberCellType5
        Me.spr234BDetails_Sheet1.Columns.Get(4).Locked = True
        Me.spr234BDetails_Sheet1.Columns.Get(4).Width = 98.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        NumberCellType6.ShowSeparator = True
        Me.spr234BDetails_Sheet1.Columns.Get(5).CellType = NumberCellType6
        Me.spr234BDetails_Sheet1.Columns.Get(5).Locked = True
        Me.spr234BDetails_Sheet1.Columns.Get(5).Width = 107.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        NumberCellType7.ShowSeparator = True
        Me.spr234BDetails_Sheet1.Columns.Get(6).CellType = NumberCellType7
        Me.spr234BDetails_Sheet1.Columns.Get(6).Locked = True
        Me.spr234BDetails_Sheet1.Columns.Get(6).Width = 97.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        NumberCellType8.ShowSeparator = True
        Me.spr234BDetails_Sheet1.Columns.Get(7).CellType = NumberCellType8
        Me.spr234BDetails_Sheet1.Columns.Get(7).Locked = True
        Me.spr234BDetails_Sheet1.Columns.Get(7).Width = 107.0!
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999999.0R
        NumberCellType9.ShowSeparator = True
        Me.spr234BDetails_Sheet1.Columns.Get(8).CellType = NumberCellType9
        Me.spr234BDetails_Sheet1.Columns.Get(8).Locked = True
        Me.spr234BDetails_Sheet1.Columns.Get(8).Width = 102.0!
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -99999999999999.0R
        NumberCellType10.ShowSeparator = True
        Me.spr234BDetails_Sheet1.Columns.Get(9).CellType = NumberCellType10
        Me.spr234BDetails_Sheet1.Columns.Get(9).Locked = True
        Me.spr234BDetails_Sheet1.Columns.Get(9).Width = 86.0!
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -99999999999999.0R
        NumberCellType11.ShowSeparator = True
        Me.spr234BDetails_Sheet1.Columns.Get(10).CellType = NumberCellType11
        Me.spr234BDetails_Sheet1.Columns.Get(10).Locked = True
        Me.spr234BDetails_Sheet1.Columns.Get(10).Width = 113.0!
        Me.spr234BDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.spr234BDetails_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.spr234BDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr234BDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr234BDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr234BDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr234BDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbTaxCredit115JAA
        '
        Me.grbTaxCredit115JAA.Controls.Add(Me.txtAOPTrustTotalAdjustment)
        Me.grbTaxCredit115JAA.Controls.Add(Me.btnUtilisationFund)
        Me.grbTaxCredit115JAA.Controls.Add(Me.chkAOPMaxMarginalRate)
        Me.grbTaxCredit115JAA.Controls.Add(Me.txtMaxMarginalIncome)
        Me.grbTaxCredit115JAA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grbTaxCredit115JAA.Location = New System.Drawing.Point(9, 777)
        Me.grbTaxCredit115JAA.Margin = New System.Windows.Forms.Padding(4)
        Me.grbTaxCredit115JAA.Name = "grbTaxCredit115JAA"
        Me.grbTaxCredit115JAA.Padding = New System.Windows.Forms.Padding(4)
        Me.grbTaxCredit115JAA.Size = New System.Drawing.Size(513, 82)
    End Sub
End Class
