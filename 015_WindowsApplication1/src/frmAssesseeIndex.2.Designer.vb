Partial Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssesseeIndex))
        Me.lblwhatsnew.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblwhatsnew.Name = "lblwhatsnew"
        Me.lblwhatsnew.Size = New System.Drawing.Size(184, 20)
        Me.lblwhatsnew.TabIndex = 307
        Me.lblwhatsnew.TabStop = True
        Me.lblwhatsnew.Text = "What's New in Update?"
        Me.ToolTip1.SetToolTip(Me.lblwhatsnew, "click to check new changes in update")
        Me.lblwhatsnew.VisitedLinkColor = System.Drawing.Color.Red
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Blue
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label60.ForeColor = System.Drawing.Color.White
        Me.Label60.Location = New System.Drawing.Point(296, 563)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(38, 15)
        Me.Label60.TabIndex = 344
        Me.Label60.Text = "NEW"
        '
        'linkDueDateReminder
        '
        Me.linkDueDateReminder.AutoSize = True
        Me.linkDueDateReminder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.linkDueDateReminder.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkDueDateReminder.ForeColor = System.Drawing.Color.Black
        Me.linkDueDateReminder.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkDueDateReminder.LinkColor = System.Drawing.Color.Black
        Me.linkDueDateReminder.Location = New System.Drawing.Point(10, 178)
        Me.linkDueDateReminder.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.linkDueDateReminder.Name = "linkDueDateReminder"
        Me.linkDueDateReminder.Size = New System.Drawing.Size(158, 20)
        Me.linkDueDateReminder.TabIndex = 343
        Me.linkDueDateReminder.TabStop = True
        Me.linkDueDateReminder.Text = "Due Date Reminder"
        Me.ToolTip1.SetToolTip(Me.linkDueDateReminder, "Click here to set Due date Reminder")
        Me.linkDueDateReminder.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'lblReconciliation
        '
        Me.lblReconciliation.AutoSize = True
        Me.lblReconciliation.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblReconciliation.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReconciliation.ForeColor = System.Drawing.Color.Black
        Me.lblReconciliation.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblReconciliation.LinkColor = System.Drawing.Color.Black
        Me.lblReconciliation.Location = New System.Drawing.Point(14, 563)
        Me.lblReconciliation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblReconciliation.Name = "lblReconciliation"
        Me.lblReconciliation.Size = New System.Drawing.Size(203, 20)
        Me.lblReconciliation.TabIndex = 342
        Me.lblReconciliation.TabStop = True
        Me.lblReconciliation.Text = "Form 26AS Reconciliation"
        Me.ToolTip1.SetToolTip(Me.lblReconciliation, "The purpose of 26AS reconciliation is to check any mismatches, errors or wrong ent" &
        "ries between the taxpayer's Saved 26AS Data and the income tax portal's 26AS Data" &
        ".")
        Me.lblReconciliation.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'lblAISReport
        '
        Me.lblAISReport.AutoSize = True
        Me.lblAISReport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAISReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAISReport.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblAISReport.LinkColor = System.Drawing.Color.Black
        Me.lblAISReport.Location = New System.Drawing.Point(14, 345)
        Me.lblAISReport.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAISReport.Name = "lblAISReport"
        Me.lblAISReport.Size = New System.Drawing.Size(142, 20)
        Me.lblAISReport.TabIndex = 340
        Me.lblAISReport.TabStop = True
        Me.lblAISReport.Text = "Import AIS Report"
        Me.ToolTip1.SetToolTip(Me.lblAISReport, "Click here to Import Income details from AIS file from DIT Portal")
        Me.lblAISReport.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.new2
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Location = New System.Drawing.Point(298, 412)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(29, 18)
        Me.PictureBox1.TabIndex = 339
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "New features in TaxPro IT.")
        Me.PictureBox1.Visible = False
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Blue
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label61.ForeColor = System.Drawing.Color.White
        Me.Label61.Location = New System.Drawing.Point(431, 259)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(38, 15)
        Me.Label61.TabIndex = 338
        Me.Label61.Text = "NEW"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(11, 15)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 20)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "District"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Blue
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.White
        Me.Label59.Location = New System.Drawing.Point(249, 180)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(38, 15)
        Me.Label59.TabIndex = 337
        Me.Label59.Text = "NEW"
        '
        'lblForn10IEA_10IFA
        '
        Me.lblForn10IEA_10IFA.AutoSize = True
        Me.lblForn10IEA_10IFA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblForn10IEA_10IFA.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForn10IEA_10IFA.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblForn10IEA_10IFA.LinkColor = System.Drawing.Color.Black
        Me.lblForn10IEA_10IFA.Location = New System.Drawing.Point(9, 259)
        Me.lblForn10IEA_10IFA.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblForn10IEA_10IFA.Name = "lblForn10IEA_10IFA"
        Me.lblForn10IEA_10IFA.Size = New System.Drawing.Size(302, 20)
        Me.lblForn10IEA_10IFA.TabIndex = 336
        Me.lblForn10IEA_10IFA.TabStop = True
        Me.lblForn10IEA_10IFA.Text = "Save Form 10-IEA/10-IFA Filing Details"
        Me.ToolTip1.SetToolTip(Me.lblForn10IEA_10IFA, "Form 10IEA-For Opted out new Tax regime  u/s 115 BAC(6)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Form 10IFA-For" &
        " Opted new Tax regime u/s 115BAE of the Act, a new manufacturing co-operative so" &
        "ciety set up on or after 01.04.2023" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.lblForn10IEA_10IFA.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'lblTaxTutorial
        '
        Me.lblTaxTutorial.ActiveLinkColor = System.Drawing.Color.Red
        Me.lblTaxTutorial.AutoSize = True
        Me.lblTaxTutorial.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTaxTutorial.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxTutorial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTaxTutorial.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblTaxTutorial.LinkColor = System.Drawing.Color.Black
        Me.lblTaxTutorial.Location = New System.Drawing.Point(21, 949)
        Me.lblTaxTutorial.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTaxTutorial.Name = "lblTaxTutorial"
        Me.lblTaxTutorial.Size = New System.Drawing.Size(156, 20)
        Me.lblTaxTutorial.TabIndex = 335
        Me.lblTaxTutorial.TabStop = True
        Me.lblTaxTutorial.Text = "Income Tax Tutorial"
        Me.ToolTip1.SetToolTip(Me.lblTaxTutorial, "Tax Assistance")
        Me.lblTaxTutorial.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'LinkTaxProUserGuide
        '
        Me.LinkTaxProUserGuide.AutoSize = True
        Me.LinkTaxProUserGuide.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkTaxProUserGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkTaxProUserGuide.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LinkTaxProUserGuide.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkTaxProUserGuide.LinkColor = System.Drawing.Color.Black
        Me.LinkTaxProUserGuide.Location = New System.Drawing.Point(10, 96)
        Me.LinkTaxProUserGuide.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkTaxProUserGuide.Name = "LinkTaxProUserGuide"
        Me.LinkTaxProUserGuide.Size = New System.Drawing.Size(171, 20)
        Me.LinkTaxProUserGuide.TabIndex = 334
        Me.LinkTaxProUserGuide.TabStop = True
        Me.LinkTaxProUserGuide.Text = "TaxPro IT User Guide"
        Me.ToolTip1.SetToolTip(Me.LinkTaxProUserGuide, "TaxPro IT User guide")
        Me.LinkTaxProUserGuide.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'LinkPaymentDetails
        '
        Me.LinkPaymentDetails.AutoSize = True
        Me.LinkPaymentDetails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkPaymentDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkPaymentDetails.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkPaymentDetails.LinkColor = System.Drawing.Color.Black
        Me.LinkPaymentDetails.Location = New System.Drawing.Point(11, 136)
        Me.LinkPaymentDetails.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkPaymentDetails.Name = "LinkPaymentDetails"
        Me.LinkPaymentDetails.Size = New System.Drawing.Size(283, 20)
        Me.LinkPaymentDetails.TabIndex = 333
        Me.LinkPaymentDetails.TabStop = True
        Me.LinkPaymentDetails.Text = "Payment Option Purchase / Renewal"
        Me.LinkPaymentDetails.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'lblForm10BD
        '
        Me.lblForm10BD.AutoSize = True
        Me.lblForm10BD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblForm10BD.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForm10BD.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblForm10BD.LinkColor = System.Drawing.Color.Black
        Me.lblForm10BD.Location = New System.Drawing.Point(14, 604)
        Me.lblForm10BD.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblForm10BD.Name = "lblForm10BD"
        Me.lblForm10BD.Size = New System.Drawing.Size(289, 20)
        Me.lblForm10BD.TabIndex = 332
        Me.lblForm10BD.TabStop = True
        Me.lblForm10BD.Text = "Statement of Donations (Form 10BD)"
        Me.ToolTip1.SetToolTip(Me.lblForm10BD, "Statement of donations which would have been received by the Charitable Organizat" &
        "ions during the financial year Applicable from AY 2022-23 file before 31st May 2" &
        "022")
        Me.lblForm10BD.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'linkForm10IE10IF
        '
        Me.linkForm10IE10IF.AutoSize = True
        Me.linkForm10IE10IF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.linkForm10IE10IF.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkForm10IE10IF.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkForm10IE10IF.LinkColor = System.Drawing.Color.Black
        Me.linkForm10IE10IF.Location = New System.Drawing.Point(10, 301)
        Me.linkForm10IE10IF.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.linkForm10IE10IF.Name = "linkForm10IE10IF"
        Me.linkForm10IE10IF.Size = New System.Drawing.Size(388, 20)
        Me.linkForm10IE10IF.TabIndex = 331
        Me.linkForm10IE10IF.TabStop = True
        Me.linkForm10IE10IF.Text = "New Tax Regime Ack no. details(Form 10-IE/10-IF)"
        Me.ToolTip1.SetToolTip(Me.linkForm10IE10IF, "In Case of Business/profession income-Assessee is required to file Form 10IE in ca" &
        "se of option (Opting in now or  Opt out)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Form 10-IF-For opted New tax regi" &
        "me u/s 115BAD (Co-operative society) ")
        Me.linkForm10IE10IF.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'lblEProceeding
        '
        Me.lblEProceeding.AutoSize = True
        Me.lblEProceeding.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEProceeding.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEProceeding.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblEProceeding.LinkColor = System.Drawing.Color.Black
        Me.lblEProceeding.Location = New System.Drawing.Point(14, 389)
        Me.lblEProceeding.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEProceeding.Name = "lblEProceeding"
        Me.lblEProceeding.Size = New System.Drawing.Size(177, 20)
        Me.lblEProceeding.TabIndex = 330
        Me.lblEProceeding.TabStop = True
        Me.lblEProceeding.Text = "E Proceeding Register"
        Me.ToolTip1.SetToolTip(Me.lblEProceeding, "Click here to open E Proceeding Register.")
        Me.lblEProceeding.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'lnkDTVSV
        '
        Me.lnkDTVSV.AutoSize = True
        Me.lnkDTVSV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkDTVSV.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDTVSV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lnkDTVSV.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkDTVSV.LinkColor = System.Drawing.Color.Black
        Me.lnkDTVSV.Location = New System.Drawing.Point(10, 218)
        Me.lnkDTVSV.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkDTVSV.Name = "lnkDTVSV"
        Me.lnkDTVSV.Size = New System.Drawing.Size(190, 20)
        Me.lnkDTVSV.TabIndex = 329
        Me.lnkDTVSV.TabStop = True
        Me.lnkDTVSV.Text = "Sub - Residential Status"
        Me.ToolTip1.SetToolTip(Me.lnkDTVSV, "Click here to provide details of 'filled Return of Income under Seventh proviso t" &
        "o section 139(1)' for AY 2020-21.")
        Me.lnkDTVSV.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'lblForm16
        '
        Me.lblForm16.AutoSize = True
        Me.lblForm16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblForm16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForm16.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblForm16.LinkColor = System.Drawing.Color.Black
        Me.lblForm16.Location = New System.Drawing.Point(16, 734)
        Me.lblForm16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblForm16.Name = "lblForm16"
        Me.lblForm16.Size = New System.Drawing.Size(97, 20)
        Me.lblForm16.TabIndex = 328
        Me.lblForm16.TabStop = True
        Me.lblForm16.Text = "Form No 16"
        Me.ToolTip1.SetToolTip(Me.lblForm16, "Click here to Open Form No 16.")
        Me.lblForm16.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'lblUDInDtls
        '
        Me.lblUDInDtls.AutoSize = True
        Me.lblUDInDtls.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUDInDtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUDInDtls.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblUDInDtls.LinkColor = System.Drawing.Color.Black
        Me.lblUDInDtls.Location = New System.Drawing.Point(14, 520)
        Me.lblUDInDtls.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUDInDtls.Name = "lblUDInDtls"
        Me.lblUDInDtls.Size = New System.Drawing.Size(108, 20)
        Me.lblUDInDtls.TabIndex = 327
        Me.lblUDInDtls.TabStop = True
        Me.lblUDInDtls.Text = "UDIN Details"
        Me.ToolTip1.SetToolTip(Me.lblUDInDtls, "Click here for UDIN Details")
        Me.lblUDInDtls.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'lnkOutStandingTM
        '
        Me.lnkOutStandingTM.AutoSize = True
        Me.lnkOutStandingTM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkOutStandingTM.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkOutStandingTM.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkOutStandingTM.LinkColor = System.Drawing.Color.Black
        Me.lnkOutStandingTM.Location = New System.Drawing.Point(11, 430)
        Me.lnkOutStandingTM.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkOutStandingTM.Name = "lnkOutStandingTM"
        Me.lnkOutStandingTM.Size = New System.Drawing.Size(267, 20)
        Me.lnkOutStandingTM.TabIndex = 326
        Me.lnkOutStandingTM.TabStop = True
        Me.lnkOutStandingTM.Text = "Outstanding Tax Demand Register"
        Me.ToolTip1.SetToolTip(Me.lnkOutStandingTM, "Click here to open OutStanding Tax Demand Report.")
        Me.lnkOutStandingTM.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'lblAckFileAssessee
        '
        Me.lblAckFileAssessee.AutoSize = True
        Me.lblAckFileAssessee.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAckFileAssessee.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAckFileAssessee.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblAckFileAssessee.LinkColor = System.Drawing.Color.Black
        Me.lblAckFileAssessee.Location = New System.Drawing.Point(18, 904)
        Me.lblAckFileAssessee.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAckFileAssessee.Name = "lblAckFileAssessee"
        Me.lblAckFileAssessee.Size = New System.Drawing.Size(352, 20)
        Me.lblAckFileAssessee.TabIndex = 325
        Me.lblAckFileAssessee.TabStop = True
        Me.lblAckFileAssessee.Text = "Get All Saved Ack files of Selected Assessee."
        Me.ToolTip1.SetToolTip(Me.lblAckFileAssessee, "Copy Saved Ack file in Desktop for Selected Assessee. (If already saved in Assess" &
        "ee Index F4 option)")
        Me.lblAckFileAssessee.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'lnkFileManager
        '
        Me.lnkFileManager.AutoSize = True
        Me.lnkFileManager.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkFileManager.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkFileManager.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkFileManager.LinkColor = System.Drawing.Color.Black
        Me.lnkFileManager.Location = New System.Drawing.Point(18, 776)
        Me.lnkFileManager.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkFileManager.Name = "lnkFileManager"
        Me.lnkFileManager.Size = New System.Drawing.Size(106, 20)
        Me.lnkFileManager.TabIndex = 324
        Me.lnkFileManager.TabStop = True
        Me.lnkFileManager.Text = "File Manager"
        Me.ToolTip1.SetToolTip(Me.lnkFileManager, "Click here to open TaxPro File Manager (Save any type of document i.e excel, word" &
        ", pdf etc.)")
        Me.lnkFileManager.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'lblAckFile
        '
        Me.lblAckFile.AutoSize = True
        Me.lblAckFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAckFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAckFile.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblAckFile.LinkColor = System.Drawing.Color.Black
        Me.lblAckFile.Location = New System.Drawing.Point(18, 860)
        Me.lblAckFile.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAckFile.Name = "lblAckFile"
        Me.lblAckFile.Size = New System.Drawing.Size(409, 20)
        Me.lblAckFile.TabIndex = 323
        Me.lblAckFile.TabStop = True
        Me.lblAckFile.Text = "Get Ack file of Selected Group and Assessment Year."
        Me.ToolTip1.SetToolTip(Me.lblAckFile, "Copy Saved Ack file in Desktop for Selected Group and Assessment Year. (If alread" &
        "y saved in Assessee Index F4 option)")
        Me.lblAckFile.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'lnkSOI
        '
        Me.lnkSOI.AutoSize = True
        Me.lnkSOI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkSOI.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkSOI.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkSOI.LinkColor = System.Drawing.Color.Black
        Me.lnkSOI.Location = New System.Drawing.Point(16, 818)
        Me.lnkSOI.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkSOI.Name = "lnkSOI"
        Me.lnkSOI.Size = New System.Drawing.Size(428, 20)
        Me.lnkSOI.TabIndex = 322
        Me.lnkSOI.TabStop = True
        Me.lnkSOI.Text = "Statement of Income of all Year's for selected Assessee"
        Me.ToolTip1.SetToolTip(Me.lnkSOI, "Click here to get Statement of Income of all Year's for selected Assessee")
        Me.lnkSOI.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'lblchallan281
        '
        Me.lblchallan281.AutoSize = True
        Me.lblchallan281.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblchallan281.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblchallan281.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblchallan281.LinkColor = System.Drawing.Color.Black
        Me.lblchallan281.Location = New System.Drawing.Point(14, 690)
        Me.lblchallan281.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblchallan281.Name = "lblchallan281"
        Me.lblchallan281.Size = New System.Drawing.Size(201, 20)
        Me.lblchallan281.TabIndex = 321
        Me.lblchallan281.TabStop = True
        Me.lblchallan281.Text = "Challan 281 (TDS / TCS )"
        Me.ToolTip1.SetToolTip(Me.lblchallan281, "Click here to open Challan 281 (TDS / TCS )")
        Me.lblchallan281.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'lblchallan280
        '
        Me.lblchallan280.AutoSize = True
        Me.lblchallan280.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblchallan280.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblchallan280.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblchallan280.LinkColor = System.Drawing.Color.Black
        Me.lblchallan280.Location = New System.Drawing.Point(14, 646)
        Me.lblchallan280.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblchallan280.Name = "lblchallan280"
        Me.lblchallan280.Size = New System.Drawing.Size(205, 20)
        Me.lblchallan280.TabIndex = 320
        Me.lblchallan280.TabStop = True
        Me.lblchallan280.Text = "Challan 280 (Income Tax )"
        Me.ToolTip1.SetToolTip(Me.lblchallan280, "Click here to open Challan 280")
        Me.lblchallan280.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'pnlded
        '
        Me.pnlded.BackColor = System.Drawing.Color.Transparent
        Me.pnlded.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlded.Controls.Add(Me.PicDeduction)
        Me.pnlded.Location = New System.Drawing.Point(536, 389)
        Me.pnlded.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlded.Name = "pnlded"
        Me.pnlded.Size = New System.Drawing.Size(53, 44)
        Me.pnlded.TabIndex = 322
        Me.ToolTip1.SetToolTip(Me.pnlded, "Aggriculture Income")
        '
        'PicDeduction
        '
        Me.PicDeduction.BackgroundImage = My.Resources.Resources.Deduction3
        Me.PicDeduction.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicDeduction.Location = New System.Drawing.Point(6, 5)
        Me.PicDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.PicDeduction.Name = "PicDeduction"
        Me.PicDeduction.Size = New System.Drawing.Size(40, 34)
        Me.PicDeduction.TabIndex = 7
        Me.PicDeduction.TabStop = False
        Me.PicDeduction.Tag = ""
        Me.ToolTip1.SetToolTip(Me.PicDeduction, "Deduction Amount")
        '
        'Panel4
        '
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.picDITLogin)
        Me.Panel4.Location = New System.Drawing.Point(536, 675)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(53, 44)
        Me.Panel4.TabIndex = 309
        '
        'picDITLogin
        '
        Me.picDITLogin.BackgroundImage = CType(resources.GetObject("picDITLogin.BackgroundImage"), System.Drawing.Image)
        Me.picDITLogin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picDITLogin.Location = New System.Drawing.Point(6, 7)
        Me.picDITLogin.Name = "picDITLogin"
        Me.picDITLogin.Size = New System.Drawing.Size(43, 36)
        Me.picDITLogin.TabIndex = 308
        Me.picDITLogin.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picDITLogin, "Click here to login on Income tax Portal")
        '
        'picWapro
        '
        Me.picWapro.BackgroundImage = CType(resources.GetObject("picWapro.BackgroundImage"), System.Drawing.Image)
        Me.picWapro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picWapro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picWapro.Location = New System.Drawing.Point(539, 767)
        Me.picWapro.Margin = New System.Windows.Forms.Padding(4)
        Me.picWapro.Name = "picWapro"
        Me.picWapro.Size = New System.Drawing.Size(44, 36)
        Me.picWapro.TabIndex = 114
        Me.picWapro.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picWapro, "Send WhatsApp Message")
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.Label55)
        Me.Panel3.Controls.Add(Me.Label50)
        Me.Panel3.Controls.Add(Me.Label54)
        Me.Panel3.Controls.Add(Me.picTDS)
        Me.Panel3.Controls.Add(Me.picBulkSMS)
        Me.Panel3.Controls.Add(Me.Label48)
        Me.Panel3.Controls.Add(Me.Label53)
        Me.Panel3.Controls.Add(Me.picPayRoll)
        Me.Panel3.Controls.Add(Me.picNotifier)
        Me.Panel3.Controls.Add(Me.Label49)
        Me.Panel3.Controls.Add(Me.Label52)
        Me.Panel3.Controls.Add(Me.picXBRL)
        Me.Panel3.Controls.Add(Me.picGST)
        Me.Panel3.Controls.Add(Me.picSigner)
        Me.Panel3.Controls.Add(Me.Label51)
        Me.Panel3.Location = New System.Drawing.Point(2, 992)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1905, 67)
        Me.Panel3.TabIndex = 100
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(22, 27)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(120, 18)
        Me.Label55.TabIndex = 316
        Me.Label55.Text = "Our Products -"
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(691, 17)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(83, 37)
        Me.Label50.TabIndex = 311
        Me.Label50.Text = "TaxPro XBRL"
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(991, 18)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(107, 37)
        Me.Label54.TabIndex = 315
        Me.Label54.Text = "TaxPro       TDS Notifier"
        '
        'picTDS
        '
        Me.picTDS.BackgroundImage = CType(resources.GetObject("picTDS.BackgroundImage"), System.Drawing.Image)
        Me.picTDS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picTDS.Location = New System.Drawing.Point(170, 18)
        Me.picTDS.Margin = New System.Windows.Forms.Padding(4)
        Me.picTDS.Name = "picTDS"
        Me.picTDS.Size = New System.Drawing.Size(45, 31)
        Me.picTDS.TabIndex = 0
        Me.picTDS.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picTDS, "Click here for detail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TDS Return ( 24Q, 26Q, 27Q, 27EQ ) Filing So" &
        "ftware.")
        '
        'picBulkSMS
        '
        Me.picBulkSMS.BackColor = System.Drawing.Color.Transparent
        Me.picBulkSMS.BackgroundImage = CType(resources.GetObject("picBulkSMS.BackgroundImage"), System.Drawing.Image)
        Me.picBulkSMS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picBulkSMS.Location = New System.Drawing.Point(1132, 16)
        Me.picBulkSMS.Margin = New System.Windows.Forms.Padding(4)
        Me.picBulkSMS.Name = "picBulkSMS"
        Me.picBulkSMS.Size = New System.Drawing.Size(58, 36)
        Me.picBulkSMS.TabIndex = 55
        Me.picBulkSMS.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picBulkSMS, "Click here for detail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SMS solution for single and bulk SMS.")
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(224, 20)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(67, 32)
        Me.Label48.TabIndex = 309
        Me.Label48.Text = "TaxPro e-TDS"
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(1196, 18)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(89, 37)
        Me.Label53.TabIndex = 314
        Me.Label53.Text = "Messaging.Digital"
        '
        'picPayRoll
        '
        Me.picPayRoll.BackColor = System.Drawing.Color.Transparent
        Me.picPayRoll.BackgroundImage = CType(resources.GetObject("picPayRoll.BackgroundImage"), System.Drawing.Image)
        Me.picPayRoll.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPayRoll.Location = New System.Drawing.Point(783, 17)
        Me.picPayRoll.Margin = New System.Windows.Forms.Padding(4)
        Me.picPayRoll.Name = "picPayRoll"
        Me.picPayRoll.Size = New System.Drawing.Size(45, 31)
        Me.picPayRoll.TabIndex = 55
        Me.picPayRoll.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPayRoll, "Click here for detail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Salary and attendance processing software.")
        '
        'picNotifier
        '
        Me.picNotifier.BackColor = System.Drawing.Color.Transparent
        Me.picNotifier.BackgroundImage = CType(resources.GetObject("picNotifier.BackgroundImage"), System.Drawing.Image)
        Me.picNotifier.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picNotifier.Location = New System.Drawing.Point(936, 17)
        Me.picNotifier.Margin = New System.Windows.Forms.Padding(4)
        Me.picNotifier.Name = "picNotifier"
        Me.picNotifier.Size = New System.Drawing.Size(45, 31)
        Me.picNotifier.TabIndex = 55
        Me.picNotifier.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picNotifier, "Click here for detail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tools to check your TDS text and fvu before sub" &
        "mitting to check any default like short payment, late payment, short deduction..e" &
        "tc.")
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(839, 17)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(83, 37)
        Me.Label49.TabIndex = 310
        Me.Label49.Text = "TaxPro Payroll"
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(547, 20)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(69, 37)
        Me.Label52.TabIndex = 313
        Me.Label52.Text = "TaxPro GST"
        '
        'picXBRL
        '
        Me.picXBRL.BackColor = System.Drawing.Color.Transparent
        Me.picXBRL.BackgroundImage = CType(resources.GetObject("picXBRL.BackgroundImage"), System.Drawing.Image)
        Me.picXBRL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picXBRL.Location = New System.Drawing.Point(635, 18)
        Me.picXBRL.Margin = New System.Windows.Forms.Padding(4)
        Me.picXBRL.Name = "picXBRL"
        Me.picXBRL.Size = New System.Drawing.Size(45, 31)
        Me.picXBRL.TabIndex = 55
        Me.picXBRL.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picXBRL, "Click here for detail")
        '
        'picGST
        '
        Me.picGST.BackColor = System.Drawing.Color.Transparent
        Me.picGST.BackgroundImage = CType(resources.GetObject("picGST.BackgroundImage"), System.Drawing.Image)
        Me.picGST.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picGST.Location = New System.Drawing.Point(490, 18)
        Me.picGST.Margin = New System.Windows.Forms.Padding(4)
        Me.picGST.Name = "picGST"
        Me.picGST.Size = New System.Drawing.Size(45, 31)
        Me.picGST.TabIndex = 55
        Me.picGST.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picGST, "Click here for detail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "GST Return Filing Software.")
        '
        'picSigner
        '
        Me.picSigner.BackColor = System.Drawing.Color.Transparent
        Me.picSigner.BackgroundImage = CType(resources.GetObject("picSigner.BackgroundImage"), System.Drawing.Image)
        Me.picSigner.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSigner.Location = New System.Drawing.Point(310, 18)
        Me.picSigner.Margin = New System.Windows.Forms.Padding(4)
        Me.picSigner.Name = "picSigner"
        Me.picSigner.Size = New System.Drawing.Size(45, 31)
        Me.picSigner.TabIndex = 55
        Me.picSigner.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSigner, "Click here for detail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Signer Digital : Bulk PDF Signing Software with " &
        "Signing from pfx, DSC Token.")
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(364, 20)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(108, 37)
        Me.Label51.TabIndex = 312
        Me.Label51.Text = "Signer.digital      (PDF)"
        '
        'pnlHighlight
        '
        Me.pnlHighlight.AutoScroll = True
        Me.pnlHighlight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHighlight.Controls.Add(Me.LinkLabel1)
        Me.pnlHighlight.Controls.Add(Me.picNewIT)
        Me.pnlHighlight.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlHighlight.Location = New System.Drawing.Point(1410, 683)
        Me.pnlHighlight.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlHighlight.Name = "pnlHighlight"
        Me.pnlHighlight.Size = New System.Drawing.Size(499, 281)
        Me.pnlHighlight.TabIndex = 98
        Me.pnlHighlight.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(10, -24)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(105, 18)
        Me.LinkLabel1.TabIndex = 119
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "UDIN Details"
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, "Click here for UDIN Details")
        '
        'picNewIT
        '
        Me.picNewIT.BackgroundImage = CType(resources.GetObject("picNewIT.BackgroundImage"), System.Drawing.Image)
        Me.picNewIT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picNewIT.Location = New System.Drawing.Point(356, 7)
        Me.picNewIT.Margin = New System.Windows.Forms.Padding(4)
        Me.picNewIT.Name = "picNewIT"
        Me.picNewIT.Size = New System.Drawing.Size(22, 20)
        Me.picNewIT.TabIndex = 1
        Me.picNewIT.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picNewIT, "Close Message")
        '
        'picSOI
        '
        Me.picSOI.BackgroundImage = My.Resources.Resources.Preview
        Me.picSOI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSOI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSOI.Location = New System.Drawing.Point(537, 635)
        Me.picSOI.Margin = New System.Windows.Forms.Padding(4)
        Me.picSOI.Name = "picSOI"
        Me.picSOI.Size = New System.Drawing.Size(52, 34)
        Me.picSOI.TabIndex = 97
        Me.picSOI.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSOI, "Statement of Income")
        '
        'grpSearch
        '
        Me.grpSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.grpSearch.Controls.Add(Me.lblPlus)
        Me.grpSearch.Controls.Add(Me.chkWealthTax)
        Me.grpSearch.Controls.Add(Me.chkAuditReport)
        Me.grpSearch.Controls.Add(Me.chkFinancial)
        Me.grpSearch.Controls.Add(Me.chkAgriculture)
        Me.grpSearch.Controls.Add(Me.chkSalary)
        Me.grpSearch.Controls.Add(Me.chkHP)
        Me.grpSearch.Controls.Add(Me.chkBP)
        Me.grpSearch.Controls.Add(Me.chkCG)
        Me.grpSearch.Controls.Add(Me.chkOS)
        Me.grpSearch.Controls.Add(Me.btnSearch)
        Me.grpSearch.Location = New System.Drawing.Point(530, 62)
        Me.grpSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.grpSearch.Name = "grpSearch"
        Me.grpSearch.Padding = New System.Windows.Forms.Padding(4)
        Me.grpSearch.Size = New System.Drawing.Size(63, 18)
        Me.grpSearch.TabIndex = 66
        Me.grpSearch.TabStop = False
        Me.grpSearch.Visible = False
        '
        'lblPlus
        '
        Me.lblPlus.AutoSize = True
        Me.lblPlus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlus.Location = New System.Drawing.Point(9, 16)
        Me.lblPlus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPlus.Name = "lblPlus"
        Me.lblPlus.Size = New System.Drawing.Size(20, 20)
        Me.lblPlus.TabIndex = 16
        Me.lblPlus.Text = "+"
        Me.ToolTip1.SetToolTip(Me.lblPlus, "Click here to show only selected Income head data")
        '
        'chkWealthTax
        '
        Me.chkWealthTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWealthTax.Location = New System.Drawing.Point(16, 428)
        Me.chkWealthTax.Margin = New System.Windows.Forms.Padding(4)
        Me.chkWealthTax.Name = "chkWealthTax"
        Me.chkWealthTax.Size = New System.Drawing.Size(24, 30)
        Me.chkWealthTax.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.chkWealthTax, "Search Assessees having Wealth Tax Return")
        Me.chkWealthTax.UseVisualStyleBackColor = True
        '
        'chkAuditReport
        '
        Me.chkAuditReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAuditReport.Location = New System.Drawing.Point(16, 379)
        Me.chkAuditReport.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAuditReport.Name = "chkAuditReport"
        Me.chkAuditReport.Size = New System.Drawing.Size(24, 30)
        Me.chkAuditReport.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.chkAuditReport, "Search Assessees having Audit Report")
        Me.chkAuditReport.UseVisualStyleBackColor = True
        '
        'chkFinancial
        '
        Me.chkFinancial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFinancial.Location = New System.Drawing.Point(16, 332)
        Me.chkFinancial.Margin = New System.Windows.Forms.Padding(4)
        Me.chkFinancial.Name = "chkFinancial"
        Me.chkFinancial.Size = New System.Drawing.Size(24, 30)
        Me.chkFinancial.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.chkFinancial, "Search Assessees having Balance Sheet and P&L")
        Me.chkFinancial.UseVisualStyleBackColor = True
        '
        'chkAgriculture
        '
        Me.chkAgriculture.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAgriculture.Location = New System.Drawing.Point(16, 284)
        Me.chkAgriculture.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAgriculture.Name = "chkAgriculture"
        Me.chkAgriculture.Size = New System.Drawing.Size(24, 30)
        Me.chkAgriculture.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.chkAgriculture, "Search Assessees having Income from Agriculture ")
        Me.chkAgriculture.UseVisualStyleBackColor = True
        '
        'chkSalary
        '
        Me.chkSalary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSalary.Location = New System.Drawing.Point(12, 39)
        Me.chkSalary.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSalary.Name = "chkSalary"
        Me.chkSalary.Size = New System.Drawing.Size(24, 30)
        Me.chkSalary.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.chkSalary, "Search Assessees having Income from Salaries")
        Me.chkSalary.UseVisualStyleBackColor = True
        '
        'chkHP
        '
        Me.chkHP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHP.Location = New System.Drawing.Point(12, 86)
        Me.chkHP.Margin = New System.Windows.Forms.Padding(4)
        Me.chkHP.Name = "chkHP"
        Me.chkHP.Size = New System.Drawing.Size(24, 30)
        Me.chkHP.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.chkHP, "Search Assessees having Income from House Property")
        Me.chkHP.UseVisualStyleBackColor = True
        '
        'chkBP
        '
        Me.chkBP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBP.Location = New System.Drawing.Point(12, 134)
        Me.chkBP.Margin = New System.Windows.Forms.Padding(4)
        Me.chkBP.Name = "chkBP"
        Me.chkBP.Size = New System.Drawing.Size(24, 30)
        Me.chkBP.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.chkBP, "Search Assessees having Income from Business or Profession")
        Me.chkBP.UseVisualStyleBackColor = True
        '
        'chkCG
        '
        Me.chkCG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCG.Location = New System.Drawing.Point(12, 187)
        Me.chkCG.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCG.Name = "chkCG"
        Me.chkCG.Size = New System.Drawing.Size(24, 30)
        Me.chkCG.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.chkCG, "Search Assessees having Income from Capital Gain")
        Me.chkCG.UseVisualStyleBackColor = True
        '
        'chkOS
        '
        Me.chkOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOS.Location = New System.Drawing.Point(16, 236)
        Me.chkOS.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOS.Name = "chkOS"
        Me.chkOS.Size = New System.Drawing.Size(24, 30)
        Me.chkOS.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.chkOS, "Search Assessees having Income from Other Sources")
        Me.chkOS.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch.Location = New System.Drawing.Point(8, 463)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(28, 31)
        Me.btnSearch.TabIndex = 9
        Me.btnSearch.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnSearch, "Click here to search Assessee as per selected criteria")
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'picEmail
        '
        Me.picEmail.BackgroundImage = My.Resources.Resources.Mail
        Me.picEmail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picEmail.Location = New System.Drawing.Point(539, 727)
        Me.picEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.picEmail.Name = "picEmail"
        Me.picEmail.Size = New System.Drawing.Size(44, 34)
        Me.picEmail.TabIndex = 96
        Me.picEmail.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picEmail, "e-Mail Setting")
        '
        'pnlITR
        '
        Me.pnlITR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlITR.Controls.Add(Me.picITR)
        Me.pnlITR.Location = New System.Drawing.Point(537, 584)
        Me.pnlITR.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlITR.Name = "pnlITR"
        Me.pnlITR.Size = New System.Drawing.Size(52, 44)
        Me.pnlITR.TabIndex = 67
        '
        'picITR
        '
        Me.picITR.BackColor = System.Drawing.Color.Transparent
        Me.picITR.BackgroundImage = My.Resources.Resources._Return
        Me.picITR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picITR.Location = New System.Drawing.Point(7, 6)
        Me.picITR.Margin = New System.Windows.Forms.Padding(4)
        Me.picITR.Name = "picITR"
        Me.picITR.Size = New System.Drawing.Size(40, 34)
        Me.picITR.TabIndex = 55
        Me.picITR.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picITR, "Open ITR (ITR-1,2,3 etc.)")
        '
        'lblUpdateMsg
        '
        Me.lblUpdateMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdateMsg.ForeColor = System.Drawing.Color.Maroon
        Me.lblUpdateMsg.Location = New System.Drawing.Point(1417, 754)
        Me.lblUpdateMsg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUpdateMsg.Name = "lblUpdateMsg"
        Me.lblUpdateMsg.Size = New System.Drawing.Size(124, 33)
        Me.lblUpdateMsg.TabIndex = 0
        Me.lblUpdateMsg.Visible = False
        '
        'pnlPartII
        '
        Me.pnlPartII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPartII.Controls.Add(Me.txtRemark)
        Me.pnlPartII.Controls.Add(Me.grbReturnDetails)
        Me.pnlPartII.Controls.Add(Me.grbTax)
        Me.pnlPartII.Controls.Add(Me.grbBank)
        Me.pnlPartII.Controls.Add(Me.grbAuditReport)
        Me.pnlPartII.Controls.Add(Me.txtStickyNote)
        Me.pnlPartII.Controls.Add(Me.btn26AS)
        Me.pnlPartII.Controls.Add(Me.Label43)
        Me.pnlPartII.Controls.Add(Me.chkMMR)
        Me.pnlPartII.Controls.Add(Me.chk30)
        Me.pnlPartII.Controls.Add(Me.chkSlabRate)
        Me.pnlPartII.Controls.Add(Me.pnlDetails)
        Me.pnlPartII.Controls.Add(Me.btnCustom)
        Me.pnlPartII.Controls.Add(Me.grbIncome)
        Me.pnlPartII.Controls.Add(Me.btnView)
        Me.pnlPartII.Controls.Add(Me.grbMaster)
        Me.pnlPartII.Controls.Add(Me.btnViolet)
        Me.pnlPartII.Controls.Add(Me.btnUpdate)
        Me.pnlPartII.Controls.Add(Me.btnGreen)
        Me.pnlPartII.Controls.Add(Me.Label5)
        Me.pnlPartII.Controls.Add(Me.btnAddAssessee)
        Me.pnlPartII.Location = New System.Drawing.Point(597, 62)
        Me.pnlPartII.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlPartII.Name = "pnlPartII"
        Me.pnlPartII.Size = New System.Drawing.Size(805, 742)
        Me.pnlPartII.TabIndex = 50
        '
        'txtRemark
        '
        Me.txtRemark.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRemark.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemark.Location = New System.Drawing.Point(21, 662)
        Me.txtRemark.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRemark.Multiline = True
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemark.Size = New System.Drawing.Size(760, 69)
        Me.txtRemark.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtRemark, "Remark if any, for selected Assessment Year.")
        '
        'grbReturnDetails
        '
        Me.grbReturnDetails.BackColor = System.Drawing.Color.Transparent
        Me.grbReturnDetails.Controls.Add(Me.PicWealthTax)
        Me.grbReturnDetails.Controls.Add(Me.lblReturnInfo)
        Me.grbReturnDetails.Controls.Add(Me.lblIDS)
        Me.grbReturnDetails.Controls.Add(Me.lblIncomeTaxRules)
        Me.grbReturnDetails.Controls.Add(Me.lblIncomeTaxAct)
        Me.grbReturnDetails.Controls.Add(Me.PicAuditor)
        Me.grbReturnDetails.Controls.Add(Me.picReturnFileDetails)
        Me.grbReturnDetails.Controls.Add(Me.sprReturnDetails)
        Me.grbReturnDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbReturnDetails.Location = New System.Drawing.Point(500, 652)
        Me.grbReturnDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.grbReturnDetails.Name = "grbReturnDetails"
        Me.grbReturnDetails.Padding = New System.Windows.Forms.Padding(4)
        Me.grbReturnDetails.Size = New System.Drawing.Size(83, 66)
        Me.grbReturnDetails.TabIndex = 50
        Me.grbReturnDetails.TabStop = False
        Me.grbReturnDetails.Visible = False
        '
        'PicWealthTax
        '
        Me.PicWealthTax.BackgroundImage = My.Resources.Resources.Wealth_Tax
        Me.PicWealthTax.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicWealthTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicWealthTax.Location = New System.Drawing.Point(78, 247)
        Me.PicWealthTax.Margin = New System.Windows.Forms.Padding(4)
        Me.PicWealthTax.Name = "PicWealthTax"
        Me.PicWealthTax.Size = New System.Drawing.Size(31, 23)
        Me.PicWealthTax.TabIndex = 7
        Me.PicWealthTax.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicWealthTax, "Computation of Wealth Tax Liability")
        '
        'lblReturnInfo
        '
        Me.lblReturnInfo.AutoSize = True
        Me.lblReturnInfo.ForeColor = System.Drawing.Color.Maroon
        Me.lblReturnInfo.Location = New System.Drawing.Point(207, 84)
        Me.lblReturnInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblReturnInfo.Name = "lblReturnInfo"
        Me.lblReturnInfo.Size = New System.Drawing.Size(207, 17)
        Me.lblReturnInfo.TabIndex = 67
        Me.lblReturnInfo.Text = "Please wait Data Loading..."
        Me.lblReturnInfo.Visible = False
        '
        'lblIDS
        '
        Me.lblIDS.AutoSize = True
        Me.lblIDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDS.LinkColor = System.Drawing.Color.Blue
        Me.lblIDS.Location = New System.Drawing.Point(450, 252)
        Me.lblIDS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIDS.Name = "lblIDS"
        Me.lblIDS.Size = New System.Drawing.Size(101, 18)
        Me.lblIDS.TabIndex = 66
        Me.lblIDS.TabStop = True
        Me.lblIDS.Text = "Form1 (IDS)"
        Me.ToolTip1.SetToolTip(Me.lblIDS, "Declare your undisclosed income under Income Declaration Scheme, 2016")
        '
        'lblIncomeTaxRules
        '
        Me.lblIncomeTaxRules.AutoSize = True
        Me.lblIncomeTaxRules.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncomeTaxRules.LinkColor = System.Drawing.Color.Blue
        Me.lblIncomeTaxRules.Location = New System.Drawing.Point(136, 252)
        Me.lblIncomeTaxRules.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIncomeTaxRules.Name = "lblIncomeTaxRules"
        Me.lblIncomeTaxRules.Size = New System.Drawing.Size(107, 18)
        Me.lblIncomeTaxRules.TabIndex = 65
        Me.lblIncomeTaxRules.TabStop = True
        Me.lblIncomeTaxRules.Text = "Tax Calendar"
        Me.ToolTip1.SetToolTip(Me.lblIncomeTaxRules, "click here for Tax Calander")
        '
        'lblIncomeTaxAct
        '
        Me.lblIncomeTaxAct.AutoSize = True
        Me.lblIncomeTaxAct.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncomeTaxAct.Location = New System.Drawing.Point(269, 252)
        Me.lblIncomeTaxAct.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIncomeTaxAct.Name = "lblIncomeTaxAct"
        Me.lblIncomeTaxAct.Size = New System.Drawing.Size(133, 18)
        Me.lblIncomeTaxAct.TabIndex = 64
        Me.lblIncomeTaxAct.TabStop = True
        Me.lblIncomeTaxAct.Text = "Income Tax Acts"
        '
        'PicAuditor
        '
        Me.PicAuditor.BackgroundImage = My.Resources.Resources.CA
        Me.PicAuditor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicAuditor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicAuditor.Location = New System.Drawing.Point(44, 247)
        Me.PicAuditor.Margin = New System.Windows.Forms.Padding(4)
        Me.PicAuditor.Name = "PicAuditor"
        Me.PicAuditor.Size = New System.Drawing.Size(31, 23)
        Me.PicAuditor.TabIndex = 56
        Me.PicAuditor.TabStop = False
    End Sub

End Class
