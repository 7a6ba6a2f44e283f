Partial Class frmSalary
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalary))
        Me.Label14.Size = New System.Drawing.Size(100, 18)
        Me.Label14.TabIndex = 315
        Me.Label14.Text = "Capital Gain"
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(955, 23)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(84, 18)
        Me.Label44.TabIndex = 314
        Me.Label44.Text = "Deduction"
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(772, 23)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(109, 18)
        Me.Label65.TabIndex = 313
        Me.Label65.Text = "Other Source"
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(1116, 23)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(83, 18)
        Me.Label66.TabIndex = 312
        Me.Label66.Text = "Tax Detail"
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(389, 23)
        Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(137, 18)
        Me.Label67.TabIndex = 311
        Me.Label67.Text = "Business Income"
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(193, 23)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(126, 18)
        Me.Label68.TabIndex = 310
        Me.Label68.Text = "House Property"
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(75, 23)
        Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(55, 18)
        Me.Label69.TabIndex = 309
        Me.Label69.Text = "Salary"
        Me.btnSalary.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSalary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalary.Location = New System.Drawing.Point(24, 18)
        Me.btnSalary.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSalary.Name = "btnSalary"
        Me.btnSalary.Size = New System.Drawing.Size(47, 27)
        Me.btnSalary.TabIndex = 32
        Me.btnSalary.Text = "F6"
        Me.btnSalary.UseVisualStyleBackColor = False
        Me.btnHP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnHP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHP.Location = New System.Drawing.Point(144, 18)
        Me.btnHP.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHP.Name = "btnHP"
        Me.btnHP.Size = New System.Drawing.Size(47, 27)
        Me.btnHP.TabIndex = 31
        Me.btnHP.Text = "F7"
        Me.btnHP.UseVisualStyleBackColor = False
        Me.btnBusiness.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBusiness.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusiness.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBusiness.Location = New System.Drawing.Point(337, 18)
        Me.btnBusiness.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBusiness.Name = "btnBusiness"
        Me.btnBusiness.Size = New System.Drawing.Size(47, 27)
        Me.btnBusiness.TabIndex = 30
        Me.btnBusiness.Text = "F8"
        Me.btnBusiness.UseVisualStyleBackColor = False
        Me.btnCG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCG.Location = New System.Drawing.Point(548, 18)
        Me.btnCG.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCG.Name = "btnCG"
        Me.btnCG.Size = New System.Drawing.Size(47, 27)
        Me.btnCG.TabIndex = 29
        Me.btnCG.Text = "F9"
        Me.btnCG.UseVisualStyleBackColor = False
        Me.btnTaxDetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTaxDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTaxDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTaxDetails.Location = New System.Drawing.Point(1056, 18)
        Me.btnTaxDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTaxDetails.Name = "btnTaxDetails"
        Me.btnTaxDetails.Size = New System.Drawing.Size(55, 30)
        Me.btnTaxDetails.TabIndex = 28
        Me.btnTaxDetails.Text = "F12"
        Me.btnTaxDetails.UseVisualStyleBackColor = False
        Me.btnDeduction.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDeduction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeduction.Location = New System.Drawing.Point(897, 18)
        Me.btnDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDeduction.Name = "btnDeduction"
        Me.btnDeduction.Size = New System.Drawing.Size(53, 27)
        Me.btnDeduction.TabIndex = 27
        Me.btnDeduction.Text = "F11"
        Me.btnDeduction.UseVisualStyleBackColor = False
        Me.btnOS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOS.Location = New System.Drawing.Point(716, 18)
        Me.btnOS.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOS.Name = "btnOS"
        Me.btnOS.Size = New System.Drawing.Size(47, 27)
        Me.btnOS.TabIndex = 26
        Me.btnOS.Text = "F10"
        Me.btnOS.UseVisualStyleBackColor = False
        Me.txtNewTaxRegime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewTaxRegime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewTaxRegime.Location = New System.Drawing.Point(848, 7)
        Me.txtNewTaxRegime.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNewTaxRegime.Name = "txtNewTaxRegime"
        Me.txtNewTaxRegime.ReadOnly = True
        Me.txtNewTaxRegime.Size = New System.Drawing.Size(109, 24)
        Me.txtNewTaxRegime.TabIndex = 67
        Me.txtNewTaxRegime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtNewTaxRegime, "Income u/s 115BC (New Tax Regime)")
        Me.txtNewTaxRegime.Visible = False
        Me.lblNewTaxRegime.AutoSize = True
        Me.lblNewTaxRegime.Location = New System.Drawing.Point(703, 12)
        Me.lblNewTaxRegime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewTaxRegime.Name = "lblNewTaxRegime"
        Me.lblNewTaxRegime.Size = New System.Drawing.Size(131, 17)
        Me.lblNewTaxRegime.TabIndex = 66
        Me.lblNewTaxRegime.Text = "Income u/s 115BAC"
        Me.lblNewTaxRegime.Visible = False
        Me.chkStandardDed.AutoSize = True
        Me.chkStandardDed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStandardDed.Location = New System.Drawing.Point(407, 9)
        Me.chkStandardDed.Margin = New System.Windows.Forms.Padding(4)
        Me.chkStandardDed.Name = "chkStandardDed"
        Me.chkStandardDed.Size = New System.Drawing.Size(179, 24)
        Me.chkStandardDed.TabIndex = 14
        Me.chkStandardDed.Text = "Standard Deduction"
        Me.chkStandardDed.UseVisualStyleBackColor = True
        Me.chkStandardDed.Visible = False
        Me.picNext.BackgroundImage = My.Resources.Resources._Next
        Me.picNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picNext.Location = New System.Drawing.Point(5, 2)
        Me.picNext.Margin = New System.Windows.Forms.Padding(4)
        Me.picNext.Name = "picNext"
        Me.picNext.Size = New System.Drawing.Size(44, 37)
        Me.picNext.TabIndex = 65
        Me.picNext.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picNext, "Click here for Income head menu")
        Me.txtStandardDed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStandardDed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStandardDed.Location = New System.Drawing.Point(616, 6)
        Me.txtStandardDed.Margin = New System.Windows.Forms.Padding(4)
        Me.txtStandardDed.Name = "txtStandardDed"
        Me.txtStandardDed.ReadOnly = True
        Me.txtStandardDed.Size = New System.Drawing.Size(69, 24)
        Me.txtStandardDed.TabIndex = 13
        Me.txtStandardDed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtStandardDed, resources.GetString("txtStandardDed.ToolTip"))
        Me.txtStandardDed.Visible = False
        Me.TStButom.AutoSize = False
        Me.TStButom.BackColor = System.Drawing.Color.Transparent
        Me.TStButom.Dock = System.Windows.Forms.DockStyle.None
        Me.TStButom.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TStButom.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TStButom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsbTDS, Me.TsbComputation, Me.TsbReturn, Me.TsbBack, Me.TsbNext, Me.TsbHome})
        Me.TStButom.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.TStButom.Location = New System.Drawing.Point(967, 5)
        Me.TStButom.Name = "TStButom"
        Me.TStButom.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TStButom.Size = New System.Drawing.Size(320, 43)
        Me.TStButom.TabIndex = 50
        Me.TStButom.Text = "ToolStrip1"
        Me.TsbTDS.AutoSize = False
        Me.TsbTDS.BackgroundImage = My.Resources.Resources.TDS
        Me.TsbTDS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbTDS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbTDS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbTDS.Name = "TsbTDS"
        Me.TsbTDS.Size = New System.Drawing.Size(37, 32)
        Me.TsbTDS.Text = "&Print"
        Me.TsbTDS.ToolTipText = "TDS/TCS Details"
        Me.TsbComputation.AutoSize = False
        Me.TsbComputation.BackgroundImage = My.Resources.Resources.Computation
        Me.TsbComputation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbComputation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbComputation.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbComputation.Name = "TsbComputation"
        Me.TsbComputation.Size = New System.Drawing.Size(37, 32)
        Me.TsbComputation.Text = "&Computation"
        Me.TsbComputation.ToolTipText = "Statement of Income"
        Me.TsbReturn.AutoSize = False
        Me.TsbReturn.BackgroundImage = My.Resources.Resources._Return
        Me.TsbReturn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbReturn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbReturn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbReturn.Name = "TsbReturn"
        Me.TsbReturn.Size = New System.Drawing.Size(37, 32)
        Me.TsbReturn.Text = "&Return"
        Me.TsbReturn.ToolTipText = "ITR- Return"
        Me.TsbBack.AutoSize = False
        Me.TsbBack.BackgroundImage = My.Resources.Resources.Back
        Me.TsbBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbBack.Name = "TsbBack"
        Me.TsbBack.Size = New System.Drawing.Size(37, 32)
        Me.TsbBack.Text = "&Back"
        Me.TsbBack.ToolTipText = "Back - Income Head Selected  (Alt + <--)"
        Me.TsbNext.AutoSize = False
        Me.TsbNext.BackgroundImage = My.Resources.Resources._Next
        Me.TsbNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbNext.Name = "TsbNext"
        Me.TsbNext.Size = New System.Drawing.Size(37, 32)
        Me.TsbNext.Text = "&Next"
        Me.TsbNext.ToolTipText = "Next- Income Head Selected Or Deductions Details  (Alt + -->)"
        Me.TsbHome.AutoSize = False
        Me.TsbHome.BackgroundImage = My.Resources.Resources.Home
        Me.TsbHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbHome.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbHome.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbHome.Name = "TsbHome"
        Me.TsbHome.Size = New System.Drawing.Size(37, 32)
        Me.TsbHome.Text = "&Close"
        Me.TsbHome.ToolTipText = "Home (F5)"
        Me.btnCompute.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCompute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCompute.Location = New System.Drawing.Point(56, 4)
        Me.btnCompute.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCompute.Name = "btnCompute"
        Me.btnCompute.Size = New System.Drawing.Size(135, 28)
        Me.btnCompute.TabIndex = 30
        Me.btnCompute.Text = " &Salary Income"
        Me.ToolTip1.SetToolTip(Me.btnCompute, "Calculate Total Salary")
        Me.btnCompute.UseVisualStyleBackColor = True
        Me.txtSalIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalIncome.Location = New System.Drawing.Point(199, 5)
        Me.txtSalIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSalIncome.Name = "txtSalIncome"
        Me.txtSalIncome.ReadOnly = True
        Me.txtSalIncome.Size = New System.Drawing.Size(163, 23)
        Me.txtSalIncome.TabIndex = 29
        Me.txtSalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.IsBalloon = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1357, 888)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmSalary"
        Me.Text = "Salary Detail"
        Me.grbForm16.ResumeLayout(False)
        Me.grbForm16.PerformLayout()
        Me.grbAllow10.ResumeLayout(False)
        CType(Me.sprAllow10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprAllow10_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSalaryForm16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSalaryForm16_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbSalaryDetails.ResumeLayout(False)
        CType(Me.sprSalaryDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSalaryDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.pnlArrears.ResumeLayout(False)
        Me.pnlArrears.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.grbLeave.ResumeLayout(False)
        Me.grbLeave.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        CType(Me.sprAssetPerk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAssetPerk_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCompensation.ResumeLayout(False)
        Me.pnlCompensation.PerformLayout()
        CType(Me.sprCompensation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCompensation_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picForm16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAllowance.ResumeLayout(False)
        Me.pnlAllowance.PerformLayout()
        Me.grbPension.ResumeLayout(False)
        Me.grbPension.PerformLayout()
        Me.grbNonTaxableSal.ResumeLayout(False)
        Me.grbNonTaxableSal.PerformLayout()
        Me.grbHRA.ResumeLayout(False)
        CType(Me.sprHRA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHRA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAllowance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAllowance_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbEmployer.ResumeLayout(False)
        Me.grbEmployer.PerformLayout()
        Me.grbArrears.ResumeLayout(False)
        Me.grbArrears.PerformLayout()
        CType(Me.sprArrears, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprArrears_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOtherPerk.ResumeLayout(False)
        Me.pnlOtherPerk.PerformLayout()
        Me.grbEquityShares.ResumeLayout(False)
        Me.grbEquityShares.PerformLayout()
        CType(Me.sprEquityShares, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprEquityShares_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        CType(Me.sprAssetUsePerk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAssetUsePerk_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.pnlPerk.ResumeLayout(False)
        Me.pnlPerk.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.picFillfrom24Q, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPreviousData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.grbCrtl.ResumeLayout(False)
        Me.grbCrtl.PerformLayout()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TStButom.ResumeLayout(False)
        Me.TStButom.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
