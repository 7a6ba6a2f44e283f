Partial Class frmITR1_20
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
     Private Sub InitializeComponentPart5()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType8 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType9 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType10 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType36 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType11 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType12 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType37 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType38 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType39 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType40 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance9 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.sprTDS16AB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTDS16AB_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTDS16AB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.TabPage5.Controls.Add(Me.cboCapacity)
        Me.TabPage5.Controls.Add(Me.Label69)
        Me.TabPage5.Controls.Add(Me.sprPreviewTDS)
        Me.TabPage5.Controls.Add(Me.Label51)
        Me.TabPage5.Controls.Add(Me.Label47)
        Me.TabPage5.Controls.Add(Me.txtVerificationPAN)
        Me.TabPage5.Controls.Add(Me.txtTRPAmount)
        Me.TabPage5.Controls.Add(Me.txtNameOfTRP)
        Me.TabPage5.Controls.Add(Me.txtTRPIDNo)
        Me.TabPage5.Controls.Add(Me.Label78)
        Me.TabPage5.Controls.Add(Me.Label77)
        Me.TabPage5.Controls.Add(Me.Label76)
        Me.TabPage5.Controls.Add(Me.mskFormDate)
        Me.TabPage5.Controls.Add(Me.txtFormPlace)
        Me.TabPage5.Controls.Add(Me.Label73)
        Me.TabPage5.Controls.Add(Me.Label72)
        Me.TabPage5.Controls.Add(Me.Label71)
        Me.TabPage5.Controls.Add(Me.txtFatherName)
        Me.TabPage5.Controls.Add(Me.Label68)
        Me.TabPage5.Controls.Add(Me.txtFullName)
        Me.TabPage5.Controls.Add(Me.Label67)
        Me.TabPage5.Location = New System.Drawing.Point(124, 4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1041, 634)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Verification"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'cboCapacity
        '
        Me.cboCapacity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCapacity.FormattingEnabled = True
        Me.cboCapacity.Items.AddRange(New Object() {"S-Self", "R-Representative"})
        Me.cboCapacity.Location = New System.Drawing.Point(609, 70)
        Me.cboCapacity.Name = "cboCapacity"
        Me.cboCapacity.Size = New System.Drawing.Size(121, 24)
        Me.cboCapacity.TabIndex = 125
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(478, 74)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(61, 16)
        Me.Label69.TabIndex = 124
        Me.Label69.Text = "Capacity"
        '
        'sprPreviewTDS
        '
        Me.sprPreviewTDS.About = "3.0.2004.2005"
        Me.sprPreviewTDS.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.sprPreviewTDS.BackColor = System.Drawing.Color.Transparent
        Me.sprPreviewTDS.Location = New System.Drawing.Point(192, 410)
        Me.sprPreviewTDS.Name = "sprPreviewTDS"
        Me.sprPreviewTDS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPreviewTDS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPreviewTDS_Sheet1})
        Me.sprPreviewTDS.Size = New System.Drawing.Size(196, 57)
        Me.sprPreviewTDS.TabIndex = 122
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPreviewTDS.TextTipAppearance = TipAppearance5
        Me.sprPreviewTDS.Visible = False
        Me.sprPreviewTDS.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPreviewTDS_Sheet1
        '
        Me.sprPreviewTDS_Sheet1.Reset()
        Me.sprPreviewTDS_Sheet1.SheetName = "Sheet1"
        Me.sprPreviewTDS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPreviewTDS_Sheet1.ColumnCount = 10
        Me.sprPreviewTDS_Sheet1.RowCount = 1
        Me.sprPreviewTDS_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprPreviewTDS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(4, 154)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(852, 22)
        Me.Label51.TabIndex = 6
        Me.Label51.Text = " If the return has been prepared by a Tax Preparer(TRP) give further details as bel" &
    "ow"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(6, 11)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(694, 22)
        Me.Label47.TabIndex = 66
        Me.Label47.Text = "VERIFICATION"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVerificationPAN
        '
        Me.txtVerificationPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVerificationPAN.Location = New System.Drawing.Point(610, 45)
        Me.txtVerificationPAN.Mask = "LLLLL0000L"
        Me.txtVerificationPAN.Name = "txtVerificationPAN"
        Me.txtVerificationPAN.Size = New System.Drawing.Size(120, 20)
        Me.txtVerificationPAN.TabIndex = 5
        '
        'txtTRPAmount
        '
        Me.txtTRPAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTRPAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTRPAmount.Location = New System.Drawing.Point(729, 223)
        Me.txtTRPAmount.Name = "txtTRPAmount"
        Me.txtTRPAmount.Size = New System.Drawing.Size(120, 20)
        Me.txtTRPAmount.TabIndex = 9
        Me.txtTRPAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNameOfTRP
        '
        Me.txtNameOfTRP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNameOfTRP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameOfTRP.Location = New System.Drawing.Point(431, 194)
        Me.txtNameOfTRP.Name = "txtNameOfTRP"
        Me.txtNameOfTRP.Size = New System.Drawing.Size(418, 20)
        Me.txtNameOfTRP.TabIndex = 8
        '
        'txtTRPIDNo
        '
        Me.txtTRPIDNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTRPIDNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTRPIDNo.Location = New System.Drawing.Point(186, 194)
        Me.txtTRPIDNo.Name = "txtTRPIDNo"
        Me.txtTRPIDNo.Size = New System.Drawing.Size(126, 20)
        Me.txtTRPIDNo.TabIndex = 7
        '
        'Label78
        '
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(17, 222)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(610, 15)
        Me.Label78.TabIndex = 21
        Me.Label78.Text = "If TRP is entitled  for any reimbursdement from the Government, amount thereof(to " &
    "be filled by TRP)                "
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(324, 194)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(90, 16)
        Me.Label77.TabIndex = 20
        Me.Label77.Text = "Name of TRP"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(17, 194)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(151, 16)
        Me.Label76.TabIndex = 19
        Me.Label76.Text = "Identification No. of TRP"
        '
        'mskFormDate
        '
        Me.mskFormDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskFormDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskFormDate.Location = New System.Drawing.Point(610, 102)
        Me.mskFormDate.Mask = "##/##/####"
        Me.mskFormDate.Name = "mskFormDate"
        Me.mskFormDate.Size = New System.Drawing.Size(120, 20)
        Me.mskFormDate.TabIndex = 3
        '
        'txtFormPlace
        '
        Me.txtFormPlace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFormPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormPlace.Location = New System.Drawing.Point(186, 98)
        Me.txtFormPlace.Name = "txtFormPlace"
        Me.txtFormPlace.Size = New System.Drawing.Size(133, 20)
        Me.txtFormPlace.TabIndex = 1
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(478, 46)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(131, 16)
        Me.Label73.TabIndex = 13
        Me.Label73.Text = "Verified Person PAN"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(342, 106)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(254, 16)
        Me.Label72.TabIndex = 12
        Me.Label72.Text = "System Date (Current Date it will not save)"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(17, 101)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(43, 16)
        Me.Label71.TabIndex = 11
        Me.Label71.Text = "Place"
        '
        'txtFatherName
        '
        Me.txtFatherName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFatherName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFatherName.Location = New System.Drawing.Point(186, 72)
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFatherName.Size = New System.Drawing.Size(286, 20)
        Me.txtFatherName.TabIndex = 2
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(17, 72)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(105, 16)
        Me.Label68.TabIndex = 6
        Me.Label68.Text = "Son/Daughter of"
        '
        'txtFullName
        '
        Me.txtFullName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFullName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFullName.Location = New System.Drawing.Point(186, 46)
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Size = New System.Drawing.Size(286, 20)
        Me.txtFullName.TabIndex = 0
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(17, 46)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(154, 16)
        Me.Label67.TabIndex = 4
        Me.Label67.Text = "Name of Verified Person"
        '
        'TabPage6
        '
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.Controls.Add(Me.Label60)
        Me.TabPage6.Controls.Add(Me.GroupBox1)
        Me.TabPage6.Location = New System.Drawing.Point(124, 4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(1041, 634)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "80G Details"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(11, 5)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(831, 22)
        Me.Label60.TabIndex = 68
        Me.Label60.Text = "SCHEDULE 80G Details of donations entitled for deduction under section 80G"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtTotalOthDonat80G)
        Me.GroupBox1.Controls.Add(Me.txtTotalCashDonat80G)
        Me.GroupBox1.Controls.Add(Me.txtOthDonationD)
        Me.GroupBox1.Controls.Add(Me.txtCashDonationd)
        Me.GroupBox1.Controls.Add(Me.txtOthDonationC)
        Me.GroupBox1.Controls.Add(Me.txtCashDonationC)
        Me.GroupBox1.Controls.Add(Me.txtCashDonationB)
        Me.GroupBox1.Controls.Add(Me.txtOthDonationB)
        Me.GroupBox1.Controls.Add(Me.txtOthDonationA)
        Me.GroupBox1.Controls.Add(Me.txtCashDonationA)
        Me.GroupBox1.Controls.Add(Me.txtTotEligibleDonat80G)
        Me.GroupBox1.Controls.Add(Me.txtELgAmtDonationD)
        Me.GroupBox1.Controls.Add(Me.txtELgAmtDonationC)
        Me.GroupBox1.Controls.Add(Me.txtELgAmtDonationB)
        Me.GroupBox1.Controls.Add(Me.txtELgAmtDonationA)
        Me.GroupBox1.Controls.Add(Me.txtTotalDonat80G)
        Me.GroupBox1.Controls.Add(Me.txtAmtDonationD)
        Me.GroupBox1.Controls.Add(Me.txtAmtDonationC)
        Me.GroupBox1.Controls.Add(Me.txtAmtDonationB)
        Me.GroupBox1.Controls.Add(Me.txtAmtDonationA)
        Me.GroupBox1.Controls.Add(Me.spr80GD)
        Me.GroupBox1.Controls.Add(Me.spr80GC)
        Me.GroupBox1.Controls.Add(Me.spr80GB)
        Me.GroupBox1.Controls.Add(Me.spr80GA)
        Me.GroupBox1.Controls.Add(Me.Label84)
        Me.GroupBox1.Controls.Add(Me.Label83)
        Me.GroupBox1.Controls.Add(Me.Label82)
        Me.GroupBox1.Controls.Add(Me.Label81)
        Me.GroupBox1.Controls.Add(Me.Label80)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1030, 650)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SCHEDULE 80G Details of donations entitled for deduction under section 80G"
        '
        'txtTotalOthDonat80G
        '
        Me.txtTotalOthDonat80G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalOthDonat80G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalOthDonat80G.Location = New System.Drawing.Point(707, 573)
        Me.txtTotalOthDonat80G.Name = "txtTotalOthDonat80G"
        Me.txtTotalOthDonat80G.ReadOnly = True
        Me.txtTotalOthDonat80G.Size = New System.Drawing.Size(86, 21)
        Me.txtTotalOthDonat80G.TabIndex = 33
        Me.txtTotalOthDonat80G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalCashDonat80G
        '
        Me.txtTotalCashDonat80G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalCashDonat80G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalCashDonat80G.Location = New System.Drawing.Point(616, 573)
        Me.txtTotalCashDonat80G.Name = "txtTotalCashDonat80G"
        Me.txtTotalCashDonat80G.ReadOnly = True
        Me.txtTotalCashDonat80G.Size = New System.Drawing.Size(86, 21)
        Me.txtTotalCashDonat80G.TabIndex = 32
        Me.txtTotalCashDonat80G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOthDonationD
        '
        Me.txtOthDonationD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOthDonationD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOthDonationD.Location = New System.Drawing.Point(707, 537)
        Me.txtOthDonationD.Name = "txtOthDonationD"
        Me.txtOthDonationD.ReadOnly = True
        Me.txtOthDonationD.Size = New System.Drawing.Size(86, 21)
        Me.txtOthDonationD.TabIndex = 31
        Me.txtOthDonationD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCashDonationd
        '
        Me.txtCashDonationd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCashDonationd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCashDonationd.Location = New System.Drawing.Point(616, 537)
        Me.txtCashDonationd.Name = "txtCashDonationd"
        Me.txtCashDonationd.ReadOnly = True
        Me.txtCashDonationd.Size = New System.Drawing.Size(86, 21)
        Me.txtCashDonationd.TabIndex = 30
        Me.txtCashDonationd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOthDonationC
        '
        Me.txtOthDonationC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOthDonationC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOthDonationC.Location = New System.Drawing.Point(706, 403)
        Me.txtOthDonationC.Name = "txtOthDonationC"
        Me.txtOthDonationC.ReadOnly = True
        Me.txtOthDonationC.Size = New System.Drawing.Size(86, 21)
        Me.txtOthDonationC.TabIndex = 29
        Me.txtOthDonationC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCashDonationC
        '
        Me.txtCashDonationC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCashDonationC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCashDonationC.Location = New System.Drawing.Point(616, 403)
        Me.txtCashDonationC.Name = "txtCashDonationC"
        Me.txtCashDonationC.ReadOnly = True
        Me.txtCashDonationC.Size = New System.Drawing.Size(86, 21)
        Me.txtCashDonationC.TabIndex = 28
        Me.txtCashDonationC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCashDonationB
        '
        Me.txtCashDonationB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCashDonationB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCashDonationB.Location = New System.Drawing.Point(599, 268)
        Me.txtCashDonationB.Name = "txtCashDonationB"
        Me.txtCashDonationB.ReadOnly = True
        Me.txtCashDonationB.Size = New System.Drawing.Size(86, 21)
        Me.txtCashDonationB.TabIndex = 27
        Me.txtCashDonationB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOthDonationB
        '
        Me.txtOthDonationB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOthDonationB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOthDonationB.Location = New System.Drawing.Point(690, 268)
        Me.txtOthDonationB.Name = "txtOthDonationB"
        Me.txtOthDonationB.ReadOnly = True
        Me.txtOthDonationB.Size = New System.Drawing.Size(86, 21)
        Me.txtOthDonationB.TabIndex = 26
        Me.txtOthDonationB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOthDonationA
        '
        Me.txtOthDonationA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOthDonationA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOthDonationA.Location = New System.Drawing.Point(697, 133)
        Me.txtOthDonationA.Name = "txtOthDonationA"
        Me.txtOthDonationA.ReadOnly = True
        Me.txtOthDonationA.Size = New System.Drawing.Size(95, 21)
        Me.txtOthDonationA.TabIndex = 25
        Me.txtOthDonationA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCashDonationA
        '
        Me.txtCashDonationA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCashDonationA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCashDonationA.Location = New System.Drawing.Point(584, 133)
        Me.txtCashDonationA.Name = "txtCashDonationA"
        Me.txtCashDonationA.ReadOnly = True
        Me.txtCashDonationA.Size = New System.Drawing.Size(95, 21)
        Me.txtCashDonationA.TabIndex = 24
        Me.txtCashDonationA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotEligibleDonat80G
        '
        Me.txtTotEligibleDonat80G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotEligibleDonat80G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotEligibleDonat80G.Location = New System.Drawing.Point(899, 573)
        Me.txtTotEligibleDonat80G.Name = "txtTotEligibleDonat80G"
        Me.txtTotEligibleDonat80G.ReadOnly = True
        Me.txtTotEligibleDonat80G.Size = New System.Drawing.Size(96, 21)
        Me.txtTotEligibleDonat80G.TabIndex = 23
        Me.txtTotEligibleDonat80G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtELgAmtDonationD
        '
        Me.txtELgAmtDonationD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtELgAmtDonationD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtELgAmtDonationD.Location = New System.Drawing.Point(899, 537)
        Me.txtELgAmtDonationD.Name = "txtELgAmtDonationD"
        Me.txtELgAmtDonationD.ReadOnly = True
        Me.txtELgAmtDonationD.Size = New System.Drawing.Size(96, 21)
        Me.txtELgAmtDonationD.TabIndex = 22
        Me.txtELgAmtDonationD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtELgAmtDonationC
        '
        Me.txtELgAmtDonationC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtELgAmtDonationC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtELgAmtDonationC.Location = New System.Drawing.Point(899, 403)
        Me.txtELgAmtDonationC.Name = "txtELgAmtDonationC"
        Me.txtELgAmtDonationC.ReadOnly = True
        Me.txtELgAmtDonationC.Size = New System.Drawing.Size(96, 21)
        Me.txtELgAmtDonationC.TabIndex = 21
        Me.txtELgAmtDonationC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtELgAmtDonationB
        '
        Me.txtELgAmtDonationB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtELgAmtDonationB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtELgAmtDonationB.Location = New System.Drawing.Point(883, 268)
        Me.txtELgAmtDonationB.Name = "txtELgAmtDonationB"
        Me.txtELgAmtDonationB.ReadOnly = True
        Me.txtELgAmtDonationB.Size = New System.Drawing.Size(96, 21)
        Me.txtELgAmtDonationB.TabIndex = 20
        Me.txtELgAmtDonationB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtELgAmtDonationA
        '
        Me.txtELgAmtDonationA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtELgAmtDonationA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtELgAmtDonationA.Location = New System.Drawing.Point(899, 133)
        Me.txtELgAmtDonationA.Name = "txtELgAmtDonationA"
        Me.txtELgAmtDonationA.ReadOnly = True
        Me.txtELgAmtDonationA.Size = New System.Drawing.Size(96, 21)
        Me.txtELgAmtDonationA.TabIndex = 19
        Me.txtELgAmtDonationA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalDonat80G
        '
        Me.txtTotalDonat80G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalDonat80G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDonat80G.Location = New System.Drawing.Point(798, 573)
        Me.txtTotalDonat80G.Name = "txtTotalDonat80G"
        Me.txtTotalDonat80G.ReadOnly = True
        Me.txtTotalDonat80G.Size = New System.Drawing.Size(95, 21)
        Me.txtTotalDonat80G.TabIndex = 18
        Me.txtTotalDonat80G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtDonationD
        '
        Me.txtAmtDonationD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDonationD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmtDonationD.Location = New System.Drawing.Point(799, 537)
        Me.txtAmtDonationD.Name = "txtAmtDonationD"
        Me.txtAmtDonationD.ReadOnly = True
        Me.txtAmtDonationD.Size = New System.Drawing.Size(95, 21)
        Me.txtAmtDonationD.TabIndex = 17
        Me.txtAmtDonationD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtDonationC
        '
        Me.txtAmtDonationC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDonationC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmtDonationC.Location = New System.Drawing.Point(798, 403)
        Me.txtAmtDonationC.Name = "txtAmtDonationC"
        Me.txtAmtDonationC.ReadOnly = True
        Me.txtAmtDonationC.Size = New System.Drawing.Size(95, 21)
        Me.txtAmtDonationC.TabIndex = 16
        Me.txtAmtDonationC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtDonationB
        '
        Me.txtAmtDonationB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDonationB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmtDonationB.Location = New System.Drawing.Point(782, 268)
        Me.txtAmtDonationB.Name = "txtAmtDonationB"
        Me.txtAmtDonationB.ReadOnly = True
        Me.txtAmtDonationB.Size = New System.Drawing.Size(95, 21)
        Me.txtAmtDonationB.TabIndex = 15
        Me.txtAmtDonationB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtDonationA
        '
        Me.txtAmtDonationA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDonationA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmtDonationA.Location = New System.Drawing.Point(798, 133)
        Me.txtAmtDonationA.Name = "txtAmtDonationA"
        Me.txtAmtDonationA.ReadOnly = True
        Me.txtAmtDonationA.Size = New System.Drawing.Size(95, 21)
        Me.txtAmtDonationA.TabIndex = 14
        Me.txtAmtDonationA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'spr80GD
        '
        Me.spr80GD.About = "3.0.2004.2005"
        Me.spr80GD.AccessibleDescription = "spr80GD, Sheet1, Row 0, Column 0, "
        Me.spr80GD.BackColor = System.Drawing.Color.Transparent
        Me.spr80GD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr80GD.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80GD.ContextMenuStrip = Me.mnuOption
        Me.spr80GD.EditModeReplace = True
        Me.spr80GD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GD.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GD.Location = New System.Drawing.Point(10, 436)
        Me.spr80GD.Name = "spr80GD"
        Me.spr80GD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GD_Sheet1})
        Me.spr80GD.Size = New System.Drawing.Size(998, 98)
        Me.spr80GD.TabIndex = 13
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GD.TextTipAppearance = TipAppearance6
        Me.spr80GD.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr80GD.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr80GD_Sheet1
        '
        Me.spr80GD_Sheet1.Reset()
        Me.spr80GD_Sheet1.SheetName = "Sheet1"
        Me.spr80GD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr80GD_Sheet1.ColumnCount = 10
        Me.spr80GD_Sheet1.RowCount = 3
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Donee"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Address"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "City/Town/District"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "State"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Pincode"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PAN of Donee"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount of donation(Cash)"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Amount of donation(Other Mode)"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Total Donation"
        Me.spr80GD_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Eligible Amount of donation"
        Me.spr80GD_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GD_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GD_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80GD_Sheet1.ColumnHeader.Rows.Get(0).Height = 40.0!
        Me.spr80GD_Sheet1.Columns.Get(0).Label = "Name of Donee"
        Me.spr80GD_Sheet1.Columns.Get(0).Width = 143.0!
        Me.spr80GD_Sheet1.Columns.Get(1).Label = "Address"
        Me.spr80GD_Sheet1.Columns.Get(1).Width = 122.0!
        Me.spr80GD_Sheet1.Columns.Get(2).Label = "City/Town/District"
        Me.spr80GD_Sheet1.Columns.Get(2).Width = 84.0!
        Me.spr80GD_Sheet1.Columns.Get(3).Label = "State"
        Me.spr80GD_Sheet1.Columns.Get(3).Width = 82.0!
        MaskCellType7.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType7.Mask = "######"
        Me.spr80GD_Sheet1.Columns.Get(4).CellType = MaskCellType7
        Me.spr80GD_Sheet1.Columns.Get(4).Label = "Pincode"
        Me.spr80GD_Sheet1.Columns.Get(4).Width = 55.0!
        MaskCellType8.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType8.Mask = "UUUUU####U"
        Me.spr80GD_Sheet1.Columns.Get(5).CellType = MaskCellType8
        Me.spr80GD_Sheet1.Columns.Get(5).Label = "PAN of Donee"
        Me.spr80GD_Sheet1.Columns.Get(5).Width = 83.0!
        NumberCellType25.DecimalPlaces = 0
        NumberCellType25.MaximumValue = 99999999999999.0R
        NumberCellType25.MinimumValue = 0R
        Me.spr80GD_Sheet1.Columns.Get(6).CellType = NumberCellType25
        Me.spr80GD_Sheet1.Columns.Get(6).Label = "Amount of donation(Cash)"
        Me.spr80GD_Sheet1.Columns.Get(6).Width = 80.0!
        NumberCellType26.DecimalPlaces = 0
        NumberCellType26.MaximumValue = 99999999999999.0R
        NumberCellType26.MinimumValue = 0R
        Me.spr80GD_Sheet1.Columns.Get(7).CellType = NumberCellType26
        Me.spr80GD_Sheet1.Columns.Get(7).Label = "Amount of donation(Other Mode)"
        Me.spr80GD_Sheet1.Columns.Get(7).Width = 94.0!
        NumberCellType27.DecimalPlaces = 0
        NumberCellType27.MaximumValue = 99999999999999.0R
        NumberCellType27.MinimumValue = 0R
        Me.spr80GD_Sheet1.Columns.Get(8).CellType = NumberCellType27
        Me.spr80GD_Sheet1.Columns.Get(8).Label = "Total Donation"
        Me.spr80GD_Sheet1.Columns.Get(8).Width = 78.0!
        NumberCellType28.DecimalPlaces = 0
        NumberCellType28.MaximumValue = 99999999999999.0R
        NumberCellType28.MinimumValue = 0R
        Me.spr80GD_Sheet1.Columns.Get(9).CellType = NumberCellType28
        Me.spr80GD_Sheet1.Columns.Get(9).Label = "Eligible Amount of donation"
        Me.spr80GD_Sheet1.Columns.Get(9).Width = 98.0!
        Me.spr80GD_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.spr80GD_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr80GD_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GD_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GD_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GD_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr80GC
        '
        Me.spr80GC.About = "3.0.2004.2005"
        Me.spr80GC.AccessibleDescription = "spr80GC, Sheet1, Row 0, Column 0, "
        Me.spr80GC.BackColor = System.Drawing.Color.Transparent
        Me.spr80GC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr80GC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80GC.ContextMenuStrip = Me.mnuOption
        Me.spr80GC.EditModeReplace = True
        Me.spr80GC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GC.Location = New System.Drawing.Point(10, 299)
        Me.spr80GC.Name = "spr80GC"
        Me.spr80GC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GC_Sheet1})
        Me.spr80GC.Size = New System.Drawing.Size(1008, 101)
        Me.spr80GC.TabIndex = 12
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GC.TextTipAppearance = TipAppearance7
        Me.spr80GC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr80GC.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr80GC_Sheet1
        '
        Me.spr80GC_Sheet1.Reset()
        Me.spr80GC_Sheet1.SheetName = "Sheet1"
        Me.spr80GC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr80GC_Sheet1.ColumnCount = 10
        Me.spr80GC_Sheet1.RowCount = 3
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Donee"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Address"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "City/Town/District"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "State"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Pincode"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PAN of Donee"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount of donation(Cash)"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Amount of donation(Other Mode)"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Total donation"
        Me.spr80GC_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Eligible Amount of donation"
        Me.spr80GC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GC_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80GC_Sheet1.ColumnHeader.Rows.Get(0).Height = 38.0!
        Me.spr80GC_Sheet1.Columns.Get(0).Label = "Name of Donee"
        Me.spr80GC_Sheet1.Columns.Get(0).Width = 143.0!
        Me.spr80GC_Sheet1.Columns.Get(1).Label = "Address"
        Me.spr80GC_Sheet1.Columns.Get(1).Width = 102.0!
        Me.spr80GC_Sheet1.Columns.Get(2).Label = "City/Town/District"
        Me.spr80GC_Sheet1.Columns.Get(2).Width = 106.0!
        Me.spr80GC_Sheet1.Columns.Get(3).Label = "State"
        Me.spr80GC_Sheet1.Columns.Get(3).Width = 88.0!
        MaskCellType9.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType9.Mask = "######"
        Me.spr80GC_Sheet1.Columns.Get(4).CellType = MaskCellType9
        Me.spr80GC_Sheet1.Columns.Get(4).Label = "Pincode"
        Me.spr80GC_Sheet1.Columns.Get(4).Width = 59.0!
        MaskCellType10.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType10.Mask = "UUUUU####U"
        Me.spr80GC_Sheet1.Columns.Get(5).CellType = MaskCellType10
        Me.spr80GC_Sheet1.Columns.Get(5).Label = "PAN of Donee"
        Me.spr80GC_Sheet1.Columns.Get(5).Width = 83.0!
        NumberCellType33.DecimalPlaces = 0
        NumberCellType33.MaximumValue = 9999999999999.0R
        NumberCellType33.MinimumValue = 0R
        Me.spr80GC_Sheet1.Columns.Get(6).CellType = NumberCellType33
        Me.spr80GC_Sheet1.Columns.Get(6).Label = "Amount of donation(Cash)"
        Me.spr80GC_Sheet1.Columns.Get(6).Width = 87.0!
        NumberCellType34.DecimalPlaces = 0
        NumberCellType34.MaximumValue = 99999999999999.0R
        NumberCellType34.MinimumValue = 0R
        Me.spr80GC_Sheet1.Columns.Get(7).CellType = NumberCellType34
        Me.spr80GC_Sheet1.Columns.Get(7).Label = "Amount of donation(Other Mode)"
        Me.spr80GC_Sheet1.Columns.Get(7).Width = 97.0!
        NumberCellType35.DecimalPlaces = 0
        NumberCellType35.MaximumValue = 99999999999999.0R
        NumberCellType35.MinimumValue = 0R
        Me.spr80GC_Sheet1.Columns.Get(8).CellType = NumberCellType35
        Me.spr80GC_Sheet1.Columns.Get(8).Label = "Total donation"
        Me.spr80GC_Sheet1.Columns.Get(8).Width = 78.0!
        NumberCellType36.DecimalPlaces = 0
        NumberCellType36.MaximumValue = 99999999999999.0R
        NumberCellType36.MinimumValue = 0R
        Me.spr80GC_Sheet1.Columns.Get(9).CellType = NumberCellType36
        Me.spr80GC_Sheet1.Columns.Get(9).Label = "Eligible Amount of donation"
        Me.spr80GC_Sheet1.Columns.Get(9).Width = 95.0!
        Me.spr80GC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.spr80GC_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr80GC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr80GB
        '
        Me.spr80GB.About = "3.0.2004.2005"
        Me.spr80GB.AccessibleDescription = "spr80GB, Sheet1, Row 0, Column 0, "
        Me.spr80GB.BackColor = System.Drawing.Color.Transparent
        Me.spr80GB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr80GB.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80GB.ContextMenuStrip = Me.mnuOption
        Me.spr80GB.EditModeReplace = True
        Me.spr80GB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GB.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GB.Location = New System.Drawing.Point(4, 160)
        Me.spr80GB.Name = "spr80GB"
        Me.spr80GB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GB_Sheet1})
        Me.spr80GB.Size = New System.Drawing.Size(1004, 104)
        Me.spr80GB.TabIndex = 11
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GB.TextTipAppearance = TipAppearance8
        Me.spr80GB.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr80GB.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr80GB_Sheet1
        '
        Me.spr80GB_Sheet1.Reset()
        Me.spr80GB_Sheet1.SheetName = "Sheet1"
        Me.spr80GB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr80GB_Sheet1.ColumnCount = 10
        Me.spr80GB_Sheet1.RowCount = 3
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Donee"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Address"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "City/Town/District"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "State"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Pincode"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PAN of Donee"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount of donation(Cash)"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Amount of donation (Other Mode)"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Total Donation"
        Me.spr80GB_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Eligible Amount of donation"
        Me.spr80GB_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GB_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GB_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80GB_Sheet1.ColumnHeader.Rows.Get(0).Height = 41.0!
        Me.spr80GB_Sheet1.Columns.Get(0).Label = "Name of Donee"
        Me.spr80GB_Sheet1.Columns.Get(0).Width = 145.0!
        Me.spr80GB_Sheet1.Columns.Get(1).Label = "Address"
        Me.spr80GB_Sheet1.Columns.Get(1).Width = 114.0!
        Me.spr80GB_Sheet1.Columns.Get(2).Label = "City/Town/District"
        Me.spr80GB_Sheet1.Columns.Get(2).Width = 83.0!
        Me.spr80GB_Sheet1.Columns.Get(3).Label = "State"
        Me.spr80GB_Sheet1.Columns.Get(3).Width = 82.0!
        MaskCellType11.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType11.Mask = "######"
        Me.spr80GB_Sheet1.Columns.Get(4).CellType = MaskCellType11
        Me.spr80GB_Sheet1.Columns.Get(4).Label = "Pincode"
        Me.spr80GB_Sheet1.Columns.Get(4).Width = 61.0!
        MaskCellType12.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType12.Mask = "UUUUU####U"
        Me.spr80GB_Sheet1.Columns.Get(5).CellType = MaskCellType12
        Me.spr80GB_Sheet1.Columns.Get(5).Label = "PAN of Donee"
        Me.spr80GB_Sheet1.Columns.Get(5).Width = 81.0!
        NumberCellType37.DecimalPlaces = 0
        NumberCellType37.MaximumValue = 99999999999999.0R
        NumberCellType37.MinimumValue = 0R
        Me.spr80GB_Sheet1.Columns.Get(6).CellType = NumberCellType37
        Me.spr80GB_Sheet1.Columns.Get(6).Label = "Amount of donation(Cash)"
        Me.spr80GB_Sheet1.Columns.Get(6).Width = 87.0!
        NumberCellType38.DecimalPlaces = 0
        NumberCellType38.MaximumValue = 9999999999.0R
        NumberCellType38.MinimumValue = 0R
        Me.spr80GB_Sheet1.Columns.Get(7).CellType = NumberCellType38
        Me.spr80GB_Sheet1.Columns.Get(7).Label = "Amount of donation (Other Mode)"
        Me.spr80GB_Sheet1.Columns.Get(7).Width = 92.0!
        NumberCellType39.DecimalPlaces = 0
        NumberCellType39.MaximumValue = 99999999999999.0R
        NumberCellType39.MinimumValue = 0R
        Me.spr80GB_Sheet1.Columns.Get(8).CellType = NumberCellType39
        Me.spr80GB_Sheet1.Columns.Get(8).Label = "Total Donation"
        Me.spr80GB_Sheet1.Columns.Get(8).Width = 82.0!
        NumberCellType40.DecimalPlaces = 0
        NumberCellType40.MaximumValue = 99999999999999.0R
        NumberCellType40.MinimumValue = 0R
        Me.spr80GB_Sheet1.Columns.Get(9).CellType = NumberCellType40
        Me.spr80GB_Sheet1.Columns.Get(9).Label = "Eligible Amount of donation"
        Me.spr80GB_Sheet1.Columns.Get(9).Width = 95.0!
        Me.spr80GB_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.spr80GB_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr80GB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GB_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr80GA
        '
        Me.spr80GA.About = "3.0.2004.2005"
        Me.spr80GA.AccessibleDescription = "spr80GA, Sheet1, Row 0, Column 0, "
        Me.spr80GA.BackColor = System.Drawing.Color.Transparent
        Me.spr80GA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr80GA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80GA.ContextMenuStrip = Me.mnuOption
        Me.spr80GA.EditModeReplace = True
        Me.spr80GA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GA.Location = New System.Drawing.Point(3, 36)
        Me.spr80GA.Name = "spr80GA"
        Me.spr80GA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GA_Sheet1})
        Me.spr80GA.Size = New System.Drawing.Size(1015, 94)
        Me.spr80GA.TabIndex = 10
        TipAppearance9.BackColor = System.Drawing.SystemColors.Info
        TipAppearance9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance9.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GA.TextTipAppearance = TipAppearance9
        Me.spr80GA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr80GA.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr80GA_Sheet1
        '
        Me.spr80GA_Sheet1.Reset()
        Me.spr80GA_Sheet1.SheetName = "Sheet1"
        Me.spr80GA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr80GA_Sheet1.ColumnCount = 10
        Me.spr80GA_Sheet1.RowCount = 3
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Donee"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Address"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "City/Town/District"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "State"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Pincode"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PAN of Donee"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount of donation (Cash)"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Amount of donation (Other Mode)"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Total Donation"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Eligible Amount of donation"
        Me.spr80GA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GA_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80GA_Sheet1.ColumnHeader.Rows.Get(0).Height = 31.0!
        Me.spr80GA_Sheet1.Columns.Get(0).Label = "Name of Donee"
        Me.spr80GA_Sheet1.Columns.Get(0).Width = 142.0!
        Me.spr80GA_Sheet1.Columns.Get(1).Label = "Address"
        Me.spr80GA_Sheet1.Columns.Get(1).Width = 81.0!
        Me.spr80GA_Sheet1.Columns.Get(2).Label = "City/Town/District"
        Me.spr80GA_Sheet1.Columns.Get(2).Width = 88.0!
        Me.spr80GA_Sheet1.Columns.Get(3).Label = "State"
        Me.spr80GA_Sheet1.Columns.Get(3).Width = 89.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "######"
        Me.spr80GA_Sheet1.Columns.Get(4).CellType = MaskCellType1
        Me.spr80GA_Sheet1.Columns.Get(4).Label = "Pincode"
        Me.spr80GA_Sheet1.Columns.Get(4).Width = 54.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "UUUUU####U"
        Me.spr80GA_Sheet1.Columns.Get(5).CellType = MaskCellType2
        Me.spr80GA_Sheet1.Columns.Get(5).Label = "PAN of Donee"
        Me.spr80GA_Sheet1.Columns.Get(5).Width = 83.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = 0R
        Me.spr80GA_Sheet1.Columns.Get(6).CellType = NumberCellType1
        Me.spr80GA_Sheet1.Columns.Get(6).Label = "Amount of donation (Cash)"
        Me.spr80GA_Sheet1.Columns.Get(6).Width = 114.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = 0R
        Me.spr80GA_Sheet1.Columns.Get(7).CellType = NumberCellType2
        Me.spr80GA_Sheet1.Columns.Get(7).Label = "Amount of donation (Other Mode)"
        Me.spr80GA_Sheet1.Columns.Get(7).Width = 120.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = 0R
        Me.spr80GA_Sheet1.Columns.Get(8).CellType = NumberCellType3
        Me.spr80GA_Sheet1.Columns.Get(8).Label = "Total Donation"
        Me.spr80GA_Sheet1.Columns.Get(8).Width = 86.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = 0R
        Me.spr80GA_Sheet1.Columns.Get(9).CellType = NumberCellType4
        Me.spr80GA_Sheet1.Columns.Get(9).Label = "Eligible Amount of donation"
        Me.spr80GA_Sheet1.Columns.Get(9).Width = 95.0!
        Me.spr80GA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.spr80GA_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr80GA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
