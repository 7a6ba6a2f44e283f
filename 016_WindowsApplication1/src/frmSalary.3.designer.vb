Partial Class frmSalary
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalary))
		Dim ComboBoxCellType17 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim ComboBoxCellType18 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim ComboBoxCellType19 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim ComboBoxCellType20 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim ComboBoxCellType21 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim NumberCellType74 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Dim NumberCellType75 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Dim NumberCellType76 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Dim NumberCellType77 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Dim NumberCellType78 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
		Dim NumberCellType79 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Dim NumberCellType80 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Dim NumberCellType81 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Dim NumberCellType82 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Dim NumberCellType83 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Dim NumberCellType84 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Dim NumberCellType85 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Dim NumberCellType86 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Dim NumberCellType87 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Dim TipAppearance9 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
		Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim NumberCellType88 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Dim NumberCellType89 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Dim NumberCellType90 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Dim NumberCellType91 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Dim NumberCellType92 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Dim TipAppearance10 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
		Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim NumberCellType93 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Dim ComboBoxCellType22 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim NumberCellType94 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Dim NumberCellType95 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        '
        'sprAllowance_Sheet1
        '
		ComboBoxCellType17.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		ComboBoxCellType17.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
		ComboBoxCellType17.ListWidth = 0
		ComboBoxCellType17.MaxDrop = 15
		ComboBoxCellType17.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(45, 0).CellType = ComboBoxCellType17
		ComboBoxCellType18.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		ComboBoxCellType18.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
		ComboBoxCellType18.ListWidth = 0
		ComboBoxCellType18.MaxDrop = 15
		ComboBoxCellType18.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(46, 0).CellType = ComboBoxCellType18
		ComboBoxCellType19.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		ComboBoxCellType19.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
		ComboBoxCellType19.ListWidth = 0
		ComboBoxCellType19.MaxDrop = 15
		ComboBoxCellType19.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(47, 0).CellType = ComboBoxCellType19
		ComboBoxCellType20.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		ComboBoxCellType20.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
		ComboBoxCellType20.ListWidth = 0
		ComboBoxCellType20.MaxDrop = 15
		ComboBoxCellType20.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(48, 0).CellType = ComboBoxCellType20
		ComboBoxCellType21.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		ComboBoxCellType21.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
		ComboBoxCellType21.ListWidth = 0
		ComboBoxCellType21.MaxDrop = 15
		ComboBoxCellType21.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(49, 0).CellType = ComboBoxCellType21
        Me.sprAllowance_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAllowance_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Salary and  Allowance Details"
        Me.sprAllowance_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Months"
        Me.sprAllowance_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount"
        Me.sprAllowance_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Total"
        Me.sprAllowance_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Exempt Salary"
        Me.sprAllowance_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Total Salary"
        Me.sprAllowance_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Remark"
        Me.sprAllowance_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAllowance_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAllowance_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.White
        Me.sprAllowance_Sheet1.Columns.Get(0).Label = "Salary and  Allowance Details"
        Me.sprAllowance_Sheet1.Columns.Get(0).Width = 310.0!
        Me.sprAllowance_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.White
		NumberCellType74.DecimalPlaces = 0
		NumberCellType74.MaximumValue = 12
		NumberCellType74.MinimumValue = 0
        Me.sprAllowance_Sheet1.Columns.Get(1).CellType = NumberCellType74
        Me.sprAllowance_Sheet1.Columns.Get(1).Label = "Months"
        Me.sprAllowance_Sheet1.Columns.Get(1).Width = 56.0!
        Me.sprAllowance_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.White
		NumberCellType75.DecimalPlaces = 0
		NumberCellType75.MaximumValue = 99999999999999.0R
		NumberCellType75.MinimumValue = -99999999999999.0R
		NumberCellType75.ShowSeparator = True
        Me.sprAllowance_Sheet1.Columns.Get(2).CellType = NumberCellType75
        Me.sprAllowance_Sheet1.Columns.Get(2).Label = "Amount"
        Me.sprAllowance_Sheet1.Columns.Get(2).Width = 88.0!
        Me.sprAllowance_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.White
		NumberCellType76.DecimalPlaces = 0
		NumberCellType76.MaximumValue = 99999999999999.0R
		NumberCellType76.MinimumValue = -99999999999999.0R
		NumberCellType76.ShowSeparator = True
        Me.sprAllowance_Sheet1.Columns.Get(3).CellType = NumberCellType76
        Me.sprAllowance_Sheet1.Columns.Get(3).Label = "Total"
        Me.sprAllowance_Sheet1.Columns.Get(3).Width = 111.0!
        Me.sprAllowance_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.White
		NumberCellType77.DecimalPlaces = 0
		NumberCellType77.MaximumValue = 99999999999999.0R
		NumberCellType77.MinimumValue = -99999999999999.0R
		NumberCellType77.ShowSeparator = True
        Me.sprAllowance_Sheet1.Columns.Get(4).CellType = NumberCellType77
        Me.sprAllowance_Sheet1.Columns.Get(4).Label = "Exempt Salary"
        Me.sprAllowance_Sheet1.Columns.Get(4).Width = 111.0!
        Me.sprAllowance_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Transparent
		NumberCellType78.DecimalPlaces = 0
		NumberCellType78.MaximumValue = 99999999999999.0R
		NumberCellType78.MinimumValue = -99999999999999.0R
		NumberCellType78.ShowSeparator = True
        Me.sprAllowance_Sheet1.Columns.Get(5).CellType = NumberCellType78
        Me.sprAllowance_Sheet1.Columns.Get(5).Label = "Total Salary"
        Me.sprAllowance_Sheet1.Columns.Get(5).Locked = True
        Me.sprAllowance_Sheet1.Columns.Get(5).Width = 104.0!
        Me.sprAllowance_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.White
        Me.sprAllowance_Sheet1.Columns.Get(6).Label = "Remark"
        Me.sprAllowance_Sheet1.Columns.Get(6).Width = 125.0!
        Me.sprAllowance_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAllowance_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprAllowance_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAllowance_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprAllowance_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAllowance_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAllowance_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAllowance_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAllowance_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbEmployer
        '
        Me.grbEmployer.BackColor = System.Drawing.Color.Transparent
        Me.grbEmployer.Controls.Add(Me.txtTAN)
        Me.grbEmployer.Controls.Add(Me.txtPAN)
        Me.grbEmployer.Controls.Add(Me.txtEmployerName)
        Me.grbEmployer.Controls.Add(Me.btnSave)
        Me.grbEmployer.Controls.Add(Me.Label7)
        Me.grbEmployer.Controls.Add(Me.Label6)
        Me.grbEmployer.Controls.Add(Me.txtPIN)
        Me.grbEmployer.Controls.Add(Me.Label5)
        Me.grbEmployer.Controls.Add(Me.cboState)
        Me.grbEmployer.Controls.Add(Me.Label4)
        Me.grbEmployer.Controls.Add(Me.txtTown)
        Me.grbEmployer.Controls.Add(Me.Label3)
        Me.grbEmployer.Controls.Add(Me.txtAddress)
        Me.grbEmployer.Controls.Add(Me.Label2)
        Me.grbEmployer.Controls.Add(Me.Label1)
        Me.grbEmployer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbEmployer.Location = New System.Drawing.Point(1017, 6)
        Me.grbEmployer.Margin = New System.Windows.Forms.Padding(4)
        Me.grbEmployer.Name = "grbEmployer"
        Me.grbEmployer.Padding = New System.Windows.Forms.Padding(4)
        Me.grbEmployer.Size = New System.Drawing.Size(150, 21)
        Me.grbEmployer.TabIndex = 3
        Me.grbEmployer.TabStop = False
        Me.grbEmployer.Text = "Employer Details"
        Me.grbEmployer.Visible = False
        '
        'txtTAN
        '
        Me.txtTAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTAN.Location = New System.Drawing.Point(487, 64)
        Me.txtTAN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTAN.Mask = ">LLLL00000>L"
        Me.txtTAN.Name = "txtTAN"
        Me.txtTAN.Size = New System.Drawing.Size(146, 24)
        Me.txtTAN.TabIndex = 2
        '
        'txtPAN
        '
        Me.txtPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPAN.Location = New System.Drawing.Point(164, 62)
        Me.txtPAN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPAN.Mask = ">LLLLL0000>L"
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.Size = New System.Drawing.Size(127, 24)
        Me.txtPAN.TabIndex = 1
        '
        'txtEmployerName
        '
        Me.txtEmployerName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmployerName.Location = New System.Drawing.Point(164, 30)
        Me.txtEmployerName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployerName.Multiline = True
        Me.txtEmployerName.Name = "txtEmployerName"
        Me.txtEmployerName.Size = New System.Drawing.Size(526, 27)
        Me.txtEmployerName.TabIndex = 0
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(279, 217)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(109, 28)
        Me.btnSave.TabIndex = 15
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(395, 64)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 20)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "TAN"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 64)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 20)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "PAN"
        '
        'txtPIN
        '
        Me.txtPIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPIN.Location = New System.Drawing.Point(164, 183)
        Me.txtPIN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPIN.MaxLength = 6
        Me.txtPIN.Multiline = True
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.Size = New System.Drawing.Size(223, 27)
        Me.txtPIN.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 183)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 20)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "PIN"
        '
        'cboState
        '
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.DropDownWidth = 250
        Me.cboState.FormattingEnabled = True
        Me.cboState.Location = New System.Drawing.Point(456, 153)
        Me.cboState.Margin = New System.Windows.Forms.Padding(4)
        Me.cboState.MaxDropDownItems = 15
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(236, 26)
        Me.cboState.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(396, 153)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "State"
        '
        'txtTown
        '
        Me.txtTown.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTown.Location = New System.Drawing.Point(164, 153)
        Me.txtTown.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTown.MaxLength = 50
        Me.txtTown.Multiline = True
        Me.txtTown.Name = "txtTown"
        Me.txtTown.Size = New System.Drawing.Size(223, 27)
        Me.txtTown.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 153)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(143, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Town/City/District"
        '
        'txtAddress
        '
        Me.txtAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress.Location = New System.Drawing.Point(164, 95)
        Me.txtAddress.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(529, 54)
        Me.txtAddress.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 97)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(129, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Address Details"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 31)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(147, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name of Employer"
        '
        'grbArrears
        '
        Me.grbArrears.BackColor = System.Drawing.Color.Transparent
        Me.grbArrears.Controls.Add(Me.Label70)
        Me.grbArrears.Controls.Add(Me.txtAllArrears)
        Me.grbArrears.Controls.Add(Me.txtArrearsDiff)
        Me.grbArrears.Controls.Add(Me.chkArrears)
        Me.grbArrears.Controls.Add(Me.txtTotalArr80C)
        Me.grbArrears.Controls.Add(Me.Label57)
        Me.grbArrears.Controls.Add(Me.Label64)
        Me.grbArrears.Controls.Add(Me.txtTotArrears)
        Me.grbArrears.Controls.Add(Me.sprArrears)
        Me.grbArrears.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbArrears.Location = New System.Drawing.Point(477, 529)
        Me.grbArrears.Margin = New System.Windows.Forms.Padding(4)
        Me.grbArrears.Name = "grbArrears"
        Me.grbArrears.Padding = New System.Windows.Forms.Padding(4)
        Me.grbArrears.Size = New System.Drawing.Size(179, 67)
        Me.grbArrears.TabIndex = 4
        Me.grbArrears.TabStop = False
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Brown
        Me.Label70.Location = New System.Drawing.Point(8, 452)
        Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(675, 18)
        Me.Label70.TabIndex = 14
        Me.Label70.Text = "If Assessee Claimed 89 Relief then Please Ensure to submit Form 10E from DIT webs" & _
            "ite."
        '
        'txtAllArrears
        '
        Me.txtAllArrears.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAllArrears.Location = New System.Drawing.Point(12, 422)
        Me.txtAllArrears.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAllArrears.Name = "txtAllArrears"
        Me.txtAllArrears.ReadOnly = True
        Me.txtAllArrears.Size = New System.Drawing.Size(129, 24)
        Me.txtAllArrears.TabIndex = 13
        Me.txtAllArrears.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtArrearsDiff
        '
        Me.txtArrearsDiff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtArrearsDiff.Location = New System.Drawing.Point(1048, 422)
        Me.txtArrearsDiff.Margin = New System.Windows.Forms.Padding(4)
        Me.txtArrearsDiff.Name = "txtArrearsDiff"
        Me.txtArrearsDiff.ReadOnly = True
        Me.txtArrearsDiff.Size = New System.Drawing.Size(130, 24)
        Me.txtArrearsDiff.TabIndex = 12
        Me.txtArrearsDiff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkArrears
        '
        Me.chkArrears.AutoSize = True
        Me.chkArrears.BackColor = System.Drawing.Color.Transparent
        Me.chkArrears.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkArrears.Location = New System.Drawing.Point(8, 17)
        Me.chkArrears.Margin = New System.Windows.Forms.Padding(4)
        Me.chkArrears.Name = "chkArrears"
        Me.chkArrears.Size = New System.Drawing.Size(153, 22)
        Me.chkArrears.TabIndex = 2
        Me.chkArrears.Text = "Arr&ears Working"
        Me.ToolTip1.SetToolTip(Me.chkArrears, resources.GetString("chkArrears.ToolTip"))
        Me.chkArrears.UseVisualStyleBackColor = False
        '
        'txtTotalArr80C
        '
        Me.txtTotalArr80C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalArr80C.Location = New System.Drawing.Point(540, 422)
        Me.txtTotalArr80C.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalArr80C.Name = "txtTotalArr80C"
        Me.txtTotalArr80C.ReadOnly = True
        Me.txtTotalArr80C.Size = New System.Drawing.Size(130, 24)
        Me.txtTotalArr80C.TabIndex = 11
        Me.txtTotalArr80C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(273, 425)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(106, 18)
        Me.Label57.TabIndex = 10
        Me.Label57.Text = "Total Arrears"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(943, 427)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(85, 18)
        Me.Label64.TabIndex = 9
        Me.Label64.Text = "Difference"
        '
        'txtTotArrears
        '
        Me.txtTotArrears.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotArrears.Location = New System.Drawing.Point(399, 422)
        Me.txtTotArrears.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotArrears.Name = "txtTotArrears"
        Me.txtTotArrears.ReadOnly = True
        Me.txtTotArrears.Size = New System.Drawing.Size(129, 24)
        Me.txtTotArrears.TabIndex = 6
        Me.txtTotArrears.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprArrears
        '
        Me.sprArrears.About = "3.0.2004.2005"
        Me.sprArrears.AccessibleDescription = "sprArrears, Sheet1, Row 0, Column 0, "
        Me.sprArrears.BackColor = System.Drawing.Color.Transparent
        Me.sprArrears.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprArrears.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprArrears.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprArrears.EditModeReplace = True
        Me.sprArrears.Enabled = False
        Me.sprArrears.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprArrears.Location = New System.Drawing.Point(5, 42)
        Me.sprArrears.Margin = New System.Windows.Forms.Padding(4)
        Me.sprArrears.Name = "sprArrears"
        Me.sprArrears.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprArrears.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprArrears_Sheet1})
        Me.sprArrears.Size = New System.Drawing.Size(1303, 372)
        Me.sprArrears.TabIndex = 0
		TipAppearance8.BackColor = System.Drawing.SystemColors.Info
		TipAppearance8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
		Me.sprArrears.TextTipAppearance = TipAppearance8
        Me.sprArrears.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.sprArrears.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprArrears.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprArrears_Sheet1
        '
        Me.sprArrears_Sheet1.Reset()
        Me.sprArrears_Sheet1.SheetName = "Sheet1"
        Me.sprArrears_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprArrears_Sheet1.ColumnCount = 11
        Me.sprArrears_Sheet1.ColumnHeader.RowCount = 2
        Me.sprArrears_Sheet1.RowCount = 5
        Me.sprArrears_Sheet1.Cells.Get(0, 0).Note = "Type first 4 digits of the previous year from which Arrears are received. i.e. if " & _
            "arrears are received from P.Y. 1995-96 then type 1995 in this cell and hit enter " & _
            "Key"
        Me.sprArrears_Sheet1.Cells.Get(0, 3).Note = "Total Arrears received for the respective A.Y."
        Me.sprArrears_Sheet1.Cells.Get(0, 4).Note = resources.GetString("resource.Note")
        Me.sprArrears_Sheet1.Cells.Get(0, 6).Note = "It is Applicable up to AY 2005-06"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Previous Year"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Assessment Year"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Taxable Income"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Arrears"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount of Arrears Contributed/ Deductible u/s 80C"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Total Income  (c + d )"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Rebate"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Relief"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Tax on column f (after Rebate)"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Tax on column c (after Rebate)"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Difference in Tax  (i - j)"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "a"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "b"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "c"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "d"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "e"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "f"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "g"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "h"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "i"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "j"
        Me.sprArrears_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "k"
        Me.sprArrears_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprArrears_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprArrears_Sheet1.ColumnHeader.Rows.Get(0).Height = 48.0!
        Me.sprArrears_Sheet1.Columns.Get(0).Label = "a"
        Me.sprArrears_Sheet1.Columns.Get(0).Tag = "Type first 4 digits of the previous year from which Arrears are received. i.e. if " & _
            "arrears are received from P.Y. 1995-96 then type 1995 in this cell and hit enter"
        Me.sprArrears_Sheet1.Columns.Get(0).Width = 93.0!
        Me.sprArrears_Sheet1.Columns.Get(1).Label = "b"
        Me.sprArrears_Sheet1.Columns.Get(1).Width = 93.0!
		NumberCellType79.DecimalPlaces = 0
		NumberCellType79.MaximumValue = 99999999999999.0R
		NumberCellType79.MinimumValue = -99999999999999.0R
		NumberCellType79.ShowSeparator = True
        Me.sprArrears_Sheet1.Columns.Get(2).CellType = NumberCellType79
        Me.sprArrears_Sheet1.Columns.Get(2).Label = "c"
        Me.sprArrears_Sheet1.Columns.Get(2).Width = 93.0!
		NumberCellType80.DecimalPlaces = 0
		NumberCellType80.MaximumValue = 99999999999999.0R
		NumberCellType80.MinimumValue = -99999999999999.0R
		NumberCellType80.ShowSeparator = True
        Me.sprArrears_Sheet1.Columns.Get(3).CellType = NumberCellType80
        Me.sprArrears_Sheet1.Columns.Get(3).Label = "d"
        Me.sprArrears_Sheet1.Columns.Get(3).Width = 89.0!
		NumberCellType81.DecimalPlaces = 0
		NumberCellType81.MaximumValue = 99999999999999.0R
		NumberCellType81.MinimumValue = -99999999999999.0R
		NumberCellType81.ShowSeparator = True
        Me.sprArrears_Sheet1.Columns.Get(4).CellType = NumberCellType81
        Me.sprArrears_Sheet1.Columns.Get(4).Label = "e"
        Me.sprArrears_Sheet1.Columns.Get(4).Width = 116.0!
        Me.sprArrears_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Transparent
		NumberCellType82.DecimalPlaces = 0
		NumberCellType82.MaximumValue = 99999999999999.0R
		NumberCellType82.MinimumValue = -99999999999999.0R
		NumberCellType82.ShowSeparator = True
        Me.sprArrears_Sheet1.Columns.Get(5).CellType = NumberCellType82
        Me.sprArrears_Sheet1.Columns.Get(5).Label = "f"
        Me.sprArrears_Sheet1.Columns.Get(5).Width = 93.0!
		NumberCellType83.DecimalPlaces = 0
		NumberCellType83.MaximumValue = 99999999999999.0R
		NumberCellType83.MinimumValue = -99999999999999.0R
		NumberCellType83.ShowSeparator = True
        Me.sprArrears_Sheet1.Columns.Get(6).CellType = NumberCellType83
        Me.sprArrears_Sheet1.Columns.Get(6).Label = "g"
        Me.sprArrears_Sheet1.Columns.Get(6).Width = 75.0!
		NumberCellType84.DecimalPlaces = 0
		NumberCellType84.MaximumValue = 99999999999999.0R
		NumberCellType84.MinimumValue = -99999999999999.0R
		NumberCellType84.ShowSeparator = True
        Me.sprArrears_Sheet1.Columns.Get(7).CellType = NumberCellType84
        Me.sprArrears_Sheet1.Columns.Get(7).Label = "h"
        Me.sprArrears_Sheet1.Columns.Get(7).Locked = False
        Me.sprArrears_Sheet1.Columns.Get(7).Width = 85.0!
		NumberCellType85.DecimalPlaces = 0
		NumberCellType85.MaximumValue = 99999999999999.0R
		NumberCellType85.MinimumValue = -99999999999999.0R
		NumberCellType85.ShowSeparator = True
        Me.sprArrears_Sheet1.Columns.Get(8).CellType = NumberCellType85
        Me.sprArrears_Sheet1.Columns.Get(8).Label = "i"
        Me.sprArrears_Sheet1.Columns.Get(8).Width = 93.0!
		NumberCellType86.DecimalPlaces = 0
		NumberCellType86.MaximumValue = 99999999999999.0R
		NumberCellType86.MinimumValue = -99999999999999.0R
		NumberCellType86.ShowSeparator = True
        Me.sprArrears_Sheet1.Columns.Get(9).CellType = NumberCellType86
        Me.sprArrears_Sheet1.Columns.Get(9).Label = "j"
        Me.sprArrears_Sheet1.Columns.Get(9).Width = 93.0!
        Me.sprArrears_Sheet1.Columns.Get(10).BackColor = System.Drawing.Color.Transparent
		NumberCellType87.DecimalPlaces = 0
		NumberCellType87.MaximumValue = 99999999999999.0R
		NumberCellType87.MinimumValue = 0
		NumberCellType87.ShowSeparator = True
        Me.sprArrears_Sheet1.Columns.Get(10).CellType = NumberCellType87
        Me.sprArrears_Sheet1.Columns.Get(10).Label = "k"
        Me.sprArrears_Sheet1.Columns.Get(10).Width = 93.0!
        Me.sprArrears_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprArrears_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprArrears_Sheet1.RowHeader.Columns.Get(0).Width = 27.0!
        Me.sprArrears_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprArrears_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprArrears_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprArrears_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprArrears_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pnlOtherPerk
        '
        Me.pnlOtherPerk.AutoScroll = True
        Me.pnlOtherPerk.BackColor = System.Drawing.Color.Transparent
        Me.pnlOtherPerk.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlOtherPerk.Controls.Add(Me.grbEquityShares)
        Me.pnlOtherPerk.Controls.Add(Me.chkFreeEdu)
        Me.pnlOtherPerk.Controls.Add(Me.chkGas)
        Me.pnlOtherPerk.Controls.Add(Me.Label61)
        Me.pnlOtherPerk.Controls.Add(Me.GroupBox19)
        Me.pnlOtherPerk.Controls.Add(Me.GroupBox17)
        Me.pnlOtherPerk.Controls.Add(Me.GroupBox16)
        Me.pnlOtherPerk.Controls.Add(Me.GroupBox15)
        Me.pnlOtherPerk.Controls.Add(Me.GroupBox14)
        Me.pnlOtherPerk.Controls.Add(Me.GroupBox13)
        Me.pnlOtherPerk.Controls.Add(Me.GroupBox12)
        Me.pnlOtherPerk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlOtherPerk.Location = New System.Drawing.Point(480, 320)
        Me.pnlOtherPerk.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlOtherPerk.Name = "pnlOtherPerk"
        Me.pnlOtherPerk.Size = New System.Drawing.Size(118, 118)
        Me.pnlOtherPerk.TabIndex = 8
        Me.pnlOtherPerk.Visible = False
        '
        'grbEquityShares
        '
        Me.grbEquityShares.Controls.Add(Me.txtTotalPerk)
        Me.grbEquityShares.Controls.Add(Me.btnSaveEquityShares)
        Me.grbEquityShares.Controls.Add(Me.sprEquityShares)
        Me.grbEquityShares.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbEquityShares.Location = New System.Drawing.Point(1025, 6)
        Me.grbEquityShares.Margin = New System.Windows.Forms.Padding(4)
        Me.grbEquityShares.Name = "grbEquityShares"
        Me.grbEquityShares.Padding = New System.Windows.Forms.Padding(4)
        Me.grbEquityShares.Size = New System.Drawing.Size(105, 23)
        Me.grbEquityShares.TabIndex = 8
        Me.grbEquityShares.TabStop = False
        Me.grbEquityShares.Text = "Specified securities or sweat equity shares alloted"
        Me.grbEquityShares.Visible = False
        '
        'txtTotalPerk
        '
        Me.txtTotalPerk.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalPerk.Location = New System.Drawing.Point(872, 197)
        Me.txtTotalPerk.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalPerk.Name = "txtTotalPerk"
        Me.txtTotalPerk.Size = New System.Drawing.Size(123, 24)
        Me.txtTotalPerk.TabIndex = 7
        Me.txtTotalPerk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSaveEquityShares
        '
        Me.btnSaveEquityShares.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveEquityShares.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveEquityShares.Location = New System.Drawing.Point(424, 197)
        Me.btnSaveEquityShares.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaveEquityShares.Name = "btnSaveEquityShares"
        Me.btnSaveEquityShares.Size = New System.Drawing.Size(108, 28)
        Me.btnSaveEquityShares.TabIndex = 6
        Me.btnSaveEquityShares.Text = "OK"
        Me.btnSaveEquityShares.UseVisualStyleBackColor = True
        '
        'sprEquityShares
        '
        Me.sprEquityShares.About = "3.0.2004.2005"
        Me.sprEquityShares.AccessibleDescription = "sprEquityShares, Sheet1, Row 0, Column 0, "
        Me.sprEquityShares.BackColor = System.Drawing.Color.Transparent
        Me.sprEquityShares.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprEquityShares.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEquityShares.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprEquityShares.Location = New System.Drawing.Point(16, 23)
        Me.sprEquityShares.Margin = New System.Windows.Forms.Padding(4)
        Me.sprEquityShares.Name = "sprEquityShares"
        Me.sprEquityShares.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprEquityShares.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprEquityShares_Sheet1})
        Me.sprEquityShares.Size = New System.Drawing.Size(1007, 164)
        Me.sprEquityShares.TabIndex = 4
		TipAppearance9.BackColor = System.Drawing.SystemColors.Info
		TipAppearance9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		TipAppearance9.ForeColor = System.Drawing.SystemColors.InfoText
		Me.sprEquityShares.TextTipAppearance = TipAppearance9
        Me.sprEquityShares.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'sprEquityShares_Sheet1
        '
        Me.sprEquityShares_Sheet1.Reset()
        Me.sprEquityShares_Sheet1.SheetName = "Sheet1"
        Me.sprEquityShares_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprEquityShares_Sheet1.ColumnCount = 6
        Me.sprEquityShares_Sheet1.RowCount = 5
        Me.sprEquityShares_Sheet1.Cells.Get(0, 5).Formula = "RC[-4]*RC[-1]"
        Me.sprEquityShares_Sheet1.Cells.Get(0, 5).Value = 0R
        Me.sprEquityShares_Sheet1.Cells.Get(1, 5).Formula = "RC[-4]*RC[-1]"
        Me.sprEquityShares_Sheet1.Cells.Get(1, 5).Value = 0R
        Me.sprEquityShares_Sheet1.Cells.Get(2, 5).Formula = "RC[-4]*RC[-1]"
        Me.sprEquityShares_Sheet1.Cells.Get(2, 5).Value = 0R
        Me.sprEquityShares_Sheet1.Cells.Get(3, 5).Formula = "RC[-4]*RC[-1]"
        Me.sprEquityShares_Sheet1.Cells.Get(3, 5).Value = 0R
        Me.sprEquityShares_Sheet1.Cells.Get(4, 5).Formula = "RC[-4]*RC[-1]"
        Me.sprEquityShares_Sheet1.Cells.Get(4, 5).Value = 0R
        Me.sprEquityShares_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Share Description"
        Me.sprEquityShares_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "No of Shares"
        Me.sprEquityShares_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Fair Market Value"
        Me.sprEquityShares_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount recovered per share"
        Me.sprEquityShares_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Value of Perk per share"
        Me.sprEquityShares_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Total value of Perquisites"
        Me.sprEquityShares_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprEquityShares_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprEquityShares_Sheet1.ColumnHeader.Rows.Get(0).Height = 32.0!
		TextCellType6.WordWrap = True
        Me.sprEquityShares_Sheet1.Columns.Get(0).CellType = TextCellType6
        Me.sprEquityShares_Sheet1.Columns.Get(0).Label = "Share Description"
        Me.sprEquityShares_Sheet1.Columns.Get(0).Width = 255.0!
		NumberCellType88.DecimalPlaces = 0
		NumberCellType88.MaximumValue = 10000000
		NumberCellType88.MinimumValue = 0
        Me.sprEquityShares_Sheet1.Columns.Get(1).CellType = NumberCellType88
        Me.sprEquityShares_Sheet1.Columns.Get(1).Label = "No of Shares"
        Me.sprEquityShares_Sheet1.Columns.Get(1).Width = 77.0!
		NumberCellType89.DecimalPlaces = 0
		NumberCellType89.MaximumValue = 99999999999999.0R
		NumberCellType89.MinimumValue = -99999999999999.0R
        Me.sprEquityShares_Sheet1.Columns.Get(2).CellType = NumberCellType89
        Me.sprEquityShares_Sheet1.Columns.Get(2).Label = "Fair Market Value"
        Me.sprEquityShares_Sheet1.Columns.Get(2).Width = 86.0!
		NumberCellType90.DecimalPlaces = 0
		NumberCellType90.MaximumValue = 99999999999999.0R
		NumberCellType90.MinimumValue = -99999999999999.0R
        Me.sprEquityShares_Sheet1.Columns.Get(3).CellType = NumberCellType90
        Me.sprEquityShares_Sheet1.Columns.Get(3).Label = "Amount recovered per share"
        Me.sprEquityShares_Sheet1.Columns.Get(3).Width = 121.0!
		NumberCellType91.DecimalPlaces = 0
		NumberCellType91.MaximumValue = 99999999999999.0R
		NumberCellType91.MinimumValue = -99999999999999.0R
        Me.sprEquityShares_Sheet1.Columns.Get(4).CellType = NumberCellType91
        Me.sprEquityShares_Sheet1.Columns.Get(4).Label = "Value of Perk per share"
        Me.sprEquityShares_Sheet1.Columns.Get(4).Locked = False
        Me.sprEquityShares_Sheet1.Columns.Get(4).Width = 83.0!
        Me.sprEquityShares_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Transparent
		NumberCellType92.DecimalPlaces = 0
		NumberCellType92.MaximumValue = 99999999999999.0R
		NumberCellType92.MinimumValue = -99999999999999.0R
        Me.sprEquityShares_Sheet1.Columns.Get(5).CellType = NumberCellType92
        Me.sprEquityShares_Sheet1.Columns.Get(5).Formula = "RC[-4]*RC[-1]"
        Me.sprEquityShares_Sheet1.Columns.Get(5).Label = "Total value of Perquisites"
        Me.sprEquityShares_Sheet1.Columns.Get(5).Width = 102.0!
        Me.sprEquityShares_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprEquityShares_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprEquityShares_Sheet1.RowHeader.Columns.Get(0).Width = 26.0!
        Me.sprEquityShares_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprEquityShares_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprEquityShares_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprEquityShares_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprEquityShares_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'chkFreeEdu
        '
        Me.chkFreeEdu.BackColor = System.Drawing.Color.Transparent
        Me.chkFreeEdu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFreeEdu.Location = New System.Drawing.Point(7, 171)
        Me.chkFreeEdu.Margin = New System.Windows.Forms.Padding(4)
        Me.chkFreeEdu.Name = "chkFreeEdu"
        Me.chkFreeEdu.Size = New System.Drawing.Size(239, 26)
        Me.chkFreeEdu.TabIndex = 10
        Me.chkFreeEdu.Text = "&Free Education of family member"
        Me.chkFreeEdu.UseVisualStyleBackColor = False
        '
        'chkGas
        '
        Me.chkGas.BackColor = System.Drawing.Color.Transparent
        Me.chkGas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGas.Location = New System.Drawing.Point(8, 26)
        Me.chkGas.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGas.Name = "chkGas"
        Me.chkGas.Size = New System.Drawing.Size(295, 23)
        Me.chkGas.TabIndex = 0
        Me.chkGas.Text = "&Gas,Electricity or Water"
        Me.chkGas.UseVisualStyleBackColor = False
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(12, 4)
        Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(139, 18)
        Me.Label61.TabIndex = 9
        Me.Label61.Text = "Other Perquisites"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.txtGiftPerkAmt)
        Me.GroupBox19.Controls.Add(Me.Label45)
        Me.GroupBox19.Controls.Add(Me.chkGiftPerk)
        Me.GroupBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.Location = New System.Drawing.Point(688, 347)
        Me.GroupBox19.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox19.Size = New System.Drawing.Size(632, 52)
        Me.GroupBox19.TabIndex = 7
        Me.GroupBox19.TabStop = False
        '
        'txtGiftPerkAmt
        '
        Me.txtGiftPerkAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGiftPerkAmt.Location = New System.Drawing.Point(509, 16)
        Me.txtGiftPerkAmt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGiftPerkAmt.Name = "txtGiftPerkAmt"
        Me.txtGiftPerkAmt.Size = New System.Drawing.Size(110, 24)
        Me.txtGiftPerkAmt.TabIndex = 2
        Me.txtGiftPerkAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(61, 18)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(314, 18)
        Me.Label45.TabIndex = 1
        Me.Label45.Text = "Value of Gift, Voucher, or token during the year"
        '
        'chkGiftPerk
        '
        Me.chkGiftPerk.AutoSize = True
        Me.chkGiftPerk.BackColor = System.Drawing.SystemColors.Control
        Me.chkGiftPerk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGiftPerk.Location = New System.Drawing.Point(0, 0)
        Me.chkGiftPerk.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGiftPerk.Name = "chkGiftPerk"
        Me.chkGiftPerk.Size = New System.Drawing.Size(57, 22)
        Me.chkGiftPerk.TabIndex = 0
        Me.chkGiftPerk.Text = "Gift"
        Me.chkGiftPerk.UseVisualStyleBackColor = False
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.sprAssetUsePerk)
        Me.GroupBox17.Controls.Add(Me.chkAssetUsePerk)
        Me.GroupBox17.Location = New System.Drawing.Point(5, 324)
        Me.GroupBox17.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox17.Size = New System.Drawing.Size(675, 126)
        Me.GroupBox17.TabIndex = 5
        Me.GroupBox17.TabStop = False
        '
        'sprAssetUsePerk
        '
        Me.sprAssetUsePerk.About = "3.0.2004.2005"
        Me.sprAssetUsePerk.AccessibleDescription = "sprAssetUsePerk, Sheet1, Row 0, Column 0, "
        Me.sprAssetUsePerk.BackColor = System.Drawing.Color.Transparent
        Me.sprAssetUsePerk.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAssetUsePerk.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprAssetUsePerk.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAssetUsePerk.EditModeReplace = True
        Me.sprAssetUsePerk.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAssetUsePerk.Location = New System.Drawing.Point(16, 23)
        Me.sprAssetUsePerk.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAssetUsePerk.Name = "sprAssetUsePerk"
        Me.sprAssetUsePerk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAssetUsePerk.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAssetUsePerk_Sheet1})
        Me.sprAssetUsePerk.Size = New System.Drawing.Size(643, 96)
        Me.sprAssetUsePerk.TabIndex = 4
		TipAppearance10.BackColor = System.Drawing.SystemColors.Info
		TipAppearance10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		TipAppearance10.ForeColor = System.Drawing.SystemColors.InfoText
		Me.sprAssetUsePerk.TextTipAppearance = TipAppearance10
        Me.sprAssetUsePerk.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAssetUsePerk.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprAssetUsePerk_Sheet1
        '
        Me.sprAssetUsePerk_Sheet1.Reset()
        Me.sprAssetUsePerk_Sheet1.SheetName = "Sheet1"
        Me.sprAssetUsePerk_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAssetUsePerk_Sheet1.ColumnCount = 5
        Me.sprAssetUsePerk_Sheet1.RowCount = 2
        Me.sprAssetUsePerk_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Asset Name"
        Me.sprAssetUsePerk_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Cost"
        Me.sprAssetUsePerk_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Used for months"
        Me.sprAssetUsePerk_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Hire Charges of Assets"
        Me.sprAssetUsePerk_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Paid by employee"
        Me.sprAssetUsePerk_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAssetUsePerk_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAssetUsePerk_Sheet1.ColumnHeader.Rows.Get(0).Height = 32.0!
		Me.sprAssetUsePerk_Sheet1.Columns.Get(0).CellType = TextCellType7
        Me.sprAssetUsePerk_Sheet1.Columns.Get(0).Label = "Asset Name"
        Me.sprAssetUsePerk_Sheet1.Columns.Get(0).Width = 141.0!
		NumberCellType93.DecimalPlaces = 0
		NumberCellType93.MaximumValue = 99999999999999.0R
		NumberCellType93.MinimumValue = 0
		NumberCellType93.ShowSeparator = True
        Me.sprAssetUsePerk_Sheet1.Columns.Get(1).CellType = NumberCellType93
        Me.sprAssetUsePerk_Sheet1.Columns.Get(1).Label = "Cost"
        Me.sprAssetUsePerk_Sheet1.Columns.Get(1).Width = 78.0!
		ComboBoxCellType22.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		ComboBoxCellType22.Editable = True
		ComboBoxCellType22.Items = New String() {"1", "2", "3", "5", "6", "7", "8", "9", "10", "11", "12"}
        Me.sprAssetUsePerk_Sheet1.Columns.Get(2).CellType = ComboBoxCellType22
        Me.sprAssetUsePerk_Sheet1.Columns.Get(2).Label = "Used for months"
        Me.sprAssetUsePerk_Sheet1.Columns.Get(2).Width = 62.0!
		NumberCellType94.DecimalPlaces = 0
		NumberCellType94.MaximumValue = 99999999999999.0R
		NumberCellType94.MinimumValue = 0
		NumberCellType94.ShowSeparator = True
        Me.sprAssetUsePerk_Sheet1.Columns.Get(3).CellType = NumberCellType94
        Me.sprAssetUsePerk_Sheet1.Columns.Get(3).Label = "Hire Charges of Assets"
        Me.sprAssetUsePerk_Sheet1.Columns.Get(3).Width = 89.0!
		NumberCellType95.DecimalPlaces = 0
		NumberCellType95.MaximumValue = 99999999999999.0R
		NumberCellType95.MinimumValue = 0
		NumberCellType95.ShowSeparator = True
        Me.sprAssetUsePerk_Sheet1.Columns.Get(4).CellType = NumberCellType95
        Me.sprAssetUsePerk_Sheet1.Columns.Get(4).Label = "Paid by employee"
        Me.sprAssetUsePerk_Sheet1.Columns.Get(4).Width = 83.0!
        Me.sprAssetUsePerk_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAssetUsePerk_Sheet1.RowHeader.Columns.Default.Resizable = False

    End Sub

End Class
