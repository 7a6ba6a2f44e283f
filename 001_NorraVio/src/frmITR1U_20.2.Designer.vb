Partial Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmITR1U_20))
        Dim TipAppearance29 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType35 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance30 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType36 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.mskDOB)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TabPage1.Location = New System.Drawing.Point(124, 4)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1243, 655)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General Info"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'cboElectric
        '
        Me.cboElectric.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboElectric.DropDownWidth = 275
        Me.cboElectric.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboElectric.FormattingEnabled = True
        Me.cboElectric.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboElectric.Location = New System.Drawing.Point(879, 706)
        Me.cboElectric.Margin = New System.Windows.Forms.Padding(4)
        Me.cboElectric.Name = "cboElectric"
        Me.cboElectric.Size = New System.Drawing.Size(68, 25)
        Me.cboElectric.TabIndex = 172
        '
        'cboTravelExpenses
        '
        Me.cboTravelExpenses.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTravelExpenses.DropDownWidth = 275
        Me.cboTravelExpenses.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTravelExpenses.FormattingEnabled = True
        Me.cboTravelExpenses.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboTravelExpenses.Location = New System.Drawing.Point(879, 660)
        Me.cboTravelExpenses.Margin = New System.Windows.Forms.Padding(4)
        Me.cboTravelExpenses.Name = "cboTravelExpenses"
        Me.cboTravelExpenses.Size = New System.Drawing.Size(68, 25)
        Me.cboTravelExpenses.TabIndex = 171
        '
        'cboDiposited1Crore
        '
        Me.cboDiposited1Crore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDiposited1Crore.DropDownWidth = 275
        Me.cboDiposited1Crore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDiposited1Crore.FormattingEnabled = True
        Me.cboDiposited1Crore.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboDiposited1Crore.Location = New System.Drawing.Point(879, 610)
        Me.cboDiposited1Crore.Margin = New System.Windows.Forms.Padding(4)
        Me.cboDiposited1Crore.Name = "cboDiposited1Crore"
        Me.cboDiposited1Crore.Size = New System.Drawing.Size(68, 25)
        Me.cboDiposited1Crore.TabIndex = 170
        '
        'txtElectric
        '
        Me.txtElectric.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtElectric.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtElectric.Location = New System.Drawing.Point(955, 706)
        Me.txtElectric.Margin = New System.Windows.Forms.Padding(4)
        Me.txtElectric.Name = "txtElectric"
        Me.txtElectric.Size = New System.Drawing.Size(167, 23)
        Me.txtElectric.TabIndex = 169
        Me.txtElectric.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTravelExpenses
        '
        Me.txtTravelExpenses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTravelExpenses.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTravelExpenses.Location = New System.Drawing.Point(953, 658)
        Me.txtTravelExpenses.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTravelExpenses.Name = "txtTravelExpenses"
        Me.txtTravelExpenses.Size = New System.Drawing.Size(167, 23)
        Me.txtTravelExpenses.TabIndex = 168
        Me.txtTravelExpenses.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDiposited1Crore
        '
        Me.txtDiposited1Crore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiposited1Crore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiposited1Crore.Location = New System.Drawing.Point(955, 612)
        Me.txtDiposited1Crore.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDiposited1Crore.Name = "txtDiposited1Crore"
        Me.txtDiposited1Crore.Size = New System.Drawing.Size(167, 23)
        Me.txtDiposited1Crore.TabIndex = 167
        Me.txtDiposited1Crore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAadharId
        '
        Me.txtAadharId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAadharId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAadharId.Location = New System.Drawing.Point(828, 341)
        Me.txtAadharId.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAadharId.MaxLength = 30
        Me.txtAadharId.Name = "txtAadharId"
        Me.txtAadharId.Size = New System.Drawing.Size(294, 23)
        Me.txtAadharId.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtAadharId, resources.GetString("txtAadharId.ToolTip"))
        '
        'txtNoticeNumber
        '
        Me.txtNoticeNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoticeNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoticeNumber.Location = New System.Drawing.Point(821, 476)
        Me.txtNoticeNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNoticeNumber.MaxLength = 30
        Me.txtNoticeNumber.Name = "txtNoticeNumber"
        Me.txtNoticeNumber.Size = New System.Drawing.Size(297, 23)
        Me.txtNoticeNumber.TabIndex = 33
        '
        'txtAadharNo
        '
        Me.txtAadharNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAadharNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAadharNo.Location = New System.Drawing.Point(233, 347)
        Me.txtAadharNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAadharNo.MaxLength = 12
        Me.txtAadharNo.Name = "txtAadharNo"
        Me.txtAadharNo.Size = New System.Drawing.Size(294, 23)
        Me.txtAadharNo.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtAadharNo, "Adhar Number (12 digit)")
        '
        'txtAddress2
        '
        Me.txtAddress2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress2.Location = New System.Drawing.Point(828, 191)
        Me.txtAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(293, 23)
        Me.txtAddress2.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtAddress2, "Name of Premises/Building/Village")
        '
        'txtIntermediaryCity
        '
        Me.txtIntermediaryCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIntermediaryCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntermediaryCity.Location = New System.Drawing.Point(831, 763)
        Me.txtIntermediaryCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIntermediaryCity.Name = "txtIntermediaryCity"
        Me.txtIntermediaryCity.Size = New System.Drawing.Size(298, 23)
        Me.txtIntermediaryCity.TabIndex = 37
        '
        'txtIntemediaryName
        '
        Me.txtIntemediaryName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIntemediaryName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntemediaryName.Location = New System.Drawing.Point(336, 764)
        Me.txtIntemediaryName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIntemediaryName.Name = "txtIntemediaryName"
        Me.txtIntemediaryName.Size = New System.Drawing.Size(487, 23)
        Me.txtIntemediaryName.TabIndex = 36
        '
        'txtAcknowNo
        '
        Me.txtAcknowNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAcknowNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcknowNo.Location = New System.Drawing.Point(823, 411)
        Me.txtAcknowNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAcknowNo.Name = "txtAcknowNo"
        Me.txtAcknowNo.Size = New System.Drawing.Size(295, 23)
        Me.txtAcknowNo.TabIndex = 29
        '
        'txtMobileNo1
        '
        Me.txtMobileNo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMobileNo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobileNo1.Location = New System.Drawing.Point(828, 311)
        Me.txtMobileNo1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMobileNo1.MaxLength = 10
        Me.txtMobileNo1.Name = "txtMobileNo1"
        Me.txtMobileNo1.Size = New System.Drawing.Size(294, 23)
        Me.txtMobileNo1.TabIndex = 20
        Me.txtMobileNo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAddress4
        '
        Me.txtAddress4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress4.Location = New System.Drawing.Point(828, 220)
        Me.txtAddress4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress4.Name = "txtAddress4"
        Me.txtAddress4.Size = New System.Drawing.Size(293, 23)
        Me.txtAddress4.TabIndex = 10
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(233, 316)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(294, 23)
        Me.txtEmail.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.txtEmail, "Email Id is required for receiving copy of ITR-V")
        '
        'txtPIN
        '
        Me.txtPIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPIN.Location = New System.Drawing.Point(233, 286)
        Me.txtPIN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPIN.MaxLength = 6
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.Size = New System.Drawing.Size(107, 23)
        Me.txtPIN.TabIndex = 12
        Me.txtPIN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtPIN, "Fill 999999 in case of Foreign Address")
        '
        'txtCity
        '
        Me.txtCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.Location = New System.Drawing.Point(233, 255)
        Me.txtCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(293, 23)
        Me.txtCity.TabIndex = 11
        '
        'txtAddress3
        '
        Me.txtAddress3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress3.Location = New System.Drawing.Point(233, 224)
        Me.txtAddress3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.Size = New System.Drawing.Size(293, 23)
        Me.txtAddress3.TabIndex = 9
        '
        'txtAddress1
        '
        Me.txtAddress1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress1.Location = New System.Drawing.Point(233, 193)
        Me.txtAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(293, 23)
        Me.txtAddress1.TabIndex = 7
        '
        'txtLastName
        '
        Me.txtLastName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(828, 132)
        Me.txtLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(293, 23)
        Me.txtLastName.TabIndex = 2
        '
        'txtMiddleName
        '
        Me.txtMiddleName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMiddleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiddleName.Location = New System.Drawing.Point(531, 132)
        Me.txtMiddleName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(293, 23)
        Me.txtMiddleName.TabIndex = 1
        '
        'txtFirstName
        '
        Me.txtFirstName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(233, 132)
        Me.txtFirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(293, 23)
        Me.txtFirstName.TabIndex = 0
        '
        'Label103
        '
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.ForeColor = System.Drawing.Color.DarkRed
        Me.Label103.Location = New System.Drawing.Point(53, 708)
        Me.Label103.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(825, 43)
        Me.Label103.TabIndex = 166
        Me.Label103.Text = "Have you incurred expenditure of amount or aggregate of amount exceeding Rs. 1 la" & _
    "kh on consumption of electricity during the previous year?"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.DarkRed
        Me.Label27.Location = New System.Drawing.Point(53, 658)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(817, 48)
        Me.Label27.TabIndex = 165
        Me.Label27.Text = "Have you incurred expenditure of an amount or aggregate of amount exceeding Rs. 2" & _
    " lakhs for travel to a foreign country for yourself or for any other person?"
        '
        'Label99
        '
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.DarkRed
        Me.Label99.Location = New System.Drawing.Point(53, 612)
        Me.Label99.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(796, 48)
        Me.Label99.TabIndex = 164
        Me.Label99.Text = "Have you deposited amount or aggregate of amounts exceeding Rs. 1 Crore in one or" & _
    " more current account during the previous year?"
        '
        'Label91
        '
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.DarkRed
        Me.Label91.Location = New System.Drawing.Point(36, 558)
        Me.Label91.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(1051, 37)
        Me.Label91.TabIndex = 163
        Me.Label91.Text = resources.GetString("Label91.Text")
        '
        'cboSevenProvo
        '
        Me.cboSevenProvo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSevenProvo.DropDownWidth = 200
        Me.cboSevenProvo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSevenProvo.FormattingEnabled = True
        Me.cboSevenProvo.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboSevenProvo.Location = New System.Drawing.Point(1009, 527)
        Me.cboSevenProvo.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSevenProvo.Name = "cboSevenProvo"
        Me.cboSevenProvo.Size = New System.Drawing.Size(68, 25)
        Me.cboSevenProvo.TabIndex = 162
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.DarkRed
        Me.Label87.Location = New System.Drawing.Point(28, 533)
        Me.Label87.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(929, 17)
        Me.Label87.TabIndex = 161
        Me.Label87.Text = "Are you filing return of income under Seventh proviso to section 139(1) but other" & _
    "wise not required to furnish return of income?"
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(28, 480)
        Me.Label75.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(780, 48)
        Me.Label75.TabIndex = 80
        Me.Label75.Text = "If filed in response to notice u/s 139(9)/142(1)/148/153A/153C or order u/s 119(2)" & _
    "(b)- enter Unique Number/Document Identification Number (DIN)"
        '
        'cboReturnType
        '
        Me.cboReturnType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReturnType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReturnType.FormattingEnabled = True
        Me.cboReturnType.Items.AddRange(New Object() {"Original", "Revised", "Rectification", "Defective Return u/s139(9)"})
        Me.cboReturnType.Location = New System.Drawing.Point(824, 100)
        Me.cboReturnType.Margin = New System.Windows.Forms.Padding(4)
        Me.cboReturnType.Name = "cboReturnType"
        Me.cboReturnType.Size = New System.Drawing.Size(295, 25)
        Me.cboReturnType.TabIndex = 27
        '
        'lblHeader
        '
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.Maroon
        Me.lblHeader.Location = New System.Drawing.Point(8, 4)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(1163, 68)
        Me.lblHeader.TabIndex = 79
        Me.lblHeader.Text = resources.GetString("lblHeader.Text")
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label98
        '
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(591, 351)
        Me.Label98.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(195, 17)
        Me.Label98.TabIndex = 76
        Me.Label98.Text = "Aadhaar Enrolment Id"
        '
        'lblAdhar
        '
        Me.lblAdhar.AutoSize = True
        Me.lblAdhar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdhar.Location = New System.Drawing.Point(25, 350)
        Me.lblAdhar.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdhar.Name = "lblAdhar"
        Me.lblAdhar.Size = New System.Drawing.Size(99, 20)
        Me.lblAdhar.TabIndex = 73
        Me.lblAdhar.Text = "Aadhar No *"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 384)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(151, 20)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "FILING STATUS "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPAN
        '
        Me.txtPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPAN.Location = New System.Drawing.Point(827, 161)
        Me.txtPAN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPAN.Mask = "LLLLL0000L"
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.Size = New System.Drawing.Size(293, 23)
        Me.txtPAN.TabIndex = 6
        '
        'mskNoticeDate
        '
        Me.mskNoticeDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskNoticeDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskNoticeDate.Location = New System.Drawing.Point(233, 448)
        Me.mskNoticeDate.Margin = New System.Windows.Forms.Padding(4)
        Me.mskNoticeDate.Mask = "00/00/0000"
        Me.mskNoticeDate.Name = "mskNoticeDate"
        Me.mskNoticeDate.Size = New System.Drawing.Size(297, 23)
        Me.mskNoticeDate.TabIndex = 34
        Me.mskNoticeDate.ValidatingType = GetType(Date)
        '
        'Label86
        '
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(28, 449)
        Me.Label86.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(108, 23)
        Me.Label86.TabIndex = 68
        Me.Label86.Text = "Notice Date"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(588, 322)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 21)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = "Mobile No *"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 96)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(243, 20)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "Part-A Personal Information"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(588, 193)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(148, 20)
        Me.Label16.TabIndex = 59
        Me.Label16.Text = "Name of Premises"
        '
        'cboEmployerCategory
        '
        Me.cboEmployerCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmployerCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEmployerCategory.FormattingEnabled = True
        Me.cboEmployerCategory.Items.AddRange(New Object() {"Central Government", "State Government", "Public Sector Unit", "Pensioners", "Others", "Not Applicable"})
        Me.cboEmployerCategory.Location = New System.Drawing.Point(828, 281)
        Me.cboEmployerCategory.Margin = New System.Windows.Forms.Padding(4)
        Me.cboEmployerCategory.Name = "cboEmployerCategory"
        Me.cboEmployerCategory.Size = New System.Drawing.Size(292, 25)
        Me.cboEmployerCategory.TabIndex = 16
        '
        'chkERI
        '
        Me.chkERI.AutoSize = True
        Me.chkERI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkERI.Location = New System.Drawing.Point(37, 763)
        Me.chkERI.Margin = New System.Windows.Forms.Padding(4)
        Me.chkERI.Name = "chkERI"
        Me.chkERI.Size = New System.Drawing.Size(280, 24)
        Me.chkERI.TabIndex = 35
        Me.chkERI.Text = "e-Return Intermediary Name, City"
        Me.chkERI.UseVisualStyleBackColor = True
        '
        'cboReturnCode
        '
        Me.cboReturnCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReturnCode.DropDownWidth = 275
        Me.cboReturnCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReturnCode.FormattingEnabled = True
        Me.cboReturnCode.Items.AddRange(New Object() {"11-On or Before due date u/s 139(1)", "12-Belated u/s 139(4)", "13-In Response to Notice u/s 142(1)", "14-In Response to Notice u/s 148", "15-Response to Notice u/s 153A", "16-Response to Notice u/s 153C", "17-Revised u/s 139(5)", "18-Defective u/s 139(9)", "20-u/s 119(2)(b)", "21-139(8A)"})
        Me.cboReturnCode.Location = New System.Drawing.Point(233, 411)
        Me.cboReturnCode.Margin = New System.Windows.Forms.Padding(4)
        Me.cboReturnCode.Name = "cboReturnCode"
        Me.cboReturnCode.Size = New System.Drawing.Size(293, 25)
        Me.cboReturnCode.TabIndex = 25
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(25, 417)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(152, 20)
        Me.Label28.TabIndex = 48
        Me.Label28.Text = "Return Filling Code"
        '
        'txtRetDate
        '
        Me.txtRetDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRetDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetDate.Location = New System.Drawing.Point(821, 443)
        Me.txtRetDate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRetDate.Mask = "00/00/0000"
        Me.txtRetDate.Name = "txtRetDate"
        Me.txtRetDate.Size = New System.Drawing.Size(297, 23)
        Me.txtRetDate.TabIndex = 31
        Me.txtRetDate.ValidatingType = GetType(Date)
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(591, 448)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(178, 20)
        Me.Label24.TabIndex = 38
        Me.Label24.Text = "Date of Orignal Return"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(589, 411)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(181, 20)
        Me.Label23.TabIndex = 37
        Me.Label23.Text = "Original Return Ack No"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(681, 101)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(99, 18)
        Me.Label22.TabIndex = 36
        Me.Label22.Text = "Return Type"
        '
        'cboState
        '
        Me.cboState.DropDownHeight = 250
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.DropDownWidth = 225
        Me.cboState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboState.FormattingEnabled = True
        Me.cboState.IntegralHeight = False
        Me.cboState.Location = New System.Drawing.Point(828, 250)
        Me.cboState.Margin = New System.Windows.Forms.Padding(4)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(292, 25)
        Me.cboState.TabIndex = 13
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(25, 319)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(135, 20)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "E-mail Address *"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(588, 284)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(175, 20)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "Nature of Employment"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(28, 288)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 20)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "PIN *"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(588, 256)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 20)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "State *"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(24, 257)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(154, 20)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "Town/City/District *"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(588, 223)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(118, 20)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Area/Locality *"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(25, 226)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(198, 20)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Road/Street/Post Office *"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(25, 196)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(163, 20)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Flat Door Block No *"
        '
        'mskDOB
        '
        Me.mskDOB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskDOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDOB.Location = New System.Drawing.Point(233, 162)
        Me.mskDOB.Margin = New System.Windows.Forms.Padding(4)
        Me.mskDOB.Mask = "00/00/0000"
        Me.mskDOB.Name = "mskDOB"
        Me.mskDOB.Size = New System.Drawing.Size(126, 23)
        Me.mskDOB.TabIndex = 3
        Me.mskDOB.ValidatingType = GetType(Date)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(591, 162)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 20)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "PAN"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(25, 165)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(116, 20)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Date of Birth *"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(25, 134)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Name *"
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.Add(Me.sprOS)
        Me.TabPage2.Controls.Add(Me.sprSalAllowance)
        Me.TabPage2.Controls.Add(Me.txtDed57iia)
        Me.TabPage2.Controls.Add(Me.txtHPUnrealiseRent)
        Me.TabPage2.Controls.Add(Me.txtSalNet)
        Me.TabPage2.Controls.Add(Me.txtSal16iiDed)
        Me.TabPage2.Controls.Add(Me.txtSal16iiiDed)
        Me.TabPage2.Controls.Add(Me.txtSalLieu)
        Me.TabPage2.Controls.Add(Me.txtHPMuncipal)
        Me.TabPage2.Controls.Add(Me.txtHPAnnu)
        Me.TabPage2.Controls.Add(Me.txtHP30)
        Me.TabPage2.Controls.Add(Me.txtHpInterest)
        Me.TabPage2.Controls.Add(Me.txtSalAllow)
        Me.TabPage2.Controls.Add(Me.txtSalPer)
        Me.TabPage2.Controls.Add(Me.txtSal16iaDed)
        Me.TabPage2.Controls.Add(Me.txtHPRent)
        Me.TabPage2.Controls.Add(Me.txtSal)
        Me.TabPage2.Controls.Add(Me.txtGrossTotalIncome)
        Me.TabPage2.Controls.Add(Me.txtOtherIncome)
        Me.TabPage2.Controls.Add(Me.txtHouseIncome)
        Me.TabPage2.Controls.Add(Me.txtSalIncome)
        Me.TabPage2.Controls.Add(Me.Label97)
        Me.TabPage2.Controls.Add(Me.Label96)
        Me.TabPage2.Controls.Add(Me.Label95)
        Me.TabPage2.Controls.Add(Me.Label85)
        Me.TabPage2.Controls.Add(Me.Label63)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.Label112)
        Me.TabPage2.Controls.Add(Me.Label111)
        Me.TabPage2.Controls.Add(Me.Label110)
        Me.TabPage2.Controls.Add(Me.Label109)
        Me.TabPage2.Controls.Add(Me.Label108)
        Me.TabPage2.Controls.Add(Me.Label106)
        Me.TabPage2.Controls.Add(Me.Label105)
        Me.TabPage2.Controls.Add(Me.Label104)
        Me.TabPage2.Controls.Add(Me.Label102)
        Me.TabPage2.Controls.Add(Me.Label101)
        Me.TabPage2.Controls.Add(Me.Label100)
        Me.TabPage2.Controls.Add(Me.Label64)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.cboHPType)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Location = New System.Drawing.Point(124, 4)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1243, 655)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Income Details"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'sprOS
        '
        Me.sprOS.About = "3.0.2004.2005"
        Me.sprOS.AccessibleDescription = "sprOS, Sheet1, Row 0, Column 0, "
        Me.sprOS.BackColor = System.Drawing.Color.Transparent
        Me.sprOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprOS.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprOS.ContextMenuStrip = Me.mnuOption
        Me.sprOS.EditModeReplace = True
        Me.sprOS.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprOS.Location = New System.Drawing.Point(33, 655)
        Me.sprOS.Margin = New System.Windows.Forms.Padding(4)
        Me.sprOS.Name = "sprOS"
        Me.sprOS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprOS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOS_Sheet1})
        Me.sprOS.Size = New System.Drawing.Size(882, 91)
        Me.sprOS.TabIndex = 172
        TipAppearance29.BackColor = System.Drawing.SystemColors.Info
        TipAppearance29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance29.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprOS.TextTipAppearance = TipAppearance29
        Me.sprOS.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprOS.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'mnuOption
        '
        Me.mnuOption.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuOption.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInsertRow, Me.mnuDeleteRow, Me.mnuPreview, Me.mnuPrint})
        Me.mnuOption.Name = "ContextMenuStrip1"
        Me.mnuOption.Size = New System.Drawing.Size(156, 100)
        '
        'mnuInsertRow
        '
        Me.mnuInsertRow.Name = "mnuInsertRow"
        Me.mnuInsertRow.Size = New System.Drawing.Size(155, 24)
        Me.mnuInsertRow.Text = "Insert Row"
        '
        'mnuDeleteRow
        '
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuDeleteRow.Size = New System.Drawing.Size(155, 24)
        Me.mnuDeleteRow.Text = "Delete Row"
        '
        'mnuPreview
        '
        Me.mnuPreview.Name = "mnuPreview"
        Me.mnuPreview.Size = New System.Drawing.Size(155, 24)
        Me.mnuPreview.Text = "Preview"
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(155, 24)
        Me.mnuPrint.Text = "Print"
        '
        'sprOS_Sheet1
        '
        Me.sprOS_Sheet1.Reset()
        Me.sprOS_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprOS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprOS_Sheet1.ColumnCount = 3
        Me.sprOS_Sheet1.RowCount = 2
        Me.sprOS_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Nature of Income"
        Me.sprOS_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Description (if Any Other Selected)"
        Me.sprOS_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount"
        Me.sprOS_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        ComboBoxCellType35.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType35.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.[String]
        ComboBoxCellType35.ItemData = New String() {"SAV", "IFD", "TAX", "FAP", "OTH"}
        ComboBoxCellType35.Items = New String() {"Interest from Saving Account", "Interest from Deposit(Bank/Post Office/Cooperative Society)", "Interest from Income Tax Refund", "Family pension", "Any Other"}
        ComboBoxCellType35.ListWidth = 0
        ComboBoxCellType35.MaxDrop = 15
        ComboBoxCellType35.MaxLength = 1000
        Me.sprOS_Sheet1.Columns.Get(0).CellType = ComboBoxCellType35
        Me.sprOS_Sheet1.Columns.Get(0).Label = "Nature of Income"
        Me.sprOS_Sheet1.Columns.Get(0).Width = 297.0!
        Me.sprOS_Sheet1.Columns.Get(1).Label = "Description (if Any Other Selected)"
        Me.sprOS_Sheet1.Columns.Get(1).Width = 191.0!
        NumberCellType31.DecimalPlaces = 0
        NumberCellType31.MaximumValue = 99999999999999.0R
        NumberCellType31.MinimumValue = 0R
        Me.sprOS_Sheet1.Columns.Get(2).CellType = NumberCellType31
        Me.sprOS_Sheet1.Columns.Get(2).Label = "Amount"
        Me.sprOS_Sheet1.Columns.Get(2).Width = 112.0!
        Me.sprOS_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprOS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprSalAllowance
        '
        Me.sprSalAllowance.About = "3.0.2004.2005"
        Me.sprSalAllowance.AccessibleDescription = "sprSalAllowance, Sheet1, Row 0, Column 0, "
        Me.sprSalAllowance.BackColor = System.Drawing.Color.Transparent
        Me.sprSalAllowance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSalAllowance.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSalAllowance.ContextMenuStrip = Me.mnuOption
        Me.sprSalAllowance.EditModeReplace = True
        Me.sprSalAllowance.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSalAllowance.Location = New System.Drawing.Point(55, 128)
        Me.sprSalAllowance.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSalAllowance.Name = "sprSalAllowance"
        Me.sprSalAllowance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSalAllowance.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSalAllowance_Sheet1})
        Me.sprSalAllowance.Size = New System.Drawing.Size(1022, 83)
        Me.sprSalAllowance.TabIndex = 171
        TipAppearance30.BackColor = System.Drawing.SystemColors.Info
        TipAppearance30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance30.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSalAllowance.TextTipAppearance = TipAppearance30
        Me.sprSalAllowance.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSalAllowance.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprSalAllowance_Sheet1
        '
        Me.sprSalAllowance_Sheet1.Reset()
        Me.sprSalAllowance_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSalAllowance_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSalAllowance_Sheet1.ColumnCount = 3
        Me.sprSalAllowance_Sheet1.RowCount = 2
        Me.sprSalAllowance_Sheet1.Cells.Get(0, 1).Tag = ""
        Me.sprSalAllowance_Sheet1.Cells.Get(1, 1).Tag = ""
        Me.sprSalAllowance_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Nature of Income"
        Me.sprSalAllowance_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Description (if Any Other Selected)"
        Me.sprSalAllowance_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount"
        Me.sprSalAllowance_Sheet1.ColumnHeader.Rows.Get(0).Height = 26.0!
        ComboBoxCellType36.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType36.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.[String]
        ComboBoxCellType36.ItemData = New String() {"10(5)", "10(6)", "10(7)", "10(10)", "10(10A)", "10(10AA)", "10(10B)(i)", "10(10B)(ii)", "10(10C)", "10(10CC)", "10(13A)", "10(14)(i)", "10(14)(ii)", "OTH"}
        ComboBoxCellType36.Items = New String() {"Sec 10(5)-Leave Travel allowance", "Sec 10(6)-Remuneration received as an official, by whatever name called, of an embassy, high commission etc", "Sec 10(7)-Allowances or perquisites paid or allowed as such outside India by the Government to a citizen of India for rendering service outside India", "Sec 10(10)-Death-cum-retirement gratuity received", "Sec 10(10A)-Commuted value of pension received", "Sec 10(10AA)-Earned leave encashment", "Sec 10(10B)(i)-First proviso - Compensation limit notified by CG in the Official Gazette", "Sec 10(10B)(ii)-Second proviso - Compensation under scheme approved by the Central Government", "Sec 10(10C)-Amount received on voluntary retirement or termination of service", "Sec 10(10CC)-Tax paid by employer on non-monetary perquisite", "Sec 10(13A)-Allowance to meet expenditure incurred on house rent", resources.GetString("ComboBoxCellType2.Items"), "Sec 10(14)(ii)-Allowances or benefits not in a nature of perquisite specifically gr" & _
                "anted in performance of duties of office or employment", "Any Other"}
        ComboBoxCellType36.ListWidth = 0
        ComboBoxCellType36.MaxDrop = 15
        ComboBoxCellType36.MaxLength = 1000
        Me.sprSalAllowance_Sheet1.Columns.Get(0).CellType = ComboBoxCellType36
        Me.sprSalAllowance_Sheet1.Columns.Get(0).Label = "Nature of Income"
        Me.sprSalAllowance_Sheet1.Columns.Get(0).Width = 405.0!
        Me.sprSalAllowance_Sheet1.Columns.Get(1).Label = "Description (if Any Other Selected)"
        Me.sprSalAllowance_Sheet1.Columns.Get(1).Width = 179.0!
        NumberCellType32.DecimalPlaces = 0
        NumberCellType32.MaximumValue = 99999999999999.0R
        NumberCellType32.MinimumValue = 0R
        Me.sprSalAllowance_Sheet1.Columns.Get(2).CellType = NumberCellType32
        Me.sprSalAllowance_Sheet1.Columns.Get(2).Label = "Amount"
        Me.sprSalAllowance_Sheet1.Columns.Get(2).Width = 123.0!
        Me.sprSalAllowance_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSalAllowance_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtDed57iia
        '
        Me.txtDed57iia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDed57iia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDed57iia.Location = New System.Drawing.Point(541, 754)
        Me.txtDed57iia.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDed57iia.Name = "txtDed57iia"
        Me.txtDed57iia.Size = New System.Drawing.Size(155, 23)
        Me.txtDed57iia.TabIndex = 170
        Me.txtDed57iia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtDed57iia, "Deduction u/s 57(iia) cannot exceed lower of 1/3 of family pension or Rs. 15,000")
        '
        'txtHPUnrealiseRent
        '
        Me.txtHPUnrealiseRent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHPUnrealiseRent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPUnrealiseRent.Location = New System.Drawing.Point(663, 561)
        Me.txtHPUnrealiseRent.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHPUnrealiseRent.Name = "txtHPUnrealiseRent"
        Me.txtHPUnrealiseRent.Size = New System.Drawing.Size(194, 23)
        Me.txtHPUnrealiseRent.TabIndex = 168
        Me.txtHPUnrealiseRent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalNet
        '
        Me.txtSalNet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalNet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalNet.Location = New System.Drawing.Point(927, 246)
        Me.txtSalNet.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSalNet.Name = "txtSalNet"
        Me.txtSalNet.ReadOnly = True
        Me.txtSalNet.Size = New System.Drawing.Size(194, 23)
        Me.txtSalNet.TabIndex = 166
        Me.txtSalNet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSal16iiDed
        '
        Me.txtSal16iiDed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSal16iiDed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSal16iiDed.Location = New System.Drawing.Point(456, 283)
        Me.txtSal16iiDed.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSal16iiDed.Name = "txtSal16iiDed"
        Me.txtSal16iiDed.Size = New System.Drawing.Size(194, 23)
        Me.txtSal16iiDed.TabIndex = 165
        Me.txtSal16iiDed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSal16iiiDed
        '
        Me.txtSal16iiiDed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSal16iiiDed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSal16iiiDed.Location = New System.Drawing.Point(456, 310)
        Me.txtSal16iiiDed.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSal16iiiDed.Name = "txtSal16iiiDed"
        Me.txtSal16iiiDed.Size = New System.Drawing.Size(194, 23)
        Me.txtSal16iiiDed.TabIndex = 164
        Me.txtSal16iiiDed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalLieu
        '
        Me.txtSalLieu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalLieu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalLieu.Location = New System.Drawing.Point(1039, 69)
        Me.txtSalLieu.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSalLieu.Name = "txtSalLieu"
        Me.txtSalLieu.Size = New System.Drawing.Size(118, 23)
        Me.txtSalLieu.TabIndex = 3
        Me.txtSalLieu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHPMuncipal
        '
        Me.txtHPMuncipal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHPMuncipal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPMuncipal.Location = New System.Drawing.Point(663, 438)
        Me.txtHPMuncipal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHPMuncipal.Name = "txtHPMuncipal"
        Me.txtHPMuncipal.Size = New System.Drawing.Size(194, 23)
        Me.txtHPMuncipal.TabIndex = 8
        Me.txtHPMuncipal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHPAnnu
        '
        Me.txtHPAnnu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHPAnnu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPAnnu.Location = New System.Drawing.Point(663, 469)
        Me.txtHPAnnu.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHPAnnu.Name = "txtHPAnnu"
        Me.txtHPAnnu.ReadOnly = True
        Me.txtHPAnnu.Size = New System.Drawing.Size(194, 23)
        Me.txtHPAnnu.TabIndex = 9
        Me.txtHPAnnu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHP30
        '
        Me.txtHP30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHP30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHP30.Location = New System.Drawing.Point(663, 500)
        Me.txtHP30.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHP30.Name = "txtHP30"
        Me.txtHP30.Size = New System.Drawing.Size(194, 23)
        Me.txtHP30.TabIndex = 10
        Me.txtHP30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHpInterest
        '
        Me.txtHpInterest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHpInterest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHpInterest.Location = New System.Drawing.Point(663, 530)
        Me.txtHpInterest.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHpInterest.Name = "txtHpInterest"
        Me.txtHpInterest.Size = New System.Drawing.Size(194, 23)
        Me.txtHpInterest.TabIndex = 11
        Me.txtHpInterest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalAllow
        '
        Me.txtSalAllow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalAllow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalAllow.Location = New System.Drawing.Point(927, 217)
        Me.txtSalAllow.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSalAllow.Name = "txtSalAllow"
        Me.txtSalAllow.ReadOnly = True
        Me.txtSalAllow.Size = New System.Drawing.Size(194, 23)
        Me.txtSalAllow.TabIndex = 1
        Me.txtSalAllow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalPer
        '
        Me.txtSalPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
