Partial Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssesseeIndex))
        Me.picSaveAckO.Location = New System.Drawing.Point(779, 15)
        Me.picSaveAckO.Margin = New System.Windows.Forms.Padding(4)
        Me.picSaveAckO.Name = "picSaveAckO"
        Me.picSaveAckO.Size = New System.Drawing.Size(27, 27)
        Me.picSaveAckO.TabIndex = 321
        Me.picSaveAckO.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSaveAckO, "Save / Open Acknowledgement File for Original Return of Selected AY manually")
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(1127, 52)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(77, 18)
        Me.Label40.TabIndex = 320
        Me.Label40.Text = "About Us"
        '
        'btnOtherDetails
        '
        Me.btnOtherDetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOtherDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOtherDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOtherDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOtherDetails.Location = New System.Drawing.Point(1078, 48)
        Me.btnOtherDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOtherDetails.Name = "btnOtherDetails"
        Me.btnOtherDetails.Size = New System.Drawing.Size(47, 27)
        Me.btnOtherDetails.TabIndex = 319
        Me.btnOtherDetails.Text = "F12"
        Me.btnOtherDetails.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(894, 54)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(104, 18)
        Me.Label27.TabIndex = 318
        Me.Label27.Text = "Trust Details"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(628, 51)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(107, 18)
        Me.Label26.TabIndex = 317
        Me.Label26.Text = "Other Details"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(241, 49)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(68, 18)
        Me.Label25.TabIndex = 316
        Me.Label25.Text = "Reports"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(58, 49)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(101, 18)
        Me.Label24.TabIndex = 315
        Me.Label24.Text = "AdvTax Calc"
        Me.ToolTip1.SetToolTip(Me.Label24, "Advance Tax Calculator")
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(419, 50)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(89, 18)
        Me.Label23.TabIndex = 314
        Me.Label23.Text = "TDS / TCS"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(1128, 17)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(155, 18)
        Me.Label22.TabIndex = 313
        Me.Label22.Text = "Save 143 Intimation"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(893, 19)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(107, 18)
        Me.Label20.TabIndex = 312
        Me.Label20.Text = "Save Ack (R)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(625, 17)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(108, 18)
        Me.Label19.TabIndex = 311
        Me.Label19.Text = "Save Ack (O)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(420, 17)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(130, 18)
        Me.Label18.TabIndex = 310
        Me.Label18.Text = "Intimation && Ack"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(240, 17)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(97, 18)
        Me.Label17.TabIndex = 309
        Me.Label17.Text = "Quick Links"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(58, 17)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(93, 18)
        Me.Label16.TabIndex = 308
        Me.Label16.Text = "S/w Setting"
        '
        'btnAOPTrust
        '
        Me.btnAOPTrust.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAOPTrust.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAOPTrust.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAOPTrust.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAOPTrust.Location = New System.Drawing.Point(844, 47)
        Me.btnAOPTrust.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAOPTrust.Name = "btnAOPTrust"
        Me.btnAOPTrust.Size = New System.Drawing.Size(47, 27)
        Me.btnAOPTrust.TabIndex = 49
        Me.btnAOPTrust.Text = "F11"
        Me.ToolTip1.SetToolTip(Me.btnAOPTrust, "Utilisation of Fund and Others")
        Me.btnAOPTrust.UseVisualStyleBackColor = True
        '
        'btnRegisterPAN
        '
        Me.btnRegisterPAN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRegisterPAN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegisterPAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegisterPAN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRegisterPAN.Location = New System.Drawing.Point(577, 47)
        Me.btnRegisterPAN.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRegisterPAN.Name = "btnRegisterPAN"
        Me.btnRegisterPAN.Size = New System.Drawing.Size(47, 27)
        Me.btnRegisterPAN.TabIndex = 48
        Me.btnRegisterPAN.Text = "F10"
        Me.ToolTip1.SetToolTip(Me.btnRegisterPAN, "Schedule FSI, TR, FA, AL and PTI Details.")
        Me.btnRegisterPAN.UseVisualStyleBackColor = True
        '
        'btnReport
        '
        Me.btnReport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReport.Location = New System.Drawing.Point(189, 45)
        Me.btnReport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(47, 27)
        Me.btnReport.TabIndex = 33
        Me.btnReport.Text = "F8"
        Me.btnReport.UseVisualStyleBackColor = True
        '
        'btnAdvanceTax
        '
        Me.btnAdvanceTax.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAdvanceTax.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdvanceTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdvanceTax.Location = New System.Drawing.Point(9, 45)
        Me.btnAdvanceTax.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAdvanceTax.Name = "btnAdvanceTax"
        Me.btnAdvanceTax.Size = New System.Drawing.Size(47, 27)
        Me.btnAdvanceTax.TabIndex = 32
        Me.btnAdvanceTax.Text = "F7"
        Me.ToolTip1.SetToolTip(Me.btnAdvanceTax, "Advance Tax Calculator")
        Me.btnAdvanceTax.UseVisualStyleBackColor = True
        '
        'btnTDSTCS
        '
        Me.btnTDSTCS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTDSTCS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTDSTCS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTDSTCS.Location = New System.Drawing.Point(370, 46)
        Me.btnTDSTCS.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTDSTCS.Name = "btnTDSTCS"
        Me.btnTDSTCS.Size = New System.Drawing.Size(47, 27)
        Me.btnTDSTCS.TabIndex = 31
        Me.btnTDSTCS.Text = "F9"
        Me.ToolTip1.SetToolTip(Me.btnTDSTCS, "TDS / TCS Details, Import 26AS file from DIT and manually also.")
        Me.btnTDSTCS.UseVisualStyleBackColor = True
        '
        'btnSaveIntimation
        '
        Me.btnSaveIntimation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveIntimation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveIntimation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveIntimation.Location = New System.Drawing.Point(1078, 14)
        Me.btnSaveIntimation.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaveIntimation.Name = "btnSaveIntimation"
        Me.btnSaveIntimation.Size = New System.Drawing.Size(47, 27)
        Me.btnSaveIntimation.TabIndex = 30
        Me.btnSaveIntimation.Text = "F6"
        Me.ToolTip1.SetToolTip(Me.btnSaveIntimation, "Save 143 Intimation for selected Assessee and AY")
        Me.btnSaveIntimation.UseVisualStyleBackColor = True
        '
        'btnSaveAckR
        '
        Me.btnSaveAckR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveAckR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveAckR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveAckR.Location = New System.Drawing.Point(844, 13)
        Me.btnSaveAckR.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaveAckR.Name = "btnSaveAckR"
        Me.btnSaveAckR.Size = New System.Drawing.Size(47, 27)
        Me.btnSaveAckR.TabIndex = 29
        Me.btnSaveAckR.Text = "F5"
        Me.ToolTip1.SetToolTip(Me.btnSaveAckR, "Download Revised eFiling Acknowledgement for selected Assessee and AY")
        Me.btnSaveAckR.UseVisualStyleBackColor = True
        '
        'btnSaveAckO
        '
        Me.btnSaveAckO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveAckO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveAckO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveAckO.Location = New System.Drawing.Point(577, 14)
        Me.btnSaveAckO.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaveAckO.Name = "btnSaveAckO"
        Me.btnSaveAckO.Size = New System.Drawing.Size(47, 27)
        Me.btnSaveAckO.TabIndex = 28
        Me.btnSaveAckO.Text = "F4"
        Me.ToolTip1.SetToolTip(Me.btnSaveAckO, "Download Original eFiling Acknowledgement for selected Assessee and AY")
        Me.btnSaveAckO.UseVisualStyleBackColor = True
        '
        'btnIntimation
        '
        Me.btnIntimation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnIntimation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIntimation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIntimation.Location = New System.Drawing.Point(370, 13)
        Me.btnIntimation.Margin = New System.Windows.Forms.Padding(4)
        Me.btnIntimation.Name = "btnIntimation"
        Me.btnIntimation.Size = New System.Drawing.Size(47, 27)
        Me.btnIntimation.TabIndex = 27
        Me.btnIntimation.Text = "F3"
        Me.ToolTip1.SetToolTip(Me.btnIntimation, "Open Intimation Register")
        Me.btnIntimation.UseVisualStyleBackColor = True
        '
        'btnQuickLink
        '
        Me.btnQuickLink.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnQuickLink.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnQuickLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQuickLink.Location = New System.Drawing.Point(188, 13)
        Me.btnQuickLink.Margin = New System.Windows.Forms.Padding(4)
        Me.btnQuickLink.Name = "btnQuickLink"
        Me.btnQuickLink.Size = New System.Drawing.Size(47, 27)
        Me.btnQuickLink.TabIndex = 26
        Me.btnQuickLink.Text = "F2"
        Me.btnQuickLink.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnQuickLink, "Click here to Know your PAN, Upload Rectification, Refund Status, Download 26AS.." &
        ".many more")
        Me.btnQuickLink.UseVisualStyleBackColor = True
        '
        'btnWhatsNew
        '
        Me.btnWhatsNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnWhatsNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWhatsNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWhatsNew.Location = New System.Drawing.Point(9, 13)
        Me.btnWhatsNew.Margin = New System.Windows.Forms.Padding(4)
        Me.btnWhatsNew.Name = "btnWhatsNew"
        Me.btnWhatsNew.Size = New System.Drawing.Size(47, 27)
        Me.btnWhatsNew.TabIndex = 25
        Me.btnWhatsNew.Text = "F1"
        Me.btnWhatsNew.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnWhatsNew.UseVisualStyleBackColor = True
        '
        'pnl2
        '
        Me.pnl2.BackColor = System.Drawing.Color.Transparent
        Me.pnl2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl2.Controls.Add(Me.picHP)
        Me.pnl2.Location = New System.Drawing.Point(536, 183)
        Me.pnl2.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl2.Name = "pnl2"
        Me.pnl2.Size = New System.Drawing.Size(53, 44)
        Me.pnl2.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.pnl2, "House Property Income")
        '
        'picHP
        '
        Me.picHP.BackgroundImage = My.Resources.Resources.House_Property
        Me.picHP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picHP.Location = New System.Drawing.Point(7, 5)
        Me.picHP.Margin = New System.Windows.Forms.Padding(4)
        Me.picHP.Name = "picHP"
        Me.picHP.Size = New System.Drawing.Size(40, 34)
        Me.picHP.TabIndex = 1
        Me.picHP.TabStop = False
        Me.picHP.Tag = ""
        Me.ToolTip1.SetToolTip(Me.picHP, "Income from House Property")
        '
        'mnuReturn
        '
        Me.mnuReturn.BackColor = System.Drawing.SystemColors.Control
        Me.mnuReturn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuReturn.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuReturn.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReturnCheck, Me.ReturnFinalised, Me.ReturnChanges, Me.ReturnInfo, Me.ReturnRevised, Me.ReturnIssue, Me.ReturnVerificationPending, Me.ReturnFiledProceed, Me.ProcessedWithRefundDue, Me.ReturnFiled, Me.ProcessedWithDemandDue, Me.ReturnNotFiled, Me.ReturnNone, Me.ReturnShifted, Me.ReturnAssesseeDied, Me.ReturnNotInterested, Me.ReturnYettoStarted})
        Me.mnuReturn.Name = "mnuAuditReport"
        Me.mnuReturn.ShowImageMargin = False
        Me.mnuReturn.Size = New System.Drawing.Size(318, 378)
        '
        'ReturnCheck
        '
        Me.ReturnCheck.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ReturnCheck.Name = "ReturnCheck"
        Me.ReturnCheck.Size = New System.Drawing.Size(317, 22)
        Me.ReturnCheck.Text = "To be checked"
        '
        'ReturnFinalised
        '
        Me.ReturnFinalised.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ReturnFinalised.Name = "ReturnFinalised"
        Me.ReturnFinalised.Size = New System.Drawing.Size(317, 22)
        Me.ReturnFinalised.Text = "Finalised"
        '
        'ReturnChanges
        '
        Me.ReturnChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ReturnChanges.Name = "ReturnChanges"
        Me.ReturnChanges.Size = New System.Drawing.Size(317, 22)
        Me.ReturnChanges.Text = "Changes Required"
        '
        'ReturnInfo
        '
        Me.ReturnInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ReturnInfo.Name = "ReturnInfo"
        Me.ReturnInfo.Size = New System.Drawing.Size(317, 22)
        Me.ReturnInfo.Text = "Information awaited"
        '
        'ReturnRevised
        '
        Me.ReturnRevised.BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ReturnRevised.Name = "ReturnRevised"
        Me.ReturnRevised.Size = New System.Drawing.Size(317, 22)
        Me.ReturnRevised.Text = "To be Revised"
        '
        'ReturnIssue
        '
        Me.ReturnIssue.BackColor = System.Drawing.Color.Green
        Me.ReturnIssue.Name = "ReturnIssue"
        Me.ReturnIssue.Size = New System.Drawing.Size(317, 22)
        Me.ReturnIssue.Text = "Return Filed"
        '
        'ReturnVerificationPending
        '
        Me.ReturnVerificationPending.BackColor = System.Drawing.Color.LightPink
        Me.ReturnVerificationPending.Name = "ReturnVerificationPending"
        Me.ReturnVerificationPending.Size = New System.Drawing.Size(317, 22)
        Me.ReturnVerificationPending.Text = "Pending for e-Verification"
        '
        'ReturnFiledProceed
        '
        Me.ReturnFiledProceed.BackColor = System.Drawing.Color.LightGreen
        Me.ReturnFiledProceed.Name = "ReturnFiledProceed"
        Me.ReturnFiledProceed.Size = New System.Drawing.Size(317, 22)
        Me.ReturnFiledProceed.Text = "Return Filed Processed"
        '
        'ProcessedWithRefundDue
        '
        Me.ProcessedWithRefundDue.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ProcessedWithRefundDue.Name = "ProcessedWithRefundDue"
        Me.ProcessedWithRefundDue.Size = New System.Drawing.Size(317, 22)
        Me.ProcessedWithRefundDue.Text = "Processed with refund due"
        '
        'ReturnFiled
        '
        Me.ReturnFiled.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.ReturnFiled.Name = "ReturnFiled"
        Me.ReturnFiled.Size = New System.Drawing.Size(317, 22)
        Me.ReturnFiled.Text = "e-Return Filed"
        '
        'ProcessedWithDemandDue
        '
        Me.ProcessedWithDemandDue.BackColor = System.Drawing.Color.LightCoral
        Me.ProcessedWithDemandDue.Name = "ProcessedWithDemandDue"
        Me.ProcessedWithDemandDue.Size = New System.Drawing.Size(317, 22)
        Me.ProcessedWithDemandDue.Text = "Processed with demand due"
        '
        'ReturnNotFiled
        '
        Me.ReturnNotFiled.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ReturnNotFiled.Name = "ReturnNotFiled"
        Me.ReturnNotFiled.Size = New System.Drawing.Size(317, 22)
        Me.ReturnNotFiled.Text = "Not Filed"
        '
        'ReturnNone
        '
        Me.ReturnNone.Name = "ReturnNone"
        Me.ReturnNone.Size = New System.Drawing.Size(317, 22)
        Me.ReturnNone.Text = "None"
        '
        'ReturnShifted
        '
        Me.ReturnShifted.Name = "ReturnShifted"
        Me.ReturnShifted.Size = New System.Drawing.Size(317, 22)
        Me.ReturnShifted.Text = "Shifted to Other"
        '
        'ReturnAssesseeDied
        '
        Me.ReturnAssesseeDied.Name = "ReturnAssesseeDied"
        Me.ReturnAssesseeDied.Size = New System.Drawing.Size(317, 22)
        Me.ReturnAssesseeDied.Text = "Assessee Died"
        '
        'ReturnNotInterested
        '
        Me.ReturnNotInterested.Name = "ReturnNotInterested"
        Me.ReturnNotInterested.Size = New System.Drawing.Size(317, 22)
        Me.ReturnNotInterested.Text = "Not Interested"
        '
        'ReturnYettoStarted
        '
        Me.ReturnYettoStarted.Name = "ReturnYettoStarted"
        Me.ReturnYettoStarted.Size = New System.Drawing.Size(317, 22)
        Me.ReturnYettoStarted.Text = "Documents received but yet to started"
        '
        'mnuAuditReport
        '
        Me.mnuAuditReport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuAuditReport.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuAuditReport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AuditChecked, Me.AuditFinalised, Me.AuditChages, Me.AuditInfo, Me.AuditRevised, Me.AuditFiled, Me.AuditNotFiled, Me.AuditIssue, Me.AuditReportPrinted, Me.AuditNone, Me.ReturnFileToolStripMenuItem})
        Me.mnuAuditReport.Name = "mnuAuditReport"
        Me.mnuAuditReport.ShowImageMargin = False
        Me.mnuAuditReport.ShowItemToolTips = False
        Me.mnuAuditReport.Size = New System.Drawing.Size(204, 246)
        '
        'AuditChecked
        '
        Me.AuditChecked.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AuditChecked.Name = "AuditChecked"
        Me.AuditChecked.Size = New System.Drawing.Size(203, 22)
        Me.AuditChecked.Text = "To be checked"
        '
        'AuditFinalised
        '
        Me.AuditFinalised.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AuditFinalised.Name = "AuditFinalised"
        Me.AuditFinalised.Size = New System.Drawing.Size(203, 22)
        Me.AuditFinalised.Text = "Finalised"
        '
        'AuditChages
        '
        Me.AuditChages.BackColor = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AuditChages.Name = "AuditChages"
        Me.AuditChages.Size = New System.Drawing.Size(203, 22)
        Me.AuditChages.Text = "Changes Required"
        '
        'AuditInfo
        '
        Me.AuditInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AuditInfo.Name = "AuditInfo"
        Me.AuditInfo.Size = New System.Drawing.Size(203, 22)
        Me.AuditInfo.Text = "Information awaited"
        '
        'AuditRevised
        '
        Me.AuditRevised.BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AuditRevised.Name = "AuditRevised"
        Me.AuditRevised.Size = New System.Drawing.Size(203, 22)
        Me.AuditRevised.Text = "To be Revised"
        '
        'AuditFiled
        '
        Me.AuditFiled.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.AuditFiled.Name = "AuditFiled"
        Me.AuditFiled.Size = New System.Drawing.Size(203, 22)
        Me.AuditFiled.Text = "Report Filed"
        '
        'AuditNotFiled
        '
        Me.AuditNotFiled.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AuditNotFiled.Name = "AuditNotFiled"
        Me.AuditNotFiled.Size = New System.Drawing.Size(203, 22)
        Me.AuditNotFiled.Text = "Not Filed"
        '
        'AuditIssue
        '
        Me.AuditIssue.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.AuditIssue.Name = "AuditIssue"
        Me.AuditIssue.Size = New System.Drawing.Size(203, 22)
        Me.AuditIssue.Text = "Report Issue to Client"
        '
        'AuditReportPrinted
        '
        Me.AuditReportPrinted.Name = "AuditReportPrinted"
        Me.AuditReportPrinted.Size = New System.Drawing.Size(203, 22)
        Me.AuditReportPrinted.Text = "Report Printed"
        '
        'AuditNone
        '
        Me.AuditNone.Name = "AuditNone"
        Me.AuditNone.Size = New System.Drawing.Size(203, 22)
        Me.AuditNone.Text = "None"
        '
        'ReturnFileToolStripMenuItem
        '
        Me.ReturnFileToolStripMenuItem.Name = "ReturnFileToolStripMenuItem"
        Me.ReturnFileToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.ReturnFileToolStripMenuItem.Text = "Return File"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Mark Assessee Default.bmp")
        Me.ImageList1.Images.SetKeyName(1, "Delete.bmp")
        Me.ImageList1.Images.SetKeyName(2, "Print Console.bmp")
        Me.ImageList1.Images.SetKeyName(3, "Pie Chart20-20.bmp")
        Me.ImageList1.Images.SetKeyName(4, "Option1.bmp")
        Me.ImageList1.Images.SetKeyName(5, "Envelop.bmp")
        Me.ImageList1.Images.SetKeyName(6, "Mark Assessee.bmp")
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 300
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSearchByName, Me.mnuSearchByPAN, Me.mnuSearchByFileNo, Me.mnuSearchByMobileNo, Me.mnuSearchByMICR, Me.mnuSearchByIFSC})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(150, 148)
        '
        'mnuSearchByName
        '
        Me.mnuSearchByName.Name = "mnuSearchByName"
        Me.mnuSearchByName.Size = New System.Drawing.Size(149, 24)
        Me.mnuSearchByName.Text = "Name"
        '
        'mnuSearchByPAN
        '
        Me.mnuSearchByPAN.Name = "mnuSearchByPAN"
        Me.mnuSearchByPAN.Size = New System.Drawing.Size(149, 24)
        Me.mnuSearchByPAN.Text = "PAN"
        '
        'mnuSearchByFileNo
        '
        Me.mnuSearchByFileNo.Name = "mnuSearchByFileNo"
        Me.mnuSearchByFileNo.Size = New System.Drawing.Size(149, 24)
        Me.mnuSearchByFileNo.Text = "File No."
        '
        'mnuSearchByMobileNo
        '
        Me.mnuSearchByMobileNo.Name = "mnuSearchByMobileNo"
        Me.mnuSearchByMobileNo.Size = New System.Drawing.Size(149, 24)
        Me.mnuSearchByMobileNo.Text = "Mobile No"
        '
        'mnuSearchByMICR
        '
        Me.mnuSearchByMICR.Name = "mnuSearchByMICR"
        Me.mnuSearchByMICR.Size = New System.Drawing.Size(149, 24)
        Me.mnuSearchByMICR.Text = "MICRCode"
        '
        'mnuSearchByIFSC
        '
        Me.mnuSearchByIFSC.Name = "mnuSearchByIFSC"
        Me.mnuSearchByIFSC.Size = New System.Drawing.Size(149, 24)
        Me.mnuSearchByIFSC.Text = "IFSC Code"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(53, 22)
        Me.ToolStripLabel1.Text = "TPCRN"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'lblTPCRN
        '
        Me.lblTPCRN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTPCRN.Name = "lblTPCRN"
        Me.lblTPCRN.Size = New System.Drawing.Size(77, 22)
        Me.lblTPCRN.Text = "1503698509"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel2.Margin = New System.Windows.Forms.Padding(450, 1, 0, 2)
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripLabel2.Size = New System.Drawing.Size(104, 22)
        Me.ToolStripLabel2.Text = "TaxPro IT 2014"
        '
        'tslDate
        '
        Me.tslDate.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tslDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslDate.Name = "tslDate"
        Me.tslDate.Size = New System.Drawing.Size(79, 22)
        Me.tslDate.Text = "12/11/2013"
        '
        'open
        '
        Me.open.Interval = 10
        '
        'cmsHide
        '
        Me.cmsHide.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsHide.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHideAssessee, Me.mnuUnhideAssessee, Me.ClearLockAssesseeLogToolStripMenuItem, Me.mnuShowAssesseeLog, Me.mnuAddAssesseeeTDS, Me.mnuAddAllinTDS, Me.mnuSmstoSelectedAssessee, Me.mnuSendSMSToAllInList, Me.mnuMarkCalling, Me.mnuMarkSMS, Me.mnuUnmarkAllAssessee, Me.mnuReturnInfoFill, Me.mnuAllAssesseeReturnDetails, Me.mnuFilteredAssesseeList, Me.mnuUpdateReturnStatus, Me.mnuXML, Me.DeleteAssesseeToolStripMenuItem, Me.mnu80DList, Me.mnuSOI, Me.mnuAadhaarLinkedStatus, Me.mnuChallanSoftware, Me.mnuForm16, Me.mnuRemoveDuplicateReturn, Me.DeleteReturnFileDetails, Me.mnuOnlineStatusUpdatedDate, Me.mnuPaymentDetails, Me.DownloadAISPdfFilesForAllAssesseeToolStripMenuItem, Me.DeleteAssesseeToolStripMenuItem1, Me.UpdateAuditFileDetailsAllAssesseeToolStripMenuItem, Me.DeleteDuplicateBankDetailsForAllAssesseeToolStripMenuItem})
        Me.cmsHide.Name = "cmsHide"
        Me.cmsHide.Size = New System.Drawing.Size(419, 724)
        '
        'mnuHideAssessee
        '
        Me.mnuHideAssessee.Name = "mnuHideAssessee"
        Me.mnuHideAssessee.Size = New System.Drawing.Size(418, 24)
        Me.mnuHideAssessee.Text = "Hide Assessee"
        '
        'mnuUnhideAssessee
        '
        Me.mnuUnhideAssessee.Name = "mnuUnhideAssessee"
        Me.mnuUnhideAssessee.Size = New System.Drawing.Size(418, 24)
        Me.mnuUnhideAssessee.Text = "Unhide Assessee"
        '
        'ClearLockAssesseeLogToolStripMenuItem
        '
        Me.ClearLockAssesseeLogToolStripMenuItem.Name = "ClearLockAssesseeLogToolStripMenuItem"
        Me.ClearLockAssesseeLogToolStripMenuItem.Size = New System.Drawing.Size(418, 24)
        Me.ClearLockAssesseeLogToolStripMenuItem.Text = "Clear Lock Assessee Log"
        '
        'mnuShowAssesseeLog
        '
        Me.mnuShowAssesseeLog.Name = "mnuShowAssesseeLog"
        Me.mnuShowAssesseeLog.Size = New System.Drawing.Size(418, 24)
        Me.mnuShowAssesseeLog.Text = "Show Assessee Log"
        '
        'mnuAddAssesseeeTDS
        '
        Me.mnuAddAssesseeeTDS.Name = "mnuAddAssesseeeTDS"
        Me.mnuAddAssesseeeTDS.Size = New System.Drawing.Size(418, 24)
        Me.mnuAddAssesseeeTDS.Text = "Add Selected Assessee in e-TDS S/w"
        '
        'mnuAddAllinTDS
        '
        Me.mnuAddAllinTDS.Name = "mnuAddAllinTDS"
        Me.mnuAddAllinTDS.Size = New System.Drawing.Size(418, 24)
        Me.mnuAddAllinTDS.Text = "Add All Assessee in e-TDS S/w"
        '
        'mnuSmstoSelectedAssessee
        '
        Me.mnuSmstoSelectedAssessee.Name = "mnuSmstoSelectedAssessee"
        Me.mnuSmstoSelectedAssessee.Size = New System.Drawing.Size(418, 24)
        Me.mnuSmstoSelectedAssessee.Text = "Send SMS to Selected Assessee"
        '
        'mnuSendSMSToAllInList
        '
        Me.mnuSendSMSToAllInList.Name = "mnuSendSMSToAllInList"
        Me.mnuSendSMSToAllInList.Size = New System.Drawing.Size(418, 24)
        Me.mnuSendSMSToAllInList.Text = "Send SMS to All Assessee in list"
        '
        'mnuMarkCalling
        '
        Me.mnuMarkCalling.Name = "mnuMarkCalling"
        Me.mnuMarkCalling.Size = New System.Drawing.Size(418, 24)
        Me.mnuMarkCalling.Text = "Mark / UnMark Assessee for Calling"
        '
        'mnuMarkSMS
        '
        Me.mnuMarkSMS.Name = "mnuMarkSMS"
        Me.mnuMarkSMS.Size = New System.Drawing.Size(418, 24)
        Me.mnuMarkSMS.Text = "Mark / UnMark Assessee for SMS "
        '
        'mnuUnmarkAllAssessee
        '
        Me.mnuUnmarkAllAssessee.Name = "mnuUnmarkAllAssessee"
        Me.mnuUnmarkAllAssessee.Size = New System.Drawing.Size(418, 24)
        Me.mnuUnmarkAllAssessee.Text = "Unmark All Assessee (Calling/SMS)"
        '
        'mnuReturnInfoFill
        '
        Me.mnuReturnInfoFill.Name = "mnuReturnInfoFill"
        Me.mnuReturnInfoFill.Size = New System.Drawing.Size(418, 24)
        Me.mnuReturnInfoFill.Text = "Set Return Status 'e-Filed' if Return details available"
        '
        'mnuAllAssesseeReturnDetails
        '
        Me.mnuAllAssesseeReturnDetails.Name = "mnuAllAssesseeReturnDetails"
        Me.mnuAllAssesseeReturnDetails.Size = New System.Drawing.Size(418, 24)
        Me.mnuAllAssesseeReturnDetails.Text = "Update Return Details for All Assessee (from DIT)"
        '
        'mnuFilteredAssesseeList
        '
        Me.mnuFilteredAssesseeList.Name = "mnuFilteredAssesseeList"
        Me.mnuFilteredAssesseeList.Size = New System.Drawing.Size(418, 24)
        Me.mnuFilteredAssesseeList.Text = "Update Return Details of Filtered list (from DIT)"
        '
        'mnuUpdateReturnStatus
        '
        Me.mnuUpdateReturnStatus.Name = "mnuUpdateReturnStatus"
        Me.mnuUpdateReturnStatus.Size = New System.Drawing.Size(418, 24)
        Me.mnuUpdateReturnStatus.Text = "Update Return Status of All Assessee (if Ack)"
        '
        'mnuXML
        '
        Me.mnuXML.Name = "mnuXML"
        Me.mnuXML.Size = New System.Drawing.Size(418, 24)
        Me.mnuXML.Text = "Get XML for All Assessee (from DIT)"
        '
        'DeleteAssesseeToolStripMenuItem
        '
        Me.DeleteAssesseeToolStripMenuItem.Name = "DeleteAssesseeToolStripMenuItem"
        Me.DeleteAssesseeToolStripMenuItem.Size = New System.Drawing.Size(418, 24)
        Me.DeleteAssesseeToolStripMenuItem.Text = "Delete All Assessee for Selected Group"
        Me.DeleteAssesseeToolStripMenuItem.Visible = False
        '
        'mnu80DList
        '
        Me.mnu80DList.Name = "mnu80DList"
        Me.mnu80DList.Size = New System.Drawing.Size(418, 24)
        Me.mnu80DList.Text = "List of Assessee to entered Ded u/s 80D"
        Me.mnu80DList.Visible = False
        '
        'mnuSOI
        '
        Me.mnuSOI.Name = "mnuSOI"
        Me.mnuSOI.Size = New System.Drawing.Size(418, 24)
        Me.mnuSOI.Text = "Get Statement of Income of all Assessee in List"
        '
        'mnuAadhaarLinkedStatus
        '
        Me.mnuAadhaarLinkedStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuAadhaarLinkedStatus.Name = "mnuAadhaarLinkedStatus"
        Me.mnuAadhaarLinkedStatus.Size = New System.Drawing.Size(418, 24)
        Me.mnuAadhaarLinkedStatus.Text = "Update Aadhaar Linked Status All Assessee"
        '
        'mnuChallanSoftware
        '
        Me.mnuChallanSoftware.Name = "mnuChallanSoftware"
        Me.mnuChallanSoftware.Size = New System.Drawing.Size(418, 24)
        Me.mnuChallanSoftware.Text = "Delete Duplicate Assessee In TDS."
        Me.mnuChallanSoftware.Visible = False
        '
        'mnuForm16
        '
        Me.mnuForm16.Name = "mnuForm16"
        Me.mnuForm16.Size = New System.Drawing.Size(418, 24)
        Me.mnuForm16.Text = "Get Form 16 for all Assessee in List"
        '
        'mnuRemoveDuplicateReturn
        '
        Me.mnuRemoveDuplicateReturn.Name = "mnuRemoveDuplicateReturn"
        Me.mnuRemoveDuplicateReturn.Size = New System.Drawing.Size(418, 24)
        Me.mnuRemoveDuplicateReturn.Text = "Remove Duplicate Return File Details"
        '
        'DeleteReturnFileDetails
        '
        Me.DeleteReturnFileDetails.Name = "DeleteReturnFileDetails"
        Me.DeleteReturnFileDetails.Size = New System.Drawing.Size(418, 24)
        Me.DeleteReturnFileDetails.Text = "Delete Return File Details For Selected Assessee"
        '
        'mnuOnlineStatusUpdatedDate
        '
        Me.mnuOnlineStatusUpdatedDate.Name = "mnuOnlineStatusUpdatedDate"
        Me.mnuOnlineStatusUpdatedDate.Size = New System.Drawing.Size(418, 24)
        Me.mnuOnlineStatusUpdatedDate.Text = "Get Online Status updated Date"
        '
        'mnuPaymentDetails
        '
        Me.mnuPaymentDetails.Name = "mnuPaymentDetails"
        Me.mnuPaymentDetails.Size = New System.Drawing.Size(418, 24)
        Me.mnuPaymentDetails.Text = "Payment Details"
        '
        'DownloadAISPdfFilesForAllAssesseeToolStripMenuItem
        '
        Me.DownloadAISPdfFilesForAllAssesseeToolStripMenuItem.Name = "DownloadAISPdfFilesForAllAssesseeToolStripMenuItem"
        Me.DownloadAISPdfFilesForAllAssesseeToolStripMenuItem.Size = New System.Drawing.Size(418, 24)
        Me.DownloadAISPdfFilesForAllAssesseeToolStripMenuItem.Text = "Download AIS Pdf files for all Assessee"
        '
        'DeleteAssesseeToolStripMenuItem1
        '
        Me.DeleteAssesseeToolStripMenuItem1.Name = "DeleteAssesseeToolStripMenuItem1"
        Me.DeleteAssesseeToolStripMenuItem1.Size = New System.Drawing.Size(418, 24)
        Me.DeleteAssesseeToolStripMenuItem1.Text = "Delete Assessee"
        '
        'UpdateAuditFileDetailsAllAssesseeToolStripMenuItem
        '
        Me.UpdateAuditFileDetailsAllAssesseeToolStripMenuItem.Name = "UpdateAuditFileDetailsAllAssesseeToolStripMenuItem"
        Me.UpdateAuditFileDetailsAllAssesseeToolStripMenuItem.Size = New System.Drawing.Size(418, 24)
        Me.UpdateAuditFileDetailsAllAssesseeToolStripMenuItem.Text = "Update Audit File Details All Assessee"
        Me.UpdateAuditFileDetailsAllAssesseeToolStripMenuItem.Visible = False
        '
        'DeleteDuplicateBankDetailsForAllAssesseeToolStripMenuItem
        '
        Me.DeleteDuplicateBankDetailsForAllAssesseeToolStripMenuItem.Name = "DeleteDuplicateBankDetailsForAllAssesseeToolStripMenuItem"
        Me.DeleteDuplicateBankDetailsForAllAssesseeToolStripMenuItem.Size = New System.Drawing.Size(418, 24)
        Me.DeleteDuplicateBankDetailsForAllAssesseeToolStripMenuItem.Text = "Delete Duplicate Bank Details for All Assessee"
        '
        'TimerHighlight
        '
        Me.TimerHighlight.Enabled = True
        '
        'fswtds
        '
        Me.fswtds.EnableRaisingEvents = True
        Me.fswtds.SynchronizingObject = Me
        '
        'fswAck
        '
        Me.fswAck.EnableRaisingEvents = True
        Me.fswAck.SynchronizingObject = Me
        '
        'bgWorkReturnFileDtls
        '
        Me.bgWorkReturnFileDtls.WorkerSupportsCancellation = True
        '
        'Timer4WhatsNew
        '
        Me.Timer4WhatsNew.Interval = 3000
        '
        'fswAuditAck
        '
        Me.fswAuditAck.EnableRaisingEvents = True
        Me.fswAuditAck.SynchronizingObject = Me
        '
        'fswITRUAck
        '
        Me.fswITRUAck.EnableRaisingEvents = True
        Me.fswITRUAck.SynchronizingObject = Me
        '
        'bgWorkerAISFiles
        '
        Me.bgWorkerAISFiles.WorkerSupportsCancellation = True
        '
        'fswAISPDF
        '
        Me.fswAISPDF.EnableRaisingEvents = True
        Me.fswAISPDF.SynchronizingObject = Me
        '
        'frmAssesseeIndex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1924, 1055)
        Me.Controls.Add(Me.pnlAssesseeList)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmAssesseeIndex"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnlAssesseeList.ResumeLayout(False)
        Me.pnlAssesseeList.PerformLayout()
        CType(Me.PicAssesseeSerach, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbCrtl.ResumeLayout(False)
        Me.grbCrtl.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.PnlLinks.ResumeLayout(False)
        Me.PnlLinks.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlded.ResumeLayout(False)
        CType(Me.PicDeduction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        CType(Me.picDITLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWapro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picTDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBulkSMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPayRoll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNotifier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picXBRL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSigner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHighlight.ResumeLayout(False)
        Me.pnlHighlight.PerformLayout()
        CType(Me.picNewIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSOI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSearch.ResumeLayout(False)
        Me.grpSearch.PerformLayout()
        CType(Me.picEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlITR.ResumeLayout(False)
        CType(Me.picITR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPartII.ResumeLayout(False)
        Me.pnlPartII.PerformLayout()
        Me.grbReturnDetails.ResumeLayout(False)
        Me.grbReturnDetails.PerformLayout()
        CType(Me.PicWealthTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicAuditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picReturnFileDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprReturnDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprReturnDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbTax.ResumeLayout(False)
        CType(Me.sprTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTax_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbBank.ResumeLayout(False)
        Me.grbBank.PerformLayout()
        CType(Me.sprSchBA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchBA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBank, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBank_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbAuditReport.ResumeLayout(False)
        CType(Me.sprAuditReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAuditReport_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDetails.ResumeLayout(False)
        Me.pnlDetails.PerformLayout()
        Me.grbIncome.ResumeLayout(False)
        CType(Me.sprIncomeDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprIncomeDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbMaster.ResumeLayout(False)
        Me.grbMaster.PerformLayout()
        CType(Me.picPANDOB2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbOther.ResumeLayout(False)
        Me.grbOther.PerformLayout()
        CType(Me.picPANDOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPanSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnl9.ResumeLayout(False)
        CType(Me.PicAuditReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl7.ResumeLayout(False)
        CType(Me.PicFinancial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl6.ResumeLayout(False)
        CType(Me.PicAgriculture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl5.ResumeLayout(False)
        CType(Me.PicOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl4.ResumeLayout(False)
        CType(Me.PicCG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl3.ResumeLayout(False)
        CType(Me.PicBP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl1.ResumeLayout(False)
        CType(Me.picSalary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlPartI.ResumeLayout(False)
        Me.PnlPartI.PerformLayout()
        CType(Me.picRenewal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.PnlAssesseeUtility.ResumeLayout(False)
        Me.pnlT11.ResumeLayout(False)
        CType(Me.picMaster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlT10.ResumeLayout(False)
        CType(Me.picImportAssessee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlT9.ResumeLayout(False)
        CType(Me.picMark, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlT8.ResumeLayout(False)
        CType(Me.picAllicationSetting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlT7.ResumeLayout(False)
        CType(Me.picAutoBackup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlT6.ResumeLayout(False)
        CType(Me.PicPai, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlT5.ResumeLayout(False)
        CType(Me.PicCalC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlT4.ResumeLayout(False)
        CType(Me.PicStofIncome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlT3.ResumeLayout(False)
        CType(Me.PicLock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlT2.ResumeLayout(False)
        CType(Me.picDelete, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlT1.ResumeLayout(False)
        CType(Me.PicOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbAssessee.ResumeLayout(False)
        Me.grbAssessee.PerformLayout()
        CType(Me.PicSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbNormal.ResumeLayout(False)
        Me.grbNormal.PerformLayout()
        CType(Me.Picdel154, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picdel143, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picdeleteAckR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picdelITRUack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSaveITRUack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picdeleteAudit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picsaveauditack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSave143Multiple, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDeleteAck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSave154Multiple, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSaveAckR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSaveAckO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl2.ResumeLayout(False)
        CType(Me.picHP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuReturn.ResumeLayout(False)
        Me.mnuAuditReport.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.cmsHide.ResumeLayout(False)
        CType(Me.fswtds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fswAck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fswAuditAck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fswITRUAck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fswAISPDF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
