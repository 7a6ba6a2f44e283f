<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDitProfile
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
        Me.pnlditProfile = New System.Windows.Forms.Panel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnDIT = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtLinkMob = New System.Windows.Forms.TextBox()
        Me.txtJointName = New System.Windows.Forms.TextBox()
        Me.cboBank = New System.Windows.Forms.ComboBox()
        Me.cboBranch = New System.Windows.Forms.ComboBox()
        Me.cboAccountType = New System.Windows.Forms.ComboBox()
        Me.txtAccHolder = New System.Windows.Forms.TextBox()
        Me.txtIFS = New System.Windows.Forms.TextBox()
        Me.cboeMailSec = New System.Windows.Forms.ComboBox()
        Me.cboeMailPri = New System.Windows.Forms.ComboBox()
        Me.cboMobSec = New System.Windows.Forms.ComboBox()
        Me.txtAccount = New System.Windows.Forms.TextBox()
        Me.rdoBankY = New System.Windows.Forms.RadioButton()
        Me.rdoBankN = New System.Windows.Forms.RadioButton()
        Me.txtFlatDoor = New System.Windows.Forms.TextBox()
        Me.txtRoad = New System.Windows.Forms.TextBox()
        Me.txtArea = New System.Windows.Forms.TextBox()
        Me.txtDistrict = New System.Windows.Forms.TextBox()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.txtPin = New System.Windows.Forms.TextBox()
        Me.txteMailSec = New System.Windows.Forms.TextBox()
        Me.txteMailPri = New System.Windows.Forms.TextBox()
        Me.txtMobSec = New System.Windows.Forms.TextBox()
        Me.cboMobPri = New System.Windows.Forms.ComboBox()
        Me.txtMobPri = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.chkrdoResi = New System.Windows.Forms.CheckBox()
        Me.chkNonRes = New System.Windows.Forms.CheckBox()
        Me.pnlditProfile.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlditProfile
        '
        Me.pnlditProfile.AutoScroll = True
        Me.pnlditProfile.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlditProfile.Controls.Add(Me.chkNonRes)
        Me.pnlditProfile.Controls.Add(Me.chkrdoResi)
        Me.pnlditProfile.Controls.Add(Me.btnClose)
        Me.pnlditProfile.Controls.Add(Me.btnDIT)
        Me.pnlditProfile.Controls.Add(Me.btnSave)
        Me.pnlditProfile.Controls.Add(Me.txtLinkMob)
        Me.pnlditProfile.Controls.Add(Me.txtJointName)
        Me.pnlditProfile.Controls.Add(Me.cboBank)
        Me.pnlditProfile.Controls.Add(Me.cboBranch)
        Me.pnlditProfile.Controls.Add(Me.cboAccountType)
        Me.pnlditProfile.Controls.Add(Me.txtAccHolder)
        Me.pnlditProfile.Controls.Add(Me.txtIFS)
        Me.pnlditProfile.Controls.Add(Me.cboeMailSec)
        Me.pnlditProfile.Controls.Add(Me.cboeMailPri)
        Me.pnlditProfile.Controls.Add(Me.cboMobSec)
        Me.pnlditProfile.Controls.Add(Me.txtAccount)
        Me.pnlditProfile.Controls.Add(Me.rdoBankY)
        Me.pnlditProfile.Controls.Add(Me.rdoBankN)
        Me.pnlditProfile.Controls.Add(Me.txtFlatDoor)
        Me.pnlditProfile.Controls.Add(Me.txtRoad)
        Me.pnlditProfile.Controls.Add(Me.txtArea)
        Me.pnlditProfile.Controls.Add(Me.txtDistrict)
        Me.pnlditProfile.Controls.Add(Me.txtState)
        Me.pnlditProfile.Controls.Add(Me.txtPin)
        Me.pnlditProfile.Controls.Add(Me.txteMailSec)
        Me.pnlditProfile.Controls.Add(Me.txteMailPri)
        Me.pnlditProfile.Controls.Add(Me.txtMobSec)
        Me.pnlditProfile.Controls.Add(Me.cboMobPri)
        Me.pnlditProfile.Controls.Add(Me.txtMobPri)
        Me.pnlditProfile.Controls.Add(Me.Label74)
        Me.pnlditProfile.Controls.Add(Me.Label73)
        Me.pnlditProfile.Controls.Add(Me.Label72)
        Me.pnlditProfile.Controls.Add(Me.Label71)
        Me.pnlditProfile.Controls.Add(Me.Label70)
        Me.pnlditProfile.Controls.Add(Me.Label69)
        Me.pnlditProfile.Controls.Add(Me.Label68)
        Me.pnlditProfile.Controls.Add(Me.Label67)
        Me.pnlditProfile.Controls.Add(Me.Label65)
        Me.pnlditProfile.Controls.Add(Me.Label64)
        Me.pnlditProfile.Controls.Add(Me.Label63)
        Me.pnlditProfile.Controls.Add(Me.Label62)
        Me.pnlditProfile.Controls.Add(Me.Label61)
        Me.pnlditProfile.Controls.Add(Me.Label60)
        Me.pnlditProfile.Controls.Add(Me.Label59)
        Me.pnlditProfile.Controls.Add(Me.Label57)
        Me.pnlditProfile.Controls.Add(Me.Label55)
        Me.pnlditProfile.Controls.Add(Me.Label54)
        Me.pnlditProfile.Controls.Add(Me.Label53)
        Me.pnlditProfile.Controls.Add(Me.Label52)
        Me.pnlditProfile.Controls.Add(Me.Label51)
        Me.pnlditProfile.Controls.Add(Me.Label50)
        Me.pnlditProfile.Controls.Add(Me.Label49)
        Me.pnlditProfile.Controls.Add(Me.Label48)
        Me.pnlditProfile.Controls.Add(Me.Label47)
        Me.pnlditProfile.Controls.Add(Me.Label39)
        Me.pnlditProfile.Controls.Add(Me.Label38)
        Me.pnlditProfile.Controls.Add(Me.Label37)
        Me.pnlditProfile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlditProfile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlditProfile.Location = New System.Drawing.Point(0, 0)
        Me.pnlditProfile.Name = "pnlditProfile"
        Me.pnlditProfile.Size = New System.Drawing.Size(771, 561)
        Me.pnlditProfile.TabIndex = 66
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(405, 533)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 28
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnDIT
        '
        Me.btnDIT.Location = New System.Drawing.Point(304, 533)
        Me.btnDIT.Name = "btnDIT"
        Me.btnDIT.Size = New System.Drawing.Size(98, 23)
        Me.btnDIT.TabIndex = 27
        Me.btnDIT.Text = "&Update in DIT"
        Me.btnDIT.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(225, 533)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 26
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtLinkMob
        '
        Me.txtLinkMob.Location = New System.Drawing.Point(371, 506)
        Me.txtLinkMob.MaxLength = 10
        Me.txtLinkMob.Name = "txtLinkMob"
        Me.txtLinkMob.Size = New System.Drawing.Size(124, 21)
        Me.txtLinkMob.TabIndex = 25
        '
        'txtJointName
        '
        Me.txtJointName.Location = New System.Drawing.Point(34, 506)
        Me.txtJointName.MaxLength = 100
        Me.txtJointName.Name = "txtJointName"
        Me.txtJointName.Size = New System.Drawing.Size(317, 21)
        Me.txtJointName.TabIndex = 24
        '
        'cboBank
        '
        Me.cboBank.BackColor = System.Drawing.SystemColors.Menu
        Me.cboBank.FormattingEnabled = True
        Me.cboBank.Location = New System.Drawing.Point(161, 401)
        Me.cboBank.Name = "cboBank"
        Me.cboBank.Size = New System.Drawing.Size(191, 23)
        Me.cboBank.TabIndex = 20
        '
        'cboBranch
        '
        Me.cboBranch.BackColor = System.Drawing.SystemColors.Menu
        Me.cboBranch.FormattingEnabled = True
        Me.cboBranch.Location = New System.Drawing.Point(161, 428)
        Me.cboBranch.Name = "cboBranch"
        Me.cboBranch.Size = New System.Drawing.Size(525, 23)
        Me.cboBranch.TabIndex = 22
        '
        'cboAccountType
        '
        Me.cboAccountType.BackColor = System.Drawing.SystemColors.Menu
        Me.cboAccountType.FormattingEnabled = True
        Me.cboAccountType.Items.AddRange(New Object() {"Savings", "Current"})
        Me.cboAccountType.Location = New System.Drawing.Point(564, 401)
        Me.cboAccountType.Name = "cboAccountType"
        Me.cboAccountType.Size = New System.Drawing.Size(191, 23)
        Me.cboAccountType.TabIndex = 21
        '
        'txtAccHolder
        '
        Me.txtAccHolder.BackColor = System.Drawing.SystemColors.Menu
        Me.txtAccHolder.Location = New System.Drawing.Point(286, 454)
        Me.txtAccHolder.MaxLength = 100
        Me.txtAccHolder.Name = "txtAccHolder"
        Me.txtAccHolder.Size = New System.Drawing.Size(400, 21)
        Me.txtAccHolder.TabIndex = 23
        '
        'txtIFS
        '
        Me.txtIFS.BackColor = System.Drawing.SystemColors.Menu
        Me.txtIFS.Location = New System.Drawing.Point(161, 377)
        Me.txtIFS.MaxLength = 11
        Me.txtIFS.Name = "txtIFS"
        Me.txtIFS.Size = New System.Drawing.Size(191, 21)
        Me.txtIFS.TabIndex = 18
        '
        'cboeMailSec
        '
        Me.cboeMailSec.FormattingEnabled = True
        Me.cboeMailSec.Items.AddRange(New Object() {"Self", "Chartered  Accountant", "e-Return Intermediary", "Tax Return Preparer", "Parent", "Brother", "Sister", "Spouse", "Relative", "Friend"})
        Me.cboeMailSec.Location = New System.Drawing.Point(565, 151)
        Me.cboeMailSec.Name = "cboeMailSec"
        Me.cboeMailSec.Size = New System.Drawing.Size(191, 23)
        Me.cboeMailSec.TabIndex = 9
        '
        'cboeMailPri
        '
        Me.cboeMailPri.FormattingEnabled = True
        Me.cboeMailPri.Items.AddRange(New Object() {"Self", "Parent", "Brother", "Sister", "Spouse", "Relative", "Friend"})
        Me.cboeMailPri.Location = New System.Drawing.Point(564, 124)
        Me.cboeMailPri.Name = "cboeMailPri"
        Me.cboeMailPri.Size = New System.Drawing.Size(191, 23)
        Me.cboeMailPri.TabIndex = 7
        '
        'cboMobSec
        '
        Me.cboMobSec.FormattingEnabled = True
        Me.cboMobSec.Items.AddRange(New Object() {"Self", "Chartered  Accountant", "e-Return Intermediary", "Tax Return Preparer", "Parent", "Brother", "Sister", "Spouse", "Relative", "Friend"})
        Me.cboMobSec.Location = New System.Drawing.Point(565, 97)
        Me.cboMobSec.Name = "cboMobSec"
        Me.cboMobSec.Size = New System.Drawing.Size(191, 23)
        Me.cboMobSec.TabIndex = 5
        '
        'txtAccount
        '
        Me.txtAccount.BackColor = System.Drawing.SystemColors.Menu
        Me.txtAccount.Location = New System.Drawing.Point(564, 375)
        Me.txtAccount.MaxLength = 30
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.Size = New System.Drawing.Size(191, 21)
        Me.txtAccount.TabIndex = 19
        '
        'rdoBankY
        '
        Me.rdoBankY.AutoSize = True
        Me.rdoBankY.Location = New System.Drawing.Point(224, 353)
        Me.rdoBankY.Name = "rdoBankY"
        Me.rdoBankY.Size = New System.Drawing.Size(45, 19)
        Me.rdoBankY.TabIndex = 16
        Me.rdoBankY.TabStop = True
        Me.rdoBankY.Text = "Yes"
        Me.rdoBankY.UseVisualStyleBackColor = True
        '
        'rdoBankN
        '
        Me.rdoBankN.AutoSize = True
        Me.rdoBankN.Location = New System.Drawing.Point(277, 353)
        Me.rdoBankN.Name = "rdoBankN"
        Me.rdoBankN.Size = New System.Drawing.Size(41, 19)
        Me.rdoBankN.TabIndex = 17
        Me.rdoBankN.TabStop = True
        Me.rdoBankN.Text = "No"
        Me.rdoBankN.UseVisualStyleBackColor = True
        '
        'txtFlatDoor
        '
        Me.txtFlatDoor.BackColor = System.Drawing.SystemColors.Menu
        Me.txtFlatDoor.Location = New System.Drawing.Point(161, 217)
        Me.txtFlatDoor.MaxLength = 50
        Me.txtFlatDoor.Name = "txtFlatDoor"
        Me.txtFlatDoor.Size = New System.Drawing.Size(191, 21)
        Me.txtFlatDoor.TabIndex = 10
        '
        'txtRoad
        '
        Me.txtRoad.BackColor = System.Drawing.SystemColors.Menu
        Me.txtRoad.Location = New System.Drawing.Point(564, 216)
        Me.txtRoad.MaxLength = 50
        Me.txtRoad.Name = "txtRoad"
        Me.txtRoad.Size = New System.Drawing.Size(191, 21)
        Me.txtRoad.TabIndex = 11
        '
        'txtArea
        '
        Me.txtArea.BackColor = System.Drawing.SystemColors.Menu
        Me.txtArea.Location = New System.Drawing.Point(161, 245)
        Me.txtArea.MaxLength = 50
        Me.txtArea.Name = "txtArea"
        Me.txtArea.Size = New System.Drawing.Size(191, 21)
        Me.txtArea.TabIndex = 12
        '
        'txtDistrict
        '
        Me.txtDistrict.BackColor = System.Drawing.SystemColors.Menu
        Me.txtDistrict.Location = New System.Drawing.Point(564, 243)
        Me.txtDistrict.MaxLength = 50
        Me.txtDistrict.Name = "txtDistrict"
        Me.txtDistrict.Size = New System.Drawing.Size(191, 21)
        Me.txtDistrict.TabIndex = 13
        '
        'txtState
        '
        Me.txtState.BackColor = System.Drawing.SystemColors.Menu
        Me.txtState.Location = New System.Drawing.Point(161, 270)
        Me.txtState.MaxLength = 50
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(191, 21)
        Me.txtState.TabIndex = 14
        '
        'txtPin
        '
        Me.txtPin.BackColor = System.Drawing.SystemColors.Menu
        Me.txtPin.Location = New System.Drawing.Point(564, 270)
        Me.txtPin.MaxLength = 50
        Me.txtPin.Name = "txtPin"
        Me.txtPin.Size = New System.Drawing.Size(191, 21)
        Me.txtPin.TabIndex = 15
        '
        'txteMailSec
        '
        Me.txteMailSec.BackColor = System.Drawing.SystemColors.Menu
        Me.txteMailSec.Location = New System.Drawing.Point(161, 153)
        Me.txteMailSec.MaxLength = 100
        Me.txteMailSec.Name = "txteMailSec"
        Me.txteMailSec.Size = New System.Drawing.Size(191, 21)
        Me.txteMailSec.TabIndex = 8
        '
        'txteMailPri
        '
        Me.txteMailPri.BackColor = System.Drawing.SystemColors.Menu
        Me.txteMailPri.Location = New System.Drawing.Point(161, 125)
        Me.txteMailPri.MaxLength = 100
        Me.txteMailPri.Name = "txteMailPri"
        Me.txteMailPri.Size = New System.Drawing.Size(191, 21)
        Me.txteMailPri.TabIndex = 6
        '
        'txtMobSec
        '
        Me.txtMobSec.BackColor = System.Drawing.SystemColors.Menu
        Me.txtMobSec.Location = New System.Drawing.Point(161, 97)
        Me.txtMobSec.MaxLength = 10
        Me.txtMobSec.Name = "txtMobSec"
        Me.txtMobSec.Size = New System.Drawing.Size(191, 21)
        Me.txtMobSec.TabIndex = 4
        '
        'cboMobPri
        '
        Me.cboMobPri.FormattingEnabled = True
        Me.cboMobPri.Items.AddRange(New Object() {"Self", "Parent", "Brother", "Sister", "Spouse", "Relative", "Friend"})
        Me.cboMobPri.Location = New System.Drawing.Point(564, 70)
        Me.cboMobPri.Name = "cboMobPri"
        Me.cboMobPri.Size = New System.Drawing.Size(191, 23)
        Me.cboMobPri.TabIndex = 3
        '
        'txtMobPri
        '
        Me.txtMobPri.BackColor = System.Drawing.SystemColors.Menu
        Me.txtMobPri.Location = New System.Drawing.Point(161, 70)
        Me.txtMobPri.MaxLength = 10
        Me.txtMobPri.Name = "txtMobPri"
        Me.txtMobPri.Size = New System.Drawing.Size(191, 21)
        Me.txtMobPri.TabIndex = 2
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(29, 434)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(83, 15)
        Me.Label74.TabIndex = 29
        Me.Label74.Text = "Branch Name"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(29, 405)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(72, 15)
        Me.Label73.TabIndex = 28
        Me.Label73.Text = "Bank Name"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(29, 381)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(103, 15)
        Me.Label72.TabIndex = 27
        Me.Label72.Text = "IFS / SWIFT Code"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(368, 488)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(251, 15)
        Me.Label71.TabIndex = 26
        Me.Label71.Text = "Mobile Number linked with this bank account"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(393, 404)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(90, 15)
        Me.Label70.TabIndex = 25
        Me.Label70.Text = "Type of Account"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(29, 485)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(320, 15)
        Me.Label69.TabIndex = 24
        Me.Label69.Text = "Name of the joint account holder (In case of joint account)"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(19, 331)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(74, 14)
        Me.Label68.TabIndex = 23
        Me.Label68.Text = "Bank Details"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(29, 220)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(117, 15)
        Me.Label67.TabIndex = 22
        Me.Label67.Text = "Flat / Door / Building"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(29, 353)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(176, 15)
        Me.Label65.TabIndex = 21
        Me.Label65.Text = "Do you have a Bank A/c in India"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(389, 378)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(98, 15)
        Me.Label64.TabIndex = 20
        Me.Label64.Text = "Account Number"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(29, 458)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(233, 15)
        Me.Label63.TabIndex = 19
        Me.Label63.Text = "Account Holder Name as per bank record"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(29, 273)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(35, 15)
        Me.Label62.TabIndex = 18
        Me.Label62.Text = "State"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(368, 246)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(45, 15)
        Me.Label61.TabIndex = 17
        Me.Label61.Text = "District"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(29, 248)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(76, 15)
        Me.Label60.TabIndex = 16
        Me.Label60.Text = "Area/Locality"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(368, 222)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(78, 15)
        Me.Label59.TabIndex = 15
        Me.Label59.Text = "Road / Street"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(19, 193)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(95, 14)
        Me.Label57.TabIndex = 13
        Me.Label57.Text = "Address Details"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(368, 153)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(183, 15)
        Me.Label55.TabIndex = 11
        Me.Label55.Text = "Sencondary e-Mailid Belongs To"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(29, 156)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(116, 15)
        Me.Label54.TabIndex = 10
        Me.Label54.Text = "Secondary e-mail Id"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(368, 126)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(157, 15)
        Me.Label53.TabIndex = 9
        Me.Label53.Text = "Primary e-Mailid Belongs to"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(29, 127)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(97, 15)
        Me.Label52.TabIndex = 8
        Me.Label52.Text = "Primary Email id"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(29, 99)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(123, 15)
        Me.Label51.TabIndex = 7
        Me.Label51.Text = "Secondary Mobile No"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(368, 99)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(191, 15)
        Me.Label50.TabIndex = 6
        Me.Label50.Text = "Secondary Mobile No. Belongs To"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(368, 72)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(127, 15)
        Me.Label49.TabIndex = 5
        Me.Label49.Text = "Mobile No Belongs To"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(368, 273)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(58, 15)
        Me.Label48.TabIndex = 4
        Me.Label48.Text = "Pin Code"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(29, 72)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(107, 15)
        Me.Label47.TabIndex = 3
        Me.Label47.Text = "Primary Mobile No"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(29, 45)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(108, 15)
        Me.Label39.TabIndex = 2
        Me.Label39.Text = "Residential Status"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(19, 24)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(89, 14)
        Me.Label38.TabIndex = 1
        Me.Label38.Text = "Contact Details"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(283, 9)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(108, 15)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "DIT Profile Setting"
        '
        'chkrdoResi
        '
        Me.chkrdoResi.AutoSize = True
        Me.chkrdoResi.Location = New System.Drawing.Point(161, 41)
        Me.chkrdoResi.Name = "chkrdoResi"
        Me.chkrdoResi.Size = New System.Drawing.Size(76, 19)
        Me.chkrdoResi.TabIndex = 30
        Me.chkrdoResi.Text = "Resident"
        Me.chkrdoResi.UseVisualStyleBackColor = True
        '
        'chkNonRes
        '
        Me.chkNonRes.AutoSize = True
        Me.chkNonRes.Location = New System.Drawing.Point(255, 41)
        Me.chkNonRes.Name = "chkNonRes"
        Me.chkNonRes.Size = New System.Drawing.Size(109, 19)
        Me.chkNonRes.TabIndex = 31
        Me.chkNonRes.Text = "Non - Resident"
        Me.chkNonRes.UseVisualStyleBackColor = True
        '
        'frmDitProfile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(771, 561)
        Me.Controls.Add(Me.pnlditProfile)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frmDitProfile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DIT Profile"
        Me.pnlditProfile.ResumeLayout(False)
        Me.pnlditProfile.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlditProfile As System.Windows.Forms.Panel
    Friend WithEvents txtAccount As System.Windows.Forms.TextBox
    Friend WithEvents rdoBankY As System.Windows.Forms.RadioButton
    Friend WithEvents rdoBankN As System.Windows.Forms.RadioButton
    Friend WithEvents txtFlatDoor As System.Windows.Forms.TextBox
    Friend WithEvents txtRoad As System.Windows.Forms.TextBox
    Friend WithEvents txtArea As System.Windows.Forms.TextBox
    Friend WithEvents txtDistrict As System.Windows.Forms.TextBox
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents txtPin As System.Windows.Forms.TextBox
    Friend WithEvents txteMailSec As System.Windows.Forms.TextBox
    Friend WithEvents txteMailPri As System.Windows.Forms.TextBox
    Friend WithEvents txtMobSec As System.Windows.Forms.TextBox
    Friend WithEvents cboMobPri As System.Windows.Forms.ComboBox
    Friend WithEvents txtMobPri As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents cboeMailSec As System.Windows.Forms.ComboBox
    Friend WithEvents cboeMailPri As System.Windows.Forms.ComboBox
    Friend WithEvents cboMobSec As System.Windows.Forms.ComboBox
    Friend WithEvents cboAccountType As System.Windows.Forms.ComboBox
    Friend WithEvents txtAccHolder As System.Windows.Forms.TextBox
    Friend WithEvents txtIFS As System.Windows.Forms.TextBox
    Friend WithEvents txtLinkMob As System.Windows.Forms.TextBox
    Friend WithEvents txtJointName As System.Windows.Forms.TextBox
    Friend WithEvents cboBank As System.Windows.Forms.ComboBox
    Friend WithEvents cboBranch As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDIT As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents chkrdoResi As CheckBox
    Friend WithEvents chkNonRes As CheckBox
End Class
