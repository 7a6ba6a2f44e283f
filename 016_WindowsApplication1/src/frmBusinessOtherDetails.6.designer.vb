Partial Class frmBusinessOtherDetails
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBusinessOtherDetails))
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(39, 156)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(781, 20)
        Me.Label13.TabIndex = 447
        Me.Label13.Text = "4. Whether a banking company as defined in clause (c) of section 5 of the Banking" & _
    " Regulation Act, 1949"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(39, 188)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(821, 20)
        Me.Label12.TabIndex = 446
        Me.Label12.Text = "5. Whether a scheduled Bank being a bank included in the Second Schedule to the R" & _
    "eserve Bank of India Act"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(39, 219)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(1028, 41)
        Me.Label11.TabIndex = 445
        Me.Label11.Text = "6. Whether a company registered with Insurance Regulatory and Developement Author" & _
    "ity (established under sub-section (1) of section 3 of the Insurance Regulatory " & _
    "and Developement Authority Act, 1999)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(39, 265)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(479, 20)
        Me.Label10.TabIndex = 444
        Me.Label10.Text = "7. Whether a company being a non-banking Financial Institution"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(39, 293)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(798, 20)
        Me.Label9.TabIndex = 443
        Me.Label9.Text = "8. Whether the Company is Unlisted  If yes, please ensure to fill up the Schedule" & _
    " SH-1 and Schedule AL-1"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(39, 63)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(452, 20)
        Me.Label7.TabIndex = 441
        Me.Label7.Text = "2. Whether a company owned by the Reserve Bank Of India"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(39, 96)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(979, 44)
        Me.Label6.TabIndex = 440
        Me.Label6.Text = "3. Whether a compnay in which not less than 40% of the shares are held (whether s" & _
    "ingly or taken together) by the Government or the Reserve Bank of India or a cor" & _
    "poration owned by the Bank"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(39, 26)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(655, 20)
        Me.Label5.TabIndex = 439
        Me.Label5.Text = "1. Whether a public sector company as defined in section 2(36A) of the Income-tax" & _
    " Act"
        '
        'mskDateOfFilingForm2
        '
        Me.mskDateOfFilingForm2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskDateOfFilingForm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDateOfFilingForm2.Location = New System.Drawing.Point(379, 832)
        Me.mskDateOfFilingForm2.Margin = New System.Windows.Forms.Padding(4)
        Me.mskDateOfFilingForm2.Mask = "00/00/0000"
        Me.mskDateOfFilingForm2.Name = "mskDateOfFilingForm2"
        Me.mskDateOfFilingForm2.Size = New System.Drawing.Size(157, 23)
        Me.mskDateOfFilingForm2.TabIndex = 438
        Me.mskDateOfFilingForm2.ValidatingType = GetType(Date)
        '
        'cboForm2AccordPara5DPIITFlag
        '
        Me.cboForm2AccordPara5DPIITFlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboForm2AccordPara5DPIITFlag.FormattingEnabled = True
        Me.cboForm2AccordPara5DPIITFlag.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboForm2AccordPara5DPIITFlag.Location = New System.Drawing.Point(1143, 799)
        Me.cboForm2AccordPara5DPIITFlag.Margin = New System.Windows.Forms.Padding(4)
        Me.cboForm2AccordPara5DPIITFlag.Name = "cboForm2AccordPara5DPIITFlag"
        Me.cboForm2AccordPara5DPIITFlag.Size = New System.Drawing.Size(63, 25)
        Me.cboForm2AccordPara5DPIITFlag.TabIndex = 437
        '
        'txtCertificationNumber
        '
        Me.txtCertificationNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCertificationNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCertificationNumber.Location = New System.Drawing.Point(1003, 763)
        Me.txtCertificationNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCertificationNumber.Name = "txtCertificationNumber"
        Me.txtCertificationNumber.Size = New System.Drawing.Size(201, 24)
        Me.txtCertificationNumber.TabIndex = 436
        '
        'cboInterMinisterialCertFlag
        '
        Me.cboInterMinisterialCertFlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboInterMinisterialCertFlag.FormattingEnabled = True
        Me.cboInterMinisterialCertFlag.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboInterMinisterialCertFlag.Location = New System.Drawing.Point(656, 764)
        Me.cboInterMinisterialCertFlag.Margin = New System.Windows.Forms.Padding(4)
        Me.cboInterMinisterialCertFlag.Name = "cboInterMinisterialCertFlag"
        Me.cboInterMinisterialCertFlag.Size = New System.Drawing.Size(76, 25)
        Me.cboInterMinisterialCertFlag.TabIndex = 435
        '
        'Label261
        '
        Me.Label261.AutoSize = True
        Me.Label261.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label261.Location = New System.Drawing.Point(743, 766)
        Me.Label261.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New System.Drawing.Size(239, 20)
        Me.Label261.TabIndex = 434
        Me.Label261.Text = "If yes then certification number"
        '
        'Label260
        '
        Me.Label260.AutoSize = True
        Me.Label260.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label260.Location = New System.Drawing.Point(39, 802)
        Me.Label260.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New System.Drawing.Size(1051, 20)
        Me.Label260.TabIndex = 433
        Me.Label260.Text = "19. Whether declaration in Form-2 in accordance with para 5 of DPIIT notification" & _
    " dated 19/02/2019 has been filed before filing of the return?"
        '
        'Label259
        '
        Me.Label259.AutoSize = True
        Me.Label259.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label259.Location = New System.Drawing.Point(77, 832)
        Me.Label259.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label259.Name = "Label259"
        Me.Label259.Size = New System.Drawing.Size(267, 20)
        Me.Label259.TabIndex = 432
        Me.Label259.Text = "If yes, provide date of filing Form-2"
        '
        'Label258
        '
        Me.Label258.AutoSize = True
        Me.Label258.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label258.Location = New System.Drawing.Point(39, 766)
        Me.Label258.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label258.Name = "Label258"
        Me.Label258.Size = New System.Drawing.Size(597, 20)
        Me.Label258.TabIndex = 431
        Me.Label258.Text = "18. Whether certificate from inter-ministerial board for certification is receive" & _
    "d?"
        '
        'txtRecgnNumAllottedByDPIIT
        '
        Me.txtRecgnNumAllottedByDPIIT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRecgnNumAllottedByDPIIT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecgnNumAllottedByDPIIT.Location = New System.Drawing.Point(676, 718)
        Me.txtRecgnNumAllottedByDPIIT.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRecgnNumAllottedByDPIIT.Name = "txtRecgnNumAllottedByDPIIT"
        Me.txtRecgnNumAllottedByDPIIT.Size = New System.Drawing.Size(527, 24)
        Me.txtRecgnNumAllottedByDPIIT.TabIndex = 429
        '
        'Label256
        '
        Me.Label256.AutoSize = True
        Me.Label256.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label256.Location = New System.Drawing.Point(101, 720)
        Me.Label256.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label256.Name = "Label256"
        Me.Label256.Size = New System.Drawing.Size(537, 20)
        Me.Label256.TabIndex = 428
        Me.Label256.Text = " If yes, please provide start up recognition number allotted by the DPIIT"
        '
        'cboStartUpDPIITFlag
        '
        Me.cboStartUpDPIITFlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStartUpDPIITFlag.FormattingEnabled = True
        Me.cboStartUpDPIITFlag.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboStartUpDPIITFlag.Location = New System.Drawing.Point(468, 687)
        Me.cboStartUpDPIITFlag.Margin = New System.Windows.Forms.Padding(4)
        Me.cboStartUpDPIITFlag.Name = "cboStartUpDPIITFlag"
        Me.cboStartUpDPIITFlag.Size = New System.Drawing.Size(76, 25)
        Me.cboStartUpDPIITFlag.TabIndex = 427
        '
        'Label255
        '
        Me.Label255.AutoSize = True
        Me.Label255.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label255.Location = New System.Drawing.Point(39, 688)
        Me.Label255.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label255.Name = "Label255"
        Me.Label255.Size = New System.Drawing.Size(400, 20)
        Me.Label255.TabIndex = 426
        Me.Label255.Text = "17. Whether you are recognized as start up by DPIIT"
        '
        'cboSec581AFlag
        '
        Me.cboSec581AFlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSec581AFlag.FormattingEnabled = True
        Me.cboSec581AFlag.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboSec581AFlag.Location = New System.Drawing.Point(1127, 660)
        Me.cboSec581AFlag.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSec581AFlag.Name = "cboSec581AFlag"
        Me.cboSec581AFlag.Size = New System.Drawing.Size(76, 25)
        Me.cboSec581AFlag.TabIndex = 425
        '
        'Label203
        '
        Me.Label203.AutoSize = True
        Me.Label203.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label203.Location = New System.Drawing.Point(39, 660)
        Me.Label203.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(742, 20)
        Me.Label203.TabIndex = 424
        Me.Label203.Text = "16. Whether the company is a producer company as defined in Sec.581A of Companies" & _
    " Act, 1956?"
        '
        'cboIAS
        '
        Me.cboIAS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIAS.FormattingEnabled = True
        Me.cboIAS.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIAS.Location = New System.Drawing.Point(1127, 570)
        Me.cboIAS.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIAS.Name = "cboIAS"
        Me.cboIAS.Size = New System.Drawing.Size(76, 25)
        Me.cboIAS.TabIndex = 423
        '
        'Label383
        '
        Me.Label383.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label383.Location = New System.Drawing.Point(39, 570)
        Me.Label383.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label383.Name = "Label383"
        Me.Label383.Size = New System.Drawing.Size(979, 50)
        Me.Label383.TabIndex = 422
        Me.Label383.Text = "14. Whether the financial statements of the company are drawn up in compliance to" & _
    " the Indian Accounting Standards specified in Annexure to the companies (Indian " & _
    "Accounting Standards) Rules, 2015*"
        '
        'cboIsIfsc
        '
        Me.cboIsIfsc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIsIfsc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIsIfsc.FormattingEnabled = True
        Me.cboIsIfsc.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIsIfsc.Location = New System.Drawing.Point(1133, 620)
        Me.cboIsIfsc.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIsIfsc.Name = "cboIsIfsc"
        Me.cboIsIfsc.Size = New System.Drawing.Size(69, 25)
        Me.cboIsIfsc.TabIndex = 421
        '
        'cboRegistratedLaw
        '
        Me.cboRegistratedLaw.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRegistratedLaw.FormattingEnabled = True
        Me.cboRegistratedLaw.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboRegistratedLaw.Location = New System.Drawing.Point(1127, 528)
        Me.cboRegistratedLaw.Margin = New System.Windows.Forms.Padding(4)
        Me.cboRegistratedLaw.Name = "cboRegistratedLaw"
        Me.cboRegistratedLaw.Size = New System.Drawing.Size(76, 25)
        Me.cboRegistratedLaw.TabIndex = 420
        '
        'cbo90A1
        '
        Me.cbo90A1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo90A1.FormattingEnabled = True
        Me.cbo90A1.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbo90A1.Location = New System.Drawing.Point(1127, 479)
        Me.cbo90A1.Margin = New System.Windows.Forms.Padding(4)
        Me.cbo90A1.Name = "cbo90A1"
        Me.cbo90A1.Size = New System.Drawing.Size(76, 25)
        Me.cbo90A1.TabIndex = 419
        '
        'Label371
        '
        Me.Label371.AutoSize = True
        Me.Label371.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label371.Location = New System.Drawing.Point(39, 622)
        Me.Label371.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label371.Name = "Label371"
        Me.Label371.Size = New System.Drawing.Size(1040, 20)
        Me.Label371.TabIndex = 418
        Me.Label371.Text = "15. Whether assessee is located in an International Financial Services Centre and" & _
    " derives income solely in convertible foreign exchange?  "
        '
        'Label370
        '
        Me.Label370.AutoSize = True
        Me.Label370.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label370.Location = New System.Drawing.Point(39, 534)
        Me.Label370.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label370.Name = "Label370"
        Me.Label370.Size = New System.Drawing.Size(891, 20)
        Me.Label370.TabIndex = 417
        Me.Label370.Text = "13. Whether assessee is required to seek registration under any law for the time " & _
    "being in force relating to companies? "
        '
        'Label367
        '
        Me.Label367.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label367.Location = New System.Drawing.Point(39, 479)
        Me.Label367.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label367.Name = "Label367"
        Me.Label367.Size = New System.Drawing.Size(1004, 48)
        Me.Label367.TabIndex = 416
        Me.Label367.Text = "12. Whether assessee is a resident of a country or specified territory with which" & _
    " India has an agreement referred to in sec 90 (1) or Central Government has adop" & _
    "ted any agreement under sec 90A(1)? "
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 300
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'frmBusinessOtherDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1505, 897)
        Me.Controls.Add(Me.pnlDetails)
        Me.Controls.Add(Me.pnlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmBusinessOtherDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Business Other Details"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.picFillfromAuditReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPrefil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TStButom.ResumeLayout(False)
        Me.TStButom.PerformLayout()
        Me.pnlDetails.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.pnlBusinessOI.ResumeLayout(False)
        CType(Me.sprBusinessOI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBusinessOI_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.pnlQuantitativeDetails.ResumeLayout(False)
        Me.pnlQuantitativeDetails.PerformLayout()
        CType(Me.sprFinishedManufacturing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprFinishedManufacturing_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRawManufacturing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRawManufacturing_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTrading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTrading_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.pnlAuditorDtails.ResumeLayout(False)
        Me.pnlAuditorDtails.PerformLayout()
        CType(Me.sprAuditReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAuditReport_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAuditSec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAuditSec_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAuditorDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAuditorDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.sprSubsidiary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSubsidiary_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHolding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHolding_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.pnlBusinessOrganisation.ResumeLayout(False)
        Me.pnlBusinessOrganisation.PerformLayout()
        CType(Me.sprResultingCpy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprResultingCpy_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDemergedCpy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDemergedCpy_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAmalgamatingDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAmalgamatingDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAmalgamatedCpy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAmalgamatedCpy_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.pnlKeyPersons.ResumeLayout(False)
        Me.pnlKeyPersons.PerformLayout()
        CType(Me.sprFrnCompUltimatePrntCompDtls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFrnCompUltimatePrntCompDtls_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFrnCompImmediatePrntCompDtls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFrnCompImmediatePrntCompDtls_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprOwnership, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprOwnership_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprKeyPersons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprKeyPersons_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.pnlShareholderInfo.ResumeLayout(False)
        CType(Me.sprShareholderInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprShareholderInfo_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.sprBBSPaymentDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBBSPaymentDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBBSDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBBSDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDDTDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDDTDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDDTPaymentDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDDTPaymentDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
