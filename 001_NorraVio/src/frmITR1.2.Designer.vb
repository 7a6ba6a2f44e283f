Partial Class frmITR1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        '
        'cboPCivilCode
        '
        Me.cboPCivilCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPCivilCode.FormattingEnabled = True
        Me.cboPCivilCode.Items.AddRange(New Object() {"YES", "NO"})
        Me.cboPCivilCode.Location = New System.Drawing.Point(175, 355)
        Me.cboPCivilCode.Name = "cboPCivilCode"
        Me.cboPCivilCode.Size = New System.Drawing.Size(221, 21)
        Me.cboPCivilCode.TabIndex = 32
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(17, 331)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(121, 16)
        Me.Label28.TabIndex = 48
        Me.Label28.Text = "Return Filling Code"
        '
        'cboReturnType
        '
        Me.cboReturnType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReturnType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReturnType.FormattingEnabled = True
        Me.cboReturnType.Items.AddRange(New Object() {"Original", "Revised", "Rectification", "Defective Return u/s139(9)"})
        Me.cboReturnType.Location = New System.Drawing.Point(618, 55)
        Me.cboReturnType.Name = "cboReturnType"
        Me.cboReturnType.Size = New System.Drawing.Size(222, 21)
        Me.cboReturnType.TabIndex = 27
        '
        'txtRetDate
        '
        Me.txtRetDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRetDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetDate.Location = New System.Drawing.Point(616, 349)
        Me.txtRetDate.Mask = "00/00/0000"
        Me.txtRetDate.Name = "txtRetDate"
        Me.txtRetDate.Size = New System.Drawing.Size(223, 20)
        Me.txtRetDate.TabIndex = 31
        Me.txtRetDate.ValidatingType = GetType(Date)
        '
        'txtAcknowNo
        '
        Me.txtAcknowNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAcknowNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcknowNo.Location = New System.Drawing.Point(617, 326)
        Me.txtAcknowNo.Name = "txtAcknowNo"
        Me.txtAcknowNo.Size = New System.Drawing.Size(222, 20)
        Me.txtAcknowNo.TabIndex = 29
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(19, 359)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(172, 35)
        Me.Label27.TabIndex = 41
        Me.Label27.Text = "Are you Governed by Portugese Civil code u/s 5A"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(442, 349)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(139, 16)
        Me.Label24.TabIndex = 38
        Me.Label24.Text = "Date of Orignal Return"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(442, 326)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(143, 16)
        Me.Label23.TabIndex = 37
        Me.Label23.Text = "Original Return Ack No"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(526, 58)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(84, 15)
        Me.Label22.TabIndex = 36
        Me.Label22.Text = "Return Type"
        '
        'txtMobileNo1
        '
        Me.txtMobileNo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMobileNo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobileNo1.Location = New System.Drawing.Point(621, 232)
        Me.txtMobileNo1.MaxLength = 10
        Me.txtMobileNo1.Name = "txtMobileNo1"
        Me.txtMobileNo1.Size = New System.Drawing.Size(221, 20)
        Me.txtMobileNo1.TabIndex = 20
        Me.txtMobileNo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboState
        '
        Me.cboState.DropDownHeight = 250
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.DropDownWidth = 225
        Me.cboState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboState.FormattingEnabled = True
        Me.cboState.IntegralHeight = False
        Me.cboState.Location = New System.Drawing.Point(621, 177)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(220, 21)
        Me.cboState.TabIndex = 13
        '
        'txtAddress4
        '
        Me.txtAddress4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress4.Location = New System.Drawing.Point(621, 153)
        Me.txtAddress4.Name = "txtAddress4"
        Me.txtAddress4.Size = New System.Drawing.Size(220, 20)
        Me.txtAddress4.TabIndex = 10
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(175, 234)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(221, 20)
        Me.txtEmail.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.txtEmail, "Email Id is required for receiving copy of ITR-V")
        '
        'txtPIN
        '
        Me.txtPIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPIN.Location = New System.Drawing.Point(175, 201)
        Me.txtPIN.MaxLength = 6
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.Size = New System.Drawing.Size(81, 20)
        Me.txtPIN.TabIndex = 12
        Me.txtPIN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtPIN, "Fill 999999 in case of Foreign Address")
        '
        'txtCity
        '
        Me.txtCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.Location = New System.Drawing.Point(175, 178)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(220, 20)
        Me.txtCity.TabIndex = 11
        '
        'txtAddress3
        '
        Me.txtAddress3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress3.Location = New System.Drawing.Point(175, 154)
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.Size = New System.Drawing.Size(220, 20)
        Me.txtAddress3.TabIndex = 9
        '
        'txtAddress1
        '
        Me.txtAddress1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress1.Location = New System.Drawing.Point(175, 130)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(220, 20)
        Me.txtAddress1.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(19, 236)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(108, 16)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "E-mail Address *"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(441, 205)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(128, 16)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "Employee Category"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(21, 203)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(38, 16)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "PIN *"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(441, 182)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 16)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "State *"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(18, 180)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(119, 16)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "Town/City/District *"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(441, 155)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(95, 16)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Area/Locality *"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(19, 154)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(157, 16)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Road/Street/Post Office *"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(19, 131)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(129, 16)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Flat Door Block No *"
        '
        'mskDOB
        '
        Me.mskDOB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskDOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDOB.Location = New System.Drawing.Point(175, 105)
        Me.mskDOB.Mask = "00/00/0000"
        Me.mskDOB.Name = "mskDOB"
        Me.mskDOB.Size = New System.Drawing.Size(95, 20)
        Me.mskDOB.TabIndex = 3
        Me.mskDOB.ValidatingType = GetType(Date)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(443, 106)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 16)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "PAN"
        '
        'txtLastName
        '
        Me.txtLastName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(621, 81)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(220, 20)
        Me.txtLastName.TabIndex = 2
        '
        'txtMiddleName
        '
        Me.txtMiddleName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMiddleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiddleName.Location = New System.Drawing.Point(398, 81)
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(220, 20)
        Me.txtMiddleName.TabIndex = 1
        '
        'txtFirstName
        '
        Me.txtFirstName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(175, 81)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(220, 20)
        Me.txtFirstName.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(19, 106)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 16)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Date of Birth *"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(19, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Name *"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.Label160)
        Me.TabPage2.Controls.Add(Me.txtTotal80DDeduction)
        Me.TabPage2.Controls.Add(Me.txt80DMedical)
        Me.TabPage2.Controls.Add(Me.txt80DPreventive)
        Me.TabPage2.Controls.Add(Me.txt80DHealth)
        Me.TabPage2.Controls.Add(Me.cbo80DPreventive)
        Me.TabPage2.Controls.Add(Me.cbo80DMedical)
        Me.TabPage2.Controls.Add(Me.cbo80DHealth)
        Me.TabPage2.Controls.Add(Me.Label159)
        Me.TabPage2.Controls.Add(Me.Label158)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.txtSalLieu)
        Me.TabPage2.Controls.Add(Me.txtHPMuncipal)
        Me.TabPage2.Controls.Add(Me.txtHPAnnu)
        Me.TabPage2.Controls.Add(Me.txtHP30)
        Me.TabPage2.Controls.Add(Me.txtHpInterest)
        Me.TabPage2.Controls.Add(Me.Label112)
        Me.TabPage2.Controls.Add(Me.Label111)
        Me.TabPage2.Controls.Add(Me.Label110)
        Me.TabPage2.Controls.Add(Me.Label109)
        Me.TabPage2.Controls.Add(Me.Label108)
        Me.TabPage2.Controls.Add(Me.txtSalAllow)
        Me.TabPage2.Controls.Add(Me.txtSalPer)
        Me.TabPage2.Controls.Add(Me.txtSalDed)
        Me.TabPage2.Controls.Add(Me.txtHPRent)
        Me.TabPage2.Controls.Add(Me.txtSal)
        Me.TabPage2.Controls.Add(Me.Label106)
        Me.TabPage2.Controls.Add(Me.Label105)
        Me.TabPage2.Controls.Add(Me.Label104)
        Me.TabPage2.Controls.Add(Me.Label103)
        Me.TabPage2.Controls.Add(Me.Label102)
        Me.TabPage2.Controls.Add(Me.Label101)
        Me.TabPage2.Controls.Add(Me.Label100)
        Me.TabPage2.Controls.Add(Me.Label64)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.txtDeduction)
        Me.TabPage2.Controls.Add(Me.cboHPType)
        Me.TabPage2.Controls.Add(Me.txtTotalIncome)
        Me.TabPage2.Controls.Add(Me.sprDeduction)
        Me.TabPage2.Controls.Add(Me.txtTotalDeduction)
        Me.TabPage2.Controls.Add(Me.txtGrossTotalIncome)
        Me.TabPage2.Controls.Add(Me.txtOtherIncome)
        Me.TabPage2.Controls.Add(Me.txtHouseIncome)
        Me.TabPage2.Controls.Add(Me.txtSalIncome)
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Location = New System.Drawing.Point(124, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(888, 634)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Income and Deductions"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DarkRed
        Me.Label19.Location = New System.Drawing.Point(656, 237)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(197, 56)
        Me.Label19.TabIndex = 159
        Me.Label19.Text = "Maximum Loss from House property that can be set-off is Rs. 2 Lakh"
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label160.Location = New System.Drawing.Point(595, 510)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(156, 16)
        Me.Label160.TabIndex = 158
        Me.Label160.Text = "Allowable 80D deduction"
        '
        'txtTotal80DDeduction
        '
        Me.txtTotal80DDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal80DDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal80DDeduction.Location = New System.Drawing.Point(601, 529)
        Me.txtTotal80DDeduction.Name = "txtTotal80DDeduction"
        Me.txtTotal80DDeduction.Size = New System.Drawing.Size(106, 21)
        Me.txtTotal80DDeduction.TabIndex = 157
        Me.txtTotal80DDeduction.TabStop = False
        Me.txtTotal80DDeduction.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt80DMedical
        '
        Me.txt80DMedical.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt80DMedical.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt80DMedical.Location = New System.Drawing.Point(441, 528)
        Me.txt80DMedical.Name = "txt80DMedical"
        Me.txt80DMedical.Size = New System.Drawing.Size(146, 20)
        Me.txt80DMedical.TabIndex = 155
        Me.txt80DMedical.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt80DPreventive
        '
        Me.txt80DPreventive.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt80DPreventive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt80DPreventive.Location = New System.Drawing.Point(441, 553)
        Me.txt80DPreventive.Name = "txt80DPreventive"
        Me.txt80DPreventive.Size = New System.Drawing.Size(146, 20)
        Me.txt80DPreventive.TabIndex = 156
        Me.txt80DPreventive.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt80DHealth
        '
        Me.txt80DHealth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt80DHealth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt80DHealth.Location = New System.Drawing.Point(441, 503)
        Me.txt80DHealth.Name = "txt80DHealth"
        Me.txt80DHealth.Size = New System.Drawing.Size(146, 20)
        Me.txt80DHealth.TabIndex = 154
        Me.txt80DHealth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbo80DPreventive
        '
        Me.cbo80DPreventive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo80DPreventive.DropDownWidth = 500
        Me.cbo80DPreventive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo80DPreventive.FormattingEnabled = True
        Me.cbo80DPreventive.Items.AddRange(New Object() {"Self and family", "Parent", "Self and family and Parents"})
        Me.cbo80DPreventive.Location = New System.Drawing.Point(300, 550)
        Me.cbo80DPreventive.Name = "cbo80DPreventive"
        Me.cbo80DPreventive.Size = New System.Drawing.Size(135, 23)
        Me.cbo80DPreventive.TabIndex = 153
        '
        'cbo80DMedical
        '
        Me.cbo80DMedical.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo80DMedical.DropDownWidth = 500
        Me.cbo80DMedical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo80DMedical.FormattingEnabled = True
        Me.cbo80DMedical.Items.AddRange(New Object() {"Self and Family (including senior and very senior citizen)", "Parents (including senior and very senior citizen)", "Self and Family including parents (including senior and very senior citizen)"})
        Me.cbo80DMedical.Location = New System.Drawing.Point(300, 525)
        Me.cbo80DMedical.Name = "cbo80DMedical"
        Me.cbo80DMedical.Size = New System.Drawing.Size(135, 23)
        Me.cbo80DMedical.TabIndex = 152
        '
        'cbo80DHealth
        '
        Me.cbo80DHealth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo80DHealth.DropDownWidth = 500
        Me.cbo80DHealth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo80DHealth.FormattingEnabled = True
        Me.cbo80DHealth.Items.AddRange(New Object() {"Self and Family", "Self(Senior citizen) and Family", "Parents", "Parents(Senior citizen)", "Self and Family including Parents", "Self and Family including Senior Citizen Parents", "Self (Senior Citizen) and Family including Senior Citizen Parents"})
        Me.cbo80DHealth.Location = New System.Drawing.Point(300, 500)
        Me.cbo80DHealth.Name = "cbo80DHealth"
        Me.cbo80DHealth.Size = New System.Drawing.Size(135, 23)
        Me.cbo80DHealth.TabIndex = 151
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label159.Location = New System.Drawing.Point(108, 553)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(190, 16)
        Me.Label159.TabIndex = 150
        Me.Label159.Text = "(C) Preventive Health Checkup"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.Location = New System.Drawing.Point(108, 528)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(150, 16)
        Me.Label158.TabIndex = 149
        Me.Label158.Text = "(B) Medical Expenditure"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(108, 503)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(184, 16)
        Me.Label25.TabIndex = 148
        Me.Label25.Text = "(A) Health Insurance Premium"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(79, 482)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(198, 16)
        Me.Label26.TabIndex = 147
        Me.Label26.Text = "80D - Health Insurance Premium"
        '
        'txtSalLieu
        '
        Me.txtSalLieu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalLieu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalLieu.Location = New System.Drawing.Point(492, 116)
        Me.txtSalLieu.Name = "txtSalLieu"
        Me.txtSalLieu.Size = New System.Drawing.Size(146, 20)
        Me.txtSalLieu.TabIndex = 3
        Me.txtSalLieu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHPMuncipal
        '
        Me.txtHPMuncipal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHPMuncipal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPMuncipal.Location = New System.Drawing.Point(492, 218)
        Me.txtHPMuncipal.Name = "txtHPMuncipal"
        Me.txtHPMuncipal.Size = New System.Drawing.Size(146, 20)
        Me.txtHPMuncipal.TabIndex = 8
        Me.txtHPMuncipal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHPAnnu
        '
        Me.txtHPAnnu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHPAnnu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPAnnu.Location = New System.Drawing.Point(492, 240)
        Me.txtHPAnnu.Name = "txtHPAnnu"
        Me.txtHPAnnu.ReadOnly = True
        Me.txtHPAnnu.Size = New System.Drawing.Size(146, 20)
        Me.txtHPAnnu.TabIndex = 9
        Me.txtHPAnnu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHP30
        '
        Me.txtHP30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHP30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHP30.Location = New System.Drawing.Point(492, 262)
        Me.txtHP30.Name = "txtHP30"
        Me.txtHP30.Size = New System.Drawing.Size(146, 20)
        Me.txtHP30.TabIndex = 10
        Me.txtHP30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHpInterest
        '
        Me.txtHpInterest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHpInterest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHpInterest.Location = New System.Drawing.Point(492, 285)
        Me.txtHpInterest.Name = "txtHpInterest"
        Me.txtHpInterest.Size = New System.Drawing.Size(146, 20)
        Me.txtHpInterest.TabIndex = 11
        Me.txtHpInterest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(61, 220)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(183, 16)
        Me.Label112.TabIndex = 83
        Me.Label112.Text = "ii. Tax paid to local authorities"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(61, 240)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(133, 16)
        Me.Label111.TabIndex = 82
        Me.Label111.Text = "iii. Annual Value (i – ii)"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(61, 260)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(146, 16)
        Me.Label110.TabIndex = 81
        Me.Label110.Text = "iv. 30% of Annual Value"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(61, 280)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(238, 16)
        Me.Label109.TabIndex = 80
        Me.Label109.Text = "v. Interest payable on borrowed capital"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(61, 300)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(394, 16)
        Me.Label108.TabIndex = 79
        Me.Label108.Text = "vi. Income chargeable under the head ‘House Property’ (iii – iv – v)"
        '
        'txtSalAllow
        '
        Me.txtSalAllow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalAllow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalAllow.Location = New System.Drawing.Point(492, 72)
        Me.txtSalAllow.Name = "txtSalAllow"
        Me.txtSalAllow.Size = New System.Drawing.Size(146, 20)
        Me.txtSalAllow.TabIndex = 1
        Me.txtSalAllow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalPer
        '
        Me.txtSalPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalPer.Location = New System.Drawing.Point(492, 94)
        Me.txtSalPer.Name = "txtSalPer"
        Me.txtSalPer.Size = New System.Drawing.Size(146, 20)
        Me.txtSalPer.TabIndex = 2
        Me.txtSalPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalDed
        '
        Me.txtSalDed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalDed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalDed.Location = New System.Drawing.Point(492, 137)
        Me.txtSalDed.Name = "txtSalDed"
        Me.txtSalDed.Size = New System.Drawing.Size(146, 20)
        Me.txtSalDed.TabIndex = 4
        Me.txtSalDed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHPRent
        '
        Me.txtHPRent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHPRent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPRent.Location = New System.Drawing.Point(492, 196)
        Me.txtHPRent.Name = "txtHPRent"
        Me.txtHPRent.Size = New System.Drawing.Size(146, 20)
        Me.txtHPRent.TabIndex = 7
        Me.txtHPRent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSal
        '
        Me.txtSal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSal.Location = New System.Drawing.Point(492, 50)
        Me.txtSal.Name = "txtSal"
        Me.txtSal.Size = New System.Drawing.Size(146, 20)
        Me.txtSal.TabIndex = 0
        Me.txtSal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(16, 34)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(121, 15)
        Me.Label106.TabIndex = 72
        Me.Label106.Text = "B1. Salary Details"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(61, 56)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(433, 16)
        Me.Label105.TabIndex = 71
        Me.Label105.Text = "i. Salary (excluding all allowances, perquisites and profit in lieu of salary)"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(61, 77)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(157, 16)
        Me.Label104.TabIndex = 70
        Me.Label104.Text = "ii. Allowances not exempt"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(61, 98)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(141, 16)
        Me.Label103.TabIndex = 69
        Me.Label103.Text = "iii. Value of perquisites"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(61, 119)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(145, 16)
        Me.Label102.TabIndex = 68
        Me.Label102.Text = "iv. Profit in lieu of salary"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(61, 139)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(127, 16)
        Me.Label101.TabIndex = 67
        Me.Label101.Text = "v. Deductions u/s 16"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(16, 179)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(358, 15)
        Me.Label100.TabIndex = 66
        Me.Label100.Text = "B2. House Property    (If let out, furnish details below –)"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(61, 200)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(289, 16)
        Me.Label64.TabIndex = 65
        Me.Label64.Text = "i. Gross rent received/ receivable/ letable value"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(6, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(835, 22)
        Me.Label20.TabIndex = 64
        Me.Label20.Text = "Part B && C:- Gross Total Income"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDeduction
        '
        Me.txtDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeduction.Location = New System.Drawing.Point(274, 581)
        Me.txtDeduction.Name = "txtDeduction"
        Me.txtDeduction.ReadOnly = True
        Me.txtDeduction.Size = New System.Drawing.Size(116, 20)
        Me.txtDeduction.TabIndex = 15
        Me.txtDeduction.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboHPType
        '
        Me.cboHPType.AutoCompleteCustomSource.AddRange(New String() {"Self Occupied", "Let Out"})
        Me.cboHPType.FormattingEnabled = True
        Me.cboHPType.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboHPType.Location = New System.Drawing.Point(401, 178)
        Me.cboHPType.Name = "cboHPType"
        Me.cboHPType.Size = New System.Drawing.Size(71, 21)
        Me.cboHPType.TabIndex = 6
        '
        'txtTotalIncome
        '
        Me.txtTotalIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalIncome.Location = New System.Drawing.Point(690, 605)
        Me.txtTotalIncome.Name = "txtTotalIncome"
        Me.txtTotalIncome.ReadOnly = True
        Me.txtTotalIncome.Size = New System.Drawing.Size(154, 20)
        Me.txtTotalIncome.TabIndex = 17
        Me.txtTotalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprDeduction
        '
        Me.sprDeduction.About = "3.0.2004.2005"
        Me.sprDeduction.AccessibleDescription = "sprDeduction, Sheet1, Row 0, Column 0, "
        Me.sprDeduction.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDeduction.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDeduction.ContextMenuStrip = Me.mnuOption
        Me.sprDeduction.EditModeReplace = True
        Me.sprDeduction.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprDeduction.Location = New System.Drawing.Point(89, 388)
        Me.sprDeduction.Name = "sprDeduction"
        Me.sprDeduction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDeduction.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction_Sheet1})
        Me.sprDeduction.Size = New System.Drawing.Size(685, 90)
        Me.sprDeduction.TabIndex = 14
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDeduction.TextTipAppearance = TipAppearance1
        Me.sprDeduction.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDeduction.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'mnuOption
        '
        Me.mnuOption.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInsertRow, Me.mnuDeleteRow, Me.mnuPreview, Me.mnuPrint})
        Me.mnuOption.Name = "ContextMenuStrip1"
        Me.mnuOption.Size = New System.Drawing.Size(134, 92)
        '
        'mnuInsertRow
        '
        Me.mnuInsertRow.Name = "mnuInsertRow"
        Me.mnuInsertRow.Size = New System.Drawing.Size(133, 22)
        Me.mnuInsertRow.Text = "Insert Row"
        '
        'mnuDeleteRow
        '
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuDeleteRow.Size = New System.Drawing.Size(133, 22)
        Me.mnuDeleteRow.Text = "Delete Row"
        '
        'mnuPreview
        '
        Me.mnuPreview.Name = "mnuPreview"
        Me.mnuPreview.Size = New System.Drawing.Size(133, 22)
        Me.mnuPreview.Text = "Preview"
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(133, 22)
        Me.mnuPrint.Text = "Print"
        '
        'sprDeduction_Sheet1
        '
        Me.sprDeduction_Sheet1.Reset()
        Me.sprDeduction_Sheet1.SheetName = "Sheet1"
        Me.sprDeduction_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDeduction_Sheet1.ColumnCount = 4
        Me.sprDeduction_Sheet1.RowCount = 3
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Deduction Code"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Allowable Amount"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "  "
        Me.sprDeduction_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"80C", "80CCC", "80CCDEmployeeOrSE", "80CCD1B", "80CCDEmployer", "80CCG", "80DD", "80DDB", "80E", "80EE", "80G", "80GG", "80GGA", "80GGC", "80RRB", "80QQB", "80TTA", "80U"}
        ComboBoxCellType1.ListWidth = 0
        ComboBoxCellType1.MaxDrop = 11
        Me.sprDeduction_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprDeduction_Sheet1.Columns.Get(0).Label = "Deduction Code"
        Me.sprDeduction_Sheet1.Columns.Get(0).Width = 129.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = 0R
        Me.sprDeduction_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.sprDeduction_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprDeduction_Sheet1.Columns.Get(1).Width = 121.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        Me.sprDeduction_Sheet1.Columns.Get(2).CellType = NumberCellType2
        Me.sprDeduction_Sheet1.Columns.Get(2).Label = "Allowable Amount"
        Me.sprDeduction_Sheet1.Columns.Get(2).Width = 124.0!
        Me.sprDeduction_Sheet1.Columns.Get(3).Label = "  "
        Me.sprDeduction_Sheet1.Columns.Get(3).Width = 239.0!
        Me.sprDeduction_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprDeduction_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDeduction_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDeduction_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtTotalDeduction
        '
        Me.txtTotalDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDeduction.Location = New System.Drawing.Point(688, 579)
        Me.txtTotalDeduction.Name = "txtTotalDeduction"
        Me.txtTotalDeduction.ReadOnly = True
        Me.txtTotalDeduction.Size = New System.Drawing.Size(154, 20)
        Me.txtTotalDeduction.TabIndex = 16
        Me.txtTotalDeduction.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGrossTotalIncome
        '
        Me.txtGrossTotalIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGrossTotalIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrossTotalIncome.Location = New System.Drawing.Point(690, 347)
        Me.txtGrossTotalIncome.Name = "txtGrossTotalIncome"
        Me.txtGrossTotalIncome.ReadOnly = True
        Me.txtGrossTotalIncome.Size = New System.Drawing.Size(154, 20)
        Me.txtGrossTotalIncome.TabIndex = 14
        Me.txtGrossTotalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOtherIncome
        '
        Me.txtOtherIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOtherIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherIncome.Location = New System.Drawing.Point(690, 322)
        Me.txtOtherIncome.Name = "txtOtherIncome"
        Me.txtOtherIncome.Size = New System.Drawing.Size(154, 20)
        Me.txtOtherIncome.TabIndex = 13
        Me.txtOtherIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHouseIncome
        '
        Me.txtHouseIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHouseIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHouseIncome.Location = New System.Drawing.Point(690, 296)
        Me.txtHouseIncome.Name = "txtHouseIncome"
        Me.txtHouseIncome.ReadOnly = True
        Me.txtHouseIncome.Size = New System.Drawing.Size(154, 20)
        Me.txtHouseIncome.TabIndex = 12
        Me.txtHouseIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalIncome
        '
        Me.txtSalIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalIncome.Location = New System.Drawing.Point(690, 150)
        Me.txtSalIncome.Name = "txtSalIncome"
        Me.txtSalIncome.ReadOnly = True
        Me.txtSalIncome.Size = New System.Drawing.Size(154, 20)
        Me.txtSalIncome.TabIndex = 5
        Me.txtSalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.DarkRed
        Me.Label35.Location = New System.Drawing.Point(17, 608)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(595, 15)
        Me.Label35.TabIndex = 6
        Me.Label35.Text = "7.Total Income (4-6) (To avail the benefit of carry forward and set-off loss, ple" & _
    "ase use ITR-2)"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(16, 581)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(248, 15)
        Me.Label34.TabIndex = 5
        Me.Label34.Text = "6.Allowable Deduction Total of (a to I)"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(16, 370)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(205, 15)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "5.Deduction under chapter VI A"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(16, 347)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(202, 15)
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "B4.Gross Total Income(1+2+3)"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(16, 324)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(355, 15)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "B3.Income chargeable under the head 'Other Sources'"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(61, 157)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(387, 16)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "vi. Income chargeable under the head ‘Salaries’ (i + ii + iii + iv – v)"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.txtExemptOth)
        Me.TabPage8.Controls.Add(Me.Label7)
        Me.TabPage8.Controls.Add(Me.txtExempt38)
        Me.TabPage8.Controls.Add(Me.lblExempt)
        Me.TabPage8.Controls.Add(Me.sprExemptIncome)
        Me.TabPage8.Controls.Add(Me.txtExmtAgri)
        Me.TabPage8.Controls.Add(Me.Label65)
        Me.TabPage8.Controls.Add(Me.Label91)
        Me.TabPage8.Controls.Add(Me.txtExempt34)
        Me.TabPage8.Controls.Add(Me.Label36)
        Me.TabPage8.Controls.Add(Me.Label87)
        Me.TabPage8.Controls.Add(Me.txtInterest234F)
        Me.TabPage8.Controls.Add(Me.Label37)
        Me.TabPage8.Controls.Add(Me.Label57)
        Me.TabPage8.Controls.Add(Me.Label90)
        Me.TabPage8.Controls.Add(Me.txtInterest234A)
        Me.TabPage8.Controls.Add(Me.Label38)
        Me.TabPage8.Controls.Add(Me.txtTotTxplsIntrst)
        Me.TabPage8.Controls.Add(Me.Label39)
        Me.TabPage8.Controls.Add(Me.txtInterest234B)
        Me.TabPage8.Controls.Add(Me.Label42)
        Me.TabPage8.Controls.Add(Me.txtTotIntrstPayable)
        Me.TabPage8.Controls.Add(Me.Label43)
        Me.TabPage8.Controls.Add(Me.txtInterest234C)
        Me.TabPage8.Controls.Add(Me.Label44)
        Me.TabPage8.Controls.Add(Me.txtBalanceTaxPayable)
        Me.TabPage8.Controls.Add(Me.txtTaxPayableAfterRebate)
        Me.TabPage8.Controls.Add(Me.Label40)
        Me.TabPage8.Controls.Add(Me.Label46)
        Me.TabPage8.Controls.Add(Me.txtRelief89)
        Me.TabPage8.Controls.Add(Me.txt87A)
        Me.TabPage8.Controls.Add(Me.Label41)
        Me.TabPage8.Controls.Add(Me.txtTaxPayableIncome)
        Me.TabPage8.Controls.Add(Me.txtTaxPlusSCEduCess)
        Me.TabPage8.Controls.Add(Me.Label89)
        Me.TabPage8.Controls.Add(Me.Label88)
        Me.TabPage8.Controls.Add(Me.txtEducationCess)
        Me.TabPage8.Location = New System.Drawing.Point(124, 4)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(888, 634)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Tax Calculation/Exempt Income"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'txtExemptOth
        '
        Me.txtExemptOth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExemptOth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExemptOth.Location = New System.Drawing.Point(720, 490)
        Me.txtExemptOth.Name = "txtExemptOth"
        Me.txtExemptOth.ReadOnly = True
        Me.txtExemptOth.Size = New System.Drawing.Size(103, 20)
        Me.txtExemptOth.TabIndex = 167
        Me.txtExemptOth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(29, 259)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(269, 16)
        Me.Label7.TabIndex = 166
        Me.Label7.Text = "Exempt Income for Reporting Purpose"
        '
        'txtExempt38
        '
        Me.txtExempt38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExempt38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExempt38.Location = New System.Drawing.Point(510, 287)
        Me.txtExempt38.Name = "txtExempt38"
        Me.txtExempt38.Size = New System.Drawing.Size(103, 20)
        Me.txtExempt38.TabIndex = 9
        Me.txtExempt38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblExempt
        '
        Me.lblExempt.AutoSize = True
        Me.lblExempt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExempt.Location = New System.Drawing.Point(63, 313)
        Me.lblExempt.Name = "lblExempt"
        Me.lblExempt.Size = New System.Drawing.Size(212, 15)
        Me.lblExempt.TabIndex = 54
        Me.lblExempt.Text = "Agri. Income Upto Rs. 5000 only" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'sprExemptIncome
        '
        Me.sprExemptIncome.About = "3.0.2004.2005"
        Me.sprExemptIncome.AccessibleDescription = "sprExemptIncome, Sheet1, Row 0, Column 0, "
        Me.sprExemptIncome.BackColor = System.Drawing.Color.Transparent
        Me.sprExemptIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprExemptIncome.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprExemptIncome.ContextMenuStrip = Me.mnuOption
        Me.sprExemptIncome.EditModeReplace = True
        Me.sprExemptIncome.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprExemptIncome.Location = New System.Drawing.Point(22, 354)
        Me.sprExemptIncome.Name = "sprExemptIncome"
        Me.sprExemptIncome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprExemptIncome.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprExemptIncome_Sheet1})
        Me.sprExemptIncome.Size = New System.Drawing.Size(863, 130)
        Me.sprExemptIncome.TabIndex = 8
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprExemptIncome.TextTipAppearance = TipAppearance2
        Me.sprExemptIncome.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
    End Sub

End Class
