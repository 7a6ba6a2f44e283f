<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChallan283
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboAssessList = New System.Windows.Forms.ComboBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnPrintBlank = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblMSG = New System.Windows.Forms.Label()
        Me.txtPAN = New System.Windows.Forms.MaskedTextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.mskChqDate = New System.Windows.Forms.MaskedTextBox()
        Me.cboDrawn = New System.Windows.Forms.ComboBox()
        Me.txtCheque = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtChallanSrNo = New System.Windows.Forms.TextBox()
        Me.mskPaymentDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtBSRCode = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtBankBranch = New System.Windows.Forms.TextBox()
        Me.cboBankName = New System.Windows.Forms.ComboBox()
        Me.cboCity = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.txtOther = New System.Windows.Forms.TextBox()
        Me.txtPenalty = New System.Windows.Forms.TextBox()
        Me.txtInterest = New System.Windows.Forms.TextBox()
        Me.txtEducationCess = New System.Windows.Forms.TextBox()
        Me.txtSurcharge = New System.Windows.Forms.TextBox()
        Me.txtTax = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtInstallmentNo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.rdoRegularAssTax = New System.Windows.Forms.RadioButton()
        Me.rdoSelfAssesTax = New System.Windows.Forms.RadioButton()
        Me.rdoAdvTax = New System.Windows.Forms.RadioButton()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.txtDate = New System.Windows.Forms.MaskedTextBox()
        Me.cboAY = New System.Windows.Forms.ComboBox()
        Me.btnePayment = New System.Windows.Forms.Button()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblPAN = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdoFringeTax = New System.Windows.Forms.RadioButton()
        Me.rdbBankCash = New System.Windows.Forms.RadioButton()
        Me.FormChangedComponent1 = New FormChangedComponent(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        Me.Panel1.Controls.Add(Me.btnPrintBlank)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.btnPreview)
        Me.Panel1.Controls.Add(Me.btnNew)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Panel1, True)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1035, 53)
        Me.Panel1.TabIndex = 1
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Panel1, "")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label1, "")
        Me.Label1.Location = New System.Drawing.Point(16, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label1, True)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(281, 17)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Challans for the Assessee  (Select to Load)"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label1, "")
        '
        'cboAssessList
        '
        Me.cboAssessList.FormattingEnabled = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboAssessList, "SelectedValueChanged")
        Me.cboAssessList.Location = New System.Drawing.Point(16, 17)
        Me.cboAssessList.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboAssessList, True)
        Me.cboAssessList.Name = "cboAssessList"
        Me.cboAssessList.Size = New System.Drawing.Size(423, 24)
        Me.cboAssessList.TabIndex = 7
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboAssessList, "SelectedValue")
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnClose, "")
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(885, 16)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnClose, True)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(64, 28)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnClose, "")
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnSave, "")
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(816, 16)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnSave, True)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(67, 28)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnSave, "")
        '
        'btnDelete
        '
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnDelete, "")
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Location = New System.Drawing.Point(745, 16)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnDelete, True)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(65, 28)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnDelete, "")
        '
        'btnPrintBlank
        '
        Me.btnPrintBlank.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnPrintBlank, "")
        Me.btnPrintBlank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintBlank.Location = New System.Drawing.Point(652, 16)
        Me.btnPrintBlank.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnPrintBlank, True)
        Me.btnPrintBlank.Name = "btnPrintBlank"
        Me.btnPrintBlank.Size = New System.Drawing.Size(88, 28)
        Me.btnPrintBlank.TabIndex = 3
        Me.btnPrintBlank.Text = "Print Blank"
        Me.btnPrintBlank.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnPrintBlank, "")
        '
        'btnPrint
        '
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnPrint, "")
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Location = New System.Drawing.Point(596, 16)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnPrint, True)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(55, 28)
        Me.btnPrint.TabIndex = 2
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnPrint, "")
        '
        'btnPreview
        '
        Me.btnPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnPreview, "")
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreview.Location = New System.Drawing.Point(515, 16)
        Me.btnPreview.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnPreview, True)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(79, 28)
        Me.btnPreview.TabIndex = 1
        Me.btnPreview.Text = "Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnPreview, "")
        '
        'btnNew
        '
        Me.btnNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnNew, "")
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Location = New System.Drawing.Point(451, 16)
        Me.btnNew.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnNew, True)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(61, 28)
        Me.btnNew.TabIndex = 0
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnNew, "")
        '
        'Panel2
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Panel2, "")
        Me.Panel2.Controls.Add(Me.lblMSG)
        Me.Panel2.Controls.Add(Me.txtPAN)
        Me.Panel2.Controls.Add(Me.GroupBox6)
        Me.Panel2.Controls.Add(Me.GroupBox5)
        Me.Panel2.Controls.Add(Me.GroupBox4)
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.txtAddress2)
        Me.Panel2.Controls.Add(Me.txtAddress1)
        Me.Panel2.Controls.Add(Me.txtDate)
        Me.Panel2.Controls.Add(Me.cboAY)
        Me.Panel2.Controls.Add(Me.btnePayment)
        Me.Panel2.Controls.Add(Me.txtName)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.lblPAN)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 53)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Panel2, True)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1035, 701)
        Me.Panel2.TabIndex = 2
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Panel2, "")
        '
        'lblMSG
        '
        Me.lblMSG.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblMSG, "")
        Me.lblMSG.Location = New System.Drawing.Point(184, 75)
        Me.lblMSG.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblMSG, True)
        Me.lblMSG.Name = "lblMSG"
        Me.lblMSG.Size = New System.Drawing.Size(124, 17)
        Me.lblMSG.TabIndex = 19
        Me.lblMSG.Text = "Enter Correct PAN"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblMSG, "")
        Me.lblMSG.Visible = False
        '
        'txtPAN
        '
        Me.txtPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtPAN, "")
        Me.txtPAN.Location = New System.Drawing.Point(17, 71)
        Me.txtPAN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtPAN.Mask = ">LLLLL0000>L"
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtPAN, True)
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.Size = New System.Drawing.Size(161, 22)
        Me.txtPAN.TabIndex = 18
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtPAN, "")
        '
        'GroupBox6
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.GroupBox6, "")
        Me.GroupBox6.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox6.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.CheckBox1)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(539, 544)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.GroupBox6, True)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox6.Size = New System.Drawing.Size(420, 76)
        Me.GroupBox6.TabIndex = 17
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Print Details"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.GroupBox6, "")
        '
        'NumericUpDown2
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.NumericUpDown2, "")
        Me.NumericUpDown2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown2.Location = New System.Drawing.Point(268, 42)
        Me.NumericUpDown2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.NumericUpDown2, True)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(49, 23)
        Me.NumericUpDown2.TabIndex = 14
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.NumericUpDown2, "")
        '
        'NumericUpDown1
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.NumericUpDown1, "")
        Me.NumericUpDown1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown1.Location = New System.Drawing.Point(101, 43)
        Me.NumericUpDown1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.NumericUpDown1, True)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(49, 23)
        Me.NumericUpDown1.TabIndex = 13
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.NumericUpDown1, "")
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label26, "")
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(180, 46)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label26, True)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(79, 17)
        Me.Label26.TabIndex = 12
        Me.Label26.Text = "Left Margin"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label26, "")
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label25, "")
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(12, 46)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label25, True)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 17)
        Me.Label25.TabIndex = 11
        Me.Label25.Text = "Top Margin"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label25, "")
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.CheckBox1, "CheckedChanged")
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(13, 17)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.CheckBox1, True)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(229, 21)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Use GalreRen pre-printed Challan"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.CheckBox1, "Checked")
        '
        'GroupBox5
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.GroupBox5, "")
        Me.GroupBox5.Controls.Add(Me.mskChqDate)
        Me.GroupBox5.Controls.Add(Me.cboDrawn)
        Me.GroupBox5.Controls.Add(Me.txtCheque)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Location = New System.Drawing.Point(7, 545)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.GroupBox5, True)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox5.Size = New System.Drawing.Size(437, 80)
        Me.GroupBox5.TabIndex = 16
        Me.GroupBox5.TabStop = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.GroupBox5, "")
        '
        'mskChqDate
        '
        Me.mskChqDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.mskChqDate, "")
        Me.mskChqDate.Location = New System.Drawing.Point(321, 16)
        Me.mskChqDate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.mskChqDate.Mask = "00/00/0000"
        Me.FormChangedComponent1.SetMonitorForChanges(Me.mskChqDate, True)
        Me.mskChqDate.Name = "mskChqDate"
        Me.mskChqDate.Size = New System.Drawing.Size(95, 22)
        Me.mskChqDate.TabIndex = 20
        Me.mskChqDate.ValidatingType = GetType(Date)
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.mskChqDate, "")
        '
        'cboDrawn
        '
        Me.cboDrawn.FormattingEnabled = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboDrawn, "SelectedValueChanged")
        Me.cboDrawn.Location = New System.Drawing.Point(108, 46)
        Me.cboDrawn.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboDrawn, True)
        Me.cboDrawn.Name = "cboDrawn"
        Me.cboDrawn.Size = New System.Drawing.Size(309, 24)
        Me.cboDrawn.TabIndex = 19
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboDrawn, "SelectedValue")
        '
        'txtCheque
        '
        Me.txtCheque.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtCheque, "TextChanged")
        Me.txtCheque.Location = New System.Drawing.Point(108, 16)
        Me.txtCheque.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtCheque, True)
        Me.txtCheque.Name = "txtCheque"
        Me.txtCheque.Size = New System.Drawing.Size(153, 22)
        Me.txtCheque.TabIndex = 18
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtCheque, "Text")
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label24, "")
        Me.Label24.Location = New System.Drawing.Point(265, 20)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label24, True)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(46, 17)
        Me.Label24.TabIndex = 10
        Me.Label24.Text = "Dated"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label24, "")
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label23, "")
        Me.Label23.Location = New System.Drawing.Point(19, 50)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label23, True)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(68, 17)
        Me.Label23.TabIndex = 9
        Me.Label23.Text = "Drawn on"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label23, "")
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label22, "")
        Me.Label22.Location = New System.Drawing.Point(19, 20)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label22, True)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(57, 17)
        Me.Label22.TabIndex = 8
        Me.Label22.Text = "Cheque"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label22, "")
        '
        'GroupBox4
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.GroupBox4, "")
        Me.GroupBox4.Controls.Add(Me.txtChallanSrNo)
        Me.GroupBox4.Controls.Add(Me.mskPaymentDate)
        Me.GroupBox4.Controls.Add(Me.txtBSRCode)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.txtBankBranch)
        Me.GroupBox4.Controls.Add(Me.cboBankName)
        Me.GroupBox4.Controls.Add(Me.cboCity)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(540, 308)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.GroupBox4, True)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox4.Size = New System.Drawing.Size(417, 234)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Receiving bank details - to be filled after payment"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.GroupBox4, "")
        '
        'txtChallanSrNo
        '
        Me.txtChallanSrNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtChallanSrNo, "TextChanged")
        Me.txtChallanSrNo.Location = New System.Drawing.Point(143, 167)
        Me.txtChallanSrNo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtChallanSrNo, True)
        Me.txtChallanSrNo.Name = "txtChallanSrNo"
        Me.txtChallanSrNo.Size = New System.Drawing.Size(149, 23)
        Me.txtChallanSrNo.TabIndex = 13
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtChallanSrNo, "Text")
        '
        'mskPaymentDate
        '
        Me.mskPaymentDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.mskPaymentDate, "")
        Me.mskPaymentDate.Location = New System.Drawing.Point(143, 139)
        Me.mskPaymentDate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.mskPaymentDate.Mask = "00/00/0000"
        Me.FormChangedComponent1.SetMonitorForChanges(Me.mskPaymentDate, True)
        Me.mskPaymentDate.Name = "mskPaymentDate"
        Me.mskPaymentDate.Size = New System.Drawing.Size(149, 23)
        Me.mskPaymentDate.TabIndex = 12
        Me.mskPaymentDate.ValidatingType = GetType(Date)
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.mskPaymentDate, "")
        '
        'txtBSRCode
        '
        Me.txtBSRCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtBSRCode, "TextChanged")
        Me.txtBSRCode.Location = New System.Drawing.Point(143, 111)
        Me.txtBSRCode.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtBSRCode, True)
        Me.txtBSRCode.Name = "txtBSRCode"
        Me.txtBSRCode.Size = New System.Drawing.Size(149, 23)
        Me.txtBSRCode.TabIndex = 11
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtBSRCode, "Text")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label21, "")
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(15, 86)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label21, True)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(89, 17)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "Bank Branch"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label21, "")
        '
        'txtBankBranch
        '
        Me.txtBankBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtBankBranch, "TextChanged")
        Me.txtBankBranch.Location = New System.Drawing.Point(143, 82)
        Me.txtBankBranch.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtBankBranch, True)
        Me.txtBankBranch.Name = "txtBankBranch"
        Me.txtBankBranch.Size = New System.Drawing.Size(254, 23)
        Me.txtBankBranch.TabIndex = 9
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtBankBranch, "Text")
        '
        'cboBankName
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboBankName, "SelectedValueChanged")
        Me.cboBankName.FormattingEnabled = True
        Me.cboBankName.Location = New System.Drawing.Point(143, 52)
        Me.cboBankName.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboBankName, True)
        Me.cboBankName.Name = "cboBankName"
        Me.cboBankName.Size = New System.Drawing.Size(253, 25)
        Me.cboBankName.TabIndex = 8
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboBankName, "SelectedValue")
        '
        'cboCity
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboCity, "SelectedValueChanged")
        Me.cboCity.FormattingEnabled = True
        Me.cboCity.Location = New System.Drawing.Point(143, 22)
        Me.cboCity.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboCity, True)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(253, 25)
        Me.cboCity.TabIndex = 7
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboCity, "SelectedValue")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label20, "")
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(15, 174)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label20, True)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(117, 17)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "Challan Serial No"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label20, "")
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label19, "")
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(15, 144)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label19, True)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(113, 17)
        Me.Label19.TabIndex = 5
        Me.Label19.Text = "Date of Payment"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label19, "")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label18, "")
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(15, 117)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label18, True)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(73, 17)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "BSR Code"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label18, "")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label17, "")
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(15, 57)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label17, True)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(81, 17)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "Bank Name"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label17, "")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label16, "")
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(15, 30)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label16, True)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 17)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "City"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label16, "")
        '
        'GroupBox3
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.GroupBox3, "")
        Me.GroupBox3.Controls.Add(Me.txtTotal)
        Me.GroupBox3.Controls.Add(Me.txtOther)
        Me.GroupBox3.Controls.Add(Me.txtPenalty)
        Me.GroupBox3.Controls.Add(Me.txtInterest)
        Me.GroupBox3.Controls.Add(Me.txtEducationCess)
        Me.GroupBox3.Controls.Add(Me.txtSurcharge)
        Me.GroupBox3.Controls.Add(Me.txtTax)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(7, 306)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.GroupBox3, True)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(437, 235)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Details of Payment"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.GroupBox3, "")
        '
        'txtTotal
        '
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotal, "TextChanged")
        Me.txtTotal.Location = New System.Drawing.Point(152, 198)
        Me.txtTotal.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotal, True)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(186, 23)
        Me.txtTotal.TabIndex = 14
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotal, "Text")
        '
        'txtOther
        '
        Me.txtOther.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtOther, "TextChanged")
        Me.txtOther.Location = New System.Drawing.Point(152, 171)
        Me.txtOther.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtOther, True)
        Me.txtOther.Name = "txtOther"
        Me.txtOther.Size = New System.Drawing.Size(186, 23)
        Me.txtOther.TabIndex = 13
        Me.txtOther.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtOther, "Text")
        '
        'txtPenalty
        '
        Me.txtPenalty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtPenalty, "TextChanged")
        Me.txtPenalty.Location = New System.Drawing.Point(152, 144)
        Me.txtPenalty.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtPenalty, True)
        Me.txtPenalty.Name = "txtPenalty"
        Me.txtPenalty.Size = New System.Drawing.Size(186, 23)
        Me.txtPenalty.TabIndex = 12
        Me.txtPenalty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtPenalty, "Text")
        '
        'txtInterest
        '
        Me.txtInterest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtInterest, "TextChanged")
        Me.txtInterest.Location = New System.Drawing.Point(152, 117)
        Me.txtInterest.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtInterest, True)
        Me.txtInterest.Name = "txtInterest"
        Me.txtInterest.Size = New System.Drawing.Size(186, 23)
        Me.txtInterest.TabIndex = 11
        Me.txtInterest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtInterest, "Text")
        '
        'txtEducationCess
        '
        Me.txtEducationCess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtEducationCess, "TextChanged")
        Me.txtEducationCess.Location = New System.Drawing.Point(152, 90)
        Me.txtEducationCess.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtEducationCess, True)
        Me.txtEducationCess.Name = "txtEducationCess"
        Me.txtEducationCess.Size = New System.Drawing.Size(186, 23)
        Me.txtEducationCess.TabIndex = 10
        Me.txtEducationCess.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtEducationCess, "Text")
        '
        'txtSurcharge
        '
        Me.txtSurcharge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtSurcharge, "TextChanged")
        Me.txtSurcharge.Location = New System.Drawing.Point(152, 63)
        Me.txtSurcharge.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtSurcharge, True)
        Me.txtSurcharge.Name = "txtSurcharge"
        Me.txtSurcharge.Size = New System.Drawing.Size(186, 23)
        Me.txtSurcharge.TabIndex = 9
        Me.txtSurcharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtSurcharge, "Text")
        '
        'txtTax
        '
        Me.txtTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTax, "TextChanged")
        Me.txtTax.Location = New System.Drawing.Point(152, 36)
        Me.txtTax.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTax, True)
        Me.txtTax.Name = "txtTax"
        Me.txtTax.Size = New System.Drawing.Size(186, 23)
        Me.txtTax.TabIndex = 8
        Me.txtTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTax, "Text")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label15, "")
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(16, 203)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label15, True)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 17)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "Total"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label15, "")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label14, "")
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(16, 176)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label14, True)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(44, 17)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Other"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label14, "")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label13, "")
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 148)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label13, True)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 17)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Penalty"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label13, "")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label12, "")
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 121)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label12, True)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 17)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Interest"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label12, "")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label11, "")
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(16, 94)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label11, True)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(106, 17)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Education Cess"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label11, "")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label10, "")
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 65)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label10, True)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 17)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Surcharge"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label10, "")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label9, "")
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 39)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label9, True)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 17)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Tax"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label9, "")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label8, "")
        Me.Label8.Location = New System.Drawing.Point(175, 12)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label8, True)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(159, 17)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Amount (In Rs. Only)"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label8, "")
        '
        'GroupBox2
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.GroupBox2, "")
        Me.GroupBox2.Controls.Add(Me.txtInstallmentNo)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.rdoRegularAssTax)
        Me.GroupBox2.Controls.Add(Me.rdoSelfAssesTax)
        Me.GroupBox2.Controls.Add(Me.rdoAdvTax)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(4, 240)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.GroupBox2, True)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(955, 59)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Type Of Payment (Tick One)*"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.GroupBox2, "")
        '
        'txtInstallmentNo
        '
        Me.txtInstallmentNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtInstallmentNo, "TextChanged")
        Me.txtInstallmentNo.Location = New System.Drawing.Point(125, 25)
        Me.txtInstallmentNo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtInstallmentNo, True)
        Me.txtInstallmentNo.Name = "txtInstallmentNo"
        Me.txtInstallmentNo.Size = New System.Drawing.Size(61, 23)
        Me.txtInstallmentNo.TabIndex = 14
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtInstallmentNo, "Text")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label7, "")
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 30)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label7, True)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 17)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Installment No"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label7, "")
        '
        'rdoRegularAssTax
        '
        Me.rdoRegularAssTax.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.rdoRegularAssTax, "")
        Me.rdoRegularAssTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoRegularAssTax.Location = New System.Drawing.Point(643, 25)
        Me.rdoRegularAssTax.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.rdoRegularAssTax, True)
        Me.rdoRegularAssTax.Name = "rdoRegularAssTax"
        Me.rdoRegularAssTax.Size = New System.Drawing.Size(244, 21)
        Me.rdoRegularAssTax.TabIndex = 2
        Me.rdoRegularAssTax.TabStop = True
        Me.rdoRegularAssTax.Text = "Tax on Regular Assessment (400)"
        Me.rdoRegularAssTax.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.rdoRegularAssTax, "")
        '
        'rdoSelfAssesTax
        '
        Me.rdoSelfAssesTax.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.rdoSelfAssesTax, "")
        Me.rdoSelfAssesTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoSelfAssesTax.Location = New System.Drawing.Point(411, 25)
        Me.rdoSelfAssesTax.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.rdoSelfAssesTax, True)
        Me.rdoSelfAssesTax.Name = "rdoSelfAssesTax"
        Me.rdoSelfAssesTax.Size = New System.Drawing.Size(198, 21)
        Me.rdoSelfAssesTax.TabIndex = 1
        Me.rdoSelfAssesTax.TabStop = True
        Me.rdoSelfAssesTax.Text = "Self Assessment Tax (300)"
        Me.rdoSelfAssesTax.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.rdoSelfAssesTax, "")
        '
        'rdoAdvTax
        '
        Me.rdoAdvTax.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.rdoAdvTax, "")
        Me.rdoAdvTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoAdvTax.Location = New System.Drawing.Point(221, 26)
        Me.rdoAdvTax.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.rdoAdvTax, True)
        Me.rdoAdvTax.Name = "rdoAdvTax"
        Me.rdoAdvTax.Size = New System.Drawing.Size(149, 21)
        Me.rdoAdvTax.TabIndex = 0
        Me.rdoAdvTax.TabStop = True
        Me.rdoAdvTax.Text = "Advance Tax (100)"
        Me.rdoAdvTax.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.rdoAdvTax, "")
        '
        'txtAddress2
        '
        Me.txtAddress2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtAddress2, "TextChanged")
        Me.txtAddress2.Location = New System.Drawing.Point(20, 207)
        Me.txtAddress2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtAddress2, True)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(753, 22)
        Me.txtAddress2.TabIndex = 12
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtAddress2, "Text")
        '
        'txtAddress1
        '
        Me.txtAddress1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtAddress1, "TextChanged")
        Me.txtAddress1.Location = New System.Drawing.Point(20, 177)
        Me.txtAddress1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtAddress1, True)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(753, 22)
        Me.txtAddress1.TabIndex = 11
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtAddress1, "Text")
        '
        'txtDate
        '
        Me.txtDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtDate, "")
        Me.txtDate.Location = New System.Drawing.Point(519, 70)
        Me.txtDate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtDate.Mask = "00/00/0000"
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtDate, True)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(133, 22)
        Me.txtDate.TabIndex = 10
        Me.txtDate.ValidatingType = GetType(Date)
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtDate, "")
        '
        'cboAY
        '
        Me.cboAY.FormattingEnabled = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboAY, "SelectedValueChanged")
        Me.cboAY.Location = New System.Drawing.Point(323, 71)
        Me.cboAY.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboAY, True)
        Me.cboAY.Name = "cboAY"
        Me.cboAY.Size = New System.Drawing.Size(131, 24)
        Me.cboAY.TabIndex = 9
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboAY, "SelectedValue")
        '
        'btnePayment
        '
        Me.btnePayment.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnePayment, "")
        Me.btnePayment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnePayment.Location = New System.Drawing.Point(857, 50)
        Me.btnePayment.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnePayment, True)
        Me.btnePayment.Name = "btnePayment"
        Me.btnePayment.Size = New System.Drawing.Size(100, 28)
        Me.btnePayment.TabIndex = 8
        Me.btnePayment.Text = "e-Payment"
        Me.btnePayment.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnePayment, "")
        '
        'txtName
        '
        Me.txtName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtName, "TextChanged")
        Me.txtName.Location = New System.Drawing.Point(20, 129)
        Me.txtName.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtName, True)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(753, 22)
        Me.txtName.TabIndex = 7
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtName, "Text")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label6, "")
        Me.Label6.Location = New System.Drawing.Point(16, 158)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label6, True)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(243, 17)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Complete Address with City and State"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label6, "")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label5, "")
        Me.Label5.Location = New System.Drawing.Point(16, 108)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label5, True)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 17)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Full Name"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label5, "")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label4, "")
        Me.Label4.Location = New System.Drawing.Point(519, 50)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label4, True)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 17)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Date;-"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label4, "")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label3, "")
        Me.Label3.Location = New System.Drawing.Point(332, 53)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label3, True)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 17)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Assessment Year"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label3, "")
        '
        'lblPAN
        '
        Me.lblPAN.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblPAN, "")
        Me.lblPAN.Location = New System.Drawing.Point(17, 53)
        Me.lblPAN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblPAN, True)
        Me.lblPAN.Name = "lblPAN"
        Me.lblPAN.Size = New System.Drawing.Size(158, 17)
        Me.lblPAN.TabIndex = 1
        Me.lblPAN.Text = "Permanent Account No."
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblPAN, "")
        '
        'GroupBox1
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.GroupBox1, "")
        Me.GroupBox1.Controls.Add(Me.rdoFringeTax)
        Me.GroupBox1.Controls.Add(Me.rdbBankCash)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.GroupBox1, True)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(955, 42)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tax Applicable    (Tick one)                    Challan ITNS  283"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.GroupBox1, "")
        '
        'rdoFringeTax
        '
        Me.rdoFringeTax.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.rdoFringeTax, "")
        Me.rdoFringeTax.Location = New System.Drawing.Point(445, 17)
        Me.rdoFringeTax.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.rdoFringeTax, True)
        Me.rdoFringeTax.Name = "rdoFringeTax"
        Me.rdoFringeTax.Size = New System.Drawing.Size(248, 21)
        Me.rdoFringeTax.TabIndex = 1
        Me.rdoFringeTax.TabStop = True
        Me.rdoFringeTax.Text = "(0026)FRINGE BENEFITS TAX"
        Me.rdoFringeTax.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.rdoFringeTax, "")
        '
        'rdbBankCash
        '
        Me.rdbBankCash.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.rdbBankCash, "")
        Me.rdbBankCash.Location = New System.Drawing.Point(16, 17)
        Me.rdbBankCash.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.rdbBankCash, True)
        Me.rdbBankCash.Name = "rdbBankCash"
        Me.rdbBankCash.Size = New System.Drawing.Size(345, 21)
        Me.rdbBankCash.TabIndex = 0
        Me.rdbBankCash.TabStop = True
        Me.rdbBankCash.Text = "(0036) BANKING CASH TRANSACTION TAX"
        Me.rdbBankCash.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.rdbBankCash, "")
        '
        'frmChallan283
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1035, 754)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmChallan283"
        Me.Text = "Challan  283"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboAssessList As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnPrintBlank As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents mskChqDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cboDrawn As System.Windows.Forms.ComboBox
    Friend WithEvents txtCheque As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtChallanSrNo As System.Windows.Forms.TextBox
    Friend WithEvents mskPaymentDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtBSRCode As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtBankBranch As System.Windows.Forms.TextBox
    Friend WithEvents cboBankName As System.Windows.Forms.ComboBox
    Friend WithEvents cboCity As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtOther As System.Windows.Forms.TextBox
    Friend WithEvents txtPenalty As System.Windows.Forms.TextBox
    Friend WithEvents txtInterest As System.Windows.Forms.TextBox
    Friend WithEvents txtEducationCess As System.Windows.Forms.TextBox
    Friend WithEvents txtSurcharge As System.Windows.Forms.TextBox
    Friend WithEvents txtTax As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtInstallmentNo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents rdoRegularAssTax As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSelfAssesTax As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAdvTax As System.Windows.Forms.RadioButton
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cboAY As System.Windows.Forms.ComboBox
    Friend WithEvents btnePayment As System.Windows.Forms.Button
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblPAN As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoFringeTax As System.Windows.Forms.RadioButton
    Friend WithEvents rdbBankCash As System.Windows.Forms.RadioButton
    Friend WithEvents txtPAN As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMSG As System.Windows.Forms.Label
    Friend WithEvents FormChangedComponent1 As FormChangedComponent
End Class
