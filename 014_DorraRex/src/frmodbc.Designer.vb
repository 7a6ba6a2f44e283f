Partial Class frmodbc
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmodbc))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Me.btnShowCompany = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.grbTreeViewPL = New System.Windows.Forms.GroupBox
        Me.tvPL = New System.Windows.Forms.TreeView
        Me.grbCompany = New System.Windows.Forms.GroupBox
        Me.btnCancle = New System.Windows.Forms.Button
        Me.btnImport = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.sprCompanyList = New FarPoint.Win.Spread.FpSpread
        Me.sprCompanyList_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.lblMessage = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnProfitLoss = New System.Windows.Forms.Button
        Me.btnBalanceSheet = New System.Windows.Forms.Button
        Me.btnCollapse = New System.Windows.Forms.Button
        Me.btnExpand = New System.Windows.Forms.Button
        Me.grbTreeView = New System.Windows.Forms.GroupBox
        Me.tvBalanceSheet = New System.Windows.Forms.TreeView
        Me.sprTB = New FarPoint.Win.Spread.FpSpread
        Me.sprTB_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.txtDifDebCre = New System.Windows.Forms.TextBox
        Me.txtTotCredit = New System.Windows.Forms.TextBox
        Me.txtTotDebit = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.grbTreeViewPL.SuspendLayout()
        Me.grbCompany.SuspendLayout()
        CType(Me.sprCompanyList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCompanyList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbTreeView.SuspendLayout()
        CType(Me.sprTB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTB_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnShowCompany
        '
        Me.btnShowCompany.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnShowCompany.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowCompany.Location = New System.Drawing.Point(81, 9)
        Me.btnShowCompany.Name = "btnShowCompany"
        Me.btnShowCompany.Size = New System.Drawing.Size(150, 27)
        Me.btnShowCompany.TabIndex = 0
        Me.btnShowCompany.Text = "Import from &Tally"
        Me.ToolTip1.SetToolTip(Me.btnShowCompany, "Import Ledger from Tally")
        Me.btnShowCompany.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.grbTreeViewPL)
        Me.Panel1.Controls.Add(Me.grbCompany)
        Me.Panel1.Controls.Add(Me.lblMessage)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnProfitLoss)
        Me.Panel1.Controls.Add(Me.btnBalanceSheet)
        Me.Panel1.Controls.Add(Me.btnCollapse)
        Me.Panel1.Controls.Add(Me.btnExpand)
        Me.Panel1.Controls.Add(Me.grbTreeView)
        Me.Panel1.Controls.Add(Me.sprTB)
        Me.Panel1.Controls.Add(Me.btnShowCompany)
        Me.Panel1.Controls.Add(Me.txtDifDebCre)
        Me.Panel1.Controls.Add(Me.txtTotCredit)
        Me.Panel1.Controls.Add(Me.txtTotDebit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1018, 741)
        Me.Panel1.TabIndex = 1
        '
        'grbTreeViewPL
        '
        Me.grbTreeViewPL.Controls.Add(Me.tvPL)
        Me.grbTreeViewPL.Location = New System.Drawing.Point(884, 666)
        Me.grbTreeViewPL.Name = "grbTreeViewPL"
        Me.grbTreeViewPL.Size = New System.Drawing.Size(67, 60)
        Me.grbTreeViewPL.TabIndex = 205
        Me.grbTreeViewPL.TabStop = False
        Me.grbTreeViewPL.Visible = False
        '
        'tvPL
        '
        Me.tvPL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvPL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvPL.FullRowSelect = True
        Me.tvPL.HideSelection = False
        Me.tvPL.HotTracking = True
        Me.tvPL.LineColor = System.Drawing.Color.Maroon
        Me.tvPL.Location = New System.Drawing.Point(3, 16)
        Me.tvPL.Name = "tvPL"
        Me.tvPL.ShowNodeToolTips = True
        Me.tvPL.Size = New System.Drawing.Size(61, 41)
        Me.tvPL.TabIndex = 0
        '
        'grbCompany
        '
        Me.grbCompany.Controls.Add(Me.btnCancle)
        Me.grbCompany.Controls.Add(Me.btnImport)
        Me.grbCompany.Controls.Add(Me.Label1)
        Me.grbCompany.Controls.Add(Me.sprCompanyList)
        Me.grbCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCompany.Location = New System.Drawing.Point(903, 15)
        Me.grbCompany.Name = "grbCompany"
        Me.grbCompany.Size = New System.Drawing.Size(86, 24)
        Me.grbCompany.TabIndex = 200
        Me.grbCompany.TabStop = False
        Me.grbCompany.Text = "List of Companies open in 'Tally'"
        Me.grbCompany.Visible = False
        '
        'btnCancle
        '
        Me.btnCancle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancle.Location = New System.Drawing.Point(463, 214)
        Me.btnCancle.Name = "btnCancle"
        Me.btnCancle.Size = New System.Drawing.Size(112, 27)
        Me.btnCancle.TabIndex = 285
        Me.btnCancle.Text = "&Close"
        Me.btnCancle.UseVisualStyleBackColor = True
        '
        'btnImport
        '
        Me.btnImport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImport.Location = New System.Drawing.Point(343, 214)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(112, 27)
        Me.btnImport.TabIndex = 284
        Me.btnImport.Text = "&Import"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(8, 174)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(794, 37)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "The list of companies, which are kept open in 'Tally' S/w is shown above. Select t" & _
            "he applicable company to import from list and click on Import button."
        '
        'sprCompanyList
        '
        Me.sprCompanyList.About = "3.0.2004.2005"
        Me.sprCompanyList.AccessibleDescription = "sprCompanyList, Sheet1"
        Me.sprCompanyList.BackColor = System.Drawing.Color.Transparent
        Me.sprCompanyList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprCompanyList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprCompanyList.Location = New System.Drawing.Point(4, 20)
        Me.sprCompanyList.Name = "sprCompanyList"
        Me.sprCompanyList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprCompanyList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCompanyList_Sheet1})
        Me.sprCompanyList.Size = New System.Drawing.Size(818, 136)
        Me.sprCompanyList.TabIndex = 14
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprCompanyList.TextTipAppearance = TipAppearance1
        Me.sprCompanyList.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprCompanyList.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprCompanyList_Sheet1
        '
        Me.sprCompanyList_Sheet1.Reset()
        Me.sprCompanyList_Sheet1.SheetName = "Sheet1"
        Me.sprCompanyList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCompanyList_Sheet1.ColumnCount = 5
        Me.sprCompanyList_Sheet1.RowCount = 0
        Me.sprCompanyList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Company Name"
        Me.sprCompanyList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Period From"
        Me.sprCompanyList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Period To"
        Me.sprCompanyList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "DataBase Name"
        Me.sprCompanyList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Port No"
        Me.sprCompanyList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCompanyList_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprCompanyList_Sheet1.Columns.Get(0).Label = "Company Name"
        Me.sprCompanyList_Sheet1.Columns.Get(0).Width = 349.0!
        Me.sprCompanyList_Sheet1.Columns.Get(1).Label = "Period From"
        Me.sprCompanyList_Sheet1.Columns.Get(1).Width = 125.0!
        Me.sprCompanyList_Sheet1.Columns.Get(2).Label = "Period To"
        Me.sprCompanyList_Sheet1.Columns.Get(2).Width = 128.0!
        Me.sprCompanyList_Sheet1.Columns.Get(3).Label = "DataBase Name"
        Me.sprCompanyList_Sheet1.Columns.Get(3).Visible = False
        Me.sprCompanyList_Sheet1.Columns.Get(3).Width = 82.0!
        Me.sprCompanyList_Sheet1.Columns.Get(4).Label = "Port No"
        Me.sprCompanyList_Sheet1.Columns.Get(4).Visible = False
        Me.sprCompanyList_Sheet1.Columns.Get(4).Width = 106.0!
        Me.sprCompanyList_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprCompanyList_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        CType(Me.sprCompanyList_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprCompanyList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCompanyList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprCompanyList_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.sprCompanyList_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprCompanyList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCompanyList_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprCompanyList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprCompanyList.SetActiveViewport(0, 1, 0)
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Firebrick
        Me.lblMessage.Location = New System.Drawing.Point(711, 15)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(65, 15)
        Me.lblMessage.TabIndex = 204
        Me.lblMessage.Text = "Message"
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(610, 9)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(84, 27)
        Me.btnSave.TabIndex = 203
        Me.btnSave.Text = "&Save"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save Ledger")
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnProfitLoss
        '
        Me.btnProfitLoss.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnProfitLoss.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProfitLoss.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProfitLoss.Location = New System.Drawing.Point(415, 9)
        Me.btnProfitLoss.Name = "btnProfitLoss"
        Me.btnProfitLoss.Size = New System.Drawing.Size(192, 27)
        Me.btnProfitLoss.TabIndex = 202
        Me.btnProfitLoss.Text = "Convert to Profit && Loss A/c"
        Me.ToolTip1.SetToolTip(Me.btnProfitLoss, "Convert Trial Balance to Profit & Loss A/c")
        Me.btnProfitLoss.UseVisualStyleBackColor = True
        '
        'btnBalanceSheet
        '
        Me.btnBalanceSheet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBalanceSheet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBalanceSheet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBalanceSheet.Location = New System.Drawing.Point(234, 9)
        Me.btnBalanceSheet.Name = "btnBalanceSheet"
        Me.btnBalanceSheet.Size = New System.Drawing.Size(178, 27)
        Me.btnBalanceSheet.TabIndex = 201
        Me.btnBalanceSheet.Text = "Convert to Balance Sheet"
        Me.ToolTip1.SetToolTip(Me.btnBalanceSheet, "Convert Trial Balance to Balance Sheet")
        Me.btnBalanceSheet.UseVisualStyleBackColor = True
        '
        'btnCollapse
        '
        Me.btnCollapse.BackgroundImage = CType(resources.GetObject("btnCollapse.BackgroundImage"), System.Drawing.Image)
        Me.btnCollapse.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCollapse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCollapse.Location = New System.Drawing.Point(53, 15)
        Me.btnCollapse.Name = "btnCollapse"
        Me.btnCollapse.Size = New System.Drawing.Size(23, 21)
        Me.btnCollapse.TabIndex = 199
        Me.ToolTip1.SetToolTip(Me.btnCollapse, "Collapse all the Particulars")
        Me.btnCollapse.UseVisualStyleBackColor = True
        '
        'btnExpand
        '
        Me.btnExpand.BackgroundImage = CType(resources.GetObject("btnExpand.BackgroundImage"), System.Drawing.Image)
        Me.btnExpand.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExpand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExpand.Location = New System.Drawing.Point(29, 15)
        Me.btnExpand.Name = "btnExpand"
        Me.btnExpand.Size = New System.Drawing.Size(23, 21)
        Me.btnExpand.TabIndex = 198
        Me.ToolTip1.SetToolTip(Me.btnExpand, "Expand all the Particulats")
        Me.btnExpand.UseVisualStyleBackColor = True
        '
        'grbTreeView
        '
        Me.grbTreeView.Controls.Add(Me.tvBalanceSheet)
        Me.grbTreeView.Location = New System.Drawing.Point(788, 669)
        Me.grbTreeView.Name = "grbTreeView"
        Me.grbTreeView.Size = New System.Drawing.Size(67, 60)
        Me.grbTreeView.TabIndex = 15
        Me.grbTreeView.TabStop = False
        Me.grbTreeView.Visible = False
        '
        'tvBalanceSheet
        '
        Me.tvBalanceSheet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvBalanceSheet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvBalanceSheet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvBalanceSheet.FullRowSelect = True
        Me.tvBalanceSheet.HideSelection = False
        Me.tvBalanceSheet.HotTracking = True
        Me.tvBalanceSheet.LineColor = System.Drawing.Color.Maroon
        Me.tvBalanceSheet.Location = New System.Drawing.Point(3, 16)
        Me.tvBalanceSheet.Name = "tvBalanceSheet"
        Me.tvBalanceSheet.ShowNodeToolTips = True
        Me.tvBalanceSheet.Size = New System.Drawing.Size(61, 41)
        Me.tvBalanceSheet.TabIndex = 0
        '
        'sprTB
        '
        Me.sprTB.About = "3.0.2004.2005"
        Me.sprTB.AccessibleDescription = "sprTB, Sheet1, Row 0, Column 0, "
        Me.sprTB.BackColor = System.Drawing.Color.Transparent
        Me.sprTB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTB.EditModeReplace = True
        Me.sprTB.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTB.Location = New System.Drawing.Point(29, 38)
        Me.sprTB.Name = "sprTB"
        Me.sprTB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTB_Sheet1})
        Me.sprTB.Size = New System.Drawing.Size(868, 587)
        Me.sprTB.TabIndex = 1
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTB.TextTipAppearance = TipAppearance2
        Me.sprTB.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTB.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprTB_Sheet1
        '
        Me.sprTB_Sheet1.Reset()
        Me.sprTB_Sheet1.SheetName = "Sheet1"
        Me.sprTB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTB_Sheet1.ColumnCount = 7
        Me.sprTB_Sheet1.ColumnHeader.RowCount = 4
        Me.sprTB_Sheet1.RowCount = 2
        Me.sprTB_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTB_Sheet1.Cells.Get(0, 5).Value = ""
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 4
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 4
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "P/C"
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 4
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Particulars"
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(0, 3).ColumnSpan = 2
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Credit"
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(0, 5).RowSpan = 3
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Link Particulars to Balance Sheet"
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(0, 6).RowSpan = 3
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Link Particulars to Profit & Loss A/c"
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(1, 3).ColumnSpan = 2
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(1, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(2, 3).ColumnSpan = 2
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(2, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(2, 3).Value = "Closing Balance"
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(3, 3).Value = "Debit"
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(3, 4).Value = "Credit"
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(3, 5).Value = "  "
        Me.sprTB_Sheet1.ColumnHeader.Cells.Get(3, 6).Value = "  "
        Me.sprTB_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTB_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTB_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTB_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTB_Sheet1.Columns.Get(0).Locked = True
        Me.sprTB_Sheet1.Columns.Get(0).Width = 30.0!
        Me.sprTB_Sheet1.Columns.Get(1).Visible = False
        Me.sprTB_Sheet1.Columns.Get(1).Width = 45.0!
        Me.sprTB_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprTB_Sheet1.Columns.Get(2).Width = 288.0!
        NumberCellType3.DecimalPlaces = 2
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        NumberCellType3.ShowSeparator = True
        Me.sprTB_Sheet1.Columns.Get(3).CellType = NumberCellType3
        Me.sprTB_Sheet1.Columns.Get(3).Label = "Debit"
        Me.sprTB_Sheet1.Columns.Get(3).Width = 155.0!
        NumberCellType4.DecimalPlaces = 2
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.ShowSeparator = True
        Me.sprTB_Sheet1.Columns.Get(4).CellType = NumberCellType4
        Me.sprTB_Sheet1.Columns.Get(4).Label = "Credit"
        Me.sprTB_Sheet1.Columns.Get(4).Width = 159.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Editable = True
        Me.sprTB_Sheet1.Columns.Get(5).CellType = ComboBoxCellType1
        Me.sprTB_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTB_Sheet1.Columns.Get(5).Label = "  "
        Me.sprTB_Sheet1.Columns.Get(5).Width = 113.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Editable = True
        Me.sprTB_Sheet1.Columns.Get(6).CellType = ComboBoxCellType2
        Me.sprTB_Sheet1.Columns.Get(6).Label = "  "
        Me.sprTB_Sheet1.Columns.Get(6).Width = 99.0!
        Me.sprTB_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprTB_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprTB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTB_Sheet1.RowHeader.Visible = False
        Me.sprTB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTB_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtDifDebCre
        '
        Me.txtDifDebCre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDifDebCre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDifDebCre.Location = New System.Drawing.Point(658, 634)
        Me.txtDifDebCre.Name = "txtDifDebCre"
        Me.txtDifDebCre.ReadOnly = True
        Me.txtDifDebCre.Size = New System.Drawing.Size(124, 21)
        Me.txtDifDebCre.TabIndex = 4
        Me.txtDifDebCre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotCredit
        '
        Me.txtTotCredit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotCredit.Location = New System.Drawing.Point(518, 634)
        Me.txtTotCredit.Name = "txtTotCredit"
        Me.txtTotCredit.ReadOnly = True
        Me.txtTotCredit.Size = New System.Drawing.Size(124, 21)
        Me.txtTotCredit.TabIndex = 3
        Me.txtTotCredit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotDebit
        '
        Me.txtTotDebit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotDebit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotDebit.Location = New System.Drawing.Point(365, 634)
        Me.txtTotDebit.Name = "txtTotDebit"
        Me.txtTotDebit.ReadOnly = True
        Me.txtTotDebit.Size = New System.Drawing.Size(124, 21)
        Me.txtTotDebit.TabIndex = 2
        Me.txtTotDebit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'frmodbc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 741)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "frmodbc"
        Me.Text = "Trial Balance"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grbTreeViewPL.ResumeLayout(False)
        Me.grbCompany.ResumeLayout(False)
        CType(Me.sprCompanyList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCompanyList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbTreeView.ResumeLayout(False)
        CType(Me.sprTB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTB_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
