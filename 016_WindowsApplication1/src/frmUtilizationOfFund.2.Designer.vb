Partial Class frmUtilizationOfFund
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim STipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim STipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim STipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        '
        'pnlUtilization
        '
        Me.pnlUtilization.Controls.Add(Me.txtIncomeExemptionUs11)
        Me.pnlUtilization.Controls.Add(Me.txtIncomeChargeable113)
        Me.pnlUtilization.Controls.Add(Me.txtAmtAccumulated112)
        Me.pnlUtilization.Controls.Add(Me.txtIncomeChargeable11B)
        Me.pnlUtilization.Controls.Add(Me.Label34)
        Me.pnlUtilization.Controls.Add(Me.cboYesno)
        Me.pnlUtilization.Controls.Add(Me.Label33)
        Me.pnlUtilization.Controls.Add(Me.txtAmtAppliedRepayment)
        Me.pnlUtilization.Controls.Add(Me.Label32)
        Me.pnlUtilization.Controls.Add(Me.txtAmtApplied111A)
        Me.pnlUtilization.Controls.Add(Me.lblEC)
        Me.pnlUtilization.Controls.Add(Me.sprIncUS10)
        Me.pnlUtilization.Controls.Add(Me.txtBusinessTrustIncome)
        Me.pnlUtilization.Controls.Add(Me.Label14)
        Me.pnlUtilization.Controls.Add(Me.Label9)
        Me.pnlUtilization.Controls.Add(Me.txtIncomeHeldUnderTrust)
        Me.pnlUtilization.Controls.Add(Me.chkAutoPupulateIncomeHeldUnderTrust)
        Me.pnlUtilization.Controls.Add(Me.txtIncomeClaimed)
        Me.pnlUtilization.Controls.Add(Me.txtAmtAccumulatedAmtTotal)
        Me.pnlUtilization.Controls.Add(Me.txtUs10ExemptAmtTotal)
        Me.pnlUtilization.Controls.Add(Me.txtAmtExemption11C)
        Me.pnlUtilization.Controls.Add(Me.txtAmtExemption11D)
        Me.pnlUtilization.Controls.Add(Me.txtAmtDeemedToBeApplied)
        Me.pnlUtilization.Controls.Add(Me.txtAmtApplied)
        Me.pnlUtilization.Controls.Add(Me.Label8)
        Me.pnlUtilization.Controls.Add(Me.Label7)
        Me.pnlUtilization.Controls.Add(Me.Label6)
        Me.pnlUtilization.Controls.Add(Me.Label5)
        Me.pnlUtilization.Controls.Add(Me.Label4)
        Me.pnlUtilization.Controls.Add(Me.Label2)
        Me.pnlUtilization.Controls.Add(Me.lblER)
        Me.pnlUtilization.Controls.Add(Me.txtUtilisedDeemedAmt)
        Me.pnlUtilization.Controls.Add(Me.lblEREC)
        Me.pnlUtilization.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlUtilization.Location = New System.Drawing.Point(4, 4)
        Me.pnlUtilization.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlUtilization.Name = "pnlUtilization"
        Me.pnlUtilization.Size = New System.Drawing.Size(1355, 817)
        Me.pnlUtilization.TabIndex = 1
        '
        'pnlER
        '
        Me.pnlER.AutoScroll = True
        Me.pnlER.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.pnlER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlER.Controls.Add(Me.sprER19)
        Me.pnlER.Controls.Add(Me.btnERClose)
        Me.pnlER.Controls.Add(Me.Label27)
        Me.pnlER.Controls.Add(Me.sprER)
        Me.pnlER.Location = New System.Drawing.Point(912, 70)
        Me.pnlER.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlER.Name = "pnlER"
        Me.pnlER.Size = New System.Drawing.Size(121, 98)
        Me.pnlER.TabIndex = 7
        Me.pnlER.Visible = False
        '
        'sprER19
        '
        Me.sprER19.About = "3.0.2004.2005"
        Me.sprER19.AccessibleDescription = "sprER19, Sheet1, Row 0, Column 0, Establishment and Administrative expenses"
        Me.sprER19.BackColor = System.Drawing.Color.Transparent
        Me.sprER19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprER19.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprER19.EditModeReplace = True
        Me.sprER19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER19.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprER19.Location = New System.Drawing.Point(64, 39)
        Me.sprER19.Margin = New System.Windows.Forms.Padding(4)
        Me.sprER19.Name = "sprER19"
        Me.sprER19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprER19.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprER19_Sheet1})
        Me.sprER19.Size = New System.Drawing.Size(138, 84)
        Me.sprER19.TabIndex = 26
        STipAppearance1.BackColor = System.Drawing.SystemColors.Info
        STipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        STipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprER19.TextTipAppearance = STipAppearance1
        Me.sprER19.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprER19.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprER19_Sheet1
        '
        Me.sprER19_Sheet1.Reset()
        Me.sprER19_Sheet1.SheetName = "Sheet1"
        Me.sprER19_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprER19_Sheet1.ColumnCount = 2
        Me.sprER19_Sheet1.RowCount = 42
        Me.sprER19_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER19_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprER19_Sheet1.Cells.Get(0, 0).Value = "Establishment and Administrative expenses"
        Me.sprER19_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprER19_Sheet1.Cells.Get(1, 0).Value = "Rent"
        Me.sprER19_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprER19_Sheet1.Cells.Get(2, 0).Value = "Repairs and maintenance"
        Me.sprER19_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprER19_Sheet1.Cells.Get(3, 0).Value = "Compensation to employees"
        Me.sprER19_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprER19_Sheet1.Cells.Get(4, 0).Value = "Insurance"
        Me.sprER19_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprER19_Sheet1.Cells.Get(5, 0).Value = "Workmen and staff welfare expenses"
        Me.sprER19_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprER19_Sheet1.Cells.Get(6, 0).Value = "Entertainment and Hospitality"
        Me.sprER19_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprER19_Sheet1.Cells.Get(7, 0).Value = "Advertisement"
        Me.sprER19_Sheet1.Cells.Get(8, 0).Locked = True
        Me.sprER19_Sheet1.Cells.Get(8, 0).Value = "Professional / Consultancy fees / Fee for technical services"
        Me.sprER19_Sheet1.Cells.Get(9, 0).Locked = True
        Me.sprER19_Sheet1.Cells.Get(9, 0).Value = "Conveyance and Traveling expenses other than on foreign travel"
        Me.sprER19_Sheet1.Cells.Get(10, 0).Locked = True
        Me.sprER19_Sheet1.Cells.Get(10, 0).Value = "Remuneration to Trustee"
        Me.sprER19_Sheet1.Cells.Get(11, 0).Locked = True
        Me.sprER19_Sheet1.Cells.Get(11, 0).Value = "Rates and taxes, paid or payable to Government or any local body (excluding taxes o" & _
            "n income)"
        Me.sprER19_Sheet1.Cells.Get(12, 0).Locked = True
        Me.sprER19_Sheet1.Cells.Get(12, 0).Value = "Interest"
        Me.sprER19_Sheet1.Cells.Get(13, 0).Locked = True
        Me.sprER19_Sheet1.Cells.Get(13, 0).Value = "Audit fee"
        Me.sprER19_Sheet1.Cells.Get(14, 0).Value = "Depreciation and amortization cost of which is not already claimed as application in sa" & _
            "me or any other previous year"
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "Other expenses (Specify nature and amount)"
        ButtonCellType1.TextColor = System.Drawing.Color.Blue
        Me.sprER19_Sheet1.Cells.Get(15, 0).CellType = ButtonCellType1
        Me.sprER19_Sheet1.Cells.Get(15, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER19_Sheet1.Cells.Get(15, 0).Tag = "ER_Expenses"
        Me.sprER19_Sheet1.Cells.Get(15, 0).Value = "Other expenses (Specify nature and amount)"
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 100000000000.0R
        NumberCellType1.MinimumValue = -1000000000000.0R
        Me.sprER19_Sheet1.Cells.Get(15, 1).CellType = NumberCellType1
        Me.sprER19_Sheet1.Cells.Get(15, 1).Locked = True
        Me.sprER19_Sheet1.Cells.Get(16, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER19_Sheet1.Cells.Get(16, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER19_Sheet1.Cells.Get(16, 0).Locked = True
        Me.sprER19_Sheet1.Cells.Get(16, 0).Value = "Total ( Sum A1 to A15)"
        Me.sprER19_Sheet1.Cells.Get(16, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprER19_Sheet1.Cells.Get(16, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER19_Sheet1.Cells.Get(16, 1).Formula = "SUM(R[-15]C:R[-1]C)"
        Me.sprER19_Sheet1.Cells.Get(16, 1).Locked = True
        Me.sprER19_Sheet1.Cells.Get(16, 1).Value = 0.0R
        Me.sprER19_Sheet1.Cells.Get(17, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER19_Sheet1.Cells.Get(17, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprER19_Sheet1.Cells.Get(17, 0).Locked = True
        Me.sprER19_Sheet1.Cells.Get(17, 0).Value = "Expenditure on objects of the trust/institution"
        Me.sprER19_Sheet1.Cells.Get(18, 0).Locked = True
        Me.sprER19_Sheet1.Cells.Get(18, 0).Value = "Donation"
        Me.sprER19_Sheet1.Cells.Get(19, 0).Locked = True
        Me.sprER19_Sheet1.Cells.Get(19, 0).Value = "i.          Corpus "
        Me.sprER19_Sheet1.Cells.Get(20, 0).Locked = True
        Me.sprER19_Sheet1.Cells.Get(20, 0).Value = "ii         Other than corpus"
        Me.sprER19_Sheet1.Cells.Get(21, 0).Value = "Religious"
        Me.sprER19_Sheet1.Cells.Get(22, 0).Value = "Relief of poor"
        Me.sprER19_Sheet1.Cells.Get(23, 0).Value = "Educational"
        Me.sprER19_Sheet1.Cells.Get(24, 0).Value = "Yoga"
        Me.sprER19_Sheet1.Cells.Get(25, 0).Value = "Medical relief"
        Me.sprER19_Sheet1.Cells.Get(26, 0).Value = "Preservation of environment"
        Me.sprER19_Sheet1.Cells.Get(27, 0).Value = "Preservation of monuments etc"
        Me.sprER19_Sheet1.Cells.Get(28, 0).Value = "General public utility"
        Me.sprER19_Sheet1.Cells.Get(29, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER19_Sheet1.Cells.Get(29, 0).Value = "Total B (sum of B1 to B9)"
        Me.sprER19_Sheet1.Cells.Get(29, 1).Formula = "SUM(R[-10]C:R[-1]C)"
        Me.sprER19_Sheet1.Cells.Get(29, 1).Value = 0.0R
        Me.sprER19_Sheet1.Cells.Get(30, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER19_Sheet1.Cells.Get(30, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprER19_Sheet1.Cells.Get(30, 0).Value = "Disallowable expenditure" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.sprER19_Sheet1.Cells.Get(31, 0).Value = "Bad debts"
        Me.sprER19_Sheet1.Cells.Get(32, 0).Value = "Provisions"
        Me.sprER19_Sheet1.Cells.Get(33, 0).Value = "Any other disallowable expenditure"
        Me.sprER19_Sheet1.Cells.Get(34, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER19_Sheet1.Cells.Get(34, 0).Value = "Total C"
        Me.sprER19_Sheet1.Cells.Get(34, 1).BackColor = System.Drawing.SystemColors.Control
        Me.sprER19_Sheet1.Cells.Get(34, 1).Formula = "SUM(R[-3]C:R[-1]C)"
        Me.sprER19_Sheet1.Cells.Get(34, 1).Value = 0.0R
        Me.sprER19_Sheet1.Cells.Get(35, 0).Value = "Total Revenue Expenditure incurred during the year (A+B+C)"
        Me.sprER19_Sheet1.Cells.Get(35, 1).Formula = "R[-19]C+R[-6]C+R[-1]C"
        Me.sprER19_Sheet1.Cells.Get(35, 1).Value = 0.0R
        Me.sprER19_Sheet1.Cells.Get(36, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER19_Sheet1.Cells.Get(36, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprER19_Sheet1.Cells.Get(36, 0).Value = "Source of fund to meet revenue expenditures"
        Me.sprER19_Sheet1.Cells.Get(37, 0).Value = "Income derived from the property/income earned during previous year"
        Me.sprER19_Sheet1.Cells.Get(38, 0).Value = "Income deemed as application in any preceding year under clause 2 of explanation 1 of " & _
            "section 11(1) (applicable only when exemption is claimed u/s 11 and 12)"
        Me.sprER19_Sheet1.Cells.Get(39, 0).Value = "Income of earlier years upto 15% accumulated or set apart"
        Me.sprER19_Sheet1.Cells.Get(40, 0).Value = "Borrowed Fund"
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.Text = "Any other (Please specify)       (click here to fill details)"
        ButtonCellType2.TextColor = System.Drawing.Color.Blue
        Me.sprER19_Sheet1.Cells.Get(41, 0).CellType = ButtonCellType2
        Me.sprER19_Sheet1.Cells.Get(41, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER19_Sheet1.Cells.Get(41, 0).Tag = "ER_OthInc"
        Me.sprER19_Sheet1.Cells.Get(41, 1).Locked = True
        Me.sprER19_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "  "
        Me.sprER19_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprER19_Sheet1.ColumnHeader.Rows.Get(0).Height = 18.0!
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprER19_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprER19_Sheet1.Columns.Get(0).Label = "  "
        Me.sprER19_Sheet1.Columns.Get(0).Locked = False
        Me.sprER19_Sheet1.Columns.Get(0).Width = 661.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -10000000000000.0R
        Me.sprER19_Sheet1.Columns.Get(1).CellType = NumberCellType2
        Me.sprER19_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprER19_Sheet1.Columns.Get(1).Width = 121.0!
        Me.sprER19_Sheet1.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprER19_Sheet1.RowHeader.Cells.Get(0, 0).Value = "A"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(1, 0).Value = "1"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(2, 0).Value = "2"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(3, 0).Value = "3"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(4, 0).Value = "4"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(5, 0).Value = "5"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(6, 0).Value = "6"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(7, 0).Value = "7"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(8, 0).Value = "8"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(9, 0).Value = "9"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(10, 0).Value = "10"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(11, 0).Value = "11"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(12, 0).Value = "12"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(13, 0).Value = "13"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(14, 0).Value = "14"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(15, 0).Value = "15"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(16, 0).Value = "16"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(17, 0).Value = "B"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(18, 0).Value = "1"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(21, 0).Value = "2"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(22, 0).Value = "3"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(23, 0).Value = "4"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(24, 0).Value = "5"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(25, 0).Value = "6"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(26, 0).Value = "7"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(27, 0).Value = "8"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(28, 0).Value = "9"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(29, 0).Value = "10"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(30, 0).Value = "C"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(31, 0).Value = "1"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(32, 0).Value = "2"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(33, 0).Value = "3"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(35, 0).Value = "D"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(36, 0).Value = "E"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(37, 0).Value = "1"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(38, 0).Value = "2"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(39, 0).Value = "3"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(40, 0).Value = "4"
        Me.sprER19_Sheet1.RowHeader.Cells.Get(41, 0).Value = "5"
        Me.sprER19_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprER19_Sheet1.Rows.Get(0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER19_Sheet1.Rows.Get(0).Label = "A"
        Me.sprER19_Sheet1.Rows.Get(0).Locked = True
        Me.sprER19_Sheet1.Rows.Get(15).Height = 21.0!
        Me.sprER19_Sheet1.Rows.Get(15).Label = "15"
        Me.sprER19_Sheet1.Rows.Get(16).Label = "16"
        Me.sprER19_Sheet1.Rows.Get(16).Locked = True
        Me.sprER19_Sheet1.Rows.Get(17).BackColor = System.Drawing.SystemColors.Control
        Me.sprER19_Sheet1.Rows.Get(17).Label = "B"
        Me.sprER19_Sheet1.Rows.Get(18).BackColor = System.Drawing.SystemColors.Control
        Me.sprER19_Sheet1.Rows.Get(18).Label = "1"
        Me.sprER19_Sheet1.Rows.Get(29).BackColor = System.Drawing.SystemColors.Control
        Me.sprER19_Sheet1.Rows.Get(29).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER19_Sheet1.Rows.Get(29).Label = "10"
        Me.sprER19_Sheet1.Rows.Get(29).Locked = True
        Me.sprER19_Sheet1.Rows.Get(30).BackColor = System.Drawing.SystemColors.Control
        Me.sprER19_Sheet1.Rows.Get(30).Label = "C"
        Me.sprER19_Sheet1.Rows.Get(30).Locked = True
        Me.sprER19_Sheet1.Rows.Get(34).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER19_Sheet1.Rows.Get(34).Locked = True
        Me.sprER19_Sheet1.Rows.Get(35).BackColor = System.Drawing.SystemColors.Control
        Me.sprER19_Sheet1.Rows.Get(35).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER19_Sheet1.Rows.Get(35).Label = "D"
        Me.sprER19_Sheet1.Rows.Get(35).Locked = True
        Me.sprER19_Sheet1.Rows.Get(36).BackColor = System.Drawing.SystemColors.Control
        Me.sprER19_Sheet1.Rows.Get(36).Label = "E"
        Me.sprER19_Sheet1.Rows.Get(36).Locked = True
        Me.sprER19_Sheet1.Rows.Get(38).Height = 32.0!
        Me.sprER19_Sheet1.Rows.Get(38).Label = "2"
        Me.sprER19_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnERClose
        '
        Me.btnERClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnERClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnERClose.Location = New System.Drawing.Point(540, 773)
        Me.btnERClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnERClose.Name = "btnERClose"
        Me.btnERClose.Size = New System.Drawing.Size(155, 31)
        Me.btnERClose.TabIndex = 25
        Me.btnERClose.Text = "&Close"
        Me.btnERClose.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(7, 5)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(884, 18)
        Me.Label27.TabIndex = 20
        Me.Label27.Text = "Schedule ER- Amount applied to charitable or religious purposes in India during t" & _
            "he previous year - Revenue Account"
        '
        'sprER
        '
        Me.sprER.About = "3.0.2004.2005"
        Me.sprER.AccessibleDescription = "sprER, Sheet1, Row 0, Column 0, "
        Me.sprER.BackColor = System.Drawing.Color.Transparent
        Me.sprER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprER.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprER.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprER.EditModeReplace = True
        Me.sprER.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprER.Location = New System.Drawing.Point(232, 41)
        Me.sprER.Margin = New System.Windows.Forms.Padding(4)
        Me.sprER.Name = "sprER"
        Me.sprER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprER.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprER_Sheet1})
        Me.sprER.Size = New System.Drawing.Size(78, 70)
        Me.sprER.TabIndex = 0
        STipAppearance2.BackColor = System.Drawing.SystemColors.Info
        STipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        STipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprER.TextTipAppearance = STipAppearance2
        Me.sprER.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprER.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprER_Sheet1
        '
        Me.sprER_Sheet1.Reset()
        Me.sprER_Sheet1.SheetName = "Sheet1"
        Me.sprER_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprER_Sheet1.ColumnCount = 3
        Me.sprER_Sheet1.RowCount = 26
        Me.sprER_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(0, 0).Value = "Rent"
        Me.sprER_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(1, 0).Value = "Repairs"
        Me.sprER_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(2, 0).Value = "Compensation to employees"
        Me.sprER_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(3, 0).Value = "Insurance"
        Me.sprER_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(4, 0).Value = "Workmen and staff welfare expenses"
        Me.sprER_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(5, 0).Value = "Entertainment and Hospitality"
        Me.sprER_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(6, 0).Value = "Advertisement"
        Me.sprER_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(7, 0).Value = "Commission"
        Me.sprER_Sheet1.Cells.Get(8, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(8, 0).Value = "Royalty"
        Me.sprER_Sheet1.Cells.Get(9, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(9, 0).Value = "Professional / Consultancy fees / Fee for technical services"
        Me.sprER_Sheet1.Cells.Get(10, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(10, 0).Value = "Conveyance and Traveling expenses other than on foreign travel"
        Me.sprER_Sheet1.Cells.Get(11, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(11, 0).Value = "Foreign travel expenses"
        Me.sprER_Sheet1.Cells.Get(12, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(12, 0).Value = "Scholarship"
        Me.sprER_Sheet1.Cells.Get(13, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(13, 0).Value = "Gift"
        Me.sprER_Sheet1.Cells.Get(14, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprER_Sheet1.Cells.Get(14, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(14, 0).Value = "Donation"
        Me.sprER_Sheet1.Cells.Get(14, 2).BackColor = System.Drawing.Color.Silver
        Me.sprER_Sheet1.Cells.Get(14, 2).Locked = True
        Me.sprER_Sheet1.Cells.Get(14, 2).RowSpan = 3
        Me.sprER_Sheet1.Cells.Get(15, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(15, 0).Value = "     Corpus"
        Me.sprER_Sheet1.Cells.Get(16, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(16, 0).Value = "      Othet Than Corpus"
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprER_Sheet1.Cells.Get(17, 0).CellType = TextCellType2
        Me.sprER_Sheet1.Cells.Get(17, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(17, 0).Value = "Rates and taxes, paid or payable to Government or any local body (excluding taxes o" & _
            "n income)"
        Me.sprER_Sheet1.Cells.Get(18, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(18, 0).Value = "Audit fee"
        ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType3.Text = "Other expenses (click here for Specify nature and amount)"
        ButtonCellType3.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.sprER_Sheet1.Cells.Get(19, 0).CellType = ButtonCellType3
        Me.sprER_Sheet1.Cells.Get(19, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER_Sheet1.Cells.Get(19, 0).Value = 0
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 100000000000.0R
        NumberCellType3.MinimumValue = -1000000000000.0R
        Me.sprER_Sheet1.Cells.Get(19, 1).CellType = NumberCellType3
        Me.sprER_Sheet1.Cells.Get(19, 1).Locked = True
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 100000000000.0R
        NumberCellType4.MinimumValue = -1000000000000.0R
        Me.sprER_Sheet1.Cells.Get(19, 2).CellType = NumberCellType4
        Me.sprER_Sheet1.Cells.Get(19, 2).Locked = True
        Me.sprER_Sheet1.Cells.Get(20, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(20, 0).Value = "Total"
        Me.sprER_Sheet1.Cells.Get(20, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprER_Sheet1.Cells.Get(20, 1).Formula = "SUM(R[-20]C:R[-1]C)"
        Me.sprER_Sheet1.Cells.Get(20, 1).Locked = True
        Me.sprER_Sheet1.Cells.Get(20, 1).Value = 0.0R
        Me.sprER_Sheet1.Cells.Get(20, 2).BackColor = System.Drawing.Color.Transparent
        Me.sprER_Sheet1.Cells.Get(20, 2).Formula = "SUM(R[-20]C:R[-1]C)"
        Me.sprER_Sheet1.Cells.Get(20, 2).Locked = True
        Me.sprER_Sheet1.Cells.Get(20, 2).Value = 0.0R
        Me.sprER_Sheet1.Cells.Get(21, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(21, 0).Value = "Bad debts"
        Me.sprER_Sheet1.Cells.Get(22, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(22, 0).Value = "Provisions"
        Me.sprER_Sheet1.Cells.Get(23, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(23, 0).Value = "Interest"
        Me.sprER_Sheet1.Cells.Get(24, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(24, 0).Value = "Depreciation and amortization"
        Me.sprER_Sheet1.Cells.Get(25, 0).Locked = True
        Me.sprER_Sheet1.Cells.Get(25, 0).Value = "Total revenue expenses"
        Me.sprER_Sheet1.Cells.Get(25, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprER_Sheet1.Cells.Get(25, 1).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprER_Sheet1.Cells.Get(25, 1).Locked = True
        Me.sprER_Sheet1.Cells.Get(25, 1).Value = 0.0R
        Me.sprER_Sheet1.Cells.Get(25, 2).BackColor = System.Drawing.Color.Transparent
        Me.sprER_Sheet1.Cells.Get(25, 2).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprER_Sheet1.Cells.Get(25, 2).Locked = True
        Me.sprER_Sheet1.Cells.Get(25, 2).Value = 0.0R
        Me.sprER_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Description"
        Me.sprER_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Out of income derived during the previous year(A)"
        Me.sprER_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Utilisation of surplus accumulated during earlier years (B)"
        Me.sprER_Sheet1.ColumnHeader.Rows.Get(0).Height = 57.0!
        Me.sprER_Sheet1.Columns.Get(0).Label = "Description"
        Me.sprER_Sheet1.Columns.Get(0).Locked = False
        Me.sprER_Sheet1.Columns.Get(0).Width = 409.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -10000000000000.0R
        Me.sprER_Sheet1.Columns.Get(1).CellType = NumberCellType5
        Me.sprER_Sheet1.Columns.Get(1).Label = "Out of income derived during the previous year(A)"
        Me.sprER_Sheet1.Columns.Get(1).Width = 164.0!
        Me.sprER_Sheet1.Columns.Get(2).Label = "Utilisation of surplus accumulated during earlier years (B)"
        Me.sprER_Sheet1.Columns.Get(2).Width = 172.0!
        Me.sprER_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprER_Sheet1.Rows.Get(14).BackColor = System.Drawing.SystemColors.Control
        Me.sprER_Sheet1.Rows.Get(14).Locked = True
        Me.sprER_Sheet1.Rows.Get(17).Height = 36.0!
        Me.sprER_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnScheduleIE
        '
        Me.btnScheduleIE.BackColor = System.Drawing.SystemColors.Menu
        Me.btnScheduleIE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnScheduleIE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScheduleIE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScheduleIE.ForeColor = System.Drawing.Color.Red
        Me.btnScheduleIE.Location = New System.Drawing.Point(27, 635)
        Me.btnScheduleIE.Margin = New System.Windows.Forms.Padding(4)
        Me.btnScheduleIE.Name = "btnScheduleIE"
        Me.btnScheduleIE.Size = New System.Drawing.Size(515, 30)
        Me.btnScheduleIE.TabIndex = 323
        Me.btnScheduleIE.Text = "Click here to fill Schedule IE Detail if exemption claimed u/s 10"
        Me.btnScheduleIE.UseVisualStyleBackColor = False
        '
        'grbER
        '
        Me.grbER.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grbER.Controls.Add(Me.btnDescOk)
        Me.grbER.Controls.Add(Me.sprERDetails)
        Me.grbER.Location = New System.Drawing.Point(1208, 639)
        Me.grbER.Margin = New System.Windows.Forms.Padding(4)
        Me.grbER.Name = "grbER"
        Me.grbER.Padding = New System.Windows.Forms.Padding(4)
        Me.grbER.Size = New System.Drawing.Size(61, 86)
        Me.grbER.TabIndex = 24
        Me.grbER.TabStop = False
        Me.grbER.Visible = False
        '
        'btnDescOk
        '
        Me.btnDescOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDescOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDescOk.Location = New System.Drawing.Point(372, 191)
        Me.btnDescOk.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDescOk.Name = "btnDescOk"
        Me.btnDescOk.Size = New System.Drawing.Size(155, 31)
        Me.btnDescOk.TabIndex = 24
        Me.btnDescOk.Text = "Save/Close"
        Me.btnDescOk.UseVisualStyleBackColor = True
        '
        'sprERDetails
        '
        Me.sprERDetails.About = "3.0.2004.2005"
        Me.sprERDetails.AccessibleDescription = "sprERDetails, Sheet1, Row 0, Column 0, "
        Me.sprERDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprERDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprERDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprERDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprERDetails.EditModeReplace = True
        Me.sprERDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprERDetails.Location = New System.Drawing.Point(8, 16)
        Me.sprERDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprERDetails.Name = "sprERDetails"
        Me.sprERDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprERDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprERDetails_Sheet1})
        Me.sprERDetails.Size = New System.Drawing.Size(970, 162)
        Me.sprERDetails.TabIndex = 23
        STipAppearance3.BackColor = System.Drawing.SystemColors.Info
        STipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        STipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprERDetails.TextTipAppearance = STipAppearance3
        Me.sprERDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprERDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprERDetails_Sheet1
        '
        Me.sprERDetails_Sheet1.Reset()
        Me.sprERDetails_Sheet1.SheetName = "Sheet1"
        Me.sprERDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprERDetails_Sheet1.ColumnCount = 3
        Me.sprERDetails_Sheet1.RowCount = 2
        Me.sprERDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Nature"
        Me.sprERDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprERDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Utilisation of amounts deemed to have been applied in earlier years income(B)"
        Me.sprERDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 36.0!
        Me.sprERDetails_Sheet1.Columns.Get(0).CellType = TextCellType3
        Me.sprERDetails_Sheet1.Columns.Get(0).Label = "Nature"
        Me.sprERDetails_Sheet1.Columns.Get(0).Width = 225.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        Me.sprERDetails_Sheet1.Columns.Get(1).CellType = NumberCellType6
        Me.sprERDetails_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprERDetails_Sheet1.Columns.Get(1).Width = 222.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        Me.sprERDetails_Sheet1.Columns.Get(2).CellType = NumberCellType7
        Me.sprERDetails_Sheet1.Columns.Get(2).Label = "Utilisation of amounts deemed to have been applied in earlier years income(B)"
        Me.sprERDetails_Sheet1.Columns.Get(2).Width = 284.0!
        Me.sprERDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprERDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbEC19
        '
        Me.grbEC19.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grbEC19.Controls.Add(Me.btnEC_OthInc)
        Me.grbEC19.Controls.Add(Me.btnEC_CapitalExp)
        Me.grbEC19.Controls.Add(Me.txtECTotOthInc)
        Me.grbEC19.Controls.Add(Me.txtECBorrowedFund)
        Me.grbEC19.Controls.Add(Me.txtECEarlierYrIncUpto15Per)
        Me.grbEC19.Controls.Add(Me.txtECIncDeemdPrcdngYr)
        Me.grbEC19.Controls.Add(Me.txtECIncDerFrmPrprty)
        Me.grbEC19.Controls.Add(Me.txtECTotofOthCapExp)
        Me.grbEC19.Controls.Add(Me.txtECOtherCapitalExp)
        Me.grbEC19.Controls.Add(Me.txtECExetnus111A)
        Me.grbEC19.Controls.Add(Me.txtECAcqtFixAsst)
        Me.grbEC19.Controls.Add(Me.Label711)
        Me.grbEC19.Controls.Add(Me.Label81)
        Me.grbEC19.Controls.Add(Me.Label88)
        Me.grbEC19.Controls.Add(Me.Label669)
        Me.grbEC19.Controls.Add(Me.Label670)
        Me.grbEC19.Controls.Add(Me.Label673)
        Me.grbEC19.Controls.Add(Me.Label674)
        Me.grbEC19.Controls.Add(Me.Label675)
        Me.grbEC19.Controls.Add(Me.Label543)
        Me.grbEC19.Controls.Add(Me.txtSchECCapitalWork19)
        Me.grbEC19.Controls.Add(Me.btnEC19Close)
        Me.grbEC19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbEC19.Location = New System.Drawing.Point(1212, 326)
        Me.grbEC19.Margin = New System.Windows.Forms.Padding(4)
        Me.grbEC19.Name = "grbEC19"
        Me.grbEC19.Padding = New System.Windows.Forms.Padding(4)
        Me.grbEC19.Size = New System.Drawing.Size(95, 28)
        Me.grbEC19.TabIndex = 310
        Me.grbEC19.TabStop = False
        Me.grbEC19.Text = "Schedule EC - Amount applied to charitable or religious purposes in India during t" & _
            "he previous year–Capital Account [excluding application from borrowed funds and a" & _
            "mount exempt u/s 11(1A)]"
        Me.grbEC19.Visible = False
        '
        'btnEC_OthInc
        '
        Me.btnEC_OthInc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEC_OthInc.ForeColor = System.Drawing.Color.Blue
        Me.btnEC_OthInc.Location = New System.Drawing.Point(39, 385)
        Me.btnEC_OthInc.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEC_OthInc.Name = "btnEC_OthInc"
        Me.btnEC_OthInc.Size = New System.Drawing.Size(800, 28)
        Me.btnEC_OthInc.TabIndex = 55
        Me.btnEC_OthInc.Text = "5.  Any other (Please specify)                      (click here to fill details)"
        Me.btnEC_OthInc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEC_OthInc.UseVisualStyleBackColor = True
        '
        'btnEC_CapitalExp
        '
        Me.btnEC_CapitalExp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEC_CapitalExp.ForeColor = System.Drawing.Color.Blue
        Me.btnEC_CapitalExp.Location = New System.Drawing.Point(11, 146)
        Me.btnEC_CapitalExp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEC_CapitalExp.Name = "btnEC_CapitalExp"
        Me.btnEC_CapitalExp.Size = New System.Drawing.Size(819, 28)
        Me.btnEC_CapitalExp.TabIndex = 54
        Me.btnEC_CapitalExp.Text = "4. Other capital expenses                      (click here to fill details)"
        Me.btnEC_CapitalExp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEC_CapitalExp.UseVisualStyleBackColor = True
        '
        'txtECTotOthInc
        '
        Me.txtECTotOthInc.Location = New System.Drawing.Point(903, 386)
        Me.txtECTotOthInc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECTotOthInc.Name = "txtECTotOthInc"
        Me.txtECTotOthInc.ReadOnly = True
        Me.txtECTotOthInc.Size = New System.Drawing.Size(159, 24)
        Me.txtECTotOthInc.TabIndex = 53
        Me.txtECTotOthInc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtECBorrowedFund
        '
        Me.txtECBorrowedFund.Location = New System.Drawing.Point(903, 352)
        Me.txtECBorrowedFund.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECBorrowedFund.Name = "txtECBorrowedFund"
        Me.txtECBorrowedFund.Size = New System.Drawing.Size(159, 24)
        Me.txtECBorrowedFund.TabIndex = 52
        Me.txtECBorrowedFund.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtECEarlierYrIncUpto15Per
        '
        Me.txtECEarlierYrIncUpto15Per.Location = New System.Drawing.Point(903, 318)
        Me.txtECEarlierYrIncUpto15Per.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECEarlierYrIncUpto15Per.Name = "txtECEarlierYrIncUpto15Per"
        Me.txtECEarlierYrIncUpto15Per.Size = New System.Drawing.Size(159, 24)
        Me.txtECEarlierYrIncUpto15Per.TabIndex = 51
        Me.txtECEarlierYrIncUpto15Per.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtECIncDeemdPrcdngYr
        '
        Me.txtECIncDeemdPrcdngYr.Location = New System.Drawing.Point(903, 263)
        Me.txtECIncDeemdPrcdngYr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECIncDeemdPrcdngYr.Name = "txtECIncDeemdPrcdngYr"
        Me.txtECIncDeemdPrcdngYr.Size = New System.Drawing.Size(159, 24)
        Me.txtECIncDeemdPrcdngYr.TabIndex = 50
        Me.txtECIncDeemdPrcdngYr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtECIncDerFrmPrprty
        '
        Me.txtECIncDerFrmPrprty.Location = New System.Drawing.Point(903, 229)
        Me.txtECIncDerFrmPrprty.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECIncDerFrmPrprty.Name = "txtECIncDerFrmPrprty"
        Me.txtECIncDerFrmPrprty.Size = New System.Drawing.Size(159, 24)
        Me.txtECIncDerFrmPrprty.TabIndex = 49
        Me.txtECIncDerFrmPrprty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtECTotofOthCapExp
        '
        Me.txtECTotofOthCapExp.Location = New System.Drawing.Point(903, 181)
        Me.txtECTotofOthCapExp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECTotofOthCapExp.Name = "txtECTotofOthCapExp"
        Me.txtECTotofOthCapExp.ReadOnly = True
        Me.txtECTotofOthCapExp.Size = New System.Drawing.Size(159, 24)
        Me.txtECTotofOthCapExp.TabIndex = 48
        Me.txtECTotofOthCapExp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtECOtherCapitalExp
        '
        Me.txtECOtherCapitalExp.Location = New System.Drawing.Point(903, 146)
        Me.txtECOtherCapitalExp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECOtherCapitalExp.Name = "txtECOtherCapitalExp"
        Me.txtECOtherCapitalExp.ReadOnly = True
        Me.txtECOtherCapitalExp.Size = New System.Drawing.Size(159, 24)
        Me.txtECOtherCapitalExp.TabIndex = 47
        Me.txtECOtherCapitalExp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtECExetnus111A
        '
        Me.txtECExetnus111A.Location = New System.Drawing.Point(903, 113)
        Me.txtECExetnus111A.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECExetnus111A.Name = "txtECExetnus111A"
        Me.txtECExetnus111A.Size = New System.Drawing.Size(159, 24)
        Me.txtECExetnus111A.TabIndex = 46
        Me.txtECExetnus111A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtECAcqtFixAsst
        '
        Me.txtECAcqtFixAsst.Location = New System.Drawing.Point(903, 78)
        Me.txtECAcqtFixAsst.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECAcqtFixAsst.Name = "txtECAcqtFixAsst"
        Me.txtECAcqtFixAsst.Size = New System.Drawing.Size(159, 24)
        Me.txtECAcqtFixAsst.TabIndex = 45
        Me.txtECAcqtFixAsst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label711
        '
        Me.Label711.AutoSize = True
        Me.Label711.Location = New System.Drawing.Point(35, 346)
        Me.Label711.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label711.Name = "Label711"
        Me.Label711.Size = New System.Drawing.Size(147, 18)
        Me.Label711.TabIndex = 44
        Me.Label711.Text = "4.  Borrowed Fund"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(35, 314)
        Me.Label81.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(472, 18)
        Me.Label81.TabIndex = 43
        Me.Label81.Text = "3.  Income of earlier years upto 15% accumulated or set apart"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(16, 177)
        Me.Label88.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(273, 18)
        Me.Label88.TabIndex = 42
        Me.Label88.Text = "5. Total capital expenses(1+2+3+4)"
        '
        'Label669
        '
        Me.Label669.AutoSize = True
        Me.Label669.Location = New System.Drawing.Point(16, 49)
        Me.Label669.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label669.Name = "Label669"
        Me.Label669.Size = New System.Drawing.Size(711, 18)
        Me.Label669.TabIndex = 35
        Me.Label669.Text = "1. Addition to Capital work in progress (for which exemption u/s 11(1A) has not b" & _
            "een claimed)"
        '
        'Label670
        '
        Me.Label670.Location = New System.Drawing.Point(16, 75)
        Me.Label670.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label670.Name = "Label670"
        Me.Label670.Size = New System.Drawing.Size(797, 41)
        Me.Label670.TabIndex = 36
        Me.Label670.Text = "2. Acquisition of capital asset (not claimed earlier as application of income and" & _
            " for which exemption u/s 11(1A) has not been claimed)"
        '
        'Label673
        '
        Me.Label673.Location = New System.Drawing.Point(35, 265)
        Me.Label673.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label673.Name = "Label673"
        Me.Label673.Size = New System.Drawing.Size(825, 41)
        Me.Label673.TabIndex = 37
        Me.Label673.Text = "2.  Income deemed as application in any preceding year under clause 2 of expla" & _
            "nation 1 of section 11(1)"
        '
        'Label674
        '
        Me.Label674.AutoSize = True
        Me.Label674.Location = New System.Drawing.Point(35, 236)
        Me.Label674.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label674.Name = "Label674"
        Me.Label674.Size = New System.Drawing.Size(438, 18)
        Me.Label674.TabIndex = 38
        Me.Label674.Text = "1.  Income derived from the property during previous year"
        '
        'Label675
        '
        Me.Label675.AutoSize = True
        Me.Label675.Location = New System.Drawing.Point(16, 122)
        Me.Label675.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label675.Name = "Label675"
        Me.Label675.Size = New System.Drawing.Size(692, 18)
        Me.Label675.TabIndex = 39
        Me.Label675.Text = "3. Cost of new asset for claim of Exemption u/s 11(1A) (restricted to the net cons" & _
            "ideration)"
        '
        'Label543
        '
        Me.Label543.AutoSize = True
        Me.Label543.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label543.Location = New System.Drawing.Point(16, 208)
        Me.Label543.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label543.Name = "Label543"
        Me.Label543.Size = New System.Drawing.Size(358, 18)
        Me.Label543.TabIndex = 41
        Me.Label543.Text = "A. Source of fund to meet Capital expenditures"
        '
        'txtSchECCapitalWork19
        '
        Me.txtSchECCapitalWork19.Location = New System.Drawing.Point(903, 43)
        Me.txtSchECCapitalWork19.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchECCapitalWork19.Name = "txtSchECCapitalWork19"
        Me.txtSchECCapitalWork19.Size = New System.Drawing.Size(159, 24)
        Me.txtSchECCapitalWork19.TabIndex = 40
        Me.txtSchECCapitalWork19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnEC19Close
        '
        Me.btnEC19Close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEC19Close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEC19Close.Location = New System.Drawing.Point(468, 430)
        Me.btnEC19Close.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEC19Close.Name = "btnEC19Close"
        Me.btnEC19Close.Size = New System.Drawing.Size(155, 31)
        Me.btnEC19Close.TabIndex = 34
        Me.btnEC19Close.Text = "&Close"
        Me.btnEC19Close.UseVisualStyleBackColor = True
        '
        'grbAI
        '
        Me.grbAI.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grbAI.Controls.Add(Me.lblAICapAsset)
        Me.grbAI.Controls.Add(Me.txtSchAINetConsdrnTrnsfrCapAsst)
        Me.grbAI.Controls.Add(Me.btnAIClose)
        Me.grbAI.Controls.Add(Me.txtSchAITot)
        Me.grbAI.Controls.Add(Me.btnSchAI)
        Me.grbAI.Controls.Add(Me.txtSchAIOtherInc)
        Me.grbAI.Controls.Add(Me.txtSchAIAgri)
        Me.grbAI.Controls.Add(Me.txtSchAIInterest)
        Me.grbAI.Controls.Add(Me.txtSchAIDivident)
        Me.grbAI.Controls.Add(Me.txtSchAIComm)
        Me.grbAI.Controls.Add(Me.txtSchAIRent)
        Me.grbAI.Controls.Add(Me.txtSchAIIncidental)
        Me.grbAI.Controls.Add(Me.txtSchAIRec)
        Me.grbAI.Controls.Add(Me.Label87)
        Me.grbAI.Controls.Add(Me.Label86)
        Me.grbAI.Controls.Add(Me.Label85)
        Me.grbAI.Controls.Add(Me.Label84)
        Me.grbAI.Controls.Add(Me.Label83)
        Me.grbAI.Controls.Add(Me.Label82)
        Me.grbAI.Controls.Add(Me.Label80)
        Me.grbAI.Controls.Add(Me.Label35)
        Me.grbAI.Controls.Add(Me.Label74)
        Me.grbAI.Location = New System.Drawing.Point(1185, 900)
        Me.grbAI.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAI.Name = "grbAI"
        Me.grbAI.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAI.Size = New System.Drawing.Size(84, 49)
        Me.grbAI.TabIndex = 27
        Me.grbAI.TabStop = False
        Me.grbAI.Visible = False
        '
        'lblAICapAsset
        '
        Me.lblAICapAsset.AutoSize = True
        Me.lblAICapAsset.Location = New System.Drawing.Point(16, 309)
        Me.lblAICapAsset.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAICapAsset.Name = "lblAICapAsset"
        Me.lblAICapAsset.Size = New System.Drawing.Size(345, 20)
        Me.lblAICapAsset.TabIndex = 345
        Me.lblAICapAsset.Text = "Net consideration on transfer of capital asset"
        Me.lblAICapAsset.Visible = False
        '
        'txtSchAINetConsdrnTrnsfrCapAsst
        '
        Me.txtSchAINetConsdrnTrnsfrCapAsst.Location = New System.Drawing.Point(457, 303)
        Me.txtSchAINetConsdrnTrnsfrCapAsst.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAINetConsdrnTrnsfrCapAsst.MaxLength = 12
        Me.txtSchAINetConsdrnTrnsfrCapAsst.Name = "txtSchAINetConsdrnTrnsfrCapAsst"
        Me.txtSchAINetConsdrnTrnsfrCapAsst.Size = New System.Drawing.Size(132, 26)
        Me.txtSchAINetConsdrnTrnsfrCapAsst.TabIndex = 346
        Me.txtSchAINetConsdrnTrnsfrCapAsst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSchAINetConsdrnTrnsfrCapAsst.Visible = False
        '
        'btnAIClose
        '
        Me.btnAIClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAIClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAIClose.Location = New System.Drawing.Point(456, 374)
        Me.btnAIClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAIClose.Name = "btnAIClose"
        Me.btnAIClose.Size = New System.Drawing.Size(133, 33)
        Me.btnAIClose.TabIndex = 51
        Me.btnAIClose.Text = "&Close"
        Me.btnAIClose.UseVisualStyleBackColor = True
        '
        'txtSchAITot
        '
        Me.txtSchAITot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAITot.Location = New System.Drawing.Point(456, 338)
        Me.txtSchAITot.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAITot.Name = "txtSchAITot"
        Me.txtSchAITot.ReadOnly = True
        Me.txtSchAITot.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAITot.TabIndex = 50
        Me.txtSchAITot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSchAI
        '
        Me.btnSchAI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSchAI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSchAI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSchAI.Location = New System.Drawing.Point(20, 270)
        Me.btnSchAI.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSchAI.Name = "btnSchAI"
        Me.btnSchAI.Size = New System.Drawing.Size(409, 28)
        Me.btnSchAI.TabIndex = 49
        Me.btnSchAI.Text = "Any other income (specify nature and amount)"
        Me.btnSchAI.UseVisualStyleBackColor = True
        '
        'txtSchAIOtherInc
        '
        Me.txtSchAIOtherInc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIOtherInc.Location = New System.Drawing.Point(456, 272)
        Me.txtSchAIOtherInc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIOtherInc.Name = "txtSchAIOtherInc"
        Me.txtSchAIOtherInc.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIOtherInc.TabIndex = 48
        Me.txtSchAIOtherInc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchAIAgri
        '
        Me.txtSchAIAgri.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIAgri.Location = New System.Drawing.Point(456, 240)
        Me.txtSchAIAgri.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIAgri.Name = "txtSchAIAgri"
        Me.txtSchAIAgri.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIAgri.TabIndex = 47
        Me.txtSchAIAgri.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchAIInterest
        '
        Me.txtSchAIInterest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIInterest.Location = New System.Drawing.Point(456, 208)
        Me.txtSchAIInterest.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIInterest.Name = "txtSchAIInterest"
    End Sub

End Class
