Partial Class frmChallan281
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChallan281))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboAssessList = New System.Windows.Forms.ComboBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblSec139 = New System.Windows.Forms.LinkLabel()
        Me.chkNSDL = New System.Windows.Forms.CheckBox()
        Me.picIE = New System.Windows.Forms.PictureBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.picCrome = New System.Windows.Forms.PictureBox()
        Me.txtMobileNo = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.updwnTop = New System.Windows.Forms.NumericUpDown()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.updwnLeft = New System.Windows.Forms.NumericUpDown()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.mskChqDate = New System.Windows.Forms.MaskedTextBox()
        Me.cboDrawn = New System.Windows.Forms.ComboBox()
        Me.txtcheque = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rdoNonComp = New System.Windows.Forms.RadioButton()
        Me.rdoCompany = New System.Windows.Forms.RadioButton()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cboAY = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtTAN = New System.Windows.Forms.MaskedTextBox()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAddress5 = New System.Windows.Forms.TextBox()
        Me.rdoTDS2 = New System.Windows.Forms.RadioButton()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.rdoTDS1 = New System.Windows.Forms.RadioButton()
        Me.txtEmailID = New System.Windows.Forms.TextBox()
        Me.txtPAN = New System.Windows.Forms.MaskedTextBox()
        Me.txtAddress4 = New System.Windows.Forms.TextBox()
        Me.cboPaymentNature = New System.Windows.Forms.ComboBox()
        Me.txtPIN = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAddress3 = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cboBranch = New System.Windows.Forms.ComboBox()
        Me.txtChallanSrNo = New System.Windows.Forms.TextBox()
        Me.txtPaymentDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtBSRCode = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cboBankName = New System.Windows.Forms.ComboBox()
        Me.cboTown = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtFeeUs234E = New System.Windows.Forms.TextBox()
        Me.txtOther = New System.Windows.Forms.TextBox()
        Me.txtPenalty = New System.Windows.Forms.TextBox()
        Me.txtInterest = New System.Windows.Forms.TextBox()
        Me.txtEducationCess = New System.Windows.Forms.TextBox()
        Me.txtSurcharge = New System.Windows.Forms.TextBox()
        Me.txtIncomeTax = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblPAN = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FormChangedComponent1 = New WindowsApplication1.FormChangedComponent(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picIE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCrome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.updwnTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.updwnLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Panel1, "")
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cboAssessList)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnDelete)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.btnPreview)
        Me.Panel1.Controls.Add(Me.btnNew)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Panel1, True)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(986, 49)
        Me.Panel1.TabIndex = 1
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Panel1, "")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label1, "")
        Me.Label1.Location = New System.Drawing.Point(14, 1)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label1, True)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(336, 20)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Challans for the Assessee  (Select to Load)"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label1, "")
        '
        'cboAssessList
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboAssessList, "SelectedValueChanged")
        Me.cboAssessList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAssessList.DropDownWidth = 300
        Me.cboAssessList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAssessList.FormattingEnabled = True
        Me.cboAssessList.Location = New System.Drawing.Point(5, 20)
        Me.cboAssessList.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboAssessList, True)
        Me.cboAssessList.Name = "cboAssessList"
        Me.cboAssessList.Size = New System.Drawing.Size(289, 26)
        Me.cboAssessList.TabIndex = 15
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboAssessList, "SelectedValue")
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnClose, "")
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(726, 17)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnClose, True)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(83, 26)
        Me.btnClose.TabIndex = 14
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnClose, "")
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnSave, "")
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(553, 17)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnSave, True)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(83, 26)
        Me.btnSave.TabIndex = 13
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnSave, "")
        '
        'btnDelete
        '
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnDelete, "")
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Location = New System.Drawing.Point(641, 17)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnDelete, True)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(83, 26)
        Me.btnDelete.TabIndex = 12
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnDelete, "")
        '
        'btnPrint
        '
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnPrint, "")
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Location = New System.Drawing.Point(468, 17)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnPrint, True)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(83, 26)
        Me.btnPrint.TabIndex = 11
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnPrint, "")
        '
        'btnPreview
        '
        Me.btnPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnPreview, "")
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreview.Location = New System.Drawing.Point(383, 17)
        Me.btnPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnPreview, True)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(83, 26)
        Me.btnPreview.TabIndex = 10
        Me.btnPreview.Text = "Pre&view"
        Me.btnPreview.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnPreview, "")
        '
        'btnNew
        '
        Me.btnNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnNew, "")
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Location = New System.Drawing.Point(298, 17)
        Me.btnNew.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnNew, True)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(83, 26)
        Me.btnNew.TabIndex = 9
        Me.btnNew.Text = "&New"
        Me.btnNew.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnNew, "")
        '
        'Panel2
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Panel2, "")
        Me.Panel2.Controls.Add(Me.lblSec139)
        Me.Panel2.Controls.Add(Me.chkNSDL)
        Me.Panel2.Controls.Add(Me.picIE)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.picCrome)
        Me.Panel2.Controls.Add(Me.txtMobileNo)
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.GroupBox6)
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.GroupBox5)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.txtTAN)
        Me.Panel2.Controls.Add(Me.txtAddress1)
        Me.Panel2.Controls.Add(Me.cboState)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtAddress5)
        Me.Panel2.Controls.Add(Me.rdoTDS2)
        Me.Panel2.Controls.Add(Me.txtAddress2)
        Me.Panel2.Controls.Add(Me.rdoTDS1)
        Me.Panel2.Controls.Add(Me.txtEmailID)
        Me.Panel2.Controls.Add(Me.txtPAN)
        Me.Panel2.Controls.Add(Me.txtAddress4)
        Me.Panel2.Controls.Add(Me.cboPaymentNature)
        Me.Panel2.Controls.Add(Me.txtPIN)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txtAddress3)
        Me.Panel2.Controls.Add(Me.GroupBox4)
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Controls.Add(Me.txtDate)
        Me.Panel2.Controls.Add(Me.txtName)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.lblPAN)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 49)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Panel2, True)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(986, 633)
        Me.Panel2.TabIndex = 2
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Panel2, "")
        '
        'lblSec139
        '
        Me.lblSec139.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblSec139, "")
        Me.lblSec139.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSec139.Location = New System.Drawing.Point(723, 58)
        Me.lblSec139.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblSec139, True)
        Me.lblSec139.Name = "lblSec139"
        Me.lblSec139.Size = New System.Drawing.Size(242, 17)
        Me.lblSec139.TabIndex = 299
        Me.lblSec139.TabStop = True
        Me.lblSec139.Text = "List of Bank in IncomeTax Portal"
        Me.ToolTip1.SetToolTip(Me.lblSec139, "Click here to view list of bank available in IncomeTax Portal and NSDL")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblSec139, "")
        '
        'chkNSDL
        '
        Me.chkNSDL.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkNSDL, "CheckedChanged")
        Me.chkNSDL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNSDL.ForeColor = System.Drawing.Color.Maroon
        Me.chkNSDL.Location = New System.Drawing.Point(814, 17)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkNSDL, True)
        Me.chkNSDL.Name = "chkNSDL"
        Me.chkNSDL.Size = New System.Drawing.Size(234, 24)
        Me.chkNSDL.TabIndex = 298
        Me.chkNSDL.Text = "Tick For NSDL Payment"
        Me.ToolTip1.SetToolTip(Me.chkNSDL, "Click here if want to make payment by NSDL portal.")
        Me.chkNSDL.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkNSDL, "Checked")
        Me.chkNSDL.Visible = False
        '
        'picIE
        '
        Me.picIE.BackgroundImage = CType(resources.GetObject("picIE.BackgroundImage"), System.Drawing.Image)
        Me.picIE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picIE, "")
        Me.picIE.Location = New System.Drawing.Point(723, 15)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picIE, True)
        Me.picIE.Name = "picIE"
        Me.picIE.Size = New System.Drawing.Size(34, 28)
        Me.picIE.TabIndex = 36
        Me.picIE.TabStop = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picIE, "")
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label28, "")
        Me.Label28.Location = New System.Drawing.Point(19, 156)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label28, True)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(53, 20)
        Me.Label28.TabIndex = 34
        Me.Label28.Text = "State "
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label28, "")
        '
        'picCrome
        '
        Me.picCrome.BackgroundImage = CType(resources.GetObject("picCrome.BackgroundImage"), System.Drawing.Image)
        Me.picCrome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picCrome, "")
        Me.picCrome.Location = New System.Drawing.Point(764, 15)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picCrome, True)
        Me.picCrome.Name = "picCrome"
        Me.picCrome.Size = New System.Drawing.Size(34, 28)
        Me.picCrome.TabIndex = 35
        Me.picCrome.TabStop = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picCrome, "")
        '
        'txtMobileNo
        '
        Me.txtMobileNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtMobileNo, "TextChanged")
        Me.txtMobileNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobileNo.Location = New System.Drawing.Point(337, 156)
        Me.txtMobileNo.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtMobileNo, True)
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.Size = New System.Drawing.Size(171, 24)
        Me.txtMobileNo.TabIndex = 33
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtMobileNo, "Text")
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label34, "")
        Me.Label34.Location = New System.Drawing.Point(266, 160)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label34, True)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(83, 20)
        Me.Label34.TabIndex = 32
        Me.Label34.Text = "MobileNo."
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label34, "")
        '
        'GroupBox6
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.GroupBox6, "")
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.updwnTop)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.updwnLeft)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Location = New System.Drawing.Point(451, 546)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.GroupBox6, True)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(415, 62)
        Me.GroupBox6.TabIndex = 31
        Me.GroupBox6.TabStop = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.GroupBox6, "")
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label30, "")
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label30.Location = New System.Drawing.Point(4, 2)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label30, True)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(97, 17)
        Me.Label30.TabIndex = 18
        Me.Label30.Text = "Print Details"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label30, "")
        '
        'updwnTop
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.updwnTop, "")
        Me.updwnTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.updwnTop.Location = New System.Drawing.Point(103, 22)
        Me.updwnTop.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.updwnTop, True)
        Me.updwnTop.Name = "updwnTop"
        Me.updwnTop.Size = New System.Drawing.Size(48, 23)
        Me.updwnTop.TabIndex = 13
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.updwnTop, "")
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label25, "")
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(38, 25)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label25, True)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 17)
        Me.Label25.TabIndex = 11
        Me.Label25.Text = "Top Margin"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label25, "")
        '
        'updwnLeft
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.updwnLeft, "")
        Me.updwnLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.updwnLeft.Location = New System.Drawing.Point(221, 22)
        Me.updwnLeft.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.updwnLeft, True)
        Me.updwnLeft.Name = "updwnLeft"
        Me.updwnLeft.Size = New System.Drawing.Size(48, 23)
        Me.updwnLeft.TabIndex = 14
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.updwnLeft, "")
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label26, "")
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(157, 25)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label26, True)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(79, 17)
        Me.Label26.TabIndex = 12
        Me.Label26.Text = "Left Margin"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label26, "")
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label33, "")
        Me.Label33.Location = New System.Drawing.Point(19, 187)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label33, True)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(68, 20)
        Me.Label33.TabIndex = 31
        Me.Label33.Text = "EmailID"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label33, "")
        '
        'GroupBox5
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.GroupBox5, "")
        Me.GroupBox5.Controls.Add(Me.mskChqDate)
        Me.GroupBox5.Controls.Add(Me.cboDrawn)
        Me.GroupBox5.Controls.Add(Me.txtcheque)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Location = New System.Drawing.Point(20, 545)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.GroupBox5, True)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Size = New System.Drawing.Size(423, 63)
        Me.GroupBox5.TabIndex = 30
        Me.GroupBox5.TabStop = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.GroupBox5, "")
        '
        'mskChqDate
        '
        Me.mskChqDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.mskChqDate, "")
        Me.mskChqDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskChqDate.Location = New System.Drawing.Point(280, 10)
        Me.mskChqDate.Margin = New System.Windows.Forms.Padding(4)
        Me.mskChqDate.Mask = "00/00/0000"
        Me.FormChangedComponent1.SetMonitorForChanges(Me.mskChqDate, True)
        Me.mskChqDate.Name = "mskChqDate"
        Me.mskChqDate.Size = New System.Drawing.Size(90, 24)
        Me.mskChqDate.TabIndex = 20
        Me.mskChqDate.ValidatingType = GetType(Date)
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.mskChqDate, "")
        '
        'cboDrawn
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboDrawn, "SelectedValueChanged")
        Me.cboDrawn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDrawn.FormattingEnabled = True
        Me.cboDrawn.Location = New System.Drawing.Point(91, 36)
        Me.cboDrawn.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboDrawn, True)
        Me.cboDrawn.Name = "cboDrawn"
        Me.cboDrawn.Size = New System.Drawing.Size(279, 26)
        Me.cboDrawn.TabIndex = 19
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboDrawn, "SelectedValue")
        '
        'txtcheque
        '
        Me.txtcheque.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtcheque, "TextChanged")
        Me.txtcheque.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcheque.Location = New System.Drawing.Point(93, 10)
        Me.txtcheque.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcheque.MaxLength = 10
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtcheque, True)
        Me.txtcheque.Name = "txtcheque"
        Me.txtcheque.Size = New System.Drawing.Size(126, 24)
        Me.txtcheque.TabIndex = 18
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtcheque, "Text")
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label24, "")
        Me.Label24.Location = New System.Drawing.Point(227, 14)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label24, True)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(54, 20)
        Me.Label24.TabIndex = 10
        Me.Label24.Text = "Dated"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label24, "")
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label23, "")
        Me.Label23.Location = New System.Drawing.Point(16, 39)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label23, True)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(81, 20)
        Me.Label23.TabIndex = 9
        Me.Label23.Text = "Drawn on"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label23, "")
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label22, "")
        Me.Label22.Location = New System.Drawing.Point(16, 14)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label22, True)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(66, 20)
        Me.Label22.TabIndex = 8
        Me.Label22.Text = "Cheque"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label22, "")
        '
        'GroupBox2
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.GroupBox2, "")
        Me.GroupBox2.Controls.Add(Me.rdoNonComp)
        Me.GroupBox2.Controls.Add(Me.rdoCompany)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.cboAY)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(22, 4)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.GroupBox2, True)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(672, 42)
        Me.GroupBox2.TabIndex = 29
        Me.GroupBox2.TabStop = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.GroupBox2, "")
        '
        'rdoNonComp
        '
        Me.rdoNonComp.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.rdoNonComp, "")
        Me.rdoNonComp.Location = New System.Drawing.Point(474, 17)
        Me.rdoNonComp.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.rdoNonComp, True)
        Me.rdoNonComp.Name = "rdoNonComp"
        Me.rdoNonComp.Size = New System.Drawing.Size(211, 21)
        Me.rdoNonComp.TabIndex = 2
        Me.rdoNonComp.TabStop = True
        Me.rdoNonComp.Text = "(0021) NON-COMPANIES"
        Me.rdoNonComp.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.rdoNonComp, "")
        '
        'rdoCompany
        '
        Me.rdoCompany.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.rdoCompany, "")
        Me.rdoCompany.Checked = True
        Me.rdoCompany.Location = New System.Drawing.Point(280, 17)
        Me.rdoCompany.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.rdoCompany, True)
        Me.rdoCompany.Name = "rdoCompany"
        Me.rdoCompany.Size = New System.Drawing.Size(171, 21)
        Me.rdoCompany.TabIndex = 4
        Me.rdoCompany.TabStop = True
        Me.rdoCompany.Text = "(0020) COMPANIES"
        Me.rdoCompany.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.rdoCompany, "")
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label29, "")
        Me.Label29.Location = New System.Drawing.Point(312, 0)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label29, True)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(369, 17)
        Me.Label29.TabIndex = 3
        Me.Label29.Text = "Tax Applicable    (Tick one)      Challan ITNS  281"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label29, "")
        '
        'cboAY
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboAY, "SelectedValueChanged")
        Me.cboAY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAY.FormattingEnabled = True
        Me.cboAY.Location = New System.Drawing.Point(123, 11)
        Me.cboAY.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboAY, True)
        Me.cboAY.Name = "cboAY"
        Me.cboAY.Size = New System.Drawing.Size(106, 26)
        Me.cboAY.TabIndex = 9
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboAY, "SelectedValue")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label3, "")
        Me.Label3.Location = New System.Drawing.Point(7, 14)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label3, True)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(133, 17)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Assessment Year"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label3, "")
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label31, "")
        Me.Label31.Location = New System.Drawing.Point(529, 136)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label31, True)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(72, 20)
        Me.Label31.TabIndex = 29
        Me.Label31.Text = "PinCode"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label31, "")
        '
        'txtTAN
        '
        Me.txtTAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTAN, "")
        Me.txtTAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTAN.Location = New System.Drawing.Point(326, 50)
        Me.txtTAN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTAN.Mask = ">LLLL00000>L"
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTAN, True)
        Me.txtTAN.Name = "txtTAN"
        Me.txtTAN.Size = New System.Drawing.Size(109, 24)
        Me.txtTAN.TabIndex = 26
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTAN, "")
        '
        'txtAddress1
        '
        Me.txtAddress1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtAddress1, "TextChanged")
        Me.txtAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress1.Location = New System.Drawing.Point(113, 108)
        Me.txtAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtAddress1, True)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(197, 24)
        Me.txtAddress1.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtAddress1, "Flat/Door/Block No.")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtAddress1, "Text")
        '
        'cboState
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboState, "SelectedValueChanged")
        Me.cboState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboState.FormattingEnabled = True
        Me.cboState.Location = New System.Drawing.Point(113, 156)
        Me.cboState.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboState, True)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(147, 26)
        Me.cboState.TabIndex = 18
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboState, "SelectedValue")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label2, "")
        Me.Label2.Location = New System.Drawing.Point(287, 52)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label2, True)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 20)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "TAN"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label2, "")
        '
        'txtAddress5
        '
        Me.txtAddress5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtAddress5, "TextChanged")
        Me.txtAddress5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress5.Location = New System.Drawing.Point(314, 131)
        Me.txtAddress5.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtAddress5, True)
        Me.txtAddress5.Name = "txtAddress5"
        Me.txtAddress5.Size = New System.Drawing.Size(192, 24)
        Me.txtAddress5.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.txtAddress5, "City/District")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtAddress5, "Text")
        '
        'rdoTDS2
        '
        Me.rdoTDS2.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.rdoTDS2, "")
        Me.rdoTDS2.Location = New System.Drawing.Point(305, 245)
        Me.rdoTDS2.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.rdoTDS2, True)
        Me.rdoTDS2.Name = "rdoTDS2"
        Me.rdoTDS2.Size = New System.Drawing.Size(466, 24)
        Me.rdoTDS2.TabIndex = 24
        Me.rdoTDS2.TabStop = True
        Me.rdoTDS2.Text = "TDS/TCS Regular Assessment (Raised by I.T. Dept) (400)"
        Me.rdoTDS2.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.rdoTDS2, "")
        '
        'txtAddress2
        '
        Me.txtAddress2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtAddress2, "TextChanged")
        Me.txtAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress2.Location = New System.Drawing.Point(314, 108)
        Me.txtAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtAddress2, True)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(192, 24)
        Me.txtAddress2.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.txtAddress2, "Premises/Building/Village")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtAddress2, "Text")
        '
        'rdoTDS1
        '
        Me.rdoTDS1.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.rdoTDS1, "")
        Me.rdoTDS1.Checked = True
        Me.rdoTDS1.Location = New System.Drawing.Point(32, 245)
        Me.rdoTDS1.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.rdoTDS1, True)
        Me.rdoTDS1.Name = "rdoTDS1"
        Me.rdoTDS1.Size = New System.Drawing.Size(310, 24)
        Me.rdoTDS1.TabIndex = 23
        Me.rdoTDS1.TabStop = True
        Me.rdoTDS1.Text = "TDS/TCS Payable by Taxpayer  (200)"
        Me.rdoTDS1.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.rdoTDS1, "")
        '
        'txtEmailID
        '
        Me.txtEmailID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtEmailID, "TextChanged")
        Me.txtEmailID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailID.Location = New System.Drawing.Point(113, 185)
        Me.txtEmailID.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtEmailID, True)
        Me.txtEmailID.Name = "txtEmailID"
        Me.txtEmailID.Size = New System.Drawing.Size(587, 24)
        Me.txtEmailID.TabIndex = 21
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtEmailID, "Text")
        '
        'txtPAN
        '
        Me.txtPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtPAN, "")
        Me.txtPAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPAN.Location = New System.Drawing.Point(113, 51)
        Me.txtPAN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPAN.Mask = ">LLLLL0000>L"
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtPAN, True)
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.Size = New System.Drawing.Size(109, 24)
        Me.txtPAN.TabIndex = 22
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtPAN, "")
        '
        'txtAddress4
        '
        Me.txtAddress4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtAddress4, "TextChanged")
        Me.txtAddress4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress4.Location = New System.Drawing.Point(113, 131)
        Me.txtAddress4.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtAddress4, True)
        Me.txtAddress4.Name = "txtAddress4"
        Me.txtAddress4.Size = New System.Drawing.Size(196, 24)
        Me.txtAddress4.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.txtAddress4, "Area/Locality")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtAddress4, "Text")
        '
        'cboPaymentNature
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboPaymentNature, "SelectedValueChanged")
        Me.cboPaymentNature.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaymentNature.DropDownWidth = 700
        Me.cboPaymentNature.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPaymentNature.FormattingEnabled = True
        Me.cboPaymentNature.Items.AddRange(New Object() {"92A - 192 - Payment to Govt. Employees other than Union Government Employee", "92B - 192 - Payment of Employees other than Govt. Employees", "92C - 192C - Payments made to Union Govt. employees.Applicable from for stat" & _
                    "ement pertaining to FY 2013-14 onwards.", "193 - 193 - Interest on securities", "194 - 194 - Dividend", "94A - 194A - Interest other than interest on securities", "94B - 194B - Winnings from lotteries and crossword puzzles", "4BB - 194BB - Winnings from horse race", "94C - 194C - Payment of contractors and sub-contractors", "94D - 194D" & _
                    " - Insurance Commission", "94E - 194E - Payments to non-resident Sportsmen/Sport Associations", "4EE - 194EE - Payments in respect of Deposits under National Savings Scheme", "94F - 194F - Payments on account of Re-purchase of Units by Mutual Funds", "94G - 194" & _
                    "G - Commision, prize etc. on sale of Lottery tickets", "94H - 194H - Commission or Brokerage", "94I - 194I - (a)Rent of plant and machinery", "94I - 194I - (b)Rent of land or building or furniture or fitting", "94J - 194J - Fees For Profes" & _
                    "sional Or Technical Services", "94K - 194K - Income payable to a Resident Assessee in respect of Units of a specified Mutual Fund or of the Units of the UTI", "94N - 194N - Payment of certain amounts in cash", "94O - 194O - TDS on E-commerce transation" & _
                    "s", "94Q - 194Q - TDS on payment of certain sum for purchase of goods", "195 - 195 - Other sums payable to a non-resident", "96A - 196A - Income in respect of units of Non-Residents", "96B - 196B - Payments in respect of Units to an Offshore Fund", "96C - 196C - Income fro" & _
                    "m foreign Currency Bonds or shares of Indian Company payable to Non-Resident", "96D - 196D - Income of foreign institutional investors from securities", "6CA - 206C - Alcoholic liquor for human consumption", "6CB - 206C - Timber obtained under forest lease", "6CC - 206C - Timber obtained other than forest lease", "6CD - 206C - Any other forest produce not being timber or tendu leaves", "6CE - 206C - Scrap", "6CF - 206C - Parking Lot", "6CG - 206C - Toll Plaza", "6CH - 206C - Mining and Quarrying", "6CI - 206C - Tendu Leaves", "6CO - 206C - TCS on foreign remittance", "6CP - 206C - Remittance under LRS for educational loan" & _
                    " taken from financial institution mentioned in section 80E", "6CQ - 206C - Remittance under LRS for purpose other than for purchase of overseas tour package or for educational loan taken from financial institution", "6CR - 206C - TCS on Sales of Goods", "4LB - 194LB - Income by way of interest from infrastructure debt fund payable to a non-resident", "4LC - 194LC - Income by way of interest from specified company payable to a non-resident", "6CJ - 206C - Minerals", "6CK - 206C - Bullion and Jewellery", "94L - 194LA - Payment of Compensation on Acquisition of Certain Immovable property", "2AA - 192A - Payment of accumulated balance due to an employee", "LBB - 194LBB - Income in respect of units of investment fund", "LBC - 194LBC - Income in respect of investment in securitization trust", "6CL - 206C - TCS on sale of Motor vehicle", "6CM - 206C - TCS on sale in cash of any goods (other than bullion/jewellery)", "6CN - 206C - TCS on providing of any services (other than Ch-XVII-B)", "4BA - 194LBA - Certain income from units of a business trust", "4LD - 194LD - Interest on Rupee denominated bond of Company or Government Securities", "4IC - 194IC - Payment under specified agreement"})
        Me.cboPaymentNature.Location = New System.Drawing.Point(145, 214)
        Me.cboPaymentNature.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboPaymentNature, True)
        Me.cboPaymentNature.Name = "cboPaymentNature"
        Me.cboPaymentNature.Size = New System.Drawing.Size(555, 26)
        Me.cboPaymentNature.TabIndex = 19
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboPaymentNature, "SelectedValue")
        '
        'txtPIN
        '
        Me.txtPIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtPIN, "TextChanged")
        Me.txtPIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPIN.Location = New System.Drawing.Point(594, 131)
        Me.txtPIN.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtPIN, True)
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.Size = New System.Drawing.Size(106, 24)
        Me.txtPIN.TabIndex = 25
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtPIN, "Text")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label7, "")
        Me.Label7.Location = New System.Drawing.Point(19, 217)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label7, True)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(154, 20)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Nature of Payment*"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label7, "")
        '
        'txtAddress3
        '
        Me.txtAddress3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtAddress3, "TextChanged")
        Me.txtAddress3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress3.Location = New System.Drawing.Point(508, 108)
        Me.txtAddress3.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtAddress3, True)
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.Size = New System.Drawing.Size(192, 24)
        Me.txtAddress3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtAddress3, "Road/Street/Lane")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtAddress3, "Text")
        '
        'GroupBox4
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.GroupBox4, "")
        Me.GroupBox4.Controls.Add(Me.cboBranch)
        Me.GroupBox4.Controls.Add(Me.txtChallanSrNo)
        Me.GroupBox4.Controls.Add(Me.txtPaymentDate)
        Me.GroupBox4.Controls.Add(Me.txtBSRCode)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.cboBankName)
        Me.GroupBox4.Controls.Add(Me.cboTown)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(451, 274)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.GroupBox4, True)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(415, 257)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Receiving bank details - to be filled after payment"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.GroupBox4, "")
        '
        'cboBranch
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboBranch, "SelectedValueChanged")
        Me.cboBranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBranch.FormattingEnabled = True
        Me.cboBranch.Location = New System.Drawing.Point(130, 86)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboBranch, True)
        Me.cboBranch.Name = "cboBranch"
        Me.cboBranch.Size = New System.Drawing.Size(279, 26)
        Me.cboBranch.TabIndex = 15
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboBranch, "SelectedValue")
        '
        'txtChallanSrNo
        '
        Me.txtChallanSrNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtChallanSrNo, "TextChanged")
        Me.txtChallanSrNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChallanSrNo.Location = New System.Drawing.Point(130, 169)
        Me.txtChallanSrNo.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtChallanSrNo, True)
        Me.txtChallanSrNo.Name = "txtChallanSrNo"
        Me.txtChallanSrNo.Size = New System.Drawing.Size(149, 24)
        Me.txtChallanSrNo.TabIndex = 13
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtChallanSrNo, "Text")
        '
        'txtPaymentDate
        '
        Me.txtPaymentDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtPaymentDate, "")
        Me.txtPaymentDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaymentDate.Location = New System.Drawing.Point(130, 142)
        Me.txtPaymentDate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPaymentDate.Mask = "00/00/0000"
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtPaymentDate, True)
        Me.txtPaymentDate.Name = "txtPaymentDate"
        Me.txtPaymentDate.Size = New System.Drawing.Size(149, 24)
        Me.txtPaymentDate.TabIndex = 12
        Me.txtPaymentDate.ValidatingType = GetType(Date)
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtPaymentDate, "")
        '
        'txtBSRCode
        '
        Me.txtBSRCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtBSRCode, "TextChanged")
        Me.txtBSRCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBSRCode.Location = New System.Drawing.Point(130, 115)
        Me.txtBSRCode.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtBSRCode, True)
        Me.txtBSRCode.Name = "txtBSRCode"
        Me.txtBSRCode.Size = New System.Drawing.Size(149, 24)
        Me.txtBSRCode.TabIndex = 11
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtBSRCode, "Text")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label21, "")
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(9, 89)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label21, True)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(106, 20)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "Bank Branch"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label21, "")
        '
        'cboBankName
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboBankName, "SelectedValueChanged")
        Me.cboBankName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBankName.FormattingEnabled = True
        Me.cboBankName.Location = New System.Drawing.Point(130, 57)
        Me.cboBankName.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboBankName, True)
        Me.cboBankName.Name = "cboBankName"
        Me.cboBankName.Size = New System.Drawing.Size(279, 26)
        Me.cboBankName.TabIndex = 8
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboBankName, "SelectedValue")
        '
        'cboTown
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboTown, "SelectedValueChanged")
        Me.cboTown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTown.FormattingEnabled = True
        Me.cboTown.Location = New System.Drawing.Point(130, 28)
        Me.cboTown.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboTown, True)
        Me.cboTown.Name = "cboTown"
        Me.cboTown.Size = New System.Drawing.Size(279, 26)
        Me.cboTown.TabIndex = 7
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboTown, "SelectedValue")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label20, "")
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 174)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label20, True)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(139, 20)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "Challan Serial No"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label20, "")
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label19, "")
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(9, 146)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label19, True)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(134, 20)
        Me.Label19.TabIndex = 5
        Me.Label19.Text = "Date of Payment"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label19, "")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label18, "")
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(9, 118)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label18, True)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 20)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "BSR Code"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label18, "")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label17, "")
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(9, 61)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label17, True)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(96, 20)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "Bank Name"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label17, "")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label16, "")
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(9, 33)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label16, True)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 20)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "City"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label16, "")
        '
        'GroupBox3
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.GroupBox3, "")
        Me.GroupBox3.Controls.Add(Me.txtTotal)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.txtFeeUs234E)
        Me.GroupBox3.Controls.Add(Me.txtOther)
        Me.GroupBox3.Controls.Add(Me.txtPenalty)
        Me.GroupBox3.Controls.Add(Me.txtInterest)
        Me.GroupBox3.Controls.Add(Me.txtEducationCess)
        Me.GroupBox3.Controls.Add(Me.txtSurcharge)
        Me.GroupBox3.Controls.Add(Me.txtIncomeTax)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(20, 273)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.GroupBox3, True)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(425, 258)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Details of Payment"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.GroupBox3, "")
        '
        'txtTotal
        '
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotal, "TextChanged")
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(229, 230)
        Me.txtTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotal, True)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(186, 24)
        Me.txtTotal.TabIndex = 16
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotal, "Text")
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label27, "")
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(16, 235)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label27, True)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(46, 20)
        Me.Label27.TabIndex = 15
        Me.Label27.Text = "Total"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label27, "")
        '
        'txtFeeUs234E
        '
        Me.txtFeeUs234E.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtFeeUs234E, "TextChanged")
        Me.txtFeeUs234E.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFeeUs234E.Location = New System.Drawing.Point(229, 202)
        Me.txtFeeUs234E.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtFeeUs234E, True)
        Me.txtFeeUs234E.Name = "txtFeeUs234E"
        Me.txtFeeUs234E.Size = New System.Drawing.Size(186, 24)
        Me.txtFeeUs234E.TabIndex = 14
        Me.txtFeeUs234E.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtFeeUs234E, "Text")
        '
        'txtOther
        '
        Me.txtOther.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtOther, "TextChanged")
        Me.txtOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOther.Location = New System.Drawing.Point(229, 173)
        Me.txtOther.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtOther, True)
        Me.txtOther.Name = "txtOther"
        Me.txtOther.Size = New System.Drawing.Size(186, 24)
        Me.txtOther.TabIndex = 13
        Me.txtOther.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtOther, "Text")
        '
        'txtPenalty
        '
        Me.txtPenalty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtPenalty, "TextChanged")
        Me.txtPenalty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenalty.Location = New System.Drawing.Point(229, 145)
        Me.txtPenalty.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtPenalty, True)
        Me.txtPenalty.Name = "txtPenalty"
        Me.txtPenalty.Size = New System.Drawing.Size(186, 24)
        Me.txtPenalty.TabIndex = 12
        Me.txtPenalty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtPenalty, "Text")
        '
        'txtInterest
        '
        Me.txtInterest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtInterest, "TextChanged")
        Me.txtInterest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterest.Location = New System.Drawing.Point(229, 117)
        Me.txtInterest.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtInterest, True)
        Me.txtInterest.Name = "txtInterest"
        Me.txtInterest.Size = New System.Drawing.Size(186, 24)
        Me.txtInterest.TabIndex = 11
        Me.txtInterest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtInterest, "Text")
        '
        'txtEducationCess
        '
        Me.txtEducationCess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtEducationCess, "TextChanged")
        Me.txtEducationCess.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEducationCess.Location = New System.Drawing.Point(229, 88)
        Me.txtEducationCess.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtEducationCess, True)
        Me.txtEducationCess.Name = "txtEducationCess"
        Me.txtEducationCess.Size = New System.Drawing.Size(186, 24)
        Me.txtEducationCess.TabIndex = 10
        Me.txtEducationCess.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtEducationCess, "Text")
        '
        'txtSurcharge
        '
        Me.txtSurcharge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtSurcharge, "TextChanged")
        Me.txtSurcharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSurcharge.Location = New System.Drawing.Point(229, 60)
        Me.txtSurcharge.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtSurcharge, True)
        Me.txtSurcharge.Name = "txtSurcharge"
        Me.txtSurcharge.Size = New System.Drawing.Size(186, 24)
        Me.txtSurcharge.TabIndex = 9
        Me.txtSurcharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtSurcharge, "Text")
        '
        'txtIncomeTax
        '
        Me.txtIncomeTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtIncomeTax, "TextChanged")
        Me.txtIncomeTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncomeTax.Location = New System.Drawing.Point(229, 32)
        Me.txtIncomeTax.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtIncomeTax, True)
        Me.txtIncomeTax.Name = "txtIncomeTax"
        Me.txtIncomeTax.Size = New System.Drawing.Size(186, 24)
        Me.txtIncomeTax.TabIndex = 8
        Me.txtIncomeTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtIncomeTax, "Text")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label15, "")
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(16, 205)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label15, True)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(108, 20)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "Fee u/s 234E"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label15, "")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label14, "")
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(16, 178)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label14, True)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(51, 20)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Other"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label14, "")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label13, "")
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 149)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label13, True)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 20)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Penalty"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label13, "")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label12, "")
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 120)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label12, True)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 20)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Interest"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label12, "")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label11, "")
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(16, 93)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label11, True)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(127, 20)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Education Cess"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label11, "")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label10, "")
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 64)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label10, True)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(86, 20)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Surcharge"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label10, "")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label9, "")
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 35)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label9, True)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 20)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Income Tax"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label9, "")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label8, "")
        Me.Label8.Location = New System.Drawing.Point(237, 12)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label8, True)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(165, 20)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Amount (In Rs. Only)"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label8, "")
        '
        'txtDate
        '
        Me.txtDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtDate, "")
        Me.txtDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDate.Location = New System.Drawing.Point(608, 50)
        Me.txtDate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDate.Mask = "00/00/0000"
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtDate, True)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(86, 24)
        Me.txtDate.TabIndex = 10
        Me.txtDate.ValidatingType = GetType(Date)
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtDate, "")
        '
        'txtName
        '
        Me.txtName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtName, "TextChanged")
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(113, 82)
        Me.txtName.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtName, True)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(587, 24)
        Me.txtName.TabIndex = 7
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtName, "Text")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label6, "")
        Me.Label6.Location = New System.Drawing.Point(19, 113)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label6, True)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 20)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Address " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label6, "")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label5, "")
        Me.Label5.Location = New System.Drawing.Point(19, 82)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label5, True)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Full Name"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label5, "")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label4, "")
        Me.Label4.Location = New System.Drawing.Point(565, 52)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label4, True)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Date"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label4, "")
        '
        'lblPAN
        '
        Me.lblPAN.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblPAN, "")
        Me.lblPAN.Location = New System.Drawing.Point(19, 52)
        Me.lblPAN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblPAN, True)
        Me.lblPAN.Name = "lblPAN"
        Me.lblPAN.Size = New System.Drawing.Size(43, 20)
        Me.lblPAN.TabIndex = 1
        Me.lblPAN.Text = "PAN"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblPAN, "")
        '
        'frmChallan281
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(986, 682)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmChallan281"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picIE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCrome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.updwnTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.updwnLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
