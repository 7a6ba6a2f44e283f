Partial Class frm10BBAY2023
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm10BBAY2023))
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Me.txtform10bnewDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtform10bnewDate.Location = New System.Drawing.Point(194, 910)
        Me.txtform10bnewDate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtform10bnewDate.Mask = "00/00/0000"
        Me.txtform10bnewDate.Name = "txtform10bnewDate"
        Me.txtform10bnewDate.Size = New System.Drawing.Size(282, 23)
        Me.txtform10bnewDate.TabIndex = 205
        Me.txtform10bnewDate.ValidatingType = GetType(Date)
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(26, 914)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(85, 16)
        Me.Label68.TabIndex = 204
        Me.Label68.Text = "Audit Date*"
        '
        'cboform10bnewautofilldropdown
        '
        Me.cboform10bnewautofilldropdown.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboform10bnewautofilldropdown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboform10bnewautofilldropdown.FormattingEnabled = True
        Me.cboform10bnewautofilldropdown.Items.AddRange(New Object() {"Select", "me", "us"})
        Me.cboform10bnewautofilldropdown.Location = New System.Drawing.Point(1435, 198)
        Me.cboform10bnewautofilldropdown.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboform10bnewautofilldropdown.Name = "cboform10bnewautofilldropdown"
        Me.cboform10bnewautofilldropdown.Size = New System.Drawing.Size(110, 24)
        Me.cboform10bnewautofilldropdown.TabIndex = 201
        Me.cboform10bnewautofilldropdown.Visible = False
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(98, 258)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(464, 17)
        Me.Label49.TabIndex = 200
        Me.Label49.Text = "have obtained all the information and explanations to the best of"
        '
        'cboautofilldropdown
        '
        Me.cboautofilldropdown.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboautofilldropdown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboautofilldropdown.FormattingEnabled = True
        Me.cboautofilldropdown.Items.AddRange(New Object() {"Select", "I", "We"})
        Me.cboautofilldropdown.Location = New System.Drawing.Point(22, 251)
        Me.cboautofilldropdown.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboautofilldropdown.Name = "cboautofilldropdown"
        Me.cboautofilldropdown.Size = New System.Drawing.Size(57, 24)
        Me.cboautofilldropdown.TabIndex = 199
        '
        'txtUdin3CB
        '
        Me.txtUdin3CB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUdin3CB.Location = New System.Drawing.Point(760, 976)
        Me.txtUdin3CB.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtUdin3CB.MaxLength = 18
        Me.txtUdin3CB.Name = "txtUdin3CB"
        Me.txtUdin3CB.Size = New System.Drawing.Size(528, 25)
        Me.txtUdin3CB.TabIndex = 197
        Me.ToolTip1.SetToolTip(Me.txtUdin3CB, "Unique Document Identification No 18 Character")
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(591, 979)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(161, 18)
        Me.Label48.TabIndex = 198
        Me.Label48.Text = "UDIN  (for Print Only )"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(26, 981)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(142, 17)
        Me.Label9.TabIndex = 177
        Me.Label9.Text = "Firm Name(for Print)"
        '
        'txtFirmName
        '
        Me.txtFirmName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFirmName.Location = New System.Drawing.Point(194, 978)
        Me.txtFirmName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFirmName.MaxLength = 35
        Me.txtFirmName.Name = "txtFirmName"
        Me.txtFirmName.Size = New System.Drawing.Size(282, 25)
        Me.txtFirmName.TabIndex = 176
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(24, 948)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(152, 16)
        Me.Label47.TabIndex = 175
        Me.Label47.Text = "Firm Registration No"
        '
        'txtform10bnewFirmnum
        '
        Me.txtform10bnewFirmnum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtform10bnewFirmnum.Location = New System.Drawing.Point(194, 944)
        Me.txtform10bnewFirmnum.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtform10bnewFirmnum.MaxLength = 10
        Me.txtform10bnewFirmnum.Name = "txtform10bnewFirmnum"
        Me.txtform10bnewFirmnum.Size = New System.Drawing.Size(282, 25)
        Me.txtform10bnewFirmnum.TabIndex = 174
        '
        'lblForm
        '
        Me.lblForm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForm.ForeColor = System.Drawing.Color.Blue
        Me.lblForm.Location = New System.Drawing.Point(32, 26)
        Me.lblForm.Name = "lblForm"
        Me.lblForm.Size = New System.Drawing.Size(1390, 76)
        Me.lblForm.TabIndex = 173
        Me.lblForm.Text = resources.GetString("lblForm.Text")
        '
        'Cboform10bnewCaName
        '
        Me.Cboform10bnewCaName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cboform10bnewCaName.FormattingEnabled = True
        Me.Cboform10bnewCaName.Location = New System.Drawing.Point(816, 842)
        Me.Cboform10bnewCaName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Cboform10bnewCaName.Name = "Cboform10bnewCaName"
        Me.Cboform10bnewCaName.Size = New System.Drawing.Size(470, 24)
        Me.Cboform10bnewCaName.TabIndex = 10
        '
        'txtdate
        '
        Me.txtdate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtdate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdate.Location = New System.Drawing.Point(1072, 939)
        Me.txtdate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtdate.Mask = "00/00/0000"
        Me.txtdate.Name = "txtdate"
        Me.txtdate.Size = New System.Drawing.Size(282, 23)
        Me.txtdate.TabIndex = 9
        Me.txtdate.ValidatingType = GetType(Date)
        Me.txtdate.Visible = False
        '
        'txtCAFirmAddress
        '
        Me.txtCAFirmAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCAFirmAddress.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCAFirmAddress.Location = New System.Drawing.Point(816, 874)
        Me.txtCAFirmAddress.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCAFirmAddress.MaxLength = 400
        Me.txtCAFirmAddress.Multiline = True
        Me.txtCAFirmAddress.Name = "txtCAFirmAddress"
        Me.txtCAFirmAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCAFirmAddress.Size = New System.Drawing.Size(472, 57)
        Me.txtCAFirmAddress.TabIndex = 11
        '
        'txtform10bnewPlace
        '
        Me.txtform10bnewPlace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtform10bnewPlace.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtform10bnewPlace.Location = New System.Drawing.Point(194, 850)
        Me.txtform10bnewPlace.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtform10bnewPlace.MaxLength = 100
        Me.txtform10bnewPlace.Name = "txtform10bnewPlace"
        Me.txtform10bnewPlace.Size = New System.Drawing.Size(282, 23)
        Me.txtform10bnewPlace.TabIndex = 8
        '
        'txtform10bnewMemberShipNum
        '
        Me.txtform10bnewMemberShipNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtform10bnewMemberShipNum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtform10bnewMemberShipNum.Location = New System.Drawing.Point(815, 939)
        Me.txtform10bnewMemberShipNum.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtform10bnewMemberShipNum.MaxLength = 6
        Me.txtform10bnewMemberShipNum.Name = "txtform10bnewMemberShipNum"
        Me.txtform10bnewMemberShipNum.Size = New System.Drawing.Size(213, 23)
        Me.txtform10bnewMemberShipNum.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.txtform10bnewMemberShipNum, "ARCA111111")
        '
        'txtform10bnewverName
        '
        Me.txtform10bnewverName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtform10bnewverName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtform10bnewverName.Location = New System.Drawing.Point(27, 155)
        Me.txtform10bnewverName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtform10bnewverName.MaxLength = 125
        Me.txtform10bnewverName.Name = "txtform10bnewverName"
        Me.txtform10bnewverName.Size = New System.Drawing.Size(949, 23)
        Me.txtform10bnewverName.TabIndex = 1
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.BackColor = System.Drawing.Color.Transparent
        Me.Label175.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label175.Location = New System.Drawing.Point(655, 939)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(164, 16)
        Me.Label175.TabIndex = 169
        Me.Label175.Text = "Membership Number *"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(24, 879)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(82, 16)
        Me.Label65.TabIndex = 163
        Me.Label65.Text = "IP Address"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(591, 845)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(231, 16)
        Me.Label63.TabIndex = 164
        Me.Label63.Text = "Name of Chartered Accountant *"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(736, 875)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(75, 16)
        Me.Label59.TabIndex = 165
        Me.Label59.Text = "Address *"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(24, 850)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(51, 16)
        Me.Label67.TabIndex = 162
        Me.Label67.Text = "Place*"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(29, 668)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(392, 16)
        Me.Label23.TabIndex = 39
        Me.Label23.Text = "Subject to the following observations or qualifications:"
        '
        'lbl6
        '
        Me.lbl6.AutoSize = True
        Me.lbl6.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl6.Location = New System.Drawing.Point(69, 624)
        Me.lbl6.Name = "lbl6"
        Me.lbl6.Size = New System.Drawing.Size(1133, 16)
        Me.lbl6.TabIndex = 37
        Me.lbl6.Text = "(ii) in the case of the Income and Expenditure account or Profit and Loss accoun" & _
    "t, of the income and application or profit or loss of its accounting year ending" & _
    " on"
        '
        'lbl5
        '
        Me.lbl5.AutoSize = True
        Me.lbl5.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl5.Location = New System.Drawing.Point(69, 565)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Size = New System.Drawing.Size(553, 16)
        Me.lbl5.TabIndex = 33
        Me.lbl5.Text = "(i) In the case of the balance sheet, of the state of affairs of the above named " & _
    ""
        '
        'lbl4
        '
        Me.lbl4.AutoSize = True
        Me.lbl4.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl4.Location = New System.Drawing.Point(29, 524)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(21, 16)
        Me.lbl4.TabIndex = 26
        Me.lbl4.Text = "In"
        '
        'txtform10bnewtextbook
        '
        Me.txtform10bnewtextbook.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtform10bnewtextbook.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtform10bnewtextbook.Location = New System.Drawing.Point(32, 399)
        Me.txtform10bnewtextbook.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtform10bnewtextbook.MaxLength = 2000
        Me.txtform10bnewtextbook.Multiline = True
        Me.txtform10bnewtextbook.Name = "txtform10bnewtextbook"
        Me.txtform10bnewtextbook.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtform10bnewtextbook.Size = New System.Drawing.Size(1443, 107)
        Me.txtform10bnewtextbook.TabIndex = 5
        '
        'lbl3
        '
        Me.lbl3.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3.Location = New System.Drawing.Point(17, 351)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(22, 29)
        Me.lbl3.TabIndex = 19
        Me.lbl3.Text = "In"
        '
        'lbl2
        '
        Me.lbl2.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.Location = New System.Drawing.Point(18, 290)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(24, 25)
        Me.lbl2.TabIndex = 8
        Me.lbl2.Text = "In"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(128, 125)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1207, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "have examined the balance sheet of   [name of the fund or trust or institution or" & _
    " any university or other educational institution or any hospital or other medica" & _
    "l institution] *"
        '
        'cboform10bnewIorWe
        '
        Me.cboform10bnewIorWe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboform10bnewIorWe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboform10bnewIorWe.FormattingEnabled = True
        Me.cboform10bnewIorWe.Items.AddRange(New Object() {"Select", "I", "We"})
        Me.cboform10bnewIorWe.Location = New System.Drawing.Point(31, 120)
        Me.cboform10bnewIorWe.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboform10bnewIorWe.Name = "cboform10bnewIorWe"
        Me.cboform10bnewIorWe.Size = New System.Drawing.Size(83, 24)
        Me.cboform10bnewIorWe.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(27, 197)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(1384, 35)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = resources.GetString("Label5.Text")
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.lblClearAddress)
        Me.TabPage2.Controls.Add(Me.Label51)
        Me.TabPage2.Controls.Add(Me.txtstate)
        Me.TabPage2.Controls.Add(Me.cbodistrict)
        Me.TabPage2.Controls.Add(Me.cboarea)
        Me.TabPage2.Controls.Add(Me.cbopostoffice)
        Me.TabPage2.Controls.Add(Me.cbootherAdd)
        Me.TabPage2.Controls.Add(Me.Label66)
        Me.TabPage2.Controls.Add(Me.cboAYBasic)
        Me.TabPage2.Controls.Add(Me.cboBasicState)
        Me.TabPage2.Controls.Add(Me.cboBasicCountry)
        Me.TabPage2.Controls.Add(Me.Label294)
        Me.TabPage2.Controls.Add(Me.txtdistrict)
        Me.TabPage2.Controls.Add(Me.Label295)
        Me.TabPage2.Controls.Add(Me.txtlocality)
        Me.TabPage2.Controls.Add(Me.Label296)
        Me.TabPage2.Controls.Add(Me.txtpostOffice)
        Me.TabPage2.Controls.Add(Me.Label293)
        Me.TabPage2.Controls.Add(Me.txtpincode)
        Me.TabPage2.Controls.Add(Me.Label292)
        Me.TabPage2.Controls.Add(Me.txtaddrLine2)
        Me.TabPage2.Controls.Add(Me.Label291)
        Me.TabPage2.Controls.Add(Me.txtaddrLine1)
        Me.TabPage2.Controls.Add(Me.Label290)
        Me.TabPage2.Controls.Add(Me.Label289)
        Me.TabPage2.Controls.Add(Me.Label287)
        Me.TabPage2.Controls.Add(Me.txtform10bnewAuditeeOthers)
        Me.TabPage2.Controls.Add(Me.cboform10bnewAuditeeDropdown)
        Me.TabPage2.Controls.Add(Me.cboform10bnewLegalRadio)
        Me.TabPage2.Controls.Add(Me.Label77)
        Me.TabPage2.Controls.Add(Me.Label78)
        Me.TabPage2.Controls.Add(Me.Label76)
        Me.TabPage2.Controls.Add(Me.txttodate)
        Me.TabPage2.Controls.Add(Me.txtFromdate)
        Me.TabPage2.Controls.Add(Me.Label75)
        Me.TabPage2.Controls.Add(Me.txtform10bnewauditeeAddress)
        Me.TabPage2.Controls.Add(Me.txtform10bnewauditeeName)
        Me.TabPage2.Controls.Add(Me.txtform10bnewPan)
        Me.TabPage2.Controls.Add(Me.Label74)
        Me.TabPage2.Controls.Add(Me.Label73)
        Me.TabPage2.Controls.Add(Me.Label72)
        Me.TabPage2.Controls.Add(Me.Label71)
        Me.TabPage2.Controls.Add(Me.Label70)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Location = New System.Drawing.Point(204, 4)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage2.Size = New System.Drawing.Size(1841, 955)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Basic Details, Legal Status "
        '
        'lblClearAddress
        '
        Me.lblClearAddress.AutoSize = True
        Me.lblClearAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblClearAddress.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClearAddress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblClearAddress.Location = New System.Drawing.Point(831, 367)
        Me.lblClearAddress.Name = "lblClearAddress"
        Me.lblClearAddress.Size = New System.Drawing.Size(20, 20)
        Me.lblClearAddress.TabIndex = 277
        Me.lblClearAddress.Text = "X"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Red
        Me.Label51.Location = New System.Drawing.Point(925, 459)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(185, 18)
        Me.Label51.TabIndex = 263
        Me.Label51.Text = "For foreign fill below info"
        '
        'txtstate
        '
        Me.txtstate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtstate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstate.Location = New System.Drawing.Point(893, 581)
        Me.txtstate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtstate.MaxLength = 500
        Me.txtstate.Multiline = True
        Me.txtstate.Name = "txtstate"
        Me.txtstate.Size = New System.Drawing.Size(244, 22)
        Me.txtstate.TabIndex = 262
        '
        'cbodistrict
        '
        Me.cbodistrict.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbodistrict.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbodistrict.FormattingEnabled = True
        Me.cbodistrict.Location = New System.Drawing.Point(607, 548)
        Me.cbodistrict.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbodistrict.Name = "cbodistrict"
        Me.cbodistrict.Size = New System.Drawing.Size(214, 24)
        Me.cbodistrict.TabIndex = 261
        '
        'cboarea
        '
        Me.cboarea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboarea.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboarea.FormattingEnabled = True
        Me.cboarea.Location = New System.Drawing.Point(607, 519)
        Me.cboarea.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboarea.Name = "cboarea"
        Me.cboarea.Size = New System.Drawing.Size(214, 24)
        Me.cboarea.TabIndex = 260
        '
        'cbopostoffice
        '
        Me.cbopostoffice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbopostoffice.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbopostoffice.FormattingEnabled = True
        Me.cbopostoffice.Location = New System.Drawing.Point(607, 487)
        Me.cbopostoffice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbopostoffice.Name = "cbopostoffice"
        Me.cbopostoffice.Size = New System.Drawing.Size(214, 24)
        Me.cbopostoffice.TabIndex = 259
        '
        'cbootherAdd
        '
        Me.cbootherAdd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbootherAdd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbootherAdd.FormattingEnabled = True
        Me.cbootherAdd.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbootherAdd.Location = New System.Drawing.Point(607, 328)
        Me.cbootherAdd.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbootherAdd.Name = "cbootherAdd"
        Me.cbootherAdd.Size = New System.Drawing.Size(78, 24)
        Me.cbootherAdd.TabIndex = 258
        Me.ToolTip1.SetToolTip(Me.cbootherAdd, resources.GetString("cbootherAdd.ToolTip"))
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Blue
        Me.Label66.Location = New System.Drawing.Point(762, 22)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(198, 38)
        Me.Label66.TabIndex = 257
        Me.Label66.Text = "       ANNEXURE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Statement of particulars"
        '
        'cboAYBasic
        '
        Me.cboAYBasic.AutoCompleteCustomSource.AddRange(New String() {"2006-2007", "2007-2008", "2008-2009", "2009-2010", "2010-2011", "2011-2012", "2012-2013", "2013-2014", "2014-2015"})
        Me.cboAYBasic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAYBasic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAYBasic.FormattingEnabled = True
        Me.cboAYBasic.Items.AddRange(New Object() {"2023-24", "2024-25", "2025-26", "2026-27"})
        Me.cboAYBasic.Location = New System.Drawing.Point(607, 170)
        Me.cboAYBasic.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboAYBasic.Name = "cboAYBasic"
        Me.cboAYBasic.Size = New System.Drawing.Size(111, 26)
        Me.cboAYBasic.TabIndex = 255
        '
        'cboBasicState
        '
        Me.cboBasicState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBasicState.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBasicState.FormattingEnabled = True
        Me.cboBasicState.Location = New System.Drawing.Point(607, 580)
        Me.cboBasicState.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboBasicState.Name = "cboBasicState"
        Me.cboBasicState.Size = New System.Drawing.Size(214, 24)
        Me.cboBasicState.TabIndex = 254
        '
        'cboBasicCountry
        '
        Me.cboBasicCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBasicCountry.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBasicCountry.FormattingEnabled = True
        Me.cboBasicCountry.Location = New System.Drawing.Point(607, 365)
        Me.cboBasicCountry.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboBasicCountry.Name = "cboBasicCountry"
        Me.cboBasicCountry.Size = New System.Drawing.Size(214, 24)
        Me.cboBasicCountry.TabIndex = 253
        '
        'Label294
        '
        Me.Label294.AutoSize = True
        Me.Label294.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label294.Location = New System.Drawing.Point(144, 581)
        Me.Label294.Name = "Label294"
        Me.Label294.Size = New System.Drawing.Size(55, 18)
        Me.Label294.TabIndex = 251
        Me.Label294.Text = "State *"
        '
        'txtdistrict
        '
        Me.txtdistrict.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtdistrict.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdistrict.Location = New System.Drawing.Point(893, 548)
        Me.txtdistrict.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtdistrict.MaxLength = 500
        Me.txtdistrict.Multiline = True
        Me.txtdistrict.Name = "txtdistrict"
        Me.txtdistrict.Size = New System.Drawing.Size(244, 22)
        Me.txtdistrict.TabIndex = 250
        '
        'Label295
        '
        Me.Label295.AutoSize = True
        Me.Label295.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label295.Location = New System.Drawing.Point(144, 552)
        Me.Label295.Name = "Label295"
        Me.Label295.Size = New System.Drawing.Size(69, 18)
        Me.Label295.TabIndex = 249
        Me.Label295.Text = "District *"
        '
        'txtlocality
        '
        Me.txtlocality.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtlocality.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlocality.Location = New System.Drawing.Point(893, 517)
        Me.txtlocality.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtlocality.MaxLength = 500
        Me.txtlocality.Multiline = True
        Me.txtlocality.Name = "txtlocality"
        Me.txtlocality.Size = New System.Drawing.Size(244, 22)
        Me.txtlocality.TabIndex = 248
        '
        'Label296
        '
        Me.Label296.AutoSize = True
        Me.Label296.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label296.Location = New System.Drawing.Point(144, 521)
        Me.Label296.Name = "Label296"
        Me.Label296.Size = New System.Drawing.Size(116, 18)
        Me.Label296.TabIndex = 247
        Me.Label296.Text = "Area / Locality *"
        '
        'txtpostOffice
        '
        Me.txtpostOffice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtpostOffice.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpostOffice.Location = New System.Drawing.Point(894, 487)
        Me.txtpostOffice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtpostOffice.MaxLength = 500
        Me.txtpostOffice.Multiline = True
        Me.txtpostOffice.Name = "txtpostOffice"
        Me.txtpostOffice.Size = New System.Drawing.Size(243, 22)
        Me.txtpostOffice.TabIndex = 246
        '
        'Label293
        '
        Me.Label293.AutoSize = True
        Me.Label293.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label293.Location = New System.Drawing.Point(144, 491)
        Me.Label293.Name = "Label293"
        Me.Label293.Size = New System.Drawing.Size(97, 18)
        Me.Label293.TabIndex = 245
        Me.Label293.Text = "Post Office *"
        '
        'txtpincode
        '
        Me.txtpincode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtpincode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpincode.Location = New System.Drawing.Point(608, 458)
        Me.txtpincode.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtpincode.MaxLength = 15
        Me.txtpincode.Multiline = True
        Me.txtpincode.Name = "txtpincode"
        Me.txtpincode.Size = New System.Drawing.Size(275, 22)
        Me.txtpincode.TabIndex = 244
        '
        'Label292
        '
        Me.Label292.AutoSize = True
        Me.Label292.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label292.Location = New System.Drawing.Point(144, 462)
        Me.Label292.Name = "Label292"
        Me.Label292.Size = New System.Drawing.Size(151, 18)
        Me.Label292.TabIndex = 243
        Me.Label292.Text = "Pin Code/ZIP Code *"
        '
        'txtaddrLine2
        '
        Me.txtaddrLine2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtaddrLine2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtaddrLine2.Location = New System.Drawing.Point(608, 427)
        Me.txtaddrLine2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtaddrLine2.MaxLength = 500
        Me.txtaddrLine2.Multiline = True
        Me.txtaddrLine2.Name = "txtaddrLine2"
        Me.txtaddrLine2.Size = New System.Drawing.Size(275, 22)
        Me.txtaddrLine2.TabIndex = 242
        '
        'Label291
        '
        Me.Label291.AutoSize = True
        Me.Label291.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label291.Location = New System.Drawing.Point(144, 431)
        Me.Label291.Name = "Label291"
        Me.Label291.Size = New System.Drawing.Size(212, 18)
        Me.Label291.TabIndex = 241
        Me.Label291.Text = "Road / Street / Block / Sector"
        '
        'txtaddrLine1
        '
        Me.txtaddrLine1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtaddrLine1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtaddrLine1.Location = New System.Drawing.Point(608, 397)
        Me.txtaddrLine1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtaddrLine1.MaxLength = 500
        Me.txtaddrLine1.Multiline = True
        Me.txtaddrLine1.Name = "txtaddrLine1"
        Me.txtaddrLine1.Size = New System.Drawing.Size(275, 22)
        Me.txtaddrLine1.TabIndex = 240
        '
        'Label290
        '
        Me.Label290.AutoSize = True
        Me.Label290.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label290.Location = New System.Drawing.Point(144, 400)
        Me.Label290.Name = "Label290"
        Me.Label290.Size = New System.Drawing.Size(162, 18)
        Me.Label290.TabIndex = 239
        Me.Label290.Text = "Flat / Door / Building *"
        '
        'Label289
        '
        Me.Label289.AutoSize = True
        Me.Label289.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label289.Location = New System.Drawing.Point(144, 372)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New System.Drawing.Size(74, 18)
        Me.Label289.TabIndex = 237
        Me.Label289.Text = "Country *"
        '
        'Label287
        '
        Me.Label287.AutoSize = True
        Me.Label287.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label287.Location = New System.Drawing.Point(744, 643)
        Me.Label287.Name = "Label287"
        Me.Label287.Size = New System.Drawing.Size(139, 18)
        Me.Label287.TabIndex = 235
        Me.Label287.Text = "For Other(Specify)"
        '
        'txtform10bnewAuditeeOthers
        '
        Me.txtform10bnewAuditeeOthers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtform10bnewAuditeeOthers.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtform10bnewAuditeeOthers.Location = New System.Drawing.Point(894, 640)
        Me.txtform10bnewAuditeeOthers.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtform10bnewAuditeeOthers.MaxLength = 100
        Me.txtform10bnewAuditeeOthers.Multiline = True
        Me.txtform10bnewAuditeeOthers.Name = "txtform10bnewAuditeeOthers"
        Me.txtform10bnewAuditeeOthers.Size = New System.Drawing.Size(243, 56)
        Me.txtform10bnewAuditeeOthers.TabIndex = 234
        '
        'cboform10bnewAuditeeDropdown
        '
        Me.cboform10bnewAuditeeDropdown.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboform10bnewAuditeeDropdown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboform10bnewAuditeeDropdown.FormattingEnabled = True
        Me.cboform10bnewAuditeeDropdown.Items.AddRange(New Object() {"Select", "1-Trust", "2-Society", "3-Company", "4-Others"})
        Me.cboform10bnewAuditeeDropdown.Location = New System.Drawing.Point(616, 640)
        Me.cboform10bnewAuditeeDropdown.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboform10bnewAuditeeDropdown.Name = "cboform10bnewAuditeeDropdown"
        Me.cboform10bnewAuditeeDropdown.Size = New System.Drawing.Size(116, 24)
        Me.cboform10bnewAuditeeDropdown.TabIndex = 233
        '
        'cboform10bnewLegalRadio
        '
        Me.cboform10bnewLegalRadio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboform10bnewLegalRadio.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboform10bnewLegalRadio.FormattingEnabled = True
        Me.cboform10bnewLegalRadio.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboform10bnewLegalRadio.Location = New System.Drawing.Point(616, 676)
        Me.cboform10bnewLegalRadio.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboform10bnewLegalRadio.Name = "cboform10bnewLegalRadio"
        Me.cboform10bnewLegalRadio.Size = New System.Drawing.Size(116, 24)
        Me.cboform10bnewLegalRadio.TabIndex = 232
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(134, 678)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(422, 18)
        Me.Label77.TabIndex = 230
        Me.Label77.Text = "8.Whether the auditee is established under an instrument?"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(135, 647)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(156, 18)
        Me.Label78.TabIndex = 229
        Me.Label78.Text = "7.Type of the auditee"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.Blue
        Me.Label76.Location = New System.Drawing.Point(134, 619)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(64, 19)
        Me.Label76.TabIndex = 228
        Me.Label76.Text = "LEGAL"
        '
        'txttodate
        '
        Me.txttodate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txttodate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttodate.Location = New System.Drawing.Point(769, 209)
        Me.txttodate.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txttodate.Mask = "00/00/0000"
        Me.txttodate.Name = "txttodate"
        Me.txttodate.Size = New System.Drawing.Size(138, 25)
        Me.txttodate.TabIndex = 227
        '
        'txtFromdate
        '
        Me.txtFromdate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFromdate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFromdate.Location = New System.Drawing.Point(607, 209)
        Me.txtFromdate.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.txtFromdate.Mask = "00/00/0000"
        Me.txtFromdate.Name = "txtFromdate"
        Me.txtFromdate.Size = New System.Drawing.Size(125, 25)
        Me.txtFromdate.TabIndex = 226
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(739, 215)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(23, 17)
        Me.Label75.TabIndex = 225
        Me.Label75.Text = "To"
        '
        'txtform10bnewauditeeAddress
        '
        Me.txtform10bnewauditeeAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtform10bnewauditeeAddress.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtform10bnewauditeeAddress.Location = New System.Drawing.Point(607, 248)
        Me.txtform10bnewauditeeAddress.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtform10bnewauditeeAddress.MaxLength = 400
        Me.txtform10bnewauditeeAddress.Multiline = True
        Me.txtform10bnewauditeeAddress.Name = "txtform10bnewauditeeAddress"
        Me.txtform10bnewauditeeAddress.Size = New System.Drawing.Size(530, 73)
        Me.txtform10bnewauditeeAddress.TabIndex = 222
        '
        'txtform10bnewauditeeName
        '
        Me.txtform10bnewauditeeName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtform10bnewauditeeName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtform10bnewauditeeName.Location = New System.Drawing.Point(607, 137)
        Me.txtform10bnewauditeeName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtform10bnewauditeeName.MaxLength = 250
        Me.txtform10bnewauditeeName.Name = "txtform10bnewauditeeName"
        Me.txtform10bnewauditeeName.Size = New System.Drawing.Size(530, 23)
        Me.txtform10bnewauditeeName.TabIndex = 219
        '
        'txtform10bnewPan
        '
        Me.txtform10bnewPan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtform10bnewPan.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtform10bnewPan.Location = New System.Drawing.Point(607, 106)
        Me.txtform10bnewPan.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtform10bnewPan.MaxLength = 10
        Me.txtform10bnewPan.Name = "txtform10bnewPan"
        Me.txtform10bnewPan.Size = New System.Drawing.Size(243, 23)
        Me.txtform10bnewPan.TabIndex = 218
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.Blue
        Me.Label74.Location = New System.Drawing.Point(123, 61)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(132, 19)
        Me.Label74.TabIndex = 217
        Me.Label74.Text = "BASIC DETAILS"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(125, 330)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(236, 18)
        Me.Label73.TabIndex = 216
        Me.Label73.Text = "6. Other addresses, if applicable"
        Me.ToolTip1.SetToolTip(Me.Label73, resources.GetString("Label73.ToolTip"))
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(125, 254)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(266, 18)
        Me.Label72.TabIndex = 215
        Me.Label72.Text = "5. Registered Address of the auditee"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(123, 214)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(124, 18)
        Me.Label71.TabIndex = 214
        Me.Label71.Text = "4. Previous Year"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(123, 178)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(144, 18)
        Me.Label70.TabIndex = 213
        Me.Label70.Text = "3. Assessment Year"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(123, 146)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(166, 18)
        Me.Label26.TabIndex = 212
        Me.Label26.Text = "2. Name of the auditee"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(123, 112)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(151, 18)
        Me.Label22.TabIndex = 211
        Me.Label22.Text = "1.PAN of the auditee"
        '
        'TabPage8
        '
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage8.Controls.Add(Me.chk10a)
        Me.TabPage8.Controls.Add(Me.chk9)
        Me.TabPage8.Controls.Add(Me.btnFillManagement)
        Me.TabPage8.Controls.Add(Me.Label90)
        Me.TabPage8.Controls.Add(Me.sprManagement2)
        Me.TabPage8.Controls.Add(Me.sprManagement1)
        Me.TabPage8.Controls.Add(Me.Label86)
        Me.TabPage8.Controls.Add(Me.Label88)
        Me.TabPage8.Location = New System.Drawing.Point(204, 4)
        Me.TabPage8.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage8.Size = New System.Drawing.Size(1841, 955)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "and Management"
        '
        'chk10a
        '
        Me.chk10a.AutoSize = True
        Me.chk10a.BackColor = System.Drawing.Color.SteelBlue
        Me.chk10a.Location = New System.Drawing.Point(450, 514)
        Me.chk10a.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chk10a.Name = "chk10a"
        Me.chk10a.Size = New System.Drawing.Size(18, 17)
        Me.chk10a.TabIndex = 402
        Me.ToolTip1.SetToolTip(Me.chk10a, "Check and Unchecked For Maximised & Minimised")
        Me.chk10a.UseVisualStyleBackColor = False
        '
        'chk9
        '
        Me.chk9.AutoSize = True
        Me.chk9.BackColor = System.Drawing.Color.SteelBlue
        Me.chk9.Location = New System.Drawing.Point(463, 118)
        Me.chk9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chk9.Name = "chk9"
        Me.chk9.Size = New System.Drawing.Size(18, 17)
        Me.chk9.TabIndex = 401
        Me.ToolTip1.SetToolTip(Me.chk9, "Check and Unchecked For Maximised & Minimised")
        Me.chk9.UseVisualStyleBackColor = False
        '
        'btnFillManagement
        '
        Me.btnFillManagement.BackColor = System.Drawing.Color.Gold
        Me.btnFillManagement.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFillManagement.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFillManagement.ForeColor = System.Drawing.Color.Red
        Me.btnFillManagement.Location = New System.Drawing.Point(294, 17)
        Me.btnFillManagement.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFillManagement.Name = "btnFillManagement"
        Me.btnFillManagement.Size = New System.Drawing.Size(288, 28)
        Me.btnFillManagement.TabIndex = 400
        Me.btnFillManagement.Text = "Fill From Trust Details-Trustee Details"
        Me.ToolTip1.SetToolTip(Me.btnFillManagement, "Fill From Trust Details Form")
        Me.btnFillManagement.UseVisualStyleBackColor = False
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(61, 474)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(1362, 36)
        Me.Label90.TabIndex = 265
        Me.Label90.Text = resources.GetString("Label90.Text")
        '
        'sprManagement2
        '
        Me.sprManagement2.About = "3.0.2004.2005"
        Me.sprManagement2.AccessibleDescription = "sprManagement2, Sheet1, Row 0, Column 0, "
        Me.sprManagement2.BackColor = System.Drawing.Color.Transparent
        Me.sprManagement2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprManagement2.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprManagement2.ContextMenuStrip = Me.mnuSpread
        Me.sprManagement2.EditModeReplace = True
        Me.sprManagement2.Location = New System.Drawing.Point(64, 539)
        Me.sprManagement2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.sprManagement2.Name = "sprManagement2"
        NamedStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle1.Parent = "DataAreaDefault"
        NamedStyle2.BackColor = System.Drawing.Color.White
        TextCellType1.MaxLength = 60
        NamedStyle2.CellType = TextCellType1
        NamedStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle2.Parent = "DataAreaDefault"
        TextCellType2.MaxLength = 60
        NamedStyle3.CellType = TextCellType2
        NamedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.DecimalSeparator = "."
        NumberCellType1.MaximumValue = 999999999999.0R
        NumberCellType1.MinimumValue = 0R
        NumberCellType1.Separator = ","
        NamedStyle4.CellType = NumberCellType1
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprManagement2.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4})
        Me.sprManagement2.RetainSelectionBlock = False
        Me.sprManagement2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprManagement2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprManagement2_Sheet1})
        Me.sprManagement2.Size = New System.Drawing.Size(1460, 198)
        Me.sprManagement2.TabIndex = 264
        Me.sprManagement2.TabStripRatio = 0.6R
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprManagement2.TextTipAppearance = TipAppearance1
        Me.sprManagement2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprManagement2.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'mnuSpread
        '
        Me.mnuSpread.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuSpread.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sprDeleteRow, Me.sprAddRow})
        Me.mnuSpread.Name = "mnuSpread"
        Me.mnuSpread.Size = New System.Drawing.Size(156, 52)
        '
        'sprDeleteRow
        '
        Me.sprDeleteRow.Name = "sprDeleteRow"
        Me.sprDeleteRow.Size = New System.Drawing.Size(155, 24)
        Me.sprDeleteRow.Text = "Delete Row"
        '
        'sprAddRow
        '
        Me.sprAddRow.Name = "sprAddRow"
        Me.sprAddRow.Size = New System.Drawing.Size(155, 24)
        Me.sprAddRow.Text = "Add Row"
        '
        'sprManagement2_Sheet1
        '
        Me.sprManagement2_Sheet1.Reset()
        Me.sprManagement2_Sheet1.SheetName = "Sheet1"
        Me.sprManagement2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprManagement2_Sheet1.ColumnCount = 16
        Me.sprManagement2_Sheet1.RowCount = 2
        Me.sprManagement2_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprManagement2_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name"
        Me.sprManagement2_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Whether PAN or Aadhar number is available?"
        Me.sprManagement2_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "ID Code"
        Me.sprManagement2_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Unique Identification Number"
        Me.sprManagement2_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Non-individual person [as mentioned in row no 9(a)] in which beneficial ownershi" & _
    "p held *"
        Me.sprManagement2_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Percentage of beneficial ownership *"
        Me.sprManagement2_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprManagement2_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Whether there is any change during previous year of audit "
        Me.sprManagement2_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprManagement2_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "If yes, specify the change"
        Me.sprManagement2_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Country *"
        Me.sprManagement2_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Flat / Door / Building *"
        Me.sprManagement2_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Road / Street / Block / Sector"
        Me.sprManagement2_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "PIN/ZIP Code"
        Me.sprManagement2_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Post Office *"
        Me.sprManagement2_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Area/ Locality *"
        Me.sprManagement2_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "District *"
        Me.sprManagement2_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "State *"
        Me.sprManagement2_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprManagement2_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprManagement2_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprManagement2_Sheet1.ColumnHeader.Rows.Get(0).Height = 47.0!
        Me.sprManagement2_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        TextCellType3.MaxLength = 500
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprManagement2_Sheet1.Columns.Get(0).CellType = TextCellType3
        Me.sprManagement2_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprManagement2_Sheet1.Columns.Get(0).Label = "Name"
        Me.sprManagement2_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprManagement2_Sheet1.Columns.Get(0).Width = 220.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType1.ItemData = New String() {"Y", "N"}
        ComboBoxCellType1.Items = New String() {"Yes", "No"}
        Me.sprManagement2_Sheet1.Columns.Get(1).CellType = ComboBoxCellType1
        Me.sprManagement2_Sheet1.Columns.Get(1).Label = "Whether PAN or Aadhar number is available?"
        Me.sprManagement2_Sheet1.Columns.Get(1).Width = 135.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType2.ItemData = New String() {"1", "2", "3", "4", "5", "6", "7"}
        ComboBoxCellType2.Items = New String() {"PAN", "Aadhar Number", "Taxpayer Identification Number of the country where the person resides", "Passport number", "Elector's photo identity number", "Driving License number", "Ration card numbe" & _
        "r"}
        Me.sprManagement2_Sheet1.Columns.Get(2).CellType = ComboBoxCellType2
        Me.sprManagement2_Sheet1.Columns.Get(2).Label = "ID Code"
        Me.sprManagement2_Sheet1.Columns.Get(2).Width = 118.0!
    End Sub

End Class
