<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm10IEReport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm10IEReport))
        Me.pnlSingleEntry = New System.Windows.Forms.Panel()
        Me.grbCurrent = New System.Windows.Forms.GroupBox()
        Me.rdoNotapp = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PicReferesh = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.mskForm10IEDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtForm10IEAckNo = New System.Windows.Forms.TextBox()
        Me.rdoOptOut = New System.Windows.Forms.RadioButton()
        Me.rdoNotOpt = New System.Windows.Forms.RadioButton()
        Me.rdoContOpt = New System.Windows.Forms.RadioButton()
        Me.rdoOptNow = New System.Windows.Forms.RadioButton()
        Me.grb2324 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboTaxnew2 = New System.Windows.Forms.ComboBox()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.CboAY1 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtForm10IEAckNo1 = New System.Windows.Forms.TextBox()
        Me.mskForm10IEDate1 = New System.Windows.Forms.MaskedTextBox()
        Me.CboAY2 = New System.Windows.Forms.ComboBox()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.txtForm10IEAckNo2 = New System.Windows.Forms.TextBox()
        Me.cboTaxnew1 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.mskForm10IEDate2 = New System.Windows.Forms.MaskedTextBox()
        Me.btnUpdateAll = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboNewTaxRegimeAY2122 = New System.Windows.Forms.ComboBox()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblUploadFormBB = New System.Windows.Forms.LinkLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlSingleEntry.SuspendLayout()
        Me.grbCurrent.SuspendLayout()
        CType(Me.PicReferesh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb2324.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSingleEntry
        '
        Me.pnlSingleEntry.AutoScroll = True
        Me.pnlSingleEntry.Controls.Add(Me.grbCurrent)
        Me.pnlSingleEntry.Controls.Add(Me.grb2324)
        Me.pnlSingleEntry.Controls.Add(Me.btnUpdateAll)
        Me.pnlSingleEntry.Controls.Add(Me.Label4)
        Me.pnlSingleEntry.Controls.Add(Me.cboNewTaxRegimeAY2122)
        Me.pnlSingleEntry.Controls.Add(Me.Label174)
        Me.pnlSingleEntry.Controls.Add(Me.btnSave)
        Me.pnlSingleEntry.Controls.Add(Me.lblUploadFormBB)
        Me.pnlSingleEntry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSingleEntry.Location = New System.Drawing.Point(0, 0)
        Me.pnlSingleEntry.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlSingleEntry.Name = "pnlSingleEntry"
        Me.pnlSingleEntry.Size = New System.Drawing.Size(1066, 670)
        Me.pnlSingleEntry.TabIndex = 0
        '
        'grbCurrent
        '
        Me.grbCurrent.Controls.Add(Me.rdoNotapp)
        Me.grbCurrent.Controls.Add(Me.Label1)
        Me.grbCurrent.Controls.Add(Me.PicReferesh)
        Me.grbCurrent.Controls.Add(Me.Label2)
        Me.grbCurrent.Controls.Add(Me.mskForm10IEDate)
        Me.grbCurrent.Controls.Add(Me.txtForm10IEAckNo)
        Me.grbCurrent.Controls.Add(Me.rdoOptOut)
        Me.grbCurrent.Controls.Add(Me.rdoNotOpt)
        Me.grbCurrent.Controls.Add(Me.rdoContOpt)
        Me.grbCurrent.Controls.Add(Me.rdoOptNow)
        Me.grbCurrent.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCurrent.Location = New System.Drawing.Point(37, 59)
        Me.grbCurrent.Name = "grbCurrent"
        Me.grbCurrent.Size = New System.Drawing.Size(1026, 124)
        Me.grbCurrent.TabIndex = 298
        Me.grbCurrent.TabStop = False
        Me.grbCurrent.Text = "Option for Current Assessment Year"
        '
        'rdoNotapp
        '
        Me.rdoNotapp.AutoSize = True
        Me.rdoNotapp.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoNotapp.Location = New System.Drawing.Point(675, 30)
        Me.rdoNotapp.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoNotapp.Name = "rdoNotapp"
        Me.rdoNotapp.Size = New System.Drawing.Size(138, 24)
        Me.rdoNotapp.TabIndex = 297
        Me.rdoNotapp.TabStop = True
        Me.rdoNotapp.Text = "Not Applicable"
        Me.rdoNotapp.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 88)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(183, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Form 10IE Ack Number"
        '
        'PicReferesh
        '
        Me.PicReferesh.BackgroundImage = My.Resources.Resources.refresh
        Me.PicReferesh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicReferesh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicReferesh.Location = New System.Drawing.Point(855, 86)
        Me.PicReferesh.Margin = New System.Windows.Forms.Padding(4)
        Me.PicReferesh.Name = "PicReferesh"
        Me.PicReferesh.Size = New System.Drawing.Size(34, 24)
        Me.PicReferesh.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicReferesh.TabIndex = 296
        Me.PicReferesh.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicReferesh, "Refresh Total")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(539, 91)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Form10IE Date"
        '
        'mskForm10IEDate
        '
        Me.mskForm10IEDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskForm10IEDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskForm10IEDate.Location = New System.Drawing.Point(689, 86)
        Me.mskForm10IEDate.Margin = New System.Windows.Forms.Padding(5)
        Me.mskForm10IEDate.Mask = "00/00/0000"
        Me.mskForm10IEDate.Name = "mskForm10IEDate"
        Me.mskForm10IEDate.Size = New System.Drawing.Size(160, 24)
        Me.mskForm10IEDate.TabIndex = 140
        Me.mskForm10IEDate.ValidatingType = GetType(Date)
        '
        'txtForm10IEAckNo
        '
        Me.txtForm10IEAckNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtForm10IEAckNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtForm10IEAckNo.Location = New System.Drawing.Point(216, 85)
        Me.txtForm10IEAckNo.Margin = New System.Windows.Forms.Padding(5)
        Me.txtForm10IEAckNo.MaxLength = 15
        Me.txtForm10IEAckNo.Name = "txtForm10IEAckNo"
        Me.txtForm10IEAckNo.Size = New System.Drawing.Size(294, 24)
        Me.txtForm10IEAckNo.TabIndex = 139
        '
        'rdoOptOut
        '
        Me.rdoOptOut.AutoSize = True
        Me.rdoOptOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoOptOut.Location = New System.Drawing.Point(558, 30)
        Me.rdoOptOut.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoOptOut.Name = "rdoOptOut"
        Me.rdoOptOut.Size = New System.Drawing.Size(89, 24)
        Me.rdoOptOut.TabIndex = 197
        Me.rdoOptOut.TabStop = True
        Me.rdoOptOut.Text = "Opt Out"
        Me.rdoOptOut.UseVisualStyleBackColor = True
        '
        'rdoNotOpt
        '
        Me.rdoNotOpt.AutoSize = True
        Me.rdoNotOpt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoNotOpt.Location = New System.Drawing.Point(261, 30)
        Me.rdoNotOpt.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoNotOpt.Name = "rdoNotOpt"
        Me.rdoNotOpt.Size = New System.Drawing.Size(106, 24)
        Me.rdoNotOpt.TabIndex = 199
        Me.rdoNotOpt.TabStop = True
        Me.rdoNotOpt.Text = "Not opting"
        Me.rdoNotOpt.UseVisualStyleBackColor = True
        '
        'rdoContOpt
        '
        Me.rdoContOpt.AutoSize = True
        Me.rdoContOpt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoContOpt.Location = New System.Drawing.Point(391, 30)
        Me.rdoContOpt.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoContOpt.Name = "rdoContOpt"
        Me.rdoContOpt.Size = New System.Drawing.Size(143, 24)
        Me.rdoContOpt.TabIndex = 198
        Me.rdoContOpt.TabStop = True
        Me.rdoContOpt.Text = "Continue to opt"
        Me.rdoContOpt.UseVisualStyleBackColor = True
        '
        'rdoOptNow
        '
        Me.rdoOptNow.AutoSize = True
        Me.rdoOptNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoOptNow.Location = New System.Drawing.Point(105, 30)
        Me.rdoOptNow.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoOptNow.Name = "rdoOptNow"
        Me.rdoOptNow.Size = New System.Drawing.Size(132, 24)
        Me.rdoOptNow.TabIndex = 196
        Me.rdoOptNow.TabStop = True
        Me.rdoOptNow.Text = "Opting in now"
        Me.rdoOptNow.UseVisualStyleBackColor = True
        '
        'grb2324
        '
        Me.grb2324.Controls.Add(Me.Label8)
        Me.grb2324.Controls.Add(Me.cboTaxnew2)
        Me.grb2324.Controls.Add(Me.Label187)
        Me.grb2324.Controls.Add(Me.Label3)
        Me.grb2324.Controls.Add(Me.Label190)
        Me.grb2324.Controls.Add(Me.Label189)
        Me.grb2324.Controls.Add(Me.Label6)
        Me.grb2324.Controls.Add(Me.Label188)
        Me.grb2324.Controls.Add(Me.CboAY1)
        Me.grb2324.Controls.Add(Me.Label7)
        Me.grb2324.Controls.Add(Me.txtForm10IEAckNo1)
        Me.grb2324.Controls.Add(Me.mskForm10IEDate1)
        Me.grb2324.Controls.Add(Me.CboAY2)
        Me.grb2324.Controls.Add(Me.Label185)
        Me.grb2324.Controls.Add(Me.txtForm10IEAckNo2)
        Me.grb2324.Controls.Add(Me.cboTaxnew1)
        Me.grb2324.Controls.Add(Me.Label5)
        Me.grb2324.Controls.Add(Me.mskForm10IEDate2)
        Me.grb2324.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grb2324.Location = New System.Drawing.Point(38, 192)
        Me.grb2324.Name = "grb2324"
        Me.grb2324.Size = New System.Drawing.Size(1016, 282)
        Me.grb2324.TabIndex = 297
        Me.grb2324.TabStop = False
        Me.grb2324.Text = "Option for Previous Assessment Year"
        Me.grb2324.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DarkRed
        Me.Label8.Location = New System.Drawing.Point(104, 62)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(912, 41)
        Me.Label8.TabIndex = 237
        Me.Label8.Text = "( If Yes is selected, please furnish the AY in which said option is exercised alo" & _
    "ng with date of filing and Acknowledgement number of form 10-IE) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cboTaxnew2
        '
        Me.cboTaxnew2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaxnew2.DropDownWidth = 200
        Me.cboTaxnew2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTaxnew2.FormattingEnabled = True
        Me.cboTaxnew2.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboTaxnew2.Location = New System.Drawing.Point(620, 158)
        Me.cboTaxnew2.Margin = New System.Windows.Forms.Padding(4)
        Me.cboTaxnew2.Name = "cboTaxnew2"
        Me.cboTaxnew2.Size = New System.Drawing.Size(91, 25)
        Me.cboTaxnew2.TabIndex = 236
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label187.Location = New System.Drawing.Point(20, 163)
        Me.Label187.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(460, 20)
        Me.Label187.TabIndex = 235
        Me.Label187.Text = "Have you ever opted out of section 115BAC in earlier years?"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(540, 238)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 20)
        Me.Label3.TabIndex = 234
        Me.Label3.Text = "Ack No."
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label190.Location = New System.Drawing.Point(540, 118)
        Me.Label190.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(67, 20)
        Me.Label190.TabIndex = 228
        Me.Label190.Text = "Ack No."
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label189.Location = New System.Drawing.Point(339, 117)
        Me.Label189.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(45, 20)
        Me.Label189.TabIndex = 227
        Me.Label189.Text = "Date"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(339, 237)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 20)
        Me.Label6.TabIndex = 233
        Me.Label6.Text = "Date"
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label188.Location = New System.Drawing.Point(125, 121)
        Me.Label188.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(30, 20)
        Me.Label188.TabIndex = 226
        Me.Label188.Text = "AY"
        '
        'CboAY1
        '
        Me.CboAY1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboAY1.DropDownWidth = 200
        Me.CboAY1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboAY1.FormattingEnabled = True
        Me.CboAY1.Items.AddRange(New Object() {"2021-22", "2022-23"})
        Me.CboAY1.Location = New System.Drawing.Point(189, 117)
        Me.CboAY1.Margin = New System.Windows.Forms.Padding(4)
        Me.CboAY1.Name = "CboAY1"
        Me.CboAY1.Size = New System.Drawing.Size(128, 25)
        Me.CboAY1.TabIndex = 225
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(125, 242)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(30, 20)
        Me.Label7.TabIndex = 232
        Me.Label7.Text = "AY"
        '
        'txtForm10IEAckNo1
        '
        Me.txtForm10IEAckNo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtForm10IEAckNo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtForm10IEAckNo1.Location = New System.Drawing.Point(656, 117)
        Me.txtForm10IEAckNo1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtForm10IEAckNo1.MaxLength = 15
        Me.txtForm10IEAckNo1.Name = "txtForm10IEAckNo1"
        Me.txtForm10IEAckNo1.Size = New System.Drawing.Size(237, 24)
        Me.txtForm10IEAckNo1.TabIndex = 223
        Me.ToolTip1.SetToolTip(Me.txtForm10IEAckNo1, "First Name")
        '
        'mskForm10IEDate1
        '
        Me.mskForm10IEDate1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskForm10IEDate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskForm10IEDate1.Location = New System.Drawing.Point(402, 117)
        Me.mskForm10IEDate1.Margin = New System.Windows.Forms.Padding(4)
        Me.mskForm10IEDate1.Mask = "00/00/0000"
        Me.mskForm10IEDate1.Name = "mskForm10IEDate1"
        Me.mskForm10IEDate1.Size = New System.Drawing.Size(109, 24)
        Me.mskForm10IEDate1.TabIndex = 224
        Me.mskForm10IEDate1.ValidatingType = GetType(Date)
        '
        'CboAY2
        '
        Me.CboAY2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboAY2.DropDownWidth = 200
        Me.CboAY2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboAY2.FormattingEnabled = True
        Me.CboAY2.Items.AddRange(New Object() {"2022-23"})
        Me.CboAY2.Location = New System.Drawing.Point(189, 237)
        Me.CboAY2.Margin = New System.Windows.Forms.Padding(4)
        Me.CboAY2.Name = "CboAY2"
        Me.CboAY2.Size = New System.Drawing.Size(128, 25)
        Me.CboAY2.TabIndex = 231
        '
        'Label185
        '
        Me.Label185.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label185.ForeColor = System.Drawing.Color.DarkRed
        Me.Label185.Location = New System.Drawing.Point(104, 192)
        Me.Label185.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(905, 41)
        Me.Label185.TabIndex = 219
        Me.Label185.Text = "(If Yes is selected, please furnish the AY in which said option is opted out alon" & _
    "g with date of filing and Acknowledgement number of form 10-IE) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtForm10IEAckNo2
        '
        Me.txtForm10IEAckNo2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtForm10IEAckNo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtForm10IEAckNo2.Location = New System.Drawing.Point(656, 237)
        Me.txtForm10IEAckNo2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtForm10IEAckNo2.MaxLength = 15
        Me.txtForm10IEAckNo2.Name = "txtForm10IEAckNo2"
        Me.txtForm10IEAckNo2.Size = New System.Drawing.Size(237, 24)
        Me.txtForm10IEAckNo2.TabIndex = 229
        Me.ToolTip1.SetToolTip(Me.txtForm10IEAckNo2, "First Name")
        '
        'cboTaxnew1
        '
        Me.cboTaxnew1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaxnew1.DropDownWidth = 200
        Me.cboTaxnew1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTaxnew1.FormattingEnabled = True
        Me.cboTaxnew1.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboTaxnew1.Location = New System.Drawing.Point(620, 23)
        Me.cboTaxnew1.Margin = New System.Windows.Forms.Padding(4)
        Me.cboTaxnew1.Name = "cboTaxnew1"
        Me.cboTaxnew1.Size = New System.Drawing.Size(91, 25)
        Me.cboTaxnew1.TabIndex = 218
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(20, 23)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(530, 20)
        Me.Label5.TabIndex = 217
        Me.Label5.Text = "Have you ever opted for new tax regime u/s 115BAC in earlier years ?"
        '
        'mskForm10IEDate2
        '
        Me.mskForm10IEDate2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskForm10IEDate2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskForm10IEDate2.Location = New System.Drawing.Point(402, 237)
        Me.mskForm10IEDate2.Margin = New System.Windows.Forms.Padding(4)
        Me.mskForm10IEDate2.Mask = "00/00/0000"
        Me.mskForm10IEDate2.Name = "mskForm10IEDate2"
        Me.mskForm10IEDate2.Size = New System.Drawing.Size(109, 24)
        Me.mskForm10IEDate2.TabIndex = 230
        Me.mskForm10IEDate2.ValidatingType = GetType(Date)
        '
        'btnUpdateAll
        '
        Me.btnUpdateAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateAll.Location = New System.Drawing.Point(37, 566)
        Me.btnUpdateAll.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUpdateAll.Name = "btnUpdateAll"
        Me.btnUpdateAll.Size = New System.Drawing.Size(405, 39)
        Me.btnUpdateAll.TabIndex = 206
        Me.btnUpdateAll.Text = "Update for All Assessee."
        Me.ToolTip1.SetToolTip(Me.btnUpdateAll, "Update above details for All Assessee those")
        Me.btnUpdateAll.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(50, 477)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(857, 49)
        Me.Label4.TabIndex = 205
        Me.Label4.Text = "Assessee is required to file Form 10IE in case of option (Opting in now or  Opt o" & _
    "ut) on or before the due date of submission of return. In case of Continue to op" & _
    "t filled Previous Year Ack and Date"
        '
        'cboNewTaxRegimeAY2122
        '
        Me.cboNewTaxRegimeAY2122.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNewTaxRegimeAY2122.DropDownWidth = 200
        Me.cboNewTaxRegimeAY2122.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNewTaxRegimeAY2122.FormattingEnabled = True
        Me.cboNewTaxRegimeAY2122.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboNewTaxRegimeAY2122.Location = New System.Drawing.Point(581, 20)
        Me.cboNewTaxRegimeAY2122.Margin = New System.Windows.Forms.Padding(5)
        Me.cboNewTaxRegimeAY2122.Name = "cboNewTaxRegimeAY2122"
        Me.cboNewTaxRegimeAY2122.Size = New System.Drawing.Size(159, 25)
        Me.cboNewTaxRegimeAY2122.TabIndex = 202
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label174.Location = New System.Drawing.Point(35, 20)
        Me.Label174.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(536, 20)
        Me.Label174.TabIndex = 201
        Me.Label174.Text = "Have you opted for new tax regime and filed Form 10IE in AY 2021-22?"
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(657, 565)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(191, 39)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Save / Close"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblUploadFormBB
        '
        Me.lblUploadFormBB.AutoSize = True
        Me.lblUploadFormBB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUploadFormBB.Location = New System.Drawing.Point(330, 530)
        Me.lblUploadFormBB.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lblUploadFormBB.Name = "lblUploadFormBB"
        Me.lblUploadFormBB.Size = New System.Drawing.Size(288, 18)
        Me.lblUploadFormBB.TabIndex = 141
        Me.lblUploadFormBB.TabStop = True
        Me.lblUploadFormBB.Text = "Upload Form 10IE (New Tax Regime)"
        '
        'frm10IEReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1066, 670)
        Me.Controls.Add(Me.pnlSingleEntry)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frm10IEReport"
        Me.Text = "frm10IEReport"
        Me.pnlSingleEntry.ResumeLayout(False)
        Me.pnlSingleEntry.PerformLayout()
        Me.grbCurrent.ResumeLayout(False)
        Me.grbCurrent.PerformLayout()
        CType(Me.PicReferesh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb2324.ResumeLayout(False)
        Me.grb2324.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlSingleEntry As System.Windows.Forms.Panel
    Friend WithEvents txtForm10IEAckNo As System.Windows.Forms.TextBox
    Friend WithEvents mskForm10IEDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblUploadFormBB As System.Windows.Forms.LinkLabel
    Friend WithEvents rdoNotOpt As System.Windows.Forms.RadioButton
    Friend WithEvents rdoOptNow As System.Windows.Forms.RadioButton
    Friend WithEvents rdoContOpt As System.Windows.Forms.RadioButton
    Friend WithEvents cboNewTaxRegimeAY2122 As System.Windows.Forms.ComboBox
    Friend WithEvents rdoOptOut As System.Windows.Forms.RadioButton
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnUpdateAll As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PicReferesh As System.Windows.Forms.PictureBox
    Friend WithEvents grb2324 As System.Windows.Forms.GroupBox
    Friend WithEvents Label190 As System.Windows.Forms.Label
    Friend WithEvents Label189 As System.Windows.Forms.Label
    Friend WithEvents Label188 As System.Windows.Forms.Label
    Friend WithEvents CboAY1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtForm10IEAckNo1 As System.Windows.Forms.TextBox
    Friend WithEvents mskForm10IEDate1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents cboTaxnew1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents grbCurrent As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboTaxnew2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CboAY2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtForm10IEAckNo2 As System.Windows.Forms.TextBox
    Friend WithEvents mskForm10IEDate2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents rdoNotapp As System.Windows.Forms.RadioButton
End Class
