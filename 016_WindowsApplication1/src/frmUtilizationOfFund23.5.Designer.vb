Partial Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund23))
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        '
        'txtTotAmountAllowedApplication
        '
        Me.txtTotAmountAllowedApplication.Location = New System.Drawing.Point(903, 574)
        Me.txtTotAmountAllowedApplication.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotAmountAllowedApplication.Name = "txtTotAmountAllowedApplication"
        Me.txtTotAmountAllowedApplication.ReadOnly = True
        Me.txtTotAmountAllowedApplication.Size = New System.Drawing.Size(159, 24)
        Me.txtTotAmountAllowedApplication.TabIndex = 64
        Me.txtTotAmountAllowedApplication.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmountPaidPY
        '
        Me.txtAmountPaidPY.Location = New System.Drawing.Point(903, 523)
        Me.txtAmountPaidPY.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmountPaidPY.Name = "txtAmountPaidPY"
        Me.txtAmountPaidPY.Size = New System.Drawing.Size(159, 24)
        Me.txtAmountPaidPY.TabIndex = 63
        Me.txtAmountPaidPY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmountNotPaidPY
        '
        Me.txtAmountNotPaidPY.Location = New System.Drawing.Point(903, 488)
        Me.txtAmountNotPaidPY.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmountNotPaidPY.Name = "txtAmountNotPaidPY"
        Me.txtAmountNotPaidPY.Size = New System.Drawing.Size(159, 24)
        Me.txtAmountNotPaidPY.TabIndex = 62
        Me.txtAmountNotPaidPY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtECIncAccumulatedEarlierYr
        '
        Me.txtECIncAccumulatedEarlierYr.Location = New System.Drawing.Point(903, 423)
        Me.txtECIncAccumulatedEarlierYr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECIncAccumulatedEarlierYr.Name = "txtECIncAccumulatedEarlierYr"
        Me.txtECIncAccumulatedEarlierYr.Size = New System.Drawing.Size(159, 24)
        Me.txtECIncAccumulatedEarlierYr.TabIndex = 61
        Me.txtECIncAccumulatedEarlierYr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label380
        '
        Me.Label380.AutoSize = True
        Me.Label380.Location = New System.Drawing.Point(36, 424)
        Me.Label380.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label380.Name = "Label380"
        Me.Label380.Size = New System.Drawing.Size(742, 18)
        Me.Label380.TabIndex = 60
        Me.Label380.Text = "7.  Income accumulated as under section 11(2) or third proviso to section 10(23C)" & _
            " in earlier years"
        '
        'txtECCorpusFund
        '
        Me.txtECCorpusFund.Location = New System.Drawing.Point(903, 330)
        Me.txtECCorpusFund.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECCorpusFund.Name = "txtECCorpusFund"
        Me.txtECCorpusFund.Size = New System.Drawing.Size(159, 24)
        Me.txtECCorpusFund.TabIndex = 59
        Me.txtECCorpusFund.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(35, 324)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(82, 18)
        Me.Label48.TabIndex = 58
        Me.Label48.Text = "4. Corpus"
        '
        'txtTotAmtAppDrngYrCapAcc
        '
        Me.txtTotAmtAppDrngYrCapAcc.Location = New System.Drawing.Point(903, 451)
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
        Me.Label381.Location = New System.Drawing.Point(16, 455)
        Me.Label381.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label381.Name = "Label381"
        Me.Label381.Size = New System.Drawing.Size(669, 18)
        Me.Label381.TabIndex = 56
        Me.Label381.Text = "B. Total Amount applied during the previous year–Capital Account [5-A2-A3-A4-A5-A" & _
            "6-A7]"
        '
        'btnEC_OthInc
        '
        Me.btnEC_OthInc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEC_OthInc.ForeColor = System.Drawing.Color.Blue
        Me.btnEC_OthInc.Location = New System.Drawing.Point(34, 389)
        Me.btnEC_OthInc.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEC_OthInc.Name = "btnEC_OthInc"
        Me.btnEC_OthInc.Size = New System.Drawing.Size(800, 28)
        Me.btnEC_OthInc.TabIndex = 55
        Me.btnEC_OthInc.Text = "6.  Any other (Please specify)                      (click here to fill details)"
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
        Me.txtECTotOthInc.Location = New System.Drawing.Point(903, 392)
        Me.txtECTotOthInc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECTotOthInc.Name = "txtECTotOthInc"
        Me.txtECTotOthInc.ReadOnly = True
        Me.txtECTotOthInc.Size = New System.Drawing.Size(159, 24)
        Me.txtECTotOthInc.TabIndex = 53
        Me.txtECTotOthInc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtECBorrowedFund
        '
        Me.txtECBorrowedFund.Location = New System.Drawing.Point(903, 362)
        Me.txtECBorrowedFund.Margin = New System.Windows.Forms.Padding(4)
        Me.txtECBorrowedFund.Name = "txtECBorrowedFund"
        Me.txtECBorrowedFund.Size = New System.Drawing.Size(159, 24)
        Me.txtECBorrowedFund.TabIndex = 52
        Me.txtECBorrowedFund.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtECEarlierYrIncUpto15Per
        '
        Me.txtECEarlierYrIncUpto15Per.Location = New System.Drawing.Point(902, 300)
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
        Me.Label711.Location = New System.Drawing.Point(35, 357)
        Me.Label711.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label711.Name = "Label711"
        Me.Label711.Size = New System.Drawing.Size(147, 18)
        Me.Label711.TabIndex = 44
        Me.Label711.Text = "5.  Borrowed Fund"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(34, 296)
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
        Me.Label673.AutoSize = True
        Me.Label673.Location = New System.Drawing.Point(35, 265)
        Me.Label673.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label673.Name = "Label673"
        Me.Label673.Size = New System.Drawing.Size(787, 18)
        Me.Label673.TabIndex = 37
        Me.Label673.Text = "2.  Income deemed as application in any preceding year under clause 2 of explanati" & _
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
        Me.btnEC19Close.Location = New System.Drawing.Point(434, 615)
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
        Me.grbAI.Controls.Add(Me.Label123)
        Me.grbAI.Controls.Add(Me.txtSchAIPassThroughIncome)
        Me.grbAI.Controls.Add(Me.Label122)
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
        Me.grbAI.Location = New System.Drawing.Point(1397, 44)
        Me.grbAI.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAI.Name = "grbAI"
        Me.grbAI.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAI.Size = New System.Drawing.Size(176, 145)
        Me.grbAI.TabIndex = 27
        Me.grbAI.TabStop = False
        Me.grbAI.Visible = False
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.ForeColor = System.Drawing.Color.Blue
        Me.Label123.Location = New System.Drawing.Point(205, 348)
        Me.Label123.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(106, 18)
        Me.Label123.TabIndex = 349
        Me.Label123.Text = "(Fill Sch PTI)"
        '
        'txtSchAIPassThroughIncome
        '
        Me.txtSchAIPassThroughIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIPassThroughIncome.Location = New System.Drawing.Point(456, 345)
        Me.txtSchAIPassThroughIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIPassThroughIncome.Name = "txtSchAIPassThroughIncome"
        Me.txtSchAIPassThroughIncome.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIPassThroughIncome.TabIndex = 348
        Me.txtSchAIPassThroughIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(16, 347)
        Me.Label122.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(172, 20)
        Me.Label122.TabIndex = 347
        Me.Label122.Text = "Pass Through Income"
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
        '
        'btnAIClose
        '
        Me.btnAIClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAIClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAIClose.Location = New System.Drawing.Point(279, 428)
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
        Me.txtSchAITot.Location = New System.Drawing.Point(456, 389)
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
        'txtSchAIInterest
        '
        Me.txtSchAIInterest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIInterest.Location = New System.Drawing.Point(456, 208)
        Me.txtSchAIInterest.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIInterest.Name = "txtSchAIInterest"
        Me.txtSchAIInterest.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIInterest.TabIndex = 46
        Me.txtSchAIInterest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchAIDivident
        '
        Me.txtSchAIDivident.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIDivident.Location = New System.Drawing.Point(456, 177)
        Me.txtSchAIDivident.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIDivident.Name = "txtSchAIDivident"
        Me.txtSchAIDivident.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIDivident.TabIndex = 45
        Me.txtSchAIDivident.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchAIComm
        '
        Me.txtSchAIComm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIComm.Location = New System.Drawing.Point(456, 146)
        Me.txtSchAIComm.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIComm.Name = "txtSchAIComm"
        Me.txtSchAIComm.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIComm.TabIndex = 44
        Me.txtSchAIComm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchAIRent
        '
        Me.txtSchAIRent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIRent.Location = New System.Drawing.Point(456, 116)
        Me.txtSchAIRent.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIRent.Name = "txtSchAIRent"
        Me.txtSchAIRent.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIRent.TabIndex = 43
        Me.txtSchAIRent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchAIIncidental
        '
        Me.txtSchAIIncidental.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIIncidental.Location = New System.Drawing.Point(456, 84)
        Me.txtSchAIIncidental.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIIncidental.Name = "txtSchAIIncidental"
        Me.txtSchAIIncidental.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIIncidental.TabIndex = 42
        Me.txtSchAIIncidental.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchAIRec
        '
        Me.txtSchAIRec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIRec.Location = New System.Drawing.Point(456, 52)
        Me.txtSchAIRec.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIRec.Name = "txtSchAIRec"
        Me.txtSchAIRec.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIRec.TabIndex = 41
        Me.txtSchAIRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(16, 394)
        Me.Label87.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(200, 20)
        Me.Label87.TabIndex = 40
        Me.Label87.Text = "Total(1+2+3+4+5+6+8+9)" & Global.Microsoft.VisualBasic.ChrW(9)
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(16, 238)
        Me.Label86.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(149, 20)
        Me.Label86.TabIndex = 39
        Me.Label86.Text = "Agriculture Income"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(16, 207)
        Me.Label85.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(124, 20)
        Me.Label85.TabIndex = 38
        Me.Label85.Text = "Interest Income"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(16, 145)
        Me.Label84.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(102, 20)
        Me.Label84.TabIndex = 37
        Me.Label84.Text = "Commission"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(16, 86)
        Me.Label83.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(240, 20)
        Me.Label83.TabIndex = 36
        Me.Label83.Text = "Receipts from incidental object"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(16, 180)
        Me.Label82.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(129, 20)
        Me.Label82.TabIndex = 35
        Me.Label82.Text = "Divident Income"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(16, 113)
        Me.Label80.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(44, 20)
        Me.Label80.TabIndex = 33
        Me.Label80.Text = "Rent"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(16, 54)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(214, 20)
        Me.Label35.TabIndex = 32
        Me.Label35.Text = "Receipts from main objects"
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(-3, 0)
        Me.Label74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(1072, 54)
        Me.Label74.TabIndex = 30
        Me.Label74.Text = resources.GetString("Label74.Text")
        '
        'txtIncomeClaimed
        '
        Me.txtIncomeClaimed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeClaimed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncomeClaimed.Location = New System.Drawing.Point(1099, 1650)
        Me.txtIncomeClaimed.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeClaimed.Name = "txtIncomeClaimed"
        Me.txtIncomeClaimed.Size = New System.Drawing.Size(133, 24)
        Me.txtIncomeClaimed.TabIndex = 408
        Me.txtIncomeClaimed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label786
        '
        Me.Label786.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label786.ForeColor = System.Drawing.Color.Maroon
        Me.Label786.Location = New System.Drawing.Point(17, 1298)
        Me.Label786.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label786.Name = "Label786"
        Me.Label786.Size = New System.Drawing.Size(1238, 49)
        Me.Label786.TabIndex = 404
        Me.Label786.Text = resources.GetString("Label786.Text")
        '
        'Label370
        '
        Me.Label370.AutoSize = True
        Me.Label370.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label370.Location = New System.Drawing.Point(20, 1264)
        Me.Label370.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label370.Name = "Label370"
        Me.Label370.Size = New System.Drawing.Size(809, 18)
        Me.Label370.TabIndex = 403
        Me.Label370.Text = "9. Gross income after Exemption u/s 11/10(23C)(iv)/10(23C)(v)/ 10(23C)(vi)/10(23C" & _
            ")(via) [(5 - 6vii)+7viii+8]"
        '
        'Label373
        '
        Me.Label373.AutoSize = True
        Me.Label373.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label373.Location = New System.Drawing.Point(42, 1656)
        Me.Label373.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label373.Name = "Label373"
        Me.Label373.Size = New System.Drawing.Size(817, 18)
        Me.Label373.TabIndex = 407
        Me.Label373.Text = "b. Income claimed as exempt under section 13B in case of an Electoral Trust (item" & _
            " No. 6vii of Schedule ET)"
        '
        'txtIncChrgbleUS13A
        '
        Me.txtIncChrgbleUS13A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncChrgbleUS13A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncChrgbleUS13A.Location = New System.Drawing.Point(1099, 1606)
        Me.txtIncChrgbleUS13A.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncChrgbleUS13A.Name = "txtIncChrgbleUS13A"
        Me.txtIncChrgbleUS13A.Size = New System.Drawing.Size(133, 24)
        Me.txtIncChrgbleUS13A.TabIndex = 406
        Me.txtIncChrgbleUS13A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIncExp1BUS80G
        '
        Me.txtIncExp1BUS80G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncExp1BUS80G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncExp1BUS80G.Location = New System.Drawing.Point(1100, 1130)
        Me.txtIncExp1BUS80G.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncExp1BUS80G.Name = "txtIncExp1BUS80G"
        Me.txtIncExp1BUS80G.Size = New System.Drawing.Size(134, 24)
        Me.txtIncExp1BUS80G.TabIndex = 402
        Me.txtIncExp1BUS80G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label374
        '
        Me.Label374.AutoSize = True
        Me.Label374.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label374.Location = New System.Drawing.Point(20, 1612)
        Me.Label374.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label374.Name = "Label374"
        Me.Label374.Size = New System.Drawing.Size(598, 18)
        Me.Label374.TabIndex = 405
        Me.Label374.Text = "3.  a.  Income claimed as exempt under section 13A in case of a Political Party"
        '
        'txtIncExp3BUS80G
        '
        Me.txtIncExp3BUS80G.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncExp3BUS80G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncExp3BUS80G.Location = New System.Drawing.Point(1100, 1079)
        Me.txtIncExp3BUS80G.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncExp3BUS80G.Name = "txtIncExp3BUS80G"
        Me.txtIncExp3BUS80G.Size = New System.Drawing.Size(134, 24)
        Me.txtIncExp3BUS80G.TabIndex = 401
        Me.txtIncExp3BUS80G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label778
        '
        Me.Label778.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label778.Location = New System.Drawing.Point(41, 1127)
        Me.Label778.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label778.Name = "Label778"
        Me.Label778.Size = New System.Drawing.Size(889, 48)
        Me.Label778.TabIndex = 400
        Me.Label778.Text = "vii. Income as per Explanation 1B in case of violation of clause (a) or (b) or (c" & _
            ") or (d) of Explanation 1A to section 10(23C) read with section 80G(2)(b)"
        '
        'Label777
        '
        Me.Label777.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label777.Location = New System.Drawing.Point(41, 1079)
        Me.Label777.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label777.Name = "Label777"
        Me.Label777.Size = New System.Drawing.Size(856, 48)
        Me.Label777.TabIndex = 399
        Me.Label777.Text = "vi. Income as per Explanation 3B in case of violation of clause (a) or (b) or (c)" & _
            " or (d) of Explanation 3A to section 11(1) read with section 80G(2)(b)"
        '
        'Label353
        '
        Me.Label353.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label353.ForeColor = System.Drawing.Color.Maroon
        Me.Label353.Location = New System.Drawing.Point(30, 578)
        Me.Label353.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label353.Name = "Label353"
        Me.Label353.Size = New System.Drawing.Size(865, 45)
        Me.Label353.TabIndex = 398
        Me.Label353.Text = "iv. Amount deemed to have been applied during the previous year as per clause (2) " & _
            "of Explanation to section 11(1) < Col 2 of Schedule D for FY 2022-23>"
        '
        'txtAmtAppliedSpecifiedMode
        '
        Me.txtAmtAppliedSpecifiedMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtAppliedSpecifiedMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmtAppliedSpecifiedMode.Location = New System.Drawing.Point(1099, 494)
        Me.txtAmtAppliedSpecifiedMode.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtAppliedSpecifiedMode.Name = "txtAmtAppliedSpecifiedMode"
        Me.txtAmtAppliedSpecifiedMode.Size = New System.Drawing.Size(133, 24)
        Me.txtAmtAppliedSpecifiedMode.TabIndex = 397
        Me.txtAmtAppliedSpecifiedMode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label776
        '
        Me.Label776.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label776.Location = New System.Drawing.Point(30, 485)
        Me.Label776.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label776.Name = "Label776"
        Me.Label776.Size = New System.Drawing.Size(1049, 86)
        Me.Label776.TabIndex = 396
        Me.Label776.Text = resources.GetString("Label776.Text")
        '
        'txtRepaymentOfLoan
        '
        Me.txtRepaymentOfLoan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRepaymentOfLoan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRepaymentOfLoan.Location = New System.Drawing.Point(1099, 449)
        Me.txtRepaymentOfLoan.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRepaymentOfLoan.Name = "txtRepaymentOfLoan"
        Me.txtRepaymentOfLoan.Size = New System.Drawing.Size(133, 24)
        Me.txtRepaymentOfLoan.TabIndex = 395
        Me.txtRepaymentOfLoan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label354
        '
        Me.Label354.AutoSize = True
        Me.Label354.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label354.Location = New System.Drawing.Point(30, 453)
        Me.Label354.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label354.Name = "Label354"
        Me.Label354.Size = New System.Drawing.Size(613, 20)
        Me.Label354.TabIndex = 394
        Me.Label354.Text = "ii. Repayment of loan during the previous year [Sr.no. 4 of table A2 of Schedule " & _
            "J]"
        '
        'txtCorpusNotExemption
        '
        Me.txtCorpusNotExemption.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCorpusNotExemption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorpusNotExemption.Location = New System.Drawing.Point(1099, 311)
        Me.txtCorpusNotExemption.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCorpusNotExemption.Name = "txtCorpusNotExemption"
        Me.txtCorpusNotExemption.ReadOnly = True
        Me.txtCorpusNotExemption.Size = New System.Drawing.Size(133, 24)
        Me.txtCorpusNotExemption.TabIndex = 391
        Me.txtCorpusNotExemption.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label774
        '
        Me.Label774.AutoSize = True
        Me.Label774.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label774.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label774.Location = New System.Drawing.Point(21, 315)
        Me.Label774.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label774.Name = "Label774"
        Me.Label774.Size = New System.Drawing.Size(281, 20)
        Me.Label774.TabIndex = 390
        Me.Label774.Text = "5.Income to be applied(1+2+3-4)"
        '
        'Label773
        '
        Me.Label773.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label773.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label773.Location = New System.Drawing.Point(46, 136)
        Me.Label773.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label773.Name = "Label773"
        Me.Label773.Size = New System.Drawing.Size(871, 40)
        Me.Label773.TabIndex = 330
        Me.Label773.Text = "a. Corpus representing donations received for the renovation or repair of places " & _
            "notified u/s 80G(2)(b) [Aia +Bia of Schedule VC]"
        '
        'Label772
        '
        Me.Label772.AutoSize = True
        Me.Label772.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label772.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label772.Location = New System.Drawing.Point(54, 180)
        Me.Label772.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label772.Name = "Label772"
        Me.Label772.Size = New System.Drawing.Size(411, 18)
        Me.Label772.TabIndex = 329
        Me.Label772.Text = "b. Corpus other than above [Aib +Bib of Schedule VC]"
        '
        'pnlER
        '
        Me.pnlER.AutoScroll = True
        Me.pnlER.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.pnlER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlER.Controls.Add(Me.btnSchAclose)
        Me.pnlER.Controls.Add(Me.sprER20)
        Me.pnlER.Controls.Add(Me.btnERClose)
        Me.pnlER.Controls.Add(Me.Label27)
        Me.pnlER.Location = New System.Drawing.Point(1344, 357)
        Me.pnlER.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlER.Name = "pnlER"
        Me.pnlER.Size = New System.Drawing.Size(392, 135)
        Me.pnlER.TabIndex = 7
        Me.pnlER.Visible = False
        '
        'btnSchAclose
        '
        Me.btnSchAclose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSchAclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSchAclose.Location = New System.Drawing.Point(1367, 9)
        Me.btnSchAclose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSchAclose.Name = "btnSchAclose"
        Me.btnSchAclose.Size = New System.Drawing.Size(81, 31)
        Me.btnSchAclose.TabIndex = 28
        Me.btnSchAclose.Text = "&Close"
        Me.btnSchAclose.UseVisualStyleBackColor = True
        '
        'sprER20
        '
        Me.sprER20.About = "3.0.2004.2005"
        Me.sprER20.AccessibleDescription = "sprER20, Sheet1, Row 0, Column 0, Application towards objects of the trust/insti" & _
            "tution"
        Me.sprER20.BackColor = System.Drawing.Color.Transparent
        Me.sprER20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprER20.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprER20.EditModeReplace = True
        Me.sprER20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprER20.Location = New System.Drawing.Point(19, 57)
        Me.sprER20.Margin = New System.Windows.Forms.Padding(4)
        Me.sprER20.Name = "sprER20"
        Me.sprER20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprER20.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprER20_Sheet1})
        Me.sprER20.Size = New System.Drawing.Size(1124, 1013)
        Me.sprER20.TabIndex = 27
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprER20.TextTipAppearance = TipAppearance7
        Me.sprER20.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprER20.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprER20_Sheet1
        '
        Me.sprER20_Sheet1.Reset()
        Me.sprER20_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprER20_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprER20_Sheet1.ColumnCount = 4
        Me.sprER20_Sheet1.RowCount = 34
        Me.sprER20_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprER20_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(0, 0).Value = "Application towards objects of the trust/institution"
        Me.sprER20_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(1, 0).Value = "Donation to trust or institution registered u/s 12AB or approved u/s 10(23C)(iv)/" & _
            "(v)/(vi)/(via)– Other than Corpus"
        Me.sprER20_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(2, 0).Value = "Religious"
        Me.sprER20_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(3, 0).Value = "Relief of poor"
        Me.sprER20_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(4, 0).Value = "Educational"
        Me.sprER20_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(5, 0).Value = "Yoga"
        Me.sprER20_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(6, 0).Value = "Medical relief"
        Me.sprER20_Sheet1.Cells.Get(7, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(7, 0).Value = "Preservation of environment"
        Me.sprER20_Sheet1.Cells.Get(8, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(8, 0).Value = "Preservation of monuments etc"
        Me.sprER20_Sheet1.Cells.Get(9, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(9, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(9, 0).Value = "General public utility"
        Me.sprER20_Sheet1.Cells.Get(10, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(10, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(10, 0).Value = "Application which cannot be specifically identified under 1 to 9 above"
        Me.sprER20_Sheet1.Cells.Get(11, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(11, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(11, 0).Value = "Cost of new asset for claim of exemption u/s 11(1A) (restricted to the net consid" & _
            "eration)"
        Me.sprER20_Sheet1.Cells.Get(12, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(12, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(12, 0).Value = "Total (A1 to A11)"
        Me.sprER20_Sheet1.Cells.Get(13, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(13, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(13, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprER20_Sheet1.Cells.Get(13, 0).Value = "Expenditure not allowed as application (B1 + B2 + B3 + B4 + B5 + B6 + B7 + B8)"
        Me.sprER20_Sheet1.Cells.Get(13, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprER20_Sheet1.Cells.Get(13, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(14, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(14, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(14, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(14, 0).Value = "Donation to trust or institution registered u/s 12AB or approved u/s 10(23C)(iv)/" & _
            "(v)/(vi)/(via) towards Corpus"
        Me.sprER20_Sheet1.Cells.Get(15, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(15, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(15, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(15, 0).Value = "Donation to trust or institution registered u/s 12AB or approved u/s 10(23C)(iv)/" & _
            "(v)/(vi)/(via) other than towards corpus in case of donations out of accumulated" & _
            " income"
        Me.sprER20_Sheet1.Cells.Get(16, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(16, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(16, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(16, 0).Value = "Donation to trust or institution registered u/s 12AB or approved u/s 10(23C)(iv)/" & _
            "(v)/(vi)/(via) not having same objects"
        Me.sprER20_Sheet1.Cells.Get(17, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(17, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(17, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(17, 0).Value = "Donation to any person other than trust or institution registered u/s 12AB or appr" & _
            "oved u/s 10(23C)(iv)/(v)/(vi)/(via)"
        Me.sprER20_Sheet1.Cells.Get(18, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(18, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(18, 0).Value = "Application outside India for which approval as per proviso to section 11(1)(c) is " & _
            "obtained"
        Me.sprER20_Sheet1.Cells.Get(19, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(19, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(19, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(19, 0).Value = "Application outside India for which approval as per proviso to section 11(1)(c) is " & _
            "not obtained"
        Me.sprER20_Sheet1.Cells.Get(20, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(20, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(20, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(20, 0).Value = "Applied for any purpose beyond the objects of the trust or institution"
        Me.sprER20_Sheet1.Cells.Get(21, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(21, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(21, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(21, 0).Value = "Any other disallowable application"
        Me.sprER20_Sheet1.Cells.Get(22, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(22, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(22, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprER20_Sheet1.Cells.Get(22, 0).Value = "Source of fund to meet revenue and capital application in Row A"
        Me.sprER20_Sheet1.Cells.Get(22, 1).Formula = "SUM(R[1]C:R[7]C)"
        Me.sprER20_Sheet1.Cells.Get(22, 1).Value = 0.0R
        Me.sprER20_Sheet1.Cells.Get(22, 2).Formula = "SUM(R[1]C:R[7]C)"
        Me.sprER20_Sheet1.Cells.Get(22, 2).Value = 0.0R
        Me.sprER20_Sheet1.Cells.Get(22, 3).Formula = "SUM(R[1]C:R[7]C)"
        Me.sprER20_Sheet1.Cells.Get(22, 3).Value = 0.0R
        Me.sprER20_Sheet1.Cells.Get(23, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(23, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(23, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(23, 0).Value = "Income derived from the property/income earned during previous year (Excluding corp" & _
            "us)"
        Me.sprER20_Sheet1.Cells.Get(24, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(24, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(24, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(24, 0).Value = "Income accumulated as under section 11(2) or third proviso to section 10(23C) in e" & _
            "arlier years"
        Me.sprER20_Sheet1.Cells.Get(25, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(25, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(25, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(25, 0).Value = "Income deemed to be applied in any preceding year under clause (2) of Explanation 1" & _
            " of section 11(1) (applicable only when exemption is claimed u/s 11 and 12)"
        Me.sprER20_Sheet1.Cells.Get(26, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(26, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(26, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(26, 0).Value = "Income of earlier years upto 15% accumulated or set apart"
        Me.sprER20_Sheet1.Cells.Get(27, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(27, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(27, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(27, 0).Value = "Corpus"
        Me.sprER20_Sheet1.Cells.Get(28, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprER20_Sheet1.Cells.Get(28, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprER20_Sheet1.Cells.Get(28, 0).Locked = True
        Me.sprER20_Sheet1.Cells.Get(28, 0).Value = "Borrowed Fund"
        Me.sprER20_Sheet1.Cells.Get(29, 0).BackColor = System.Drawing.SystemColors.Control
        ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType3.Text = "Any other (Please specify)       (click here to fill details)"
        ButtonCellType3.TextColor = System.Drawing.Color.Blue
        Me.sprER20_Sheet1.Cells.Get(29, 0).CellType = ButtonCellType3
        Me.sprER20_Sheet1.Cells.Get(29, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
