Partial Class frmQuickLinks
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuickLinks))
        Me.gpbOptions.Controls.Add(Me.rdoCALogin)
        Me.gpbOptions.Controls.Add(Me.rdb4)
        Me.gpbOptions.Controls.Add(Me.rdb3)
        Me.gpbOptions.Controls.Add(Me.rdb2)
        Me.gpbOptions.Controls.Add(Me.rdb1)
        Me.gpbOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpbOptions.Location = New System.Drawing.Point(392, 4)
        Me.gpbOptions.Margin = New System.Windows.Forms.Padding(4)
        Me.gpbOptions.Name = "gpbOptions"
        Me.gpbOptions.Padding = New System.Windows.Forms.Padding(4)
        Me.gpbOptions.Size = New System.Drawing.Size(1762, 47)
        Me.gpbOptions.TabIndex = 1
        Me.gpbOptions.TabStop = False
        Me.gpbOptions.Text = "Select Option"
        '
        'rdoCALogin
        '
        Me.rdoCALogin.AutoSize = True
        Me.rdoCALogin.Location = New System.Drawing.Point(831, 15)
        Me.rdoCALogin.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoCALogin.Name = "rdoCALogin"
        Me.rdoCALogin.Size = New System.Drawing.Size(99, 24)
        Me.rdoCALogin.TabIndex = 6
        Me.rdoCALogin.TabStop = True
        Me.rdoCALogin.Text = "CA &Login"
        Me.rdoCALogin.UseVisualStyleBackColor = True
        '
        'rdb4
        '
        Me.rdb4.AutoSize = True
        Me.rdb4.Location = New System.Drawing.Point(679, 15)
        Me.rdb4.Margin = New System.Windows.Forms.Padding(4)
        Me.rdb4.Name = "rdb4"
        Me.rdb4.Size = New System.Drawing.Size(117, 24)
        Me.rdb4.TabIndex = 3
        Me.rdb4.TabStop = True
        Me.rdb4.Text = "&Other Links"
        Me.rdb4.UseVisualStyleBackColor = True
        '
        'rdb3
        '
        Me.rdb3.AutoSize = True
        Me.rdb3.Location = New System.Drawing.Point(477, 15)
        Me.rdb3.Margin = New System.Windows.Forms.Padding(4)
        Me.rdb3.Name = "rdb3"
        Me.rdb3.Size = New System.Drawing.Size(159, 24)
        Me.rdb3.TabIndex = 2
        Me.rdb3.TabStop = True
        Me.rdb3.Text = "PAN &Registration"
        Me.rdb3.UseVisualStyleBackColor = True
        '
        'rdb2
        '
        Me.rdb2.AutoSize = True
        Me.rdb2.Location = New System.Drawing.Point(279, 15)
        Me.rdb2.Margin = New System.Windows.Forms.Padding(4)
        Me.rdb2.Name = "rdb2"
        Me.rdb2.Size = New System.Drawing.Size(154, 24)
        Me.rdb2.TabIndex = 1
        Me.rdb2.TabStop = True
        Me.rdb2.Text = "Income Tax &Slab"
        Me.rdb2.UseVisualStyleBackColor = True
        '
        'rdb1
        '
        Me.rdb1.AutoSize = True
        Me.rdb1.Checked = True
        Me.rdb1.Location = New System.Drawing.Point(129, 15)
        Me.rdb1.Margin = New System.Windows.Forms.Padding(4)
        Me.rdb1.Name = "rdb1"
        Me.rdb1.Size = New System.Drawing.Size(111, 24)
        Me.rdb1.TabIndex = 0
        Me.rdb1.TabStop = True
        Me.rdb1.Text = "&Main Links"
        Me.rdb1.UseVisualStyleBackColor = True
        '
        'gpbAsseIndex
        '
        Me.gpbAsseIndex.Controls.Add(Me.LinkLabel12)
        Me.gpbAsseIndex.Controls.Add(Me.lblChromeDriver)
        Me.gpbAsseIndex.Controls.Add(Me.chkEdge)
        Me.gpbAsseIndex.Controls.Add(Me.chkMozila)
        Me.gpbAsseIndex.Controls.Add(Me.chkIE)
        Me.gpbAsseIndex.Controls.Add(Me.PicPanSearch)
        Me.gpbAsseIndex.Controls.Add(Me.txtSearch)
        Me.gpbAsseIndex.Controls.Add(Me.Label36)
        Me.gpbAsseIndex.Controls.Add(Me.lstAssessee)
        Me.gpbAsseIndex.Controls.Add(Me.cboAssCategory)
        Me.gpbAsseIndex.Controls.Add(Me.chkChrome)
        Me.gpbAsseIndex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpbAsseIndex.Location = New System.Drawing.Point(8, 4)
        Me.gpbAsseIndex.Margin = New System.Windows.Forms.Padding(4)
        Me.gpbAsseIndex.Name = "gpbAsseIndex"
        Me.gpbAsseIndex.Padding = New System.Windows.Forms.Padding(4)
        Me.gpbAsseIndex.Size = New System.Drawing.Size(376, 727)
        Me.gpbAsseIndex.TabIndex = 0
        Me.gpbAsseIndex.TabStop = False
        Me.gpbAsseIndex.Text = "Assessee Index"
        '
        'LinkLabel12
        '
        Me.LinkLabel12.AutoSize = True
        Me.LinkLabel12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel12.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel12.Location = New System.Drawing.Point(150, 639)
        Me.LinkLabel12.Name = "LinkLabel12"
        Me.LinkLabel12.Size = New System.Drawing.Size(126, 18)
        Me.LinkLabel12.TabIndex = 113
        Me.LinkLabel12.TabStop = True
        Me.LinkLabel12.Text = "Update Chrome"
        Me.ToolTip1.SetToolTip(Me.LinkLabel12, "Click here to Update Chrome")
        Me.LinkLabel12.Visible = False
        '
        'lblChromeDriver
        '
        Me.lblChromeDriver.AutoSize = True
        Me.lblChromeDriver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChromeDriver.LinkColor = System.Drawing.Color.Blue
        Me.lblChromeDriver.Location = New System.Drawing.Point(150, 614)
        Me.lblChromeDriver.Name = "lblChromeDriver"
        Me.lblChromeDriver.Size = New System.Drawing.Size(176, 18)
        Me.lblChromeDriver.TabIndex = 112
        Me.lblChromeDriver.TabStop = True
        Me.lblChromeDriver.Text = "Update Chrome Driver"
        Me.ToolTip1.SetToolTip(Me.lblChromeDriver, "Click here to Update Chrome Driver.")
        Me.lblChromeDriver.Visible = False
        '
        'chkEdge
        '
        Me.chkEdge.AutoSize = True
        Me.chkEdge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEdge.Location = New System.Drawing.Point(12, 696)
        Me.chkEdge.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEdge.Name = "chkEdge"
        Me.chkEdge.Size = New System.Drawing.Size(67, 21)
        Me.chkEdge.TabIndex = 66
        Me.chkEdge.Text = "Edge"
        Me.ToolTip1.SetToolTip(Me.chkEdge, "Tick, Internet Explorer version 11 or above")
        Me.chkEdge.UseVisualStyleBackColor = True
        Me.chkEdge.Visible = False
        '
        'chkMozila
        '
        Me.chkMozila.AutoSize = True
        Me.chkMozila.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMozila.Location = New System.Drawing.Point(12, 639)
        Me.chkMozila.Margin = New System.Windows.Forms.Padding(4)
        Me.chkMozila.Name = "chkMozila"
        Me.chkMozila.Size = New System.Drawing.Size(134, 21)
        Me.chkMozila.TabIndex = 65
        Me.chkMozila.Text = "Mozilla Firefox"
        Me.chkMozila.UseVisualStyleBackColor = True
        Me.chkMozila.Visible = False
        '
        'chkIE
        '
        Me.chkIE.AutoSize = True
        Me.chkIE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIE.Location = New System.Drawing.Point(12, 667)
        Me.chkIE.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIE.Name = "chkIE"
        Me.chkIE.Size = New System.Drawing.Size(151, 21)
        Me.chkIE.TabIndex = 63
        Me.chkIE.Text = "Internet Explorer"
        Me.ToolTip1.SetToolTip(Me.chkIE, "Tick, Internet Explorer version 11 or above")
        Me.chkIE.UseVisualStyleBackColor = True
        Me.chkIE.Visible = False
        '
        'PicPanSearch
        '
        Me.PicPanSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicPanSearch.Image = My.Resources.Resources.Search
        Me.PicPanSearch.Location = New System.Drawing.Point(0, 575)
        Me.PicPanSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.PicPanSearch.Name = "PicPanSearch"
        Me.PicPanSearch.Size = New System.Drawing.Size(45, 26)
        Me.PicPanSearch.TabIndex = 39
        Me.PicPanSearch.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicPanSearch, "Click here to search Assessee")
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Location = New System.Drawing.Point(48, 575)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(318, 26)
        Me.txtSearch.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtSearch, "Assessee Name to Search")
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(8, 22)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(55, 20)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "Group"
        '
        'lstAssessee
        '
        Me.lstAssessee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstAssessee.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Assessee, Me.ColumnHeader1})
        Me.lstAssessee.FullRowSelect = True
        Me.lstAssessee.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstAssessee.HideSelection = False
        Me.lstAssessee.Location = New System.Drawing.Point(0, 55)
        Me.lstAssessee.Margin = New System.Windows.Forms.Padding(4)
        Me.lstAssessee.MultiSelect = False
        Me.lstAssessee.Name = "lstAssessee"
        Me.lstAssessee.Size = New System.Drawing.Size(366, 514)
        Me.lstAssessee.TabIndex = 1
        Me.lstAssessee.UseCompatibleStateImageBehavior = False
        Me.lstAssessee.View = System.Windows.Forms.View.Details
        '
        'Assessee
        '
        Me.Assessee.Text = "Assessee"
        Me.Assessee.Width = 0
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Assessee Name"
        Me.ColumnHeader1.Width = 300
        '
        'cboAssCategory
        '
        Me.cboAssCategory.FormattingEnabled = True
        Me.cboAssCategory.Location = New System.Drawing.Point(100, 18)
        Me.cboAssCategory.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAssCategory.Name = "cboAssCategory"
        Me.cboAssCategory.Size = New System.Drawing.Size(267, 28)
        Me.cboAssCategory.TabIndex = 0
        '
        'chkChrome
        '
        Me.chkChrome.AutoSize = True
        Me.chkChrome.Checked = True
        Me.chkChrome.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkChrome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkChrome.Location = New System.Drawing.Point(12, 611)
        Me.chkChrome.Margin = New System.Windows.Forms.Padding(4)
        Me.chkChrome.Name = "chkChrome"
        Me.chkChrome.Size = New System.Drawing.Size(85, 21)
        Me.chkChrome.TabIndex = 60
        Me.chkChrome.Text = "Chrome"
        Me.chkChrome.UseVisualStyleBackColor = True
        Me.chkChrome.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.White
        Me.ToolTip1.IsBalloon = True
        '
        'frmQuickLinks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1368, 804)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmQuickLinks"
        Me.Text = "QuickLinks"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.gpb2.ResumeLayout(False)
        Me.gpb2.PerformLayout()
        CType(Me.sprNewtaxRegime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprNewtaxRegime_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprForOther, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprForOther_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprForSeniorCitizen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprForSeniorCitizen_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprForWomen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprForWomen_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprForFirm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprForFirm_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpb1.ResumeLayout(False)
        Me.gpb1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpb3.ResumeLayout(False)
        Me.gpb3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.gpb4.ResumeLayout(False)
        Me.gpb4.PerformLayout()
        Me.grbCALogin.ResumeLayout(False)
        Me.grbCALogin.PerformLayout()
        Me.gpbOptions.ResumeLayout(False)
        Me.gpbOptions.PerformLayout()
        Me.gpbAsseIndex.ResumeLayout(False)
        Me.gpbAsseIndex.PerformLayout()
        CType(Me.PicPanSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
