<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrint
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrint))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtPageRange = New System.Windows.Forms.TextBox
        Me.optSelectedSequence = New System.Windows.Forms.RadioButton
        Me.optNormalSequences = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkCollate = New System.Windows.Forms.CheckBox
        Me.ctlNoofCopies = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.ctlBottomMargin = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.ctlLeftMargin = New System.Windows.Forms.NumericUpDown
        Me.ctlTopMargin = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmdOk = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cboFont = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtAccountSheet = New System.Windows.Forms.TextBox
        Me.txtNoofAcc = New System.Windows.Forms.TextBox
        Me.rdoSingleAccount = New System.Windows.Forms.RadioButton
        Me.rdoNumberofAcc = New System.Windows.Forms.RadioButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.ctlNoofCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.ctlBottomMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlLeftMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlTopMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtPageRange)
        Me.GroupBox1.Controls.Add(Me.optSelectedSequence)
        Me.GroupBox1.Controls.Add(Me.optNormalSequences)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(328, 139)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Page range"
        '
        'txtPageRange
        '
        Me.txtPageRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPageRange.Location = New System.Drawing.Point(192, 73)
        Me.txtPageRange.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPageRange.Name = "txtPageRange"
        Me.txtPageRange.Size = New System.Drawing.Size(93, 22)
        Me.txtPageRange.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtPageRange, "ex. 1-2")
        '
        'optSelectedSequence
        '
        Me.optSelectedSequence.AutoSize = True
        Me.optSelectedSequence.Location = New System.Drawing.Point(32, 73)
        Me.optSelectedSequence.Margin = New System.Windows.Forms.Padding(4)
        Me.optSelectedSequence.Name = "optSelectedSequence"
        Me.optSelectedSequence.Size = New System.Drawing.Size(146, 21)
        Me.optSelectedSequence.TabIndex = 1
        Me.optSelectedSequence.Text = "&Enter Page Range"
        Me.optSelectedSequence.UseVisualStyleBackColor = True
        '
        'optNormalSequences
        '
        Me.optNormalSequences.AutoSize = True
        Me.optNormalSequences.Checked = True
        Me.optNormalSequences.Location = New System.Drawing.Point(32, 37)
        Me.optNormalSequences.Margin = New System.Windows.Forms.Padding(4)
        Me.optNormalSequences.Name = "optNormalSequences"
        Me.optNormalSequences.Size = New System.Drawing.Size(251, 21)
        Me.optNormalSequences.TabIndex = 0
        Me.optNormalSequences.TabStop = True
        Me.optNormalSequences.Text = "&All pages (Normal Page Sequence)"
        Me.optNormalSequences.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.chkCollate)
        Me.GroupBox2.Controls.Add(Me.ctlNoofCopies)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(337, 7)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(340, 140)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Copies"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 65)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(171, 63)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(97, 20)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 34)
        Me.Label7.TabIndex = 5
        Me.Label7.Tag = ""
        Me.Label7.Text = "3"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(108, 0)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 34)
        Me.Label6.TabIndex = 4
        Me.Label6.Tag = ""
        Me.Label6.Text = "3"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(49, 20)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 34)
        Me.Label5.TabIndex = 3
        Me.Label5.Tag = ""
        Me.Label5.Text = "2"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(64, 0)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 34)
        Me.Label4.TabIndex = 2
        Me.Label4.Tag = ""
        Me.Label4.Text = "2"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(8, 20)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 34)
        Me.Label3.TabIndex = 1
        Me.Label3.Tag = ""
        Me.Label3.Text = "1"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(16, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 34)
        Me.Label2.TabIndex = 0
        Me.Label2.Tag = ""
        Me.Label2.Text = "1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkCollate
        '
        Me.chkCollate.AutoSize = True
        Me.chkCollate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkCollate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCollate.Location = New System.Drawing.Point(259, 89)
        Me.chkCollate.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCollate.Name = "chkCollate"
        Me.chkCollate.Size = New System.Drawing.Size(70, 21)
        Me.chkCollate.TabIndex = 2
        Me.chkCollate.Text = "C&ollate"
        Me.chkCollate.UseVisualStyleBackColor = True
        '
        'ctlNoofCopies
        '
        Me.ctlNoofCopies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ctlNoofCopies.Location = New System.Drawing.Point(173, 33)
        Me.ctlNoofCopies.Margin = New System.Windows.Forms.Padding(4)
        Me.ctlNoofCopies.Name = "ctlNoofCopies"
        Me.ctlNoofCopies.Size = New System.Drawing.Size(83, 22)
        Me.ctlNoofCopies.TabIndex = 1
        Me.ctlNoofCopies.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(37, 33)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "&Number of copies :"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.ctlBottomMargin)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.ctlLeftMargin)
        Me.GroupBox4.Controls.Add(Me.ctlTopMargin)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 155)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(328, 112)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Margin Settings"
        '
        'ctlBottomMargin
        '
        Me.ctlBottomMargin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ctlBottomMargin.DecimalPlaces = 1
        Me.ctlBottomMargin.Location = New System.Drawing.Point(121, 86)
        Me.ctlBottomMargin.Margin = New System.Windows.Forms.Padding(4)
        Me.ctlBottomMargin.Name = "ctlBottomMargin"
        Me.ctlBottomMargin.Size = New System.Drawing.Size(57, 22)
        Me.ctlBottomMargin.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(16, 89)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(205, 17)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "&Bottom Margin                     mm"
        '
        'ctlLeftMargin
        '
        Me.ctlLeftMargin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ctlLeftMargin.DecimalPlaces = 1
        Me.ctlLeftMargin.Location = New System.Drawing.Point(103, 54)
        Me.ctlLeftMargin.Margin = New System.Windows.Forms.Padding(4)
        Me.ctlLeftMargin.Name = "ctlLeftMargin"
        Me.ctlLeftMargin.Size = New System.Drawing.Size(57, 22)
        Me.ctlLeftMargin.TabIndex = 4
        Me.ctlLeftMargin.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'ctlTopMargin
        '
        Me.ctlTopMargin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ctlTopMargin.DecimalPlaces = 1
        Me.ctlTopMargin.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.ctlTopMargin.Location = New System.Drawing.Point(103, 23)
        Me.ctlTopMargin.Margin = New System.Windows.Forms.Padding(4)
        Me.ctlTopMargin.Name = "ctlTopMargin"
        Me.ctlTopMargin.Size = New System.Drawing.Size(57, 22)
        Me.ctlTopMargin.TabIndex = 3
        Me.ctlTopMargin.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 57)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(185, 17)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "&Left Margin                     mm"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 28)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(186, 17)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "&Top Margin                     mm"
        '
        'cmdOk
        '
        Me.cmdOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.ForeColor = System.Drawing.Color.BlueViolet
        Me.cmdOk.Location = New System.Drawing.Point(180, 315)
        Me.cmdOk.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(105, 28)
        Me.cmdOk.TabIndex = 4
        Me.cmdOk.Text = "&OK"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.Color.BlueViolet
        Me.cmdPrint.Location = New System.Drawing.Point(307, 315)
        Me.cmdPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(105, 28)
        Me.cmdPrint.TabIndex = 5
        Me.cmdPrint.Text = "&Print"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.Color.BlueViolet
        Me.cmdCancel.Location = New System.Drawing.Point(420, 315)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(105, 28)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cboFont
        '
        Me.cboFont.FormattingEnabled = True
        Me.cboFont.Location = New System.Drawing.Point(211, 279)
        Me.cboFont.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFont.Name = "cboFont"
        Me.cboFont.Size = New System.Drawing.Size(291, 24)
        Me.cboFont.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(25, 283)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(172, 17)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Select 3CA/3CB Print Font"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.txtAccountSheet)
        Me.GroupBox5.Controls.Add(Me.txtNoofAcc)
        Me.GroupBox5.Controls.Add(Me.rdoSingleAccount)
        Me.GroupBox5.Controls.Add(Me.rdoNumberofAcc)
        Me.GroupBox5.Location = New System.Drawing.Point(337, 155)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Size = New System.Drawing.Size(341, 112)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Account per page"
        Me.GroupBox5.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 26)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(145, 17)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Account &sheet No(s) :"
        '
        'txtAccountSheet
        '
        Me.txtAccountSheet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccountSheet.Location = New System.Drawing.Point(163, 21)
        Me.txtAccountSheet.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccountSheet.Name = "txtAccountSheet"
        Me.txtAccountSheet.Size = New System.Drawing.Size(134, 22)
        Me.txtAccountSheet.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtAccountSheet, "Enter Account Sheet Nos.to print,seperated by comma")
        '
        'txtNoofAcc
        '
        Me.txtNoofAcc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoofAcc.Location = New System.Drawing.Point(213, 80)
        Me.txtNoofAcc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNoofAcc.Name = "txtNoofAcc"
        Me.txtNoofAcc.Size = New System.Drawing.Size(83, 22)
        Me.txtNoofAcc.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtNoofAcc, "No.of account to be printed on single sheet")
        '
        'rdoSingleAccount
        '
        Me.rdoSingleAccount.AutoSize = True
        Me.rdoSingleAccount.Checked = True
        Me.rdoSingleAccount.Location = New System.Drawing.Point(16, 52)
        Me.rdoSingleAccount.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoSingleAccount.Name = "rdoSingleAccount"
        Me.rdoSingleAccount.Size = New System.Drawing.Size(176, 21)
        Me.rdoSingleAccount.TabIndex = 1
        Me.rdoSingleAccount.TabStop = True
        Me.rdoSingleAccount.Text = "Sin&gle Accont per page"
        Me.rdoSingleAccount.UseVisualStyleBackColor = True
        '
        'rdoNumberofAcc
        '
        Me.rdoNumberofAcc.AutoSize = True
        Me.rdoNumberofAcc.Location = New System.Drawing.Point(16, 80)
        Me.rdoNumberofAcc.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoNumberofAcc.Name = "rdoNumberofAcc"
        Me.rdoNumberofAcc.Size = New System.Drawing.Size(186, 21)
        Me.rdoNumberofAcc.TabIndex = 3
        Me.rdoNumberofAcc.Text = "&No of Accounts per page"
        Me.rdoNumberofAcc.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Controls.Add(Me.cmdPrint)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.cmdOk)
        Me.Panel1.Controls.Add(Me.cboFont)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(776, 458)
        Me.Panel1.TabIndex = 9
        '
        'frmPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(776, 458)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrint"
        Me.Text = " "
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.ctlNoofCopies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.ctlBottomMargin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlLeftMargin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlTopMargin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optSelectedSequence As System.Windows.Forms.RadioButton
    Friend WithEvents optNormalSequences As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkCollate As System.Windows.Forms.CheckBox
    Friend WithEvents ctlNoofCopies As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtPageRange As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ctlLeftMargin As System.Windows.Forms.NumericUpDown
    Friend WithEvents ctlTopMargin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cboFont As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtAccountSheet As System.Windows.Forms.TextBox
    Friend WithEvents txtNoofAcc As System.Windows.Forms.TextBox
    Friend WithEvents rdoSingleAccount As System.Windows.Forms.RadioButton
    Friend WithEvents rdoNumberofAcc As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ctlBottomMargin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
