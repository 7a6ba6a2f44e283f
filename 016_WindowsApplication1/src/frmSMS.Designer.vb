<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSMS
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
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSMS))
        Me.txtTemplate = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnOpenMaster = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboSubject = New System.Windows.Forms.ComboBox()
        Me.lblNoOfSMS = New System.Windows.Forms.Label()
        Me.dtScheduleTime = New System.Windows.Forms.DateTimePicker()
        Me.chkSchedule = New System.Windows.Forms.CheckBox()
        Me.txtSignature = New System.Windows.Forms.TextBox()
        Me.chkAppendSignature = New System.Windows.Forms.CheckBox()
        Me.btnClearText = New System.Windows.Forms.Button()
        Me.txtMsgText = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblErrorMsg = New System.Windows.Forms.Label()
        Me.lblSubmitMode = New System.Windows.Forms.Label()
        Me.lblProcessStatus = New System.Windows.Forms.Label()
        Me.txtMobileNumbers = New System.Windows.Forms.TextBox()
        Me.btnTotalNumbers = New System.Windows.Forms.Button()
        Me.txtPhNosCount = New System.Windows.Forms.TextBox()
        Me.btnSMSLogin = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.sprMaster = New FarPoint.Win.Spread.FpSpread()
        Me.sprMaster_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveM = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnMaximise = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.sprMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprMaster_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtTemplate
        '
        Me.txtTemplate.Location = New System.Drawing.Point(293, 274)
        Me.txtTemplate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTemplate.Name = "txtTemplate"
        Me.txtTemplate.Size = New System.Drawing.Size(381, 22)
        Me.txtTemplate.TabIndex = 42
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(63, 280)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Template ID"
        '
        'btnRefresh
        '
        Me.btnRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(655, 99)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(97, 30)
        Me.btnRefresh.TabIndex = 40
        Me.btnRefresh.Text = "&Refresh"
        Me.ToolTip1.SetToolTip(Me.btnRefresh, "Load Category/Subject List from Master." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnOpenMaster
        '
        Me.btnOpenMaster.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOpenMaster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpenMaster.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpenMaster.Location = New System.Drawing.Point(521, 99)
        Me.btnOpenMaster.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOpenMaster.Name = "btnOpenMaster"
        Me.btnOpenMaster.Size = New System.Drawing.Size(125, 30)
        Me.btnOpenMaster.TabIndex = 39
        Me.btnOpenMaster.Text = "Open Master"
        Me.ToolTip1.SetToolTip(Me.btnOpenMaster, "Master for Category/Subject and  SMS.")
        Me.btnOpenMaster.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(220, 105)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 17)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Category/Subject"
        '
        'cboSubject
        '
        Me.cboSubject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject.DropDownWidth = 250
        Me.cboSubject.FormattingEnabled = True
        Me.cboSubject.Location = New System.Drawing.Point(353, 102)
        Me.cboSubject.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSubject.Name = "cboSubject"
        Me.cboSubject.Size = New System.Drawing.Size(141, 24)
        Me.cboSubject.TabIndex = 27
        '
        'lblNoOfSMS
        '
        Me.lblNoOfSMS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblNoOfSMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoOfSMS.Location = New System.Drawing.Point(59, 366)
        Me.lblNoOfSMS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNoOfSMS.Name = "lblNoOfSMS"
        Me.lblNoOfSMS.Size = New System.Drawing.Size(705, 22)
        Me.lblNoOfSMS.TabIndex = 26
        Me.lblNoOfSMS.Text = "0 SMS"
        Me.lblNoOfSMS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtScheduleTime
        '
        Me.dtScheduleTime.CustomFormat = "dd/MM/yyyy hh:mm tt"
        Me.dtScheduleTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtScheduleTime.Location = New System.Drawing.Point(293, 335)
        Me.dtScheduleTime.Margin = New System.Windows.Forms.Padding(4)
        Me.dtScheduleTime.Name = "dtScheduleTime"
        Me.dtScheduleTime.Size = New System.Drawing.Size(193, 22)
        Me.dtScheduleTime.TabIndex = 25
        '
        'chkSchedule
        '
        Me.chkSchedule.BackColor = System.Drawing.Color.Transparent
        Me.chkSchedule.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkSchedule.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSchedule.Location = New System.Drawing.Point(64, 333)
        Me.chkSchedule.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSchedule.Name = "chkSchedule"
        Me.chkSchedule.Size = New System.Drawing.Size(195, 31)
        Me.chkSchedule.TabIndex = 24
        Me.chkSchedule.Text = "Schedule Delivery at"
        Me.chkSchedule.UseVisualStyleBackColor = False
        '
        'txtSignature
        '
        Me.txtSignature.BackColor = System.Drawing.SystemColors.Window
        Me.txtSignature.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSignature.Enabled = False
        Me.txtSignature.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSignature.Location = New System.Drawing.Point(293, 306)
        Me.txtSignature.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSignature.Name = "txtSignature"
        Me.txtSignature.Size = New System.Drawing.Size(382, 23)
        Me.txtSignature.TabIndex = 23
        '
        'chkAppendSignature
        '
        Me.chkAppendSignature.AutoSize = True
        Me.chkAppendSignature.BackColor = System.Drawing.Color.Transparent
        Me.chkAppendSignature.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAppendSignature.Location = New System.Drawing.Point(63, 306)
        Me.chkAppendSignature.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAppendSignature.Name = "chkAppendSignature"
        Me.chkAppendSignature.Size = New System.Drawing.Size(217, 21)
        Me.chkAppendSignature.TabIndex = 22
        Me.chkAppendSignature.Text = "&Append Signature to Message"
        Me.chkAppendSignature.UseVisualStyleBackColor = False
        '
        'btnClearText
        '
        Me.btnClearText.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClearText.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnClearText.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearText.Location = New System.Drawing.Point(135, 98)
        Me.btnClearText.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClearText.Name = "btnClearText"
        Me.btnClearText.Size = New System.Drawing.Size(77, 30)
        Me.btnClearText.TabIndex = 21
        Me.btnClearText.Text = "C&lear"
        Me.ToolTip1.SetToolTip(Me.btnClearText, "Clear the SMS Text")
        Me.btnClearText.UseVisualStyleBackColor = True
        '
        'txtMsgText
        '
        Me.txtMsgText.AcceptsReturn = True
        Me.txtMsgText.BackColor = System.Drawing.SystemColors.Window
        Me.txtMsgText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMsgText.Location = New System.Drawing.Point(57, 135)
        Me.txtMsgText.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMsgText.MaxLength = 608
        Me.txtMsgText.Multiline = True
        Me.txtMsgText.Name = "txtMsgText"
        Me.txtMsgText.Size = New System.Drawing.Size(709, 126)
        Me.txtMsgText.TabIndex = 20
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(56, 106)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 17)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "S&MS Text"
        '
        'btnStop
        '
        Me.btnStop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStop.Enabled = False
        Me.btnStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStop.Location = New System.Drawing.Point(408, 399)
        Me.btnStop.Margin = New System.Windows.Forms.Padding(4)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(89, 32)
        Me.btnStop.TabIndex = 31
        Me.btnStop.Text = "S&top"
        Me.ToolTip1.SetToolTip(Me.btnStop, "Stop SMS")
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreview.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPreview.Location = New System.Drawing.Point(168, 399)
        Me.btnPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(112, 32)
        Me.btnPreview.TabIndex = 28
        Me.btnPreview.Text = "&Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(505, 399)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(112, 32)
        Me.btnCancel.TabIndex = 30
        Me.btnCancel.Text = "&Close"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSubmit
        '
        Me.btnSubmit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSubmit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSubmit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSubmit.Location = New System.Drawing.Point(288, 399)
        Me.btnSubmit.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(112, 32)
        Me.btnSubmit.TabIndex = 29
        Me.btnSubmit.Text = "&Submit"
        Me.ToolTip1.SetToolTip(Me.btnSubmit, "Send SMS")
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ForeColor = System.Drawing.Color.GreenYellow
        Me.ProgressBar1.Location = New System.Drawing.Point(53, 449)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(4)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(733, 24)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 32
        '
        'lblErrorMsg
        '
        Me.lblErrorMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrorMsg.ForeColor = System.Drawing.Color.Red
        Me.lblErrorMsg.Location = New System.Drawing.Point(53, 569)
        Me.lblErrorMsg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblErrorMsg.Name = "lblErrorMsg"
        Me.lblErrorMsg.Size = New System.Drawing.Size(748, 34)
        Me.lblErrorMsg.TabIndex = 2
        Me.lblErrorMsg.Text = "Error Message"
        Me.lblErrorMsg.Visible = False
        '
        'lblSubmitMode
        '
        Me.lblSubmitMode.BackColor = System.Drawing.Color.Transparent
        Me.lblSubmitMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubmitMode.Location = New System.Drawing.Point(53, 477)
        Me.lblSubmitMode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubmitMode.Name = "lblSubmitMode"
        Me.lblSubmitMode.Size = New System.Drawing.Size(627, 18)
        Me.lblSubmitMode.TabIndex = 0
        Me.lblSubmitMode.Text = "Submit Mode"
        '
        'lblProcessStatus
        '
        Me.lblProcessStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcessStatus.Location = New System.Drawing.Point(57, 496)
        Me.lblProcessStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblProcessStatus.Name = "lblProcessStatus"
        Me.lblProcessStatus.Size = New System.Drawing.Size(628, 84)
        Me.lblProcessStatus.TabIndex = 1
        Me.lblProcessStatus.Text = "Message Text"
        '
        'txtMobileNumbers
        '
        Me.txtMobileNumbers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMobileNumbers.Location = New System.Drawing.Point(67, 38)
        Me.txtMobileNumbers.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMobileNumbers.Multiline = True
        Me.txtMobileNumbers.Name = "txtMobileNumbers"
        Me.txtMobileNumbers.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMobileNumbers.Size = New System.Drawing.Size(658, 53)
        Me.txtMobileNumbers.TabIndex = 34
        '
        'btnTotalNumbers
        '
        Me.btnTotalNumbers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTotalNumbers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTotalNumbers.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTotalNumbers.Location = New System.Drawing.Point(419, 7)
        Me.btnTotalNumbers.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTotalNumbers.Name = "btnTotalNumbers"
        Me.btnTotalNumbers.Size = New System.Drawing.Size(119, 28)
        Me.btnTotalNumbers.TabIndex = 36
        Me.btnTotalNumbers.Text = "Total Numbers:"
        Me.ToolTip1.SetToolTip(Me.btnTotalNumbers, "Total Mobile Numbers")
        Me.btnTotalNumbers.UseVisualStyleBackColor = True
        '
        'txtPhNosCount
        '
        Me.txtPhNosCount.BackColor = System.Drawing.Color.White
        Me.txtPhNosCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPhNosCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhNosCount.Location = New System.Drawing.Point(550, 9)
        Me.txtPhNosCount.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPhNosCount.Name = "txtPhNosCount"
        Me.txtPhNosCount.ReadOnly = True
        Me.txtPhNosCount.Size = New System.Drawing.Size(94, 23)
        Me.txtPhNosCount.TabIndex = 37
        '
        'btnSMSLogin
        '
        Me.btnSMSLogin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSMSLogin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSMSLogin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSMSLogin.Location = New System.Drawing.Point(238, 6)
        Me.btnSMSLogin.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSMSLogin.Name = "btnSMSLogin"
        Me.btnSMSLogin.Size = New System.Drawing.Size(172, 30)
        Me.btnSMSLogin.TabIndex = 38
        Me.btnSMSLogin.Text = "Open SMS Login Form"
        Me.ToolTip1.SetToolTip(Me.btnSMSLogin, "If Not Login,Click Here")
        Me.btnSMSLogin.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.txtPhNosCount)
        Me.Panel1.Controls.Add(Me.btnTotalNumbers)
        Me.Panel1.Controls.Add(Me.btnSMSLogin)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnStop)
        Me.Panel1.Controls.Add(Me.txtMobileNumbers)
        Me.Panel1.Controls.Add(Me.btnPreview)
        Me.Panel1.Controls.Add(Me.btnSubmit)
        Me.Panel1.Controls.Add(Me.lblErrorMsg)
        Me.Panel1.Controls.Add(Me.txtTemplate)
        Me.Panel1.Controls.Add(Me.lblSubmitMode)
        Me.Panel1.Controls.Add(Me.lblProcessStatus)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.lblNoOfSMS)
        Me.Panel1.Controls.Add(Me.btnMaximise)
        Me.Panel1.Controls.Add(Me.dtScheduleTime)
        Me.Panel1.Controls.Add(Me.ProgressBar1)
        Me.Panel1.Controls.Add(Me.btnRefresh)
        Me.Panel1.Controls.Add(Me.chkSchedule)
        Me.Panel1.Controls.Add(Me.btnOpenMaster)
        Me.Panel1.Controls.Add(Me.txtSignature)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.chkAppendSignature)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.btnClearText)
        Me.Panel1.Controls.Add(Me.txtMsgText)
        Me.Panel1.Controls.Add(Me.cboSubject)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(912, 734)
        Me.Panel1.TabIndex = 39
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.sprMaster)
        Me.Panel2.Controls.Add(Me.btnSaveM)
        Me.Panel2.Location = New System.Drawing.Point(826, 84)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(49, 55)
        Me.Panel2.TabIndex = 43
        Me.Panel2.Visible = False
        '
        'sprMaster
        '
        Me.sprMaster.About = "3.0.2004.2005"
        Me.sprMaster.AccessibleDescription = "sprMaster, Sheet1, Row 0, Column 0, "
        Me.sprMaster.BackColor = System.Drawing.Color.Transparent
        Me.sprMaster.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprMaster.EditModeReplace = True
        Me.sprMaster.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprMaster.Location = New System.Drawing.Point(17, 20)
        Me.sprMaster.Margin = New System.Windows.Forms.Padding(4)
        Me.sprMaster.Name = "sprMaster"
        Me.sprMaster.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprMaster.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprMaster_Sheet1})
        Me.sprMaster.Size = New System.Drawing.Size(879, 384)
        Me.sprMaster.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprMaster.TextTipAppearance = TipAppearance1
        Me.sprMaster.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprMaster_Sheet1
        '
        Me.sprMaster_Sheet1.Reset()
        Me.sprMaster_Sheet1.SheetName = "Sheet1"
        Me.sprMaster_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprMaster_Sheet1.ColumnCount = 4
        Me.sprMaster_Sheet1.RowCount = 2
        Me.sprMaster_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "ID"
        Me.sprMaster_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Subject / Category"
        Me.sprMaster_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "SMS Text"
        Me.sprMaster_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Template ID"
        Me.sprMaster_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprMaster_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprMaster_Sheet1.ColumnHeader.Rows.Get(0).Height = 48.0!
        Me.sprMaster_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprMaster_Sheet1.Columns.Get(0).Label = "ID"
        Me.sprMaster_Sheet1.Columns.Get(0).Locked = True
        Me.sprMaster_Sheet1.Columns.Get(0).Visible = False
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Editable = True
        ComboBoxCellType1.Items = New String() {"Birthday", "DueDate", "Return File"}
        ComboBoxCellType1.ListWidth = 0
        ComboBoxCellType1.MaxDrop = 10
        Me.sprMaster_Sheet1.Columns.Get(1).CellType = ComboBoxCellType1
        Me.sprMaster_Sheet1.Columns.Get(1).Label = "Subject / Category"
        Me.sprMaster_Sheet1.Columns.Get(1).Width = 108.0!
        TextCellType1.MaxLength = 100000
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprMaster_Sheet1.Columns.Get(2).CellType = TextCellType1
        Me.sprMaster_Sheet1.Columns.Get(2).Label = "SMS Text"
        Me.sprMaster_Sheet1.Columns.Get(2).Width = 298.0!
        Me.sprMaster_Sheet1.Columns.Get(3).CellType = TextCellType2
        Me.sprMaster_Sheet1.Columns.Get(3).Label = "Template ID"
        Me.sprMaster_Sheet1.Columns.Get(3).Width = 254.0!
        Me.sprMaster_Sheet1.DataAutoCellTypes = False
        Me.sprMaster_Sheet1.DataAutoHeadings = False
        Me.sprMaster_Sheet1.DataAutoSizeColumns = False
        Me.sprMaster_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprMaster_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprMaster_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprMaster_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprMaster_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprMaster_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprMaster_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnSaveM
        '
        Me.btnSaveM.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveM.Location = New System.Drawing.Point(425, 412)
        Me.btnSaveM.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaveM.Name = "btnSaveM"
        Me.btnSaveM.Size = New System.Drawing.Size(101, 32)
        Me.btnSaveM.TabIndex = 1
        Me.btnSaveM.Text = "&Save"
        Me.ToolTip1.SetToolTip(Me.btnSaveM, "Save/Close SMS Master")
        Me.btnSaveM.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(63, 16)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 17)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Mobile No."
        '
        'btnMaximise
        '
        Me.btnMaximise.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMaximise.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMaximise.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMaximise.Location = New System.Drawing.Point(733, 37)
        Me.btnMaximise.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMaximise.Name = "btnMaximise"
        Me.btnMaximise.Size = New System.Drawing.Size(68, 28)
        Me.btnMaximise.TabIndex = 37
        Me.btnMaximise.Text = ">>"
        Me.ToolTip1.SetToolTip(Me.btnMaximise, "Maximise mobile no. list")
        Me.btnMaximise.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'frmSMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(912, 734)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmSMS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TaxPro IT- Send SMS"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.sprMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprMaster_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClearText As System.Windows.Forms.Button
    Friend WithEvents txtMsgText As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSignature As System.Windows.Forms.TextBox
    Friend WithEvents chkAppendSignature As System.Windows.Forms.CheckBox
    Friend WithEvents dtScheduleTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkSchedule As System.Windows.Forms.CheckBox
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblErrorMsg As System.Windows.Forms.Label
    Friend WithEvents lblSubmitMode As System.Windows.Forms.Label
    Friend WithEvents lblProcessStatus As System.Windows.Forms.Label
    Friend WithEvents txtMobileNumbers As System.Windows.Forms.TextBox
    Friend WithEvents btnTotalNumbers As System.Windows.Forms.Button
    Friend WithEvents txtPhNosCount As System.Windows.Forms.TextBox
    Friend WithEvents lblNoOfSMS As System.Windows.Forms.Label
    Friend WithEvents btnSMSLogin As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnOpenMaster As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboSubject As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnMaximise As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSaveM As System.Windows.Forms.Button
    Friend WithEvents sprMaster As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprMaster_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTemplate As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
