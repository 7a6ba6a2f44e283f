Partial Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssesseeIndex))
        Me.AssesseeNo.Text = "Assessee"
        Me.AssesseeNo.Width = 0
        Me.SMS.Text = "SMS"
        Me.SMS.Width = 10
        Me.PnlAssesseeUtility.BackColor = System.Drawing.Color.Transparent
        Me.PnlAssesseeUtility.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlAssesseeUtility.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT11)
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT10)
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT9)
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT8)
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT7)
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT6)
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT5)
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT4)
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT3)
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT2)
        Me.PnlAssesseeUtility.Controls.Add(Me.pnlT1)
        Me.PnlAssesseeUtility.Location = New System.Drawing.Point(7, 569)
        Me.PnlAssesseeUtility.Margin = New System.Windows.Forms.Padding(4)
        Me.PnlAssesseeUtility.Name = "PnlAssesseeUtility"
        Me.PnlAssesseeUtility.Size = New System.Drawing.Size(490, 45)
        Me.PnlAssesseeUtility.TabIndex = 28
        '
        'pnlT11
        '
        Me.pnlT11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT11.Controls.Add(Me.picMaster)
        Me.pnlT11.Location = New System.Drawing.Point(444, 5)
        Me.pnlT11.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT11.Name = "pnlT11"
        Me.pnlT11.Size = New System.Drawing.Size(40, 37)
        Me.pnlT11.TabIndex = 11
        '
        'picMaster
        '
        Me.picMaster.BackgroundImage = CType(resources.GetObject("picMaster.BackgroundImage"), System.Drawing.Image)
        Me.picMaster.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picMaster.Location = New System.Drawing.Point(5, 5)
        Me.picMaster.Margin = New System.Windows.Forms.Padding(4)
        Me.picMaster.Name = "picMaster"
        Me.picMaster.Size = New System.Drawing.Size(29, 27)
        Me.picMaster.TabIndex = 0
        Me.picMaster.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMaster, "Open Master Detail for (City, PIN, Auditor Detail, Due Date, Employer Detail, Gr" & _
        "oup, Bank Detail)")
        '
        'pnlT10
        '
        Me.pnlT10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT10.Controls.Add(Me.picImportAssessee)
        Me.pnlT10.Location = New System.Drawing.Point(400, 4)
        Me.pnlT10.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT10.Name = "pnlT10"
        Me.pnlT10.Size = New System.Drawing.Size(40, 37)
        Me.pnlT10.TabIndex = 10
        '
        'picImportAssessee
        '
        Me.picImportAssessee.BackgroundImage = CType(resources.GetObject("picImportAssessee.BackgroundImage"), System.Drawing.Image)
        Me.picImportAssessee.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picImportAssessee.Location = New System.Drawing.Point(5, 5)
        Me.picImportAssessee.Margin = New System.Windows.Forms.Padding(4)
        Me.picImportAssessee.Name = "picImportAssessee"
        Me.picImportAssessee.Size = New System.Drawing.Size(29, 27)
        Me.picImportAssessee.TabIndex = 0
        Me.picImportAssessee.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picImportAssessee, "Import Assessee Master from Old TaxPro IT Software.")
        '
        'pnlT9
        '
        Me.pnlT9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT9.Controls.Add(Me.picMark)
        Me.pnlT9.Location = New System.Drawing.Point(357, 4)
        Me.pnlT9.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT9.Name = "pnlT9"
        Me.pnlT9.Size = New System.Drawing.Size(40, 37)
        Me.pnlT9.TabIndex = 9
        '
        'picMark
        '
        Me.picMark.BackgroundImage = My.Resources.Resources.Import1
        Me.picMark.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picMark.Location = New System.Drawing.Point(5, 7)
        Me.picMark.Margin = New System.Windows.Forms.Padding(4)
        Me.picMark.Name = "picMark"
        Me.picMark.Size = New System.Drawing.Size(27, 25)
        Me.picMark.TabIndex = 0
        Me.picMark.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMark, "Restore Deleted Assessee and Working")
        '
        'pnlT8
        '
        Me.pnlT8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT8.Controls.Add(Me.picAllicationSetting)
        Me.pnlT8.Location = New System.Drawing.Point(312, 4)
        Me.pnlT8.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT8.Name = "pnlT8"
        Me.pnlT8.Size = New System.Drawing.Size(40, 37)
        Me.pnlT8.TabIndex = 8
        '
        'picAllicationSetting
        '
        Me.picAllicationSetting.BackgroundImage = CType(resources.GetObject("picAllicationSetting.BackgroundImage"), System.Drawing.Image)
        Me.picAllicationSetting.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picAllicationSetting.Location = New System.Drawing.Point(5, 7)
        Me.picAllicationSetting.Margin = New System.Windows.Forms.Padding(4)
        Me.picAllicationSetting.Name = "picAllicationSetting"
        Me.picAllicationSetting.Size = New System.Drawing.Size(27, 25)
        Me.picAllicationSetting.TabIndex = 0
        Me.picAllicationSetting.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picAllicationSetting, "Application Setting for Database")
        '
        'pnlT7
        '
        Me.pnlT7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT7.Controls.Add(Me.picAutoBackup)
        Me.pnlT7.Location = New System.Drawing.Point(268, 4)
        Me.pnlT7.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT7.Name = "pnlT7"
        Me.pnlT7.Size = New System.Drawing.Size(40, 37)
        Me.pnlT7.TabIndex = 7
        '
        'picAutoBackup
        '
        Me.picAutoBackup.BackgroundImage = My.Resources.Resources.Auto_Backup
        Me.picAutoBackup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picAutoBackup.Location = New System.Drawing.Point(7, 10)
        Me.picAutoBackup.Margin = New System.Windows.Forms.Padding(4)
        Me.picAutoBackup.Name = "picAutoBackup"
        Me.picAutoBackup.Size = New System.Drawing.Size(24, 22)
        Me.picAutoBackup.TabIndex = 0
        Me.picAutoBackup.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picAutoBackup, resources.GetString("picAutoBackup.ToolTip"))
        '
        'pnlT6
        '
        Me.pnlT6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT6.Controls.Add(Me.PicPai)
        Me.pnlT6.Location = New System.Drawing.Point(224, 4)
        Me.pnlT6.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT6.Name = "pnlT6"
        Me.pnlT6.Size = New System.Drawing.Size(40, 37)
        Me.pnlT6.TabIndex = 6
        '
        'PicPai
        '
        Me.PicPai.BackgroundImage = CType(resources.GetObject("PicPai.BackgroundImage"), System.Drawing.Image)
        Me.PicPai.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicPai.Location = New System.Drawing.Point(5, 7)
        Me.PicPai.Margin = New System.Windows.Forms.Padding(4)
        Me.PicPai.Name = "PicPai"
        Me.PicPai.Size = New System.Drawing.Size(27, 25)
        Me.PicPai.TabIndex = 0
        Me.PicPai.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicPai, "Pie Chart of Number of Return filed, Pending...etc")
        '
        'pnlT5
        '
        Me.pnlT5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT5.Controls.Add(Me.PicCalC)
        Me.pnlT5.Location = New System.Drawing.Point(180, 4)
        Me.pnlT5.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT5.Name = "pnlT5"
        Me.pnlT5.Size = New System.Drawing.Size(40, 37)
        Me.pnlT5.TabIndex = 5
        '
        'PicCalC
        '
        Me.PicCalC.BackgroundImage = My.Resources.Resources.Calc
        Me.PicCalC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicCalC.Location = New System.Drawing.Point(5, 7)
        Me.PicCalC.Margin = New System.Windows.Forms.Padding(4)
        Me.PicCalC.Name = "PicCalC"
        Me.PicCalC.Size = New System.Drawing.Size(27, 25)
        Me.PicCalC.TabIndex = 0
        Me.PicCalC.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicCalC, "Income Tax and TDS Calculator")
        '
        'pnlT4
        '
        Me.pnlT4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT4.Controls.Add(Me.PicStofIncome)
        Me.pnlT4.Location = New System.Drawing.Point(136, 4)
        Me.pnlT4.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT4.Name = "pnlT4"
        Me.pnlT4.Size = New System.Drawing.Size(40, 37)
        Me.pnlT4.TabIndex = 4
        '
        'PicStofIncome
        '
        Me.PicStofIncome.BackgroundImage = CType(resources.GetObject("PicStofIncome.BackgroundImage"), System.Drawing.Image)
        Me.PicStofIncome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicStofIncome.Location = New System.Drawing.Point(5, 7)
        Me.PicStofIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.PicStofIncome.Name = "PicStofIncome"
        Me.PicStofIncome.Size = New System.Drawing.Size(27, 25)
        Me.PicStofIncome.TabIndex = 0
        Me.PicStofIncome.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicStofIncome, "Tax Details")
        '
        'pnlT3
        '
        Me.pnlT3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT3.Controls.Add(Me.PicLock)
        Me.pnlT3.Location = New System.Drawing.Point(92, 4)
        Me.pnlT3.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT3.Name = "pnlT3"
        Me.pnlT3.Size = New System.Drawing.Size(40, 37)
        Me.pnlT3.TabIndex = 3
        '
        'PicLock
        '
        Me.PicLock.BackgroundImage = My.Resources.Resources.UnLock
        Me.PicLock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicLock.Location = New System.Drawing.Point(5, 5)
        Me.PicLock.Margin = New System.Windows.Forms.Padding(4)
        Me.PicLock.Name = "PicLock"
        Me.PicLock.Size = New System.Drawing.Size(29, 27)
        Me.PicLock.TabIndex = 0
        Me.PicLock.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicLock, "Lock Assessee")
        '
        'pnlT2
        '
        Me.pnlT2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT2.Controls.Add(Me.picDelete)
        Me.pnlT2.Location = New System.Drawing.Point(48, 2)
        Me.pnlT2.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT2.Name = "pnlT2"
        Me.pnlT2.Size = New System.Drawing.Size(40, 37)
        Me.pnlT2.TabIndex = 2
        '
        'picDelete
        '
        Me.picDelete.BackgroundImage = CType(resources.GetObject("picDelete.BackgroundImage"), System.Drawing.Image)
        Me.picDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picDelete.Location = New System.Drawing.Point(5, 7)
        Me.picDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.picDelete.Name = "picDelete"
        Me.picDelete.Size = New System.Drawing.Size(27, 25)
        Me.picDelete.TabIndex = 0
        Me.picDelete.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picDelete, "Delete Selected Assessee")
        '
        'pnlT1
        '
        Me.pnlT1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlT1.Controls.Add(Me.PicOptions)
        Me.pnlT1.Location = New System.Drawing.Point(3, 2)
        Me.pnlT1.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlT1.Name = "pnlT1"
        Me.pnlT1.Size = New System.Drawing.Size(40, 37)
        Me.pnlT1.TabIndex = 1
        '
        'PicOptions
        '
        Me.PicOptions.BackgroundImage = My.Resources.Resources._Option
        Me.PicOptions.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicOptions.Location = New System.Drawing.Point(8, 10)
        Me.PicOptions.Margin = New System.Windows.Forms.Padding(4)
        Me.PicOptions.Name = "PicOptions"
        Me.PicOptions.Size = New System.Drawing.Size(24, 22)
        Me.PicOptions.TabIndex = 0
        Me.PicOptions.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicOptions, "Setting Option")
        '
        'grbAssessee
        '
        Me.grbAssessee.BackColor = System.Drawing.Color.Transparent
        Me.grbAssessee.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.grbAssessee.Controls.Add(Me.lblNoofAssessee)
        Me.grbAssessee.Controls.Add(Me.btnShoNoofAssessee)
        Me.grbAssessee.Controls.Add(Me.Label39)
        Me.grbAssessee.Controls.Add(Me.PicSearch)
        Me.grbAssessee.Controls.Add(Me.cboSearch)
        Me.grbAssessee.Controls.Add(Me.txtSearch)
        Me.grbAssessee.Location = New System.Drawing.Point(7, 517)
        Me.grbAssessee.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAssessee.Name = "grbAssessee"
        Me.grbAssessee.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAssessee.Size = New System.Drawing.Size(493, 44)
        Me.grbAssessee.TabIndex = 19
        Me.grbAssessee.TabStop = False
        '
        'lblNoofAssessee
        '
        Me.lblNoofAssessee.Location = New System.Drawing.Point(39, 11)
        Me.lblNoofAssessee.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNoofAssessee.Name = "lblNoofAssessee"
        Me.lblNoofAssessee.Size = New System.Drawing.Size(13, 12)
        Me.lblNoofAssessee.TabIndex = 313
        Me.lblNoofAssessee.Visible = False
        '
        'btnShoNoofAssessee
        '
        Me.btnShoNoofAssessee.BackColor = System.Drawing.Color.Transparent
        Me.btnShoNoofAssessee.ForeColor = System.Drawing.Color.Black
        Me.btnShoNoofAssessee.Image = My.Resources.Resources.Left_Arrow
        Me.btnShoNoofAssessee.Location = New System.Drawing.Point(5, 15)
        Me.btnShoNoofAssessee.Margin = New System.Windows.Forms.Padding(4)
        Me.btnShoNoofAssessee.Name = "btnShoNoofAssessee"
        Me.btnShoNoofAssessee.Size = New System.Drawing.Size(29, 23)
        Me.btnShoNoofAssessee.TabIndex = 312
        Me.ToolTip1.SetToolTip(Me.btnShoNoofAssessee, "Show No of Assessee")
        Me.btnShoNoofAssessee.UseVisualStyleBackColor = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(33, 17)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(55, 18)
        Me.Label39.TabIndex = 311
        Me.Label39.Text = "Search"
        '
        'PicSearch
        '
        Me.PicSearch.BackgroundImage = My.Resources.Resources.Search
        Me.PicSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicSearch.Location = New System.Drawing.Point(449, 14)
        Me.PicSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.PicSearch.Name = "PicSearch"
        Me.PicSearch.Size = New System.Drawing.Size(33, 26)
        Me.PicSearch.TabIndex = 310
        Me.PicSearch.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicSearch, "Search Assessee By")
        '
        'cboSearch
        '
        Me.cboSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearch.FormattingEnabled = True
        Me.cboSearch.Items.AddRange(New Object() {"Name", "PAN", "File No.", "Mobile No", "MICR Code", "IFSC Code", "Ack No", "Office Name", "TAN"})
        Me.cboSearch.Location = New System.Drawing.Point(99, 12)
        Me.cboSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(149, 26)
        Me.cboSearch.TabIndex = 309
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Location = New System.Drawing.Point(253, 14)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(193, 24)
        Me.txtSearch.TabIndex = 12
        '
        'grbNormal
        '
        Me.grbNormal.BackColor = System.Drawing.Color.Transparent
        Me.grbNormal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.grbNormal.Controls.Add(Me.PictureBoxAISDelete)
        Me.grbNormal.Controls.Add(Me.btnSaveAIS)
        Me.grbNormal.Controls.Add(Me.Label57)
        Me.grbNormal.Controls.Add(Me.picSave143Multiple)
        Me.grbNormal.Controls.Add(Me.picDeleteAck)
        Me.grbNormal.Controls.Add(Me.picSave154Multiple)
        Me.grbNormal.Controls.Add(Me.btnSave154)
        Me.grbNormal.Controls.Add(Me.picSaveAckR)
        Me.grbNormal.Controls.Add(Me.picSaveAckO)
        Me.grbNormal.Controls.Add(Me.Label40)
        Me.grbNormal.Controls.Add(Me.btnOtherDetails)
        Me.grbNormal.Controls.Add(Me.Label27)
        Me.grbNormal.Controls.Add(Me.Label26)
        Me.grbNormal.Controls.Add(Me.Label25)
        Me.grbNormal.Controls.Add(Me.Label24)
        Me.grbNormal.Controls.Add(Me.Label23)
        Me.grbNormal.Controls.Add(Me.Label22)
        Me.grbNormal.Controls.Add(Me.Label20)
        Me.grbNormal.Controls.Add(Me.Label19)
        Me.grbNormal.Controls.Add(Me.Label18)
        Me.grbNormal.Controls.Add(Me.Label17)
        Me.grbNormal.Controls.Add(Me.Label16)
        Me.grbNormal.Controls.Add(Me.btnAOPTrust)
        Me.grbNormal.Controls.Add(Me.btnRegisterPAN)
        Me.grbNormal.Controls.Add(Me.btnReport)
        Me.grbNormal.Controls.Add(Me.btnAdvanceTax)
        Me.grbNormal.Controls.Add(Me.btnTDSTCS)
        Me.grbNormal.Controls.Add(Me.btnSaveIntimation)
        Me.grbNormal.Controls.Add(Me.btnSaveAckR)
        Me.grbNormal.Controls.Add(Me.btnSaveAckO)
        Me.grbNormal.Controls.Add(Me.btnIntimation)
        Me.grbNormal.Controls.Add(Me.btnQuickLink)
        Me.grbNormal.Controls.Add(Me.btnWhatsNew)
        Me.grbNormal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.grbNormal.Location = New System.Drawing.Point(60, 764)
        Me.grbNormal.Margin = New System.Windows.Forms.Padding(4)
        Me.grbNormal.Name = "grbNormal"
        Me.grbNormal.Padding = New System.Windows.Forms.Padding(4)
        Me.grbNormal.Size = New System.Drawing.Size(1283, 127)
        Me.grbNormal.TabIndex = 27
        Me.grbNormal.TabStop = False
        '
        'PictureBoxAISDelete
        '
        Me.PictureBoxAISDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBoxAISDelete.BackgroundImage = My.Resources.Resources.Delete
        Me.PictureBoxAISDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBoxAISDelete.Location = New System.Drawing.Point(315, 83)
        Me.PictureBoxAISDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBoxAISDelete.Name = "PictureBoxAISDelete"
        Me.PictureBoxAISDelete.Size = New System.Drawing.Size(27, 27)
        Me.PictureBoxAISDelete.TabIndex = 335
        Me.PictureBoxAISDelete.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxAISDelete, "Click here to delete saved AIS file.")
        Me.PictureBoxAISDelete.Visible = False
        '
        'btnSaveAIS
        '
        Me.btnSaveAIS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveAIS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveAIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveAIS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveAIS.Location = New System.Drawing.Point(178, 83)
        Me.btnSaveAIS.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaveAIS.Name = "btnSaveAIS"
        Me.btnSaveAIS.Size = New System.Drawing.Size(127, 27)
        Me.btnSaveAIS.TabIndex = 332
        Me.btnSaveAIS.Text = "Save AIS File"
        Me.ToolTip1.SetToolTip(Me.btnSaveAIS, "Download  AIS for selected Assessee and AY")
        Me.btnSaveAIS.UseVisualStyleBackColor = True
        Me.btnSaveAIS.Visible = False
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(588, 54)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(107, 18)
        Me.Label57.TabIndex = 331
        Me.Label57.Text = "Other Details"
        '
        'picSave143Multiple
        '
        Me.picSave143Multiple.BackgroundImage = My.Resources.Resources.ITRV
        Me.picSave143Multiple.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picSave143Multiple.Location = New System.Drawing.Point(1153, 19)
        Me.picSave143Multiple.Margin = New System.Windows.Forms.Padding(4)
        Me.picSave143Multiple.Name = "picSave143Multiple"
        Me.picSave143Multiple.Size = New System.Drawing.Size(33, 27)
        Me.picSave143Multiple.TabIndex = 327
        Me.picSave143Multiple.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSave143Multiple, "Click here to save any Intimations  for selected AY.")
        '
        'picDeleteAck
        '
        Me.picDeleteAck.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picDeleteAck.BackgroundImage = My.Resources.Resources.Delete
        Me.picDeleteAck.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picDeleteAck.Location = New System.Drawing.Point(708, 20)
        Me.picDeleteAck.Margin = New System.Windows.Forms.Padding(4)
        Me.picDeleteAck.Name = "picDeleteAck"
        Me.picDeleteAck.Size = New System.Drawing.Size(27, 27)
        Me.picDeleteAck.TabIndex = 326
        Me.picDeleteAck.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picDeleteAck, "Click here to delete saved acknowledgement file.")
        '
        'picSave154Multiple
        '
        Me.picSave154Multiple.BackgroundImage = My.Resources.Resources.ITRV
        Me.picSave154Multiple.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picSave154Multiple.Location = New System.Drawing.Point(135, 83)
        Me.picSave154Multiple.Margin = New System.Windows.Forms.Padding(4)
        Me.picSave154Multiple.Name = "picSave154Multiple"
        Me.picSave154Multiple.Size = New System.Drawing.Size(27, 27)
        Me.picSave154Multiple.TabIndex = 325
        Me.picSave154Multiple.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSave154Multiple, "Click here to save any Intimations  for selected AY.")
        '
        'btnSave154
        '
        Me.btnSave154.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave154.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave154.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave154.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave154.Location = New System.Drawing.Point(2, 83)
        Me.btnSave154.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave154.Name = "btnSave154"
        Me.btnSave154.Size = New System.Drawing.Size(127, 27)
        Me.btnSave154.TabIndex = 324
        Me.btnSave154.Text = "Save 154 File"
        Me.ToolTip1.SetToolTip(Me.btnSave154, "Click here to Save Intimation u/s 154 for selected Assessee and A.Y.")
        Me.btnSave154.UseVisualStyleBackColor = True
        '
        'picSaveAckR
        '
        Me.picSaveAckR.BackgroundImage = My.Resources.Resources.ITRV
        Me.picSaveAckR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picSaveAckR.Location = New System.Drawing.Point(942, 21)
        Me.picSaveAckR.Margin = New System.Windows.Forms.Padding(4)
        Me.picSaveAckR.Name = "picSaveAckR"
        Me.picSaveAckR.Size = New System.Drawing.Size(27, 27)
        Me.picSaveAckR.TabIndex = 322
        Me.picSaveAckR.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSaveAckR, "Save / Open Acknowledgement File for Revised Return of Selected AY manually")
        '
        'picSaveAckO
        '
        Me.picSaveAckO.BackgroundImage = My.Resources.Resources.ITRV
        Me.picSaveAckO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picSaveAckO.Location = New System.Drawing.Point(743, 20)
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
        Me.Label40.Location = New System.Drawing.Point(1029, 55)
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
        Me.btnOtherDetails.Location = New System.Drawing.Point(980, 51)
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
        Me.Label27.Location = New System.Drawing.Point(831, 59)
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
        Me.Label26.Location = New System.Drawing.Point(589, 56)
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
        Me.Label25.Location = New System.Drawing.Point(230, 54)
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
        Me.Label24.Location = New System.Drawing.Point(51, 54)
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
        Me.Label23.Location = New System.Drawing.Point(392, 56)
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
        Me.Label22.Location = New System.Drawing.Point(1032, 22)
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
        Me.Label20.Location = New System.Drawing.Point(830, 24)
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
        Me.Label19.Location = New System.Drawing.Point(589, 23)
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
        Me.Label18.Location = New System.Drawing.Point(393, 22)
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
        Me.Label17.Location = New System.Drawing.Point(229, 22)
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
        Me.Label16.Location = New System.Drawing.Point(51, 22)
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
        Me.btnAOPTrust.Location = New System.Drawing.Point(781, 55)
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
        Me.btnRegisterPAN.Location = New System.Drawing.Point(541, 52)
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
        Me.btnReport.Location = New System.Drawing.Point(178, 50)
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
        Me.btnAdvanceTax.Location = New System.Drawing.Point(2, 50)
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
        Me.btnTDSTCS.Location = New System.Drawing.Point(343, 52)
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
        Me.btnSaveIntimation.Location = New System.Drawing.Point(980, 19)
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
        Me.btnSaveAckR.Location = New System.Drawing.Point(781, 20)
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
        Me.btnSaveAckO.Location = New System.Drawing.Point(541, 20)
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
        Me.btnIntimation.Location = New System.Drawing.Point(343, 18)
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
        Me.btnQuickLink.Location = New System.Drawing.Point(177, 18)
        Me.btnQuickLink.Margin = New System.Windows.Forms.Padding(4)
        Me.btnQuickLink.Name = "btnQuickLink"
        Me.btnQuickLink.Size = New System.Drawing.Size(47, 27)
        Me.btnQuickLink.TabIndex = 26
        Me.btnQuickLink.Text = "F2"
        Me.btnQuickLink.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnQuickLink, "Click here to Know your PAN, Upload Rectification, Refund Status, Download 26AS." & _
        "..many more")
        Me.btnQuickLink.UseVisualStyleBackColor = True
        '
        'btnWhatsNew
        '
        Me.btnWhatsNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnWhatsNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWhatsNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWhatsNew.Location = New System.Drawing.Point(2, 18)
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
        Me.pnl2.Location = New System.Drawing.Point(536, 143)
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
        Me.mnuReturn.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReturnCheck, Me.ReturnFinalised, Me.ReturnChanges, Me.ReturnInfo, Me.ReturnRevised, Me.ReturnIssue, Me.ReturnFiled, Me.ReturnNotFiled, Me.ReturnNone, Me.ReturnShifted, Me.ReturnAssesseeDied, Me.ReturnNotInterested, Me.ReturnYettoStarted})
        Me.mnuReturn.Name = "mnuAuditReport"
        Me.mnuReturn.ShowImageMargin = False
        Me.mnuReturn.Size = New System.Drawing.Size(318, 290)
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
        'ReturnFiled
        '
        Me.ReturnFiled.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.ReturnFiled.Name = "ReturnFiled"
        Me.ReturnFiled.Size = New System.Drawing.Size(317, 22)
        Me.ReturnFiled.Text = "e-Return Filed"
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
        Me.mnuAuditReport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AuditChecked, Me.AuditFinalised, Me.AuditChages, Me.AuditInfo, Me.AuditRevised, Me.AuditFiled, Me.AuditNotFiled, Me.AuditIssue, Me.AuditReportPrinted, Me.AuditNone})
        Me.mnuAuditReport.Name = "mnuAuditReport"
        Me.mnuAuditReport.ShowImageMargin = False
        Me.mnuAuditReport.ShowItemToolTips = False
        Me.mnuAuditReport.Size = New System.Drawing.Size(204, 224)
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
        Me.lblTPCRN.Text = "1000000001"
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
    End Sub

End Class
