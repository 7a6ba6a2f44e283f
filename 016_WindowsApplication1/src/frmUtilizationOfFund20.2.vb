Partial Public Class frmUtilizationOfFund20
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund20))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(48, 754)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(724, 20)
        Me.Label38.TabIndex = 4
        Me.Label38.Text = "a. Being anonymous donation at Diii of schedule VC to the extent applied for char" &
    "itable purpose "
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(809, 602)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(183, 20)
        Me.Label37.TabIndex = 57
        Me.Label37.Text = "viii. Total  Deduction"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(31, 818)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(321, 20)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "iv. Income chargeable under section 12(2)"
        '
        'txtOtherIncomeExemptionUs11
        '
        Me.txtOtherIncomeExemptionUs11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOtherIncomeExemptionUs11.Location = New System.Drawing.Point(1051, 779)
        Me.txtOtherIncomeExemptionUs11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherIncomeExemptionUs11.Name = "txtOtherIncomeExemptionUs11"
        Me.txtOtherIncomeExemptionUs11.Size = New System.Drawing.Size(133, 26)
        Me.txtOtherIncomeExemptionUs11.TabIndex = 13
        Me.txtOtherIncomeExemptionUs11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(31, 727)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(750, 20)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "iii. Income in respect of which exemption u/s 11 is not available by reason of pr" &
    "ovision of Section 13"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(31, 697)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(465, 20)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "ii. Income chargeable under section 11(3)   (fillout schedule I)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'mskApprovalDate
        '
        Me.mskApprovalDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskApprovalDate.Location = New System.Drawing.Point(920, 559)
        Me.mskApprovalDate.Margin = New System.Windows.Forms.Padding(4)
        Me.mskApprovalDate.Mask = "00/00/0000"
        Me.mskApprovalDate.Name = "mskApprovalDate"
        Me.mskApprovalDate.Size = New System.Drawing.Size(113, 26)
        Me.mskApprovalDate.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(31, 666)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(330, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "i. Income chargeable under section 11(1B) "
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(776, 562)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(134, 20)
        Me.Label36.TabIndex = 55
        Me.Label36.Text = "Date of Approval"
        '
        'txtIncomeChargeableUs12
        '
        Me.txtIncomeChargeableUs12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeChargeableUs12.Location = New System.Drawing.Point(1051, 814)
        Me.txtIncomeChargeableUs12.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeChargeableUs12.Name = "txtIncomeChargeableUs12"
        Me.txtIncomeChargeableUs12.Size = New System.Drawing.Size(133, 26)
        Me.txtIncomeChargeableUs12.TabIndex = 14
        Me.txtIncomeChargeableUs12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtApprovalNo
        '
        Me.txtApprovalNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtApprovalNo.Location = New System.Drawing.Point(604, 560)
        Me.txtApprovalNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtApprovalNo.Name = "txtApprovalNo"
        Me.txtApprovalNo.Size = New System.Drawing.Size(158, 26)
        Me.txtApprovalNo.TabIndex = 5
        '
        'txtIncomeExemptionUs11
        '
        Me.txtIncomeExemptionUs11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeExemptionUs11.Location = New System.Drawing.Point(1051, 748)
        Me.txtIncomeExemptionUs11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeExemptionUs11.Name = "txtIncomeExemptionUs11"
        Me.txtIncomeExemptionUs11.Size = New System.Drawing.Size(133, 26)
        Me.txtIncomeExemptionUs11.TabIndex = 12
        Me.txtIncomeExemptionUs11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIncomeChargeable113
        '
        Me.txtIncomeChargeable113.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeChargeable113.Location = New System.Drawing.Point(1051, 697)
        Me.txtIncomeChargeable113.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeChargeable113.Name = "txtIncomeChargeable113"
        Me.txtIncomeChargeable113.Size = New System.Drawing.Size(133, 26)
        Me.txtIncomeChargeable113.TabIndex = 11
        Me.txtIncomeChargeable113.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtAccumulated112
        '
        Me.txtAmtAccumulated112.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtAccumulated112.Location = New System.Drawing.Point(1055, 518)
        Me.txtAmtAccumulated112.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtAccumulated112.Name = "txtAmtAccumulated112"
        Me.txtAmtAccumulated112.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtAccumulated112.TabIndex = 6
        Me.txtAmtAccumulated112.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIncomeChargeable11B
        '
        Me.txtIncomeChargeable11B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeChargeable11B.Location = New System.Drawing.Point(1051, 666)
        Me.txtIncomeChargeable11B.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeChargeable11B.Name = "txtIncomeChargeable11B"
        Me.txtIncomeChargeable11B.Size = New System.Drawing.Size(133, 26)
        Me.txtIncomeChargeable11B.TabIndex = 10
        Me.txtIncomeChargeable11B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(36, 516)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(997, 42)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = resources.GetString("Label34.Text")
        '
        'cboYesno
        '
        Me.cboYesno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYesno.FormattingEnabled = True
        Me.cboYesno.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboYesno.Location = New System.Drawing.Point(957, 359)
        Me.cboYesno.Margin = New System.Windows.Forms.Padding(4)
        Me.cboYesno.Name = "cboYesno"
        Me.cboYesno.Size = New System.Drawing.Size(99, 28)
        Me.cboYesno.TabIndex = 4
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(159, 361)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(763, 20)
        Me.Label33.TabIndex = 49
        Me.Label33.Text = "(a)    If above applicable, whether option Form No. 9A  has been  furnished to th" &
    "e Assessing Officer   "
        '
        'txtAmtAppliedRepayment
        '
        Me.txtAmtAppliedRepayment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtAppliedRepayment.Location = New System.Drawing.Point(1052, 281)
        Me.txtAmtAppliedRepayment.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtAppliedRepayment.Name = "txtAmtAppliedRepayment"
        Me.txtAmtAppliedRepayment.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtAppliedRepayment.TabIndex = 2
        Me.txtAmtAppliedRepayment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(36, 287)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(947, 20)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "iii. Amount applied to charitable or religious purposes in India during the previo" &
    "us year - Capital Account (Repayment of Loan) "
        '
        'txtAmtApplied111A
        '
        Me.txtAmtApplied111A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtApplied111A.Location = New System.Drawing.Point(1052, 234)
        Me.txtAmtApplied111A.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtApplied111A.Name = "txtAmtApplied111A"
        Me.txtAmtApplied111A.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtApplied111A.TabIndex = 1
        Me.txtAmtApplied111A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblEC
        '
        Me.lblEC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEC.Location = New System.Drawing.Point(36, 235)
        Me.lblEC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEC.Name = "lblEC"
        Me.lblEC.Size = New System.Drawing.Size(1013, 42)
        Me.lblEC.TabIndex = 45
        Me.lblEC.Text = resources.GetString("lblEC.Text")
        '
        'sprIncUS10
        '
        Me.sprIncUS10.About = "3.0.2004.2005"
        Me.sprIncUS10.AccessibleDescription = "sprIncUS10, Sheet1, Row 0, Column 0, "
        Me.sprIncUS10.BackColor = System.Drawing.Color.Transparent
        Me.sprIncUS10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprIncUS10.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprIncUS10.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprIncUS10.EditModeReplace = True
        Me.sprIncUS10.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprIncUS10.Location = New System.Drawing.Point(105, 1039)
        Me.sprIncUS10.Margin = New System.Windows.Forms.Padding(4)
        Me.sprIncUS10.Name = "sprIncUS10"
        Me.sprIncUS10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprIncUS10.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIncUS10_Sheet1})
        Me.sprIncUS10.Size = New System.Drawing.Size(594, 99)
        Me.sprIncUS10.TabIndex = 5
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprIncUS10.TextTipAppearance = TipAppearance1
        Me.sprIncUS10.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprIncUS10_Sheet1
        '
        Me.sprIncUS10_Sheet1.Reset()
        Me.sprIncUS10_Sheet1.SheetName = "Sheet1"
        Me.sprIncUS10_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'sprIncUS10_Sheet1.RowsPerPage()
        '
        Me.sprIncUS10_Sheet1.ColumnCount = 2
        Me.sprIncUS10_Sheet1.RowCount = 2
        Me.sprIncUS10_Sheet1.Cells.Get(0, 0).Value = ""
        Me.sprIncUS10_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Description"
        Me.sprIncUS10_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprIncUS10_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprIncUS10_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprIncUS10_Sheet1.ColumnHeader.Rows.Get(0).Height = 17.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Editable = True
        Me.sprIncUS10_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprIncUS10_Sheet1.Columns.Get(0).Label = "Description"
        Me.sprIncUS10_Sheet1.Columns.Get(0).Width = 276.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = 0R
        Me.sprIncUS10_Sheet1.Columns.Get(1).CellType = NumberCellType8
        Me.sprIncUS10_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprIncUS10_Sheet1.Columns.Get(1).Width = 115.0!
        Me.sprIncUS10_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprIncUS10_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprIncUS10_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprIncUS10_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprIncUS10_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprIncUS10_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprIncUS10_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtBusinessTrustIncome
        '
        Me.txtBusinessTrustIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBusinessTrustIncome.Location = New System.Drawing.Point(1051, 950)
        Me.txtBusinessTrustIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBusinessTrustIncome.Name = "txtBusinessTrustIncome"
        Me.txtBusinessTrustIncome.Size = New System.Drawing.Size(133, 26)
        Me.txtBusinessTrustIncome.TabIndex = 18
        Me.txtBusinessTrustIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(19, 955)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(658, 18)
        Me.Label14.TabIndex = 44
        Me.Label14.Text = "6. Add Income from profit && gain of business or profession chargeable to Tax u/s" &
    " 11[4]"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(957, 489)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 20)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "X 15%"
        '
        'txtIncomeHeldUnderTrust
        '
        Me.txtIncomeHeldUnderTrust.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeHeldUnderTrust.Location = New System.Drawing.Point(800, 486)
        Me.txtIncomeHeldUnderTrust.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeHeldUnderTrust.Name = "txtIncomeHeldUnderTrust"
        Me.txtIncomeHeldUnderTrust.Size = New System.Drawing.Size(135, 26)
        Me.txtIncomeHeldUnderTrust.TabIndex = 2
        Me.txtIncomeHeldUnderTrust.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIncomeClaimed
        '
        Me.txtIncomeClaimed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeClaimed.Location = New System.Drawing.Point(1051, 1154)
        Me.txtIncomeClaimed.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeClaimed.Name = "txtIncomeClaimed"
        Me.txtIncomeClaimed.Size = New System.Drawing.Size(133, 26)
        Me.txtIncomeClaimed.TabIndex = 13
        Me.txtIncomeClaimed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtAccumulatedAmtTotal
        '
        Me.txtAmtAccumulatedAmtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtAccumulatedAmtTotal.Location = New System.Drawing.Point(1052, 448)
        Me.txtAmtAccumulatedAmtTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtAccumulatedAmtTotal.Name = "txtAmtAccumulatedAmtTotal"
        Me.txtAmtAccumulatedAmtTotal.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtAccumulatedAmtTotal.TabIndex = 5
        Me.txtAmtAccumulatedAmtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUs10ExemptAmtTotal
        '
        Me.txtUs10ExemptAmtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUs10ExemptAmtTotal.Location = New System.Drawing.Point(1051, 1031)
        Me.txtUs10ExemptAmtTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUs10ExemptAmtTotal.Name = "txtUs10ExemptAmtTotal"
        Me.txtUs10ExemptAmtTotal.ReadOnly = True
        Me.txtUs10ExemptAmtTotal.Size = New System.Drawing.Size(133, 26)
        Me.txtUs10ExemptAmtTotal.TabIndex = 9
        Me.txtUs10ExemptAmtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtExemption11C
        '
        Me.txtAmtExemption11C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtExemption11C.Location = New System.Drawing.Point(1055, 558)
        Me.txtAmtExemption11C.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtExemption11C.Name = "txtAmtExemption11C"
        Me.txtAmtExemption11C.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtExemption11C.TabIndex = 7
        Me.txtAmtExemption11C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtDeemedToBeApplied
        '
        Me.txtAmtDeemedToBeApplied.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDeemedToBeApplied.Location = New System.Drawing.Point(1052, 322)
        Me.txtAmtDeemedToBeApplied.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtDeemedToBeApplied.Name = "txtAmtDeemedToBeApplied"
        Me.txtAmtDeemedToBeApplied.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtDeemedToBeApplied.TabIndex = 3
        Me.txtAmtDeemedToBeApplied.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtApplied
        '
        Me.txtAmtApplied.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtApplied.Location = New System.Drawing.Point(1052, 185)
        Me.txtAmtApplied.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtApplied.Name = "txtAmtApplied"
        Me.txtAmtApplied.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtApplied.TabIndex = 0
        Me.txtAmtApplied.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(19, 1157)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(798, 20)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "11 Income claimed/ exempt under section 13B in case of an Electoral Trust (item N" &
    "o. 6vii of Schedule ET)"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(36, 420)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(1009, 84)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = resources.GetString("Label7.Text")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(19, 1018)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(244, 17)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "8. Income claimed exempt u/s 10"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(36, 562)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(555, 23)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "vii.  Amount eligible for exemption under section 11(1)(c) Approval No"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(36, 320)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1013, 42)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "iv. Amount deemed to have been applied to Charitable or religious purpose in indi" &
    "a during the P.Y. as per clause(2) of the            explanation to section 11(1)"
        '
        'lblER
        '
        Me.lblER.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblER.Location = New System.Drawing.Point(36, 186)
        Me.lblER.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblER.Name = "lblER"
        Me.lblER.Size = New System.Drawing.Size(1021, 42)
        Me.lblER.TabIndex = 19
        Me.lblER.Text = resources.GetString("lblER.Text")
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.pnlInvestment)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1363, 825)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Investment of Funds of the Trust"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.Controls.Add(Me.btnCopyTrusteeDtls)
        Me.TabPage7.Controls.Add(Me.sprSchK_PointD)
        Me.TabPage7.Controls.Add(Me.Label56)
        Me.TabPage7.Controls.Add(Me.Label58)
        Me.TabPage7.Controls.Add(Me.Label517)
        Me.TabPage7.Controls.Add(Me.Label59)
        Me.TabPage7.Controls.Add(Me.Label57)
        Me.TabPage7.Controls.Add(Me.sprSchK_PointC)
        Me.TabPage7.Controls.Add(Me.sprSchK_PointA)
        Me.TabPage7.Controls.Add(Me.sprSchK_PointB)
        Me.TabPage7.Location = New System.Drawing.Point(4, 29)
        Me.TabPage7.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1363, 825)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Trustee Details"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'btnCopyTrusteeDtls
        '
        Me.btnCopyTrusteeDtls.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyTrusteeDtls.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyTrusteeDtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnCopyTrusteeDtls.Location = New System.Drawing.Point(831, 42)
        Me.btnCopyTrusteeDtls.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopyTrusteeDtls.Name = "btnCopyTrusteeDtls"
        Me.btnCopyTrusteeDtls.Size = New System.Drawing.Size(237, 31)
        Me.btnCopyTrusteeDtls.TabIndex = 318
        Me.btnCopyTrusteeDtls.Text = "Copy Previous Year Data"
        Me.ToolTip1.SetToolTip(Me.btnCopyTrusteeDtls, "Schedule J and Trustee Details")
        Me.btnCopyTrusteeDtls.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label64)
        Me.TabPage6.Controls.Add(Me.sprVC)
        Me.TabPage6.Location = New System.Drawing.Point(4, 29)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1363, 825)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Voluntary Contribution"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.Controls.Add(Me.btnSchIE)
        Me.TabPage5.Controls.Add(Me.Label394)
        Me.TabPage5.Controls.Add(Me.sprSchduleIE4)
        Me.TabPage5.Controls.Add(Me.sprSchduleIE3)
        Me.TabPage5.Controls.Add(Me.Label716)
        Me.TabPage5.Controls.Add(Me.cboIE2AnyIncomeTaxable)
        Me.TabPage5.Controls.Add(Me.txtIE2IncomeFromOS)
        Me.TabPage5.Controls.Add(Me.Label395)
        Me.TabPage5.Controls.Add(Me.txtIE2TotRcptVoluntaryContr)
        Me.TabPage5.Controls.Add(Me.txtIE2AppIncTwrdsObjInstn)
        Me.TabPage5.Controls.Add(Me.txtIE2AccmltnOfInc)
        Me.TabPage5.Controls.Add(Me.txtIE2IncomeFromHP)
        Me.TabPage5.Controls.Add(Me.txtIE2IncomeFromBP)
        Me.TabPage5.Controls.Add(Me.txtIE2IncomeFromCG)
        Me.TabPage5.Controls.Add(Me.txtTotRcptVoluntaryContr)
        Me.TabPage5.Controls.Add(Me.txtAppIncTwrdsObjInstn)
        Me.TabPage5.Controls.Add(Me.txtAccmltnOfInc)
        Me.TabPage5.Controls.Add(Me.Label722)
        Me.TabPage5.Controls.Add(Me.Label721)
        Me.TabPage5.Controls.Add(Me.Label720)
        Me.TabPage5.Controls.Add(Me.Label719)
        Me.TabPage5.Controls.Add(Me.Label718)
        Me.TabPage5.Controls.Add(Me.Label714)
        Me.TabPage5.Controls.Add(Me.Label713)
        Me.TabPage5.Controls.Add(Me.Label712)
        Me.TabPage5.Controls.Add(Me.Label90)
        Me.TabPage5.Controls.Add(Me.Label92)
        Me.TabPage5.Controls.Add(Me.Label672)
        Me.TabPage5.Controls.Add(Me.Label671)
        Me.TabPage5.Location = New System.Drawing.Point(4, 29)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1363, 825)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Schedule IE"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'btnSchIE
        '
        Me.btnSchIE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSchIE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSchIE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnSchIE.Location = New System.Drawing.Point(1001, 470)
        Me.btnSchIE.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSchIE.Name = "btnSchIE"
        Me.btnSchIE.Size = New System.Drawing.Size(237, 31)
        Me.btnSchIE.TabIndex = 373
        Me.btnSchIE.Text = "Copy Previous Year Data"
        Me.ToolTip1.SetToolTip(Me.btnSchIE, "Schedule J and Trustee Details")
        Me.btnSchIE.UseVisualStyleBackColor = True
        '
        'Label394
        '
        Me.Label394.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label394.ForeColor = System.Drawing.Color.Red
        Me.Label394.Location = New System.Drawing.Point(7, 708)
        Me.Label394.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label394.Name = "Label394"
        Me.Label394.Size = New System.Drawing.Size(1313, 42)
        Me.Label394.TabIndex = 372
        Me.Label394.Text = "Schedule IE-4    Income & Expenditure statement (applicable for assessees cl" &
    "aiming exemption under sections 10(23C)(iiiad) or 10(23C)(iiiae)( (please fill up" &
    " separate schedule for each institution)"
        '
        'sprSchduleIE4
        '
        Me.sprSchduleIE4.About = "3.0.2004.2005"
        Me.sprSchduleIE4.AccessibleDescription = "sprSchduleIE4, Sheet1, Row 0, Column 0, "
        Me.sprSchduleIE4.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchduleIE4.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchduleIE4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSchduleIE4.EditModeReplace = True
        Me.sprSchduleIE4.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchduleIE4.Location = New System.Drawing.Point(9, 753)
        Me.sprSchduleIE4.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchduleIE4.Name = "sprSchduleIE4"
        NamedStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle1.Parent = "DataAreaDefault"
        NamedStyle2.BackColor = System.Drawing.Color.White
        TextCellType7.MaxLength = 60
        NamedStyle2.CellType = TextCellType7
        NamedStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle2.Parent = "DataAreaDefault"
        TextCellType8.MaxLength = 60
        NamedStyle3.CellType = TextCellType8
        NamedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.DecimalSeparator = "."
        NumberCellType9.MaximumValue = 999999999999.0R
        NumberCellType9.MinimumValue = 0R
        NumberCellType9.Separator = ","
        NamedStyle4.CellType = NumberCellType9
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSchduleIE4.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4})
        Me.sprSchduleIE4.RetainSelectionBlock = False
        Me.sprSchduleIE4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchduleIE4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchduleIE4_Sheet1})
        Me.sprSchduleIE4.Size = New System.Drawing.Size(1274, 192)
        Me.sprSchduleIE4.TabIndex = 371
        Me.sprSchduleIE4.TabStripRatio = 0.6R
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchduleIE4.TextTipAppearance = TipAppearance2
        Me.sprSchduleIE4.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchduleIE4.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSchduleIE4_Sheet1
        '
        Me.sprSchduleIE4_Sheet1.Reset()
        Me.sprSchduleIE4_Sheet1.SheetName = "Sheet1"
        Me.sprSchduleIE4_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'sprSchduleIE4_Sheet1.RowsPerPage()
        '
        Me.sprSchduleIE4_Sheet1.ColumnCount = 11
        Me.sprSchduleIE4_Sheet1.ColumnHeader.RowCount = 2
        Me.sprSchduleIE4_Sheet1.RowCount = 2
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Objective of the institution"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 7
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Addresses where activity is carrying out"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 8).RowSpan = 2
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Gross Annual receipts"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 9).RowSpan = 2
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Amount applied for objective"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 10).RowSpan = 2
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Balance accumulated"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Flat/Door/Block No."
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Name of Premises/Building/Village"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "Road/Street/Post Office"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Area/locality"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "Town/City/District"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "State"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "Pin code"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprSchduleIE4_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE4_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.sprSchduleIE4_Sheet1.ColumnHeader.Rows.Get(1).Height = 41.0!
        Me.sprSchduleIE4_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType2.ItemData = New String() {"EDU", "MED"}
        ComboBoxCellType2.Items = New String() {"Education", "Medical"}
        Me.sprSchduleIE4_Sheet1.Columns.Get(0).CellType = ComboBoxCellType2
        Me.sprSchduleIE4_Sheet1.Columns.Get(0).Width = 177.0!
        Me.sprSchduleIE4_Sheet1.Columns.Get(1).CellType = TextCellType9
        Me.sprSchduleIE4_Sheet1.Columns.Get(1).Label = "Flat/Door/Block No."
        Me.sprSchduleIE4_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprSchduleIE4_Sheet1.Columns.Get(2).CellType = TextCellType10
        Me.sprSchduleIE4_Sheet1.Columns.Get(2).Label = "Name of Premises/Building/Village"
        Me.sprSchduleIE4_Sheet1.Columns.Get(2).Width = 174.0!
        Me.sprSchduleIE4_Sheet1.Columns.Get(3).CellType = TextCellType11
        Me.sprSchduleIE4_Sheet1.Columns.Get(3).Label = "Road/Street/Post Office"
        Me.sprSchduleIE4_Sheet1.Columns.Get(3).Width = 134.0!
        Me.sprSchduleIE4_Sheet1.Columns.Get(4).CellType = TextCellType12
        Me.sprSchduleIE4_Sheet1.Columns.Get(4).Label = "Area/locality"
        Me.sprSchduleIE4_Sheet1.Columns.Get(4).Width = 90.0!
        Me.sprSchduleIE4_Sheet1.Columns.Get(5).CellType = TextCellType13
        Me.sprSchduleIE4_Sheet1.Columns.Get(5).Label = "Town/City/District"
        Me.sprSchduleIE4_Sheet1.Columns.Get(5).Width = 122.0!
        TextCellType14.MaxLength = 6
        Me.sprSchduleIE4_Sheet1.Columns.Get(7).CellType = TextCellType14
        Me.sprSchduleIE4_Sheet1.Columns.Get(7).Label = "Pin code"
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -10000000000000.0R
        Me.sprSchduleIE4_Sheet1.Columns.Get(8).CellType = NumberCellType10
        Me.sprSchduleIE4_Sheet1.Columns.Get(8).Width = 111.0!
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -10000000000000.0R
        Me.sprSchduleIE4_Sheet1.Columns.Get(9).CellType = NumberCellType11
        Me.sprSchduleIE4_Sheet1.Columns.Get(9).Width = 91.0!
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = -10000000000000.0R
        Me.sprSchduleIE4_Sheet1.Columns.Get(10).CellType = NumberCellType12
        Me.sprSchduleIE4_Sheet1.Columns.Get(10).Width = 108.0!
        Me.sprSchduleIE4_Sheet1.DefaultStyleName = "Text407"
        Me.sprSchduleIE4_Sheet1.Protect = False
        Me.sprSchduleIE4_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSchduleIE4_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprSchduleIE4_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE4_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchduleIE4_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE4_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchduleIE4_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprSchduleIE3
        '
        Me.sprSchduleIE3.About = "3.0.2004.2005"
        Me.sprSchduleIE3.AccessibleDescription = "sprSchduleIE3, Sheet1, Row 0, Column 0, "
        Me.sprSchduleIE3.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchduleIE3.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchduleIE3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSchduleIE3.EditModeReplace = True
        Me.sprSchduleIE3.Location = New System.Drawing.Point(9, 508)
        Me.sprSchduleIE3.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchduleIE3.Name = "sprSchduleIE3"
        NamedStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle5.Parent = "DataAreaDefault"
        NamedStyle6.BackColor = System.Drawing.Color.White
        TextCellType15.MaxLength = 60
        NamedStyle6.CellType = TextCellType15
        NamedStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle6.Parent = "DataAreaDefault"
        TextCellType16.MaxLength = 60
        NamedStyle7.CellType = TextCellType16
        NamedStyle7.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle7.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.DecimalSeparator = "."
        NumberCellType13.MaximumValue = 999999999999.0R
        NumberCellType13.MinimumValue = 0R
        NumberCellType13.Separator = ","
        NamedStyle8.CellType = NumberCellType13
        NamedStyle8.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle8.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSchduleIE3.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle5, NamedStyle6, NamedStyle7, NamedStyle8})
        Me.sprSchduleIE3.RetainSelectionBlock = False
        Me.sprSchduleIE3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchduleIE3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchduleIE3_Sheet1})
        Me.sprSchduleIE3.Size = New System.Drawing.Size(1274, 192)
        Me.sprSchduleIE3.TabIndex = 370
        Me.sprSchduleIE3.TabStripRatio = 0.6R
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchduleIE3.TextTipAppearance = TipAppearance3
        Me.sprSchduleIE3.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchduleIE3.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSchduleIE3_Sheet1
        '
        Me.sprSchduleIE3_Sheet1.Reset()
        Me.sprSchduleIE3_Sheet1.SheetName = "Sheet1"
        Me.sprSchduleIE3_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'sprSchduleIE3_Sheet1.RowsPerPage()
        '
        Me.sprSchduleIE3_Sheet1.ColumnCount = 12
        Me.sprSchduleIE3_Sheet1.ColumnHeader.RowCount = 2
        Me.sprSchduleIE3_Sheet1.RowCount = 2
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Objective of the institution"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 7
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Addresses where activity is carrying out"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 8).RowSpan = 2
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Total  receipts including any voluntary contribution"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 9).RowSpan = 2
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Government Grants out of Sl no 3 above"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 10).RowSpan = 2
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Amount applied for objective"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 11).RowSpan = 2
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Balance accumulated"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Flat/Door/Block No."
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Name of Premises/Building/Village"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "Road/Street/Post Office"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Area/locality"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "Town/City/District"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "State"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "Pin code"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprSchduleIE3_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE3_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.sprSchduleIE3_Sheet1.ColumnHeader.Rows.Get(1).Height = 41.0!
        Me.sprSchduleIE3_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType3.ItemData = New String() {"EDU", "MED"}
        ComboBoxCellType3.Items = New String() {"Education", "Medical"}
        Me.sprSchduleIE3_Sheet1.Columns.Get(0).CellType = ComboBoxCellType3
        Me.sprSchduleIE3_Sheet1.Columns.Get(0).Width = 177.0!
        Me.sprSchduleIE3_Sheet1.Columns.Get(1).CellType = TextCellType17
        Me.sprSchduleIE3_Sheet1.Columns.Get(1).Label = "Flat/Door/Block No."
        Me.sprSchduleIE3_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprSchduleIE3_Sheet1.Columns.Get(2).CellType = TextCellType18
        Me.sprSchduleIE3_Sheet1.Columns.Get(2).Label = "Name of Premises/Building/Village"
        Me.sprSchduleIE3_Sheet1.Columns.Get(2).Width = 174.0!
        Me.sprSchduleIE3_Sheet1.Columns.Get(3).CellType = TextCellType19
        Me.sprSchduleIE3_Sheet1.Columns.Get(3).Label = "Road/Street/Post Office"
        Me.sprSchduleIE3_Sheet1.Columns.Get(3).Width = 134.0!
        Me.sprSchduleIE3_Sheet1.Columns.Get(4).CellType = TextCellType20
        Me.sprSchduleIE3_Sheet1.Columns.Get(4).Label = "Area/locality"
        Me.sprSchduleIE3_Sheet1.Columns.Get(4).Width = 90.0!
        Me.sprSchduleIE3_Sheet1.Columns.Get(5).CellType = TextCellType21
        Me.sprSchduleIE3_Sheet1.Columns.Get(5).Label = "Town/City/District"
        Me.sprSchduleIE3_Sheet1.Columns.Get(5).Width = 122.0!
        TextCellType22.MaxLength = 6
        Me.sprSchduleIE3_Sheet1.Columns.Get(7).CellType = TextCellType22
        Me.sprSchduleIE3_Sheet1.Columns.Get(7).Label = "Pin code"
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -10000000000000.0R
        Me.sprSchduleIE3_Sheet1.Columns.Get(8).CellType = NumberCellType14
        Me.sprSchduleIE3_Sheet1.Columns.Get(8).Width = 111.0!
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -10000000000000.0R
        Me.sprSchduleIE3_Sheet1.Columns.Get(9).CellType = NumberCellType15
        Me.sprSchduleIE3_Sheet1.Columns.Get(9).Width = 94.0!
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = -10000000000000.0R
        Me.sprSchduleIE3_Sheet1.Columns.Get(10).CellType = NumberCellType16
        Me.sprSchduleIE3_Sheet1.Columns.Get(10).Width = 91.0!
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = -10000000000000.0R
        Me.sprSchduleIE3_Sheet1.Columns.Get(11).CellType = NumberCellType17
        Me.sprSchduleIE3_Sheet1.Columns.Get(11).Width = 108.0!
        Me.sprSchduleIE3_Sheet1.DefaultStyleName = "Text407"
        Me.sprSchduleIE3_Sheet1.Protect = False
        Me.sprSchduleIE3_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSchduleIE3_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprSchduleIE3_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE3_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchduleIE3_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchduleIE3_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchduleIE3_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label716
        '
        Me.Label716.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label716.ForeColor = System.Drawing.Color.Red
        Me.Label716.Location = New System.Drawing.Point(11, 468)
        Me.Label716.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label716.Name = "Label716"
        Me.Label716.Size = New System.Drawing.Size(983, 42)
        Me.Label716.TabIndex = 369
        Me.Label716.Text = "Schedule IE-3  Income and Expenditure statement (applicable for assessees claimin" &
    "g exemption under sections 10(23C)(iiiab) or 10(23C)(iiiac) (please fill up separ" &
    "ate schedule for each institution)"
        '
        'cboIE2AnyIncomeTaxable
        '
        Me.cboIE2AnyIncomeTaxable.FormattingEnabled = True
        Me.cboIE2AnyIncomeTaxable.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIE2AnyIncomeTaxable.Location = New System.Drawing.Point(896, 308)
        Me.cboIE2AnyIncomeTaxable.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIE2AnyIncomeTaxable.Name = "cboIE2AnyIncomeTaxable"
        Me.cboIE2AnyIncomeTaxable.Size = New System.Drawing.Size(160, 28)
        Me.cboIE2AnyIncomeTaxable.TabIndex = 368
        '
        'txtIE2IncomeFromOS
        '
        Me.txtIE2IncomeFromOS.Location = New System.Drawing.Point(896, 437)
        Me.txtIE2IncomeFromOS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2IncomeFromOS.Name = "txtIE2IncomeFromOS"
        Me.txtIE2IncomeFromOS.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2IncomeFromOS.TabIndex = 367
        Me.txtIE2IncomeFromOS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label395
        '
        Me.Label395.AutoSize = True
        Me.Label395.Location = New System.Drawing.Point(87, 442)
        Me.Label395.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label395.Name = "Label395"
        Me.Label395.Size = New System.Drawing.Size(400, 20)
        Me.Label395.TabIndex = 366
        Me.Label395.Text = "Income from Other Source (Please fill Schedule OS)"
        '
        'txtIE2TotRcptVoluntaryContr
        '
        Me.txtIE2TotRcptVoluntaryContr.Location = New System.Drawing.Point(896, 214)
        Me.txtIE2TotRcptVoluntaryContr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2TotRcptVoluntaryContr.Name = "txtIE2TotRcptVoluntaryContr"
        Me.txtIE2TotRcptVoluntaryContr.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2TotRcptVoluntaryContr.TabIndex = 365
        Me.txtIE2TotRcptVoluntaryContr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIE2AppIncTwrdsObjInstn
        '
        Me.txtIE2AppIncTwrdsObjInstn.Location = New System.Drawing.Point(896, 244)
        Me.txtIE2AppIncTwrdsObjInstn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2AppIncTwrdsObjInstn.Name = "txtIE2AppIncTwrdsObjInstn"
        Me.txtIE2AppIncTwrdsObjInstn.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2AppIncTwrdsObjInstn.TabIndex = 364
        Me.txtIE2AppIncTwrdsObjInstn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIE2AccmltnOfInc
        '
        Me.txtIE2AccmltnOfInc.Location = New System.Drawing.Point(896, 274)
        Me.txtIE2AccmltnOfInc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2AccmltnOfInc.Name = "txtIE2AccmltnOfInc"
        Me.txtIE2AccmltnOfInc.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2AccmltnOfInc.TabIndex = 363
        Me.txtIE2AccmltnOfInc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIE2IncomeFromHP
        '
        Me.txtIE2IncomeFromHP.Location = New System.Drawing.Point(896, 338)
        Me.txtIE2IncomeFromHP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2IncomeFromHP.Name = "txtIE2IncomeFromHP"
        Me.txtIE2IncomeFromHP.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2IncomeFromHP.TabIndex = 362
        Me.txtIE2IncomeFromHP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIE2IncomeFromBP
        '
        Me.txtIE2IncomeFromBP.Location = New System.Drawing.Point(896, 372)
        Me.txtIE2IncomeFromBP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2IncomeFromBP.Name = "txtIE2IncomeFromBP"
        Me.txtIE2IncomeFromBP.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2IncomeFromBP.TabIndex = 361
        Me.txtIE2IncomeFromBP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIE2IncomeFromCG
        '
        Me.txtIE2IncomeFromCG.Location = New System.Drawing.Point(896, 402)
        Me.txtIE2IncomeFromCG.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIE2IncomeFromCG.Name = "txtIE2IncomeFromCG"
        Me.txtIE2IncomeFromCG.Size = New System.Drawing.Size(159, 26)
        Me.txtIE2IncomeFromCG.TabIndex = 360
        Me.txtIE2IncomeFromCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
    End Sub

#End Region

End Class
