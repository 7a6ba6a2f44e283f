Partial Class frmITR1_20
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmITR1_20))
        Dim TipAppearance10 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance12 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType10 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance14 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.txtHouseIncome.Location = New System.Drawing.Point(695, 486)
        Me.txtHouseIncome.Name = "txtHouseIncome"
        Me.txtHouseIncome.ReadOnly = True
        Me.txtHouseIncome.Size = New System.Drawing.Size(146, 20)
        Me.txtHouseIncome.TabIndex = 12
        Me.txtHouseIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalIncome
        '
        Me.txtSalIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalIncome.Location = New System.Drawing.Point(695, 259)
        Me.txtSalIncome.Name = "txtSalIncome"
        Me.txtSalIncome.ReadOnly = True
        Me.txtSalIncome.Size = New System.Drawing.Size(146, 20)
        Me.txtSalIncome.TabIndex = 5
        Me.txtSalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(21, 636)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(202, 15)
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "B4.Gross Total Income(1+2+3)"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(21, 511)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(355, 15)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "B3.Income chargeable under the head 'Other Sources'"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(42, 279)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(365, 16)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "vii. Income chargeable under the head ‘Salaries’ ( iii - iv -v-vi)"
        '
        'TabPage8
        '
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.Controls.Add(Me.txtExemptOth)
        Me.TabPage8.Controls.Add(Me.Label7)
        Me.TabPage8.Controls.Add(Me.sprExemptIncome)
        Me.TabPage8.Controls.Add(Me.txtDednAttrInvstExpndTotal)
        Me.TabPage8.Controls.Add(Me.txtDeduction)
        Me.TabPage8.Controls.Add(Me.txtEligibleAmountDedTotal)
        Me.TabPage8.Controls.Add(Me.txtParentsSeniorCitizen)
        Me.TabPage8.Controls.Add(Me.txtParents)
        Me.TabPage8.Controls.Add(Me.txtSelfAndFamilySeniorCitizen)
        Me.TabPage8.Controls.Add(Me.txtSelfAndFamily)
        Me.TabPage8.Controls.Add(Me.cboParentsSeniorCitizenFlag)
        Me.TabPage8.Controls.Add(Me.cboSeniorCitizenFlag)
        Me.TabPage8.Controls.Add(Me.txtEligibleAmountOfDedn)
        Me.TabPage8.Controls.Add(Me.Label123)
        Me.TabPage8.Controls.Add(Me.txtMedicalExpParentsSrCtzn)
        Me.TabPage8.Controls.Add(Me.txtPrevHlthChckUpParentsSrCtzn)
        Me.TabPage8.Controls.Add(Me.txtHlthInsPremParentsSrCtzn)
        Me.TabPage8.Controls.Add(Me.txtPrevHlthChckUpParents)
        Me.TabPage8.Controls.Add(Me.txtHlthInsPremParents)
        Me.TabPage8.Controls.Add(Me.txtMedicalExpSlfFamSrCtzn)
        Me.TabPage8.Controls.Add(Me.txtPrevHlthChckUpSlfFamSrCtzn)
        Me.TabPage8.Controls.Add(Me.txtHlthInsPremSlfFamSrCtzn)
        Me.TabPage8.Controls.Add(Me.txtPrevHlthChckUpSlfFam)
        Me.TabPage8.Controls.Add(Me.txtHealthInsPremSlfFam)
        Me.TabPage8.Controls.Add(Me.Label116)
        Me.TabPage8.Controls.Add(Me.Label117)
        Me.TabPage8.Controls.Add(Me.Label118)
        Me.TabPage8.Controls.Add(Me.Label119)
        Me.TabPage8.Controls.Add(Me.Label120)
        Me.TabPage8.Controls.Add(Me.Label121)
        Me.TabPage8.Controls.Add(Me.Label122)
        Me.TabPage8.Controls.Add(Me.Label115)
        Me.TabPage8.Controls.Add(Me.Label113)
        Me.TabPage8.Controls.Add(Me.Label114)
        Me.TabPage8.Controls.Add(Me.Label107)
        Me.TabPage8.Controls.Add(Me.Label79)
        Me.TabPage8.Controls.Add(Me.Label74)
        Me.TabPage8.Controls.Add(Me.Label70)
        Me.TabPage8.Controls.Add(Me.sprSchDI)
        Me.TabPage8.Controls.Add(Me.Label62)
        Me.TabPage8.Controls.Add(Me.cboDepPayInvClmUndDednVIA)
        Me.TabPage8.Controls.Add(Me.Label59)
        Me.TabPage8.Controls.Add(Me.Label34)
        Me.TabPage8.Controls.Add(Me.Label26)
        Me.TabPage8.Controls.Add(Me.Label35)
        Me.TabPage8.Controls.Add(Me.Label25)
        Me.TabPage8.Controls.Add(Me.txtTotalDeduction)
        Me.TabPage8.Controls.Add(Me.txtTotalIncome)
        Me.TabPage8.Controls.Add(Me.Label158)
        Me.TabPage8.Controls.Add(Me.sprDeduction)
        Me.TabPage8.Controls.Add(Me.Label33)
        Me.TabPage8.Location = New System.Drawing.Point(124, 4)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1041, 634)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Deduction/Exempt Income"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'txtExemptOth
        '
        Me.txtExemptOth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExemptOth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExemptOth.Location = New System.Drawing.Point(652, 680)
        Me.txtExemptOth.Name = "txtExemptOth"
        Me.txtExemptOth.ReadOnly = True
        Me.txtExemptOth.Size = New System.Drawing.Size(154, 20)
        Me.txtExemptOth.TabIndex = 167
        Me.txtExemptOth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(24, 540)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(679, 16)
        Me.Label7.TabIndex = 166
        Me.Label7.Text = "5. Exempt Income for Reporting Purpose (If Agricultural income is more than Rs. 5" & _
    "000/-, use ITR-2)"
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
        Me.sprExemptIncome.Location = New System.Drawing.Point(67, 562)
        Me.sprExemptIncome.Name = "sprExemptIncome"
        Me.sprExemptIncome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprExemptIncome.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprExemptIncome_Sheet1})
        Me.sprExemptIncome.Size = New System.Drawing.Size(781, 112)
        Me.sprExemptIncome.TabIndex = 8
        TipAppearance10.BackColor = System.Drawing.SystemColors.Info
        TipAppearance10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance10.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprExemptIncome.TextTipAppearance = TipAppearance10
        Me.sprExemptIncome.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprExemptIncome.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprExemptIncome_Sheet1
        '
        Me.sprExemptIncome_Sheet1.Reset()
        Me.sprExemptIncome_Sheet1.SheetName = "Sheet1"
        Me.sprExemptIncome_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprExemptIncome_Sheet1.ColumnCount = 3
        Me.sprExemptIncome_Sheet1.RowCount = 2
        Me.sprExemptIncome_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Nature of Income"
        Me.sprExemptIncome_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Description (if Any Other Selected)"
        Me.sprExemptIncome_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount"
        Me.sprExemptIncome_Sheet1.ColumnHeader.Rows.Get(0).Height = 26.0!
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType9.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType9.ItemData = New String() {"AGRI", "10(10BC)", "10(10D)", "10(11)", "10(12)", "10(13)", "10(16)", "10(17)", "10(17A)", "10(18)", "10(19)", "10(26)", "10(26AAA)", "10(34)", "DMDP", "OTH"}
        ComboBoxCellType9.Items = New String() {"Agriculture Income", "Sec 10(10BC)-Any amount from the Central/State Govt./local authority by way " & _
                "of compensation on account of any disaster", "Sec 10(10D)-Sum received under a life insurance policy including bonus", "Sec 10(11)-Statuory Provident Fund received", "Sec 10(12)-Recognised Provident Fund received", "Sec 10(13)-Approved superannuation" & _
                " fund received", "Sec 10(16)-Scholarships granted to meet the cost of education", "Sec 10(17)-Allownace MP/MLA/MLC", "Sec 10(17A)-Award instituted by Government", "Sec 10(18)-Pension received by winner of  ""Param Vir Chakra"" or ""Maha Vir Chakr" & _
                "a"" or ""Vir Chakra"" or such other gallantry award", "Sec 10(19)-Armed Forces Family pension in case of death during operational duty", "Sec 10(26)-Any income as referred to in section 10(26)", "Sec 10(26AAA)-Any income as referred to in section 10(26AAA)", "Sec 10(34) (Exempted Di" & _
                "vidend Income)", "Sec DMDP Defense Medical Disability Pension", "Any Other"}
        ComboBoxCellType9.ListWidth = 0
        ComboBoxCellType9.MaxDrop = 15
        ComboBoxCellType9.MaxLength = 1000
        Me.sprExemptIncome_Sheet1.Columns.Get(0).CellType = ComboBoxCellType9
        Me.sprExemptIncome_Sheet1.Columns.Get(0).Label = "Nature of Income"
        Me.sprExemptIncome_Sheet1.Columns.Get(0).Width = 423.0!
        Me.sprExemptIncome_Sheet1.Columns.Get(1).Label = "Description (if Any Other Selected)"
        Me.sprExemptIncome_Sheet1.Columns.Get(1).Width = 179.0!
        NumberCellType26.DecimalPlaces = 0
        NumberCellType26.MaximumValue = 99999999999999.0R
        NumberCellType26.MinimumValue = 0R
        Me.sprExemptIncome_Sheet1.Columns.Get(2).CellType = NumberCellType26
        Me.sprExemptIncome_Sheet1.Columns.Get(2).Label = "Amount"
        Me.sprExemptIncome_Sheet1.Columns.Get(2).Width = 121.0!
        Me.sprExemptIncome_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprExemptIncome_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'txtDednAttrInvstExpndTotal
        '
        Me.txtDednAttrInvstExpndTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDednAttrInvstExpndTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDednAttrInvstExpndTotal.Location = New System.Drawing.Point(617, 879)
        Me.txtDednAttrInvstExpndTotal.Name = "txtDednAttrInvstExpndTotal"
        Me.txtDednAttrInvstExpndTotal.ReadOnly = True
        Me.txtDednAttrInvstExpndTotal.Size = New System.Drawing.Size(112, 20)
        Me.txtDednAttrInvstExpndTotal.TabIndex = 207
        Me.txtDednAttrInvstExpndTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDeduction
        '
        Me.txtDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeduction.Location = New System.Drawing.Point(368, 186)
        Me.txtDeduction.Name = "txtDeduction"
        Me.txtDeduction.ReadOnly = True
        Me.txtDeduction.Size = New System.Drawing.Size(119, 20)
        Me.txtDeduction.TabIndex = 206
        Me.txtDeduction.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEligibleAmountDedTotal
        '
        Me.txtEligibleAmountDedTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEligibleAmountDedTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEligibleAmountDedTotal.Location = New System.Drawing.Point(372, 879)
        Me.txtEligibleAmountDedTotal.Name = "txtEligibleAmountDedTotal"
        Me.txtEligibleAmountDedTotal.ReadOnly = True
        Me.txtEligibleAmountDedTotal.Size = New System.Drawing.Size(112, 20)
        Me.txtEligibleAmountDedTotal.TabIndex = 205
        Me.txtEligibleAmountDedTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtParentsSeniorCitizen
        '
        Me.txtParentsSeniorCitizen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParentsSeniorCitizen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtParentsSeniorCitizen.Location = New System.Drawing.Point(826, 375)
        Me.txtParentsSeniorCitizen.Name = "txtParentsSeniorCitizen"
        Me.txtParentsSeniorCitizen.ReadOnly = True
        Me.txtParentsSeniorCitizen.Size = New System.Drawing.Size(112, 20)
        Me.txtParentsSeniorCitizen.TabIndex = 204
        Me.txtParentsSeniorCitizen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtParents
        '
        Me.txtParents.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtParents.Location = New System.Drawing.Point(826, 299)
        Me.txtParents.Name = "txtParents"
        Me.txtParents.ReadOnly = True
        Me.txtParents.Size = New System.Drawing.Size(112, 20)
        Me.txtParents.TabIndex = 203
        Me.txtParents.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSelfAndFamilySeniorCitizen
        '
        Me.txtSelfAndFamilySeniorCitizen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSelfAndFamilySeniorCitizen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSelfAndFamilySeniorCitizen.Location = New System.Drawing.Point(390, 380)
        Me.txtSelfAndFamilySeniorCitizen.Name = "txtSelfAndFamilySeniorCitizen"
        Me.txtSelfAndFamilySeniorCitizen.ReadOnly = True
        Me.txtSelfAndFamilySeniorCitizen.Size = New System.Drawing.Size(112, 20)
        Me.txtSelfAndFamilySeniorCitizen.TabIndex = 202
        Me.txtSelfAndFamilySeniorCitizen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSelfAndFamily
        '
        Me.txtSelfAndFamily.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSelfAndFamily.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSelfAndFamily.Location = New System.Drawing.Point(390, 298)
        Me.txtSelfAndFamily.Name = "txtSelfAndFamily"
        Me.txtSelfAndFamily.ReadOnly = True
        Me.txtSelfAndFamily.Size = New System.Drawing.Size(112, 20)
        Me.txtSelfAndFamily.TabIndex = 201
        Me.txtSelfAndFamily.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboParentsSeniorCitizenFlag
        '
        Me.cboParentsSeniorCitizenFlag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParentsSeniorCitizenFlag.DropDownWidth = 275
        Me.cboParentsSeniorCitizenFlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboParentsSeniorCitizenFlag.FormattingEnabled = True
        Me.cboParentsSeniorCitizenFlag.Items.AddRange(New Object() {"Yes", "No", "Not claiming for Parents"})
        Me.cboParentsSeniorCitizenFlag.Location = New System.Drawing.Point(884, 264)
        Me.cboParentsSeniorCitizenFlag.Name = "cboParentsSeniorCitizenFlag"
        Me.cboParentsSeniorCitizenFlag.Size = New System.Drawing.Size(64, 21)
        Me.cboParentsSeniorCitizenFlag.TabIndex = 200
        '
        'cboSeniorCitizenFlag
        '
        Me.cboSeniorCitizenFlag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSeniorCitizenFlag.DropDownWidth = 275
        Me.cboSeniorCitizenFlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSeniorCitizenFlag.FormattingEnabled = True
        Me.cboSeniorCitizenFlag.Items.AddRange(New Object() {"Yes", "No", "Not claiming for Self/ Family"})
        Me.cboSeniorCitizenFlag.Location = New System.Drawing.Point(390, 265)
        Me.cboSeniorCitizenFlag.Name = "cboSeniorCitizenFlag"
        Me.cboSeniorCitizenFlag.Size = New System.Drawing.Size(82, 21)
        Me.cboSeniorCitizenFlag.TabIndex = 199
        '
        'txtEligibleAmountOfDedn
        '
        Me.txtEligibleAmountOfDedn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEligibleAmountOfDedn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEligibleAmountOfDedn.Location = New System.Drawing.Point(390, 498)
        Me.txtEligibleAmountOfDedn.Name = "txtEligibleAmountOfDedn"
        Me.txtEligibleAmountOfDedn.ReadOnly = True
        Me.txtEligibleAmountOfDedn.Size = New System.Drawing.Size(112, 20)
        Me.txtEligibleAmountOfDedn.TabIndex = 198
        Me.txtEligibleAmountOfDedn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New System.Drawing.Point(43, 502)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(209, 15)
        Me.Label123.TabIndex = 197
        Me.Label123.Text = "3. Eligible Amount of Deduction"
        '
        'txtMedicalExpParentsSrCtzn
        '
        Me.txtMedicalExpParentsSrCtzn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMedicalExpParentsSrCtzn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMedicalExpParentsSrCtzn.Location = New System.Drawing.Point(826, 456)
        Me.txtMedicalExpParentsSrCtzn.Name = "txtMedicalExpParentsSrCtzn"
        Me.txtMedicalExpParentsSrCtzn.Size = New System.Drawing.Size(112, 20)
        Me.txtMedicalExpParentsSrCtzn.TabIndex = 196
        Me.txtMedicalExpParentsSrCtzn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrevHlthChckUpParentsSrCtzn
        '
        Me.txtPrevHlthChckUpParentsSrCtzn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrevHlthChckUpParentsSrCtzn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrevHlthChckUpParentsSrCtzn.Location = New System.Drawing.Point(826, 427)
        Me.txtPrevHlthChckUpParentsSrCtzn.Name = "txtPrevHlthChckUpParentsSrCtzn"
        Me.txtPrevHlthChckUpParentsSrCtzn.Size = New System.Drawing.Size(112, 20)
        Me.txtPrevHlthChckUpParentsSrCtzn.TabIndex = 195
        Me.txtPrevHlthChckUpParentsSrCtzn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHlthInsPremParentsSrCtzn
        '
        Me.txtHlthInsPremParentsSrCtzn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHlthInsPremParentsSrCtzn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHlthInsPremParentsSrCtzn.Location = New System.Drawing.Point(826, 400)
        Me.txtHlthInsPremParentsSrCtzn.Name = "txtHlthInsPremParentsSrCtzn"
        Me.txtHlthInsPremParentsSrCtzn.Size = New System.Drawing.Size(112, 20)
        Me.txtHlthInsPremParentsSrCtzn.TabIndex = 194
        Me.txtHlthInsPremParentsSrCtzn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrevHlthChckUpParents
        '
        Me.txtPrevHlthChckUpParents.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrevHlthChckUpParents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrevHlthChckUpParents.Location = New System.Drawing.Point(826, 347)
        Me.txtPrevHlthChckUpParents.Name = "txtPrevHlthChckUpParents"
        Me.txtPrevHlthChckUpParents.Size = New System.Drawing.Size(112, 20)
        Me.txtPrevHlthChckUpParents.TabIndex = 193
        Me.txtPrevHlthChckUpParents.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHlthInsPremParents
        '
        Me.txtHlthInsPremParents.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHlthInsPremParents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHlthInsPremParents.Location = New System.Drawing.Point(826, 322)
        Me.txtHlthInsPremParents.Name = "txtHlthInsPremParents"
        Me.txtHlthInsPremParents.Size = New System.Drawing.Size(112, 20)
        Me.txtHlthInsPremParents.TabIndex = 192
        Me.txtHlthInsPremParents.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMedicalExpSlfFamSrCtzn
        '
        Me.txtMedicalExpSlfFamSrCtzn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMedicalExpSlfFamSrCtzn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMedicalExpSlfFamSrCtzn.Location = New System.Drawing.Point(390, 466)
        Me.txtMedicalExpSlfFamSrCtzn.Name = "txtMedicalExpSlfFamSrCtzn"
        Me.txtMedicalExpSlfFamSrCtzn.Size = New System.Drawing.Size(112, 20)
        Me.txtMedicalExpSlfFamSrCtzn.TabIndex = 191
        Me.txtMedicalExpSlfFamSrCtzn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrevHlthChckUpSlfFamSrCtzn
        '
        Me.txtPrevHlthChckUpSlfFamSrCtzn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrevHlthChckUpSlfFamSrCtzn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrevHlthChckUpSlfFamSrCtzn.Location = New System.Drawing.Point(390, 435)
        Me.txtPrevHlthChckUpSlfFamSrCtzn.Name = "txtPrevHlthChckUpSlfFamSrCtzn"
        Me.txtPrevHlthChckUpSlfFamSrCtzn.Size = New System.Drawing.Size(112, 20)
        Me.txtPrevHlthChckUpSlfFamSrCtzn.TabIndex = 190
        Me.txtPrevHlthChckUpSlfFamSrCtzn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHlthInsPremSlfFamSrCtzn
        '
        Me.txtHlthInsPremSlfFamSrCtzn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHlthInsPremSlfFamSrCtzn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHlthInsPremSlfFamSrCtzn.Location = New System.Drawing.Point(390, 410)
        Me.txtHlthInsPremSlfFamSrCtzn.Name = "txtHlthInsPremSlfFamSrCtzn"
        Me.txtHlthInsPremSlfFamSrCtzn.Size = New System.Drawing.Size(112, 20)
        Me.txtHlthInsPremSlfFamSrCtzn.TabIndex = 189
        Me.txtHlthInsPremSlfFamSrCtzn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrevHlthChckUpSlfFam
        '
        Me.txtPrevHlthChckUpSlfFam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrevHlthChckUpSlfFam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrevHlthChckUpSlfFam.Location = New System.Drawing.Point(390, 354)
        Me.txtPrevHlthChckUpSlfFam.Name = "txtPrevHlthChckUpSlfFam"
        Me.txtPrevHlthChckUpSlfFam.Size = New System.Drawing.Size(112, 20)
        Me.txtPrevHlthChckUpSlfFam.TabIndex = 188
        Me.txtPrevHlthChckUpSlfFam.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHealthInsPremSlfFam
        '
        Me.txtHealthInsPremSlfFam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHealthInsPremSlfFam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHealthInsPremSlfFam.Location = New System.Drawing.Point(390, 325)
        Me.txtHealthInsPremSlfFam.Name = "txtHealthInsPremSlfFam"
        Me.txtHealthInsPremSlfFam.Size = New System.Drawing.Size(112, 20)
        Me.txtHealthInsPremSlfFam.TabIndex = 187
        Me.txtHealthInsPremSlfFam.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.Location = New System.Drawing.Point(604, 456)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(145, 16)
        Me.Label116.TabIndex = 186
        Me.Label116.Text = "iii. Medical Expenditure"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(604, 400)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(117, 16)
        Me.Label117.TabIndex = 185
        Me.Label117.Text = "i. Health Insurance"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.Location = New System.Drawing.Point(604, 427)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(185, 16)
        Me.Label118.TabIndex = 184
        Me.Label118.Text = "ii. Preventive Health CheckUp"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.Location = New System.Drawing.Point(562, 378)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(158, 16)
        Me.Label119.TabIndex = 183
        Me.Label119.Text = "b. Parents (Senior citizen)"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.Location = New System.Drawing.Point(604, 322)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(117, 16)
        Me.Label120.TabIndex = 182
        Me.Label120.Text = "i. Health Insurance"
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.Location = New System.Drawing.Point(604, 349)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(185, 16)
        Me.Label121.TabIndex = 181
        Me.Label121.Text = "ii. Preventive Health CheckUp"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.Location = New System.Drawing.Point(576, 302)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(68, 16)
        Me.Label122.TabIndex = 180
        Me.Label122.Text = "a. Parents"
        '
        'Label115
        '
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(88, 456)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(307, 39)
        Me.Label115.TabIndex = 179
        Me.Label115.Text = "iii. Medical Expenditure (This deduction to be claimed on which health insurance " & _
    "is not claimed)"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(88, 408)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(117, 16)
        Me.Label113.TabIndex = 178
        Me.Label113.Text = "i. Health Insurance"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.Location = New System.Drawing.Point(88, 432)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(185, 16)
        Me.Label114.TabIndex = 177
        Me.Label114.Text = "ii. Preventive Health CheckUp"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(67, 379)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(202, 16)
        Me.Label107.TabIndex = 176
        Me.Label107.Text = "b. Self and Family (senior citizen)"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(88, 326)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(117, 16)
        Me.Label79.TabIndex = 175
        Me.Label79.Text = "i. Health Insurance"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(88, 350)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(185, 16)
        Me.Label74.TabIndex = 174
        Me.Label74.Text = "ii. Preventive Health CheckUp"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(520, 265)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(354, 15)
        Me.Label70.TabIndex = 173
        Me.Label70.Text = "2. Whether any one of your parents is a senior citizen?"
        '
        'sprSchDI
        '
        Me.sprSchDI.About = "3.0.2004.2005"
        Me.sprSchDI.AccessibleDescription = "sprSchDI, Sheet1, Row 0, Column 0, "
        Me.sprSchDI.BackColor = System.Drawing.Color.Transparent
        Me.sprSchDI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchDI.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchDI.ContextMenuStrip = Me.mnuOption
        Me.sprSchDI.EditModeReplace = True
        Me.sprSchDI.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchDI.Location = New System.Drawing.Point(69, 745)
        Me.sprSchDI.Name = "sprSchDI"
        Me.sprSchDI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchDI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchDI_Sheet1})
        Me.sprSchDI.Size = New System.Drawing.Size(775, 128)
        Me.sprSchDI.TabIndex = 172
        TipAppearance12.BackColor = System.Drawing.SystemColors.Info
        TipAppearance12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance12.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchDI.TextTipAppearance = TipAppearance12
        Me.sprSchDI.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchDI.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSchDI_Sheet1
        '
        Me.sprSchDI_Sheet1.Reset()
        Me.sprSchDI_Sheet1.SheetName = "Sheet1"
        Me.sprSchDI_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprSchDI_Sheet1.ColumnCount = 3
        Me.sprSchDI_Sheet1.RowCount = 3
        Me.sprSchDI_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Deduction Code"
        Me.sprSchDI_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Eligible amount of deduction during FY 2019-20 (As per Part C- Deductions and taxab" & _
    "le total income)"
        Me.sprSchDI_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Deduction attributable to investment/expenditure made between 01.04.2020 to 31.07.2" & _
    "020 (Out of Col No.2)"
        Me.sprSchDI_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchDI_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchDI_Sheet1.ColumnHeader.Rows.Get(0).Height = 47.0!
        ComboBoxCellType10.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType10.Items = New String() {"80C", "80CCC", "80CCDEmployeeOrSE", "80CCD1B", "80CCDEmployer", "80D", "80DD", "80DDB", "80E", "80EE", "80EEA", "80EEB", "80G", "80GG", "80GGA", "80GGC"}
        ComboBoxCellType10.ListWidth = 0
        ComboBoxCellType10.MaxDrop = 11
        Me.sprSchDI_Sheet1.Columns.Get(0).CellType = ComboBoxCellType10
        Me.sprSchDI_Sheet1.Columns.Get(0).Label = "Deduction Code"
        Me.sprSchDI_Sheet1.Columns.Get(0).Width = 246.0!
        NumberCellType27.DecimalPlaces = 0
        NumberCellType27.MaximumValue = 99999999999999.0R
        NumberCellType27.MinimumValue = 0R
        Me.sprSchDI_Sheet1.Columns.Get(1).CellType = NumberCellType27
        Me.sprSchDI_Sheet1.Columns.Get(1).Label = "Eligible amount of deduction during FY 2019-20 (As per Part C- Deductions and taxab" & _
    "le total income)"
        Me.sprSchDI_Sheet1.Columns.Get(1).Locked = False
        Me.sprSchDI_Sheet1.Columns.Get(1).Width = 208.0!
        NumberCellType28.DecimalPlaces = 0
        NumberCellType28.MaximumValue = 99999999999999.0R
        NumberCellType28.MinimumValue = -99999999999999.0R
        Me.sprSchDI_Sheet1.Columns.Get(2).CellType = NumberCellType28
        Me.sprSchDI_Sheet1.Columns.Get(2).Label = "Deduction attributable to investment/expenditure made between 01.04.2020 to 31.07.2" & _
    "020 (Out of Col No.2)"
        Me.sprSchDI_Sheet1.Columns.Get(2).Width = 235.0!
        Me.sprSchDI_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSchDI_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSchDI_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchDI_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchDI_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchDI_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchDI_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.DarkRed
        Me.Label62.Location = New System.Drawing.Point(24, 723)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(948, 16)
        Me.Label62.TabIndex = 171
        Me.Label62.Text = "6. Schedule DI - Details of Investment  (Investment/ Deposit/ Payments for the p" & _
    "urpose of claiming deduction under Part B of Chapter VIA)"
        '
        'cboDepPayInvClmUndDednVIA
        '
        Me.cboDepPayInvClmUndDednVIA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDepPayInvClmUndDednVIA.DropDownWidth = 275
        Me.cboDepPayInvClmUndDednVIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDepPayInvClmUndDednVIA.FormattingEnabled = True
        Me.cboDepPayInvClmUndDednVIA.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboDepPayInvClmUndDednVIA.Location = New System.Drawing.Point(504, 31)
        Me.cboDepPayInvClmUndDednVIA.Name = "cboDepPayInvClmUndDednVIA"
        Me.cboDepPayInvClmUndDednVIA.Size = New System.Drawing.Size(77, 21)
        Me.cboDepPayInvClmUndDednVIA.TabIndex = 170
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.DarkRed
        Me.Label59.Location = New System.Drawing.Point(38, 13)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(886, 39)
        Me.Label59.TabIndex = 169
        Me.Label59.Text = resources.GetString("Label59.Text")
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(27, 189)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(252, 15)
        Me.Label34.TabIndex = 5
        Me.Label34.Text = "2. Allowable Deduction Total of (a to I)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.DarkRed
        Me.Label26.Location = New System.Drawing.Point(27, 243)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(129, 16)
        Me.Label26.TabIndex = 147
        Me.Label26.Text = "4. Schedule 80D -"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(27, 215)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(608, 15)
        Me.Label35.TabIndex = 6
        Me.Label35.Text = "3. Total Income (B4-2) (To avail the benefit of carry forward and set-off loss, p" & _
    "lease use ITR-2)"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(43, 265)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(352, 38)
        Me.Label25.TabIndex = 148
        Me.Label25.Text = "1. Whether you or any your family member (excluding parents) is a senior citizen?"
        '
        'txtTotalDeduction
        '
        Me.txtTotalDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDeduction.Location = New System.Drawing.Point(549, 186)
        Me.txtTotalDeduction.Name = "txtTotalDeduction"
        Me.txtTotalDeduction.ReadOnly = True
        Me.txtTotalDeduction.Size = New System.Drawing.Size(154, 20)
        Me.txtTotalDeduction.TabIndex = 16
        Me.txtTotalDeduction.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalIncome
        '
        Me.txtTotalIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalIncome.Location = New System.Drawing.Point(719, 216)
        Me.txtTotalIncome.Name = "txtTotalIncome"
        Me.txtTotalIncome.ReadOnly = True
        Me.txtTotalIncome.Size = New System.Drawing.Size(154, 20)
        Me.txtTotalIncome.TabIndex = 17
        Me.txtTotalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.Location = New System.Drawing.Point(67, 303)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(114, 16)
        Me.Label158.TabIndex = 149
        Me.Label158.Text = "a. Self and Family"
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
        Me.sprDeduction.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDeduction.Location = New System.Drawing.Point(91, 69)
        Me.sprDeduction.Name = "sprDeduction"
        Me.sprDeduction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDeduction.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction_Sheet1})
        Me.sprDeduction.Size = New System.Drawing.Size(884, 110)
        Me.sprDeduction.TabIndex = 14
        TipAppearance14.BackColor = System.Drawing.SystemColors.Info
        TipAppearance14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance14.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDeduction.TextTipAppearance = TipAppearance14
        Me.sprDeduction.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDeduction.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprDeduction_Sheet1
        '
        Me.sprDeduction_Sheet1.Reset()
        Me.sprDeduction_Sheet1.SheetName = "Sheet1"
        Me.sprDeduction_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprDeduction_Sheet1.ColumnCount = 4
        Me.sprDeduction_Sheet1.RowCount = 3
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Deduction Code"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Allowable Amount"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "  "
        Me.sprDeduction_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        ComboBoxCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType11.Items = New String() {"80C", "80CCC", "80CCDEmployeeOrSE", "80CCD1B", "80CCDEmployer", "80D", "80DD", "80DDB", "80E", "80EE", "80EEA", "80EEB", "80G", "80GG", "80GGA", "80GGC", "80TTA", "80TTB", "80U"}
        ComboBoxCellType11.ListWidth = 0
        ComboBoxCellType11.MaxDrop = 11
        Me.sprDeduction_Sheet1.Columns.Get(0).CellType = ComboBoxCellType11
        Me.sprDeduction_Sheet1.Columns.Get(0).Label = "Deduction Code"
        Me.sprDeduction_Sheet1.Columns.Get(0).Width = 246.0!
        NumberCellType29.DecimalPlaces = 0
        NumberCellType29.MaximumValue = 99999999999999.0R
        NumberCellType29.MinimumValue = 0R
        Me.sprDeduction_Sheet1.Columns.Get(1).CellType = NumberCellType29
        Me.sprDeduction_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprDeduction_Sheet1.Columns.Get(1).Width = 163.0!
        NumberCellType30.DecimalPlaces = 0
        NumberCellType30.MaximumValue = 99999999999999.0R
        NumberCellType30.MinimumValue = -99999999999999.0R
        Me.sprDeduction_Sheet1.Columns.Get(2).CellType = NumberCellType30
        Me.sprDeduction_Sheet1.Columns.Get(2).Label = "Allowable Amount"
        Me.sprDeduction_Sheet1.Columns.Get(2).Width = 192.0!
        Me.sprDeduction_Sheet1.Columns.Get(3).Label = "  "
        Me.sprDeduction_Sheet1.Columns.Get(3).Width = 218.0!
        Me.sprDeduction_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprDeduction_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDeduction_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeduction_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDeduction_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(27, 52)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(209, 15)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "1. Deduction under chapter VI A"
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Controls.Add(Me.Label41)
        Me.TabPage3.Controls.Add(Me.Label57)
        Me.TabPage3.Controls.Add(Me.txtRelief89)
        Me.TabPage3.Controls.Add(Me.Label46)
        Me.TabPage3.Controls.Add(Me.txtEducationCess)
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.TabPage3.Controls.Add(Me.txtBalanceTaxPayable)
        Me.TabPage3.Controls.Add(Me.Label88)
        Me.TabPage3.Controls.Add(Me.Label44)
        Me.TabPage3.Controls.Add(Me.txtTCSPaid)
        Me.TabPage3.Controls.Add(Me.txtInterest234C)
        Me.TabPage3.Controls.Add(Me.Label89)
        Me.TabPage3.Controls.Add(Me.Label43)
        Me.TabPage3.Controls.Add(Me.Label94)
        Me.TabPage3.Controls.Add(Me.txtTotIntrstPayable)
        Me.TabPage3.Controls.Add(Me.txtTaxPlusSCEduCess)
        Me.TabPage3.Controls.Add(Me.Label42)
        Me.TabPage3.Controls.Add(Me.txtInterest234B)
        Me.TabPage3.Controls.Add(Me.txtTaxPayableIncome)
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.TabPage3.Controls.Add(Me.txtTotTxplsIntrst)
        Me.TabPage3.Controls.Add(Me.sprSchBA)
        Me.TabPage3.Controls.Add(Me.txtInterest234A)
        Me.TabPage3.Controls.Add(Me.txt87A)
        Me.TabPage3.Controls.Add(Me.Label90)
        Me.TabPage3.Controls.Add(Me.Label66)
        Me.TabPage3.Controls.Add(Me.txtInterest234F)
        Me.TabPage3.Controls.Add(Me.Label45)
        Me.TabPage3.Controls.Add(Me.txtTaxPayableAfterRebate)
        Me.TabPage3.Controls.Add(Me.txtRefund)
        Me.TabPage3.Controls.Add(Me.Label58)
        Me.TabPage3.Controls.Add(Me.txtTaxPayable)
        Me.TabPage3.Controls.Add(Me.txtTotalTaxPaid)
        Me.TabPage3.Controls.Add(Me.txtSATaxPaid)
        Me.TabPage3.Controls.Add(Me.txtTDSPaid)
        Me.TabPage3.Controls.Add(Me.txtAdvTaxPaid)
        Me.TabPage3.Controls.Add(Me.Label56)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.Label55)
        Me.TabPage3.Controls.Add(Me.Label54)
        Me.TabPage3.Controls.Add(Me.Label36)
        Me.TabPage3.Controls.Add(Me.Label53)
        Me.TabPage3.Controls.Add(Me.Label52)
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.TabPage3.Location = New System.Drawing.Point(124, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1041, 634)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Taxes Paid, Bank Detail"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(29, 201)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(61, 16)
        Me.Label41.TabIndex = 38
        Me.Label41.Text = "8.Interest"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(15, 12)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(207, 16)
        Me.Label57.TabIndex = 65
        Me.Label57.Text = "Part D:-TAX COMPUTATION "
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRelief89
        '
        Me.txtRelief89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRelief89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelief89.Location = New System.Drawing.Point(702, 152)
        Me.txtRelief89.Name = "txtRelief89"
        Me.txtRelief89.Size = New System.Drawing.Size(154, 20)
        Me.txtRelief89.TabIndex = 5
        Me.txtRelief89.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(27, 225)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(222, 16)
        Me.Label46.TabIndex = 24
        Me.Label46.Text = "9.Total Tax and Intrest Payable(7+8)"
        '
        'txtEducationCess
        '
        Me.txtEducationCess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEducationCess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEducationCess.Location = New System.Drawing.Point(702, 103)
        Me.txtEducationCess.Name = "txtEducationCess"
        Me.txtEducationCess.Size = New System.Drawing.Size(154, 20)
        Me.txtEducationCess.TabIndex = 3
        Me.txtEducationCess.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(29, 179)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(177, 16)
        Me.Label40.TabIndex = 37
        Me.Label40.Text = "7.Balance Tax Payable (5-6)"
        '
        'txtBalanceTaxPayable
        '
        Me.txtBalanceTaxPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBalanceTaxPayable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBalanceTaxPayable.Location = New System.Drawing.Point(702, 175)
        Me.txtBalanceTaxPayable.Name = "txtBalanceTaxPayable"
        Me.txtBalanceTaxPayable.Size = New System.Drawing.Size(154, 20)
        Me.txtBalanceTaxPayable.TabIndex = 6
        Me.txtBalanceTaxPayable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(29, 60)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(113, 16)
        Me.Label88.TabIndex = 41
        Me.Label88.Text = "2.Rebate u/s  87A"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(398, 200)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(59, 16)
        Me.Label44.TabIndex = 22
        Me.Label44.Text = "u/s 234C"
        '
        'txtTCSPaid
        '
        Me.txtTCSPaid.BackColor = System.Drawing.SystemColors.Control
        Me.txtTCSPaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTCSPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTCSPaid.Location = New System.Drawing.Point(702, 343)
        Me.txtTCSPaid.Name = "txtTCSPaid"
        Me.txtTCSPaid.Size = New System.Drawing.Size(152, 21)
        Me.txtTCSPaid.TabIndex = 3
        Me.txtTCSPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtInterest234C
        '
        Me.txtInterest234C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInterest234C.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterest234C.Location = New System.Drawing.Point(462, 198)
        Me.txtInterest234C.Name = "txtInterest234C"
        Me.txtInterest234C.Size = New System.Drawing.Size(65, 20)
        Me.txtInterest234C.TabIndex = 18
        Me.txtInterest234C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
