Partial Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssesseeIndex))
        Me.tslDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslDate.Name = "tslDate"
        Me.tslDate.Size = New System.Drawing.Size(79, 22)
        Me.tslDate.Text = "12/11/2013"
        'open
        Me.open.Interval = 10
        'cmsHide
        Me.cmsHide.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsHide.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHideAssessee, Me.mnuUnhideAssessee, Me.ClearLockAssesseeLogToolStripMenuItem, Me.mnuShowAssesseeLog, Me.mnuAddAssesseeeTDS, Me.mnuAddAllinTDS, Me.mnuSmstoSelectedAssessee, Me.mnuSendSMSToAllInList, Me.mnuMarkCalling, Me.mnuMarkSMS, Me.mnuUnmarkAllAssessee, Me.mnuReturnInfoFill, Me.mnuAllAssesseeReturnDetails, Me.mnuFilteredAssesseeList, Me.mnuUpdateReturnStatus, Me.mnuXML, Me.DeleteAssesseeToolStripMenuItem, Me.mnu80DList, Me.mnuSOI, Me.mnuAadhaarLinkedStatus, Me.mnuChallanSoftware, Me.mnuForm16, Me.mnuRemoveDuplicateReturn, Me.mnuOnlineStatusUpdatedDate, Me.mnuPaymentDetails})
        Me.cmsHide.Name = "cmsHide"
        Me.cmsHide.Size = New System.Drawing.Size(419, 604)
        'mnuHideAssessee
        Me.mnuHideAssessee.Name = "mnuHideAssessee"
        Me.mnuHideAssessee.Size = New System.Drawing.Size(418, 24)
        Me.mnuHideAssessee.Text = "Hide Assessee"
        'mnuUnhideAssessee
        Me.mnuUnhideAssessee.Name = "mnuUnhideAssessee"
        Me.mnuUnhideAssessee.Size = New System.Drawing.Size(418, 24)
        Me.mnuUnhideAssessee.Text = "Unhide Assessee"
        'ClearLockAssesseeLogToolStripMenuItem
        Me.ClearLockAssesseeLogToolStripMenuItem.Name = "ClearLockAssesseeLogToolStripMenuItem"
        Me.ClearLockAssesseeLogToolStripMenuItem.Size = New System.Drawing.Size(418, 24)
        Me.ClearLockAssesseeLogToolStripMenuItem.Text = "Clear Lock Assessee Log"
        'mnuShowAssesseeLog
        Me.mnuShowAssesseeLog.Name = "mnuShowAssesseeLog"
        Me.mnuShowAssesseeLog.Size = New System.Drawing.Size(418, 24)
        Me.mnuShowAssesseeLog.Text = "Show Assessee Log"
        'mnuAddAssesseeeTDS
        Me.mnuAddAssesseeeTDS.Name = "mnuAddAssesseeeTDS"
        Me.mnuAddAssesseeeTDS.Size = New System.Drawing.Size(418, 24)
        Me.mnuAddAssesseeeTDS.Text = "Add Selected Assessee in e-TDS S/w"
        'mnuAddAllinTDS
        Me.mnuAddAllinTDS.Name = "mnuAddAllinTDS"
        Me.mnuAddAllinTDS.Size = New System.Drawing.Size(418, 24)
        Me.mnuAddAllinTDS.Text = "Add All Assessee in e-TDS S/w"
        'mnuSmstoSelectedAssessee
        Me.mnuSmstoSelectedAssessee.Name = "mnuSmstoSelectedAssessee"
        Me.mnuSmstoSelectedAssessee.Size = New System.Drawing.Size(418, 24)
        Me.mnuSmstoSelectedAssessee.Text = "Send SMS to Selected Assessee"
        'mnuSendSMSToAllInList
        Me.mnuSendSMSToAllInList.Name = "mnuSendSMSToAllInList"
        Me.mnuSendSMSToAllInList.Size = New System.Drawing.Size(418, 24)
        Me.mnuSendSMSToAllInList.Text = "Send SMS to All Assessee in list"
        'mnuMarkCalling
        Me.mnuMarkCalling.Name = "mnuMarkCalling"
        Me.mnuMarkCalling.Size = New System.Drawing.Size(418, 24)
        Me.mnuMarkCalling.Text = "Mark / UnMark Assessee for Calling"
        'mnuMarkSMS
        Me.mnuMarkSMS.Name = "mnuMarkSMS"
        Me.mnuMarkSMS.Size = New System.Drawing.Size(418, 24)
        Me.mnuMarkSMS.Text = "Mark / UnMark Assessee for SMS "
        'mnuUnmarkAllAssessee
        Me.mnuUnmarkAllAssessee.Name = "mnuUnmarkAllAssessee"
        Me.mnuUnmarkAllAssessee.Size = New System.Drawing.Size(418, 24)
        Me.mnuUnmarkAllAssessee.Text = "Unmark All Assessee (Calling/SMS)"
        'mnuReturnInfoFill
        Me.mnuReturnInfoFill.Name = "mnuReturnInfoFill"
        Me.mnuReturnInfoFill.Size = New System.Drawing.Size(418, 24)
        Me.mnuReturnInfoFill.Text = "Set Return Status 'e-Filed' if Return details available"
        'mnuAllAssesseeReturnDetails
        Me.mnuAllAssesseeReturnDetails.Name = "mnuAllAssesseeReturnDetails"
        Me.mnuAllAssesseeReturnDetails.Size = New System.Drawing.Size(418, 24)
        Me.mnuAllAssesseeReturnDetails.Text = "Update Return Details for All Assessee (from DIT)"
        'mnuFilteredAssesseeList
        Me.mnuFilteredAssesseeList.Name = "mnuFilteredAssesseeList"
        Me.mnuFilteredAssesseeList.Size = New System.Drawing.Size(418, 24)
        Me.mnuFilteredAssesseeList.Text = "Update Return Details of Filtered list (from DIT)"
        'mnuUpdateReturnStatus
        Me.mnuUpdateReturnStatus.Name = "mnuUpdateReturnStatus"
        Me.mnuUpdateReturnStatus.Size = New System.Drawing.Size(418, 24)
        Me.mnuUpdateReturnStatus.Text = "Update Return Status of All Assessee (if Ack)"
        'mnuXML
        Me.mnuXML.Name = "mnuXML"
        Me.mnuXML.Size = New System.Drawing.Size(418, 24)
        Me.mnuXML.Text = "Get XML for All Assessee (from DIT)"
        'DeleteAssesseeToolStripMenuItem
        Me.DeleteAssesseeToolStripMenuItem.Name = "DeleteAssesseeToolStripMenuItem"
        Me.DeleteAssesseeToolStripMenuItem.Size = New System.Drawing.Size(418, 24)
        Me.DeleteAssesseeToolStripMenuItem.Text = "Delete All Assessee for Selected Group"
        Me.DeleteAssesseeToolStripMenuItem.Visible = False
        'mnu80DList
        Me.mnu80DList.Name = "mnu80DList"
        Me.mnu80DList.Size = New System.Drawing.Size(418, 24)
        Me.mnu80DList.Text = "List of Assessee to entered Ded u/s 80D"
        Me.mnu80DList.Visible = False
        'mnuSOI
        Me.mnuSOI.Name = "mnuSOI"
        Me.mnuSOI.Size = New System.Drawing.Size(418, 24)
        Me.mnuSOI.Text = "Get Statement of Income of all Assessee in List"
        'mnuAadhaarLinkedStatus
        Me.mnuAadhaarLinkedStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuAadhaarLinkedStatus.Name = "mnuAadhaarLinkedStatus"
        Me.mnuAadhaarLinkedStatus.Size = New System.Drawing.Size(418, 24)
        Me.mnuAadhaarLinkedStatus.Text = "Update Aadhaar Linked Status"
        'mnuChallanSoftware
        Me.mnuChallanSoftware.Name = "mnuChallanSoftware"
        Me.mnuChallanSoftware.Size = New System.Drawing.Size(418, 24)
        Me.mnuChallanSoftware.Text = "Delete Duplicate Assessee In TDS."
        Me.mnuChallanSoftware.Visible = False
        'mnuForm16
        Me.mnuForm16.Name = "mnuForm16"
        Me.mnuForm16.Size = New System.Drawing.Size(418, 24)
        Me.mnuForm16.Text = "Get Form 16 for all Assessee in List"
        'mnuRemoveDuplicateReturn
        Me.mnuRemoveDuplicateReturn.Name = "mnuRemoveDuplicateReturn"
        Me.mnuRemoveDuplicateReturn.Size = New System.Drawing.Size(418, 24)
        Me.mnuRemoveDuplicateReturn.Text = "Remove Duplicate Return File Details"
        'mnuOnlineStatusUpdatedDate
        Me.mnuOnlineStatusUpdatedDate.Name = "mnuOnlineStatusUpdatedDate"
        Me.mnuOnlineStatusUpdatedDate.Size = New System.Drawing.Size(418, 24)
        Me.mnuOnlineStatusUpdatedDate.Text = "Get Online Status updated Date"
        'mnuPaymentDetails
        Me.mnuPaymentDetails.Name = "mnuPaymentDetails"
        Me.mnuPaymentDetails.Size = New System.Drawing.Size(418, 24)
        Me.mnuPaymentDetails.Text = "Payment Details"
        'TimerHighlight
        Me.TimerHighlight.Enabled = True
        'fswtds
        Me.fswtds.EnableRaisingEvents = True
        Me.fswtds.SynchronizingObject = Me
        'fswAck
        Me.fswAck.EnableRaisingEvents = True
        Me.fswAck.SynchronizingObject = Me
        'bgWorkReturnFileDtls
        Me.bgWorkReturnFileDtls.WorkerSupportsCancellation = True
        'frmAssesseeIndex
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1752, 919)
        Me.Controls.Add(Me.pnlAssesseeList)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmAssesseeIndex"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT AY 2023 - Assessee Index"
        Me.pnlAssesseeList.ResumeLayout(False)
        Me.pnlAssesseeList.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.picNew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPartII.ResumeLayout(False)
        Me.pnlPartII.PerformLayout()
        Me.grbTax.ResumeLayout(False)
        CType(Me.sprTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTax_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbReturnDetails.ResumeLayout(False)
        Me.grbReturnDetails.PerformLayout()
        CType(Me.PicWealthTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicAuditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picReturnFileDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprReturnDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprReturnDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.PicAssesseeSerach, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.grbCrtl.ResumeLayout(False)
        Me.grbCrtl.PerformLayout()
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
        CType(Me.PictureBoxAISDelete, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.ResumeLayout(False)

    End Sub

End Class
