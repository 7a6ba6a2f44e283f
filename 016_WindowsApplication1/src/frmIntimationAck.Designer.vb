<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIntimationAck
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
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIntimationAck))
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDeleteAll = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnPreview = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnUtility = New System.Windows.Forms.Button
        Me.btnFeatures = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.grbPop3Setting = New System.Windows.Forms.GroupBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.sprEmailAccount = New FarPoint.Win.Spread.FpSpread
        Me.sprEmailAccount_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.txtPort = New System.Windows.Forms.TextBox
        Me.txtPop3Host = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.cboMailOn = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnCloseSetting = New System.Windows.Forms.Button
        Me.btnSaveSetting = New System.Windows.Forms.Button
        Me.btnRunUtility = New System.Windows.Forms.Button
        Me.cboAMPM = New System.Windows.Forms.ComboBox
        Me.mskTime = New System.Windows.Forms.MaskedTextBox
        Me.rdoAutoRun = New System.Windows.Forms.RadioButton
        Me.mskSearchDate = New System.Windows.Forms.MaskedTextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.rdoPop3Setting = New System.Windows.Forms.RadioButton
        Me.rdoOutlook = New System.Windows.Forms.RadioButton
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtIntimation = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtITRV = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtITRVReceipt = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.sprAdditionalEmail = New FarPoint.Win.Spread.FpSpread
        Me.sprAdditionalEmail_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.txtComputerName = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.grbFeatures = New System.Windows.Forms.GroupBox
        Me.btnOk = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.lblFileName = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblFilePath = New System.Windows.Forms.Label
        Me.picSearch = New System.Windows.Forms.PictureBox
        Me.sprEmailManager = New FarPoint.Win.Spread.FpSpread
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.sprEmailManager_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtMailSubject = New System.Windows.Forms.TextBox
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.cboFilter = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboAY = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.grbPop3Setting.SuspendLayout()
        CType(Me.sprEmailAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprEmailAccount_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.sprAdditionalEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAdditionalEmail_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbFeatures.SuspendLayout()
        CType(Me.picSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprEmailManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprEmailManager_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnDeleteAll)
        Me.Panel1.Controls.Add(Me.btnDelete)
        Me.Panel1.Controls.Add(Me.btnPreview)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnRefresh)
        Me.Panel1.Controls.Add(Me.btnUtility)
        Me.Panel1.Controls.Add(Me.btnFeatures)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1355, 49)
        Me.Panel1.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnClose.Location = New System.Drawing.Point(791, 6)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 33)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnDeleteAll
        '
        Me.btnDeleteAll.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDeleteAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnDeleteAll.Location = New System.Drawing.Point(680, 6)
        Me.btnDeleteAll.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDeleteAll.Name = "btnDeleteAll"
        Me.btnDeleteAll.Size = New System.Drawing.Size(104, 33)
        Me.btnDeleteAll.TabIndex = 6
        Me.btnDeleteAll.Text = "Delete &All"
        Me.ToolTip1.SetToolTip(Me.btnDeleteAll, "Delete all data from database.")
        Me.btnDeleteAll.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnDelete.Location = New System.Drawing.Point(573, 6)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(100, 33)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "&Delete Selected"
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Delete selected row from database.")
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnPreview.Location = New System.Drawing.Point(467, 6)
        Me.btnPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(100, 33)
        Me.btnPreview.TabIndex = 4
        Me.btnPreview.Text = "Pre&view"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnSave.Location = New System.Drawing.Point(360, 6)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 33)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnRefresh.Location = New System.Drawing.Point(253, 6)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(100, 33)
        Me.btnRefresh.TabIndex = 2
        Me.btnRefresh.Text = "&Refresh Register"
        Me.ToolTip1.SetToolTip(Me.btnRefresh, "Load data from database")
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnUtility
        '
        Me.btnUtility.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUtility.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUtility.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnUtility.Location = New System.Drawing.Point(112, 6)
        Me.btnUtility.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUtility.Name = "btnUtility"
        Me.btnUtility.Size = New System.Drawing.Size(135, 33)
        Me.btnUtility.TabIndex = 1
        Me.btnUtility.Text = "&Utility Setting"
        Me.ToolTip1.SetToolTip(Me.btnUtility, "settings for Outlook and Gmail.")
        Me.btnUtility.UseVisualStyleBackColor = True
        '
        'btnFeatures
        '
        Me.btnFeatures.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFeatures.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFeatures.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnFeatures.Location = New System.Drawing.Point(5, 6)
        Me.btnFeatures.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFeatures.Name = "btnFeatures"
        Me.btnFeatures.Size = New System.Drawing.Size(100, 33)
        Me.btnFeatures.TabIndex = 0
        Me.btnFeatures.Text = "&Features"
        Me.btnFeatures.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.grbFeatures)
        Me.Panel2.Controls.Add(Me.txtFileName)
        Me.Panel2.Controls.Add(Me.lblFileName)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.lblFilePath)
        Me.Panel2.Controls.Add(Me.picSearch)
        Me.Panel2.Controls.Add(Me.sprEmailManager)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.txtMailSubject)
        Me.Panel2.Controls.Add(Me.txtSearch)
        Me.Panel2.Controls.Add(Me.cboFilter)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.cboAY)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 49)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1355, 703)
        Me.Panel2.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.grbPop3Setting)
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.rdoPop3Setting)
        Me.Panel3.Controls.Add(Me.rdoOutlook)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.txtIntimation)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.txtITRV)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.txtITRVReceipt)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.sprAdditionalEmail)
        Me.Panel3.Controls.Add(Me.txtComputerName)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.TextBox7)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Location = New System.Drawing.Point(1184, 10)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(139, 33)
        Me.Panel3.TabIndex = 13
        Me.Panel3.Visible = False
        '
        'grbPop3Setting
        '
        Me.grbPop3Setting.Controls.Add(Me.Label21)
        Me.grbPop3Setting.Controls.Add(Me.sprEmailAccount)
        Me.grbPop3Setting.Controls.Add(Me.txtPort)
        Me.grbPop3Setting.Controls.Add(Me.txtPop3Host)
        Me.grbPop3Setting.Controls.Add(Me.Label24)
        Me.grbPop3Setting.Controls.Add(Me.Label23)
        Me.grbPop3Setting.Controls.Add(Me.cboMailOn)
        Me.grbPop3Setting.Controls.Add(Me.Label22)
        Me.grbPop3Setting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbPop3Setting.Location = New System.Drawing.Point(1017, 21)
        Me.grbPop3Setting.Margin = New System.Windows.Forms.Padding(4)
        Me.grbPop3Setting.Name = "grbPop3Setting"
        Me.grbPop3Setting.Padding = New System.Windows.Forms.Padding(4)
        Me.grbPop3Setting.Size = New System.Drawing.Size(93, 34)
        Me.grbPop3Setting.TabIndex = 43
        Me.grbPop3Setting.TabStop = False
        Me.grbPop3Setting.Text = "Pop3 Setting  (Gmail only)"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Maroon
        Me.Label21.Location = New System.Drawing.Point(73, 60)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(686, 20)
        Me.Label21.TabIndex = 48
        Me.Label21.Text = "Note :- Make sure Pop3 is enabled in GMail a/c and Allow less secure apps: On."
        Me.ToolTip1.SetToolTip(Me.Label21, resources.GetString("Label21.ToolTip"))
        '
        'sprEmailAccount
        '
        Me.sprEmailAccount.About = "3.0.2004.2005"
        Me.sprEmailAccount.AccessibleDescription = "sprEmailAccount, Sheet1, Row 0, Column 0, "
        Me.sprEmailAccount.BackColor = System.Drawing.Color.Transparent
        Me.sprEmailAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprEmailAccount.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprEmailAccount.EditModeReplace = True
        Me.sprEmailAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmailAccount.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprEmailAccount.Location = New System.Drawing.Point(52, 84)
        Me.sprEmailAccount.Margin = New System.Windows.Forms.Padding(4)
        Me.sprEmailAccount.Name = "sprEmailAccount"
        Me.sprEmailAccount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprEmailAccount.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprEmailAccount_Sheet1})
        Me.sprEmailAccount.Size = New System.Drawing.Size(1009, 466)
        Me.sprEmailAccount.TabIndex = 47
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprEmailAccount.TextTipAppearance = TipAppearance1
        Me.sprEmailAccount.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprEmailAccount.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprEmailAccount_Sheet1
        '
        Me.sprEmailAccount_Sheet1.Reset()
        Me.sprEmailAccount_Sheet1.SheetName = "Sheet1"
        Me.sprEmailAccount_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprEmailAccount_Sheet1.ColumnCount = 4
        Me.sprEmailAccount_Sheet1.RowCount = 6
        Me.sprEmailAccount_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Email ID (gmail only)"
        Me.sprEmailAccount_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Password"
        Me.sprEmailAccount_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Tick to Check"
        Me.sprEmailAccount_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Folder  Name (in gmail if specified)"
        Me.sprEmailAccount_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprEmailAccount_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprEmailAccount_Sheet1.ColumnHeader.Rows.Get(0).Height = 34.0!
        TextCellType1.MaxLength = 500
        TextCellType1.WordWrap = True
        Me.sprEmailAccount_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprEmailAccount_Sheet1.Columns.Get(0).Label = "Email ID (gmail only)"
        Me.sprEmailAccount_Sheet1.Columns.Get(0).Width = 296.0!
        TextCellType2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.sprEmailAccount_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprEmailAccount_Sheet1.Columns.Get(1).Label = "Password"
        Me.sprEmailAccount_Sheet1.Columns.Get(1).Width = 180.0!
        Me.sprEmailAccount_Sheet1.Columns.Get(2).CellType = CheckBoxCellType1
        Me.sprEmailAccount_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprEmailAccount_Sheet1.Columns.Get(2).Label = "Tick to Check"
        Me.sprEmailAccount_Sheet1.Columns.Get(2).Width = 93.0!
        Me.sprEmailAccount_Sheet1.Columns.Get(3).CellType = TextCellType3
        Me.sprEmailAccount_Sheet1.Columns.Get(3).Label = "Folder  Name (in gmail if specified)"
        Me.sprEmailAccount_Sheet1.Columns.Get(3).Width = 119.0!
        Me.sprEmailAccount_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprEmailAccount_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprEmailAccount_Sheet1.RowHeader.Columns.Get(0).Width = 25.0!
        Me.sprEmailAccount_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprEmailAccount_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprEmailAccount_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprEmailAccount_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprEmailAccount_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtPort
        '
        Me.txtPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPort.Location = New System.Drawing.Point(751, 23)
        Me.txtPort.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(130, 24)
        Me.txtPort.TabIndex = 46
        '
        'txtPop3Host
        '
        Me.txtPop3Host.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPop3Host.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPop3Host.Location = New System.Drawing.Point(488, 23)
        Me.txtPop3Host.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPop3Host.Name = "txtPop3Host"
        Me.txtPop3Host.Size = New System.Drawing.Size(181, 24)
        Me.txtPop3Host.TabIndex = 45
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(368, 27)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(106, 20)
        Me.Label24.TabIndex = 44
        Me.Label24.Text = "Pop3 Host(*)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(673, 27)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(70, 20)
        Me.Label23.TabIndex = 43
        Me.Label23.Text = "Port No."
        '
        'cboMailOn
        '
        Me.cboMailOn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMailOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMailOn.FormattingEnabled = True
        Me.cboMailOn.Items.AddRange(New Object() {"Gmail"})
        Me.cboMailOn.Location = New System.Drawing.Point(236, 23)
        Me.cboMailOn.Margin = New System.Windows.Forms.Padding(4)
        Me.cboMailOn.Name = "cboMailOn"
        Me.cboMailOn.Size = New System.Drawing.Size(123, 26)
        Me.cboMailOn.TabIndex = 42
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(73, 27)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(150, 20)
        Me.Label22.TabIndex = 41
        Me.Label22.Text = "Email ID on Server"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnCloseSetting)
        Me.GroupBox1.Controls.Add(Me.btnSaveSetting)
        Me.GroupBox1.Controls.Add(Me.btnRunUtility)
        Me.GroupBox1.Controls.Add(Me.cboAMPM)
        Me.GroupBox1.Controls.Add(Me.mskTime)
        Me.GroupBox1.Controls.Add(Me.rdoAutoRun)
        Me.GroupBox1.Controls.Add(Me.mskSearchDate)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 593)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(1211, 66)
        Me.GroupBox1.TabIndex = 47
        Me.GroupBox1.TabStop = False
        '
        'btnCloseSetting
        '
        Me.btnCloseSetting.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCloseSetting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseSetting.Location = New System.Drawing.Point(719, 21)
        Me.btnCloseSetting.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCloseSetting.Name = "btnCloseSetting"
        Me.btnCloseSetting.Size = New System.Drawing.Size(140, 33)
        Me.btnCloseSetting.TabIndex = 37
        Me.btnCloseSetting.Text = "Cl&ose Setting"
        Me.btnCloseSetting.UseVisualStyleBackColor = True
        '
        'btnSaveSetting
        '
        Me.btnSaveSetting.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveSetting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveSetting.Location = New System.Drawing.Point(455, 21)
        Me.btnSaveSetting.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaveSetting.Name = "btnSaveSetting"
        Me.btnSaveSetting.Size = New System.Drawing.Size(135, 33)
        Me.btnSaveSetting.TabIndex = 35
        Me.btnSaveSetting.Text = "Save Se&tting"
        Me.btnSaveSetting.UseVisualStyleBackColor = True
        '
        'btnRunUtility
        '
        Me.btnRunUtility.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRunUtility.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRunUtility.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRunUtility.Location = New System.Drawing.Point(593, 21)
        Me.btnRunUtility.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRunUtility.Name = "btnRunUtility"
        Me.btnRunUtility.Size = New System.Drawing.Size(121, 33)
        Me.btnRunUtility.TabIndex = 36
        Me.btnRunUtility.Text = "Ru&n Utility"
        Me.btnRunUtility.UseVisualStyleBackColor = True
        '
        'cboAMPM
        '
        Me.cboAMPM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAMPM.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboAMPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAMPM.FormattingEnabled = True
        Me.cboAMPM.Items.AddRange(New Object() {"AM", "PM"})
        Me.cboAMPM.Location = New System.Drawing.Point(1105, 23)
        Me.cboAMPM.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAMPM.Name = "cboAMPM"
        Me.cboAMPM.Size = New System.Drawing.Size(81, 25)
        Me.cboAMPM.TabIndex = 46
        Me.cboAMPM.Visible = False
        '
        'mskTime
        '
        Me.mskTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskTime.Location = New System.Drawing.Point(1040, 23)
        Me.mskTime.Margin = New System.Windows.Forms.Padding(4)
        Me.mskTime.Mask = "##:##"
        Me.mskTime.Name = "mskTime"
        Me.mskTime.Size = New System.Drawing.Size(61, 26)
        Me.mskTime.TabIndex = 45
        Me.ToolTip1.SetToolTip(Me.mskTime, "e.g  05:30")
        Me.mskTime.Visible = False
        '
        'rdoAutoRun
        '
        Me.rdoAutoRun.AutoSize = True
        Me.rdoAutoRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoAutoRun.Location = New System.Drawing.Point(865, 23)
        Me.rdoAutoRun.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoAutoRun.Name = "rdoAutoRun"
        Me.rdoAutoRun.Size = New System.Drawing.Size(145, 22)
        Me.rdoAutoRun.TabIndex = 44
        Me.rdoAutoRun.TabStop = True
        Me.rdoAutoRun.Text = "Auto Run Utility"
        Me.rdoAutoRun.UseVisualStyleBackColor = True
        Me.rdoAutoRun.Visible = False
        '
        'mskSearchDate
        '
        Me.mskSearchDate.BackColor = System.Drawing.SystemColors.Window
        Me.mskSearchDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskSearchDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskSearchDate.Location = New System.Drawing.Point(300, 25)
        Me.mskSearchDate.Margin = New System.Windows.Forms.Padding(4)
        Me.mskSearchDate.Mask = "##/##/####"
        Me.mskSearchDate.Name = "mskSearchDate"
        Me.mskSearchDate.Size = New System.Drawing.Size(131, 24)
        Me.mskSearchDate.TabIndex = 27
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(112, 25)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(177, 20)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "Check mails from date"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(352, 10)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(140, 18)
        Me.Label20.TabIndex = 40
        Me.Label20.Text = "Check Mail Using"
        '
        'rdoPop3Setting
        '
        Me.rdoPop3Setting.AutoSize = True
        Me.rdoPop3Setting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoPop3Setting.Location = New System.Drawing.Point(672, 11)
        Me.rdoPop3Setting.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoPop3Setting.Name = "rdoPop3Setting"
        Me.rdoPop3Setting.Size = New System.Drawing.Size(73, 22)
        Me.rdoPop3Setting.TabIndex = 41
        Me.rdoPop3Setting.TabStop = True
        Me.rdoPop3Setting.Text = "Gmail"
        Me.rdoPop3Setting.UseVisualStyleBackColor = True
        '
        'rdoOutlook
        '
        Me.rdoOutlook.AutoSize = True
        Me.rdoOutlook.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoOutlook.Location = New System.Drawing.Point(547, 10)
        Me.rdoOutlook.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoOutlook.Name = "rdoOutlook"
        Me.rdoOutlook.Size = New System.Drawing.Size(89, 22)
        Me.rdoOutlook.TabIndex = 42
        Me.rdoOutlook.TabStop = True
        Me.rdoOutlook.Text = "Outlook"
        Me.rdoOutlook.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(104, 64)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 17)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Mail type"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(547, 64)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(330, 17)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Will Check mail item whose subject start with"
        '
        'txtIntimation
        '
        Me.txtIntimation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIntimation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntimation.Location = New System.Drawing.Point(551, 89)
        Me.txtIntimation.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIntimation.Name = "txtIntimation"
        Me.txtIntimation.Size = New System.Drawing.Size(669, 24)
        Me.txtIntimation.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(63, 91)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(139, 20)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "1. CPC Intimation"
        '
        'txtITRV
        '
        Me.txtITRV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRV.Location = New System.Drawing.Point(551, 121)
        Me.txtITRV.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRV.Name = "txtITRV"
        Me.txtITRV.Size = New System.Drawing.Size(669, 24)
        Me.txtITRV.TabIndex = 10
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(63, 123)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(292, 20)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "2. ITR-V (e-Return Acknowledgement)"
        '
        'txtITRVReceipt
        '
        Me.txtITRVReceipt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRVReceipt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRVReceipt.Location = New System.Drawing.Point(551, 150)
        Me.txtITRVReceipt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRVReceipt.Name = "txtITRVReceipt"
        Me.txtITRVReceipt.Size = New System.Drawing.Size(669, 24)
        Me.txtITRVReceipt.TabIndex = 12
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(63, 153)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(208, 20)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "3. CPC E-Receipt of ITR-V"
        '
        'sprAdditionalEmail
        '
        Me.sprAdditionalEmail.About = "3.0.2004.2005"
        Me.sprAdditionalEmail.AccessibleDescription = "sprAdditionalEmail, Sheet1, Row 0, Column 0, "
        Me.sprAdditionalEmail.BackColor = System.Drawing.Color.Transparent
        Me.sprAdditionalEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAdditionalEmail.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprAdditionalEmail.EditModeReplace = True
        Me.sprAdditionalEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdditionalEmail.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAdditionalEmail.Location = New System.Drawing.Point(551, 246)
        Me.sprAdditionalEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAdditionalEmail.Name = "sprAdditionalEmail"
        Me.sprAdditionalEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAdditionalEmail.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAdditionalEmail_Sheet1})
        Me.sprAdditionalEmail.Size = New System.Drawing.Size(669, 150)
        Me.sprAdditionalEmail.TabIndex = 14
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAdditionalEmail.TextTipAppearance = TipAppearance2
        Me.sprAdditionalEmail.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAdditionalEmail.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprAdditionalEmail_Sheet1
        '
        Me.sprAdditionalEmail_Sheet1.Reset()
        Me.sprAdditionalEmail_Sheet1.SheetName = "Sheet1"
        Me.sprAdditionalEmail_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAdditionalEmail_Sheet1.ColumnCount = 1
        Me.sprAdditionalEmail_Sheet1.RowCount = 6
        Me.sprAdditionalEmail_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Additional Email ID for Outlook"
        Me.sprAdditionalEmail_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAdditionalEmail_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        TextCellType4.MaxLength = 500
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprAdditionalEmail_Sheet1.Columns.Get(0).CellType = TextCellType4
        Me.sprAdditionalEmail_Sheet1.Columns.Get(0).Label = "Additional Email ID for Outlook"
        Me.sprAdditionalEmail_Sheet1.Columns.Get(0).Width = 453.0!
        Me.sprAdditionalEmail_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAdditionalEmail_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprAdditionalEmail_Sheet1.RowHeader.Columns.Get(0).Width = 25.0!
        Me.sprAdditionalEmail_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAdditionalEmail_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAdditionalEmail_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAdditionalEmail_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAdditionalEmail_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtComputerName
        '
        Me.txtComputerName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComputerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComputerName.Location = New System.Drawing.Point(551, 182)
        Me.txtComputerName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtComputerName.Name = "txtComputerName"
        Me.txtComputerName.Size = New System.Drawing.Size(278, 24)
        Me.txtComputerName.TabIndex = 16
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(63, 185)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(387, 20)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "4. Computer Name (for LAN Version to Run Utility)"
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(551, 214)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(669, 24)
        Me.TextBox7.TabIndex = 18
        Me.TextBox7.Text = "intimations@cpc.gov.in and donotreply@incometaxindiaefiling.gov.in"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(63, 217)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(241, 20)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "5. Check All mail received from"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(63, 247)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(435, 59)
        Me.Label19.TabIndex = 19
        Me.Label19.Text = "6. Additional e-Mail Address for Outlook to Include             (Other than in 5)"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(104, 434)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(1001, 17)
        Me.Label29.TabIndex = 39
        Me.Label29.Text = "All mail received from intimations@cpc.gov.in &&  donotreply@incometaxindiaefilin" & _
            "g.gov.in will  be captured on the basis of above subject."
        '
        'grbFeatures
        '
        Me.grbFeatures.Controls.Add(Me.btnOk)
        Me.grbFeatures.Controls.Add(Me.Label10)
        Me.grbFeatures.Controls.Add(Me.Label9)
        Me.grbFeatures.Controls.Add(Me.Label8)
        Me.grbFeatures.Controls.Add(Me.Label7)
        Me.grbFeatures.Controls.Add(Me.Label6)
        Me.grbFeatures.Controls.Add(Me.Label1)
        Me.grbFeatures.Location = New System.Drawing.Point(869, 5)
        Me.grbFeatures.Margin = New System.Windows.Forms.Padding(4)
        Me.grbFeatures.Name = "grbFeatures"
        Me.grbFeatures.Padding = New System.Windows.Forms.Padding(4)
        Me.grbFeatures.Size = New System.Drawing.Size(109, 24)
        Me.grbFeatures.TabIndex = 11
        Me.grbFeatures.TabStop = False
        Me.grbFeatures.Visible = False
        '
        'btnOk
        '
        Me.btnOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOk.Location = New System.Drawing.Point(411, 213)
        Me.btnOk.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(100, 28)
        Me.btnOk.TabIndex = 10
        Me.btnOk.Text = "&OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 183)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(583, 18)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "5. Intimation will be store in [Your Database Folder]\Document Manager\Intimation " & _
            "folder"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 156)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(684, 18)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "4. e-Return Acknowledgement will be store in [Your Database Folder Path]\e-Return " & _
            "Ack\AY-....... Folder"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 129)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(571, 18)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "3. It will also open the Acknowledgement and Intimation directly without any Pass" & _
            "word."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 102)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(794, 18)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "2. If during checking mail if Outolook will popup msg to Allow access to external " & _
            "program then allow it for at least 10 Min."
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 57)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(881, 46)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = " 1. It will auto download the  Intimation and e-Return Acknowledgement from outloo" & _
            "k / pop3Server mail item and save in       respective Assessee on the basis" & _
            " of PAN"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Features"
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(157, 670)
        Me.txtFileName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.ReadOnly = True
        Me.txtFileName.Size = New System.Drawing.Size(912, 22)
        Me.txtFileName.TabIndex = 313
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileName.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblFileName.Location = New System.Drawing.Point(52, 670)
        Me.lblFileName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(84, 18)
        Me.lblFileName.TabIndex = 312
        Me.lblFileName.Text = "File Name"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(540, 14)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(102, 17)
        Me.Label25.TabIndex = 311
        Me.Label25.Text = "File Saved in"
        '
        'lblFilePath
        '
        Me.lblFilePath.AutoSize = True
        Me.lblFilePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilePath.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblFilePath.Location = New System.Drawing.Point(655, 11)
        Me.lblFilePath.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFilePath.Name = "lblFilePath"
        Me.lblFilePath.Size = New System.Drawing.Size(66, 18)
        Me.lblFilePath.TabIndex = 310
        Me.lblFilePath.Text = "Label25"
        Me.ToolTip1.SetToolTip(Me.lblFilePath, "Click to Open folder")
        '
        'picSearch
        '
        Me.picSearch.BackgroundImage = My.Resources.Resources.Search
        Me.picSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSearch.Location = New System.Drawing.Point(476, 7)
        Me.picSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.picSearch.Name = "picSearch"
        Me.picSearch.Size = New System.Drawing.Size(43, 26)
        Me.picSearch.TabIndex = 309
        Me.picSearch.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSearch, "Click here to search text.")
        '
        'sprEmailManager
        '
        Me.sprEmailManager.About = "3.0.2004.2005"
        Me.sprEmailManager.AccessibleDescription = "sprEmailManager, Sheet1, Row 0, Column 0, "
        Me.sprEmailManager.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprEmailManager.BackColor = System.Drawing.Color.Transparent
        Me.sprEmailManager.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprEmailManager.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprEmailManager.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprEmailManager.EditModeReplace = True
        Me.sprEmailManager.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmailManager.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprEmailManager.Location = New System.Drawing.Point(27, 71)
        Me.sprEmailManager.Margin = New System.Windows.Forms.Padding(4)
        Me.sprEmailManager.Name = "sprEmailManager"
        Me.sprEmailManager.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprEmailManager.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprEmailManager_Sheet1})
        Me.sprEmailManager.Size = New System.Drawing.Size(1323, 590)
        Me.sprEmailManager.TabIndex = 4
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprEmailManager.TextTipAppearance = TipAppearance3
        Me.sprEmailManager.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Fixed
        Me.sprEmailManager.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprEmailManager.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(156, 52)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(155, 24)
        Me.ToolStripMenuItem1.Text = "Add Row"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(155, 24)
        Me.ToolStripMenuItem2.Text = "Delete Row"
        '
        'sprEmailManager_Sheet1
        '
        Me.sprEmailManager_Sheet1.Reset()
        Me.sprEmailManager_Sheet1.SheetName = "Sheet1"
        Me.sprEmailManager_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprEmailManager_Sheet1.ColumnCount = 13
        Me.sprEmailManager_Sheet1.RowCount = 22
        Me.sprEmailManager_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "ID"
        Me.sprEmailManager_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "AssesseeNo"
        Me.sprEmailManager_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Receipt Date"
        Me.sprEmailManager_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "PAN"
        Me.sprEmailManager_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Assessee Name"
        Me.sprEmailManager_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Type"
        Me.sprEmailManager_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "AY"
        Me.sprEmailManager_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Mail Subject"
        Me.sprEmailManager_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Details"
        Me.sprEmailManager_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Return Date"
        Me.sprEmailManager_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Ack. No."
        Me.sprEmailManager_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Remark (if any)"
        Me.sprEmailManager_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Rectification Filed On"
        Me.sprEmailManager_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprEmailManager_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprEmailManager_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        Me.sprEmailManager_Sheet1.Columns.Get(0).CellType = TextCellType5
        Me.sprEmailManager_Sheet1.Columns.Get(0).Label = "ID"
        Me.sprEmailManager_Sheet1.Columns.Get(0).Visible = False
        Me.sprEmailManager_Sheet1.Columns.Get(0).Width = 55.0!
        TextCellType6.MaxLength = 500
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprEmailManager_Sheet1.Columns.Get(1).CellType = TextCellType6
        Me.sprEmailManager_Sheet1.Columns.Get(1).Label = "AssesseeNo"
        Me.sprEmailManager_Sheet1.Columns.Get(1).Visible = False
        Me.sprEmailManager_Sheet1.Columns.Get(1).Width = 69.0!
        Me.sprEmailManager_Sheet1.Columns.Get(2).AllowAutoFilter = True
        Me.sprEmailManager_Sheet1.Columns.Get(2).AllowAutoSort = True
        DateTimeCellType1.Calendar = CType(resources.GetObject("DateTimeCellType3.Calendar"), System.Globalization.Calendar)
        DateTimeCellType1.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2015, 12, 24, 12, 59, 23, 0)
        DateTimeCellType1.DateSeparator = "-"
        DateTimeCellType1.TimeDefault = New Date(2015, 12, 24, 12, 59, 23, 0)
        DateTimeCellType1.UserDefinedFormat = "dd-MM-yyyy"
        Me.sprEmailManager_Sheet1.Columns.Get(2).CellType = DateTimeCellType1
        Me.sprEmailManager_Sheet1.Columns.Get(2).Label = "Receipt Date"
        Me.sprEmailManager_Sheet1.Columns.Get(2).Width = 88.0!
        Me.sprEmailManager_Sheet1.Columns.Get(3).AllowAutoFilter = True
        TextCellType7.MaxLength = 10
        Me.sprEmailManager_Sheet1.Columns.Get(3).CellType = TextCellType7
        Me.sprEmailManager_Sheet1.Columns.Get(3).Label = "PAN"
        Me.sprEmailManager_Sheet1.Columns.Get(3).Width = 93.0!
        Me.sprEmailManager_Sheet1.Columns.Get(4).AllowAutoFilter = True
        Me.sprEmailManager_Sheet1.Columns.Get(4).AllowAutoSort = True
        TextCellType8.MaxLength = 500
        TextCellType8.WordWrap = True
        Me.sprEmailManager_Sheet1.Columns.Get(4).CellType = TextCellType8
        Me.sprEmailManager_Sheet1.Columns.Get(4).Label = "Assessee Name"
        Me.sprEmailManager_Sheet1.Columns.Get(4).Width = 196.0!
        Me.sprEmailManager_Sheet1.Columns.Get(5).AllowAutoFilter = True
        Me.sprEmailManager_Sheet1.Columns.Get(5).AllowAutoSort = True
        TextCellType9.MaxLength = 1000
        TextCellType9.Multiline = True
        TextCellType9.WordWrap = True
        Me.sprEmailManager_Sheet1.Columns.Get(5).CellType = TextCellType9
        Me.sprEmailManager_Sheet1.Columns.Get(5).Label = "Type"
        Me.sprEmailManager_Sheet1.Columns.Get(5).Width = 113.0!
        Me.sprEmailManager_Sheet1.Columns.Get(6).AllowAutoFilter = True
        Me.sprEmailManager_Sheet1.Columns.Get(6).AllowAutoSort = True
        TextCellType10.MaxLength = 500
        TextCellType10.Multiline = True
        TextCellType10.WordWrap = True
        Me.sprEmailManager_Sheet1.Columns.Get(6).CellType = TextCellType10
        Me.sprEmailManager_Sheet1.Columns.Get(6).Label = "AY"
        Me.sprEmailManager_Sheet1.Columns.Get(6).Width = 65.0!
        TextCellType11.MaxLength = 500
        Me.sprEmailManager_Sheet1.Columns.Get(7).CellType = TextCellType11
        Me.sprEmailManager_Sheet1.Columns.Get(7).Label = "Mail Subject"
        Me.sprEmailManager_Sheet1.Columns.Get(7).Width = 82.0!
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "Open"
        Me.sprEmailManager_Sheet1.Columns.Get(8).CellType = ButtonCellType1
        Me.sprEmailManager_Sheet1.Columns.Get(8).Label = "Details"
        Me.sprEmailManager_Sheet1.Columns.Get(8).Width = 75.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "##/##/####"
        Me.sprEmailManager_Sheet1.Columns.Get(9).CellType = MaskCellType1
        Me.sprEmailManager_Sheet1.Columns.Get(9).Label = "Return Date"
        Me.sprEmailManager_Sheet1.Columns.Get(9).Width = 77.0!
        TextCellType12.MaxLength = 500
        TextCellType12.Multiline = True
        TextCellType12.WordWrap = True
        Me.sprEmailManager_Sheet1.Columns.Get(10).CellType = TextCellType12
        Me.sprEmailManager_Sheet1.Columns.Get(10).Label = "Ack. No."
        Me.sprEmailManager_Sheet1.Columns.Get(10).Width = 111.0!
        TextCellType13.MaxLength = 500
        TextCellType13.Multiline = True
        TextCellType13.WordWrap = True
        Me.sprEmailManager_Sheet1.Columns.Get(11).CellType = TextCellType13
        Me.sprEmailManager_Sheet1.Columns.Get(11).Label = "Remark (if any)"
        Me.sprEmailManager_Sheet1.Columns.Get(11).Width = 234.0!
        DateTimeCellType2.Calendar = CType(resources.GetObject("DateTimeCellType4.Calendar"), System.Globalization.Calendar)
        DateTimeCellType2.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2015, 1, 22, 16, 59, 34, 0)
        DateTimeCellType2.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType2.TimeDefault = New Date(2015, 1, 22, 16, 59, 34, 0)
        DateTimeCellType2.UserDefinedFormat = "dd/MM/yyyy"
        Me.sprEmailManager_Sheet1.Columns.Get(12).CellType = DateTimeCellType2
        Me.sprEmailManager_Sheet1.Columns.Get(12).Label = "Rectification Filed On"
        Me.sprEmailManager_Sheet1.Columns.Get(12).Width = 90.0!
        Me.sprEmailManager_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprEmailManager_Sheet1.PrintInfo.Footer = ""
        Me.sprEmailManager_Sheet1.PrintInfo.Header = ""
        Me.sprEmailManager_Sheet1.PrintInfo.JobName = ""
        Me.sprEmailManager_Sheet1.PrintInfo.Printer = ""
        Me.sprEmailManager_Sheet1.PrintInfo.UseSmartPrint = True
        Me.sprEmailManager_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprEmailManager_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprEmailManager_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprEmailManager_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprEmailManager_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprEmailManager_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(23, 46)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 20)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Mail Subject"
        '
        'txtMailSubject
        '
        Me.txtMailSubject.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMailSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMailSubject.Location = New System.Drawing.Point(139, 39)
        Me.txtMailSubject.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMailSubject.MaxLength = 500
        Me.txtMailSubject.Name = "txtMailSubject"
        Me.txtMailSubject.Size = New System.Drawing.Size(759, 26)
        Me.txtMailSubject.TabIndex = 3
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(139, 10)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch.MaxLength = 100
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(174, 26)
        Me.txtSearch.TabIndex = 1
        '
        'cboFilter
        '
        Me.cboFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilter.FormattingEnabled = True
        Me.cboFilter.Items.AddRange(New Object() {"Name", "PAN", "Mail Subject"})
        Me.cboFilter.Location = New System.Drawing.Point(352, 9)
        Me.cboFilter.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(119, 24)
        Me.cboFilter.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(320, 12)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "by"
        '
        'cboAY
        '
        Me.cboAY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAY.FormattingEnabled = True
        Me.cboAY.Location = New System.Drawing.Point(951, 39)
        Me.cboAY.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAY.Name = "cboAY"
        Me.cboAY.Size = New System.Drawing.Size(119, 24)
        Me.cboAY.TabIndex = 0
        Me.cboAY.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(908, 42)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "A.Y."
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(25, 11)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Search"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'frmIntimationAck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1355, 752)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmIntimationAck"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT - Intimation & Acknowledgement"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.grbPop3Setting.ResumeLayout(False)
        Me.grbPop3Setting.PerformLayout()
        CType(Me.sprEmailAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprEmailAccount_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.sprAdditionalEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAdditionalEmail_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbFeatures.ResumeLayout(False)
        Me.grbFeatures.PerformLayout()
        CType(Me.picSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprEmailManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprEmailManager_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents sprEmailManager As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprEmailManager_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnUtility As System.Windows.Forms.Button
    Friend WithEvents btnFeatures As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDeleteAll As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboFilter As System.Windows.Forms.ComboBox
    Friend WithEvents cboAY As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMailSubject As System.Windows.Forms.TextBox
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grbFeatures As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtComputerName As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtITRVReceipt As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtITRV As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtIntimation As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents mskSearchDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btnCloseSetting As System.Windows.Forms.Button
    Friend WithEvents btnRunUtility As System.Windows.Forms.Button
    Friend WithEvents btnSaveSetting As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents sprAdditionalEmail As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAdditionalEmail_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents picSearch As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents rdoOutlook As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPop3Setting As System.Windows.Forms.RadioButton
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents grbPop3Setting As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents txtPop3Host As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cboMailOn As System.Windows.Forms.ComboBox
    Friend WithEvents sprEmailAccount As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprEmailAccount_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents rdoAutoRun As System.Windows.Forms.RadioButton
    Friend WithEvents cboAMPM As System.Windows.Forms.ComboBox
    Friend WithEvents mskTime As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblFilePath As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
End Class
