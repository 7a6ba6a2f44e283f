<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.txtDistrict = New System.Windows.Forms.TextBox()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtWAProBaseURL = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.chkDoNotShowMessage = New System.Windows.Forms.CheckBox()
        Me.lblChromeDriver = New System.Windows.Forms.LinkLabel()
        Me.btnExploreFol = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtXMLFolder = New System.Windows.Forms.TextBox()
        Me.chkMulInstance = New System.Windows.Forms.CheckBox()
        Me.chkChrome = New System.Windows.Forms.CheckBox()
        Me.txtERIPWD = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkBdayReminder = New System.Windows.Forms.CheckBox()
        Me.txtERICode = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtTRPID = New System.Windows.Forms.TextBox()
        Me.txtTRPName = New System.Windows.Forms.TextBox()
        Me.txtERICity = New System.Windows.Forms.TextBox()
        Me.txtERIName = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtFileNoPrefix = New System.Windows.Forms.TextBox()
        Me.chkDoNotshowDueDateRem = New System.Windows.Forms.CheckBox()
        Me.chkPassAsChar = New System.Windows.Forms.CheckBox()
        Me.chkDoNotShowUpdate = New System.Windows.Forms.CheckBox()
        Me.chkSoftwareMaximized = New System.Windows.Forms.CheckBox()
        Me.chkAskBackup = New System.Windows.Forms.CheckBox()
        Me.chkAutoGenFilePrefix = New System.Windows.Forms.CheckBox()
        Me.chkHighlightAssessee = New System.Windows.Forms.CheckBox()
        Me.chkLoadAssessee = New System.Windows.Forms.CheckBox()
        Me.chkStateCapital = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ckkDonotOpenAck = New System.Windows.Forms.CheckBox()
        Me.chkDefaultITR5 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAckFootNote = New System.Windows.Forms.TextBox()
        Me.chkDoNotRoundChallan = New System.Windows.Forms.CheckBox()
        Me.chkDoNotPrintAssesseeName = New System.Windows.Forms.CheckBox()
        Me.chkPrintGroupName = New System.Windows.Forms.CheckBox()
        Me.chkPrintFileNo = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkDonotShowRetFileDtls = New System.Windows.Forms.CheckBox()
        Me.chkAuditStatus = New System.Windows.Forms.CheckBox()
        Me.chkNewTaxRegime = New System.Windows.Forms.CheckBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.chkGSTinDetails = New System.Windows.Forms.CheckBox()
        Me.chkShowSlabRate = New System.Windows.Forms.CheckBox()
        Me.chkLoginName = New System.Windows.Forms.CheckBox()
        Me.chkGSTDtls = New System.Windows.Forms.CheckBox()
        Me.chkHeaderApp = New System.Windows.Forms.CheckBox()
        Me.txtSTTitle = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chkSalAllow = New System.Windows.Forms.CheckBox()
        Me.chkHPTenant = New System.Windows.Forms.CheckBox()
        Me.chkPeviousYearLoss = New System.Windows.Forms.CheckBox()
        Me.chkShowAllBank = New System.Windows.Forms.CheckBox()
        Me.chkBooksNotMaintained = New System.Windows.Forms.CheckBox()
        Me.chkShowInterestAgriWorking = New System.Windows.Forms.CheckBox()
        Me.txtSTLeftMargin = New System.Windows.Forms.NumericUpDown()
        Me.txtSTTopMargin = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboFontSize = New System.Windows.Forms.ComboBox()
        Me.cboFontName = New System.Windows.Forms.ComboBox()
        Me.txtSTFooter = New System.Windows.Forms.TextBox()
        Me.txtSTHeader = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkSignatureofCounsel = New System.Windows.Forms.CheckBox()
        Me.chkShowAdvanceTax = New System.Windows.Forms.CheckBox()
        Me.chkBankDetails = New System.Windows.Forms.CheckBox()
        Me.chkPrintOnlyTotal = New System.Windows.Forms.CheckBox()
        Me.chkShowEmail = New System.Windows.Forms.CheckBox()
        Me.chkSignatureofAssessee = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picEmail = New System.Windows.Forms.PictureBox()
        Me.btnDueDateNotification = New System.Windows.Forms.Button()
        Me.btnUser = New System.Windows.Forms.Button()
        Me.btnDueDateReminder = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FormChangedComponent1 = New WindowsApplication1.FormChangedComponent(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSTLeftMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSTTopMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.GroupBox1, "")
        Me.GroupBox1.Controls.Add(Me.cboState)
        Me.GroupBox1.Controls.Add(Me.txtDistrict)
        Me.GroupBox1.Controls.Add(Me.txtPhone)
        Me.GroupBox1.Controls.Add(Me.txtAddress)
        Me.GroupBox1.Controls.Add(Me.txtCompany)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 51)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.GroupBox1, True)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(436, 139)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Modify panel on Assessee Index Screen"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.GroupBox1, "")
        '
        'cboState
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboState, "SelectedValueChanged")
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboState.FormattingEnabled = True
        Me.cboState.Location = New System.Drawing.Point(266, 89)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboState, True)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(152, 25)
        Me.cboState.TabIndex = 3
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboState, "SelectedValue")
        '
        'txtDistrict
        '
        Me.txtDistrict.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtDistrict, "TextChanged")
        Me.txtDistrict.Location = New System.Drawing.Point(83, 112)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtDistrict, True)
        Me.txtDistrict.Name = "txtDistrict"
        Me.txtDistrict.Size = New System.Drawing.Size(142, 24)
        Me.txtDistrict.TabIndex = 4
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtDistrict, "Text")
        '
        'txtPhone
        '
        Me.txtPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtPhone, "TextChanged")
        Me.txtPhone.Location = New System.Drawing.Point(83, 88)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtPhone, True)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(142, 24)
        Me.txtPhone.TabIndex = 2
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtPhone, "Text")
        '
        'txtAddress
        '
        Me.txtAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtAddress, "TextChanged")
        Me.txtAddress.Location = New System.Drawing.Point(83, 43)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtAddress, True)
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(334, 42)
        Me.txtAddress.TabIndex = 1
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtAddress, "Text")
        '
        'txtCompany
        '
        Me.txtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtCompany, "TextChanged")
        Me.txtCompany.Location = New System.Drawing.Point(83, 19)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtCompany, True)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(334, 24)
        Me.txtCompany.TabIndex = 0
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtCompany, "Text")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label5, "")
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(228, 91)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label5, True)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "State"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label5, "")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label3, "")
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 91)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label3, True)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Phone"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label3, "")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label4, "")
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 112)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label4, True)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "District"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label4, "")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label2, "")
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 43)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label2, True)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Address"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label2, "")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label1, "")
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 19)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label1, True)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label1, "")
        '
        'GroupBox2
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.GroupBox2, "")
        Me.GroupBox2.Controls.Add(Me.txtWAProBaseURL)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.chkDoNotShowMessage)
        Me.GroupBox2.Controls.Add(Me.lblChromeDriver)
        Me.GroupBox2.Controls.Add(Me.btnExploreFol)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.txtXMLFolder)
        Me.GroupBox2.Controls.Add(Me.chkMulInstance)
        Me.GroupBox2.Controls.Add(Me.chkChrome)
        Me.GroupBox2.Controls.Add(Me.txtERIPWD)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.chkBdayReminder)
        Me.GroupBox2.Controls.Add(Me.txtERICode)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.txtTRPID)
        Me.GroupBox2.Controls.Add(Me.txtTRPName)
        Me.GroupBox2.Controls.Add(Me.txtERICity)
        Me.GroupBox2.Controls.Add(Me.txtERIName)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtFileNoPrefix)
        Me.GroupBox2.Controls.Add(Me.chkDoNotshowDueDateRem)
        Me.GroupBox2.Controls.Add(Me.chkPassAsChar)
        Me.GroupBox2.Controls.Add(Me.chkDoNotShowUpdate)
        Me.GroupBox2.Controls.Add(Me.chkSoftwareMaximized)
        Me.GroupBox2.Controls.Add(Me.chkAskBackup)
        Me.GroupBox2.Controls.Add(Me.chkAutoGenFilePrefix)
        Me.GroupBox2.Controls.Add(Me.chkHighlightAssessee)
        Me.GroupBox2.Controls.Add(Me.chkLoadAssessee)
        Me.GroupBox2.Controls.Add(Me.chkStateCapital)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 207)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.GroupBox2, True)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(436, 524)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Options"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.GroupBox2, "")
        '
        'txtWAProBaseURL
        '
        Me.txtWAProBaseURL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtWAProBaseURL, "TextChanged")
        Me.txtWAProBaseURL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWAProBaseURL.Location = New System.Drawing.Point(162, 436)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtWAProBaseURL, True)
        Me.txtWAProBaseURL.Name = "txtWAProBaseURL"
        Me.txtWAProBaseURL.Size = New System.Drawing.Size(253, 26)
        Me.txtWAProBaseURL.TabIndex = 116
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtWAProBaseURL, "Text")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label21, "")
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(15, 436)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label21, True)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(145, 20)
        Me.Label21.TabIndex = 115
        Me.Label21.Text = "WAPro Base URL"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label21, "")
        '
        'chkDoNotShowMessage
        '
        Me.chkDoNotShowMessage.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkDoNotShowMessage, "CheckedChanged")
        Me.chkDoNotShowMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDoNotShowMessage.Location = New System.Drawing.Point(13, 162)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkDoNotShowMessage, True)
        Me.chkDoNotShowMessage.Name = "chkDoNotShowMessage"
        Me.chkDoNotShowMessage.Size = New System.Drawing.Size(345, 24)
        Me.chkDoNotShowMessage.TabIndex = 112
        Me.chkDoNotShowMessage.Text = "Do not show Message while Opening S/w."
        Me.chkDoNotShowMessage.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkDoNotShowMessage, "Checked")
        '
        'lblChromeDriver
        '
        Me.lblChromeDriver.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblChromeDriver, "")
        Me.lblChromeDriver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChromeDriver.LinkColor = System.Drawing.Color.Blue
        Me.lblChromeDriver.Location = New System.Drawing.Point(280, 248)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblChromeDriver, True)
        Me.lblChromeDriver.Name = "lblChromeDriver"
        Me.lblChromeDriver.Size = New System.Drawing.Size(176, 18)
        Me.lblChromeDriver.TabIndex = 111
        Me.lblChromeDriver.TabStop = True
        Me.lblChromeDriver.Text = "Update Chrome Driver"
        Me.ToolTip1.SetToolTip(Me.lblChromeDriver, "Click here to Update Chrome Driver.")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblChromeDriver, "")
        '
        'btnExploreFol
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnExploreFol, "")
        Me.btnExploreFol.Location = New System.Drawing.Point(388, 298)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnExploreFol, True)
        Me.btnExploreFol.Name = "btnExploreFol"
        Me.btnExploreFol.Size = New System.Drawing.Size(29, 23)
        Me.btnExploreFol.TabIndex = 67
        Me.btnExploreFol.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnExploreFol, "Click here to browse folder.")
        Me.btnExploreFol.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnExploreFol, "")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label20, "")
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(13, 300)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label20, True)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(189, 20)
        Me.Label20.TabIndex = 66
        Me.Label20.Text = "Folder to Generate XML"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label20, "")
        '
        'txtXMLFolder
        '
        Me.txtXMLFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtXMLFolder, "TextChanged")
        Me.txtXMLFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXMLFolder.Location = New System.Drawing.Point(162, 298)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtXMLFolder, True)
        Me.txtXMLFolder.Name = "txtXMLFolder"
        Me.txtXMLFolder.ReadOnly = True
        Me.txtXMLFolder.Size = New System.Drawing.Size(225, 26)
        Me.txtXMLFolder.TabIndex = 65
        Me.ToolTip1.SetToolTip(Me.txtXMLFolder, "Folder path to generate XML file from ITRs")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtXMLFolder, "Text")
        '
        'chkMulInstance
        '
        Me.chkMulInstance.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkMulInstance, "CheckedChanged")
        Me.chkMulInstance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMulInstance.Location = New System.Drawing.Point(14, 267)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkMulInstance, True)
        Me.chkMulInstance.Name = "chkMulInstance"
        Me.chkMulInstance.Size = New System.Drawing.Size(499, 24)
        Me.chkMulInstance.TabIndex = 63
        Me.chkMulInstance.Text = "Use multiple instances of s/w (for ITRs and Financial Desktop)"
        Me.chkMulInstance.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkMulInstance, "Checked")
        '
        'chkChrome
        '
        Me.chkChrome.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkChrome, "CheckedChanged")
        Me.chkChrome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkChrome.Location = New System.Drawing.Point(14, 245)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkChrome, True)
        Me.chkChrome.Name = "chkChrome"
        Me.chkChrome.Size = New System.Drawing.Size(337, 24)
        Me.chkChrome.TabIndex = 61
        Me.chkChrome.Text = "Use Google Chrome as Default Browser."
        Me.chkChrome.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkChrome, "Checked")
        '
        'txtERIPWD
        '
        Me.txtERIPWD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtERIPWD, "TextChanged")
        Me.txtERIPWD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtERIPWD.Location = New System.Drawing.Point(87, 380)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtERIPWD, True)
        Me.txtERIPWD.Name = "txtERIPWD"
        Me.txtERIPWD.Size = New System.Drawing.Size(115, 26)
        Me.txtERIPWD.TabIndex = 14
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtERIPWD, "Text")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label18, "")
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(13, 382)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label18, True)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(81, 20)
        Me.Label18.TabIndex = 23
        Me.Label18.Text = "ERI PWD"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label18, "")
        '
        'chkBdayReminder
        '
        Me.chkBdayReminder.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkBdayReminder, "CheckedChanged")
        Me.chkBdayReminder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBdayReminder.Location = New System.Drawing.Point(14, 222)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkBdayReminder, True)
        Me.chkBdayReminder.Name = "chkBdayReminder"
        Me.chkBdayReminder.Size = New System.Drawing.Size(361, 24)
        Me.chkBdayReminder.TabIndex = 10
        Me.chkBdayReminder.Text = "Do not show Assessee Birth Day Reminder."
        Me.chkBdayReminder.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkBdayReminder, "Checked")
        '
        'txtERICode
        '
        Me.txtERICode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtERICode, "TextChanged")
        Me.txtERICode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtERICode.Location = New System.Drawing.Point(277, 356)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtERICode, True)
        Me.txtERICode.Name = "txtERICode"
        Me.txtERICode.Size = New System.Drawing.Size(138, 26)
        Me.txtERICode.TabIndex = 13
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtERICode, "Text")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label17, "")
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(208, 360)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label17, True)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 20)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "ERI Code"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label17, "")
        '
        'txtTRPID
        '
        Me.txtTRPID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTRPID, "TextChanged")
        Me.txtTRPID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTRPID.Location = New System.Drawing.Point(277, 380)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTRPID, True)
        Me.txtTRPID.Name = "txtTRPID"
        Me.txtTRPID.Size = New System.Drawing.Size(138, 26)
        Me.txtTRPID.TabIndex = 16
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTRPID, "Text")
        '
        'txtTRPName
        '
        Me.txtTRPName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTRPName, "TextChanged")
        Me.txtTRPName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTRPName.Location = New System.Drawing.Point(87, 407)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTRPName, True)
        Me.txtTRPName.Name = "txtTRPName"
        Me.txtTRPName.Size = New System.Drawing.Size(328, 26)
        Me.txtTRPName.TabIndex = 15
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTRPName, "Text")
        '
        'txtERICity
        '
        Me.txtERICity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtERICity, "TextChanged")
        Me.txtERICity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtERICity.Location = New System.Drawing.Point(87, 356)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtERICity, True)
        Me.txtERICity.Name = "txtERICity"
        Me.txtERICity.Size = New System.Drawing.Size(115, 26)
        Me.txtERICity.TabIndex = 12
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtERICity, "Text")
        '
        'txtERIName
        '
        Me.txtERIName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtERIName, "TextChanged")
        Me.txtERIName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtERIName.Location = New System.Drawing.Point(87, 331)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtERIName, True)
        Me.txtERIName.Name = "txtERIName"
        Me.txtERIName.Size = New System.Drawing.Size(328, 26)
        Me.txtERIName.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtERIName, "E-Return-Intermediary Name")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtERIName, "Text")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label16, "")
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(208, 384)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label16, True)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 20)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "TRP ID"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label16, "")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label15, "")
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(13, 409)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label15, True)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(91, 20)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "TRP Name"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label15, "")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label14, "")
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(13, 358)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label14, True)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 20)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "ERI City"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label14, "")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label6, "")
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 333)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label6, True)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(91, 20)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "ERI- Name"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label6, "")
        '
        'txtFileNoPrefix
        '
        Me.txtFileNoPrefix.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtFileNoPrefix, "TextChanged")
        Me.txtFileNoPrefix.Location = New System.Drawing.Point(237, 82)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtFileNoPrefix, True)
        Me.txtFileNoPrefix.Name = "txtFileNoPrefix"
        Me.txtFileNoPrefix.Size = New System.Drawing.Size(61, 24)
        Me.txtFileNoPrefix.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtFileNoPrefix, "First character of : L=Last Name, F= First Name, M=Middle Name,G=Group; blank for " &
        "numeric file nos.")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtFileNoPrefix, "Text")
        '
        'chkDoNotshowDueDateRem
        '
        Me.chkDoNotshowDueDateRem.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkDoNotshowDueDateRem, "CheckedChanged")
        Me.chkDoNotshowDueDateRem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDoNotshowDueDateRem.Location = New System.Drawing.Point(14, 202)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkDoNotshowDueDateRem, True)
        Me.chkDoNotshowDueDateRem.Name = "chkDoNotshowDueDateRem"
        Me.chkDoNotshowDueDateRem.Size = New System.Drawing.Size(360, 24)
        Me.chkDoNotshowDueDateRem.TabIndex = 9
        Me.chkDoNotshowDueDateRem.Text = "Do not show TaxPro IT Due Date Reminder."
        Me.chkDoNotshowDueDateRem.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkDoNotshowDueDateRem, "Checked")
        '
        'chkPassAsChar
        '
        Me.chkPassAsChar.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkPassAsChar, "CheckedChanged")
        Me.chkPassAsChar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPassAsChar.Location = New System.Drawing.Point(14, 182)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkPassAsChar, True)
        Me.chkPassAsChar.Name = "chkPassAsChar"
        Me.chkPassAsChar.Size = New System.Drawing.Size(461, 24)
        Me.chkPassAsChar.TabIndex = 8
        Me.chkPassAsChar.Text = "Do not show e-Filling Login Password as Password Char."
        Me.chkPassAsChar.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkPassAsChar, "Checked")
        '
        'chkDoNotShowUpdate
        '
        Me.chkDoNotShowUpdate.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkDoNotShowUpdate, "CheckedChanged")
        Me.chkDoNotShowUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDoNotShowUpdate.Location = New System.Drawing.Point(14, 142)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkDoNotShowUpdate, True)
        Me.chkDoNotShowUpdate.Name = "chkDoNotShowUpdate"
        Me.chkDoNotShowUpdate.Size = New System.Drawing.Size(253, 24)
        Me.chkDoNotShowUpdate.TabIndex = 7
        Me.chkDoNotShowUpdate.Text = "Do not Auto Update Software."
        Me.chkDoNotShowUpdate.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkDoNotShowUpdate, "Checked")
        '
        'chkSoftwareMaximized
        '
        Me.chkSoftwareMaximized.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkSoftwareMaximized, "CheckedChanged")
        Me.chkSoftwareMaximized.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSoftwareMaximized.Location = New System.Drawing.Point(14, 122)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkSoftwareMaximized, True)
        Me.chkSoftwareMaximized.Name = "chkSoftwareMaximized"
        Me.chkSoftwareMaximized.Size = New System.Drawing.Size(350, 24)
        Me.chkSoftwareMaximized.TabIndex = 6
        Me.chkSoftwareMaximized.Text = "Do not Open Software in Maximized mode."
        Me.chkSoftwareMaximized.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkSoftwareMaximized, "Checked")
        '
        'chkAskBackup
        '
        Me.chkAskBackup.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkAskBackup, "CheckedChanged")
        Me.chkAskBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAskBackup.Location = New System.Drawing.Point(14, 101)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkAskBackup, True)
        Me.chkAskBackup.Name = "chkAskBackup"
        Me.chkAskBackup.Size = New System.Drawing.Size(508, 24)
        Me.chkAskBackup.TabIndex = 5
        Me.chkAskBackup.Text = "Always ask for TaxPro Backup at the Time of Exit of application."
        Me.chkAskBackup.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkAskBackup, "Checked")
        '
        'chkAutoGenFilePrefix
        '
        Me.chkAutoGenFilePrefix.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkAutoGenFilePrefix, "CheckedChanged")
        Me.chkAutoGenFilePrefix.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoGenFilePrefix.Location = New System.Drawing.Point(14, 81)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkAutoGenFilePrefix, True)
        Me.chkAutoGenFilePrefix.Name = "chkAutoGenFilePrefix"
        Me.chkAutoGenFilePrefix.Size = New System.Drawing.Size(284, 24)
        Me.chkAutoGenFilePrefix.TabIndex = 3
        Me.chkAutoGenFilePrefix.Text = "Auto generate File No. with Prefix."
        Me.chkAutoGenFilePrefix.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkAutoGenFilePrefix, "Checked")
        '
        'chkHighlightAssessee
        '
        Me.chkHighlightAssessee.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkHighlightAssessee, "CheckedChanged")
        Me.chkHighlightAssessee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHighlightAssessee.Location = New System.Drawing.Point(14, 61)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkHighlightAssessee, True)
        Me.chkHighlightAssessee.Name = "chkHighlightAssessee"
        Me.chkHighlightAssessee.Size = New System.Drawing.Size(525, 24)
        Me.chkHighlightAssessee.TabIndex = 2
        Me.chkHighlightAssessee.Text = "Highlight Assessee whose Return has been Filed for selected A.Y."
        Me.chkHighlightAssessee.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkHighlightAssessee, "Checked")
        '
        'chkLoadAssessee
        '
        Me.chkLoadAssessee.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkLoadAssessee, "CheckedChanged")
        Me.chkLoadAssessee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLoadAssessee.Location = New System.Drawing.Point(14, 41)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkLoadAssessee, True)
        Me.chkLoadAssessee.Name = "chkLoadAssessee"
        Me.chkLoadAssessee.Size = New System.Drawing.Size(329, 24)
        Me.chkLoadAssessee.TabIndex = 1
        Me.chkLoadAssessee.Text = "Do not Load Assessee List on Start Up."
        Me.chkLoadAssessee.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkLoadAssessee, "Checked")
        '
        'chkStateCapital
        '
        Me.chkStateCapital.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkStateCapital, "CheckedChanged")
        Me.chkStateCapital.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStateCapital.Location = New System.Drawing.Point(14, 20)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkStateCapital, True)
        Me.chkStateCapital.Name = "chkStateCapital"
        Me.chkStateCapital.Size = New System.Drawing.Size(424, 24)
        Me.chkStateCapital.TabIndex = 0
        Me.chkStateCapital.Text = "State Name in Capital Letter in Statement of Income."
        Me.chkStateCapital.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkStateCapital, "Checked")
        '
        'GroupBox3
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.GroupBox3, "")
        Me.GroupBox3.Controls.Add(Me.ckkDonotOpenAck)
        Me.GroupBox3.Controls.Add(Me.chkDefaultITR5)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtAckFootNote)
        Me.GroupBox3.Controls.Add(Me.chkDoNotRoundChallan)
        Me.GroupBox3.Controls.Add(Me.chkDoNotPrintAssesseeName)
        Me.GroupBox3.Controls.Add(Me.chkPrintGroupName)
        Me.GroupBox3.Controls.Add(Me.chkPrintFileNo)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(450, 619)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.GroupBox3, True)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(594, 181)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Return / Forms Options"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.GroupBox3, "")
        '
        'ckkDonotOpenAck
        '
        Me.ckkDonotOpenAck.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.ckkDonotOpenAck, "CheckedChanged")
        Me.ckkDonotOpenAck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckkDonotOpenAck.Location = New System.Drawing.Point(18, 86)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.ckkDonotOpenAck, True)
        Me.ckkDonotOpenAck.Name = "ckkDonotOpenAck"
        Me.ckkDonotOpenAck.Size = New System.Drawing.Size(479, 24)
        Me.ckkDonotOpenAck.TabIndex = 4
        Me.ckkDonotOpenAck.Text = "Do not open Non e-Return Acknowledgement automatically. "
        Me.ckkDonotOpenAck.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.ckkDonotOpenAck, "Checked")
        '
        'chkDefaultITR5
        '
        Me.chkDefaultITR5.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkDefaultITR5, "CheckedChanged")
        Me.chkDefaultITR5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefaultITR5.Location = New System.Drawing.Point(18, 127)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkDefaultITR5, True)
        Me.chkDefaultITR5.Name = "chkDefaultITR5"
        Me.chkDefaultITR5.Size = New System.Drawing.Size(369, 24)
        Me.chkDefaultITR5.TabIndex = 6
        Me.chkDefaultITR5.Text = "Always open ITR-5 for Firm from AY. 2016-17"
        Me.ToolTip1.SetToolTip(Me.chkDefaultITR5, "From A.Y. 2016-17 - If Assessee have Presumptive Business Income then he/she can f" &
        "ile ITR-4S also.")
        Me.chkDefaultITR5.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkDefaultITR5, "Checked")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label7, "")
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(21, 149)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label7, True)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(259, 20)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Foot Note to Return Acknowledge"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label7, "")
        '
        'txtAckFootNote
        '
        Me.txtAckFootNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtAckFootNote, "TextChanged")
        Me.txtAckFootNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAckFootNote.Location = New System.Drawing.Point(307, 152)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtAckFootNote, True)
        Me.txtAckFootNote.Name = "txtAckFootNote"
        Me.txtAckFootNote.Size = New System.Drawing.Size(198, 26)
        Me.txtAckFootNote.TabIndex = 8
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtAckFootNote, "Text")
        '
        'chkDoNotRoundChallan
        '
        Me.chkDoNotRoundChallan.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkDoNotRoundChallan, "CheckedChanged")
        Me.chkDoNotRoundChallan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDoNotRoundChallan.Location = New System.Drawing.Point(18, 108)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkDoNotRoundChallan, True)
        Me.chkDoNotRoundChallan.Name = "chkDoNotRoundChallan"
        Me.chkDoNotRoundChallan.Size = New System.Drawing.Size(372, 24)
        Me.chkDoNotRoundChallan.TabIndex = 5
        Me.chkDoNotRoundChallan.Text = "Do not round challan amount to nearest to 10."
        Me.chkDoNotRoundChallan.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkDoNotRoundChallan, "Checked")
        '
        'chkDoNotPrintAssesseeName
        '
        Me.chkDoNotPrintAssesseeName.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkDoNotPrintAssesseeName, "CheckedChanged")
        Me.chkDoNotPrintAssesseeName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDoNotPrintAssesseeName.Location = New System.Drawing.Point(18, 65)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkDoNotPrintAssesseeName, True)
        Me.chkDoNotPrintAssesseeName.Name = "chkDoNotPrintAssesseeName"
        Me.chkDoNotPrintAssesseeName.Size = New System.Drawing.Size(468, 24)
        Me.chkDoNotPrintAssesseeName.TabIndex = 2
        Me.chkDoNotPrintAssesseeName.Text = "Do not print Assessee Name / AY in page footer of Return."
        Me.chkDoNotPrintAssesseeName.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkDoNotPrintAssesseeName, "Checked")
        '
        'chkPrintGroupName
        '
        Me.chkPrintGroupName.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkPrintGroupName, "CheckedChanged")
        Me.chkPrintGroupName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintGroupName.Location = New System.Drawing.Point(18, 43)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkPrintGroupName, True)
        Me.chkPrintGroupName.Name = "chkPrintGroupName"
        Me.chkPrintGroupName.Size = New System.Drawing.Size(438, 24)
        Me.chkPrintGroupName.TabIndex = 1
        Me.chkPrintGroupName.Text = "Print Group Name on Non e-Return Acknowledgement."
        Me.chkPrintGroupName.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkPrintGroupName, "Checked")
        '
        'chkPrintFileNo
        '
        Me.chkPrintFileNo.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkPrintFileNo, "CheckedChanged")
        Me.chkPrintFileNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintFileNo.Location = New System.Drawing.Point(18, 21)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkPrintFileNo, True)
        Me.chkPrintFileNo.Name = "chkPrintFileNo"
        Me.chkPrintFileNo.Size = New System.Drawing.Size(230, 24)
        Me.chkPrintFileNo.TabIndex = 0
        Me.chkPrintFileNo.Text = "Print File No. on all Forms."
        Me.chkPrintFileNo.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkPrintFileNo, "Checked")
        '
        'GroupBox4
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.GroupBox4, "")
        Me.GroupBox4.Controls.Add(Me.chkDonotShowRetFileDtls)
        Me.GroupBox4.Controls.Add(Me.chkAuditStatus)
        Me.GroupBox4.Controls.Add(Me.chkNewTaxRegime)
        Me.GroupBox4.Controls.Add(Me.PictureBox2)
        Me.GroupBox4.Controls.Add(Me.chkGSTinDetails)
        Me.GroupBox4.Controls.Add(Me.chkShowSlabRate)
        Me.GroupBox4.Controls.Add(Me.chkLoginName)
        Me.GroupBox4.Controls.Add(Me.chkGSTDtls)
        Me.GroupBox4.Controls.Add(Me.chkHeaderApp)
        Me.GroupBox4.Controls.Add(Me.txtSTTitle)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.chkSalAllow)
        Me.GroupBox4.Controls.Add(Me.chkHPTenant)
        Me.GroupBox4.Controls.Add(Me.chkPeviousYearLoss)
        Me.GroupBox4.Controls.Add(Me.chkShowAllBank)
        Me.GroupBox4.Controls.Add(Me.chkBooksNotMaintained)
        Me.GroupBox4.Controls.Add(Me.chkShowInterestAgriWorking)
        Me.GroupBox4.Controls.Add(Me.txtSTLeftMargin)
        Me.GroupBox4.Controls.Add(Me.txtSTTopMargin)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.cboFontSize)
        Me.GroupBox4.Controls.Add(Me.cboFontName)
        Me.GroupBox4.Controls.Add(Me.txtSTFooter)
        Me.GroupBox4.Controls.Add(Me.txtSTHeader)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.chkSignatureofCounsel)
        Me.GroupBox4.Controls.Add(Me.chkShowAdvanceTax)
        Me.GroupBox4.Controls.Add(Me.chkBankDetails)
        Me.GroupBox4.Controls.Add(Me.chkPrintOnlyTotal)
        Me.GroupBox4.Controls.Add(Me.chkShowEmail)
        Me.GroupBox4.Controls.Add(Me.chkSignatureofAssessee)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(450, 51)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.GroupBox4, True)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(594, 562)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Statement of Income Options"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.GroupBox4, "")
        '
        'chkDonotShowRetFileDtls
        '
        Me.chkDonotShowRetFileDtls.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkDonotShowRetFileDtls, "CheckedChanged")
        Me.chkDonotShowRetFileDtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkDonotShowRetFileDtls.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDonotShowRetFileDtls.Location = New System.Drawing.Point(18, 412)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkDonotShowRetFileDtls, True)
        Me.chkDonotShowRetFileDtls.Name = "chkDonotShowRetFileDtls"
        Me.chkDonotShowRetFileDtls.Size = New System.Drawing.Size(449, 24)
        Me.chkDonotShowRetFileDtls.TabIndex = 114
        Me.chkDonotShowRetFileDtls.Text = "Do not Show Return File Details in Statement of Income"
        Me.chkDonotShowRetFileDtls.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkDonotShowRetFileDtls, "Checked")
        '
        'chkAuditStatus
        '
        Me.chkAuditStatus.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkAuditStatus, "CheckedChanged")
        Me.chkAuditStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkAuditStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAuditStatus.Location = New System.Drawing.Point(19, 386)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkAuditStatus, True)
        Me.chkAuditStatus.Name = "chkAuditStatus"
        Me.chkAuditStatus.Size = New System.Drawing.Size(419, 24)
        Me.chkAuditStatus.TabIndex = 113
        Me.chkAuditStatus.Text = "Show 'Audited/Non-Audited' in Statement of Income."
        Me.chkAuditStatus.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkAuditStatus, "Checked")
        '
        'chkNewTaxRegime
        '
        Me.chkNewTaxRegime.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkNewTaxRegime, "CheckedChanged")
        Me.chkNewTaxRegime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkNewTaxRegime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNewTaxRegime.Location = New System.Drawing.Point(18, 363)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkNewTaxRegime, True)
        Me.chkNewTaxRegime.Name = "chkNewTaxRegime"
        Me.chkNewTaxRegime.Size = New System.Drawing.Size(532, 24)
        Me.chkNewTaxRegime.TabIndex = 112
        Me.chkNewTaxRegime.Text = "Do not show New Tax Regime Tax Calculation in SOI u/s 115BAC. "
        Me.chkNewTaxRegime.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkNewTaxRegime, "Checked")
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.new2
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.PictureBox2, "")
        Me.PictureBox2.Location = New System.Drawing.Point(554, 384)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.PictureBox2, True)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(27, 19)
        Me.PictureBox2.TabIndex = 111
        Me.PictureBox2.TabStop = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.PictureBox2, "")
        '
        'chkGSTinDetails
        '
        Me.chkGSTinDetails.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkGSTinDetails, "CheckedChanged")
        Me.chkGSTinDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkGSTinDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGSTinDetails.Location = New System.Drawing.Point(18, 296)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkGSTinDetails, True)
        Me.chkGSTinDetails.Name = "chkGSTinDetails"
        Me.chkGSTinDetails.Size = New System.Drawing.Size(450, 24)
        Me.chkGSTinDetails.TabIndex = 110
        Me.chkGSTinDetails.Text = "Show Monthly GSTIN transation in Statement of Income."
        Me.chkGSTinDetails.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkGSTinDetails, "Checked")
        '
        'chkShowSlabRate
        '
        Me.chkShowSlabRate.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkShowSlabRate, "CheckedChanged")
        Me.chkShowSlabRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkShowSlabRate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkShowSlabRate.Location = New System.Drawing.Point(18, 341)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkShowSlabRate, True)
        Me.chkShowSlabRate.Name = "chkShowSlabRate"
        Me.chkShowSlabRate.Size = New System.Drawing.Size(435, 24)
        Me.chkShowSlabRate.TabIndex = 24
        Me.chkShowSlabRate.Text = "Show slab rate tax calculation in Statement of Income."
        Me.chkShowSlabRate.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkShowSlabRate, "Checked")
        '
        'chkLoginName
        '
        Me.chkLoginName.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkLoginName, "CheckedChanged")
        Me.chkLoginName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkLoginName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLoginName.Location = New System.Drawing.Point(18, 318)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkLoginName, True)
        Me.chkLoginName.Name = "chkLoginName"
        Me.chkLoginName.Size = New System.Drawing.Size(378, 24)
        Me.chkLoginName.TabIndex = 23
        Me.chkLoginName.Text = "Show Login Id (Name) in Statement of Income."
        Me.chkLoginName.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkLoginName, "Checked")
        '
        'chkGSTDtls
        '
        Me.chkGSTDtls.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkGSTDtls, "CheckedChanged")
        Me.chkGSTDtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkGSTDtls.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGSTDtls.Location = New System.Drawing.Point(18, 275)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkGSTDtls, True)
        Me.chkGSTDtls.Name = "chkGSTDtls"
        Me.chkGSTDtls.Size = New System.Drawing.Size(338, 24)
        Me.chkGSTDtls.TabIndex = 22
        Me.chkGSTDtls.Text = "Show GSTIN No. in Statement of Income."
        Me.chkGSTDtls.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkGSTDtls, "Checked")
        '
        'chkHeaderApp
        '
        Me.chkHeaderApp.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkHeaderApp, "CheckedChanged")
        Me.chkHeaderApp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHeaderApp.Location = New System.Drawing.Point(388, 444)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkHeaderApp, True)
        Me.chkHeaderApp.Name = "chkHeaderApp"
        Me.chkHeaderApp.Size = New System.Drawing.Size(18, 17)
        Me.chkHeaderApp.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.chkHeaderApp, "if Tick, do not Show Header and Footer in SOI.")
        Me.chkHeaderApp.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkHeaderApp, "Checked")
        '
        'txtSTTitle
        '
        Me.txtSTTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtSTTitle, "TextChanged")
        Me.txtSTTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSTTitle.Location = New System.Drawing.Point(93, 518)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtSTTitle, True)
        Me.txtSTTitle.Name = "txtSTTitle"
        Me.txtSTTitle.Size = New System.Drawing.Size(153, 24)
        Me.txtSTTitle.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.txtSTTitle, "Instead of 'Statement of Income' enter your Title if any.")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtSTTitle, "Text")
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label19, "")
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(15, 520)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label19, True)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(74, 20)
        Me.Label19.TabIndex = 19
        Me.Label19.Text = "SOI Title"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label19, "")
        '
        'chkSalAllow
        '
        Me.chkSalAllow.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkSalAllow, "CheckedChanged")
        Me.chkSalAllow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSalAllow.Location = New System.Drawing.Point(18, 254)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkSalAllow, True)
        Me.chkSalAllow.Name = "chkSalAllow"
        Me.chkSalAllow.Size = New System.Drawing.Size(481, 24)
        Me.chkSalAllow.TabIndex = 18
        Me.chkSalAllow.Text = "Show details of 'Salaries Allowance' in Statement of Income."
        Me.chkSalAllow.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkSalAllow, "Checked")
        '
        'chkHPTenant
        '
        Me.chkHPTenant.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkHPTenant, "CheckedChanged")
        Me.chkHPTenant.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHPTenant.Location = New System.Drawing.Point(18, 233)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkHPTenant, True)
        Me.chkHPTenant.Name = "chkHPTenant"
        Me.chkHPTenant.Size = New System.Drawing.Size(471, 24)
        Me.chkHPTenant.TabIndex = 11
        Me.chkHPTenant.Text = "Show 'Tenant and Co-owner' detail in Statement of Income."
        Me.chkHPTenant.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkHPTenant, "Checked")
        '
        'chkPeviousYearLoss
        '
        Me.chkPeviousYearLoss.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkPeviousYearLoss, "CheckedChanged")
        Me.chkPeviousYearLoss.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPeviousYearLoss.Location = New System.Drawing.Point(18, 210)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkPeviousYearLoss, True)
        Me.chkPeviousYearLoss.Name = "chkPeviousYearLoss"
        Me.chkPeviousYearLoss.Size = New System.Drawing.Size(498, 24)
        Me.chkPeviousYearLoss.TabIndex = 9
        Me.chkPeviousYearLoss.Text = "Do not  show 'Preceding Year Losses' in Statement of Income."
        Me.chkPeviousYearLoss.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkPeviousYearLoss, "Checked")
        '
        'chkShowAllBank
        '
        Me.chkShowAllBank.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkShowAllBank, "CheckedChanged")
        Me.chkShowAllBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowAllBank.Location = New System.Drawing.Point(18, 105)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkShowAllBank, True)
        Me.chkShowAllBank.Name = "chkShowAllBank"
        Me.chkShowAllBank.Size = New System.Drawing.Size(409, 24)
        Me.chkShowAllBank.TabIndex = 4
        Me.chkShowAllBank.Text = "Show all A/C Bank Details in Statement of Income."
        Me.chkShowAllBank.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkShowAllBank, "Checked")
        '
        'chkBooksNotMaintained
        '
        Me.chkBooksNotMaintained.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkBooksNotMaintained, "CheckedChanged")
        Me.chkBooksNotMaintained.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBooksNotMaintained.Location = New System.Drawing.Point(18, 189)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkBooksNotMaintained, True)
        Me.chkBooksNotMaintained.Name = "chkBooksNotMaintained"
        Me.chkBooksNotMaintained.Size = New System.Drawing.Size(479, 24)
        Me.chkBooksNotMaintained.TabIndex = 8
        Me.chkBooksNotMaintained.Text = "Show 'Books Not Maintained' Detail in Statement of Income." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chkBooksNotMaintained.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkBooksNotMaintained, "Checked")
        '
        'chkShowInterestAgriWorking
        '
        Me.chkShowInterestAgriWorking.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkShowInterestAgriWorking, "CheckedChanged")
        Me.chkShowInterestAgriWorking.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowInterestAgriWorking.Location = New System.Drawing.Point(18, 147)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkShowInterestAgriWorking, True)
        Me.chkShowInterestAgriWorking.Name = "chkShowInterestAgriWorking"
        Me.chkShowInterestAgriWorking.Size = New System.Drawing.Size(572, 24)
        Me.chkShowInterestAgriWorking.TabIndex = 6
        Me.chkShowInterestAgriWorking.Text = "Show details of Interest && Tax working of Agriculture Income Calculation."
        Me.chkShowInterestAgriWorking.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkShowInterestAgriWorking, "Checked")
        '
        'txtSTLeftMargin
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtSTLeftMargin, "")
        Me.txtSTLeftMargin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSTLeftMargin.Location = New System.Drawing.Point(404, 513)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtSTLeftMargin, True)
        Me.txtSTLeftMargin.Name = "txtSTLeftMargin"
        Me.txtSTLeftMargin.Size = New System.Drawing.Size(39, 26)
        Me.txtSTLeftMargin.TabIndex = 17
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtSTLeftMargin, "")
        '
        'txtSTTopMargin
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtSTTopMargin, "")
        Me.txtSTTopMargin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSTTopMargin.Location = New System.Drawing.Point(327, 514)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtSTTopMargin, True)
        Me.txtSTTopMargin.Name = "txtSTTopMargin"
        Me.txtSTTopMargin.Size = New System.Drawing.Size(39, 26)
        Me.txtSTTopMargin.TabIndex = 16
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtSTTopMargin, "")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label13, "")
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(371, 515)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label13, True)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 20)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "Left"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label13, "")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label12, "")
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(247, 517)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label12, True)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(98, 20)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "Margin Top "
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label12, "")
        '
        'cboFontSize
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboFontSize, "SelectedValueChanged")
        Me.cboFontSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFontSize.FormattingEnabled = True
        Me.cboFontSize.Items.AddRange(New Object() {"8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cboFontSize.Location = New System.Drawing.Point(338, 486)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboFontSize, True)
        Me.cboFontSize.Name = "cboFontSize"
        Me.cboFontSize.Size = New System.Drawing.Size(64, 25)
        Me.cboFontSize.TabIndex = 15
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboFontSize, "SelectedValue")
        '
        'cboFontName
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboFontName, "SelectedValueChanged")
        Me.cboFontName.DropDownHeight = 100
        Me.cboFontName.DropDownWidth = 100
        Me.cboFontName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFontName.FormattingEnabled = True
        Me.cboFontName.IntegralHeight = False
        Me.cboFontName.Location = New System.Drawing.Point(93, 488)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboFontName, True)
        Me.cboFontName.Name = "cboFontName"
        Me.cboFontName.Size = New System.Drawing.Size(153, 25)
        Me.cboFontName.TabIndex = 14
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboFontName, "SelectedValue")
        '
        'txtSTFooter
        '
        Me.txtSTFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtSTFooter, "TextChanged")
        Me.txtSTFooter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSTFooter.Location = New System.Drawing.Point(93, 465)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtSTFooter, True)
        Me.txtSTFooter.Name = "txtSTFooter"
        Me.txtSTFooter.Size = New System.Drawing.Size(289, 24)
        Me.txtSTFooter.TabIndex = 13
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtSTFooter, "Text")
        '
        'txtSTHeader
        '
        Me.txtSTHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtSTHeader, "TextChanged")
        Me.txtSTHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSTHeader.Location = New System.Drawing.Point(93, 442)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtSTHeader, True)
        Me.txtSTHeader.Name = "txtSTHeader"
        Me.txtSTHeader.Size = New System.Drawing.Size(289, 24)
        Me.txtSTHeader.TabIndex = 12
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtSTHeader, "Text")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label11, "")
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(247, 488)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label11, True)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 20)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Font Size"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label11, "")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label10, "")
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(15, 490)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label10, True)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(91, 20)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Font Name"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label10, "")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label9, "")
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(15, 465)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label9, True)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(82, 20)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Foot Note"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label9, "")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label8, "")
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(15, 443)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label8, True)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 20)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Header"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label8, "")
        '
        'chkSignatureofCounsel
        '
        Me.chkSignatureofCounsel.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkSignatureofCounsel, "CheckedChanged")
        Me.chkSignatureofCounsel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSignatureofCounsel.Location = New System.Drawing.Point(18, 168)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkSignatureofCounsel, True)
        Me.chkSignatureofCounsel.Name = "chkSignatureofCounsel"
        Me.chkSignatureofCounsel.Size = New System.Drawing.Size(456, 24)
        Me.chkSignatureofCounsel.TabIndex = 7
        Me.chkSignatureofCounsel.Text = "'Signature of Counsel' at the end of Statement of Income."
        Me.chkSignatureofCounsel.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkSignatureofCounsel, "Checked")
        '
        'chkShowAdvanceTax
        '
        Me.chkShowAdvanceTax.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkShowAdvanceTax, "CheckedChanged")
        Me.chkShowAdvanceTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowAdvanceTax.Location = New System.Drawing.Point(18, 126)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkShowAdvanceTax, True)
        Me.chkShowAdvanceTax.Name = "chkShowAdvanceTax"
        Me.chkShowAdvanceTax.Size = New System.Drawing.Size(487, 24)
        Me.chkShowAdvanceTax.TabIndex = 5
        Me.chkShowAdvanceTax.Text = "Show Advance Tax && SA Tax Details in Statement of Income."
        Me.chkShowAdvanceTax.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkShowAdvanceTax, "Checked")
        '
        'chkBankDetails
        '
        Me.chkBankDetails.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkBankDetails, "CheckedChanged")
        Me.chkBankDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBankDetails.Location = New System.Drawing.Point(18, 84)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkBankDetails, True)
        Me.chkBankDetails.Name = "chkBankDetails"
        Me.chkBankDetails.Size = New System.Drawing.Size(448, 24)
        Me.chkBankDetails.TabIndex = 3
        Me.chkBankDetails.Text = "Show Bank details of Assessee in Statement of Income."
        Me.chkBankDetails.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkBankDetails, "Checked")
        '
        'chkPrintOnlyTotal
        '
        Me.chkPrintOnlyTotal.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkPrintOnlyTotal, "CheckedChanged")
        Me.chkPrintOnlyTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintOnlyTotal.Location = New System.Drawing.Point(18, 63)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkPrintOnlyTotal, True)
        Me.chkPrintOnlyTotal.Name = "chkPrintOnlyTotal"
        Me.chkPrintOnlyTotal.Size = New System.Drawing.Size(363, 24)
        Me.chkPrintOnlyTotal.TabIndex = 2
        Me.chkPrintOnlyTotal.Text = "Print only Total TDS in Statement of Income."
        Me.chkPrintOnlyTotal.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkPrintOnlyTotal, "Checked")
        '
        'chkShowEmail
        '
        Me.chkShowEmail.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkShowEmail, "CheckedChanged")
        Me.chkShowEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowEmail.Location = New System.Drawing.Point(18, 42)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkShowEmail, True)
        Me.chkShowEmail.Name = "chkShowEmail"
        Me.chkShowEmail.Size = New System.Drawing.Size(468, 24)
        Me.chkShowEmail.TabIndex = 1
        Me.chkShowEmail.Text = "Show Email, Phone and Mobile No in Statement of Income." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chkShowEmail.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkShowEmail, "Checked")
        '
        'chkSignatureofAssessee
        '
        Me.chkSignatureofAssessee.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkSignatureofAssessee, "CheckedChanged")
        Me.chkSignatureofAssessee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSignatureofAssessee.Location = New System.Drawing.Point(18, 21)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkSignatureofAssessee, True)
        Me.chkSignatureofAssessee.Name = "chkSignatureofAssessee"
        Me.chkSignatureofAssessee.Size = New System.Drawing.Size(461, 24)
        Me.chkSignatureofAssessee.TabIndex = 0
        Me.chkSignatureofAssessee.Text = "Signature of Assessee at the end of Statement of Income."
        Me.chkSignatureofAssessee.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkSignatureofAssessee, "Checked")
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Panel1, "")
        Me.Panel1.Controls.Add(Me.picEmail)
        Me.Panel1.Controls.Add(Me.btnDueDateNotification)
        Me.Panel1.Controls.Add(Me.btnUser)
        Me.Panel1.Controls.Add(Me.btnDueDateReminder)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Panel1, True)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1111, 745)
        Me.Panel1.TabIndex = 6
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Panel1, "")
        '
        'picEmail
        '
        Me.picEmail.BackgroundImage = My.Resources.Resources.Mail
        Me.picEmail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picEmail, "")
        Me.picEmail.Location = New System.Drawing.Point(757, 12)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picEmail, True)
        Me.picEmail.Name = "picEmail"
        Me.picEmail.Size = New System.Drawing.Size(25, 23)
        Me.picEmail.TabIndex = 97
        Me.picEmail.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picEmail, "e-Mail Setting")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picEmail, "")
        '
        'btnDueDateNotification
        '
        Me.btnDueDateNotification.BackColor = System.Drawing.Color.Transparent
        Me.btnDueDateNotification.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnDueDateNotification, "")
        Me.btnDueDateNotification.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDueDateNotification.Location = New System.Drawing.Point(898, 9)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnDueDateNotification, True)
        Me.btnDueDateNotification.Name = "btnDueDateNotification"
        Me.btnDueDateNotification.Size = New System.Drawing.Size(57, 30)
        Me.btnDueDateNotification.TabIndex = 5
        Me.btnDueDateNotification.Text = "Due Date &Notification"
        Me.ToolTip1.SetToolTip(Me.btnDueDateNotification, "Add any reminder to show message on specific date.")
        Me.btnDueDateNotification.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnDueDateNotification, "")
        Me.btnDueDateNotification.Visible = False
        '
        'btnUser
        '
        Me.btnUser.BackColor = System.Drawing.Color.Transparent
        Me.btnUser.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnUser, "")
        Me.btnUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUser.Location = New System.Drawing.Point(269, 9)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnUser, True)
        Me.btnUser.Name = "btnUser"
        Me.btnUser.Size = New System.Drawing.Size(137, 27)
        Me.btnUser.TabIndex = 0
        Me.btnUser.Text = "&User Management"
        Me.ToolTip1.SetToolTip(Me.btnUser, "Create / Update / Delete Users and Permission")
        Me.btnUser.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnUser, "")
        '
        'btnDueDateReminder
        '
        Me.btnDueDateReminder.BackColor = System.Drawing.Color.Transparent
        Me.btnDueDateReminder.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnDueDateReminder, "")
        Me.btnDueDateReminder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDueDateReminder.Location = New System.Drawing.Point(430, 9)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnDueDateReminder, True)
        Me.btnDueDateReminder.Name = "btnDueDateReminder"
        Me.btnDueDateReminder.Size = New System.Drawing.Size(137, 27)
        Me.btnDueDateReminder.TabIndex = 2
        Me.btnDueDateReminder.Text = "&Due Date Reminder"
        Me.ToolTip1.SetToolTip(Me.btnDueDateReminder, "Add any reminder to show message on specific date.")
        Me.btnDueDateReminder.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnDueDateReminder, "")
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnSave, "")
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(108, 9)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnSave, True)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(137, 27)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnSave, "")
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnClose, "")
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(591, 9)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnClose, True)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(137, 27)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnClose, "")
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1111, 745)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT- Options"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSTLeftMargin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSTTopMargin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.picEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDistrict As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkDoNotShowUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents chkSoftwareMaximized As System.Windows.Forms.CheckBox
    Friend WithEvents chkAskBackup As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoGenFilePrefix As System.Windows.Forms.CheckBox
    Friend WithEvents chkHighlightAssessee As System.Windows.Forms.CheckBox
    Friend WithEvents chkLoadAssessee As System.Windows.Forms.CheckBox
    Friend WithEvents chkStateCapital As System.Windows.Forms.CheckBox
    Friend WithEvents chkPassAsChar As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoNotshowDueDateRem As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkDoNotPrintAssesseeName As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintGroupName As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintFileNo As System.Windows.Forms.CheckBox
    Friend WithEvents txtAckFootNote As System.Windows.Forms.TextBox
    Friend WithEvents chkDoNotRoundChallan As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkSignatureofCounsel As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowAdvanceTax As System.Windows.Forms.CheckBox
    Friend WithEvents chkBankDetails As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintOnlyTotal As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowEmail As System.Windows.Forms.CheckBox
    Friend WithEvents chkSignatureofAssessee As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSTLeftMargin As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtSTTopMargin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents cboFontName As System.Windows.Forms.ComboBox
    Friend WithEvents txtSTFooter As System.Windows.Forms.TextBox
    Friend WithEvents txtSTHeader As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents txtFileNoPrefix As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents FormChangedComponent1 As WindowsApplication1.FormChangedComponent
    Friend WithEvents btnDueDateReminder As System.Windows.Forms.Button
    Friend WithEvents txtTRPID As System.Windows.Forms.TextBox
    Friend WithEvents txtTRPName As System.Windows.Forms.TextBox
    Friend WithEvents txtERICity As System.Windows.Forms.TextBox
    Friend WithEvents txtERIName As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtERICode As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnUser As System.Windows.Forms.Button
    Friend WithEvents chkBdayReminder As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowInterestAgriWorking As System.Windows.Forms.CheckBox
    Friend WithEvents chkBooksNotMaintained As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtERIPWD As System.Windows.Forms.TextBox
    Friend WithEvents chkDefaultITR5 As System.Windows.Forms.CheckBox
    Friend WithEvents ckkDonotOpenAck As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowAllBank As System.Windows.Forms.CheckBox
    Friend WithEvents chkPeviousYearLoss As System.Windows.Forms.CheckBox
    Friend WithEvents chkHPTenant As System.Windows.Forms.CheckBox
    Friend WithEvents btnDueDateNotification As System.Windows.Forms.Button
    Friend WithEvents chkChrome As System.Windows.Forms.CheckBox
    Friend WithEvents chkSalAllow As System.Windows.Forms.CheckBox
    Friend WithEvents txtSTTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents chkHeaderApp As System.Windows.Forms.CheckBox
    Friend WithEvents picEmail As System.Windows.Forms.PictureBox
    Friend WithEvents chkGSTDtls As System.Windows.Forms.CheckBox
    Friend WithEvents chkMulInstance As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtXMLFolder As System.Windows.Forms.TextBox
    Friend WithEvents btnExploreFol As System.Windows.Forms.Button
    Friend WithEvents lblChromeDriver As System.Windows.Forms.LinkLabel
    Friend WithEvents chkLoginName As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoNotShowMessage As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSlabRate As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents chkGSTinDetails As System.Windows.Forms.CheckBox
    Friend WithEvents chkNewTaxRegime As System.Windows.Forms.CheckBox
    Friend WithEvents txtWAProBaseURL As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents chkAuditStatus As System.Windows.Forms.CheckBox
    Friend WithEvents chkDonotShowRetFileDtls As System.Windows.Forms.CheckBox
End Class
