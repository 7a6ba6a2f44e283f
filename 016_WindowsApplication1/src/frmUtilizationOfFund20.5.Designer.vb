Partial Class frmUtilizationOfFund20
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund20))
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Balance amount available for application (7)=(2-4-6)"
        Me.sprAccumulated_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Amount deemed to be income within meaning of sub-section (3) of section 11"
        Me.sprAccumulated_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAccumulated_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAccumulated_Sheet1.ColumnHeader.Rows.Get(0).Height = 105.0!
        MaskCellType1.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "####-##"
        Me.sprAccumulated_Sheet1.Columns.Get(0).CellType = MaskCellType1
        Me.sprAccumulated_Sheet1.Columns.Get(0).Label = "F.Y. of Accumulation (1)"
        Me.sprAccumulated_Sheet1.Columns.Get(0).Width = 75.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.FixedPoint = False
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        NumberCellType3.ShowSeparator = True
        Me.sprAccumulated_Sheet1.Columns.Get(1).CellType = NumberCellType3
        Me.sprAccumulated_Sheet1.Columns.Get(1).Label = "Amount Accumulated in year of accumulation (2)"
        Me.sprAccumulated_Sheet1.Columns.Get(1).Width = 105.0!
        Me.sprAccumulated_Sheet1.Columns.Get(2).Label = "Purpose of Accumulation (3)"
        Me.sprAccumulated_Sheet1.Columns.Get(2).Width = 130.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.ShowSeparator = True
        Me.sprAccumulated_Sheet1.Columns.Get(3).CellType = NumberCellType4
        Me.sprAccumulated_Sheet1.Columns.Get(3).Label = "Amounts applied for charitable/religious purpose upto begining of previous year (4)"
        Me.sprAccumulated_Sheet1.Columns.Get(3).Width = 122.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        NumberCellType5.ShowSeparator = True
        Me.sprAccumulated_Sheet1.Columns.Get(4).CellType = NumberCellType5
        Me.sprAccumulated_Sheet1.Columns.Get(4).Label = "Amount invested or deposited in modes specified in section 11(5) (5)"
        Me.sprAccumulated_Sheet1.Columns.Get(4).Width = 114.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.FixedPoint = False
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        NumberCellType6.ShowSeparator = True
        Me.sprAccumulated_Sheet1.Columns.Get(5).CellType = NumberCellType6
        Me.sprAccumulated_Sheet1.Columns.Get(5).Label = "Amount applied for charitable or religious purpose during previous year (6)"
        Me.sprAccumulated_Sheet1.Columns.Get(5).Width = 114.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.FixedPoint = False
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        NumberCellType7.ShowSeparator = True
        Me.sprAccumulated_Sheet1.Columns.Get(6).CellType = NumberCellType7
        Me.sprAccumulated_Sheet1.Columns.Get(6).Label = "Balance amount available for application (7)=(2-4-6)"
        Me.sprAccumulated_Sheet1.Columns.Get(6).Width = 125.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.FixedPoint = False
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        Me.sprAccumulated_Sheet1.Columns.Get(7).CellType = NumberCellType8
        Me.sprAccumulated_Sheet1.Columns.Get(7).Label = "Amount deemed to be income within meaning of sub-section (3) of section 11"
        Me.sprAccumulated_Sheet1.Columns.Get(7).Width = 140.0!
        Me.sprAccumulated_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprAccumulated_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprAccumulated_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAccumulated_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAccumulated_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAccumulated_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAccumulated_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbEC19
        '
        Me.grbEC19.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grbEC19.Controls.Add(Me.txtTotAmtAppDrngYrCapAcc)
        Me.grbEC19.Controls.Add(Me.Label381)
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
        Me.grbEC19.Location = New System.Drawing.Point(628, 670)
        Me.grbEC19.Margin = New System.Windows.Forms.Padding(4)
        Me.grbEC19.Name = "grbEC19"
        Me.grbEC19.Padding = New System.Windows.Forms.Padding(4)
        Me.grbEC19.Size = New System.Drawing.Size(201, 47)
        Me.grbEC19.TabIndex = 310
        Me.grbEC19.TabStop = False
        Me.grbEC19.Text = "Schedule EC - Amount applied to charitable or religious purposes in India during " &
    "the previous year–Capital Account [excluding application from borrowed funds and" &
    " amount exempt u/s 11(1A)]"
        Me.grbEC19.Visible = False
        '
        'txtTotAmtAppDrngYrCapAcc
        '
        Me.txtTotAmtAppDrngYrCapAcc.Location = New System.Drawing.Point(903, 422)
        Me.txtTotAmtAppDrngYrCapAcc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotAmtAppDrngYrCapAcc.Name = "txtTotAmtAppDrngYrCapAcc"
        Me.txtTotAmtAppDrngYrCapAcc.ReadOnly = True
        Me.txtTotAmtAppDrngYrCapAcc.Size = New System.Drawing.Size(159, 24)
        Me.txtTotAmtAppDrngYrCapAcc.TabIndex = 57
        Me.txtTotAmtAppDrngYrCapAcc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label381
        '
        Me.Label381.AutoSize = True
        Me.Label381.Location = New System.Drawing.Point(16, 426)
        Me.Label381.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label381.Name = "Label381"
        Me.Label381.Size = New System.Drawing.Size(619, 18)
        Me.Label381.TabIndex = 56
        Me.Label381.Text = "B. Total Amount applied during the previous year–Capital Account [5-A2-A3-A4-A5]"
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
        Me.Label669.Text = "1. Addition to Capital work in progress (for which exemption u/s 11(1A) has not be" &
    "en claimed)"
        '
        'Label670
        '
        Me.Label670.Location = New System.Drawing.Point(16, 75)
        Me.Label670.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label670.Name = "Label670"
        Me.Label670.Size = New System.Drawing.Size(797, 41)
        Me.Label670.TabIndex = 36
        Me.Label670.Text = "2. Acquisition of capital asset (not claimed earlier as application of income and" &
    " for which exemption u/s 11(1A) has not been claimed)"
        '
        'Label673
        '
        Me.Label673.Location = New System.Drawing.Point(35, 265)
        Me.Label673.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label673.Name = "Label673"
        Me.Label673.Size = New System.Drawing.Size(825, 41)
        Me.Label673.TabIndex = 37
        Me.Label673.Text = "2.  Income deemed as application in any preceding year under clause 2 of explanati" &
    "on 1 of section 11(1)"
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
        Me.Label675.Text = "3. Cost of new asset for claim of Exemption u/s 11(1A) (restricted to the net cons" &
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
        Me.btnEC19Close.Location = New System.Drawing.Point(468, 458)
        Me.btnEC19Close.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEC19Close.Name = "btnEC19Close"
        Me.btnEC19Close.Size = New System.Drawing.Size(155, 31)
        Me.btnEC19Close.TabIndex = 34
        Me.btnEC19Close.Text = "&Close"
        Me.btnEC19Close.UseVisualStyleBackColor = True
        '
        'grbER
        '
        Me.grbER.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grbER.Controls.Add(Me.btnDescOk)
        Me.grbER.Controls.Add(Me.sprERDetails)
        Me.grbER.Location = New System.Drawing.Point(1227, 564)
        Me.grbER.Margin = New System.Windows.Forms.Padding(4)
        Me.grbER.Name = "grbER"
        Me.grbER.Padding = New System.Windows.Forms.Padding(4)
        Me.grbER.Size = New System.Drawing.Size(85, 63)
        Me.grbER.TabIndex = 328
        Me.grbER.TabStop = False
        Me.grbER.Visible = False
        '
        'btnDescOk
        '
        Me.btnDescOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDescOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDescOk.Location = New System.Drawing.Point(428, 235)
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
        Me.sprERDetails.Size = New System.Drawing.Size(970, 211)
        Me.sprERDetails.TabIndex = 23
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprERDetails.TextTipAppearance = TipAppearance1
        Me.sprERDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprERDetails.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprERDetails_Sheet1
        '
        Me.sprERDetails_Sheet1.Reset()
        Me.sprERDetails_Sheet1.SheetName = "Sheet1"
        Me.sprERDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprERDetails_Sheet1.ColumnCount = 2
        Me.sprERDetails_Sheet1.RowCount = 2
        Me.sprERDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Nature"
        Me.sprERDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprERDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 36.0!
        Me.sprERDetails_Sheet1.Columns.Get(0).CellType = TextCellType2
        Me.sprERDetails_Sheet1.Columns.Get(0).Label = "Nature"
        Me.sprERDetails_Sheet1.Columns.Get(0).Width = 353.0!
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999999.0R
        Me.sprERDetails_Sheet1.Columns.Get(1).CellType = NumberCellType9
        Me.sprERDetails_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprERDetails_Sheet1.Columns.Get(1).Width = 222.0!
        CType(Me.sprERDetails_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprERDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pnlER
        '
        Me.pnlER.AutoScroll = True
        Me.pnlER.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.pnlER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlER.Controls.Add(Me.sprER20)
        Me.pnlER.Controls.Add(Me.btnERClose)
        Me.pnlER.Controls.Add(Me.Label27)
        Me.pnlER.Location = New System.Drawing.Point(729, 48)
        Me.pnlER.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlER.Name = "pnlER"
        Me.pnlER.Size = New System.Drawing.Size(173, 48)
        Me.pnlER.TabIndex = 7
        Me.pnlER.Visible = False
        '
        'sprER20
        '
        Me.sprER20.About = "3.0.2004.2005"
        Me.sprER20.AccessibleDescription = "sprER20, Sheet1, Row 0, Column 0, Establishment and Administrative expenses"
        Me.sprER20.BackColor = System.Drawing.Color.Transparent
        Me.sprER20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprER20.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprER20.EditModeReplace = True
        Me.sprER20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprER20.Location = New System.Drawing.Point(3, 33)
        Me.sprER20.Margin = New System.Windows.Forms.Padding(4)
        Me.sprER20.Name = "sprER20"
        Me.sprER20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprER20.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprER20_Sheet1})
        Me.sprER20.Size = New System.Drawing.Size(1125, 732)
        Me.sprER20.TabIndex = 27
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprER20.TextTipAppearance = TipAppearance2
        Me.sprER20.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprER20.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprER20_Sheet1
        '
        Me.sprER20_Sheet1.Reset()
        Me.sprER20_Sheet1.SheetName = "Sheet1"
        Me.sprER20_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprER20_Sheet1.ColumnCount = 2
        Me.sprER20_Sheet1.RowCount = 42
        Me.sprER20_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprER20_Sheet1.Cells.Get(0, 0).Value = "Establishment and Administrative expenses"
        Me.sprER20_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(1, 0).Value = "Rent"
        Me.sprER20_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(2, 0).Value = "Repairs and maintenance"
        Me.sprER20_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(3, 0).Value = "Compensation to employees"
        Me.sprER20_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(4, 0).Value = "Insurance"
        Me.sprER20_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(5, 0).Value = "Workmen and staff welfare expenses"
        Me.sprER20_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(6, 0).Value = "Entertainment and Hospitality"
        Me.sprER20_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(7, 0).Value = "Advertisement"
        Me.sprER20_Sheet1.Cells.Get(8, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(8, 0).Value = "Professional / Consultancy fees / Fee for technical services"
        Me.sprER20_Sheet1.Cells.Get(9, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(9, 0).Value = "Conveyance and Traveling expenses other than on foreign travel"
        Me.sprER20_Sheet1.Cells.Get(10, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(10, 0).Value = "Remuneration to Trustee"
        Me.sprER20_Sheet1.Cells.Get(11, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(11, 0).Value = "Rates and taxes, paid or payable to Government or any local body (excluding ta" &
    "xes on income)"
        Me.sprER20_Sheet1.Cells.Get(12, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(12, 0).Value = "Interest"
        Me.sprER20_Sheet1.Cells.Get(13, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(13, 0).Value = "Audit fee"
        Me.sprER20_Sheet1.Cells.Get(14, 0).Value = "Depreciation and amortization cost of which is not already claimed as application i" &
    "n same or any other previous year"
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "Other expenses (Specify nature and amount)"
        ButtonCellType1.TextColor = System.Drawing.Color.Blue
        Me.sprER20_Sheet1.Cells.Get(15, 0).CellType = ButtonCellType1
        Me.sprER20_Sheet1.Cells.Get(15, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(15, 0).Tag = "ER_Expenses"
        Me.sprER20_Sheet1.Cells.Get(15, 0).Value = "Other expenses (Specify nature and amount)"
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 100000000000.0R
        NumberCellType10.MinimumValue = -1000000000000.0R
        Me.sprER20_Sheet1.Cells.Get(15, 1).CellType = NumberCellType10
        Me.sprER20_Sheet1.Cells.Get(15, 1).Locked = True
        Me.sprER20_Sheet1.Cells.Get(16, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(16, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Cells.Get(16, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(16, 0).Value = "Total ( Sum A1 to A15)"
        Me.sprER20_Sheet1.Cells.Get(16, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprER20_Sheet1.Cells.Get(16, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Cells.Get(16, 1).Formula = "SUM(R[-15]C:R[-1]C)"
        Me.sprER20_Sheet1.Cells.Get(16, 1).Locked = True
        Me.sprER20_Sheet1.Cells.Get(16, 1).Value = 0R
        Me.sprER20_Sheet1.Cells.Get(17, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Cells.Get(17, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprER20_Sheet1.Cells.Get(17, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(17, 0).Value = "Expenditure on objects of the trust/institution"
        Me.sprER20_Sheet1.Cells.Get(18, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(18, 0).Value = "Donation Other than corpus"
        Me.sprER20_Sheet1.Cells.Get(19, 0).Value = "Religious"
        Me.sprER20_Sheet1.Cells.Get(20, 0).Value = "Relief of poor"
        Me.sprER20_Sheet1.Cells.Get(21, 0).Value = "Educational"
        Me.sprER20_Sheet1.Cells.Get(22, 0).Value = "Yoga"
        Me.sprER20_Sheet1.Cells.Get(23, 0).Value = "Medical relief"
        Me.sprER20_Sheet1.Cells.Get(24, 0).Value = "Preservation of environment"
        Me.sprER20_Sheet1.Cells.Get(25, 0).Value = "Preservation of monuments etc"
        Me.sprER20_Sheet1.Cells.Get(26, 0).Value = "General public utility"
        Me.sprER20_Sheet1.Cells.Get(27, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Cells.Get(27, 0).Value = "Total B (sum of B1 to B9)"
        Me.sprER20_Sheet1.Cells.Get(27, 1).Formula = "SUM(R[-9]C:R[-1]C)"
        Me.sprER20_Sheet1.Cells.Get(27, 1).Value = 0R
        Me.sprER20_Sheet1.Cells.Get(28, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Cells.Get(28, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprER20_Sheet1.Cells.Get(28, 0).Value = "Disallowable expenditure" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.sprER20_Sheet1.Cells.Get(29, 0).Value = "Bad debts"
        Me.sprER20_Sheet1.Cells.Get(30, 0).Value = "Provisions"
        Me.sprER20_Sheet1.Cells.Get(31, 0).Value = "Donation forming part of Corpus fund"
        Me.sprER20_Sheet1.Cells.Get(32, 0).Value = "Any other disallowable expenditure"
        Me.sprER20_Sheet1.Cells.Get(33, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(33, 0).Value = "Total C"
        Me.sprER20_Sheet1.Cells.Get(33, 1).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(33, 1).Formula = "SUM(R[-4]C:R[-1]C)"
        Me.sprER20_Sheet1.Cells.Get(33, 1).Value = 0R
        Me.sprER20_Sheet1.Cells.Get(34, 0).Value = "Total Revenue Expenditure incurred during the year (A+B+C)"
        Me.sprER20_Sheet1.Cells.Get(34, 1).Formula = "R[-18]C+R[-7]C+R[-1]C"
        Me.sprER20_Sheet1.Cells.Get(34, 1).Value = 0R
        Me.sprER20_Sheet1.Cells.Get(35, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Cells.Get(35, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprER20_Sheet1.Cells.Get(35, 0).Value = "Source of fund to meet revenue expenditures"
        Me.sprER20_Sheet1.Cells.Get(36, 0).Value = "Income derived from the property/income earned during previous year"
        Me.sprER20_Sheet1.Cells.Get(37, 0).Value = "Income deemed as application in any preceding year under clause 2 of explanation 1 " &
    "of section 11(1) (applicable only when exemption is claimed u/s 11 and 12)"
        Me.sprER20_Sheet1.Cells.Get(38, 0).Value = "Income of earlier years upto 15% accumulated or set apart"
        Me.sprER20_Sheet1.Cells.Get(39, 0).Value = "Borrowed Fund"
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.Text = "Any other (Please specify)       (click here to fill details)"
        ButtonCellType2.TextColor = System.Drawing.Color.Blue
        Me.sprER20_Sheet1.Cells.Get(40, 0).CellType = ButtonCellType2
        Me.sprER20_Sheet1.Cells.Get(40, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Cells.Get(40, 0).Tag = "ER_OthInc"
        Me.sprER20_Sheet1.Cells.Get(40, 1).Locked = True
        Me.sprER20_Sheet1.Cells.Get(41, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Cells.Get(41, 0).Value = "Total Amount applied during the previous year – Revenue Account [A16 + B10- E2-E3-" &
    "E4-E5]"
        Me.sprER20_Sheet1.Cells.Get(41, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Cells.Get(41, 1).Formula = "R[-25]C+R[-14]C-R[-4]C-R[-3]C-R[-2]C-R[-1]C"
        Me.sprER20_Sheet1.Cells.Get(41, 1).Locked = True
        Me.sprER20_Sheet1.Cells.Get(41, 1).Value = 0R
        Me.sprER20_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "  "
        Me.sprER20_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprER20_Sheet1.ColumnHeader.Rows.Get(0).Height = 18.0!
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprER20_Sheet1.Columns.Get(0).CellType = TextCellType3
        Me.sprER20_Sheet1.Columns.Get(0).Label = "  "
        Me.sprER20_Sheet1.Columns.Get(0).Locked = False
        Me.sprER20_Sheet1.Columns.Get(0).Width = 661.0!
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -10000000000000.0R
        Me.sprER20_Sheet1.Columns.Get(1).CellType = NumberCellType11
        Me.sprER20_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprER20_Sheet1.Columns.Get(1).Width = 121.0!
        Me.sprER20_Sheet1.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprER20_Sheet1.RowHeader.Cells.Get(0, 0).Value = "A"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(1, 0).Value = "1"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(2, 0).Value = "2"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(3, 0).Value = "3"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(4, 0).Value = "4"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(5, 0).Value = "5"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(6, 0).Value = "6"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(7, 0).Value = "7"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(8, 0).Value = "8"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(9, 0).Value = "9"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(10, 0).Value = "10"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(11, 0).Value = "11"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(12, 0).Value = "12"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(13, 0).Value = "13"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(14, 0).Value = "14"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(15, 0).Value = "15"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(16, 0).Value = "16"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(17, 0).Value = "B"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(19, 0).Value = "2"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(20, 0).Value = "3"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(21, 0).Value = "4"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(22, 0).Value = "5"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(23, 0).Value = "6"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(24, 0).Value = "7"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(25, 0).Value = "8"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(26, 0).Value = "9"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(27, 0).Value = "10"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(28, 0).Value = "C"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(29, 0).Value = "1"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(30, 0).Value = "2"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(32, 0).Value = "3"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(34, 0).Value = "D"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(35, 0).Value = "E"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(36, 0).Value = "1"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(37, 0).Value = "2"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(38, 0).Value = "3"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(39, 0).Value = "4"
        Me.sprER20_Sheet1.RowHeader.Cells.Get(40, 0).Value = "5"
        CType(Me.sprER20_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprER20_Sheet1.Rows.Get(0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Rows.Get(0).Label = "A"
        Me.sprER20_Sheet1.Rows.Get(0).Locked = True
        Me.sprER20_Sheet1.Rows.Get(15).Height = 21.0!
        Me.sprER20_Sheet1.Rows.Get(15).Label = "15"
        Me.sprER20_Sheet1.Rows.Get(16).Label = "16"
        Me.sprER20_Sheet1.Rows.Get(16).Locked = True
        Me.sprER20_Sheet1.Rows.Get(17).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Rows.Get(17).Label = "B"
        Me.sprER20_Sheet1.Rows.Get(27).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Rows.Get(27).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Rows.Get(27).Label = "10"
        Me.sprER20_Sheet1.Rows.Get(27).Locked = True
        Me.sprER20_Sheet1.Rows.Get(28).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Rows.Get(28).Label = "C"
        Me.sprER20_Sheet1.Rows.Get(28).Locked = True
        Me.sprER20_Sheet1.Rows.Get(33).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Rows.Get(33).Locked = True
        Me.sprER20_Sheet1.Rows.Get(34).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Rows.Get(34).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprER20_Sheet1.Rows.Get(34).Label = "D"
        Me.sprER20_Sheet1.Rows.Get(34).Locked = True
        Me.sprER20_Sheet1.Rows.Get(35).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Rows.Get(35).Label = "E"
        Me.sprER20_Sheet1.Rows.Get(35).Locked = True
        Me.sprER20_Sheet1.Rows.Get(37).Height = 32.0!
        Me.sprER20_Sheet1.Rows.Get(37).Label = "2"
        Me.sprER20_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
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
        Me.Label27.Text = "Schedule ER- Amount applied to charitable or religious purposes in India during th" &
    "e previous year - Revenue Account"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(19, 988)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(349, 18)
        Me.Label44.TabIndex = 326
        Me.Label44.Text = "7. Total(1+2+3-4viii+5vii+6) (enter Nil if loss )"
        '
        'txt7Total
        '
        Me.txt7Total.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt7Total.Location = New System.Drawing.Point(1051, 987)
        Me.txt7Total.Margin = New System.Windows.Forms.Padding(4)
        Me.txt7Total.Name = "txt7Total"
        Me.txt7Total.ReadOnly = True
        Me.txt7Total.Size = New System.Drawing.Size(133, 26)
        Me.txt7Total.TabIndex = 327
        Me.txt7Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.SystemColors.Control
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(19, 156)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(784, 17)
        Me.Label41.TabIndex = 325
        Me.Label41.Text = "4. Application of income for charitable or religious purposes or for the stated ob" &
    "jects of the trust/institution"
        '
        'btnScheduleIE
        '
        Me.btnScheduleIE.BackColor = System.Drawing.SystemColors.Menu
        Me.btnScheduleIE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnScheduleIE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScheduleIE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScheduleIE.ForeColor = System.Drawing.Color.Red
        Me.btnScheduleIE.Location = New System.Drawing.Point(708, 1039)
        Me.btnScheduleIE.Margin = New System.Windows.Forms.Padding(4)
        Me.btnScheduleIE.Name = "btnScheduleIE"
        Me.btnScheduleIE.Size = New System.Drawing.Size(280, 50)
        Me.btnScheduleIE.TabIndex = 323
        Me.btnScheduleIE.Text = "Click here to fill Schedule IE Detail if exemption claimed u/s 10"
        Me.btnScheduleIE.UseVisualStyleBackColor = False
        '
        'mskDate9A
        '
        Me.mskDate9A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskDate9A.Location = New System.Drawing.Point(769, 384)
        Me.mskDate9A.Margin = New System.Windows.Forms.Padding(4)
        Me.mskDate9A.Mask = "##/##/####"
        Me.mskDate9A.Name = "mskDate9A"
        Me.mskDate9A.Size = New System.Drawing.Size(133, 26)
        Me.mskDate9A.TabIndex = 322
        '
        'Label640
        '
        Me.Label640.AutoSize = True
        Me.Label640.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label640.Location = New System.Drawing.Point(159, 386)
        Me.Label640.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label640.Name = "Label640"
        Me.Label640.Size = New System.Drawing.Size(443, 20)
        Me.Label640.TabIndex = 321
        Me.Label640.Text = "(b)   If yes, date of furnishing Form No. 9A (DD/MM/YYYY)"
        '
        'txtVolContribution
        '
        Me.txtVolContribution.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVolContribution.Location = New System.Drawing.Point(1052, 46)
        Me.txtVolContribution.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVolContribution.Name = "txtVolContribution"
        Me.txtVolContribution.Size = New System.Drawing.Size(133, 26)
        Me.txtVolContribution.TabIndex = 320
        Me.txtVolContribution.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(21, 80)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(554, 18)
        Me.Label31.TabIndex = 319
        Me.Label31.Text = "2. Voluntary contribution forming part of corpus[(Ai + Bi) of schedule VC]"
        '
        'txtAmtDsllwblUs111RWS40AIA
        '
        Me.txtAmtDsllwblUs111RWS40AIA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDsllwblUs111RWS40AIA.Location = New System.Drawing.Point(1052, 844)
        Me.txtAmtDsllwblUs111RWS40AIA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtDsllwblUs111RWS40AIA.Name = "txtAmtDsllwblUs111RWS40AIA"
        Me.txtAmtDsllwblUs111RWS40AIA.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtDsllwblUs111RWS40AIA.TabIndex = 316
        Me.txtAmtDsllwblUs111RWS40AIA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(31, 852)
        Me.Label72.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(637, 20)
        Me.Label72.TabIndex = 315
        Me.Label72.Text = "v. Amount disallowable under section 11(1) r.w.s 40(a)(ia) or 10(23C) r.w.s  40(a)" &
    "(ia)"
        '
        'txtVoluntryCorpus
        '
        Me.txtVoluntryCorpus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVoluntryCorpus.Location = New System.Drawing.Point(1052, 78)
        Me.txtVoluntryCorpus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVoluntryCorpus.Name = "txtVoluntryCorpus"
        Me.txtVoluntryCorpus.Size = New System.Drawing.Size(133, 26)
        Me.txtVoluntryCorpus.TabIndex = 312
        Me.txtVoluntryCorpus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 48)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(587, 18)
        Me.Label1.TabIndex = 311
        Me.Label1.Text = "1. Voluntary Contributions other than Corpus fund ((Aiie+Bii) of Schedule VC)"
        '
        'btnAI
        '
        Me.btnAI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAI.ForeColor = System.Drawing.Color.Maroon
        Me.btnAI.Location = New System.Drawing.Point(1189, 112)
        Me.btnAI.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAI.Name = "btnAI"
        Me.btnAI.Size = New System.Drawing.Size(96, 28)
        Me.btnAI.TabIndex = 83
        Me.btnAI.Text = "Details"
        Me.btnAI.UseVisualStyleBackColor = True
        '
        'btnSchI
        '
        Me.btnSchI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSchI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSchI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSchI.ForeColor = System.Drawing.Color.Maroon
        Me.btnSchI.Location = New System.Drawing.Point(1192, 517)
        Me.btnSchI.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSchI.Name = "btnSchI"
        Me.btnSchI.Size = New System.Drawing.Size(96, 28)
        Me.btnSchI.TabIndex = 82
        Me.btnSchI.Text = "Details"
        Me.btnSchI.UseVisualStyleBackColor = True
        '
        'btnEC
        '
        Me.btnEC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEC.ForeColor = System.Drawing.Color.Maroon
        Me.btnEC.Location = New System.Drawing.Point(1192, 233)
        Me.btnEC.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEC.Name = "btnEC"
        Me.btnEC.Size = New System.Drawing.Size(96, 28)
        Me.btnEC.TabIndex = 81
        Me.btnEC.Text = "Details"
        Me.btnEC.UseVisualStyleBackColor = True
        '
        'btnER
        '
        Me.btnER.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnER.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnER.ForeColor = System.Drawing.Color.Maroon
        Me.btnER.Location = New System.Drawing.Point(1189, 185)
        Me.btnER.Margin = New System.Windows.Forms.Padding(4)
        Me.btnER.Name = "btnER"
        Me.btnER.Size = New System.Drawing.Size(96, 28)
        Me.btnER.TabIndex = 80
        Me.btnER.Text = "Details"
        Me.btnER.UseVisualStyleBackColor = True
        '
        'txtAmtExemption11D2017
        '
        Me.txtAmtExemption11D2017.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtExemption11D2017.Location = New System.Drawing.Point(1052, 876)
        Me.txtAmtExemption11D2017.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtExemption11D2017.Name = "txtAmtExemption11D2017"
        Me.txtAmtExemption11D2017.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtExemption11D2017.TabIndex = 16
        Me.txtAmtExemption11D2017.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(31, 885)
        Me.Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(682, 20)
        Me.Label79.TabIndex = 79
        Me.Label79.Text = "vi. Amount disallowable under section 11(1) r.w.s 40A(3)/(3A) or 10(23C) r.w.s 40" &
    "A(3)/(3A)"
        '
        'txtPreYrAggrIncome
        '
        Me.txtPreYrAggrIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPreYrAggrIncome.Location = New System.Drawing.Point(1052, 113)
        Me.txtPreYrAggrIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPreYrAggrIncome.Name = "txtPreYrAggrIncome"
        Me.txtPreYrAggrIncome.Size = New System.Drawing.Size(133, 26)
        Me.txtPreYrAggrIncome.TabIndex = 15
        Me.txtPreYrAggrIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label78
        '
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label78.Location = New System.Drawing.Point(20, 113)
        Me.Label78.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(1029, 39)
        Me.Label78.TabIndex = 76
        Me.Label78.Text = resources.GetString("Label78.Text")
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(17, 2)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1151, 25)
        Me.Label3.TabIndex = 71
        Me.Label3.Text = "If registered under section 12A/12AA or approved under section 10(23C)(iv)/10(23C)" &
    "(v)/ 10(23C)(vi)/10(23C)(via), fill out items  1 to 7 (as applicable)"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.SystemColors.Control
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(19, 636)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(1151, 25)
        Me.Label43.TabIndex = 59
        Me.Label43.Text = "5. Addition To Income"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(31, 916)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(250, 18)
        Me.Label40.TabIndex = 7
        Me.Label40.Text = "vii. Total (i + ii + iii + iv + v + vi )"
        '
        'txtTotalAddition
        '
        Me.txtTotalAddition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalAddition.Location = New System.Drawing.Point(1051, 912)
        Me.txtTotalAddition.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalAddition.Name = "txtTotalAddition"
        Me.txtTotalAddition.ReadOnly = True
        Me.txtTotalAddition.Size = New System.Drawing.Size(133, 26)
        Me.txtTotalAddition.TabIndex = 17
        Me.txtTotalAddition.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(48, 784)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(540, 20)
        Me.Label39.TabIndex = 5
        Me.Label39.Text = "b. Disallowable u/s 13(1)(c) or 13(1)(d) (including Part E of schedule J)" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtTotal
        '
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.Location = New System.Drawing.Point(1055, 599)
        Me.txtTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(133, 26)
        Me.txtTotal.TabIndex = 14
    End Sub

End Class
