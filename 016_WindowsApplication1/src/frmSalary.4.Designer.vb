Partial Class frmSalary
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalary))
        Me.sprAssetUsePerk_Sheet1.RowHeader.Columns.Get(0).Width = 26.0!
        Me.sprAssetUsePerk_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAssetUsePerk_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAssetUsePerk_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAssetUsePerk_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAssetUsePerk_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.chkAssetUsePerk.BackColor = System.Drawing.SystemColors.Control
        Me.chkAssetUsePerk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAssetUsePerk.Location = New System.Drawing.Point(0, 0)
        Me.chkAssetUsePerk.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAssetUsePerk.Name = "chkAssetUsePerk"
        Me.chkAssetUsePerk.Size = New System.Drawing.Size(615, 25)
        Me.chkAssetUsePerk.TabIndex = 0
        Me.chkAssetUsePerk.Text = "Use of Movable Assets (other than Laptops and Computers)"
        Me.chkAssetUsePerk.UseVisualStyleBackColor = False
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.Label43)
        Me.GroupBox16.Controls.Add(Me.txtOtherPerkAmt)
        Me.GroupBox16.Controls.Add(Me.txtOtherPerkName)
        Me.GroupBox16.Controls.Add(Me.Label40)
        Me.GroupBox16.Controls.Add(Me.btnEquityShares)
        Me.GroupBox16.Controls.Add(Me.Label41)
        Me.GroupBox16.Controls.Add(Me.chkOtherPerk2)
        Me.GroupBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.Location = New System.Drawing.Point(688, 230)
        Me.GroupBox16.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox16.Size = New System.Drawing.Size(632, 112)
        Me.GroupBox16.TabIndex = 4
        Me.GroupBox16.TabStop = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(473, 70)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(31, 18)
        Me.Label43.TabIndex = 11
        Me.Label43.Text = "Rs."
        '
        'txtOtherPerkAmt
        '
        Me.txtOtherPerkAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOtherPerkAmt.Location = New System.Drawing.Point(512, 68)
        Me.txtOtherPerkAmt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherPerkAmt.Name = "txtOtherPerkAmt"
        Me.txtOtherPerkAmt.Size = New System.Drawing.Size(107, 24)
        Me.txtOtherPerkAmt.TabIndex = 10
        Me.txtOtherPerkAmt.Text = "Amount"
        Me.txtOtherPerkAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOtherPerkName
        '
        Me.txtOtherPerkName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOtherPerkName.Location = New System.Drawing.Point(240, 68)
        Me.txtOtherPerkName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherPerkName.Name = "txtOtherPerkName"
        Me.txtOtherPerkName.Size = New System.Drawing.Size(226, 24)
        Me.txtOtherPerkName.TabIndex = 9
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(13, 66)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(247, 38)
        Me.Label40.TabIndex = 6
        Me.Label40.Text = "Other Per&ks/Any other Fringe Benefit or amenity Description"
        '
        'btnEquityShares
        '
        Me.btnEquityShares.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEquityShares.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEquityShares.Location = New System.Drawing.Point(512, 34)
        Me.btnEquityShares.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEquityShares.Name = "btnEquityShares"
        Me.btnEquityShares.Size = New System.Drawing.Size(108, 28)
        Me.btnEquityShares.TabIndex = 5
        Me.btnEquityShares.Text = "Details"
        Me.btnEquityShares.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(13, 33)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(496, 21)
        Me.Label41.TabIndex = 3
        Me.Label41.Text = "Specified securities or sweat equity shares alloted transferred to employees"
        '
        'chkOtherPerk2
        '
        Me.chkOtherPerk2.AutoSize = True
        Me.chkOtherPerk2.BackColor = System.Drawing.SystemColors.Control
        Me.chkOtherPerk2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOtherPerk2.Location = New System.Drawing.Point(0, 0)
        Me.chkOtherPerk2.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOtherPerk2.Name = "chkOtherPerk2"
        Me.chkOtherPerk2.Size = New System.Drawing.Size(121, 22)
        Me.chkOtherPerk2.TabIndex = 0
        Me.chkOtherPerk2.Text = "Other Perks"
        Me.chkOtherPerk2.UseVisualStyleBackColor = False
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.txtApprovedHospital)
        Me.GroupBox15.Controls.Add(Me.txtOtherHospital)
        Me.GroupBox15.Controls.Add(Me.txtEmployerHospital)
        Me.GroupBox15.Controls.Add(Me.Label39)
        Me.GroupBox15.Controls.Add(Me.Label38)
        Me.GroupBox15.Controls.Add(Me.Label37)
        Me.GroupBox15.Controls.Add(Me.txtMedInsu)
        Me.GroupBox15.Controls.Add(Me.Label33)
        Me.GroupBox15.Controls.Add(Me.Label36)
        Me.GroupBox15.Controls.Add(Me.chkMedicalFacilities)
        Me.GroupBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.Location = New System.Drawing.Point(688, 102)
        Me.GroupBox15.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox15.Size = New System.Drawing.Size(632, 123)
        Me.GroupBox15.TabIndex = 3
        Me.GroupBox15.TabStop = False
        '
        'txtApprovedHospital
        '
        Me.txtApprovedHospital.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtApprovedHospital.Location = New System.Drawing.Point(220, 58)
        Me.txtApprovedHospital.Margin = New System.Windows.Forms.Padding(4)
        Me.txtApprovedHospital.Name = "txtApprovedHospital"
        Me.txtApprovedHospital.Size = New System.Drawing.Size(107, 24)
        Me.txtApprovedHospital.TabIndex = 2
        Me.txtApprovedHospital.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOtherHospital
        '
        Me.txtOtherHospital.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOtherHospital.Location = New System.Drawing.Point(512, 90)
        Me.txtOtherHospital.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherHospital.Name = "txtOtherHospital"
        Me.txtOtherHospital.Size = New System.Drawing.Size(107, 24)
        Me.txtOtherHospital.TabIndex = 9
        Me.txtOtherHospital.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEmployerHospital
        '
        Me.txtEmployerHospital.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmployerHospital.Location = New System.Drawing.Point(220, 90)
        Me.txtEmployerHospital.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployerHospital.Name = "txtEmployerHospital"
        Me.txtEmployerHospital.Size = New System.Drawing.Size(107, 24)
        Me.txtEmployerHospital.TabIndex = 8
        Me.txtEmployerHospital.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(13, 95)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(155, 18)
        Me.Label39.TabIndex = 7
        Me.Label39.Text = "In Employer's Hospital"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(333, 95)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(142, 18)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "In any other Hospital"
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(332, 54)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(173, 38)
        Me.Label37.TabIndex = 5
        Me.Label37.Text = "Medical / Health Insurance Premium"
        '
        'txtMedInsu
        '
        Me.txtMedInsu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMedInsu.Location = New System.Drawing.Point(512, 58)
        Me.txtMedInsu.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMedInsu.Name = "txtMedInsu"
        Me.txtMedInsu.Size = New System.Drawing.Size(110, 24)
        Me.txtMedInsu.TabIndex = 4
        Me.txtMedInsu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(13, 62)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(211, 22)
        Me.Label33.TabIndex = 3
        Me.Label33.Text = "In the Govt./approved Hospital"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(17, 28)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(548, 18)
        Me.Label36.TabIndex = 1
        Me.Label36.Text = "Reimbursement of medical exependiture incurred by employee on himself or family"
        '
        'chkMedicalFacilities
        '
        Me.chkMedicalFacilities.AutoSize = True
        Me.chkMedicalFacilities.BackColor = System.Drawing.SystemColors.Control
        Me.chkMedicalFacilities.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMedicalFacilities.Location = New System.Drawing.Point(0, 0)
        Me.chkMedicalFacilities.Margin = New System.Windows.Forms.Padding(4)
        Me.chkMedicalFacilities.Name = "chkMedicalFacilities"
        Me.chkMedicalFacilities.Size = New System.Drawing.Size(160, 22)
        Me.chkMedicalFacilities.TabIndex = 0
        Me.chkMedicalFacilities.Text = "&Medical Facilities"
        Me.chkMedicalFacilities.UseVisualStyleBackColor = False
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.txtServantSalEmployee)
        Me.GroupBox14.Controls.Add(Me.Label34)
        Me.GroupBox14.Controls.Add(Me.txtServantSalEmployer)
        Me.GroupBox14.Controls.Add(Me.Label35)
        Me.GroupBox14.Controls.Add(Me.chkServants)
        Me.GroupBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(688, 25)
        Me.GroupBox14.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox14.Size = New System.Drawing.Size(632, 66)
        Me.GroupBox14.TabIndex = 2
        Me.GroupBox14.TabStop = False
        '
        'txtServantSalEmployee
        '
        Me.txtServantSalEmployee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtServantSalEmployee.Location = New System.Drawing.Point(512, 28)
        Me.txtServantSalEmployee.Margin = New System.Windows.Forms.Padding(4)
        Me.txtServantSalEmployee.Name = "txtServantSalEmployee"
        Me.txtServantSalEmployee.Size = New System.Drawing.Size(111, 24)
        Me.txtServantSalEmployee.TabIndex = 4
        Me.txtServantSalEmployee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(332, 26)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(196, 38)
        Me.Label34.TabIndex = 3
        Me.Label34.Text = "Any amount paid by the employee for such service"
        '
        'txtServantSalEmployer
        '
        Me.txtServantSalEmployer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtServantSalEmployer.Location = New System.Drawing.Point(219, 28)
        Me.txtServantSalEmployer.Margin = New System.Windows.Forms.Padding(4)
        Me.txtServantSalEmployer.Name = "txtServantSalEmployer"
        Me.txtServantSalEmployer.Size = New System.Drawing.Size(109, 24)
        Me.txtServantSalEmployer.TabIndex = 2
        Me.txtServantSalEmployer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(13, 26)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(211, 38)
        Me.Label35.TabIndex = 1
        Me.Label35.Text = "Total Salary Paid by Employer to domastic servants"
        '
        'chkServants
        '
        Me.chkServants.BackColor = System.Drawing.SystemColors.Control
        Me.chkServants.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkServants.Location = New System.Drawing.Point(0, 0)
        Me.chkServants.Margin = New System.Windows.Forms.Padding(4)
        Me.chkServants.Name = "chkServants"
        Me.chkServants.Size = New System.Drawing.Size(255, 27)
        Me.chkServants.TabIndex = 0
        Me.chkServants.Text = "Free Domestic Ser&vants"
        Me.chkServants.UseVisualStyleBackColor = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.txtEduCostByEmployee)
        Me.GroupBox13.Controls.Add(Me.Label30)
        Me.GroupBox13.Controls.Add(Me.txtEduCost2)
        Me.GroupBox13.Controls.Add(Me.Label31)
        Me.GroupBox13.Controls.Add(Me.txtEduCost1)
        Me.GroupBox13.Controls.Add(Me.Label32)
        Me.GroupBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(5, 183)
        Me.GroupBox13.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox13.Size = New System.Drawing.Size(675, 130)
        Me.GroupBox13.TabIndex = 1
        Me.GroupBox13.TabStop = False
        '
        'txtEduCostByEmployee
        '
        Me.txtEduCostByEmployee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEduCostByEmployee.Location = New System.Drawing.Point(553, 101)
        Me.txtEduCostByEmployee.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEduCostByEmployee.Name = "txtEduCostByEmployee"
        Me.txtEduCostByEmployee.Size = New System.Drawing.Size(107, 24)
        Me.txtEduCostByEmployee.TabIndex = 6
        Me.txtEduCostByEmployee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(13, 106)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(330, 18)
        Me.Label30.TabIndex = 5
        Me.Label30.Text = "Any amount paid by the employee for such facility"
        '
        'txtEduCost2
        '
        Me.txtEduCost2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEduCost2.Location = New System.Drawing.Point(553, 66)
        Me.txtEduCost2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEduCost2.Name = "txtEduCost2"
        Me.txtEduCost2.Size = New System.Drawing.Size(107, 24)
        Me.txtEduCost2.TabIndex = 4
        Me.txtEduCost2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(13, 63)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(532, 44)
        Me.Label31.TabIndex = 3
        Me.Label31.Text = "in Institution maintained by employer - Resonable cost of such education in simil" & _
    "ar institute in excess of Rs. 1,000 per month per child"
        '
        'txtEduCost1
        '
        Me.txtEduCost1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEduCost1.Location = New System.Drawing.Point(553, 28)
        Me.txtEduCost1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEduCost1.Name = "txtEduCost1"
        Me.txtEduCost1.Size = New System.Drawing.Size(107, 24)
        Me.txtEduCost1.TabIndex = 2
        Me.txtEduCost1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(13, 25)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(532, 46)
        Me.Label32.TabIndex = 1
        Me.Label32.Text = "In Institution not maintained by employer - Reimbursement of expenditure incurred" & _
    " by employee"
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox12.Controls.Add(Me.txtGasAmtByEmployee)
        Me.GroupBox12.Controls.Add(Me.Label29)
        Me.GroupBox12.Controls.Add(Me.txtGasMfgCost)
        Me.GroupBox12.Controls.Add(Me.Label28)
        Me.GroupBox12.Controls.Add(Me.txtGasAmountPaid)
        Me.GroupBox12.Controls.Add(Me.Label27)
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(5, 25)
        Me.GroupBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox12.Size = New System.Drawing.Size(675, 140)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        '
        'txtGasAmtByEmployee
        '
        Me.txtGasAmtByEmployee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGasAmtByEmployee.Location = New System.Drawing.Point(553, 108)
        Me.txtGasAmtByEmployee.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGasAmtByEmployee.Name = "txtGasAmtByEmployee"
        Me.txtGasAmtByEmployee.Size = New System.Drawing.Size(107, 24)
        Me.txtGasAmtByEmployee.TabIndex = 6
        Me.txtGasAmtByEmployee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(13, 108)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(330, 18)
        Me.Label29.TabIndex = 5
        Me.Label29.Text = "Any amount paid by the employee for such facility"
        '
        'txtGasMfgCost
        '
        Me.txtGasMfgCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGasMfgCost.Location = New System.Drawing.Point(553, 69)
        Me.txtGasMfgCost.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGasMfgCost.Name = "txtGasMfgCost"
        Me.txtGasMfgCost.Size = New System.Drawing.Size(107, 24)
        Me.txtGasMfgCost.TabIndex = 4
        Me.txtGasMfgCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(13, 71)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(541, 37)
        Me.Label28.TabIndex = 3
        Me.Label28.Text = "Supplied from Own Sources (Manufacturing cost incurred by the employer)"
        '
        'txtGasAmountPaid
        '
        Me.txtGasAmountPaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGasAmountPaid.Location = New System.Drawing.Point(553, 28)
        Me.txtGasAmountPaid.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGasAmountPaid.Name = "txtGasAmountPaid"
        Me.txtGasAmountPaid.Size = New System.Drawing.Size(107, 24)
        Me.txtGasAmountPaid.TabIndex = 2
        Me.txtGasAmountPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(13, 30)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(541, 42)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "If Supplied from Outside Agencies (Amount paid by the employer to Agencies)"
        '
        'pnlPerk
        '
        Me.pnlPerk.AutoScroll = True
        Me.pnlPerk.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPerk.Controls.Add(Me.Label60)
        Me.pnlPerk.Controls.Add(Me.GroupBox11)
        Me.pnlPerk.Controls.Add(Me.GroupBox6)
        Me.pnlPerk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlPerk.Location = New System.Drawing.Point(284, 317)
        Me.pnlPerk.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlPerk.Name = "pnlPerk"
        Me.pnlPerk.Size = New System.Drawing.Size(178, 99)
        Me.pnlPerk.TabIndex = 7
        Me.pnlPerk.Visible = False
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(12, 6)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(204, 18)
        Me.Label60.TabIndex = 9
        Me.Label60.Text = "Perk - Accomodation/ Car"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.GroupBox5)
        Me.GroupBox11.Controls.Add(Me.GroupBox3)
        Me.GroupBox11.Controls.Add(Me.chkAccomodation)
        Me.GroupBox11.Controls.Add(Me.cboPopulation)
        Me.GroupBox11.Controls.Add(Me.GroupBox2)
        Me.GroupBox11.Controls.Add(Me.GroupBox4)
        Me.GroupBox11.Location = New System.Drawing.Point(8, 26)
        Me.GroupBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox11.Size = New System.Drawing.Size(664, 452)
        Me.GroupBox11.TabIndex = 8
        Me.GroupBox11.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtFurnitureCost)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.txtFurnitureHire)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.rdoFurnished)
        Me.GroupBox5.Controls.Add(Me.rdoUnfurnished)
        Me.GroupBox5.Location = New System.Drawing.Point(5, 220)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Size = New System.Drawing.Size(637, 85)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Furniture Details"
        '
        'txtFurnitureCost
        '
        Me.txtFurnitureCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFurnitureCost.Location = New System.Drawing.Point(523, 53)
        Me.txtFurnitureCost.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFurnitureCost.Name = "txtFurnitureCost"
        Me.txtFurnitureCost.Size = New System.Drawing.Size(102, 26)
        Me.txtFurnitureCost.TabIndex = 14
        Me.txtFurnitureCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(383, 57)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(135, 20)
        Me.Label17.TabIndex = 13
        Me.Label17.Text = "Cost of Furniture"
        '
        'txtFurnitureHire
        '
        Me.txtFurnitureHire.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFurnitureHire.Location = New System.Drawing.Point(279, 54)
        Me.txtFurnitureHire.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFurnitureHire.Name = "txtFurnitureHire"
        Me.txtFurnitureHire.Size = New System.Drawing.Size(102, 26)
        Me.txtFurnitureHire.TabIndex = 12
        Me.txtFurnitureHire.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 54)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(263, 20)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Monthly Hire Charges of Furniture"
        '
        'rdoFurnished
        '
        Me.rdoFurnished.AutoSize = True
        Me.rdoFurnished.Location = New System.Drawing.Point(11, 22)
        Me.rdoFurnished.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoFurnished.Name = "rdoFurnished"
        Me.rdoFurnished.Size = New System.Drawing.Size(104, 24)
        Me.rdoFurnished.TabIndex = 2
        Me.rdoFurnished.TabStop = True
        Me.rdoFurnished.Text = "Furnished"
        Me.rdoFurnished.UseVisualStyleBackColor = True
        '
        'rdoUnfurnished
        '
        Me.rdoUnfurnished.AutoSize = True
        Me.rdoUnfurnished.Location = New System.Drawing.Point(257, 22)
        Me.rdoUnfurnished.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoUnfurnished.Name = "rdoUnfurnished"
        Me.rdoUnfurnished.Size = New System.Drawing.Size(120, 24)
        Me.rdoUnfurnished.TabIndex = 0
        Me.rdoUnfurnished.TabStop = True
        Me.rdoUnfurnished.Text = "Unfurnished"
        Me.rdoUnfurnished.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rdooptAccoEmpRemoteArea)
        Me.GroupBox3.Controls.Add(Me.rdoAccoOther)
        Me.GroupBox3.Controls.Add(Me.rdoAccoGovtEmp)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 65)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(637, 94)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Category of Employee"
        '
        'rdooptAccoEmpRemoteArea
        '
        Me.rdooptAccoEmpRemoteArea.AutoSize = True
        Me.rdooptAccoEmpRemoteArea.Location = New System.Drawing.Point(8, 64)
        Me.rdooptAccoEmpRemoteArea.Margin = New System.Windows.Forms.Padding(4)
        Me.rdooptAccoEmpRemoteArea.Name = "rdooptAccoEmpRemoteArea"
        Me.rdooptAccoEmpRemoteArea.Size = New System.Drawing.Size(536, 24)
        Me.rdooptAccoEmpRemoteArea.TabIndex = 3
        Me.rdooptAccoEmpRemoteArea.TabStop = True
        Me.rdooptAccoEmpRemoteArea.Text = "Employee working at remote area or project execution site (Exempt)"
        Me.rdooptAccoEmpRemoteArea.UseVisualStyleBackColor = True
        '
        'rdoAccoOther
        '
        Me.rdoAccoOther.AutoSize = True
        Me.rdoAccoOther.Location = New System.Drawing.Point(368, 26)
        Me.rdoAccoOther.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoAccoOther.Name = "rdoAccoOther"
        Me.rdoAccoOther.Size = New System.Drawing.Size(150, 24)
        Me.rdoAccoOther.TabIndex = 2
        Me.rdoAccoOther.TabStop = True
        Me.rdoAccoOther.Text = "Other Employee"
        Me.rdoAccoOther.UseVisualStyleBackColor = True
        '
        'rdoAccoGovtEmp
        '
        Me.rdoAccoGovtEmp.AutoSize = True
        Me.rdoAccoGovtEmp.Location = New System.Drawing.Point(8, 27)
        Me.rdoAccoGovtEmp.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoAccoGovtEmp.Name = "rdoAccoGovtEmp"
        Me.rdoAccoGovtEmp.Size = New System.Drawing.Size(311, 24)
        Me.rdoAccoGovtEmp.TabIndex = 0
        Me.rdoAccoGovtEmp.TabStop = True
        Me.rdoAccoGovtEmp.Text = "Union or State Government Employee"
        Me.rdoAccoGovtEmp.UseVisualStyleBackColor = True
        '
        'chkAccomodation
        '
        Me.chkAccomodation.AutoSize = True
        Me.chkAccomodation.Location = New System.Drawing.Point(1, 0)
        Me.chkAccomodation.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAccomodation.Name = "chkAccomodation"
        Me.chkAccomodation.Size = New System.Drawing.Size(356, 24)
        Me.chkAccomodation.TabIndex = 6
        Me.chkAccomodation.Text = "Rent Free or Consessional Accommodation"
        Me.chkAccomodation.UseVisualStyleBackColor = True
        '
        'cboPopulation
        '
        Me.cboPopulation.FormattingEnabled = True
        Me.cboPopulation.Items.AddRange(New Object() {"Population of city not exceeding 10 lacs", "Population of city exceeding 10 lacs", "Population of city exceeding 25 lacs"})
        Me.cboPopulation.Location = New System.Drawing.Point(28, 31)
        Me.cboPopulation.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPopulation.Name = "cboPopulation"
        Me.cboPopulation.Size = New System.Drawing.Size(391, 28)
        Me.cboPopulation.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.txtRentChargedbyEyer)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.txtRentFreeAccoM)
        Me.GroupBox2.Controls.Add(Me.txtRentGovt)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 308)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(637, 134)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Monthly Rent Details"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(247, 16)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(114, 20)
        Me.Label23.TabIndex = 10
        Me.Label23.Text = "Rs. per Month"
        '
        'txtRentChargedbyEyer
        '
        Me.txtRentChargedbyEyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRentChargedbyEyer.Location = New System.Drawing.Point(497, 97)
        Me.txtRentChargedbyEyer.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRentChargedbyEyer.Name = "txtRentChargedbyEyer"
        Me.txtRentChargedbyEyer.Size = New System.Drawing.Size(135, 26)
        Me.txtRentChargedbyEyer.TabIndex = 9
        Me.txtRentChargedbyEyer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(11, 100)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(463, 20)
        Me.Label22.TabIndex = 8
        Me.Label22.Text = "Amount paid by the employee for such facility during the year"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(383, 69)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(64, 20)
        Me.Label21.TabIndex = 7
        Me.Label21.Text = "Months"
        '
        'txtRentFreeAccoM
        '
        Me.txtRentFreeAccoM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRentFreeAccoM.Location = New System.Drawing.Point(316, 65)
        Me.txtRentFreeAccoM.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRentFreeAccoM.Name = "txtRentFreeAccoM"
        Me.txtRentFreeAccoM.Size = New System.Drawing.Size(65, 26)
        Me.txtRentFreeAccoM.TabIndex = 6
        Me.txtRentFreeAccoM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRentGovt
        '
        Me.txtRentGovt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRentGovt.Location = New System.Drawing.Point(505, 32)
        Me.txtRentGovt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRentGovt.Name = "txtRentGovt"
        Me.txtRentGovt.Size = New System.Drawing.Size(121, 26)
        Me.txtRentGovt.TabIndex = 5
        Me.txtRentGovt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(9, 66)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(282, 20)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Rent free Accomodation provided for"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(9, 36)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(356, 20)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "Rent in Accordance with rules framed by Govt."
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rdoAccoInHotel)
        Me.GroupBox4.Controls.Add(Me.rdoAccoHired)
        Me.GroupBox4.Controls.Add(Me.rdoAccoOwned)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 158)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(637, 57)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Accomodation  Details"
        '
        'rdoAccoInHotel
        '
        Me.rdoAccoInHotel.AutoSize = True
        Me.rdoAccoInHotel.Location = New System.Drawing.Point(460, 25)
        Me.rdoAccoInHotel.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoAccoInHotel.Name = "rdoAccoInHotel"
        Me.rdoAccoInHotel.Size = New System.Drawing.Size(102, 24)
        Me.rdoAccoInHotel.TabIndex = 3
        Me.rdoAccoInHotel.TabStop = True
        Me.rdoAccoInHotel.Text = "In a Hotel"
        Me.rdoAccoInHotel.UseVisualStyleBackColor = True
        '
        'rdoAccoHired
        '
        Me.rdoAccoHired.AutoSize = True
        Me.rdoAccoHired.Location = New System.Drawing.Point(211, 23)
        Me.rdoAccoHired.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoAccoHired.Name = "rdoAccoHired"
        Me.rdoAccoHired.Size = New System.Drawing.Size(226, 24)
        Me.rdoAccoHired.TabIndex = 2
        Me.rdoAccoHired.TabStop = True
        Me.rdoAccoHired.Text = "Leased/Hired by employer"
        Me.rdoAccoHired.UseVisualStyleBackColor = True
        '
        'rdoAccoOwned
        '
        Me.rdoAccoOwned.AutoSize = True
        Me.rdoAccoOwned.Location = New System.Drawing.Point(8, 25)
        Me.rdoAccoOwned.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoAccoOwned.Name = "rdoAccoOwned"
        Me.rdoAccoOwned.Size = New System.Drawing.Size(177, 24)
        Me.rdoAccoOwned.TabIndex = 0
        Me.rdoAccoOwned.TabStop = True
        Me.rdoAccoOwned.Text = "Owned by employer"
        Me.rdoAccoOwned.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkDriverProvided)
        Me.GroupBox6.Controls.Add(Me.rdoMotorCycle)
        Me.GroupBox6.Controls.Add(Me.rdoMotorCar)
        Me.GroupBox6.Controls.Add(Me.txtActualMotorExp)
        Me.GroupBox6.Controls.Add(Me.txtDepreciationOnCar)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.txtCarForMonths)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.GroupBox10)
        Me.GroupBox6.Controls.Add(Me.GroupBox9)
        Me.GroupBox6.Controls.Add(Me.GroupBox8)
        Me.GroupBox6.Controls.Add(Me.GroupBox7)
        Me.GroupBox6.Controls.Add(Me.chkMotorCar)
        Me.GroupBox6.Location = New System.Drawing.Point(683, 26)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Size = New System.Drawing.Size(643, 454)
        Me.GroupBox6.TabIndex = 7
        Me.GroupBox6.TabStop = False
        '
        'chkDriverProvided
        '
        Me.chkDriverProvided.AutoSize = True
        Me.chkDriverProvided.Location = New System.Drawing.Point(21, 313)
        Me.chkDriverProvided.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDriverProvided.Name = "chkDriverProvided"
        Me.chkDriverProvided.Size = New System.Drawing.Size(267, 24)
        Me.chkDriverProvided.TabIndex = 16
        Me.chkDriverProvided.Text = "Chauffeur provided by employer"
        Me.chkDriverProvided.UseVisualStyleBackColor = True
        '
        'rdoMotorCycle
        '
        Me.rdoMotorCycle.AutoSize = True
        Me.rdoMotorCycle.Location = New System.Drawing.Point(339, 34)
        Me.rdoMotorCycle.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoMotorCycle.Name = "rdoMotorCycle"
        Me.rdoMotorCycle.Size = New System.Drawing.Size(160, 24)
        Me.rdoMotorCycle.TabIndex = 15
        Me.rdoMotorCycle.TabStop = True
        Me.rdoMotorCycle.Text = "Other Automotive"
        Me.rdoMotorCycle.UseVisualStyleBackColor = True
        '
        'rdoMotorCar
        '
        Me.rdoMotorCar.AutoSize = True
        Me.rdoMotorCar.Location = New System.Drawing.Point(68, 34)
        Me.rdoMotorCar.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoMotorCar.Name = "rdoMotorCar"
        Me.rdoMotorCar.Size = New System.Drawing.Size(105, 24)
        Me.rdoMotorCar.TabIndex = 14
        Me.rdoMotorCar.TabStop = True
        Me.rdoMotorCar.Text = "Motor Car"
        Me.rdoMotorCar.UseVisualStyleBackColor = True
        '
        'txtActualMotorExp
        '
        Me.txtActualMotorExp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtActualMotorExp.Location = New System.Drawing.Point(384, 336)
        Me.txtActualMotorExp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtActualMotorExp.Name = "txtActualMotorExp"
        Me.txtActualMotorExp.Size = New System.Drawing.Size(135, 26)
        Me.txtActualMotorExp.TabIndex = 11
        Me.txtActualMotorExp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDepreciationOnCar
        '
        Me.txtDepreciationOnCar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDepreciationOnCar.Location = New System.Drawing.Point(384, 364)
        Me.txtDepreciationOnCar.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDepreciationOnCar.Name = "txtDepreciationOnCar"
        Me.txtDepreciationOnCar.Size = New System.Drawing.Size(135, 26)
        Me.txtDepreciationOnCar.TabIndex = 10
        Me.txtDepreciationOnCar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(421, 401)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(64, 20)
        Me.Label26.TabIndex = 9
        Me.Label26.Text = "Months"
        '
        'txtCarForMonths
        '
        Me.txtCarForMonths.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCarForMonths.Location = New System.Drawing.Point(355, 398)
        Me.txtCarForMonths.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCarForMonths.Name = "txtCarForMonths"
        Me.txtCarForMonths.Size = New System.Drawing.Size(65, 26)
        Me.txtCarForMonths.TabIndex = 8
        Me.txtCarForMonths.Text = "12"
        Me.txtCarForMonths.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(15, 402)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(311, 20)
        Me.Label25.TabIndex = 7
        Me.Label25.Text = "Vehicle and/or maintenance Provided for"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(15, 368)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(235, 20)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "Depreciation on the Motor Car"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(15, 341)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(336, 20)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "Actual expenditure incurred by the employer"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.rdoPrivatePourpose)
        Me.GroupBox10.Controls.Add(Me.rdoBothPourpose)
        Me.GroupBox10.Location = New System.Drawing.Point(8, 183)
        Me.GroupBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox10.Size = New System.Drawing.Size(267, 108)
        Me.GroupBox10.TabIndex = 4
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Purpose of uses"
        '
        'rdoPrivatePourpose
        '
        Me.rdoPrivatePourpose.AutoSize = True
        Me.rdoPrivatePourpose.Location = New System.Drawing.Point(28, 70)
        Me.rdoPrivatePourpose.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoPrivatePourpose.Name = "rdoPrivatePourpose"
        Me.rdoPrivatePourpose.Size = New System.Drawing.Size(121, 24)
        Me.rdoPrivatePourpose.TabIndex = 19
        Me.rdoPrivatePourpose.TabStop = True
        Me.rdoPrivatePourpose.Text = "Private Only"
        Me.rdoPrivatePourpose.UseVisualStyleBackColor = True
        '
        'rdoBothPourpose
        '
        Me.rdoBothPourpose.AutoSize = True
        Me.rdoBothPourpose.Location = New System.Drawing.Point(28, 28)
        Me.rdoBothPourpose.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoBothPourpose.Name = "rdoBothPourpose"
        Me.rdoBothPourpose.Size = New System.Drawing.Size(172, 24)
        Me.rdoBothPourpose.TabIndex = 18
        Me.rdoBothPourpose.TabStop = True
        Me.rdoBothPourpose.Text = "Private and Official"
        Me.rdoBothPourpose.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.rdoAbove16Lit)
        Me.GroupBox9.Controls.Add(Me.rdoBelow16Lit)
        Me.GroupBox9.Location = New System.Drawing.Point(323, 183)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox9.Size = New System.Drawing.Size(267, 108)
        Me.GroupBox9.TabIndex = 4
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Cubic Capacity"
        '
        'rdoAbove16Lit
        '
        Me.rdoAbove16Lit.AutoSize = True
        Me.rdoAbove16Lit.Location = New System.Drawing.Point(25, 70)
        Me.rdoAbove16Lit.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoAbove16Lit.Name = "rdoAbove16Lit"
        Me.rdoAbove16Lit.Size = New System.Drawing.Size(151, 24)
        Me.rdoAbove16Lit.TabIndex = 19
        Me.rdoAbove16Lit.TabStop = True
        Me.rdoAbove16Lit.Text = "Above 1.6 Litres"
        Me.rdoAbove16Lit.UseVisualStyleBackColor = True
        '
        'rdoBelow16Lit
        '
        Me.rdoBelow16Lit.AutoSize = True
        Me.rdoBelow16Lit.Location = New System.Drawing.Point(25, 28)
        Me.rdoBelow16Lit.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoBelow16Lit.Name = "rdoBelow16Lit"
        Me.rdoBelow16Lit.Size = New System.Drawing.Size(151, 24)
        Me.rdoBelow16Lit.TabIndex = 18
        Me.rdoBelow16Lit.TabStop = True
        Me.rdoBelow16Lit.Text = "Below 1.6 Litres"
        Me.rdoBelow16Lit.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.rdoMaintEmployee)
        Me.GroupBox8.Controls.Add(Me.rdoMaintEmployer)
        Me.GroupBox8.Location = New System.Drawing.Point(323, 75)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Size = New System.Drawing.Size(267, 102)
        Me.GroupBox8.TabIndex = 3
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Maintained by"
        '
        'rdoMaintEmployee
        '
        Me.rdoMaintEmployee.AutoSize = True
        Me.rdoMaintEmployee.Location = New System.Drawing.Point(25, 68)
        Me.rdoMaintEmployee.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoMaintEmployee.Name = "rdoMaintEmployee"
        Me.rdoMaintEmployee.Size = New System.Drawing.Size(103, 24)
        Me.rdoMaintEmployee.TabIndex = 19
        Me.rdoMaintEmployee.TabStop = True
        Me.rdoMaintEmployee.Text = "Employee"
        Me.rdoMaintEmployee.UseVisualStyleBackColor = True
        '
        'rdoMaintEmployer
        '
        Me.rdoMaintEmployer.AutoSize = True
        Me.rdoMaintEmployer.Location = New System.Drawing.Point(21, 27)
        Me.rdoMaintEmployer.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoMaintEmployer.Name = "rdoMaintEmployer"
        Me.rdoMaintEmployer.Size = New System.Drawing.Size(100, 24)
        Me.rdoMaintEmployer.TabIndex = 18
        Me.rdoMaintEmployer.TabStop = True
        Me.rdoMaintEmployer.Text = "Employer"
        Me.rdoMaintEmployer.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rdoOwnEmployee)
        Me.GroupBox7.Controls.Add(Me.rdoOwnEmployer)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 75)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Size = New System.Drawing.Size(267, 102)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Owned by"
        '
        'rdoOwnEmployee
        '
        Me.rdoOwnEmployee.AutoSize = True
        Me.rdoOwnEmployee.Location = New System.Drawing.Point(28, 68)
        Me.rdoOwnEmployee.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoOwnEmployee.Name = "rdoOwnEmployee"
        Me.rdoOwnEmployee.Size = New System.Drawing.Size(103, 24)
        Me.rdoOwnEmployee.TabIndex = 17
        Me.rdoOwnEmployee.TabStop = True
        Me.rdoOwnEmployee.Text = "Employee"
        Me.rdoOwnEmployee.UseVisualStyleBackColor = True
        '
        'rdoOwnEmployer
        '
        Me.rdoOwnEmployer.AutoSize = True
        Me.rdoOwnEmployer.Location = New System.Drawing.Point(28, 26)
        Me.rdoOwnEmployer.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoOwnEmployer.Name = "rdoOwnEmployer"
        Me.rdoOwnEmployer.Size = New System.Drawing.Size(100, 24)
        Me.rdoOwnEmployer.TabIndex = 16
        Me.rdoOwnEmployer.TabStop = True
        Me.rdoOwnEmployer.Text = "Employer"
        Me.rdoOwnEmployer.UseVisualStyleBackColor = True
        '
        'chkMotorCar
        '
        Me.chkMotorCar.AutoSize = True
        Me.chkMotorCar.Location = New System.Drawing.Point(11, 0)
        Me.chkMotorCar.Margin = New System.Windows.Forms.Padding(4)
        Me.chkMotorCar.Name = "chkMotorCar"
        Me.chkMotorCar.Size = New System.Drawing.Size(111, 24)
        Me.chkMotorCar.TabIndex = 0
        Me.chkMotorCar.Text = " Motor Car"
        Me.chkMotorCar.UseVisualStyleBackColor = True
        '
        'btnArrears
        '
        Me.btnArrears.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnArrears.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnArrears.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArrears.Location = New System.Drawing.Point(1009, 282)
        Me.btnArrears.Margin = New System.Windows.Forms.Padding(4)
        Me.btnArrears.Name = "btnArrears"
        Me.btnArrears.Size = New System.Drawing.Size(111, 31)
        Me.btnArrears.TabIndex = 296
        Me.btnArrears.Text = "&Arrears"
        Me.btnArrears.UseVisualStyleBackColor = True
        '
        'Label78
        '
        Me.Label78.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label78.Location = New System.Drawing.Point(561, 7)
        Me.Label78.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(2, 24)
        Me.Label78.TabIndex = 295
        '
        'Label77
        '
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label77.Location = New System.Drawing.Point(507, 9)
        Me.Label77.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(2, 24)
        Me.Label77.TabIndex = 294
        '
        'Label76
        '
        Me.Label76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label76.Location = New System.Drawing.Point(437, 9)
        Me.Label76.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(2, 24)
        Me.Label76.TabIndex = 293
        '
        'Label75
        '
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label75.Location = New System.Drawing.Point(381, 9)
        Me.Label75.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(2, 24)
        Me.Label75.TabIndex = 292
        '
        'picFillfrom24Q
        '
        Me.picFillfrom24Q.BackgroundImage = My.Resources.Resources.eTDS
        Me.picFillfrom24Q.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picFillfrom24Q.Location = New System.Drawing.Point(392, 7)
        Me.picFillfrom24Q.Margin = New System.Windows.Forms.Padding(4)
        Me.picFillfrom24Q.Name = "picFillfrom24Q"
        Me.picFillfrom24Q.Size = New System.Drawing.Size(35, 25)
        Me.picFillfrom24Q.TabIndex = 291
        Me.picFillfrom24Q.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picFillfrom24Q, "Fill Salary, House Property, Other Sources and Deduction Chapter VIA from TDS Ret" & _
        "urn 24Q 4th Quarter.")
        '
        'picMaster
        '
        Me.picMaster.BackgroundImage = CType(resources.GetObject("picMaster.BackgroundImage"), System.Drawing.Image)
        Me.picMaster.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picMaster.Location = New System.Drawing.Point(517, 7)
        Me.picMaster.Margin = New System.Windows.Forms.Padding(4)
        Me.picMaster.Name = "picMaster"
        Me.picMaster.Size = New System.Drawing.Size(35, 25)
        Me.picMaster.TabIndex = 290
        Me.picMaster.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMaster, "Open Employer Master Details.")
        '
        'picPreviousData
        '
        Me.picPreviousData.BackgroundImage = My.Resources.Resources.PreData2
        Me.picPreviousData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPreviousData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPreviousData.Location = New System.Drawing.Point(448, 7)
        Me.picPreviousData.Margin = New System.Windows.Forms.Padding(4)
        Me.picPreviousData.Name = "picPreviousData"
        Me.picPreviousData.Size = New System.Drawing.Size(54, 24)
        Me.picPreviousData.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPreviousData.TabIndex = 289
        Me.picPreviousData.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPreviousData, "View Previous Year Data [Alt+Y]")
        '
        'cboNoOfEmployer
        '
        Me.cboNoOfEmployer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNoOfEmployer.FormattingEnabled = True
        Me.cboNoOfEmployer.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.cboNoOfEmployer.Location = New System.Drawing.Point(892, 6)
        Me.cboNoOfEmployer.Margin = New System.Windows.Forms.Padding(4)
        Me.cboNoOfEmployer.Name = "cboNoOfEmployer"
        Me.cboNoOfEmployer.Size = New System.Drawing.Size(72, 24)
        Me.cboNoOfEmployer.TabIndex = 32
        Me.cboNoOfEmployer.Visible = False
        '
        'lblEmployer
        '
        Me.lblEmployer.AutoSize = True
        Me.lblEmployer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployer.Location = New System.Drawing.Point(676, 10)
        Me.lblEmployer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmployer.Name = "lblEmployer"
        Me.lblEmployer.Size = New System.Drawing.Size(202, 17)
        Me.lblEmployer.TabIndex = 31
        Me.lblEmployer.Text = "Select the No. of Employer"
        Me.lblEmployer.Visible = False
        '
        'chkSalFromForm16
        '
        Me.chkSalFromForm16.AutoSize = True
        Me.chkSalFromForm16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSalFromForm16.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkSalFromForm16.Location = New System.Drawing.Point(19, 7)
        Me.chkSalFromForm16.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSalFromForm16.Name = "chkSalFromForm16"
        Me.chkSalFromForm16.Size = New System.Drawing.Size(315, 22)
        Me.chkSalFromForm16.TabIndex = 30
        Me.chkSalFromForm16.Text = "Input Salary Details from Form No. 1&6"
        Me.chkSalFromForm16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkSalFromForm16.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.grbCrtl)
        Me.Panel2.Controls.Add(Me.txtNewTaxRegime)
        Me.Panel2.Controls.Add(Me.lblNewTaxRegime)
        Me.Panel2.Controls.Add(Me.chkStandardDed)
        Me.Panel2.Controls.Add(Me.picNext)
        Me.Panel2.Controls.Add(Me.txtStandardDed)
        Me.Panel2.Controls.Add(Me.TStButom)
        Me.Panel2.Controls.Add(Me.btnCompute)
        Me.Panel2.Controls.Add(Me.txtSalIncome)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 836)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1357, 52)
        Me.Panel2.TabIndex = 29
        '
        'grbCrtl
        '
        Me.grbCrtl.BackColor = System.Drawing.Color.Transparent
        Me.grbCrtl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.grbCrtl.Controls.Add(Me.Label14)
        Me.grbCrtl.Controls.Add(Me.Label44)
        Me.grbCrtl.Controls.Add(Me.Label65)
        Me.grbCrtl.Controls.Add(Me.Label66)
        Me.grbCrtl.Controls.Add(Me.Label67)
        Me.grbCrtl.Controls.Add(Me.Label68)
        Me.grbCrtl.Controls.Add(Me.Label69)
        Me.grbCrtl.Controls.Add(Me.btnSalary)
        Me.grbCrtl.Controls.Add(Me.btnHP)
        Me.grbCrtl.Controls.Add(Me.btnBusiness)
        Me.grbCrtl.Controls.Add(Me.btnCG)
        Me.grbCrtl.Controls.Add(Me.btnTaxDetails)
        Me.grbCrtl.Controls.Add(Me.btnDeduction)
        Me.grbCrtl.Controls.Add(Me.btnOS)
        Me.grbCrtl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCrtl.Location = New System.Drawing.Point(55, -5)
        Me.grbCrtl.Margin = New System.Windows.Forms.Padding(4)
        Me.grbCrtl.Name = "grbCrtl"
        Me.grbCrtl.Padding = New System.Windows.Forms.Padding(4)
        Me.grbCrtl.Size = New System.Drawing.Size(10, 54)
        Me.grbCrtl.TabIndex = 52
        Me.grbCrtl.TabStop = False
        Me.grbCrtl.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(596, 23)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
    End Sub

End Class
