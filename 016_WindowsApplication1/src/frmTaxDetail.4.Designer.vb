Partial Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaxDetail))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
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
        Me.txt234BUser.Location = New System.Drawing.Point(93, 71)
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
        Me.Label4.Size = New System.Drawing.Size(115, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "STCG @15 %"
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
        Me.lblRemark.Text = "Return Form are selected as per the best possible criterion of the Income details " & _
    "entered. Users are free to select the Return Form as per their requirement and s" & _
    "atisfaction from the dropdown list."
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
        Me.spr234BDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.spr234BDetails.Location = New System.Drawing.Point(4, 19)
        Me.spr234BDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.spr234BDetails.Name = "spr234BDetails"
        Me.spr234BDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr234BDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr234BDetails_Sheet1})
        Me.spr234BDetails.Size = New System.Drawing.Size(49, 31)
        Me.spr234BDetails.TabIndex = 6
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr234BDetails.TextTipAppearance = TipAppearance1
        Me.spr234BDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr234BDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr234BDetails_Sheet1
        '
        Me.spr234BDetails_Sheet1.Reset()
        Me.spr234BDetails_Sheet1.SheetName = "Sheet1"
        Me.spr234BDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'spr234BDetails_Sheet1.ColumnCount
        '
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
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        NumberCellType1.ShowSeparator = True
        Me.spr234BDetails_Sheet1.Columns.Get(2).CellType = NumberCellType1
        Me.spr234BDetails_Sheet1.Columns.Get(2).Locked = True
        Me.spr234BDetails_Sheet1.Columns.Get(2).Width = 112.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.ShowSeparator = True
        Me.spr234BDetails_Sheet1.Columns.Get(3).CellType = NumberCellType2
        Me.spr234BDetails_Sheet1.Columns.Get(3).Locked = True
        Me.spr234BDetails_Sheet1.Columns.Get(3).Width = 89.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        NumberCellType3.ShowSeparator = True
        Me.spr234BDetails_Sheet1.Columns.Get(4).CellType = NumberCellType3
        Me.spr234BDetails_Sheet1.Columns.Get(4).Locked = True
        Me.spr234BDetails_Sheet1.Columns.Get(4).Width = 98.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.ShowSeparator = True
        Me.spr234BDetails_Sheet1.Columns.Get(5).CellType = NumberCellType4
        Me.spr234BDetails_Sheet1.Columns.Get(5).Locked = True
        Me.spr234BDetails_Sheet1.Columns.Get(5).Width = 107.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        NumberCellType5.ShowSeparator = True
        Me.spr234BDetails_Sheet1.Columns.Get(6).CellType = NumberCellType5
        Me.spr234BDetails_Sheet1.Columns.Get(6).Locked = True
        Me.spr234BDetails_Sheet1.Columns.Get(6).Width = 97.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        NumberCellType6.ShowSeparator = True
        Me.spr234BDetails_Sheet1.Columns.Get(7).CellType = NumberCellType6
        Me.spr234BDetails_Sheet1.Columns.Get(7).Locked = True
        Me.spr234BDetails_Sheet1.Columns.Get(7).Width = 107.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        NumberCellType7.ShowSeparator = True
        Me.spr234BDetails_Sheet1.Columns.Get(8).CellType = NumberCellType7
        Me.spr234BDetails_Sheet1.Columns.Get(8).Locked = True
        Me.spr234BDetails_Sheet1.Columns.Get(8).Width = 102.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        NumberCellType8.ShowSeparator = True
        Me.spr234BDetails_Sheet1.Columns.Get(9).CellType = NumberCellType8
        Me.spr234BDetails_Sheet1.Columns.Get(9).Locked = True
        Me.spr234BDetails_Sheet1.Columns.Get(9).Width = 86.0!
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999999.0R
        NumberCellType9.ShowSeparator = True
        Me.spr234BDetails_Sheet1.Columns.Get(10).CellType = NumberCellType9
        Me.spr234BDetails_Sheet1.Columns.Get(10).Locked = True
        Me.spr234BDetails_Sheet1.Columns.Get(10).Width = 113.0!
        Me.spr234BDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.spr234BDetails_Sheet1.RowHeader.Columns.Default.Resizable = True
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
        Me.grbTaxCredit115JAA.TabIndex = 12
        Me.grbTaxCredit115JAA.TabStop = False
        Me.grbTaxCredit115JAA.Text = "AOP (Trust)"
        Me.grbTaxCredit115JAA.Visible = False
        '
        'txtAOPTrustTotalAdjustment
        '
        Me.txtAOPTrustTotalAdjustment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAOPTrustTotalAdjustment.Location = New System.Drawing.Point(375, 49)
        Me.txtAOPTrustTotalAdjustment.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAOPTrustTotalAdjustment.Name = "txtAOPTrustTotalAdjustment"
        Me.txtAOPTrustTotalAdjustment.Size = New System.Drawing.Size(118, 24)
        Me.txtAOPTrustTotalAdjustment.TabIndex = 98
        Me.txtAOPTrustTotalAdjustment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnUtilisationFund
        '
        Me.btnUtilisationFund.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUtilisationFund.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUtilisationFund.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUtilisationFund.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUtilisationFund.Location = New System.Drawing.Point(8, 46)
        Me.btnUtilisationFund.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUtilisationFund.Name = "btnUtilisationFund"
        Me.btnUtilisationFund.Size = New System.Drawing.Size(152, 30)
        Me.btnUtilisationFund.TabIndex = 97
        Me.btnUtilisationFund.Text = "Trust Details"
        Me.btnUtilisationFund.UseVisualStyleBackColor = True
        '
        'chkAOPMaxMarginalRate
        '
        Me.chkAOPMaxMarginalRate.AutoSize = True
        Me.chkAOPMaxMarginalRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkAOPMaxMarginalRate.Location = New System.Drawing.Point(9, 21)
        Me.chkAOPMaxMarginalRate.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAOPMaxMarginalRate.Name = "chkAOPMaxMarginalRate"
        Me.chkAOPMaxMarginalRate.Size = New System.Drawing.Size(328, 24)
        Me.chkAOPMaxMarginalRate.TabIndex = 96
        Me.chkAOPMaxMarginalRate.Text = "Taxable at Max. Marginal Rate (Income)"
        Me.chkAOPMaxMarginalRate.UseVisualStyleBackColor = True
        '
        'txtMaxMarginalIncome
        '
        Me.txtMaxMarginalIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaxMarginalIncome.Location = New System.Drawing.Point(375, 20)
        Me.txtMaxMarginalIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMaxMarginalIncome.Name = "txtMaxMarginalIncome"
        Me.txtMaxMarginalIncome.Size = New System.Drawing.Size(118, 24)
        Me.txtMaxMarginalIncome.TabIndex = 32
        Me.txtMaxMarginalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.picNewRegime)
        Me.GroupBox2.Controls.Add(Me.btnAgriculture)
        Me.GroupBox2.Controls.Add(Me.txtAgriIncome)
        Me.GroupBox2.Controls.Add(Me.txtLTCG)
        Me.GroupBox2.Controls.Add(Me.txtIncome)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(517, 117)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Income Details (After Set off)"
        '
        'picNewRegime
        '
        Me.picNewRegime.BackgroundImage = CType(resources.GetObject("picNewRegime.BackgroundImage"), System.Drawing.Image)
        Me.picNewRegime.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picNewRegime.Location = New System.Drawing.Point(455, 30)
        Me.picNewRegime.Margin = New System.Windows.Forms.Padding(4)
        Me.picNewRegime.Name = "picNewRegime"
        Me.picNewRegime.Size = New System.Drawing.Size(19, 15)
        Me.picNewRegime.TabIndex = 60
        Me.picNewRegime.TabStop = False
        Me.picNewRegime.Visible = False
        '
        'btnAgriculture
        '
        Me.btnAgriculture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAgriculture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAgriculture.Location = New System.Drawing.Point(453, 80)
        Me.btnAgriculture.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAgriculture.Name = "btnAgriculture"
        Me.btnAgriculture.Size = New System.Drawing.Size(52, 27)
        Me.btnAgriculture.TabIndex = 59
        Me.btnAgriculture.Text = ">>"
        Me.btnAgriculture.UseVisualStyleBackColor = True
        '
        'txtAgriIncome
        '
        Me.txtAgriIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAgriIncome.Location = New System.Drawing.Point(288, 80)
        Me.txtAgriIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAgriIncome.Name = "txtAgriIncome"
        Me.txtAgriIncome.ReadOnly = True
        Me.txtAgriIncome.Size = New System.Drawing.Size(161, 24)
        Me.txtAgriIncome.TabIndex = 34
        Me.txtAgriIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLTCG
        '
        Me.txtLTCG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLTCG.Location = New System.Drawing.Point(288, 52)
        Me.txtLTCG.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLTCG.Name = "txtLTCG"
        Me.txtLTCG.ReadOnly = True
        Me.txtLTCG.Size = New System.Drawing.Size(161, 24)
        Me.txtLTCG.TabIndex = 29
        Me.txtLTCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIncome
        '
        Me.txtIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncome.Location = New System.Drawing.Point(288, 23)
        Me.txtIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncome.Name = "txtIncome"
        Me.txtIncome.ReadOnly = True
        Me.txtIncome.Size = New System.Drawing.Size(161, 24)
        Me.txtIncome.TabIndex = 28
        Me.txtIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(23, 80)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(149, 20)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Agriculture Income"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(23, 54)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 20)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "LTCG"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(23, 26)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 20)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Income"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.LinkLabel2)
        Me.GroupBox6.Controls.Add(Me.LinkLabel1)
        Me.GroupBox6.Controls.Add(Me.Label49)
        Me.GroupBox6.Controls.Add(Me.txtSurcharge115BBE)
        Me.GroupBox6.Controls.Add(Me.txtTaxExcluding44AD)
        Me.GroupBox6.Controls.Add(Me.txtTaxAfterTDS44AD)
        Me.GroupBox6.Controls.Add(Me.picSATax2)
        Me.GroupBox6.Controls.Add(Me.picSATax1)
        Me.GroupBox6.Controls.Add(Me.lblSecRate)
        Me.GroupBox6.Controls.Add(Me.lblInterestAsOnDate)
        Me.GroupBox6.Controls.Add(Me.btnSelfAssessment)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.txtTaxPaidBeforeSA)
        Me.GroupBox6.Controls.Add(Me.btnRelief)
        Me.GroupBox6.Controls.Add(Me.btnRebate)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.btnMAT)
        Me.GroupBox6.Controls.Add(Me.btnLTCG)
        Me.GroupBox6.Controls.Add(Me.txtTaxAftReliefAndCredit)
        Me.GroupBox6.Controls.Add(Me.txtTaxPlusCess)
        Me.GroupBox6.Controls.Add(Me.btnAdvanceTax)
        Me.GroupBox6.Controls.Add(Me.lblTaxorRefund)
        Me.GroupBox6.Controls.Add(Me.txtTaxOrRefund)
        Me.GroupBox6.Controls.Add(Me.btnSAPaid)
        Me.GroupBox6.Controls.Add(Me.txtSAPaid)
        Me.GroupBox6.Controls.Add(Me.Label44)
        Me.GroupBox6.Controls.Add(Me.txtSAPayable)
        Me.GroupBox6.Controls.Add(Me.Label43)
        Me.GroupBox6.Controls.Add(Me.btnInterest)
        Me.GroupBox6.Controls.Add(Me.txtIntOnTax)
        Me.GroupBox6.Controls.Add(Me.Label42)
        Me.GroupBox6.Controls.Add(Me.txtNetTax)
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Controls.Add(Me.btnTDSDetails)
        Me.GroupBox6.Controls.Add(Me.txtAdvTax)
        Me.GroupBox6.Controls.Add(Me.Label32)
        Me.GroupBox6.Controls.Add(Me.Label41)
        Me.GroupBox6.Controls.Add(Me.txtRelief)
        Me.GroupBox6.Controls.Add(Me.txtTaxAftTDS)
        Me.GroupBox6.Controls.Add(Me.Label31)
        Me.GroupBox6.Controls.Add(Me.txtCess)
        Me.GroupBox6.Controls.Add(Me.Label39)
        Me.GroupBox6.Controls.Add(Me.txtTDS)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.txtTaxPlusSC)
        Me.GroupBox6.Controls.Add(Me.Label38)
        Me.GroupBox6.Controls.Add(Me.txtSC)
        Me.GroupBox6.Controls.Add(Me.labSC)
        Me.GroupBox6.Controls.Add(Me.txtTaxAftRebate)
        Me.GroupBox6.Controls.Add(Me.Label36)
        Me.GroupBox6.Controls.Add(Me.txtRebate88)
        Me.GroupBox6.Controls.Add(Me.Label35)
        Me.GroupBox6.Controls.Add(Me.btnTaxDetails)
        Me.GroupBox6.Controls.Add(Me.txtTaxOnTotalIncome)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.Label28)
        Me.GroupBox6.Controls.Add(Me.txtTaxOnReturnedIncome)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Controls.Add(Me.txtLTCGTax)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 122)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Size = New System.Drawing.Size(517, 651)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Tax Details"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(27, 305)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(126, 17)
        Me.LinkLabel1.TabIndex = 114
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Less : Relief u/s"
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, "Click here to view section 89")
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(23, 192)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(241, 20)
        Me.Label49.TabIndex = 110
        Me.Label49.Text = "Surcharge @ 25% u/s 115BBE"
        '
        'txtSurcharge115BBE
        '
        Me.txtSurcharge115BBE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSurcharge115BBE.Location = New System.Drawing.Point(288, 190)
        Me.txtSurcharge115BBE.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSurcharge115BBE.Name = "txtSurcharge115BBE"
        Me.txtSurcharge115BBE.ReadOnly = True
        Me.txtSurcharge115BBE.Size = New System.Drawing.Size(161, 24)
        Me.txtSurcharge115BBE.TabIndex = 109
        Me.txtSurcharge115BBE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxExcluding44AD
        '
        Me.txtTaxExcluding44AD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxExcluding44AD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxExcluding44AD.Location = New System.Drawing.Point(161, 309)
        Me.txtTaxExcluding44AD.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxExcluding44AD.Name = "txtTaxExcluding44AD"
        Me.txtTaxExcluding44AD.Size = New System.Drawing.Size(116, 24)
        Me.txtTaxExcluding44AD.TabIndex = 108
        Me.txtTaxExcluding44AD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTaxExcluding44AD.Visible = False
        '
        'txtTaxAfterTDS44AD
        '
        Me.txtTaxAfterTDS44AD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxAfterTDS44AD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxAfterTDS44AD.Location = New System.Drawing.Point(168, 356)
        Me.txtTaxAfterTDS44AD.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxAfterTDS44AD.Name = "txtTaxAfterTDS44AD"
        Me.txtTaxAfterTDS44AD.Size = New System.Drawing.Size(105, 24)
        Me.txtTaxAfterTDS44AD.TabIndex = 107
        Me.txtTaxAfterTDS44AD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTaxAfterTDS44AD.Visible = False
        '
        'picSATax2
        '
        Me.picSATax2.BackgroundImage = My.Resources.Resources.Form_27D
        Me.picSATax2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSATax2.Location = New System.Drawing.Point(465, 594)
        Me.picSATax2.Margin = New System.Windows.Forms.Padding(4)
        Me.picSATax2.Name = "picSATax2"
        Me.picSATax2.Size = New System.Drawing.Size(27, 23)
        Me.picSATax2.TabIndex = 106
        Me.picSATax2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSATax2, "Prepare S.A. Tax Challan as per Tax Payable")
        '
        'picSATax1
        '
        Me.picSATax1.BackgroundImage = My.Resources.Resources.Form_27D
        Me.picSATax1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSATax1.Location = New System.Drawing.Point(465, 535)
        Me.picSATax1.Margin = New System.Windows.Forms.Padding(4)
        Me.picSATax1.Name = "picSATax1"
        Me.picSATax1.Size = New System.Drawing.Size(27, 23)
        Me.picSATax1.TabIndex = 105
        Me.picSATax1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSATax1, "Prepare S.A. Tax Challan as per Tax Payable")
        '
        'lblSecRate
        '
        Me.lblSecRate.AutoSize = True
        Me.lblSecRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSecRate.Location = New System.Drawing.Point(164, 164)
        Me.lblSecRate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRate.Name = "lblSecRate"
        Me.lblSecRate.Size = New System.Drawing.Size(13, 20)
        Me.lblSecRate.TabIndex = 104
        Me.lblSecRate.Text = "."
        '
        'lblInterestAsOnDate
        '
        Me.lblInterestAsOnDate.AutoSize = True
        Me.lblInterestAsOnDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInterestAsOnDate.ForeColor = System.Drawing.Color.Red
        Me.lblInterestAsOnDate.Location = New System.Drawing.Point(137, 503)
        Me.lblInterestAsOnDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInterestAsOnDate.Name = "lblInterestAsOnDate"
        Me.lblInterestAsOnDate.Size = New System.Drawing.Size(43, 18)
        Me.lblInterestAsOnDate.TabIndex = 102
        Me.lblInterestAsOnDate.Text = "Date"
        '
        'btnSelfAssessment
        '
        Me.btnSelfAssessment.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSelfAssessment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelfAssessment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelfAssessment.Location = New System.Drawing.Point(453, 474)
        Me.btnSelfAssessment.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSelfAssessment.Name = "btnSelfAssessment"
        Me.btnSelfAssessment.Size = New System.Drawing.Size(52, 27)
        Me.btnSelfAssessment.TabIndex = 101
        Me.btnSelfAssessment.Text = ">>"
        Me.btnSelfAssessment.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(23, 475)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(153, 20)
        Me.Label24.TabIndex = 100
        Me.Label24.Text = "Tax Paid before SA"
        '
        'txtTaxPaidBeforeSA
        '
        Me.txtTaxPaidBeforeSA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPaidBeforeSA.Location = New System.Drawing.Point(288, 473)
        Me.txtTaxPaidBeforeSA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxPaidBeforeSA.Name = "txtTaxPaidBeforeSA"
        Me.txtTaxPaidBeforeSA.ReadOnly = True
        Me.txtTaxPaidBeforeSA.Size = New System.Drawing.Size(161, 24)
        Me.txtTaxPaidBeforeSA.TabIndex = 99
        Me.txtTaxPaidBeforeSA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnRelief
        '
        Me.btnRelief.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRelief.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRelief.Location = New System.Drawing.Point(453, 304)
        Me.btnRelief.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRelief.Name = "btnRelief"
        Me.btnRelief.Size = New System.Drawing.Size(52, 27)
        Me.btnRelief.TabIndex = 97
        Me.btnRelief.Text = ">>"
    End Sub

End Class
