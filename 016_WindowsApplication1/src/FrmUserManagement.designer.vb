<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUserManagement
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
        Dim TipAppearance11 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType12 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ButtonCellType11 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TipAppearance12 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUserManagement))
        Dim TipAppearance13 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType13 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Me.sprUserManagement = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprUserManagement_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.grbGroup = New System.Windows.Forms.GroupBox()
        Me.btnGroupOK = New System.Windows.Forms.Button()
        Me.sprGroup = New FarPoint.Win.Spread.FpSpread()
        Me.sprGroup_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbLock = New System.Windows.Forms.GroupBox()
        Me.btnPwdLock = New System.Windows.Forms.Button()
        Me.lblNewPwdLock = New System.Windows.Forms.Label()
        Me.lblOldPwdLock = New System.Windows.Forms.Label()
        Me.txtNewPwdLock = New System.Windows.Forms.TextBox()
        Me.txtOldPwdLock = New System.Windows.Forms.TextBox()
        Me.chkLockPwd = New System.Windows.Forms.CheckBox()
        Me.grbAssesseeDeletion = New System.Windows.Forms.GroupBox()
        Me.btnPwdOk = New System.Windows.Forms.Button()
        Me.lblNewPwd = New System.Windows.Forms.Label()
        Me.lblOldPwd = New System.Windows.Forms.Label()
        Me.txtNewPwd = New System.Windows.Forms.TextBox()
        Me.txtOldPwd = New System.Windows.Forms.TextBox()
        Me.chkSetPwd = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnNewLevel = New System.Windows.Forms.Button()
        Me.lblAdvPaid = New System.Windows.Forms.Label()
        Me.cboUserLevel = New System.Windows.Forms.ComboBox()
        Me.sprPermission = New FarPoint.Win.Spread.FpSpread()
        Me.sprPermission_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.sprUserManagement, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprUserManagement_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.grbGroup.SuspendLayout()
        CType(Me.sprGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprGroup_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbLock.SuspendLayout()
        Me.grbAssesseeDeletion.SuspendLayout()
        CType(Me.sprPermission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPermission_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sprUserManagement
        '
        Me.sprUserManagement.About = "3.0.2004.2005"
        Me.sprUserManagement.AccessibleDescription = "sprUserManagement, Sheet1, Row 0, Column 0, "
        Me.sprUserManagement.BackColor = System.Drawing.Color.Transparent
        Me.sprUserManagement.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprUserManagement.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.AlwaysPrimaryButton
        Me.sprUserManagement.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprUserManagement.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprUserManagement.EditModeReplace = True
        Me.sprUserManagement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprUserManagement.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprUserManagement.Location = New System.Drawing.Point(28, 401)
        Me.sprUserManagement.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.sprUserManagement.Name = "sprUserManagement"
        Me.sprUserManagement.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprUserManagement.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprUserManagement_Sheet1})
        Me.sprUserManagement.Size = New System.Drawing.Size(905, 162)
        Me.sprUserManagement.TabIndex = 1
        TipAppearance11.BackColor = System.Drawing.SystemColors.Info
        TipAppearance11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance11.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprUserManagement.TextTipAppearance = TipAppearance11
        Me.sprUserManagement.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.sprUserManagement.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteRowToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(162, 28)
        '
        'DeleteRowToolStripMenuItem
        '
        Me.DeleteRowToolStripMenuItem.Name = "DeleteRowToolStripMenuItem"
        Me.DeleteRowToolStripMenuItem.Size = New System.Drawing.Size(161, 24)
        Me.DeleteRowToolStripMenuItem.Text = "Delete Rows"
        '
        'sprUserManagement_Sheet1
        '
        Me.sprUserManagement_Sheet1.Reset()
        Me.sprUserManagement_Sheet1.SheetName = "Sheet1"
        Me.sprUserManagement_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'Formulas and Names can't be shown in Design mode.

        Me.sprUserManagement_Sheet1.ColumnCount = 5
        Me.sprUserManagement_Sheet1.RowCount = 5
        Me.sprUserManagement_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "User Name"
        Me.sprUserManagement_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Password"
        Me.sprUserManagement_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "User Level"
        Me.sprUserManagement_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "User Status"
        Me.sprUserManagement_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Assign Group"
        Me.sprUserManagement_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprUserManagement_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprUserManagement_Sheet1.ColumnHeader.Rows.Get(0).Height = 21.0!
        TextCellType11.MaxLength = 500
        Me.sprUserManagement_Sheet1.Columns.Get(0).CellType = TextCellType11
        Me.sprUserManagement_Sheet1.Columns.Get(0).Label = "User Name"
        Me.sprUserManagement_Sheet1.Columns.Get(0).Width = 141.0!
        TextCellType12.MaxLength = 500
        Me.sprUserManagement_Sheet1.Columns.Get(1).CellType = TextCellType12
        Me.sprUserManagement_Sheet1.Columns.Get(1).Label = "Password"
        Me.sprUserManagement_Sheet1.Columns.Get(1).Width = 89.0!
        ComboBoxCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType11.ListWidth = 0
        Me.sprUserManagement_Sheet1.Columns.Get(2).CellType = ComboBoxCellType11
        Me.sprUserManagement_Sheet1.Columns.Get(2).Label = "User Level"
        Me.sprUserManagement_Sheet1.Columns.Get(2).Width = 139.0!
        ComboBoxCellType12.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType12.Items = New String() {"Active", "Disable"}
        ComboBoxCellType12.ListWidth = 0
        Me.sprUserManagement_Sheet1.Columns.Get(3).CellType = ComboBoxCellType12
        Me.sprUserManagement_Sheet1.Columns.Get(3).Label = "User Status"
        Me.sprUserManagement_Sheet1.Columns.Get(3).Width = 141.0!
        ButtonCellType11.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType11.Text = "Details"
        Me.sprUserManagement_Sheet1.Columns.Get(4).CellType = ButtonCellType11
        Me.sprUserManagement_Sheet1.Columns.Get(4).Label = "Assign Group"
        Me.sprUserManagement_Sheet1.Columns.Get(4).Width = 119.0!
        Me.sprUserManagement_Sheet1.FrozenColumnCount = 1
        Me.sprUserManagement_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprUserManagement_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprUserManagement_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprUserManagement_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprUserManagement_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprUserManagement_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprUserManagement_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprUserManagement_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprUserManagement.SetViewportLeftColumn(0, 0, 1)
        Me.sprUserManagement.SetActiveViewport(0, 0, -1)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.grbGroup)
        Me.Panel1.Controls.Add(Me.grbLock)
        Me.Panel1.Controls.Add(Me.grbAssesseeDeletion)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btnDelete)
        Me.Panel1.Controls.Add(Me.btnOk)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnNewLevel)
        Me.Panel1.Controls.Add(Me.lblAdvPaid)
        Me.Panel1.Controls.Add(Me.cboUserLevel)
        Me.Panel1.Controls.Add(Me.sprPermission)
        Me.Panel1.Controls.Add(Me.sprUserManagement)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(992, 678)
        Me.Panel1.TabIndex = 3
        '
        'grbGroup
        '
        Me.grbGroup.BackColor = System.Drawing.Color.Transparent
        Me.grbGroup.Controls.Add(Me.btnGroupOK)
        Me.grbGroup.Controls.Add(Me.sprGroup)
        Me.grbGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbGroup.Location = New System.Drawing.Point(616, 608)
        Me.grbGroup.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grbGroup.Name = "grbGroup"
        Me.grbGroup.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grbGroup.Size = New System.Drawing.Size(100, 55)
        Me.grbGroup.TabIndex = 28
        Me.grbGroup.TabStop = False
        Me.grbGroup.Text = "Assign Group"
        Me.grbGroup.Visible = False
        '
        'btnGroupOK
        '
        Me.btnGroupOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGroupOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGroupOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGroupOK.Location = New System.Drawing.Point(347, 374)
        Me.btnGroupOK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnGroupOK.Name = "btnGroupOK"
        Me.btnGroupOK.Size = New System.Drawing.Size(124, 28)
        Me.btnGroupOK.TabIndex = 23
        Me.btnGroupOK.Text = "&Save / Close"
        Me.btnGroupOK.UseVisualStyleBackColor = True
        '
        'sprGroup
        '
        Me.sprGroup.About = "3.0.2004.2005"
        Me.sprGroup.AccessibleDescription = "sprGroup, Sheet1, Row 0, Column 0, "
        Me.sprGroup.BackColor = System.Drawing.Color.Transparent
        Me.sprGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprGroup.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprGroup.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprGroup.EditModeReplace = True
        Me.sprGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprGroup.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprGroup.Location = New System.Drawing.Point(268, 27)
        Me.sprGroup.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.sprGroup.Name = "sprGroup"
        Me.sprGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprGroup.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprGroup_Sheet1})
        Me.sprGroup.Size = New System.Drawing.Size(301, 339)
        Me.sprGroup.TabIndex = 17
        TipAppearance12.BackColor = System.Drawing.SystemColors.Info
        TipAppearance12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance12.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprGroup.TextTipAppearance = TipAppearance12
        Me.sprGroup.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.sprGroup.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprGroup_Sheet1
        '
        Me.sprGroup_Sheet1.Reset()
        Me.sprGroup_Sheet1.SheetName = "Sheet1"
        Me.sprGroup_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'Formulas and Names can't be shown in Design mode.

        Me.sprGroup_Sheet1.ColumnCount = 1
        Me.sprGroup_Sheet1.RowCount = 3
        Me.sprGroup_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Select Group"
        Me.sprGroup_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprGroup_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprGroup_Sheet1.ColumnHeader.Rows.Get(0).Height = 19.0!
        Me.sprGroup_Sheet1.Columns.Get(0).Label = "Select Group"
        Me.sprGroup_Sheet1.Columns.Get(0).Width = 173.0!
        Me.sprGroup_Sheet1.FrozenColumnCount = 1
        Me.sprGroup_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprGroup_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprGroup_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprGroup_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprGroup_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprGroup_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprGroup_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprGroup_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprGroup.SetViewportLeftColumn(0, 0, 1)
        Me.sprGroup.SetActiveViewport(0, 0, -1)
        '
        'grbLock
        '
        Me.grbLock.Controls.Add(Me.btnPwdLock)
        Me.grbLock.Controls.Add(Me.lblNewPwdLock)
        Me.grbLock.Controls.Add(Me.lblOldPwdLock)
        Me.grbLock.Controls.Add(Me.txtNewPwdLock)
        Me.grbLock.Controls.Add(Me.txtOldPwdLock)
        Me.grbLock.Controls.Add(Me.chkLockPwd)
        Me.grbLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbLock.Location = New System.Drawing.Point(532, 228)
        Me.grbLock.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grbLock.Name = "grbLock"
        Me.grbLock.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grbLock.Size = New System.Drawing.Size(409, 139)
        Me.grbLock.TabIndex = 29
        Me.grbLock.TabStop = False
        '
        'btnPwdLock
        '
        Me.btnPwdLock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPwdLock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPwdLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPwdLock.Location = New System.Drawing.Point(119, 105)
        Me.btnPwdLock.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnPwdLock.Name = "btnPwdLock"
        Me.btnPwdLock.Size = New System.Drawing.Size(112, 28)
        Me.btnPwdLock.TabIndex = 23
        Me.btnPwdLock.Text = "O&K"
        Me.btnPwdLock.UseVisualStyleBackColor = True
        '
        'lblNewPwdLock
        '
        Me.lblNewPwdLock.AutoSize = True
        Me.lblNewPwdLock.Location = New System.Drawing.Point(25, 74)
        Me.lblNewPwdLock.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewPwdLock.Name = "lblNewPwdLock"
        Me.lblNewPwdLock.Size = New System.Drawing.Size(109, 18)
        Me.lblNewPwdLock.TabIndex = 4
        Me.lblNewPwdLock.Text = "New Password"
        Me.lblNewPwdLock.Visible = False
        '
        'lblOldPwdLock
        '
        Me.lblOldPwdLock.AutoSize = True
        Me.lblOldPwdLock.Location = New System.Drawing.Point(25, 38)
        Me.lblOldPwdLock.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOldPwdLock.Name = "lblOldPwdLock"
        Me.lblOldPwdLock.Size = New System.Drawing.Size(102, 18)
        Me.lblOldPwdLock.TabIndex = 3
        Me.lblOldPwdLock.Text = "Old Password"
        '
        'txtNewPwdLock
        '
        Me.txtNewPwdLock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewPwdLock.Enabled = False
        Me.txtNewPwdLock.Location = New System.Drawing.Point(157, 71)
        Me.txtNewPwdLock.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtNewPwdLock.MaxLength = 50
        Me.txtNewPwdLock.Name = "txtNewPwdLock"
        Me.txtNewPwdLock.Size = New System.Drawing.Size(178, 24)
        Me.txtNewPwdLock.TabIndex = 2
        Me.txtNewPwdLock.Visible = False
        '
        'txtOldPwdLock
        '
        Me.txtOldPwdLock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOldPwdLock.Enabled = False
        Me.txtOldPwdLock.Location = New System.Drawing.Point(157, 38)
        Me.txtOldPwdLock.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtOldPwdLock.MaxLength = 50
        Me.txtOldPwdLock.Name = "txtOldPwdLock"
        Me.txtOldPwdLock.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtOldPwdLock.Size = New System.Drawing.Size(178, 24)
        Me.txtOldPwdLock.TabIndex = 1
        '
        'chkLockPwd
        '
        Me.chkLockPwd.AutoSize = True
        Me.chkLockPwd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLockPwd.Location = New System.Drawing.Point(5, 4)
        Me.chkLockPwd.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkLockPwd.Name = "chkLockPwd"
        Me.chkLockPwd.Size = New System.Drawing.Size(354, 21)
        Me.chkLockPwd.TabIndex = 0
        Me.chkLockPwd.Text = "Set Assessee Locking / Unlocking Password."
        Me.chkLockPwd.UseVisualStyleBackColor = True
        '
        'grbAssesseeDeletion
        '
        Me.grbAssesseeDeletion.Controls.Add(Me.btnPwdOk)
        Me.grbAssesseeDeletion.Controls.Add(Me.lblNewPwd)
        Me.grbAssesseeDeletion.Controls.Add(Me.lblOldPwd)
        Me.grbAssesseeDeletion.Controls.Add(Me.txtNewPwd)
        Me.grbAssesseeDeletion.Controls.Add(Me.txtOldPwd)
        Me.grbAssesseeDeletion.Controls.Add(Me.chkSetPwd)
        Me.grbAssesseeDeletion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbAssesseeDeletion.Location = New System.Drawing.Point(532, 75)
        Me.grbAssesseeDeletion.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grbAssesseeDeletion.Name = "grbAssesseeDeletion"
        Me.grbAssesseeDeletion.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grbAssesseeDeletion.Size = New System.Drawing.Size(404, 144)
        Me.grbAssesseeDeletion.TabIndex = 27
        Me.grbAssesseeDeletion.TabStop = False
        '
        'btnPwdOk
        '
        Me.btnPwdOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPwdOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPwdOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPwdOk.Location = New System.Drawing.Point(119, 102)
        Me.btnPwdOk.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnPwdOk.Name = "btnPwdOk"
        Me.btnPwdOk.Size = New System.Drawing.Size(112, 28)
        Me.btnPwdOk.TabIndex = 22
        Me.btnPwdOk.Text = "O&K"
        Me.btnPwdOk.UseVisualStyleBackColor = True
        '
        'lblNewPwd
        '
        Me.lblNewPwd.AutoSize = True
        Me.lblNewPwd.Location = New System.Drawing.Point(20, 64)
        Me.lblNewPwd.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewPwd.Name = "lblNewPwd"
        Me.lblNewPwd.Size = New System.Drawing.Size(109, 18)
        Me.lblNewPwd.TabIndex = 4
        Me.lblNewPwd.Text = "New Password"
        Me.lblNewPwd.Visible = False
        '
        'lblOldPwd
        '
        Me.lblOldPwd.AutoSize = True
        Me.lblOldPwd.Location = New System.Drawing.Point(20, 34)
        Me.lblOldPwd.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOldPwd.Name = "lblOldPwd"
        Me.lblOldPwd.Size = New System.Drawing.Size(102, 18)
        Me.lblOldPwd.TabIndex = 3
        Me.lblOldPwd.Text = "Old Password"
        '
        'txtNewPwd
        '
        Me.txtNewPwd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewPwd.Enabled = False
        Me.txtNewPwd.Location = New System.Drawing.Point(157, 64)
        Me.txtNewPwd.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtNewPwd.MaxLength = 50
        Me.txtNewPwd.Name = "txtNewPwd"
        Me.txtNewPwd.Size = New System.Drawing.Size(178, 24)
        Me.txtNewPwd.TabIndex = 2
        Me.txtNewPwd.Visible = False
        '
        'txtOldPwd
        '
        Me.txtOldPwd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOldPwd.Enabled = False
        Me.txtOldPwd.Location = New System.Drawing.Point(157, 31)
        Me.txtOldPwd.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtOldPwd.MaxLength = 50
        Me.txtOldPwd.Name = "txtOldPwd"
        Me.txtOldPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtOldPwd.Size = New System.Drawing.Size(178, 24)
        Me.txtOldPwd.TabIndex = 1
        '
        'chkSetPwd
        '
        Me.chkSetPwd.AutoSize = True
        Me.chkSetPwd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSetPwd.Location = New System.Drawing.Point(3, 0)
        Me.chkSetPwd.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkSetPwd.Name = "chkSetPwd"
        Me.chkSetPwd.Size = New System.Drawing.Size(280, 22)
        Me.chkSetPwd.TabIndex = 0
        Me.chkSetPwd.Text = "Set Assessee Deletion &Password"
        Me.chkSetPwd.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(543, 11)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 17)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "How to Work?"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(131, 43)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(313, 17)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Create / Update User and  Level's of User"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(28, 382)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 17)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Create User"
        '
        'btnDelete
        '
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(389, 78)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(112, 28)
        Me.btnDelete.TabIndex = 23
        Me.btnDelete.Text = "&Delete"
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Delete User Level")
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.Location = New System.Drawing.Point(219, 362)
        Me.btnOk.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(112, 28)
        Me.btnOk.TabIndex = 22
        Me.btnOk.Text = "&Ok"
        Me.ToolTip1.SetToolTip(Me.btnOk, "Save User Level")
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(219, 571)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(112, 28)
        Me.btnSave.TabIndex = 20
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(336, 571)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 28)
        Me.btnClose.TabIndex = 21
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnNewLevel
        '
        Me.btnNewLevel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNewLevel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewLevel.Location = New System.Drawing.Point(272, 78)
        Me.btnNewLevel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnNewLevel.Name = "btnNewLevel"
        Me.btnNewLevel.Size = New System.Drawing.Size(112, 28)
        Me.btnNewLevel.TabIndex = 19
        Me.btnNewLevel.Text = "&New Level"
        Me.ToolTip1.SetToolTip(Me.btnNewLevel, "Create New User Level")
        Me.btnNewLevel.UseVisualStyleBackColor = True
        '
        'lblAdvPaid
        '
        Me.lblAdvPaid.AutoSize = True
        Me.lblAdvPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvPaid.Location = New System.Drawing.Point(28, 81)
        Me.lblAdvPaid.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdvPaid.Name = "lblAdvPaid"
        Me.lblAdvPaid.Size = New System.Drawing.Size(86, 17)
        Me.lblAdvPaid.TabIndex = 18
        Me.lblAdvPaid.Text = "User Level"
        '
        'cboUserLevel
        '
        Me.cboUserLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUserLevel.FormattingEnabled = True
        Me.cboUserLevel.Items.AddRange(New Object() {"Admin"})
        Me.cboUserLevel.Location = New System.Drawing.Point(133, 78)
        Me.cboUserLevel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboUserLevel.Name = "cboUserLevel"
        Me.cboUserLevel.Size = New System.Drawing.Size(132, 26)
        Me.cboUserLevel.TabIndex = 17
        Me.cboUserLevel.Text = "Admin"
        '
        'sprPermission
        '
        Me.sprPermission.About = "3.0.2004.2005"
        Me.sprPermission.AccessibleDescription = "sprPermission, Sheet1, Row 0, Column 0, Add  Assessee"
        Me.sprPermission.BackColor = System.Drawing.Color.Transparent
        Me.sprPermission.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPermission.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprPermission.EditModeReplace = True
        Me.sprPermission.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPermission.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPermission.Location = New System.Drawing.Point(28, 114)
        Me.sprPermission.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.sprPermission.Name = "sprPermission"
        Me.sprPermission.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPermission.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPermission_Sheet1})
        Me.sprPermission.Size = New System.Drawing.Size(490, 242)
        Me.sprPermission.TabIndex = 16
        TipAppearance13.BackColor = System.Drawing.SystemColors.Info
        TipAppearance13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance13.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPermission.TextTipAppearance = TipAppearance13
        Me.sprPermission.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.sprPermission.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprPermission_Sheet1
        '
        Me.sprPermission_Sheet1.Reset()
        Me.sprPermission_Sheet1.SheetName = "Sheet1"
        Me.sprPermission_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'Formulas and Names can't be shown in Design mode.

        Me.sprPermission_Sheet1.ColumnCount = 2
        Me.sprPermission_Sheet1.RowCount = 8
        Me.sprPermission_Sheet1.Cells.Get(0, 0).Value = "Add  Assessee"
        Me.sprPermission_Sheet1.Cells.Get(1, 0).Value = "Update  Assessee"
        Me.sprPermission_Sheet1.Cells.Get(2, 0).Value = "Delete  Assessee"
        Me.sprPermission_Sheet1.Cells.Get(3, 0).Value = "View Report"
        Me.sprPermission_Sheet1.Cells.Get(4, 0).Value = "Hide / Unhide Assessee"
        Me.sprPermission_Sheet1.Cells.Get(5, 0).Value = "View Assessee Log"
        Me.sprPermission_Sheet1.Cells.Get(6, 0).Value = "Generate XML"
        Me.sprPermission_Sheet1.Cells.Get(7, 0).Value = "Show e-Filing Password"
        Me.sprPermission_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Module Name"
        Me.sprPermission_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Permission"
        Me.sprPermission_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPermission_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPermission_Sheet1.ColumnHeader.Rows.Get(0).Height = 19.0!
        Me.sprPermission_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        TextCellType13.MaxLength = 500
        TextCellType13.Multiline = True
        TextCellType13.WordWrap = True
        Me.sprPermission_Sheet1.Columns.Get(0).CellType = TextCellType13
        Me.sprPermission_Sheet1.Columns.Get(0).Label = "Module Name"
        Me.sprPermission_Sheet1.Columns.Get(0).Locked = True
        Me.sprPermission_Sheet1.Columns.Get(0).Width = 236.0!
        ComboBoxCellType13.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType13.Editable = True
        ComboBoxCellType13.Items = New String() {"Yes", "No"}
        Me.sprPermission_Sheet1.Columns.Get(1).CellType = ComboBoxCellType13
        Me.sprPermission_Sheet1.Columns.Get(1).Label = "Permission"
        Me.sprPermission_Sheet1.Columns.Get(1).Width = 90.0!
        Me.sprPermission_Sheet1.FrozenColumnCount = 1
        Me.sprPermission_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprPermission_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprPermission_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPermission_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPermission_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPermission_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPermission_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprPermission_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprPermission.SetViewportLeftColumn(0, 0, 1)
        Me.sprPermission.SetActiveViewport(0, 0, -1)
        '
        'FrmUserManagement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(992, 678)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "FrmUserManagement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro User Management"
        CType(Me.sprUserManagement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprUserManagement_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grbGroup.ResumeLayout(False)
        CType(Me.sprGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprGroup_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbLock.ResumeLayout(False)
        Me.grbLock.PerformLayout()
        Me.grbAssesseeDeletion.ResumeLayout(False)
        Me.grbAssesseeDeletion.PerformLayout()
        CType(Me.sprPermission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPermission_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sprUserManagement As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprUserManagement_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblAdvPaid As System.Windows.Forms.Label
    Friend WithEvents cboUserLevel As System.Windows.Forms.ComboBox
    Friend WithEvents sprPermission As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPermission_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnNewLevel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grbAssesseeDeletion As GroupBox
    Friend WithEvents lblNewPwd As Label
    Friend WithEvents lblOldPwd As Label
    Friend WithEvents txtNewPwd As TextBox
    Friend WithEvents txtOldPwd As TextBox
    Friend WithEvents chkSetPwd As CheckBox
    Friend WithEvents btnPwdOk As Button
    Friend WithEvents grbGroup As GroupBox
    Friend WithEvents sprGroup As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprGroup_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnGroupOK As Button
    Friend WithEvents grbLock As GroupBox
    Friend WithEvents lblNewPwdLock As Label
    Friend WithEvents lblOldPwdLock As Label
    Friend WithEvents txtNewPwdLock As TextBox
    Friend WithEvents txtOldPwdLock As TextBox
    Friend WithEvents chkLockPwd As CheckBox
    Friend WithEvents btnPwdLock As Button
End Class
