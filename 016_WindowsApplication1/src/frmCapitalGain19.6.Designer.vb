Partial Class frmCapitalGain19
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapitalGain19))
        Me.btnTaxDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnTaxDetails, True)
        Me.btnTaxDetails.Name = "btnTaxDetails"
        Me.btnTaxDetails.Size = New System.Drawing.Size(55, 30)
        Me.btnTaxDetails.TabIndex = 28
        Me.btnTaxDetails.Text = "F12"
        Me.btnTaxDetails.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnTaxDetails, "")
        '
        'btnDeduction
        '
        Me.btnDeduction.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnDeduction, "")
        Me.btnDeduction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeduction.Location = New System.Drawing.Point(897, 18)
        Me.btnDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnDeduction, True)
        Me.btnDeduction.Name = "btnDeduction"
        Me.btnDeduction.Size = New System.Drawing.Size(53, 27)
        Me.btnDeduction.TabIndex = 27
        Me.btnDeduction.Text = "F11"
        Me.btnDeduction.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnDeduction, "")
        '
        'btnOS
        '
        Me.btnOS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnOS, "")
        Me.btnOS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOS.Location = New System.Drawing.Point(716, 18)
        Me.btnOS.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnOS, True)
        Me.btnOS.Name = "btnOS"
        Me.btnOS.Size = New System.Drawing.Size(47, 27)
        Me.btnOS.TabIndex = 26
        Me.btnOS.Text = "F10"
        Me.btnOS.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnOS, "")
        '
        'btnCGOthers
        '
        Me.btnCGOthers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnCGOthers, "")
        Me.btnCGOthers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCGOthers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCGOthers.Location = New System.Drawing.Point(717, 10)
        Me.btnCGOthers.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnCGOthers, True)
        Me.btnCGOthers.Name = "btnCGOthers"
        Me.btnCGOthers.Size = New System.Drawing.Size(172, 31)
        Me.btnCGOthers.TabIndex = 47
        Me.btnCGOthers.Text = "&Intra Head Setoff"
        Me.btnCGOthers.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnCGOthers, "")
        '
        'TStButom
        '
        Me.TStButom.AutoSize = False
        Me.TStButom.BackColor = System.Drawing.Color.Transparent
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.TStButom, "")
        Me.TStButom.Dock = System.Windows.Forms.DockStyle.None
        Me.TStButom.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TStButom.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TStButom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsbTDS, Me.TsbComputation, Me.TsbReturn, Me.TsbBack, Me.TsbNext, Me.TsbHome})
        Me.TStButom.Location = New System.Drawing.Point(967, 5)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.TStButom, True)
        Me.TStButom.Name = "TStButom"
        Me.TStButom.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TStButom.Size = New System.Drawing.Size(320, 43)
        Me.TStButom.TabIndex = 46
        Me.TStButom.Text = "ToolStrip1"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.TStButom, "")
        '
        'TsbTDS
        '
        Me.TsbTDS.AutoSize = False
        Me.TsbTDS.BackgroundImage = CType(resources.GetObject("TsbTDS.BackgroundImage"), System.Drawing.Image)
        Me.TsbTDS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbTDS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbTDS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbTDS.Name = "TsbTDS"
        Me.TsbTDS.Size = New System.Drawing.Size(37, 32)
        Me.TsbTDS.Text = "&Print"
        Me.TsbTDS.ToolTipText = "TDS/TCS Details"
        '
        'TsbComputation
        '
        Me.TsbComputation.AutoSize = False
        Me.TsbComputation.BackgroundImage = CType(resources.GetObject("TsbComputation.BackgroundImage"), System.Drawing.Image)
        Me.TsbComputation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbComputation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbComputation.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbComputation.Name = "TsbComputation"
        Me.TsbComputation.Size = New System.Drawing.Size(37, 32)
        Me.TsbComputation.Text = "&Computation"
        Me.TsbComputation.ToolTipText = "Statement of Income"
        '
        'TsbReturn
        '
        Me.TsbReturn.AutoSize = False
        Me.TsbReturn.BackgroundImage = CType(resources.GetObject("TsbReturn.BackgroundImage"), System.Drawing.Image)
        Me.TsbReturn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbReturn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbReturn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbReturn.Name = "TsbReturn"
        Me.TsbReturn.Size = New System.Drawing.Size(37, 32)
        Me.TsbReturn.Text = "&Return"
        Me.TsbReturn.ToolTipText = "ITR- Return"
        '
        'TsbBack
        '
        Me.TsbBack.AutoSize = False
        Me.TsbBack.BackgroundImage = CType(resources.GetObject("TsbBack.BackgroundImage"), System.Drawing.Image)
        Me.TsbBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbBack.Name = "TsbBack"
        Me.TsbBack.Size = New System.Drawing.Size(37, 32)
        Me.TsbBack.ToolTipText = "Back - Income Head Selected  (Alt + <--)"
        '
        'TsbNext
        '
        Me.TsbNext.AutoSize = False
        Me.TsbNext.BackgroundImage = CType(resources.GetObject("TsbNext.BackgroundImage"), System.Drawing.Image)
        Me.TsbNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbNext.Name = "TsbNext"
        Me.TsbNext.Size = New System.Drawing.Size(37, 32)
        Me.TsbNext.Text = "&Next"
        Me.TsbNext.ToolTipText = "Next- Income Head Selected Or Deductions Details  (Alt + -->)"
        '
        'TsbHome
        '
        Me.TsbHome.AutoSize = False
        Me.TsbHome.BackgroundImage = CType(resources.GetObject("TsbHome.BackgroundImage"), System.Drawing.Image)
        Me.TsbHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbHome.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbHome.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbHome.Name = "TsbHome"
        Me.TsbHome.Size = New System.Drawing.Size(37, 32)
        Me.TsbHome.ToolTipText = "Home (F5)"
        '
        'btnDeemedCapital
        '
        Me.btnDeemedCapital.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnDeemedCapital, "")
        Me.btnDeemedCapital.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeemedCapital.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeemedCapital.Location = New System.Drawing.Point(521, 10)
        Me.btnDeemedCapital.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnDeemedCapital, True)
        Me.btnDeemedCapital.Name = "btnDeemedCapital"
        Me.btnDeemedCapital.Size = New System.Drawing.Size(191, 31)
        Me.btnDeemedCapital.TabIndex = 45
        Me.btnDeemedCapital.Text = "&Deemed Capital Gain"
        Me.btnDeemedCapital.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnDeemedCapital, "")
        '
        'txtSTCGTotal
        '
        Me.txtSTCGTotal.BackColor = System.Drawing.Color.White
        Me.txtSTCGTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtSTCGTotal, "TextChanged")
        Me.txtSTCGTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSTCGTotal.Location = New System.Drawing.Point(327, 14)
        Me.txtSTCGTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtSTCGTotal, True)
        Me.txtSTCGTotal.Name = "txtSTCGTotal"
        Me.txtSTCGTotal.ReadOnly = True
        Me.txtSTCGTotal.Size = New System.Drawing.Size(123, 23)
        Me.txtSTCGTotal.TabIndex = 34
        Me.txtSTCGTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtSTCGTotal, "Text")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label3, "")
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(267, 16)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label3, True)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 18)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "STCG"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label3, "")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label2, "")
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(73, 16)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label2, True)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 18)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "LTCG"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label2, "")
        '
        'txtLTCGTotal
        '
        Me.txtLTCGTotal.BackColor = System.Drawing.Color.White
        Me.txtLTCGTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtLTCGTotal, "TextChanged")
        Me.txtLTCGTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLTCGTotal.Location = New System.Drawing.Point(133, 14)
        Me.txtLTCGTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtLTCGTotal, True)
        Me.txtLTCGTotal.Name = "txtLTCGTotal"
        Me.txtLTCGTotal.ReadOnly = True
        Me.txtLTCGTotal.Size = New System.Drawing.Size(127, 23)
        Me.txtLTCGTotal.TabIndex = 29
        Me.txtLTCGTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtLTCGTotal, "Text")
        '
        'PicReferesh
        '
        Me.PicReferesh.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.refresh
        Me.PicReferesh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicReferesh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.PicReferesh, "")
        Me.PicReferesh.Location = New System.Drawing.Point(455, 14)
        Me.PicReferesh.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.PicReferesh, True)
        Me.PicReferesh.Name = "PicReferesh"
        Me.PicReferesh.Size = New System.Drawing.Size(34, 24)
        Me.PicReferesh.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicReferesh.TabIndex = 295
        Me.PicReferesh.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicReferesh, "Refresh Total")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.PicReferesh, "")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label1, "")
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(11, 5)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label1, True)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(187, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Capital Gain Worksheet"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label1, "")
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'frmCapitalGain19
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1907, 949)
        Me.Controls.Add(Me.pnlmain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmCapitalGain19"
        Me.Text = "TaxPro - Capital Gain"
        Me.pnlmain.ResumeLayout(False)
        Me.pnlmain.PerformLayout()
        Me.grbDeemedCapital.ResumeLayout(False)
        Me.grbDeemedCapital.PerformLayout()
        CType(Me.sprDeemedCapitalGain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsAddDel.ResumeLayout(False)
        CType(Me.sprDeemedCapitalGain_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbInvestment.ResumeLayout(False)
        Me.grbInvestment.PerformLayout()
        CType(Me.sprInvestment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprInvestment_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbDTAA.ResumeLayout(False)
        Me.grbDTAA.PerformLayout()
        CType(Me.sprDTAA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDTAA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbCGBuyer.ResumeLayout(False)
        CType(Me.sprBuyer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBuyer_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCapitalGain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCapitalGain_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCapitalGainBreakUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCapitalGainBreakUp_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExportExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbNonResident.ResumeLayout(False)
        CType(Me.sprExchangeRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprExchangeRate_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbImprovement.ResumeLayout(False)
        Me.grbImprovement.PerformLayout()
        CType(Me.sprImprovement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprImprovement_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbInvestmentDetails.ResumeLayout(False)
        Me.grbInvestmentDetails.PerformLayout()
        CType(Me.sprInvestmentDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprInvestmentDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPreviousData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprExcel_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbOthers.ResumeLayout(False)
        CType(Me.sprCGSetOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCGSetOff_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbCrtl.ResumeLayout(False)
        Me.grbCrtl.PerformLayout()
        Me.TStButom.ResumeLayout(False)
        Me.TStButom.PerformLayout()
        CType(Me.PicReferesh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
