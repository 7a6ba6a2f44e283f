Partial Class frmUtilizationOfFund20
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund20))
        'txtTotRcptVoluntaryContr
        Me.txtTotRcptVoluntaryContr.Location = New System.Drawing.Point(896, 59)
        Me.txtTotRcptVoluntaryContr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotRcptVoluntaryContr.Name = "txtTotRcptVoluntaryContr"
        Me.txtTotRcptVoluntaryContr.Size = New System.Drawing.Size(159, 26)
        Me.txtTotRcptVoluntaryContr.TabIndex = 359
        Me.txtTotRcptVoluntaryContr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtAppIncTwrdsObjInstn
        Me.txtAppIncTwrdsObjInstn.Location = New System.Drawing.Point(896, 94)
        Me.txtAppIncTwrdsObjInstn.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAppIncTwrdsObjInstn.Name = "txtAppIncTwrdsObjInstn"
        Me.txtAppIncTwrdsObjInstn.Size = New System.Drawing.Size(159, 26)
        Me.txtAppIncTwrdsObjInstn.TabIndex = 358
        Me.txtAppIncTwrdsObjInstn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtAccmltnOfInc
        Me.txtAccmltnOfInc.Location = New System.Drawing.Point(896, 130)
        Me.txtAccmltnOfInc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccmltnOfInc.Name = "txtAccmltnOfInc"
        Me.txtAccmltnOfInc.Size = New System.Drawing.Size(159, 26)
        Me.txtAccmltnOfInc.TabIndex = 357
        Me.txtAccmltnOfInc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label722
        Me.Label722.AutoSize = True
        Me.Label722.Location = New System.Drawing.Point(80, 214)
        Me.Label722.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label722.Name = "Label722"
        Me.Label722.Size = New System.Drawing.Size(377, 20)
        Me.Label722.TabIndex = 356
        Me.Label722.Text = "Total receipts including any voluntary contribution"
        'Label721
        Me.Label721.AutoSize = True
        Me.Label721.Location = New System.Drawing.Point(84, 245)
        Me.Label721.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label721.Name = "Label721"
        Me.Label721.Size = New System.Drawing.Size(407, 20)
        Me.Label721.TabIndex = 355
        Me.Label721.Text = "Application of income towards object of the institution"
        'Label720
        Me.Label720.AutoSize = True
        Me.Label720.Location = New System.Drawing.Point(84, 281)
        Me.Label720.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label720.Name = "Label720"
        Me.Label720.Size = New System.Drawing.Size(188, 20)
        Me.Label720.TabIndex = 354
        Me.Label720.Text = "Accumulation of income"
        'Label719
        Me.Label719.AutoSize = True
        Me.Label719.Location = New System.Drawing.Point(80, 315)
        Me.Label719.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label719.Name = "Label719"
        Me.Label719.Size = New System.Drawing.Size(677, 20)
        Me.Label719.TabIndex = 353
        Me.Label719.Text = "Do you have any income which is taxable? If Yes Please provide details of taxable " &
    "income"
        'Label718
        Me.Label718.AutoSize = True
        Me.Label718.Location = New System.Drawing.Point(84, 346)
        Me.Label718.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label718.Name = "Label718"
        Me.Label718.Size = New System.Drawing.Size(417, 20)
        Me.Label718.TabIndex = 352
        Me.Label718.Text = "Income from House Property (Please fill Schedule HP)"
        'Label714
        Me.Label714.AutoSize = True
        Me.Label714.Location = New System.Drawing.Point(87, 407)
        Me.Label714.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label714.Name = "Label714"
        Me.Label714.Size = New System.Drawing.Size(398, 20)
        Me.Label714.TabIndex = 351
        Me.Label714.Text = "Income from Capital gains (Please fill Schedule CG)"
        'Label713
        Me.Label713.AutoSize = True
        Me.Label713.Location = New System.Drawing.Point(84, 375)
        Me.Label713.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label713.Name = "Label713"
        Me.Label713.Size = New System.Drawing.Size(474, 20)
        Me.Label713.TabIndex = 350
        Me.Label713.Text = "Income from Business or Profession (Please fill Schedule BP)"
        'Label712
        Me.Label712.AutoSize = True
        Me.Label712.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label712.ForeColor = System.Drawing.Color.Red
        Me.Label712.Location = New System.Drawing.Point(11, 180)
        Me.Label712.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label712.Name = "Label712"
        Me.Label712.Size = New System.Drawing.Size(947, 17)
        Me.Label712.TabIndex = 349
        Me.Label712.Text = "Schedule IE-2  Income and Expenditure statement (Applicable for assessees claimin" &
    "g exemption under sections 10(23A), 10(24) )"
        'Label90
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(84, 101)
        Me.Label90.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(407, 20)
        Me.Label90.TabIndex = 348
        Me.Label90.Text = "Application of income towards object of the institution"
        'Label92
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(87, 134)
        Me.Label92.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(188, 20)
        Me.Label92.TabIndex = 347
        Me.Label92.Text = "Accumulation of income"
        'Label672
        Me.Label672.AutoSize = True
        Me.Label672.Location = New System.Drawing.Point(84, 66)
        Me.Label672.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label672.Name = "Label672"
        Me.Label672.Size = New System.Drawing.Size(377, 20)
        Me.Label672.TabIndex = 346
        Me.Label672.Text = "Total receipts including any voluntary contribution"
        'Label671
        Me.Label671.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label671.ForeColor = System.Drawing.Color.Red
        Me.Label671.Location = New System.Drawing.Point(11, 12)
        Me.Label671.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label671.Name = "Label671"
        Me.Label671.Size = New System.Drawing.Size(1223, 39)
        Me.Label671.TabIndex = 345
        Me.Label671.Text = resources.GetString("Label671.Text")
        'TabPage4
        Me.TabPage4.Controls.Add(Me.pnl115TD)
        Me.TabPage4.Location = New System.Drawing.Point(4, 29)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1363, 825)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Schedule ET, LA, 115TD"
        Me.TabPage4.UseVisualStyleBackColor = True
        'ToolTip1
        Me.ToolTip1.AutomaticDelay = 100
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 20
        'Panel1
        Me.Panel1.Controls.Add(Me.lblSave)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.lblDSCUseManual)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.lblInstruction)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1371, 39)
        Me.Panel1.TabIndex = 7
        'lblSave
        Me.lblSave.AutoSize = True
        Me.lblSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSave.ForeColor = System.Drawing.Color.DarkRed
        Me.lblSave.Location = New System.Drawing.Point(29, 11)
        Me.lblSave.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSave.Name = "lblSave"
        Me.lblSave.Size = New System.Drawing.Size(0, 17)
        Me.lblSave.TabIndex = 391
        'Panel2
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 39)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1371, 858)
        Me.Panel2.TabIndex = 392
        'frmUtilizationOfFund20
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1371, 897)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmUtilizationOfFund20"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT- Utilization Of Fund  (AOP-Trust)"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.pnl115TD.ResumeLayout(False)
        Me.pnl115TD.PerformLayout()
        CType(Me.spr115TDDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr115TDDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr115TD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr115TD_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprET, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprET_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchLA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchLA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOtherDetails.ResumeLayout(False)
        Me.pnlOtherDetails.PerformLayout()
        CType(Me.sprOtherDetails1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprOtherDetails1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRegApprUnderOthITADtls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRegApprUnderOthITADtls_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRegApprUnderITADtls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRegApprUnderITADtls_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprProjectDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprProjectDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprVC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprVC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlInvestment.ResumeLayout(False)
        Me.pnlInvestment.PerformLayout()
        CType(Me.sprPartD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartD_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartB_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointD_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointB_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.pnlUtilization.ResumeLayout(False)
        Me.pnlUtilization.PerformLayout()
        Me.grbAI.ResumeLayout(False)
        Me.grbAI.PerformLayout()
        Me.pnlDetails.ResumeLayout(False)
        Me.pnlDetails.PerformLayout()
        CType(Me.sprAccumulated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAccumulated_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbEC19.ResumeLayout(False)
        Me.grbEC19.PerformLayout()
        Me.grbER.ResumeLayout(False)
        CType(Me.sprERDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprERDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlER.ResumeLayout(False)
        Me.pnlER.PerformLayout()
        CType(Me.sprER20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprER20_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprIncUS10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprIncUS10_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.sprSchduleIE4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchduleIE4_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchduleIE3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchduleIE3_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
