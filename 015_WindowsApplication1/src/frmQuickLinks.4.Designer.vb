Partial Class frmQuickLinks
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.lblLinkAadhar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinkAadhar.Location = New System.Drawing.Point(589, 20)
        Me.lblLinkAadhar.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLinkAadhar.Name = "lblLinkAadhar"
        Me.lblLinkAadhar.Size = New System.Drawing.Size(39, 18)
        Me.lblLinkAadhar.TabIndex = 59
        Me.lblLinkAadhar.TabStop = True
        Me.lblLinkAadhar.Text = "Link"
        Me.ToolTip1.SetToolTip(Me.lblLinkAadhar, "Click here to link  Aadhar in DIT")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(216, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 20)
        Me.Label1.TabIndex = 58
        Me.Label1.Text = "Aadhar No"
        '
        'txtAadharNo
        '
        Me.txtAadharNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtAadharNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAadharNo.Location = New System.Drawing.Point(383, 20)
        Me.txtAadharNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAadharNo.Name = "txtAadharNo"
        Me.txtAadharNo.Size = New System.Drawing.Size(202, 24)
        Me.txtAadharNo.TabIndex = 57
        '
        'txtPAN
        '
        Me.txtPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPAN.Location = New System.Drawing.Point(75, 53)
        Me.txtPAN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.Size = New System.Drawing.Size(133, 24)
        Me.txtPAN.TabIndex = 35
        '
        'chkPassword
        '
        Me.chkPassword.AutoSize = True
        Me.chkPassword.Location = New System.Drawing.Point(593, 54)
        Me.chkPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPassword.Name = "chkPassword"
        Me.chkPassword.Size = New System.Drawing.Size(18, 17)
        Me.chkPassword.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.chkPassword, "Show Password")
        Me.chkPassword.UseVisualStyleBackColor = True
        '
        'txtDOB
        '
        Me.txtDOB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDOB.Location = New System.Drawing.Point(744, 20)
        Me.txtDOB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDOB.Mask = "00/00/0000"
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.Size = New System.Drawing.Size(202, 24)
        Me.txtDOB.TabIndex = 8
        Me.txtDOB.ValidatingType = GetType(Date)
        '
        'txtPANAndDOB
        '
        Me.txtPANAndDOB.BackColor = System.Drawing.SystemColors.Window
        Me.txtPANAndDOB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPANAndDOB.Location = New System.Drawing.Point(744, 53)
        Me.txtPANAndDOB.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPANAndDOB.Name = "txtPANAndDOB"
        Me.txtPANAndDOB.ReadOnly = True
        Me.txtPANAndDOB.Size = New System.Drawing.Size(202, 24)
        Me.txtPANAndDOB.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.txtPANAndDOB, "Password to open PDF Document")
        '
        'cboAY
        '
        Me.cboAY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAY.FormattingEnabled = True
        Me.cboAY.Location = New System.Drawing.Point(75, 20)
        Me.cboAY.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAY.Name = "cboAY"
        Me.cboAY.Size = New System.Drawing.Size(132, 25)
        Me.cboAY.TabIndex = 10
        '
        'txtEFillingPassword
        '
        Me.txtEFillingPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEFillingPassword.Location = New System.Drawing.Point(383, 53)
        Me.txtEFillingPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEFillingPassword.Name = "txtEFillingPassword"
        Me.txtEFillingPassword.Size = New System.Drawing.Size(202, 24)
        Me.txtEFillingPassword.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(636, 52)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 20)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "PAN && DOB"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(636, 26)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 20)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "DOB / DOI"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(216, 57)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(152, 20)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "e-Filling Password "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(25, 23)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = " A.Y."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(25, 57)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "PAN"
        '
        'gpb3
        '
        Me.gpb3.Controls.Add(Me.Label8)
        Me.gpb3.Controls.Add(Me.cboStatus)
        Me.gpb3.Controls.Add(Me.cboResStatus)
        Me.gpb3.Controls.Add(Me.Label2)
        Me.gpb3.Controls.Add(Me.txtDOB1)
        Me.gpb3.Controls.Add(Me.Label35)
        Me.gpb3.Controls.Add(Me.btnSubmit)
        Me.gpb3.Controls.Add(Me.txtAns2)
        Me.gpb3.Controls.Add(Me.txtAns1)
        Me.gpb3.Controls.Add(Me.cboq2)
        Me.gpb3.Controls.Add(Me.cboq1)
        Me.gpb3.Controls.Add(Me.txtPhone)
        Me.gpb3.Controls.Add(Me.txtPassword)
        Me.gpb3.Controls.Add(Me.txtEmail)
        Me.gpb3.Controls.Add(Me.txtSname)
        Me.gpb3.Controls.Add(Me.txtMname)
        Me.gpb3.Controls.Add(Me.txtFname)
        Me.gpb3.Controls.Add(Me.txtUID)
        Me.gpb3.Controls.Add(Me.Label32)
        Me.gpb3.Controls.Add(Me.Label31)
        Me.gpb3.Controls.Add(Me.Label30)
        Me.gpb3.Controls.Add(Me.Label29)
        Me.gpb3.Controls.Add(Me.Label28)
        Me.gpb3.Controls.Add(Me.Label27)
        Me.gpb3.Controls.Add(Me.Label26)
        Me.gpb3.Controls.Add(Me.Label25)
        Me.gpb3.Controls.Add(Me.Label24)
        Me.gpb3.Controls.Add(Me.Label23)
        Me.gpb3.Controls.Add(Me.Label22)
        Me.gpb3.Controls.Add(Me.Label21)
        Me.gpb3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpb3.Location = New System.Drawing.Point(797, 66)
        Me.gpb3.Margin = New System.Windows.Forms.Padding(4)
        Me.gpb3.Name = "gpb3"
        Me.gpb3.Padding = New System.Windows.Forms.Padding(4)
        Me.gpb3.Size = New System.Drawing.Size(138, 60)
        Me.gpb3.TabIndex = 4
        Me.gpb3.TabStop = False
        Me.gpb3.Text = "PAN Registration for e-Filling"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(331, 212)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 20)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "Res Status"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"Individual", "HUF", "Firm", "Professional Firm", "Unregistered Firm", "Limited Liability Firm", "AOP", "AOP(Trust)", "Trust/Institution Regd u/s 12A", "BOI", "Co-operative Society", "Private Company", "Public Company", "Foreign Company", "Local Authority", "Artificial Juridical Person", "Private Discretionary Trust"})
        Me.cboStatus.Location = New System.Drawing.Point(129, 208)
        Me.cboStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(195, 26)
        Me.cboStatus.TabIndex = 31
        '
        'cboResStatus
        '
        Me.cboResStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cboResStatus.FormattingEnabled = True
        Me.cboResStatus.Items.AddRange(New Object() {"Resident", "Non-Resident", "R-NOR"})
        Me.cboResStatus.Location = New System.Drawing.Point(439, 208)
        Me.cboResStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.cboResStatus.Name = "cboResStatus"
        Me.cboResStatus.Size = New System.Drawing.Size(189, 26)
        Me.cboResStatus.TabIndex = 32
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 213)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 20)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "PAN Status"
        '
        'txtDOB1
        '
        Me.txtDOB1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDOB1.Location = New System.Drawing.Point(499, 37)
        Me.txtDOB1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDOB1.Mask = "00/00/0000"
        Me.txtDOB1.Name = "txtDOB1"
        Me.txtDOB1.Size = New System.Drawing.Size(131, 26)
        Me.txtDOB1.TabIndex = 29
        Me.txtDOB1.ValidatingType = GetType(Date)
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(159, 405)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(445, 20)
        Me.Label35.TabIndex = 28
        Me.Label35.Text = "[Password Present in Master it means already Registered]"
        '
        'btnSubmit
        '
        Me.btnSubmit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSubmit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnSubmit.Location = New System.Drawing.Point(308, 453)
        Me.btnSubmit.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(140, 31)
        Me.btnSubmit.TabIndex = 10
        Me.btnSubmit.Text = "&Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        Me.btnSubmit.Visible = False
        '
        'txtAns2
        '
        Me.txtAns2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAns2.Location = New System.Drawing.Point(268, 354)
        Me.txtAns2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAns2.Name = "txtAns2"
        Me.txtAns2.Size = New System.Drawing.Size(362, 26)
        Me.txtAns2.TabIndex = 23
        '
        'txtAns1
        '
        Me.txtAns1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAns1.Location = New System.Drawing.Point(268, 283)
        Me.txtAns1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAns1.Name = "txtAns1"
        Me.txtAns1.Size = New System.Drawing.Size(362, 26)
        Me.txtAns1.TabIndex = 22
        '
        'cboq2
        '
        Me.cboq2.FormattingEnabled = True
        Me.cboq2.Items.AddRange(New Object() {"Select ", "What is your pet name?", "What is your mothers maiden name?", "What is your first school name?", "What is your favorite time pass?", "Last 4 digits of your fathers mobile number", "Last 4 digits of your mothers mobile number", "Which is your favorite sports person", "What is the name of your favorite teacher", "What is the name of your favorite childhood friend?", "What is the first name of your oldest child?", "What is your oldest sibling's (brother or sister) first name?", "What school did you attend for sixth grade/class?", "In what city does your nearest sibling live?", "What is your oldest sibling's birthday month and year? (e.g., January 1900)", "In what city or town was your first job?"})
        Me.cboq2.Location = New System.Drawing.Point(268, 319)
        Me.cboq2.Margin = New System.Windows.Forms.Padding(4)
        Me.cboq2.Name = "cboq2"
        Me.cboq2.Size = New System.Drawing.Size(361, 28)
        Me.cboq2.TabIndex = 21
        '
        'cboq1
        '
        Me.cboq1.FormattingEnabled = True
        Me.cboq1.Items.AddRange(New Object() {"Select ", "In what city or town was your first job?", "What is your pet name?", "What is your mothers maiden name?", "What is your first school name?", "What is your favorite time pass?", "Last 4 digits of your father's mobile number", "Last 4 digits of your mother's mobile number", "Which is your favorite sports person", "What is the name of your favorite teacher", "What is the name of your favorite childhood friend?", "What is the first name of your oldest child?", "What is your oldest sibling's (brother or sister) first name?", "What school did you attend for sixth grade/class?", "In what city does your nearest sibling live?", "What is your oldest sibling's birthday month and year? (e.g., January 1900)"})
        Me.cboq1.Location = New System.Drawing.Point(268, 247)
        Me.cboq1.Margin = New System.Windows.Forms.Padding(4)
        Me.cboq1.Name = "cboq1"
        Me.cboq1.Size = New System.Drawing.Size(361, 28)
        Me.cboq1.TabIndex = 20
        '
        'txtPhone
        '
        Me.txtPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPhone.Location = New System.Drawing.Point(439, 174)
        Me.txtPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPhone.MaxLength = 10
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(191, 26)
        Me.txtPhone.TabIndex = 19
        '
        'txtPassword
        '
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Location = New System.Drawing.Point(131, 174)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPassword.MaxLength = 30
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(195, 26)
        Me.txtPassword.TabIndex = 18
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Location = New System.Drawing.Point(131, 140)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(499, 26)
        Me.txtEmail.TabIndex = 17
        '
        'txtSname
        '
        Me.txtSname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSname.Location = New System.Drawing.Point(131, 107)
        Me.txtSname.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSname.MaxLength = 200
        Me.txtSname.Name = "txtSname"
        Me.txtSname.Size = New System.Drawing.Size(499, 26)
        Me.txtSname.TabIndex = 16
        '
        'txtMname
        '
        Me.txtMname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMname.Location = New System.Drawing.Point(467, 75)
        Me.txtMname.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMname.MaxLength = 150
        Me.txtMname.Name = "txtMname"
        Me.txtMname.Size = New System.Drawing.Size(163, 26)
        Me.txtMname.TabIndex = 15
        '
        'txtFname
        '
        Me.txtFname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFname.Location = New System.Drawing.Point(131, 75)
        Me.txtFname.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFname.MaxLength = 150
        Me.txtFname.Name = "txtFname"
        Me.txtFname.Size = New System.Drawing.Size(205, 26)
        Me.txtFname.TabIndex = 14
        '
        'txtUID
        '
        Me.txtUID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUID.Location = New System.Drawing.Point(131, 37)
        Me.txtUID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUID.Name = "txtUID"
        Me.txtUID.Size = New System.Drawing.Size(169, 26)
        Me.txtUID.TabIndex = 12
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(11, 354)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(199, 20)
        Me.Label32.TabIndex = 11
        Me.Label32.Text = "Secondary Your Answer *"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(11, 322)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(221, 20)
        Me.Label31.TabIndex = 10
        Me.Label31.Text = "Secondary Secret question *"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(11, 283)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(178, 20)
        Me.Label30.TabIndex = 9
        Me.Label30.Text = "Primary Your Answer *"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(11, 251)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(204, 20)
        Me.Label29.TabIndex = 8
        Me.Label29.Text = "Primary Secret Question *"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(327, 176)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(95, 20)
        Me.Label28.TabIndex = 7
        Me.Label28.Text = "Mobile No *"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(11, 177)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(94, 20)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "Password *"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(11, 140)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(62, 20)
        Me.Label26.TabIndex = 5
        Me.Label26.Text = "Email *"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(11, 107)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(87, 20)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "Surname *"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(344, 80)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(107, 20)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "Middle Name"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(11, 78)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(92, 20)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "First Name"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(367, 41)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(63, 20)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = " DOB *"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(11, 41)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(54, 20)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "PAN *"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnClose)
        Me.Panel2.Controls.Add(Me.btnAudit)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 731)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1481, 65)
        Me.Panel2.TabIndex = 43
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnClose.Location = New System.Drawing.Point(561, 6)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(140, 31)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnAudit
        '
        Me.btnAudit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAudit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAudit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAudit.Location = New System.Drawing.Point(707, 6)
        Me.btnAudit.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAudit.Name = "btnAudit"
        Me.btnAudit.Size = New System.Drawing.Size(171, 31)
        Me.btnAudit.TabIndex = 42
        Me.btnAudit.Text = "Delete Temp File"
        Me.btnAudit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnAudit, "Delete temporary files in computer")
        Me.btnAudit.UseVisualStyleBackColor = True
        '
        'gpb4
        '
        Me.gpb4.Controls.Add(Me.txtMICR)
        Me.gpb4.Controls.Add(Me.LinkLabel36)
        Me.gpb4.Controls.Add(Me.LinkLabel35)
        Me.gpb4.Controls.Add(Me.LinkLabel34)
        Me.gpb4.Controls.Add(Me.LinkLabel33)
        Me.gpb4.Controls.Add(Me.Label12)
        Me.gpb4.Controls.Add(Me.LinkLabel26)
        Me.gpb4.Controls.Add(Me.LinkLabel27)
        Me.gpb4.Controls.Add(Me.LinkLabel28)
        Me.gpb4.Controls.Add(Me.LinkLabel29)
        Me.gpb4.Controls.Add(Me.LinkLabel30)
        Me.gpb4.Controls.Add(Me.lnkTaxCalculation)
        Me.gpb4.Controls.Add(Me.lnkDSCUtility)
        Me.gpb4.Controls.Add(Me.LinkLabel1)
        Me.gpb4.Controls.Add(Me.LinkLabel18)
        Me.gpb4.Controls.Add(Me.LinkLabel31)
        Me.gpb4.Controls.Add(Me.LinkLabel32)
        Me.gpb4.Controls.Add(Me.LinkLabel17)
        Me.gpb4.Controls.Add(Me.LinkLabel2)
        Me.gpb4.Controls.Add(Me.LinkLabel25)
        Me.gpb4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpb4.Location = New System.Drawing.Point(1058, 76)
        Me.gpb4.Margin = New System.Windows.Forms.Padding(4)
        Me.gpb4.Name = "gpb4"
        Me.gpb4.Padding = New System.Windows.Forms.Padding(4)
        Me.gpb4.Size = New System.Drawing.Size(133, 59)
        Me.gpb4.TabIndex = 5
        Me.gpb4.TabStop = False
        Me.gpb4.Text = "Other Links"
        '
        'txtMICR
        '
        Me.txtMICR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMICR.Location = New System.Drawing.Point(291, 293)
        Me.txtMICR.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMICR.MaxLength = 9
        Me.txtMICR.Name = "txtMICR"
        Me.txtMICR.Size = New System.Drawing.Size(107, 26)
        Me.txtMICR.TabIndex = 21
        '
        'LinkLabel36
        '
        Me.LinkLabel36.AutoSize = True
        Me.LinkLabel36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel36.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel36.Location = New System.Drawing.Point(16, 543)
        Me.LinkLabel36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel36.Name = "LinkLabel36"
        Me.LinkLabel36.Size = New System.Drawing.Size(253, 18)
        Me.LinkLabel36.TabIndex = 20
        Me.LinkLabel36.TabStop = True
        Me.LinkLabel36.Text = "4.  Biometric Attendence System"
        '
        'LinkLabel35
        '
        Me.LinkLabel35.AutoSize = True
        Me.LinkLabel35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel35.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel35.Location = New System.Drawing.Point(16, 508)
        Me.LinkLabel35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel35.Name = "LinkLabel35"
        Me.LinkLabel35.Size = New System.Drawing.Size(210, 18)
        Me.LinkLabel35.TabIndex = 19
        Me.LinkLabel35.TabStop = True
        Me.LinkLabel35.Text = "3.  TaxPro Payroll Solution"
        '
        'LinkLabel34
        '
        Me.LinkLabel34.AutoSize = True
        Me.LinkLabel34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel34.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel34.Location = New System.Drawing.Point(16, 474)
        Me.LinkLabel34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel34.Name = "LinkLabel34"
        Me.LinkLabel34.Size = New System.Drawing.Size(235, 18)
        Me.LinkLabel34.TabIndex = 18
        Me.LinkLabel34.TabStop = True
        Me.LinkLabel34.Text = "2.  TaxPro  Product Download"
        '
        'LinkLabel33
        '
        Me.LinkLabel33.AutoSize = True
        Me.LinkLabel33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel33.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel33.Location = New System.Drawing.Point(16, 439)
        Me.LinkLabel33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel33.Name = "LinkLabel33"
        Me.LinkLabel33.Size = New System.Drawing.Size(222, 18)
        Me.LinkLabel33.TabIndex = 17
        Me.LinkLabel33.TabStop = True
        Me.LinkLabel33.Text = "1.  TaxPro  Product Updates"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(89, 414)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 17)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "TaxPro Related"
        '
        'LinkLabel26
        '
        Me.LinkLabel26.AutoSize = True
        Me.LinkLabel26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel26.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel26.Location = New System.Drawing.Point(16, 354)
        Me.LinkLabel26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel26.Name = "LinkLabel26"
        Me.LinkLabel26.Size = New System.Drawing.Size(157, 18)
        Me.LinkLabel26.TabIndex = 14
        Me.LinkLabel26.TabStop = True
        Me.LinkLabel26.Text = "TRACES / TDSCPC"
        '
        'LinkLabel27
        '
        Me.LinkLabel27.AutoSize = True
        Me.LinkLabel27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel27.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel27.Location = New System.Drawing.Point(16, 324)
        Me.LinkLabel27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel27.Name = "LinkLabel27"
        Me.LinkLabel27.Size = New System.Drawing.Size(161, 18)
        Me.LinkLabel27.TabIndex = 13
        Me.LinkLabel27.TabStop = True
        Me.LinkLabel27.Text = "Search Online MICR"
        '
        'LinkLabel28
        '
        Me.LinkLabel28.AutoSize = True
        Me.LinkLabel28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel28.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel28.Location = New System.Drawing.Point(469, 395)
        Me.LinkLabel28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel28.Name = "LinkLabel28"
        Me.LinkLabel28.Size = New System.Drawing.Size(44, 18)
        Me.LinkLabel28.TabIndex = 12
        Me.LinkLabel28.TabStop = True
        Me.LinkLabel28.Text = "MCA"
        '
        'LinkLabel29
        '
        Me.LinkLabel29.AutoSize = True
        Me.LinkLabel29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel29.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel29.Location = New System.Drawing.Point(469, 369)
        Me.LinkLabel29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel29.Name = "LinkLabel29"
        Me.LinkLabel29.Size = New System.Drawing.Size(52, 18)
        Me.LinkLabel29.TabIndex = 11
        Me.LinkLabel29.TabStop = True
        Me.LinkLabel29.Text = "NSDL"
        '
        'LinkLabel30
        '
        Me.LinkLabel30.AutoSize = True
        Me.LinkLabel30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel30.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel30.Location = New System.Drawing.Point(469, 342)
        Me.LinkLabel30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel30.Name = "LinkLabel30"
        Me.LinkLabel30.Size = New System.Drawing.Size(42, 18)
        Me.LinkLabel30.TabIndex = 10
        Me.LinkLabel30.TabStop = True
        Me.LinkLabel30.Text = "GST"
        '
        'lnkTaxCalculation
        '
        Me.lnkTaxCalculation.AutoSize = True
        Me.lnkTaxCalculation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkTaxCalculation.Location = New System.Drawing.Point(17, 36)
        Me.lnkTaxCalculation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkTaxCalculation.Name = "lnkTaxCalculation"
        Me.lnkTaxCalculation.Size = New System.Drawing.Size(257, 18)
        Me.lnkTaxCalculation.TabIndex = 64
        Me.lnkTaxCalculation.TabStop = True
        Me.lnkTaxCalculation.Text = "Tax Calculation from DIT website"
        '
        'lnkDSCUtility
        '
        Me.lnkDSCUtility.AutoSize = True
        Me.lnkDSCUtility.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDSCUtility.Location = New System.Drawing.Point(16, 149)
        Me.lnkDSCUtility.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkDSCUtility.Name = "lnkDSCUtility"
        Me.lnkDSCUtility.Size = New System.Drawing.Size(191, 18)
        Me.lnkDSCUtility.TabIndex = 62
        Me.lnkDSCUtility.TabStop = True
        Me.lnkDSCUtility.Text = "DSC Management Utility"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(17, 64)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(350, 18)
        Me.LinkLabel1.TabIndex = 55
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Tax and Interest Calculation from DIT website"
        '
        'LinkLabel18
        '
        Me.LinkLabel18.AutoSize = True
        Me.LinkLabel18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel18.Location = New System.Drawing.Point(17, 121)
        Me.LinkLabel18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel18.Name = "LinkLabel18"
        Me.LinkLabel18.Size = New System.Drawing.Size(528, 18)
        Me.LinkLabel18.TabIndex = 30
        Me.LinkLabel18.TabStop = True
        Me.LinkLabel18.Text = "How to Register a Legal Heir to do e-Filing on behalf of the deceased"
        '
        'LinkLabel31
        '
        Me.LinkLabel31.AutoSize = True
        Me.LinkLabel31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel31.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel31.Location = New System.Drawing.Point(469, 315)
        Me.LinkLabel31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel31.Name = "LinkLabel31"
        Me.LinkLabel31.Size = New System.Drawing.Size(159, 18)
        Me.LinkLabel31.TabIndex = 9
        Me.LinkLabel31.TabStop = True
        Me.LinkLabel31.Text = "Income Tax e-Filling"
        '
        'LinkLabel32
        '
        Me.LinkLabel32.AutoSize = True
        Me.LinkLabel32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel32.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel32.Location = New System.Drawing.Point(469, 290)
        Me.LinkLabel32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel32.Name = "LinkLabel32"
        Me.LinkLabel32.Size = New System.Drawing.Size(135, 18)
        Me.LinkLabel32.TabIndex = 8
        Me.LinkLabel32.TabStop = True
        Me.LinkLabel32.Text = "Income Tax India"
        '
        'LinkLabel17
        '
        Me.LinkLabel17.AutoSize = True
        Me.LinkLabel17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel17.Location = New System.Drawing.Point(16, 92)
        Me.LinkLabel17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel17.Name = "LinkLabel17"
        Me.LinkLabel17.Size = New System.Drawing.Size(322, 18)
        Me.LinkLabel17.TabIndex = 29
        Me.LinkLabel17.TabStop = True
        Me.LinkLabel17.Text = "Download Blank Income Tax Return Form"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(17, 177)
        Me.LinkLabel2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(400, 18)
        Me.LinkLabel2.TabIndex = 61
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Step by Step Guide for Return Mismatch Verification"
        '
        'LinkLabel25
        '
        Me.LinkLabel25.AutoSize = True
        Me.LinkLabel25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel25.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel25.Location = New System.Drawing.Point(16, 293)
        Me.LinkLabel25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel25.Name = "LinkLabel25"
        Me.LinkLabel25.Size = New System.Drawing.Size(235, 18)
        Me.LinkLabel25.TabIndex = 6
        Me.LinkLabel25.TabStop = True
        Me.LinkLabel25.Text = "Bank Details from MICR Code"
        '
        'grbCALogin
        '
        Me.grbCALogin.Controls.Add(Me.LinkLabel9)
        Me.grbCALogin.Controls.Add(Me.LinkLabel8)
        Me.grbCALogin.Controls.Add(Me.LinkLabel7)
        Me.grbCALogin.Controls.Add(Me.LinkLabel6)
        Me.grbCALogin.Controls.Add(Me.LinkLabel5)
        Me.grbCALogin.Controls.Add(Me.LinkLabel4)
        Me.grbCALogin.Controls.Add(Me.LinkLabel3)
        Me.grbCALogin.Controls.Add(Me.btnCALogin)
        Me.grbCALogin.Controls.Add(Me.txtCADOI)
        Me.grbCALogin.Controls.Add(Me.txtCApwd)
        Me.grbCALogin.Controls.Add(Me.txtCAUserID)
        Me.grbCALogin.Controls.Add(Me.cboAuditorName)
        Me.grbCALogin.Controls.Add(Me.Label10)
        Me.grbCALogin.Controls.Add(Me.Label33)
        Me.grbCALogin.Controls.Add(Me.Label34)
        Me.grbCALogin.Controls.Add(Me.Label37)
        Me.grbCALogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCALogin.Location = New System.Drawing.Point(1256, 63)
        Me.grbCALogin.Margin = New System.Windows.Forms.Padding(4)
        Me.grbCALogin.Name = "grbCALogin"
        Me.grbCALogin.Padding = New System.Windows.Forms.Padding(4)
        Me.grbCALogin.Size = New System.Drawing.Size(78, 99)
        Me.grbCALogin.TabIndex = 13
        Me.grbCALogin.TabStop = False
        Me.grbCALogin.Text = "CA Login"
        '
        'LinkLabel9
        '
        Me.LinkLabel9.AutoSize = True
        Me.LinkLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel9.Location = New System.Drawing.Point(73, 527)
        Me.LinkLabel9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel9.Name = "LinkLabel9"
        Me.LinkLabel9.Size = New System.Drawing.Size(159, 18)
        Me.LinkLabel9.TabIndex = 82
        Me.LinkLabel9.TabStop = True
        Me.LinkLabel9.Text = "Assessee Login (IE)"
        Me.LinkLabel9.Visible = False
        '
        'LinkLabel8
        '
        Me.LinkLabel8.AutoSize = True
        Me.LinkLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel8.Location = New System.Drawing.Point(73, 478)
        Me.LinkLabel8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.Size = New System.Drawing.Size(229, 18)
        Me.LinkLabel8.TabIndex = 81
        Me.LinkLabel8.TabStop = True
        Me.LinkLabel8.Text = "Ack Details (Assessee Login)"
        Me.LinkLabel8.Visible = False
        '
        'LinkLabel7
        '
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel7.Location = New System.Drawing.Point(73, 281)
        Me.LinkLabel7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(199, 18)
        Me.LinkLabel7.TabIndex = 80
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "Add CA (Assessee Login)"
        Me.LinkLabel7.Visible = False
        '
        'LinkLabel6
        '
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel6.Location = New System.Drawing.Point(73, 330)
        Me.LinkLabel6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(191, 18)
        Me.LinkLabel6.TabIndex = 79
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = "Upload Form (CA Login)"
        Me.LinkLabel6.Visible = False
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel5.Location = New System.Drawing.Point(73, 379)
        Me.LinkLabel5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(250, 18)
        Me.LinkLabel5.TabIndex = 78
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "Approve Form (Assessee Login)"
        Me.LinkLabel5.Visible = False
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel4.Location = New System.Drawing.Point(73, 428)
        Me.LinkLabel4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(191, 18)
        Me.LinkLabel4.TabIndex = 77
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Upload Form (CA Login)"
        Me.LinkLabel4.Visible = False
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.Location = New System.Drawing.Point(73, 242)
        Me.LinkLabel3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(0, 18)
        Me.LinkLabel3.TabIndex = 76
        '
        'btnCALogin
        '
        Me.btnCALogin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCALogin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCALogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnCALogin.Location = New System.Drawing.Point(356, 161)
        Me.btnCALogin.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCALogin.Name = "btnCALogin"
        Me.btnCALogin.Size = New System.Drawing.Size(140, 31)
        Me.btnCALogin.TabIndex = 19
        Me.btnCALogin.Text = "&Login"
        Me.btnCALogin.UseVisualStyleBackColor = True
        '
        'txtCADOI
        '
        Me.txtCADOI.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCADOI.Location = New System.Drawing.Point(285, 129)
        Me.txtCADOI.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCADOI.Name = "txtCADOI"
        Me.txtCADOI.Size = New System.Drawing.Size(295, 23)
        Me.txtCADOI.TabIndex = 18
        '
        'txtCApwd
        '
        Me.txtCApwd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCApwd.Location = New System.Drawing.Point(285, 100)
        Me.txtCApwd.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCApwd.Name = "txtCApwd"
        Me.txtCApwd.Size = New System.Drawing.Size(295, 23)
        Me.txtCApwd.TabIndex = 17
        '
        'txtCAUserID
        '
        Me.txtCAUserID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCAUserID.Location = New System.Drawing.Point(285, 70)
        Me.txtCAUserID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCAUserID.Name = "txtCAUserID"
        Me.txtCAUserID.Size = New System.Drawing.Size(295, 23)
        Me.txtCAUserID.TabIndex = 16
        '
        'cboAuditorName
        '
        Me.cboAuditorName.DropDownWidth = 500
        Me.cboAuditorName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAuditorName.FormattingEnabled = True
        Me.cboAuditorName.Location = New System.Drawing.Point(285, 38)
        Me.cboAuditorName.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAuditorName.Name = "cboAuditorName"
        Me.cboAuditorName.Size = New System.Drawing.Size(295, 24)
        Me.cboAuditorName.TabIndex = 15
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(25, 128)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(135, 19)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Auditor DOB/DOI"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(25, 100)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(139, 19)
        Me.Label33.TabIndex = 13
        Me.Label33.Text = "e-Filing Password"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(25, 70)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(124, 19)
        Me.Label34.TabIndex = 12
        Me.Label34.Text = "e-Filing User ID"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(25, 41)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(157, 19)
        Me.Label37.TabIndex = 11
        Me.Label37.Text = "Select Auditor Name"
        '
        'gpbOptions
        '
        Me.gpbOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    End Sub

End Class
