Partial Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmITR1U_20))
        Dim TipAppearance9 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance10 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.txtITRUAdhaarNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUAdhaarNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUAdhaarNo.Location = New System.Drawing.Point(176, 86)
        Me.txtITRUAdhaarNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUAdhaarNo.MaxLength = 12
        Me.txtITRUAdhaarNo.Name = "txtITRUAdhaarNo"
        Me.txtITRUAdhaarNo.Size = New System.Drawing.Size(313, 23)
        Me.txtITRUAdhaarNo.TabIndex = 254
        Me.ToolTip1.SetToolTip(Me.txtITRUAdhaarNo, "Adhar Number (12 digit)")
        Me.txtITRUAck.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUAck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUAck.Location = New System.Drawing.Point(313, 272)
        Me.txtITRUAck.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUAck.Name = "txtITRUAck"
        Me.txtITRUAck.Size = New System.Drawing.Size(271, 23)
        Me.txtITRUAck.TabIndex = 258
        Me.cboITRUTaxReturn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboITRUTaxReturn.DropDownWidth = 275
        Me.cboITRUTaxReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboITRUTaxReturn.FormattingEnabled = True
        Me.cboITRUTaxReturn.Items.AddRange(New Object() {"1-Up to 12 months from the end of Relevant Assessment Year", "2-Between 12 to 24 Months from the end of Relevant Assessment  Year"})
        Me.cboITRUTaxReturn.Location = New System.Drawing.Point(793, 543)
        Me.cboITRUTaxReturn.Margin = New System.Windows.Forms.Padding(4)
        Me.cboITRUTaxReturn.Name = "cboITRUTaxReturn"
        Me.cboITRUTaxReturn.Size = New System.Drawing.Size(292, 25)
        Me.cboITRUTaxReturn.TabIndex = 280
        'Label126
        Me.Label126.AutoSize = True
        Me.Label126.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label126.ForeColor = System.Drawing.Color.Maroon
        Me.Label126.Location = New System.Drawing.Point(112, 14)
        Me.Label126.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(427, 20)
        Me.Label126.TabIndex = 278
        Me.Label126.Text = "Return Applicable for AY 2020-21 and AY 2021-22"
        'cboITRUTaxcredit
        Me.cboITRUTaxcredit.DropDownWidth = 275
        Me.cboITRUTaxcredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboITRUTaxcredit.FormattingEnabled = True
        Me.cboITRUTaxcredit.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboITRUTaxcredit.Location = New System.Drawing.Point(793, 580)
        Me.cboITRUTaxcredit.Margin = New System.Windows.Forms.Padding(4)
        Me.cboITRUTaxcredit.Name = "cboITRUTaxcredit"
        Me.cboITRUTaxcredit.Size = New System.Drawing.Size(291, 25)
        Me.cboITRUTaxcredit.TabIndex = 262
        'Label127
        Me.Label127.AutoSize = True
        Me.Label127.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label127.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label127.Location = New System.Drawing.Point(20, 550)
        Me.Label127.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(405, 18)
        Me.Label127.TabIndex = 277
        Me.Label127.Text = "11. Are you filing the updated return during the period"
        'cboITRUAssyr
        Me.cboITRUAssyr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboITRUAssyr.DropDownWidth = 200
        Me.cboITRUAssyr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboITRUAssyr.FormattingEnabled = True
        Me.cboITRUAssyr.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboITRUAssyr.Location = New System.Drawing.Point(541, 121)
        Me.cboITRUAssyr.Margin = New System.Windows.Forms.Padding(4)
        Me.cboITRUAssyr.Name = "cboITRUAssyr"
        Me.cboITRUAssyr.Size = New System.Drawing.Size(131, 25)
        Me.cboITRUAssyr.TabIndex = 256
        'Label128
        Me.Label128.AutoSize = True
        Me.Label128.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.Location = New System.Drawing.Point(20, 122)
        Me.Label128.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(452, 18)
        Me.Label128.TabIndex = 276
        Me.Label128.Text = "5. whether return previously filed for this assessment year?"
        'Label129
        Me.Label129.AutoSize = True
        Me.Label129.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label129.Location = New System.Drawing.Point(20, 161)
        Me.Label129.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(209, 18)
        Me.Label129.TabIndex = 275
        Me.Label129.Text = "6. If yes, Whether filed u/s "
        'cboITRUField139
        Me.cboITRUField139.DropDownWidth = 275
        Me.cboITRUField139.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboITRUField139.FormattingEnabled = True
        Me.cboITRUField139.Items.AddRange(New Object() {"1-139(1)", "2-Others"})
        Me.cboITRUField139.Location = New System.Drawing.Point(291, 161)
        Me.cboITRUField139.Margin = New System.Windows.Forms.Padding(4)
        Me.cboITRUField139.Name = "cboITRUField139"
        Me.cboITRUField139.Size = New System.Drawing.Size(381, 25)
        Me.cboITRUField139.TabIndex = 257
        'Label130
        Me.Label130.AutoSize = True
        Me.Label130.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.Location = New System.Drawing.Point(820, 52)
        Me.Label130.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(60, 18)
        Me.Label130.TabIndex = 274
        Me.Label130.Text = "2. PAN"
        'Label131
        Me.Label131.AutoSize = True
        Me.Label131.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label131.Location = New System.Drawing.Point(20, 44)
        Me.Label131.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(71, 18)
        Me.Label131.TabIndex = 273
        Me.Label131.Text = "1. Name"
        'Label132
        Me.Label132.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label132.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label132.Location = New System.Drawing.Point(20, 634)
        Me.Label132.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(975, 48)
        Me.Label132.TabIndex = 272
        Me.Label132.Text = resources.GetString("Label132.Text")
        'Label133
        Me.Label133.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label133.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label133.Location = New System.Drawing.Point(20, 578)
        Me.Label133.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(765, 43)
        Me.Label133.TabIndex = 271
        Me.Label133.Text = "12. (a) Are you filing the updated return to reduce carried forward loss or unabs" & _
    "orbed depreciation or tax credit?"
        'Label134
        Me.Label134.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label134.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label134.Location = New System.Drawing.Point(20, 362)
        Me.Label134.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(764, 44)
        Me.Label134.TabIndex = 270
        Me.Label134.Text = "9. Please choose the ITR form for updating your income (ITRs 1-7 to be selected f" & _
    "rom drop-down and filled as per the details made available by e-filing utility – " & _
    "see instruction) "
        'cboITRUpdatingInc
        Me.cboITRUpdatingInc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboITRUpdatingInc.DropDownWidth = 275
        Me.cboITRUpdatingInc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboITRUpdatingInc.FormattingEnabled = True
        Me.cboITRUpdatingInc.Items.AddRange(New Object() {"ITR1"})
        Me.cboITRUpdatingInc.Location = New System.Drawing.Point(932, 362)
        Me.cboITRUpdatingInc.Margin = New System.Windows.Forms.Padding(4)
        Me.cboITRUpdatingInc.Name = "cboITRUpdatingInc"
        Me.cboITRUpdatingInc.Size = New System.Drawing.Size(201, 25)
        Me.cboITRUpdatingInc.TabIndex = 261
        'Label135
        Me.Label135.AutoSize = True
        Me.Label135.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label135.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label135.Location = New System.Drawing.Point(16, 415)
        Me.Label135.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(300, 18)
        Me.Label135.TabIndex = 269
        Me.Label135.Text = "10. Reasons for updating your income:"
        'cboITRUfill139
        Me.cboITRUfill139.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboITRUfill139.DropDownWidth = 275
        Me.cboITRUfill139.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboITRUfill139.FormattingEnabled = True
        Me.cboITRUfill139.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboITRUfill139.Location = New System.Drawing.Point(980, 316)
        Me.cboITRUfill139.Margin = New System.Windows.Forms.Padding(4)
        Me.cboITRUfill139.Name = "cboITRUfill139"
        Me.cboITRUfill139.Size = New System.Drawing.Size(153, 25)
        Me.cboITRUfill139.TabIndex = 260
        'Label136
        Me.Label136.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label136.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label136.Location = New System.Drawing.Point(20, 310)
        Me.Label136.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(953, 43)
        Me.Label136.TabIndex = 268
        Me.Label136.Text = "8. Are you eligible for filing an updated return as per the conditions laid out i" & _
    "n first, second and third provisos to section 139(8A)?"
        'Label137
        Me.Label137.AutoSize = True
        Me.Label137.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label137.Location = New System.Drawing.Point(20, 197)
        Me.Label137.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(890, 18)
        Me.Label137.TabIndex = 267
        Me.Label137.Text = "7. If applicable, enter form filed, Acknowledgement no. or Receipt No. and Date o" & _
    "f filing original return (DD/MM/YYYY)"
        'Label138
        Me.Label138.AutoSize = True
        Me.Label138.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label138.Location = New System.Drawing.Point(519, 86)
        Me.Label138.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(188, 18)
        Me.Label138.TabIndex = 266
        Me.Label138.Text = "4. Aadhaar Enrolment Id"
        'Label139
        Me.Label139.AutoSize = True
        Me.Label139.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label139.Location = New System.Drawing.Point(20, 86)
        Me.Label139.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(118, 18)
        Me.Label139.TabIndex = 265
        Me.Label139.Text = "3. Aadhar No *"
        'mskITRUDate
        Me.mskITRUDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskITRUDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskITRUDate.Location = New System.Drawing.Point(845, 267)
        Me.mskITRUDate.Margin = New System.Windows.Forms.Padding(4)
        Me.mskITRUDate.Mask = "00/00/0000"
        Me.mskITRUDate.Name = "mskITRUDate"
        Me.mskITRUDate.Size = New System.Drawing.Size(137, 23)
        Me.mskITRUDate.TabIndex = 259
        Me.mskITRUDate.ValidatingType = GetType(Date)
        'Label140
        Me.Label140.AutoSize = True
        Me.Label140.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label140.Location = New System.Drawing.Point(643, 272)
        Me.Label140.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(178, 20)
        Me.Label140.TabIndex = 264
        Me.Label140.Text = "Date of Orignal Return"
        'Label141
        Me.Label141.AutoSize = True
        Me.Label141.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label141.Location = New System.Drawing.Point(115, 272)
        Me.Label141.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(181, 20)
        Me.Label141.TabIndex = 263
        Me.Label141.Text = "Original Return Ack No"
        'TabPage11
        Me.TabPage11.AutoScroll = True
        Me.TabPage11.Controls.Add(Me.txtITRUTax140B)
        Me.TabPage11.Controls.Add(Me.txtITRUTaxDue)
        Me.TabPage11.Controls.Add(Me.txtITRUNetAmtPayable)
        Me.TabPage11.Controls.Add(Me.txtITRURegularSA)
        Me.TabPage11.Controls.Add(Me.txtITRU234F)
        Me.TabPage11.Controls.Add(Me.txtITRURefundIssue)
        Me.TabPage11.Controls.Add(Me.txtITRURefundClaimed)
        Me.TabPage11.Controls.Add(Me.txtITRUAmtPayableonLastValidRet)
        Me.TabPage11.Controls.Add(Me.txtITRUAmtPayable)
        Me.TabPage11.Controls.Add(Me.txtITRUAddiTaxLia)
        Me.TabPage11.Controls.Add(Me.txtITRUAggTaxLiaRefundNotIssue)
        Me.TabPage11.Controls.Add(Me.txtITRUAggTaxLiaRefundIssue)
        Me.TabPage11.Controls.Add(Me.txtITRUtotInconLastValidRet)
        Me.TabPage11.Controls.Add(Me.txtITRUTotHead)
        Me.TabPage11.Controls.Add(Me.txtITRUCG)
        Me.TabPage11.Controls.Add(Me.txtITRUHP)
        Me.TabPage11.Controls.Add(Me.txtITRUOS)
        Me.TabPage11.Controls.Add(Me.txtITRUTotIncPartBTI)
        Me.TabPage11.Controls.Add(Me.txtITRUBP)
        Me.TabPage11.Controls.Add(Me.txtITRUAmtRefundable)
        Me.TabPage11.Controls.Add(Me.txtITRUSal)
        Me.TabPage11.Controls.Add(Me.Label169)
        Me.TabPage11.Controls.Add(Me.Label170)
        Me.TabPage11.Controls.Add(Me.Label171)
        Me.TabPage11.Controls.Add(Me.Label142)
        Me.TabPage11.Controls.Add(Me.Label146)
        Me.TabPage11.Controls.Add(Me.Label147)
        Me.TabPage11.Controls.Add(Me.Label148)
        Me.TabPage11.Controls.Add(Me.Label149)
        Me.TabPage11.Controls.Add(Me.Label150)
        Me.TabPage11.Controls.Add(Me.Label151)
        Me.TabPage11.Controls.Add(Me.Label152)
        Me.TabPage11.Controls.Add(Me.Label153)
        Me.TabPage11.Controls.Add(Me.Label154)
        Me.TabPage11.Controls.Add(Me.Label155)
        Me.TabPage11.Controls.Add(Me.Label156)
        Me.TabPage11.Controls.Add(Me.Label157)
        Me.TabPage11.Controls.Add(Me.Label159)
        Me.TabPage11.Controls.Add(Me.Label160)
        Me.TabPage11.Controls.Add(Me.Label161)
        Me.TabPage11.Controls.Add(Me.Label162)
        Me.TabPage11.Controls.Add(Me.Label163)
        Me.TabPage11.Controls.Add(Me.Label164)
        Me.TabPage11.Controls.Add(Me.Label165)
        Me.TabPage11.Controls.Add(Me.Label166)
        Me.TabPage11.Controls.Add(Me.Label167)
        Me.TabPage11.Controls.Add(Me.Label168)
        Me.TabPage11.Location = New System.Drawing.Point(124, 4)
        Me.TabPage11.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage11.Size = New System.Drawing.Size(1243, 655)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "ITR U Part B ATI"
        Me.TabPage11.UseVisualStyleBackColor = True
        'txtITRUTax140B
        Me.txtITRUTax140B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUTax140B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUTax140B.Location = New System.Drawing.Point(929, 774)
        Me.txtITRUTax140B.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUTax140B.Name = "txtITRUTax140B"
        Me.txtITRUTax140B.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUTax140B.TabIndex = 279
        Me.txtITRUTax140B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtITRUTaxDue
        Me.txtITRUTaxDue.BackColor = System.Drawing.SystemColors.Control
        Me.txtITRUTaxDue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUTaxDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUTaxDue.Location = New System.Drawing.Point(929, 801)
        Me.txtITRUTaxDue.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUTaxDue.Name = "txtITRUTaxDue"
        Me.txtITRUTaxDue.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUTaxDue.TabIndex = 280
        Me.txtITRUTaxDue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtITRUNetAmtPayable
        Me.txtITRUNetAmtPayable.BackColor = System.Drawing.SystemColors.Control
        Me.txtITRUNetAmtPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUNetAmtPayable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUNetAmtPayable.Location = New System.Drawing.Point(929, 746)
        Me.txtITRUNetAmtPayable.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUNetAmtPayable.Name = "txtITRUNetAmtPayable"
        Me.txtITRUNetAmtPayable.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUNetAmtPayable.TabIndex = 278
        Me.txtITRUNetAmtPayable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtITRURegularSA
        Me.txtITRURegularSA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRURegularSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRURegularSA.Location = New System.Drawing.Point(927, 549)
        Me.txtITRURegularSA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRURegularSA.Name = "txtITRURegularSA"
        Me.txtITRURegularSA.Size = New System.Drawing.Size(205, 23)
        Me.txtITRURegularSA.TabIndex = 246
        Me.txtITRURegularSA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtITRU234F
        Me.txtITRU234F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRU234F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRU234F.Location = New System.Drawing.Point(927, 517)
        Me.txtITRU234F.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRU234F.Name = "txtITRU234F"
        Me.txtITRU234F.Size = New System.Drawing.Size(205, 23)
        Me.txtITRU234F.TabIndex = 244
        Me.txtITRU234F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtITRURefundIssue
        Me.txtITRURefundIssue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRURefundIssue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRURefundIssue.Location = New System.Drawing.Point(929, 475)
        Me.txtITRURefundIssue.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRURefundIssue.Name = "txtITRURefundIssue"
        Me.txtITRURefundIssue.Size = New System.Drawing.Size(205, 23)
        Me.txtITRURefundIssue.TabIndex = 243
        Me.txtITRURefundIssue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtITRURefundClaimed
        Me.txtITRURefundClaimed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRURefundClaimed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRURefundClaimed.Location = New System.Drawing.Point(929, 443)
        Me.txtITRURefundClaimed.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRURefundClaimed.Name = "txtITRURefundClaimed"
        Me.txtITRURefundClaimed.Size = New System.Drawing.Size(205, 23)
        Me.txtITRURefundClaimed.TabIndex = 242
        Me.txtITRURefundClaimed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtITRUAmtPayableonLastValidRet
        Me.txtITRUAmtPayableonLastValidRet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUAmtPayableonLastValidRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUAmtPayableonLastValidRet.Location = New System.Drawing.Point(929, 411)
        Me.txtITRUAmtPayableonLastValidRet.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUAmtPayableonLastValidRet.Name = "txtITRUAmtPayableonLastValidRet"
        Me.txtITRUAmtPayableonLastValidRet.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUAmtPayableonLastValidRet.TabIndex = 241
        Me.txtITRUAmtPayableonLastValidRet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtITRUAmtPayable
        Me.txtITRUAmtPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUAmtPayable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUAmtPayable.Location = New System.Drawing.Point(929, 347)
        Me.txtITRUAmtPayable.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUAmtPayable.Name = "txtITRUAmtPayable"
        Me.txtITRUAmtPayable.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUAmtPayable.TabIndex = 239
        Me.txtITRUAmtPayable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtITRUAddiTaxLia
        Me.txtITRUAddiTaxLia.BackColor = System.Drawing.SystemColors.Control
        Me.txtITRUAddiTaxLia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUAddiTaxLia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUAddiTaxLia.Location = New System.Drawing.Point(927, 678)
        Me.txtITRUAddiTaxLia.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUAddiTaxLia.Name = "txtITRUAddiTaxLia"
        Me.txtITRUAddiTaxLia.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUAddiTaxLia.TabIndex = 252
        Me.txtITRUAddiTaxLia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtITRUAggTaxLiaRefundNotIssue
        Me.txtITRUAggTaxLiaRefundNotIssue.BackColor = System.Drawing.SystemColors.Control
        Me.txtITRUAggTaxLiaRefundNotIssue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUAggTaxLiaRefundNotIssue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUAggTaxLiaRefundNotIssue.Location = New System.Drawing.Point(927, 638)
        Me.txtITRUAggTaxLiaRefundNotIssue.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUAggTaxLiaRefundNotIssue.Name = "txtITRUAggTaxLiaRefundNotIssue"
        Me.txtITRUAggTaxLiaRefundNotIssue.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUAggTaxLiaRefundNotIssue.TabIndex = 250
        Me.txtITRUAggTaxLiaRefundNotIssue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtITRUAggTaxLiaRefundIssue
        Me.txtITRUAggTaxLiaRefundIssue.BackColor = System.Drawing.SystemColors.Control
        Me.txtITRUAggTaxLiaRefundIssue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUAggTaxLiaRefundIssue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUAggTaxLiaRefundIssue.Location = New System.Drawing.Point(927, 604)
        Me.txtITRUAggTaxLiaRefundIssue.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUAggTaxLiaRefundIssue.Name = "txtITRUAggTaxLiaRefundIssue"
        Me.txtITRUAggTaxLiaRefundIssue.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUAggTaxLiaRefundIssue.TabIndex = 247
        Me.txtITRUAggTaxLiaRefundIssue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtITRUtotInconLastValidRet
        Me.txtITRUtotInconLastValidRet.BackColor = System.Drawing.SystemColors.Window
        Me.txtITRUtotInconLastValidRet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUtotInconLastValidRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUtotInconLastValidRet.Location = New System.Drawing.Point(929, 283)
        Me.txtITRUtotInconLastValidRet.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUtotInconLastValidRet.Name = "txtITRUtotInconLastValidRet"
        Me.txtITRUtotInconLastValidRet.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUtotInconLastValidRet.TabIndex = 237
        Me.txtITRUtotInconLastValidRet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtITRUTotHead
        Me.txtITRUTotHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUTotHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUTotHead.Location = New System.Drawing.Point(929, 251)
        Me.txtITRUTotHead.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUTotHead.Name = "txtITRUTotHead"
        Me.txtITRUTotHead.ReadOnly = True
        Me.txtITRUTotHead.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUTotHead.TabIndex = 236
        Me.txtITRUTotHead.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtITRUCG
        Me.txtITRUCG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUCG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUCG.Location = New System.Drawing.Point(929, 193)
        Me.txtITRUCG.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUCG.Name = "txtITRUCG"
        Me.txtITRUCG.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUCG.TabIndex = 234
        Me.txtITRUCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtITRUHP
        Me.txtITRUHP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUHP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUHP.Location = New System.Drawing.Point(929, 133)
        Me.txtITRUHP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUHP.Name = "txtITRUHP"
        Me.txtITRUHP.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUHP.TabIndex = 232
        Me.txtITRUHP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtITRUOS
        Me.txtITRUOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUOS.Location = New System.Drawing.Point(929, 220)
        Me.txtITRUOS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUOS.Name = "txtITRUOS"
        Me.txtITRUOS.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUOS.TabIndex = 235
        Me.txtITRUOS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtITRUTotIncPartBTI
        Me.txtITRUTotIncPartBTI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUTotIncPartBTI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUTotIncPartBTI.Location = New System.Drawing.Point(928, 315)
        Me.txtITRUTotIncPartBTI.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUTotIncPartBTI.Name = "txtITRUTotIncPartBTI"
        Me.txtITRUTotIncPartBTI.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUTotIncPartBTI.TabIndex = 238
        Me.txtITRUTotIncPartBTI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtITRUBP
        Me.txtITRUBP.BackColor = System.Drawing.SystemColors.Window
        Me.txtITRUBP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUBP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUBP.Location = New System.Drawing.Point(929, 161)
        Me.txtITRUBP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUBP.Name = "txtITRUBP"
        Me.txtITRUBP.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUBP.TabIndex = 233
        Me.txtITRUBP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtITRUAmtRefundable
        Me.txtITRUAmtRefundable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUAmtRefundable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUAmtRefundable.Location = New System.Drawing.Point(929, 379)
        Me.txtITRUAmtRefundable.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUAmtRefundable.Name = "txtITRUAmtRefundable"
        Me.txtITRUAmtRefundable.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUAmtRefundable.TabIndex = 240
        Me.txtITRUAmtRefundable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtITRUSal
        Me.txtITRUSal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRUSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRUSal.Location = New System.Drawing.Point(929, 103)
        Me.txtITRUSal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRUSal.Name = "txtITRUSal"
        Me.txtITRUSal.Size = New System.Drawing.Size(205, 23)
        Me.txtITRUSal.TabIndex = 231
        Me.txtITRUSal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label169
        Me.Label169.AutoSize = True
        Me.Label169.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label169.Location = New System.Drawing.Point(21, 810)
        Me.Label169.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(159, 20)
        Me.Label169.TabIndex = 283
        Me.Label169.Text = "13. Tax due (11-12) "
        'Label170
        Me.Label170.AutoSize = True
        Me.Label170.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label170.Location = New System.Drawing.Point(21, 782)
        Me.Label170.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(171, 20)
        Me.Label170.TabIndex = 282
        Me.Label170.Text = "12. Tax paid u/s 140B"
        'Label171
        Me.Label171.AutoSize = True
        Me.Label171.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label171.Location = New System.Drawing.Point(21, 750)
        Me.Label171.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(243, 20)
        Me.Label171.TabIndex = 281
        Me.Label171.Text = "11. Net amount payable (9+10) "
        'Label142
        Me.Label142.AutoSize = True
        Me.Label142.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label142.ForeColor = System.Drawing.Color.Maroon
        Me.Label142.Location = New System.Drawing.Point(47, 700)
        Me.Label142.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(769, 40)
        Me.Label142.TabIndex = 277
        Me.Label142.Text = "  @ 25 % on the due tax and interest if the updated ITR is filed within 12 month" & _
    "s " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  @ 50 % if it is filed after 12 months but before 24 months from the end" & _
    " of relevant Assessment Year."
        'Label146
        Me.Label146.AutoSize = True
        Me.Label146.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label146.Location = New System.Drawing.Point(20, 678)
        Me.Label146.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(564, 20)
        Me.Label146.TabIndex = 273
        Me.Label146.Text = "10. Additional income-tax liability on updated income [25% or 50% of (9-7)]"
        'Label147
        Me.Label147.AutoSize = True
        Me.Label147.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label147.Location = New System.Drawing.Point(37, 644)
        Me.Label147.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(431, 20)
        Me.Label147.TabIndex = 272
        Me.Label147.Text = "(ii) in case refund has not been issued [3 + 6i – (5+8+4)] "
        'Label148
        Me.Label148.AutoSize = True
        Me.Label148.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label148.Location = New System.Drawing.Point(37, 609)
        Me.Label148.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(410, 20)
        Me.Label148.TabIndex = 271
        Me.Label148.Text = "(i) in case refund has been issued [3 + 6ii- (5 + 8+4)])"
        'Label149
        Me.Label149.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label149.Location = New System.Drawing.Point(28, 283)
        Me.Label149.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(877, 34)
        Me.Label149.TabIndex = 270
        Me.Label149.Text = "B) Total income as per last valid return (only in cases where the Income Tax Retu" & _
    "rn has previously been filed)"
        'Label150
        Me.Label150.AutoSize = True
        Me.Label150.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label150.Location = New System.Drawing.Point(75, 255)
        Me.Label150.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(297, 20)
        Me.Label150.TabIndex = 269
        Me.Label150.Text = "f. Total additional income (a+b+c+d+e)"
        'Label151
        Me.Label151.AutoSize = True
        Me.Label151.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label151.Location = New System.Drawing.Point(13, 21)
        Me.Label151.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(704, 20)
        Me.Label151.TabIndex = 267
        Me.Label151.Text = "PART B – ATI COMPUTATION OF TOTAL UPDATED INCOME AND TAX PAYABLE"
        Me.Label151.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label152
        Me.Label152.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label152.Location = New System.Drawing.Point(19, 347)
        Me.Label152.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(903, 32)
        Me.Label152.TabIndex = 257
        Me.Label152.Text = "3. Amount payable, if any (To be taken from the ""Amount Payable"" of part B-TTI of" & _
    " the updated ITR)"
        'Label153
        Me.Label153.AutoSize = True
        Me.Label153.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label153.Location = New System.Drawing.Point(72, 225)
        Me.Label153.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(230, 20)
        Me.Label153.TabIndex = 264
        Me.Label153.Text = "e. Income from other Sources"
        'Label154
        Me.Label154.AutoSize = True
        Me.Label154.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label154.Location = New System.Drawing.Point(72, 80)
        Me.Label154.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(437, 20)
        Me.Label154.TabIndex = 265
        Me.Label154.Text = "Head of income (If yes, Please specify additional income)"
        'Label155
        Me.Label155.AutoSize = True
        Me.Label155.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label155.Location = New System.Drawing.Point(72, 108)
        Me.Label155.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(172, 20)
        Me.Label155.TabIndex = 266
        Me.Label155.Text = "a. Income from Salary"
        'Label156
        Me.Label156.AutoSize = True
        Me.Label156.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label156.Location = New System.Drawing.Point(37, 475)
        Me.Label156.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(870, 20)
        Me.Label156.TabIndex = 268
        Me.Label156.Text = "(ii) Total Refund issued as per last valid return, if any (including interest u/s" & _
    " 244A received) (Please see instruction)"
        'Label157
        Me.Label157.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label157.Location = New System.Drawing.Point(20, 318)
        Me.Label157.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(452, 32)
        Me.Label157.TabIndex = 256
        Me.Label157.Text = "2. Total income as per Part B-TI (Please see instruction)"
        'Label159
        Me.Label159.AutoSize = True
        Me.Label159.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label159.Location = New System.Drawing.Point(72, 196)
        Me.Label159.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(227, 20)
        Me.Label159.TabIndex = 251
        Me.Label159.Text = "d. Income from Capital gains "
        'Label160
        Me.Label160.AutoSize = True
        Me.Label160.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label160.Location = New System.Drawing.Point(20, 577)
        Me.Label160.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(321, 20)
        Me.Label160.TabIndex = 263
        Me.Label160.Text = "9. Aggregate liability on additional income,"
        'Label161
        Me.Label161.AutoSize = True
        Me.Label161.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label161.Location = New System.Drawing.Point(20, 549)
        Me.Label161.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(424, 20)
        Me.Label161.TabIndex = 262
        Me.Label161.Text = "8. Regular Assessment Tax, if any (in applicable cases)"
        'Label162
        Me.Label162.AutoSize = True
        Me.Label162.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label162.Location = New System.Drawing.Point(72, 166)
        Me.Label162.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(305, 20)
        Me.Label162.TabIndex = 249
        Me.Label162.Text = "c. Income from Business or Profession "
        'Label163
        Me.Label163.AutoSize = True
        Me.Label163.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label163.Location = New System.Drawing.Point(20, 514)
        Me.Label163.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(433, 20)
        Me.Label163.TabIndex = 261
        Me.Label163.Text = "7. Fee for default in furnishing return of income u/s 234F "
        'Label164
        Me.Label164.AutoSize = True
        Me.Label164.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label164.Location = New System.Drawing.Point(20, 407)
        Me.Label164.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(576, 20)
        Me.Label164.TabIndex = 260
        Me.Label164.Text = "5. Amount payable on the basis of last valid return (only in applicable cases)"
        'Label165
        Me.Label165.AutoSize = True
        Me.Label165.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label165.Location = New System.Drawing.Point(20, 49)
        Me.Label165.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(691, 20)
        Me.Label165.TabIndex = 245
        Me.Label165.Text = "1.A)Head of income under which additional income is being returned as per Updated" & _
    " Return"
        'Label166
        Me.Label166.AutoSize = True
        Me.Label166.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label166.Location = New System.Drawing.Point(20, 438)
        Me.Label166.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(568, 20)
        Me.Label166.TabIndex = 259
        Me.Label166.Text = "6. (i) Refund claimed as per last valid return, if any (Please see instruction)"
        'Label167
        Me.Label167.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label167.Location = New System.Drawing.Point(20, 378)
        Me.Label167.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(821, 18)
        Me.Label167.TabIndex = 258
        Me.Label167.Text = "4. Amount refundable, if any (To be taken from ""Refund"" of Part B-TTI of the upda" & _
    "ted ITR)"
        'Label168
        Me.Label168.AutoSize = True
        Me.Label168.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label168.Location = New System.Drawing.Point(72, 138)
        Me.Label168.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(247, 20)
        Me.Label168.TabIndex = 248
        Me.Label168.Text = "b. Income from House Property "
        'TabPage12
        Me.TabPage12.Controls.Add(Me.sprITRUTxPayment2)
        Me.TabPage12.Controls.Add(Me.txtITRU140B2)
        Me.TabPage12.Controls.Add(Me.txtITRURelifamt)
        Me.TabPage12.Controls.Add(Me.sprITRUTxPayment)
        Me.TabPage12.Controls.Add(Me.txtITRU140B)
        Me.TabPage12.Controls.Add(Me.Label173)
        Me.TabPage12.Controls.Add(Me.Label174)
        Me.TabPage12.Controls.Add(Me.Label175)
        Me.TabPage12.Controls.Add(Me.Label176)
        Me.TabPage12.Controls.Add(Me.Label177)
        Me.TabPage12.Location = New System.Drawing.Point(124, 4)
        Me.TabPage12.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage12.Size = New System.Drawing.Size(1243, 655)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "ITR U TaxPayments"
        Me.TabPage12.UseVisualStyleBackColor = True
        'sprITRUTxPayment2
        Me.sprITRUTxPayment2.About = "3.0.2004.2005"
        Me.sprITRUTxPayment2.AccessibleDescription = "sprITRUTxPayment2, Sheet1, Row 0, Column 0, "
        Me.sprITRUTxPayment2.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUTxPayment2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprITRUTxPayment2.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprITRUTxPayment2.ContextMenuStrip = Me.mnuOption
        Me.sprITRUTxPayment2.EditModeReplace = True
        Me.sprITRUTxPayment2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprITRUTxPayment2.Location = New System.Drawing.Point(33, 299)
        Me.sprITRUTxPayment2.Margin = New System.Windows.Forms.Padding(4)
        Me.sprITRUTxPayment2.Name = "sprITRUTxPayment2"
        Me.sprITRUTxPayment2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprITRUTxPayment2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITRUTxPayment2_Sheet1})
        Me.sprITRUTxPayment2.Size = New System.Drawing.Size(911, 112)
        Me.sprITRUTxPayment2.TabIndex = 161
        TipAppearance9.BackColor = System.Drawing.SystemColors.Info
        TipAppearance9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance9.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprITRUTxPayment2.TextTipAppearance = TipAppearance9
        Me.sprITRUTxPayment2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprITRUTxPayment2.VisualStyles = FarPoint.Win.VisualStyles.[On]
        'sprITRUTxPayment2_Sheet1
        Me.sprITRUTxPayment2_Sheet1.Reset()
        Me.sprITRUTxPayment2_Sheet1.SheetName = "Sheet1"
        Me.sprITRUTxPayment2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprITRUTxPayment2_Sheet1.ColumnCount = 4
        Me.sprITRUTxPayment2_Sheet1.RowCount = 3
        Me.sprITRUTxPayment2_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "BSR Code"
        Me.sprITRUTxPayment2_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Payment Date"
        Me.sprITRUTxPayment2_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Serial No. of Challan"
        Me.sprITRUTxPayment2_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount"
        Me.sprITRUTxPayment2_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUTxPayment2_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprITRUTxPayment2_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        TextCellType9.MaxLength = 7
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(0).CellType = TextCellType9
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(0).Label = "BSR Code"
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(0).Width = 110.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(1).CellType = MaskCellType2
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(1).Label = "Payment Date"
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(1).Width = 99.0!
        TextCellType10.MaxLength = 5
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(2).CellType = TextCellType10
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(2).Label = "Serial No. of Challan"
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(2).Width = 118.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = 0.0R
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(3).CellType = NumberCellType2
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(3).Label = "Amount"
        Me.sprITRUTxPayment2_Sheet1.Columns.Get(3).Width = 139.0!
        Me.sprITRUTxPayment2_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprITRUTxPayment2_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprITRUTxPayment2_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUTxPayment2_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprITRUTxPayment2_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUTxPayment2_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprITRUTxPayment2_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.sprITRUTxPayment2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'txtITRU140B2
        Me.txtITRU140B2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRU140B2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRU140B2.Location = New System.Drawing.Point(745, 423)
        Me.txtITRU140B2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRU140B2.Name = "txtITRU140B2"
        Me.txtITRU140B2.ReadOnly = True
        Me.txtITRU140B2.Size = New System.Drawing.Size(201, 23)
        Me.txtITRU140B2.TabIndex = 160
        Me.txtITRU140B2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtITRURelifamt
        Me.txtITRURelifamt.Location = New System.Drawing.Point(745, 458)
        Me.txtITRURelifamt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRURelifamt.Name = "txtITRURelifamt"
        Me.txtITRURelifamt.Size = New System.Drawing.Size(200, 22)
        Me.txtITRURelifamt.TabIndex = 159
        Me.txtITRURelifamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'sprITRUTxPayment
        Me.sprITRUTxPayment.About = "3.0.2004.2005"
        Me.sprITRUTxPayment.AccessibleDescription = "sprITRUTxPayment, Sheet1, Row 0, Column 0, "
        Me.sprITRUTxPayment.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUTxPayment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprITRUTxPayment.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprITRUTxPayment.ContextMenuStrip = Me.mnuOption
        Me.sprITRUTxPayment.EditModeReplace = True
        Me.sprITRUTxPayment.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprITRUTxPayment.Location = New System.Drawing.Point(35, 90)
        Me.sprITRUTxPayment.Margin = New System.Windows.Forms.Padding(4)
        Me.sprITRUTxPayment.Name = "sprITRUTxPayment"
        Me.sprITRUTxPayment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprITRUTxPayment.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprITRUTxPayment_Sheet1})
        Me.sprITRUTxPayment.Size = New System.Drawing.Size(911, 112)
        Me.sprITRUTxPayment.TabIndex = 155
        TipAppearance10.BackColor = System.Drawing.SystemColors.Info
        TipAppearance10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance10.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprITRUTxPayment.TextTipAppearance = TipAppearance10
        Me.sprITRUTxPayment.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprITRUTxPayment.VisualStyles = FarPoint.Win.VisualStyles.[On]
        'sprITRUTxPayment_Sheet1
        Me.sprITRUTxPayment_Sheet1.Reset()
        Me.sprITRUTxPayment_Sheet1.SheetName = "Sheet1"
    End Sub

End Class
