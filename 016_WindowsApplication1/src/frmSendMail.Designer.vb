<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSendMail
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
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSendMail))
        Me.grpOutlook = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtOutlookAttachment = New System.Windows.Forms.TextBox()
        Me.btnSubject = New System.Windows.Forms.Button()
        Me.cboToOutlook = New System.Windows.Forms.ComboBox()
        Me.cboSubjectOut = New System.Windows.Forms.ComboBox()
        Me.btnAttachment = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtOutlookMailBody = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtSenderEmail = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnFrom = New System.Windows.Forms.Button()
        Me.lblAttachedFileName = New System.Windows.Forms.Label()
        Me.grpSMTP = New System.Windows.Forms.GroupBox()
        Me.chkTolist = New System.Windows.Forms.CheckBox()
        Me.picHelp = New System.Windows.Forms.PictureBox()
        Me.chkNonAck = New System.Windows.Forms.CheckBox()
        Me.chkAck = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSMTPAttachment = New System.Windows.Forms.TextBox()
        Me.chkpwd = New System.Windows.Forms.CheckBox()
        Me.btnTemp = New System.Windows.Forms.Button()
        Me.cboToSmtp = New System.Windows.Forms.ComboBox()
        Me.cboSubject = New System.Windows.Forms.ComboBox()
        Me.cboFrom = New System.Windows.Forms.ComboBox()
        Me.cboHostName = New System.Windows.Forms.ComboBox()
        Me.btnAttachmentGmail = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtMailMessage = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.radOutLook = New System.Windows.Forms.RadioButton()
        Me.radSMTPSetting = New System.Windows.Forms.RadioButton()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.grpTemplate = New System.Windows.Forms.GroupBox()
        Me.sprTemplate = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprTemplate_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnEmailLog = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpOutlook.SuspendLayout()
        Me.grpSMTP.SuspendLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.grpTemplate.SuspendLayout()
        CType(Me.sprTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprTemplate_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpOutlook
        '
        Me.grpOutlook.Controls.Add(Me.Label2)
        Me.grpOutlook.Controls.Add(Me.txtOutlookAttachment)
        Me.grpOutlook.Controls.Add(Me.btnSubject)
        Me.grpOutlook.Controls.Add(Me.cboToOutlook)
        Me.grpOutlook.Controls.Add(Me.cboSubjectOut)
        Me.grpOutlook.Controls.Add(Me.btnAttachment)
        Me.grpOutlook.Controls.Add(Me.Label45)
        Me.grpOutlook.Controls.Add(Me.Label35)
        Me.grpOutlook.Controls.Add(Me.txtOutlookMailBody)
        Me.grpOutlook.Controls.Add(Me.Label33)
        Me.grpOutlook.Controls.Add(Me.Label19)
        Me.grpOutlook.Controls.Add(Me.txtSenderEmail)
        Me.grpOutlook.Controls.Add(Me.Label18)
        Me.grpOutlook.Location = New System.Drawing.Point(582, 14)
        Me.grpOutlook.Margin = New System.Windows.Forms.Padding(4)
        Me.grpOutlook.Name = "grpOutlook"
        Me.grpOutlook.Padding = New System.Windows.Forms.Padding(4)
        Me.grpOutlook.Size = New System.Drawing.Size(105, 50)
        Me.grpOutlook.TabIndex = 42
        Me.grpOutlook.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(41, 253)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 15)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "Attachment if Any,"
        '
        'txtOutlookAttachment
        '
        Me.txtOutlookAttachment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOutlookAttachment.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutlookAttachment.Location = New System.Drawing.Point(147, 248)
        Me.txtOutlookAttachment.Multiline = True
        Me.txtOutlookAttachment.Name = "txtOutlookAttachment"
        Me.txtOutlookAttachment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOutlookAttachment.Size = New System.Drawing.Size(450, 102)
        Me.txtOutlookAttachment.TabIndex = 53
        '
        'btnSubject
        '
        Me.btnSubject.Location = New System.Drawing.Point(606, 100)
        Me.btnSubject.Name = "btnSubject"
        Me.btnSubject.Size = New System.Drawing.Size(29, 23)
        Me.btnSubject.TabIndex = 50
        Me.btnSubject.Text = "...."
        Me.btnSubject.UseVisualStyleBackColor = True
        '
        'cboToOutlook
        '
        Me.cboToOutlook.FormattingEnabled = True
        Me.cboToOutlook.Location = New System.Drawing.Point(150, 69)
        Me.cboToOutlook.Name = "cboToOutlook"
        Me.cboToOutlook.Size = New System.Drawing.Size(450, 21)
        Me.cboToOutlook.TabIndex = 43
        '
        'cboSubjectOut
        '
        Me.cboSubjectOut.FormattingEnabled = True
        Me.cboSubjectOut.Location = New System.Drawing.Point(150, 102)
        Me.cboSubjectOut.Name = "cboSubjectOut"
        Me.cboSubjectOut.Size = New System.Drawing.Size(450, 21)
        Me.cboSubjectOut.TabIndex = 43
        '
        'btnAttachment
        '
        Me.btnAttachment.Location = New System.Drawing.Point(601, 250)
        Me.btnAttachment.Name = "btnAttachment"
        Me.btnAttachment.Size = New System.Drawing.Size(90, 23)
        Me.btnAttachment.TabIndex = 41
        Me.btnAttachment.Text = "Attachment"
        Me.ToolTip1.SetToolTip(Me.btnAttachment, "Click here to attach file")
        Me.btnAttachment.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(41, 67)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(24, 15)
        Me.Label45.TabIndex = 38
        Me.Label45.Text = "To:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Red
        Me.Label35.Location = New System.Drawing.Point(153, 45)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(489, 15)
        Me.Label35.TabIndex = 37
        Me.Label35.Text = "Note: If Sender Email ID not given mail will be send using default mail account i" & _
            "n Outlook"
        '
        'txtOutlookMailBody
        '
        Me.txtOutlookMailBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOutlookMailBody.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutlookMailBody.Location = New System.Drawing.Point(150, 137)
        Me.txtOutlookMailBody.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOutlookMailBody.Multiline = True
        Me.txtOutlookMailBody.Name = "txtOutlookMailBody"
        Me.txtOutlookMailBody.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOutlookMailBody.Size = New System.Drawing.Size(450, 97)
        Me.txtOutlookMailBody.TabIndex = 36
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(41, 155)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(85, 15)
        Me.Label33.TabIndex = 35
        Me.Label33.Text = "Mail Message"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(41, 102)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(54, 15)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "Subject :"
        '
        'txtSenderEmail
        '
        Me.txtSenderEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSenderEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSenderEmail.Location = New System.Drawing.Point(150, 20)
        Me.txtSenderEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSenderEmail.Name = "txtSenderEmail"
        Me.txtSenderEmail.Size = New System.Drawing.Size(450, 21)
        Me.txtSenderEmail.TabIndex = 29
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(41, 22)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(39, 15)
        Me.Label18.TabIndex = 25
        Me.Label18.Text = "From:"
        '
        'btnFrom
        '
        Me.btnFrom.Location = New System.Drawing.Point(603, 13)
        Me.btnFrom.Name = "btnFrom"
        Me.btnFrom.Size = New System.Drawing.Size(29, 23)
        Me.btnFrom.TabIndex = 55
        Me.btnFrom.Text = "...."
        Me.ToolTip1.SetToolTip(Me.btnFrom, "Master of Sender Mail Id and Password.")
        Me.btnFrom.UseVisualStyleBackColor = True
        '
        'lblAttachedFileName
        '
        Me.lblAttachedFileName.AutoSize = True
        Me.lblAttachedFileName.Location = New System.Drawing.Point(356, 269)
        Me.lblAttachedFileName.Name = "lblAttachedFileName"
        Me.lblAttachedFileName.Size = New System.Drawing.Size(0, 13)
        Me.lblAttachedFileName.TabIndex = 42
        '
        'grpSMTP
        '
        Me.grpSMTP.Controls.Add(Me.chkTolist)
        Me.grpSMTP.Controls.Add(Me.picHelp)
        Me.grpSMTP.Controls.Add(Me.chkNonAck)
        Me.grpSMTP.Controls.Add(Me.chkAck)
        Me.grpSMTP.Controls.Add(Me.btnFrom)
        Me.grpSMTP.Controls.Add(Me.Label1)
        Me.grpSMTP.Controls.Add(Me.txtSMTPAttachment)
        Me.grpSMTP.Controls.Add(Me.chkpwd)
        Me.grpSMTP.Controls.Add(Me.btnTemp)
        Me.grpSMTP.Controls.Add(Me.cboToSmtp)
        Me.grpSMTP.Controls.Add(Me.lblAttachedFileName)
        Me.grpSMTP.Controls.Add(Me.cboSubject)
        Me.grpSMTP.Controls.Add(Me.cboFrom)
        Me.grpSMTP.Controls.Add(Me.cboHostName)
        Me.grpSMTP.Controls.Add(Me.btnAttachmentGmail)
        Me.grpSMTP.Controls.Add(Me.Label27)
        Me.grpSMTP.Controls.Add(Me.txtMailMessage)
        Me.grpSMTP.Controls.Add(Me.Label28)
        Me.grpSMTP.Controls.Add(Me.Label29)
        Me.grpSMTP.Controls.Add(Me.Label32)
        Me.grpSMTP.Controls.Add(Me.Label30)
        Me.grpSMTP.Controls.Add(Me.Label31)
        Me.grpSMTP.Controls.Add(Me.txtPassword)
        Me.grpSMTP.Location = New System.Drawing.Point(13, 55)
        Me.grpSMTP.Margin = New System.Windows.Forms.Padding(4)
        Me.grpSMTP.Name = "grpSMTP"
        Me.grpSMTP.Padding = New System.Windows.Forms.Padding(4)
        Me.grpSMTP.Size = New System.Drawing.Size(749, 318)
        Me.grpSMTP.TabIndex = 51
        Me.grpSMTP.TabStop = False
        '
        'chkTolist
        '
        Me.chkTolist.AutoSize = True
        Me.chkTolist.Location = New System.Drawing.Point(609, 104)
        Me.chkTolist.Name = "chkTolist"
        Me.chkTolist.Size = New System.Drawing.Size(15, 14)
        Me.chkTolist.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.chkTolist, "Fill list from Assessee Master")
        Me.chkTolist.UseVisualStyleBackColor = True
        '
        'picHelp
        '
        Me.picHelp.BackgroundImage = My.Resources.Resources.help
        Me.picHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picHelp.Location = New System.Drawing.Point(661, 14)
        Me.picHelp.Name = "picHelp"
        Me.picHelp.Size = New System.Drawing.Size(30, 21)
        Me.picHelp.TabIndex = 58
        Me.picHelp.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picHelp, "Click here for Gmail settings")
        '
        'chkNonAck
        '
        Me.chkNonAck.AutoSize = True
        Me.chkNonAck.Location = New System.Drawing.Point(32, 342)
        Me.chkNonAck.Name = "chkNonAck"
        Me.chkNonAck.Size = New System.Drawing.Size(112, 17)
        Me.chkNonAck.TabIndex = 57
        Me.chkNonAck.Text = "Non e-Return Ack"
        Me.ToolTip1.SetToolTip(Me.chkNonAck, "Tick, for Non e-Return Acknowledgement generated by software. ")
        Me.chkNonAck.UseVisualStyleBackColor = True
        '
        'chkAck
        '
        Me.chkAck.AutoSize = True
        Me.chkAck.Location = New System.Drawing.Point(32, 319)
        Me.chkAck.Name = "chkAck"
        Me.chkAck.Size = New System.Drawing.Size(89, 17)
        Me.chkAck.TabIndex = 56
        Me.chkAck.Text = "e-Return Ack"
        Me.ToolTip1.SetToolTip(Me.chkAck, "Tick, if Acknowledgement saved in AssesseeIndex (F4 buttion). ")
        Me.chkAck.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 298)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 15)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Attachment if Any,"
        '
        'txtSMTPAttachment
        '
        Me.txtSMTPAttachment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMTPAttachment.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMTPAttachment.Location = New System.Drawing.Point(150, 293)
        Me.txtSMTPAttachment.Multiline = True
        Me.txtSMTPAttachment.Name = "txtSMTPAttachment"
        Me.txtSMTPAttachment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSMTPAttachment.Size = New System.Drawing.Size(450, 102)
        Me.txtSMTPAttachment.TabIndex = 51
        '
        'chkpwd
        '
        Me.chkpwd.AutoSize = True
        Me.chkpwd.Location = New System.Drawing.Point(609, 47)
        Me.chkpwd.Name = "chkpwd"
        Me.chkpwd.Size = New System.Drawing.Size(15, 14)
        Me.chkpwd.TabIndex = 50
        Me.chkpwd.UseVisualStyleBackColor = True
        '
        'btnTemp
        '
        Me.btnTemp.Location = New System.Drawing.Point(602, 129)
        Me.btnTemp.Name = "btnTemp"
        Me.btnTemp.Size = New System.Drawing.Size(29, 23)
        Me.btnTemp.TabIndex = 49
        Me.btnTemp.Text = "...."
        Me.ToolTip1.SetToolTip(Me.btnTemp, "Master of Subject, Mail message, Mail Signature.")
        Me.btnTemp.UseVisualStyleBackColor = True
        '
        'cboToSmtp
        '
        Me.cboToSmtp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboToSmtp.FormattingEnabled = True
        Me.cboToSmtp.Location = New System.Drawing.Point(150, 102)
        Me.cboToSmtp.Name = "cboToSmtp"
        Me.cboToSmtp.Size = New System.Drawing.Size(450, 21)
        Me.cboToSmtp.TabIndex = 48
        '
        'cboSubject
        '
        Me.cboSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSubject.FormattingEnabled = True
        Me.cboSubject.Location = New System.Drawing.Point(150, 130)
        Me.cboSubject.Name = "cboSubject"
        Me.cboSubject.Size = New System.Drawing.Size(450, 21)
        Me.cboSubject.TabIndex = 48
        '
        'cboFrom
        '
        Me.cboFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFrom.FormattingEnabled = True
        Me.cboFrom.Location = New System.Drawing.Point(150, 15)
        Me.cboFrom.Name = "cboFrom"
        Me.cboFrom.Size = New System.Drawing.Size(450, 21)
        Me.cboFrom.TabIndex = 47
        '
        'cboHostName
        '
        Me.cboHostName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHostName.FormattingEnabled = True
        Me.cboHostName.Items.AddRange(New Object() {"smtp.gmail.com", "smtp.mail.yahoo.com", "smtp.rediffmail.com"})
        Me.cboHostName.Location = New System.Drawing.Point(150, 71)
        Me.cboHostName.Name = "cboHostName"
        Me.cboHostName.Size = New System.Drawing.Size(450, 21)
        Me.cboHostName.TabIndex = 46
        '
        'btnAttachmentGmail
        '
        Me.btnAttachmentGmail.Location = New System.Drawing.Point(606, 308)
        Me.btnAttachmentGmail.Name = "btnAttachmentGmail"
        Me.btnAttachmentGmail.Size = New System.Drawing.Size(102, 28)
        Me.btnAttachmentGmail.TabIndex = 44
        Me.btnAttachmentGmail.Text = "Browse File"
        Me.ToolTip1.SetToolTip(Me.btnAttachmentGmail, "Click here to attach file")
        Me.btnAttachmentGmail.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(32, 72)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(32, 15)
        Me.Label27.TabIndex = 24
        Me.Label27.Text = "Host"
        '
        'txtMailMessage
        '
        Me.txtMailMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMailMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMailMessage.Location = New System.Drawing.Point(150, 162)
        Me.txtMailMessage.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMailMessage.Multiline = True
        Me.txtMailMessage.Name = "txtMailMessage"
        Me.txtMailMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMailMessage.Size = New System.Drawing.Size(450, 106)
        Me.txtMailMessage.TabIndex = 35
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(32, 16)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(36, 15)
        Me.Label28.TabIndex = 25
        Me.Label28.Text = "From"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(32, 46)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(61, 15)
        Me.Label29.TabIndex = 26
        Me.Label29.Text = "Password"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(32, 166)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(85, 15)
        Me.Label32.TabIndex = 34
        Me.Label32.Text = "Mail Message"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(32, 104)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(21, 15)
        Me.Label30.TabIndex = 27
        Me.Label30.Text = "To"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(32, 134)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(48, 15)
        Me.Label31.TabIndex = 32
        Me.Label31.Text = "Subject"
        '
        'txtPassword
        '
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(150, 44)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPassword.MaxLength = 50
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(452, 20)
        Me.txtPassword.TabIndex = 30
        '
        'radOutLook
        '
        Me.radOutLook.AutoSize = True
        Me.radOutLook.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radOutLook.Location = New System.Drawing.Point(363, 14)
        Me.radOutLook.Margin = New System.Windows.Forms.Padding(4)
        Me.radOutLook.Name = "radOutLook"
        Me.radOutLook.Size = New System.Drawing.Size(69, 17)
        Me.radOutLook.TabIndex = 45
        Me.radOutLook.TabStop = True
        Me.radOutLook.Text = "Outlook"
        Me.radOutLook.UseVisualStyleBackColor = True
        Me.radOutLook.Visible = False
        '
        'radSMTPSetting
        '
        Me.radSMTPSetting.AutoSize = True
        Me.radSMTPSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radSMTPSetting.Location = New System.Drawing.Point(247, 14)
        Me.radSMTPSetting.Margin = New System.Windows.Forms.Padding(4)
        Me.radSMTPSetting.Name = "radSMTPSetting"
        Me.radSMTPSetting.Size = New System.Drawing.Size(103, 17)
        Me.radSMTPSetting.TabIndex = 44
        Me.radSMTPSetting.TabStop = True
        Me.radSMTPSetting.Text = "SMTP Setting"
        Me.radSMTPSetting.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Location = New System.Drawing.Point(363, 455)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(69, 24)
        Me.btnClose.TabIndex = 48
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.Location = New System.Drawing.Point(265, 455)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 24)
        Me.btnOK.TabIndex = 47
        Me.btnOK.Text = "&Send Mail"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.grpSMTP)
        Me.pnlMain.Controls.Add(Me.grpTemplate)
        Me.pnlMain.Controls.Add(Me.btnEmailLog)
        Me.pnlMain.Controls.Add(Me.grpOutlook)
        Me.pnlMain.Controls.Add(Me.radSMTPSetting)
        Me.pnlMain.Controls.Add(Me.radOutLook)
        Me.pnlMain.Controls.Add(Me.btnClose)
        Me.pnlMain.Controls.Add(Me.btnOK)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(916, 507)
        Me.pnlMain.TabIndex = 52
        '
        'grpTemplate
        '
        Me.grpTemplate.Controls.Add(Me.sprTemplate)
        Me.grpTemplate.Location = New System.Drawing.Point(735, 401)
        Me.grpTemplate.Name = "grpTemplate"
        Me.grpTemplate.Size = New System.Drawing.Size(132, 58)
        Me.grpTemplate.TabIndex = 52
        Me.grpTemplate.TabStop = False
        '
        'sprTemplate
        '
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTemplate.About = "3.0.2004.2005"
        Me.sprTemplate.AccessibleDescription = "sprTemplate, Sheet1, Row 0, Column 0, "
        Me.sprTemplate.BackColor = System.Drawing.SystemColors.Control
        Me.sprTemplate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTemplate.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprTemplate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprTemplate.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTemplate.Location = New System.Drawing.Point(3, 16)
        Me.sprTemplate.Name = "sprTemplate"
        Me.sprTemplate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTemplate.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTemplate_Sheet1})
        Me.sprTemplate.Size = New System.Drawing.Size(126, 39)
        Me.sprTemplate.TabIndex = 4
        Me.sprTemplate.TextTipAppearance = TipAppearance1
        Me.sprTemplate.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTemplate.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(139, 48)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem1.Text = "Add Rows"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem2.Text = "Delete Rows"
        '
        'sprTemplate_Sheet1
        '
        Me.sprTemplate_Sheet1.Reset()
        Me.sprTemplate_Sheet1.SheetName = "Sheet1"
        Me.sprTemplate_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTemplate_Sheet1.ColumnCount = 8
        Me.sprTemplate_Sheet1.ColumnHeader.RowCount = 2
        Me.sprTemplate_Sheet1.RowCount = 2
        Me.sprTemplate_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.sprTemplate_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "e-Mail Subject"
        Me.sprTemplate_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 2
        Me.sprTemplate_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "e-Mail Message"
        Me.sprTemplate_Sheet1.ColumnHeader.Cells.Get(0, 3).ColumnSpan = 5
        Me.sprTemplate_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Mail Signature Setting"
        Me.sprTemplate_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "  "
        Me.sprTemplate_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "  "
        Me.sprTemplate_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "1 Line"
        Me.sprTemplate_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "2 Line"
        Me.sprTemplate_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "3 Line"
        Me.sprTemplate_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "4 Line"
        Me.sprTemplate_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "5 Line"
        Me.sprTemplate_Sheet1.Columns.Get(0).Visible = False
        Me.sprTemplate_Sheet1.Columns.Get(0).Width = 33.0!
        TextCellType1.WordWrap = True
        Me.sprTemplate_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprTemplate_Sheet1.Columns.Get(1).Label = "  "
        Me.sprTemplate_Sheet1.Columns.Get(1).Width = 222.0!
        TextCellType2.MaxLength = 2000
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprTemplate_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.sprTemplate_Sheet1.Columns.Get(2).Label = "  "
        Me.sprTemplate_Sheet1.Columns.Get(2).Width = 238.0!
        Me.sprTemplate_Sheet1.Columns.Get(3).CellType = TextCellType3
        Me.sprTemplate_Sheet1.Columns.Get(3).Label = "1 Line"
        Me.sprTemplate_Sheet1.Columns.Get(3).Width = 113.0!
        Me.sprTemplate_Sheet1.Columns.Get(4).CellType = TextCellType4
        Me.sprTemplate_Sheet1.Columns.Get(4).Label = "2 Line"
        Me.sprTemplate_Sheet1.Columns.Get(4).Width = 106.0!
        Me.sprTemplate_Sheet1.Columns.Get(5).CellType = TextCellType5
        Me.sprTemplate_Sheet1.Columns.Get(5).Label = "3 Line"
        Me.sprTemplate_Sheet1.Columns.Get(5).Width = 105.0!
        Me.sprTemplate_Sheet1.Columns.Get(6).CellType = TextCellType6
        Me.sprTemplate_Sheet1.Columns.Get(6).Label = "4 Line"
        Me.sprTemplate_Sheet1.Columns.Get(6).Width = 110.0!
        Me.sprTemplate_Sheet1.Columns.Get(7).CellType = TextCellType7
        Me.sprTemplate_Sheet1.Columns.Get(7).Label = "5 Line"
        Me.sprTemplate_Sheet1.Columns.Get(7).Width = 131.0!
        Me.sprTemplate_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprTemplate_Sheet1.Rows.Get(0).Height = 30.0!
        Me.sprTemplate_Sheet1.Rows.Get(1).Height = 34.0!
        Me.sprTemplate_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnEmailLog
        '
        Me.btnEmailLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmailLog.Location = New System.Drawing.Point(784, 8)
        Me.btnEmailLog.Name = "btnEmailLog"
        Me.btnEmailLog.Size = New System.Drawing.Size(120, 23)
        Me.btnEmailLog.TabIndex = 53
        Me.btnEmailLog.Text = "Sent Mail Report"
        Me.btnEmailLog.UseVisualStyleBackColor = True
        '
        'frmSendMail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(916, 507)
        Me.Controls.Add(Me.pnlMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmSendMail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT e-Mail Sender"
        Me.grpOutlook.ResumeLayout(False)
        Me.grpOutlook.PerformLayout()
        Me.grpSMTP.ResumeLayout(False)
        Me.grpSMTP.PerformLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.grpTemplate.ResumeLayout(False)
        CType(Me.sprTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprTemplate_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpOutlook As System.Windows.Forms.GroupBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtOutlookMailBody As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtSenderEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents radOutLook As System.Windows.Forms.RadioButton
    Friend WithEvents radSMTPSetting As System.Windows.Forms.RadioButton
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents grpSMTP As System.Windows.Forms.GroupBox
    Friend WithEvents txtMailMessage As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents btnAttachment As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblAttachedFileName As System.Windows.Forms.Label
    Friend WithEvents btnAttachmentGmail As System.Windows.Forms.Button
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents cboHostName As System.Windows.Forms.ComboBox
    Friend WithEvents cboFrom As System.Windows.Forms.ComboBox
    Friend WithEvents grpTemplate As System.Windows.Forms.GroupBox
    Friend WithEvents sprTemplate As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTemplate_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cboSubject As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubjectOut As System.Windows.Forms.ComboBox
    Friend WithEvents cboToOutlook As System.Windows.Forms.ComboBox
    Friend WithEvents cboToSmtp As System.Windows.Forms.ComboBox
    Friend WithEvents btnTemp As System.Windows.Forms.Button
    Friend WithEvents btnSubject As System.Windows.Forms.Button
    Friend WithEvents chkpwd As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtSMTPAttachment As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtOutlookAttachment As System.Windows.Forms.TextBox
    Friend WithEvents btnFrom As System.Windows.Forms.Button
    Friend WithEvents btnEmailLog As System.Windows.Forms.Button
    Friend WithEvents chkNonAck As System.Windows.Forms.CheckBox
    Friend WithEvents chkAck As System.Windows.Forms.CheckBox
    Friend WithEvents picHelp As System.Windows.Forms.PictureBox
    Friend WithEvents chkTolist As System.Windows.Forms.CheckBox
End Class
