Partial Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaxDetail))
        Me.grbCrtl.Controls.Add(Me.btnBusiness)
        Me.grbCrtl.Controls.Add(Me.btnCG)
        Me.grbCrtl.Controls.Add(Me.btnF12)
        Me.grbCrtl.Controls.Add(Me.btnDeduction)
        Me.grbCrtl.Controls.Add(Me.btnOS)
        Me.grbCrtl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCrtl.Location = New System.Drawing.Point(51, -10)
        Me.grbCrtl.Margin = New System.Windows.Forms.Padding(4)
        Me.grbCrtl.Name = "grbCrtl"
        Me.grbCrtl.Padding = New System.Windows.Forms.Padding(4)
        Me.grbCrtl.Size = New System.Drawing.Size(899, 53)
        Me.grbCrtl.TabIndex = 92
        Me.grbCrtl.TabStop = False
        Me.grbCrtl.Visible = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(596, 23)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(100, 18)
        Me.Label45.TabIndex = 315
        Me.Label45.Text = "Capital Gain"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(955, 25)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(84, 18)
        Me.Label46.TabIndex = 314
        Me.Label46.Text = "Deduction"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(772, 23)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(109, 18)
        Me.Label47.TabIndex = 313
        Me.Label47.Text = "Other Source"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(1116, 25)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(83, 18)
        Me.Label48.TabIndex = 312
        Me.Label48.Text = "Tax Detail"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(389, 23)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(137, 18)
        Me.Label50.TabIndex = 311
        Me.Label50.Text = "Business Income"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(193, 23)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(126, 18)
        Me.Label51.TabIndex = 310
        Me.Label51.Text = "House Property"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(75, 23)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(55, 18)
        Me.Label53.TabIndex = 309
        Me.Label53.Text = "Salary"
        '
        'btnSalary
        '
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
        '
        'btnHP
        '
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
        '
        'btnBusiness
        '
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
        '
        'btnCG
        '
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
        '
        'btnF12
        '
        Me.btnF12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnF12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnF12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF12.Location = New System.Drawing.Point(1056, 18)
        Me.btnF12.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF12.Name = "btnF12"
        Me.btnF12.Size = New System.Drawing.Size(55, 30)
        Me.btnF12.TabIndex = 28
        Me.btnF12.Text = "F12"
        Me.btnF12.UseVisualStyleBackColor = False
        '
        'btnDeduction
        '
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
        '
        'btnOS
        '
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
        '
        'picNext
        '
        Me.picNext.BackgroundImage = CType(resources.GetObject("picNext.BackgroundImage"), System.Drawing.Image)
        Me.picNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picNext.Location = New System.Drawing.Point(4, 0)
        Me.picNext.Margin = New System.Windows.Forms.Padding(4)
        Me.picNext.Name = "picNext"
        Me.picNext.Size = New System.Drawing.Size(44, 37)
        Me.picNext.TabIndex = 94
        Me.picNext.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picNext, "Click here for Income head menu")
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(61, 4)
        '
        'ChkBasicLimit
        '
        Me.ChkBasicLimit.AutoSize = True
        Me.ChkBasicLimit.Location = New System.Drawing.Point(70, 190)
        Me.ChkBasicLimit.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkBasicLimit.Name = "ChkBasicLimit"
        Me.ChkBasicLimit.Size = New System.Drawing.Size(249, 21)
        Me.ChkBasicLimit.TabIndex = 120
        Me.ChkBasicLimit.Text = "Adjustment of basic exemption limit"
        Me.ToolTip1.SetToolTip(Me.ChkBasicLimit, "Adjustment of basic exemption limit with Special Rate income is available only to" &
        " resident individuals and resident HUFs.")
        Me.ChkBasicLimit.UseVisualStyleBackColor = True
        Me.ChkBasicLimit.Visible = False
        '
        'frmTaxDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1739, 912)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmTaxDetail"
        Me.Text = "Tax Details"
        Me.Panel1.ResumeLayout(False)
        Me.grbAdvance.ResumeLayout(False)
        Me.grbAdvance.PerformLayout()
        CType(Me.sprAdvanceTax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip4.ResumeLayout(False)
        CType(Me.sprAdvanceTax_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbSTIncome.ResumeLayout(False)
        CType(Me.picLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWapro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.sprPrintConsole, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPrintConsole_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.picEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbLTCG.ResumeLayout(False)
        CType(Me.sprLTCG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprLTCG_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbSA.ResumeLayout(False)
        CType(Me.sprSATax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprSATax_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbTaxDetails.ResumeLayout(False)
        CType(Me.sprTaxDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTaxDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbSelfAS.ResumeLayout(False)
        CType(Me.sprTaxPaidBeforeSA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTaxPaidBeforeSA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbTaxCreditDetails.ResumeLayout(False)
        Me.grbTaxCreditDetails.PerformLayout()
        CType(Me.sprTaxCredit115JAA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTaxCredit115JAA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb234A.ResumeLayout(False)
        Me.grb234A.PerformLayout()
        CType(Me.spr234A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr234A_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbRelief.ResumeLayout(False)
        CType(Me.sprReliefDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprReliefDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbAgriculture.ResumeLayout(False)
        Me.grbAgriculture.PerformLayout()
        Me.grbRebate.ResumeLayout(False)
        CType(Me.sprRebate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRebate_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbInterest.ResumeLayout(False)
        Me.grbInterest.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grb234BDetails.ResumeLayout(False)
        CType(Me.spr234BDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr234BDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbTaxCredit115JAA.ResumeLayout(False)
        Me.grbTaxCredit115JAA.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PicPYTaxDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNewRegime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.picSurcharge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSATax2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSATax1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.TStButom.ResumeLayout(False)
        Me.TStButom.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.grbCrtl.ResumeLayout(False)
        Me.grbCrtl.PerformLayout()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
