Partial Class frmITR1_19
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmITR1_19))
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.cboReturnCode.Items.AddRange(New Object() {"11-On or Before due date u/s 139(1)", "12-Belated u/s 139(4)", "13-In Response to Notice u/s 142(1)", "14-In Response to Notice u/s 148", "15-Response to Notice u/s 153A", "16-Response to Notice u/s 153C", "17-Revised u/s 139(5)", "18-Defective u/s 139(9)", "20-u/s 119(2)(b)"})
        Me.cboReturnCode.Location = New System.Drawing.Point(175, 352)
        Me.cboReturnCode.Name = "cboReturnCode"
        Me.cboReturnCode.Size = New System.Drawing.Size(221, 21)
        Me.cboReturnCode.TabIndex = 25
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(19, 357)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(121, 16)
        Me.Label28.TabIndex = 48
        Me.Label28.Text = "Return Filling Code"
        Me.txtRetDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRetDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetDate.Location = New System.Drawing.Point(175, 379)
        Me.txtRetDate.Mask = "00/00/0000"
        Me.txtRetDate.Name = "txtRetDate"
        Me.txtRetDate.Size = New System.Drawing.Size(223, 20)
        Me.txtRetDate.TabIndex = 31
        Me.txtRetDate.ValidatingType = GetType(Date)
        Me.txtAcknowNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAcknowNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcknowNo.Location = New System.Drawing.Point(617, 352)
        Me.txtAcknowNo.Name = "txtAcknowNo"
        Me.txtAcknowNo.Size = New System.Drawing.Size(222, 20)
        Me.txtAcknowNo.TabIndex = 29
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(19, 379)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(139, 16)
        Me.Label24.TabIndex = 38
        Me.Label24.Text = "Date of Orignal Return"
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(442, 352)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(143, 16)
        Me.Label23.TabIndex = 37
        Me.Label23.Text = "Original Return Ack No"
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(526, 84)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(84, 15)
        Me.Label22.TabIndex = 36
        Me.Label22.Text = "Return Type"
        Me.txtMobileNo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMobileNo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobileNo1.Location = New System.Drawing.Point(621, 258)
        Me.txtMobileNo1.MaxLength = 10
        Me.txtMobileNo1.Name = "txtMobileNo1"
        Me.txtMobileNo1.Size = New System.Drawing.Size(221, 20)
        Me.txtMobileNo1.TabIndex = 20
        Me.txtMobileNo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.cboState.DropDownHeight = 250
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.DropDownWidth = 225
        Me.cboState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboState.FormattingEnabled = True
        Me.cboState.IntegralHeight = False
        Me.cboState.Location = New System.Drawing.Point(621, 203)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(220, 21)
        Me.cboState.TabIndex = 13
        Me.txtAddress4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress4.Location = New System.Drawing.Point(621, 179)
        Me.txtAddress4.Name = "txtAddress4"
        Me.txtAddress4.Size = New System.Drawing.Size(220, 20)
        Me.txtAddress4.TabIndex = 10
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(175, 260)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(221, 20)
        Me.txtEmail.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.txtEmail, "Email Id is required for receiving copy of ITR-V")
        Me.txtPIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPIN.Location = New System.Drawing.Point(175, 227)
        Me.txtPIN.MaxLength = 6
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.Size = New System.Drawing.Size(81, 20)
        Me.txtPIN.TabIndex = 12
        Me.txtPIN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtPIN, "Fill 999999 in case of Foreign Address")
        Me.txtCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.Location = New System.Drawing.Point(175, 204)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(220, 20)
        Me.txtCity.TabIndex = 11
        Me.txtAddress3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress3.Location = New System.Drawing.Point(175, 180)
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.Size = New System.Drawing.Size(220, 20)
        Me.txtAddress3.TabIndex = 9
        Me.txtAddress1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress1.Location = New System.Drawing.Point(175, 156)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(220, 20)
        Me.txtAddress1.TabIndex = 7
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(19, 262)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(108, 16)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "E-mail Address *"
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(441, 231)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(140, 16)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "Nature of Employment"
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(21, 229)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(38, 16)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "PIN *"
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(441, 208)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 16)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "State *"
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(18, 206)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(119, 16)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "Town/City/District *"
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(441, 181)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(95, 16)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Area/Locality *"
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(19, 180)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(157, 16)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Road/Street/Post Office *"
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(19, 157)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(129, 16)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Flat Door Block No *"
        Me.mskDOB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskDOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDOB.Location = New System.Drawing.Point(175, 131)
        Me.mskDOB.Mask = "00/00/0000"
        Me.mskDOB.Name = "mskDOB"
        Me.mskDOB.Size = New System.Drawing.Size(95, 20)
        Me.mskDOB.TabIndex = 3
        Me.mskDOB.ValidatingType = GetType(Date)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(443, 132)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 16)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "PAN"
        Me.txtLastName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(621, 107)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(220, 20)
        Me.txtLastName.TabIndex = 2
        Me.txtMiddleName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMiddleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiddleName.Location = New System.Drawing.Point(398, 107)
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(220, 20)
        Me.txtMiddleName.TabIndex = 1
        Me.txtFirstName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(175, 107)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(220, 20)
        Me.txtFirstName.TabIndex = 0
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(19, 132)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 16)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Date of Birth *"
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(19, 109)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Name *"
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.Add(Me.sprOS)
        Me.TabPage2.Controls.Add(Me.sprSalAllowance)
        Me.TabPage2.Controls.Add(Me.txtDed57iia)
        Me.TabPage2.Controls.Add(Me.Label97)
        Me.TabPage2.Controls.Add(Me.txtHPUnrealiseRent)
        Me.TabPage2.Controls.Add(Me.Label96)
        Me.TabPage2.Controls.Add(Me.txtSalNet)
        Me.TabPage2.Controls.Add(Me.txtSal16iiDed)
        Me.TabPage2.Controls.Add(Me.txtSal16iiiDed)
        Me.TabPage2.Controls.Add(Me.Label95)
        Me.TabPage2.Controls.Add(Me.Label85)
        Me.TabPage2.Controls.Add(Me.Label63)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.Label19)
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
        Me.TabPage2.Controls.Add(Me.txtSal16iaDed)
        Me.TabPage2.Controls.Add(Me.txtHPRent)
        Me.TabPage2.Controls.Add(Me.txtSal)
        Me.TabPage2.Controls.Add(Me.Label106)
        Me.TabPage2.Controls.Add(Me.Label105)
        Me.TabPage2.Controls.Add(Me.Label104)
        Me.TabPage2.Controls.Add(Me.Label102)
        Me.TabPage2.Controls.Add(Me.Label101)
        Me.TabPage2.Controls.Add(Me.Label100)
        Me.TabPage2.Controls.Add(Me.Label64)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.cboHPType)
        Me.TabPage2.Controls.Add(Me.txtGrossTotalIncome)
        Me.TabPage2.Controls.Add(Me.txtOtherIncome)
        Me.TabPage2.Controls.Add(Me.txtHouseIncome)
        Me.TabPage2.Controls.Add(Me.txtSalIncome)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Location = New System.Drawing.Point(124, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1041, 634)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Income Details"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.mnuOption.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInsertRow, Me.mnuDeleteRow, Me.mnuPreview, Me.mnuPrint})
        Me.mnuOption.Name = "ContextMenuStrip1"
        Me.mnuOption.Size = New System.Drawing.Size(134, 92)
        Me.mnuInsertRow.Name = "mnuInsertRow"
        Me.mnuInsertRow.Size = New System.Drawing.Size(133, 22)
        Me.mnuInsertRow.Text = "Insert Row"
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuDeleteRow.Size = New System.Drawing.Size(133, 22)
        Me.mnuDeleteRow.Text = "Delete Row"
        Me.mnuPreview.Name = "mnuPreview"
        Me.mnuPreview.Size = New System.Drawing.Size(133, 22)
        Me.mnuPreview.Text = "Preview"
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(133, 22)
        Me.mnuPrint.Text = "Print"
        Me.sprOS.About = "3.0.2004.2005"
        Me.sprOS.AccessibleDescription = "sprOS, Sheet1, Row 0, Column 0, "
        Me.sprOS.BackColor = System.Drawing.Color.Transparent
        Me.sprOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprOS.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprOS.ContextMenuStrip = Me.mnuOption
        Me.sprOS.EditModeReplace = True
        Me.sprOS.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprOS.Location = New System.Drawing.Point(25, 563)
        Me.sprOS.Name = "sprOS"
        Me.sprOS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprOS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOS_Sheet1})
        Me.sprOS.Size = New System.Drawing.Size(662, 74)
        Me.sprOS.TabIndex = 172
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprOS.TextTipAppearance = TipAppearance3
        Me.sprOS.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprOS.VisualStyles = FarPoint.Win.VisualStyles.Off
        'sprOS_Sheet1
        Me.sprOS_Sheet1.Reset()
        Me.sprOS_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprOS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprOS_Sheet1.ColumnCount = 3
        Me.sprOS_Sheet1.RowCount = 2
        Me.sprOS_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Nature of Income"
        Me.sprOS_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Description (if Any Other Selected)"
        Me.sprOS_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount"
        Me.sprOS_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        TextCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        TextCellType1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        TextCellType1.ItemData = New String() {"SAV", "IFD", "TAX", "FAP", "OTH"}
        TextCellType1.Items = New String() {"Interest from Saving Account", "Interest from Deposit(Bank/Post Office/Cooperative Society)", "Interest from Income Tax Refund", "Family pension", "Any Other"}
        TextCellType1.ListWidth = 0
        TextCellType1.MaxDrop = 15
        TextCellType1.MaxLength = 1000
        Me.sprOS_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprOS_Sheet1.Columns.Get(0).Label = "Nature of Income"
        Me.sprOS_Sheet1.Columns.Get(0).Width = 297.0!
        Me.sprOS_Sheet1.Columns.Get(1).Label = "Description (if Any Other Selected)"
        Me.sprOS_Sheet1.Columns.Get(1).Width = 191.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = 0.0R
        Me.sprOS_Sheet1.Columns.Get(2).CellType = NumberCellType1
        Me.sprOS_Sheet1.Columns.Get(2).Label = "Amount"
        Me.sprOS_Sheet1.Columns.Get(2).Width = 112.0!
        Me.sprOS_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprOS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprSalAllowance.About = "3.0.2004.2005"
        Me.sprSalAllowance.AccessibleDescription = "sprSalAllowance, Sheet1, Row 0, Column 0, "
        Me.sprSalAllowance.BackColor = System.Drawing.Color.Transparent
        Me.sprSalAllowance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSalAllowance.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprSalAllowance.ContextMenuStrip = Me.mnuOption
        Me.sprSalAllowance.EditModeReplace = True
        Me.sprSalAllowance.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSalAllowance.Location = New System.Drawing.Point(41, 104)
        Me.sprSalAllowance.Name = "sprSalAllowance"
        Me.sprSalAllowance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSalAllowance.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSalAllowance_Sheet1})
        Me.sprSalAllowance.Size = New System.Drawing.Size(767, 68)
        Me.sprSalAllowance.TabIndex = 171
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSalAllowance.TextTipAppearance = TipAppearance4
        Me.sprSalAllowance.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSalAllowance.VisualStyles = FarPoint.Win.VisualStyles.Off
        'sprSalAllowance_Sheet1
        Me.sprSalAllowance_Sheet1.Reset()
        Me.sprSalAllowance_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSalAllowance_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSalAllowance_Sheet1.ColumnCount = 3
        Me.sprSalAllowance_Sheet1.RowCount = 2
        Me.sprSalAllowance_Sheet1.Cells.Get(0, 1).Tag = ""
        Me.sprSalAllowance_Sheet1.Cells.Get(1, 1).Tag = ""
        Me.sprSalAllowance_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Nature of Income"
        Me.sprSalAllowance_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Description (if Any Other Selected)"
        Me.sprSalAllowance_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount"
        Me.sprSalAllowance_Sheet1.ColumnHeader.Rows.Get(0).Height = 26.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType2.ItemData = New String() {"10(5)", "10(6)", "10(7)", "10(10)", "10(10A)", "10(10AA)", "10(10B)(i)", "10(10B)(ii)", "10(10C)", "10(10CC)", "10(13A)", "10(14)(i)", "10(14)(ii)", "OTH"}
        ComboBoxCellType2.Items = New String() {"Sec 10(5)-Leave Travel allowance", "Sec 10(6)-Remuneration received as an official, by whatever name called, of an embassy, high commission etc", "Sec 10(7)-Allowances or perquisites paid or allowed as such outside India by the Government to a citizen of India for rendering service outside India", "Sec 10(10)-Death-cum-retirement gratuity received", "Sec 10(10A)-Commuted value of pension received", "Sec 10(10AA)-Earned leave encashment", "Sec 10(10B)(i)-First proviso - Compensation limit notified by CG in the Official Gazette", "Sec 10(10B)(ii)-Second proviso - Compensation under scheme approved by the Central Government", "Sec 10(10C)-Amount received on voluntary retirement or termination of service", "Sec 10(10CC)-Tax paid by employer on non-monetary perquisite", "Sec 10(13A)-Allowance to meet expenditure incurred on house rent", resources.GetString("ComboBoxCellType2.Items"), "Sec 10(14)(ii)-Allowances or benefits not in a nature of perquisite specifically granted in performance of duties of office or employment", "Any Other"}
        ComboBoxCellType2.ListWidth = 0
        ComboBoxCellType2.MaxDrop = 15
        ComboBoxCellType2.MaxLength = 1000
        Me.sprSalAllowance_Sheet1.Columns.Get(0).CellType = ComboBoxCellType2
        Me.sprSalAllowance_Sheet1.Columns.Get(0).Label = "Nature of Income"
        Me.sprSalAllowance_Sheet1.Columns.Get(0).Width = 405.0!
        Me.sprSalAllowance_Sheet1.Columns.Get(1).Label = "Description (if Any Other Selected)"
        Me.sprSalAllowance_Sheet1.Columns.Get(1).Width = 179.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = 0.0R
        Me.sprSalAllowance_Sheet1.Columns.Get(2).CellType = NumberCellType2
        Me.sprSalAllowance_Sheet1.Columns.Get(2).Label = "Amount"
        Me.sprSalAllowance_Sheet1.Columns.Get(2).Width = 123.0!
        Me.sprSalAllowance_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSalAllowance_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.txtDed57iia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDed57iia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDed57iia.Location = New System.Drawing.Point(406, 644)
        Me.txtDed57iia.Name = "txtDed57iia"
        Me.txtDed57iia.Size = New System.Drawing.Size(117, 20)
        Me.txtDed57iia.TabIndex = 170
        Me.txtDed57iia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtDed57iia, "Deduction u/s 57(iia) cannot exceed lower of 1/3 of family pension or Rs. 15,000")
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(42, 644)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(349, 16)
        Me.Label97.TabIndex = 169
        Me.Label97.Text = "Less: Deduction u/s 57(iia) (in case of family pension only)"
        Me.txtHPUnrealiseRent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHPUnrealiseRent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPUnrealiseRent.Location = New System.Drawing.Point(497, 467)
        Me.txtHPUnrealiseRent.Name = "txtHPUnrealiseRent"
        Me.txtHPUnrealiseRent.Size = New System.Drawing.Size(146, 20)
        Me.txtHPUnrealiseRent.TabIndex = 168
        Me.txtHPUnrealiseRent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(66, 465)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(367, 16)
        Me.Label96.TabIndex = 167
        Me.Label96.Text = "vi. Arrears/Unrealised rent received during the year less 30%"
        Me.txtSalNet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalNet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalNet.Location = New System.Drawing.Point(695, 200)
        Me.txtSalNet.Name = "txtSalNet"
        Me.txtSalNet.ReadOnly = True
        Me.txtSalNet.Size = New System.Drawing.Size(146, 20)
        Me.txtSalNet.TabIndex = 166
        Me.txtSalNet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSal16iiDed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSal16iiDed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSal16iiDed.Location = New System.Drawing.Point(342, 230)
        Me.txtSal16iiDed.Name = "txtSal16iiDed"
        Me.txtSal16iiDed.Size = New System.Drawing.Size(146, 20)
        Me.txtSal16iiDed.TabIndex = 165
        Me.txtSal16iiDed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSal16iiiDed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSal16iiiDed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSal16iiiDed.Location = New System.Drawing.Point(342, 252)
        Me.txtSal16iiiDed.Name = "txtSal16iiiDed"
        Me.txtSal16iiiDed.Size = New System.Drawing.Size(146, 20)
        Me.txtSal16iiiDed.TabIndex = 164
        Me.txtSal16iiiDed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(42, 256)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(174, 16)
        Me.Label95.TabIndex = 163
        Me.Label95.Text = "vi. Professional tax u/s 16(iii)"
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(42, 233)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(218, 16)
        Me.Label85.TabIndex = 162
        Me.Label85.Text = "v. Entertainment allowance u/s 16(ii)"
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(42, 191)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(117, 16)
        Me.Label63.TabIndex = 161
        Me.Label63.Text = "iii. Net Salary (i – ii)"
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(290, 56)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(190, 16)
        Me.Label30.TabIndex = 160
        Me.Label30.Text = "b. Value of perquisites u/s17(2)"
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DarkRed
        Me.Label19.Location = New System.Drawing.Point(498, 334)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(473, 16)
        Me.Label19.TabIndex = 159
        Me.Label19.Text = "Maximum Loss from House property that can be set-off is Rs. 2 Lakh"
        Me.txtSalLieu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalLieu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalLieu.Location = New System.Drawing.Point(779, 56)
        Me.txtSalLieu.Name = "txtSalLieu"
        Me.txtSalLieu.Size = New System.Drawing.Size(89, 20)
        Me.txtSalLieu.TabIndex = 3
        Me.txtSalLieu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHPMuncipal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHPMuncipal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPMuncipal.Location = New System.Drawing.Point(497, 374)
        Me.txtHPMuncipal.Name = "txtHPMuncipal"
        Me.txtHPMuncipal.Size = New System.Drawing.Size(146, 20)
        Me.txtHPMuncipal.TabIndex = 8
        Me.txtHPMuncipal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHPAnnu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHPAnnu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPAnnu.Location = New System.Drawing.Point(497, 397)
        Me.txtHPAnnu.Name = "txtHPAnnu"
        Me.txtHPAnnu.ReadOnly = True
        Me.txtHPAnnu.Size = New System.Drawing.Size(146, 20)
        Me.txtHPAnnu.TabIndex = 9
        Me.txtHPAnnu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHP30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHP30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHP30.Location = New System.Drawing.Point(497, 421)
        Me.txtHP30.Name = "txtHP30"
        Me.txtHP30.Size = New System.Drawing.Size(146, 20)
        Me.txtHP30.TabIndex = 10
        Me.txtHP30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHpInterest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHpInterest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHpInterest.Location = New System.Drawing.Point(497, 444)
        Me.txtHpInterest.Name = "txtHpInterest"
        Me.txtHpInterest.Size = New System.Drawing.Size(146, 20)
        Me.txtHpInterest.TabIndex = 11
        Me.txtHpInterest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(66, 376)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(183, 16)
        Me.Label112.TabIndex = 83
        Me.Label112.Text = "ii. Tax paid to local authorities"
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(66, 397)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(133, 16)
        Me.Label111.TabIndex = 82
        Me.Label111.Text = "iii. Annual Value (i – ii)"
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(66, 421)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(146, 16)
        Me.Label110.TabIndex = 81
        Me.Label110.Text = "iv. 30% of Annual Value"
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(66, 441)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(238, 16)
        Me.Label109.TabIndex = 80
        Me.Label109.Text = "v. Interest payable on borrowed capital"
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(66, 485)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(414, 16)
        Me.Label108.TabIndex = 79
        Me.Label108.Text = "vii. Income chargeable under the head ‘House Property’ (iii – iv – v+vi)"
        Me.txtSalAllow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalAllow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalAllow.Location = New System.Drawing.Point(695, 176)
        Me.txtSalAllow.Name = "txtSalAllow"
        Me.txtSalAllow.ReadOnly = True
        Me.txtSalAllow.Size = New System.Drawing.Size(146, 20)
        Me.txtSalAllow.TabIndex = 1
        Me.txtSalAllow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSalPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalPer.Location = New System.Drawing.Point(484, 56)
        Me.txtSalPer.Name = "txtSalPer"
        Me.txtSalPer.Size = New System.Drawing.Size(89, 20)
        Me.txtSalPer.TabIndex = 2
        Me.txtSalPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSal16iaDed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSal16iaDed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSal16iaDed.Location = New System.Drawing.Point(342, 208)
        Me.txtSal16iaDed.Name = "txtSal16iaDed"
        Me.txtSal16iaDed.Size = New System.Drawing.Size(146, 20)
        Me.txtSal16iaDed.TabIndex = 4
        Me.txtSal16iaDed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHPRent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHPRent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPRent.Location = New System.Drawing.Point(497, 352)
        Me.txtHPRent.Name = "txtHPRent"
        Me.txtHPRent.Size = New System.Drawing.Size(146, 20)
        Me.txtHPRent.TabIndex = 7
        Me.txtHPRent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSal.Location = New System.Drawing.Point(194, 56)
        Me.txtSal.Name = "txtSal"
        Me.txtSal.Size = New System.Drawing.Size(93, 20)
        Me.txtSal.TabIndex = 0
        Me.txtSal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(16, 31)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(121, 15)
        Me.Label106.TabIndex = 72
        Me.Label106.Text = "B1. Salary Details"
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(37, 56)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(158, 16)
        Me.Label105.TabIndex = 71
        Me.Label105.Text = "ia. Salary as per u/s 17(1)"
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(37, 83)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(652, 16)
        Me.Label104.TabIndex = 70
        Me.Label104.Text = "ii. Less allowances to the extent exempt u/s 10 (Ensure that it is included in Sa" & _
            "lary income u/s 17(1)/17(2)/17(3))"
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(576, 56)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(198, 16)
        Me.Label102.TabIndex = 68
        Me.Label102.Text = "c. Profit in lieu of salary u/s  17(3)"
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(42, 211)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(201, 16)
        Me.Label101.TabIndex = 67
        Me.Label101.Text = "iv. Standard deduction u/s 16(ia) "
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(21, 335)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(358, 15)
        Me.Label100.TabIndex = 66
        Me.Label100.Text = "B2. House Property    (If let out, furnish details below –)"
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(66, 356)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(289, 16)
        Me.Label64.TabIndex = 65
        Me.Label64.Text = "i. Gross rent received/ receivable/ letable value"
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(6, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(835, 22)
        Me.Label20.TabIndex = 64
        Me.Label20.Text = "Part B && C  Gross Total Income"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cboHPType.AutoCompleteCustomSource.AddRange(New String() {"Self Occupied", "Let Out"})
        Me.cboHPType.FormattingEnabled = True
        Me.cboHPType.Items.AddRange(New Object() {"Let Out", "Self-Occupied", "Deemed let out"})
        Me.cboHPType.Location = New System.Drawing.Point(406, 334)
        Me.cboHPType.Name = "cboHPType"
        Me.cboHPType.Size = New System.Drawing.Size(85, 21)
        Me.cboHPType.TabIndex = 6
        Me.txtGrossTotalIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGrossTotalIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrossTotalIncome.Location = New System.Drawing.Point(695, 660)
        Me.txtGrossTotalIncome.Name = "txtGrossTotalIncome"
        Me.txtGrossTotalIncome.ReadOnly = True
        Me.txtGrossTotalIncome.Size = New System.Drawing.Size(146, 20)
        Me.txtGrossTotalIncome.TabIndex = 14
        Me.txtGrossTotalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOtherIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOtherIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherIncome.Location = New System.Drawing.Point(695, 580)
        Me.txtOtherIncome.Name = "txtOtherIncome"
        Me.txtOtherIncome.ReadOnly = True
        Me.txtOtherIncome.Size = New System.Drawing.Size(146, 20)
        Me.txtOtherIncome.TabIndex = 13
        Me.txtOtherIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHouseIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHouseIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHouseIncome.Location = New System.Drawing.Point(695, 487)
        Me.txtHouseIncome.Name = "txtHouseIncome"
        Me.txtHouseIncome.ReadOnly = True
        Me.txtHouseIncome.Size = New System.Drawing.Size(146, 20)
        Me.txtHouseIncome.TabIndex = 12
        Me.txtHouseIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSalIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalIncome.Location = New System.Drawing.Point(695, 259)
        Me.txtSalIncome.Name = "txtSalIncome"
        Me.txtSalIncome.ReadOnly = True
        Me.txtSalIncome.Size = New System.Drawing.Size(146, 20)
        Me.txtSalIncome.TabIndex = 5
        Me.txtSalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(21, 667)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(202, 15)
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "B4.Gross Total Income(1+2+3)"
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(21, 542)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(355, 15)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "B3.Income chargeable under the head 'Other Sources'"
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(42, 279)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(365, 16)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "vii. Income chargeable under the head ‘Salaries’ ( iii - iv -v-vi)"
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.Controls.Add(Me.txtDeduction)
        Me.TabPage8.Controls.Add(Me.Label34)
        Me.TabPage8.Controls.Add(Me.Label26)
        Me.TabPage8.Controls.Add(Me.Label35)
        Me.TabPage8.Controls.Add(Me.Label25)
        Me.TabPage8.Controls.Add(Me.txtTotalDeduction)
        Me.TabPage8.Controls.Add(Me.txtTotalIncome)
        Me.TabPage8.Controls.Add(Me.Label158)
        Me.TabPage8.Controls.Add(Me.sprDeduction)
        Me.TabPage8.Controls.Add(Me.Label159)
        Me.TabPage8.Controls.Add(Me.Label33)
        Me.TabPage8.Controls.Add(Me.cbo80DHealth)
        Me.TabPage8.Controls.Add(Me.txtExemptOth)
        Me.TabPage8.Controls.Add(Me.cbo80DMedical)
        Me.TabPage8.Controls.Add(Me.Label7)
        Me.TabPage8.Controls.Add(Me.cbo80DPreventive)
        Me.TabPage8.Controls.Add(Me.txt80DHealth)
        Me.TabPage8.Controls.Add(Me.txt80DPreventive)
        Me.TabPage8.Controls.Add(Me.sprExemptIncome)
        Me.TabPage8.Controls.Add(Me.txt80DMedical)
        Me.TabPage8.Controls.Add(Me.Label160)
        Me.TabPage8.Controls.Add(Me.txtTotal80DDeduction)
        Me.TabPage8.Location = New System.Drawing.Point(124, 4)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1041, 634)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Deduction/Exempt Income"
        Me.TabPage8.UseVisualStyleBackColor = True
        Me.txtDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeduction.Location = New System.Drawing.Point(401, 235)
        Me.txtDeduction.Name = "txtDeduction"
        Me.txtDeduction.ReadOnly = True
        Me.txtDeduction.Size = New System.Drawing.Size(126, 20)
        Me.txtDeduction.TabIndex = 15
        Me.txtDeduction.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(22, 263)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(236, 15)
        Me.Label34.TabIndex = 5
        Me.Label34.Text = "Allowable Deduction Total of (a to I)"
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(39, 139)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(198, 16)
        Me.Label26.TabIndex = 147
        Me.Label26.Text = "80D - Health Insurance Premium"
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.DarkRed
        Me.Label35.Location = New System.Drawing.Point(22, 295)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(583, 15)
        Me.Label35.TabIndex = 6
        Me.Label35.Text = "Total Income (4-6) (To avail the benefit of carry forward and set-off loss, pleas" & _
            "e use ITR-2)"
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(68, 160)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(184, 16)
        Me.Label25.TabIndex = 148
        Me.Label25.Text = "(A) Health Insurance Premium"
        Me.txtTotalDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDeduction.Location = New System.Drawing.Point(700, 263)
        Me.txtTotalDeduction.Name = "txtTotalDeduction"
        Me.txtTotalDeduction.ReadOnly = True
        Me.txtTotalDeduction.Size = New System.Drawing.Size(154, 20)
        Me.txtTotalDeduction.TabIndex = 16
        Me.txtTotalDeduction.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalIncome.Location = New System.Drawing.Point(700, 294)
        Me.txtTotalIncome.Name = "txtTotalIncome"
        Me.txtTotalIncome.ReadOnly = True
        Me.txtTotalIncome.Size = New System.Drawing.Size(154, 20)
        Me.txtTotalIncome.TabIndex = 17
        Me.txtTotalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label158.AutoSize = True
        Me.Label158.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.Location = New System.Drawing.Point(68, 185)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(150, 16)
        Me.Label158.TabIndex = 149
        Me.Label158.Text = "(B) Medical Expenditure"
        Me.sprDeduction.About = "3.0.2004.2005"
        Me.sprDeduction.AccessibleDescription = "sprDeduction, Sheet1, Row 0, Column 0, "
        Me.sprDeduction.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDeduction.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprDeduction.ContextMenuStrip = Me.mnuOption
        Me.sprDeduction.EditModeReplace = True
        Me.sprDeduction.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDeduction.Location = New System.Drawing.Point(76, 28)
        Me.sprDeduction.Name = "sprDeduction"
        Me.sprDeduction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDeduction.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction_Sheet1})
        Me.sprDeduction.Size = New System.Drawing.Size(775, 110)
        Me.sprDeduction.TabIndex = 14
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDeduction.TextTipAppearance = TipAppearance1
        Me.sprDeduction.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDeduction.VisualStyles = FarPoint.Win.VisualStyles.Off
        'sprDeduction_Sheet1
        Me.sprDeduction_Sheet1.Reset()
        Me.sprDeduction_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprDeduction_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDeduction_Sheet1.ColumnCount = 4
        Me.sprDeduction_Sheet1.RowCount = 3
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Deduction Code"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Allowable Amount"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "  "
        Me.sprDeduction_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
    End Sub

End Class
