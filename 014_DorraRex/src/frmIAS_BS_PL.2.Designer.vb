Partial Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("BorderEx624", "DataAreaDefault")
        Dim ComplexBorder1 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text4008", "DataAreaDefault")
        Dim ComplexBorder2 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color40")
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static153")
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number362")
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color384")
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number471")
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font708")
        Dim NamedStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static726")
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle10 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static776")
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle11 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font869")
        Dim NamedStyle12 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static902")
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle13 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color290")
        Dim NamedStyle14 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text997")
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle15 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1101")
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle16 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Style1")
        Dim NamedStyle17 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color234")
        Dim NamedStyle18 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1052")
        Dim NamedStyle19 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1659")
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle20 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1123")
        Dim NamedStyle21 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font1345")
        Dim NamedStyle22 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text1961")
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle23 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font1993")
        Dim NamedStyle24 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button2182")
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim NamedStyle25 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2935")
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle26 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3495")
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle27 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3615")
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle28 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color4025")
        Dim NamedStyle29 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2823")
        Dim NamedStyle30 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2880")
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle31 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3007")
        Dim NamedStyle32 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button3081")
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim NamedStyle33 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color835")
        Dim NamedStyle34 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text3260")
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle35 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3535")
        Dim NamedStyle36 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color470")
        Dim NamedStyle37 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1546")
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle38 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font3148")
        Dim NamedStyle39 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3166")
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle40 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1489")
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIAS_BS_PL))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.pnlBS = New System.Windows.Forms.Panel
        Me.btnBSExcel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTotalAssets = New System.Windows.Forms.TextBox
        Me.grbBSDetail = New System.Windows.Forms.GroupBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.txtBSTotal = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.sprBSDetails = New FarPoint.Win.Spread.FpSpread
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEexportWord = New System.Windows.Forms.ToolStripMenuItem
        Me.sprBSDetails_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.lblHD = New System.Windows.Forms.Label
        Me.sprBSAsset = New FarPoint.Win.Spread.FpSpread
        Me.sprBSAsset_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.sprBSLiability = New FarPoint.Win.Spread.FpSpread
        Me.sprBSLiability_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.btnSaveBS = New System.Windows.Forms.Button
        Me.btnDeleteBS = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.pnlPL = New System.Windows.Forms.Panel
        Me.btnPL1819 = New System.Windows.Forms.Button
        Me.btnPLImport = New System.Windows.Forms.Button
        Me.btnSavePL = New System.Windows.Forms.Button
        Me.btnDeletePL = New System.Windows.Forms.Button
        Me.sprPLComp = New FarPoint.Win.Spread.FpSpread
        Me.sprPLComp_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.sprPLComp_19 = New FarPoint.Win.Spread.FpSpread
        Me.sprPLComp_19_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.sprManu_Ac_Ind = New FarPoint.Win.Spread.FpSpread
        Me.sprManu_Ac_Ind_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.spr_Trading_Ind = New FarPoint.Win.Spread.FpSpread
        Me.spr_Trading_Ind_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.btnImport = New System.Windows.Forms.Button
        Me.rdoTrading = New System.Windows.Forms.RadioButton
        Me.rdoPL = New System.Windows.Forms.RadioButton
        Me.rdoManufacturing = New System.Windows.Forms.RadioButton
        Me.txtProfitAfterTaxPL = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnPLPrint = New System.Windows.Forms.Button
        Me.btnDeletePl_19 = New System.Windows.Forms.Button
        Me.btnSavePl_19 = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.pnlBS.SuspendLayout()
        Me.grbBSDetail.SuspendLayout()
        CType(Me.sprBSDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprBSDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBSAsset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBSAsset_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBSLiability, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBSLiability_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.pnlPL.SuspendLayout()
        CType(Me.sprPLComp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPLComp_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.sprPLComp_19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPLComp_19_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprManu_Ac_Ind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprManu_Ac_Ind_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_Trading_Ind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_Trading_Ind_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1556, 814)
        Me.Panel1.TabIndex = 287
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1556, 814)
        Me.TabControl1.TabIndex = 294
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.pnlBS)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1548, 785)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Balance Sheet"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'pnlBS
        '
        Me.pnlBS.AutoScroll = True
        Me.pnlBS.Controls.Add(Me.btnBSExcel)
        Me.pnlBS.Controls.Add(Me.Label1)
        Me.pnlBS.Controls.Add(Me.txtTotalAssets)
        Me.pnlBS.Controls.Add(Me.grbBSDetail)
        Me.pnlBS.Controls.Add(Me.sprBSAsset)
        Me.pnlBS.Controls.Add(Me.sprBSLiability)
        Me.pnlBS.Controls.Add(Me.btnSaveBS)
        Me.pnlBS.Controls.Add(Me.btnDeleteBS)
        Me.pnlBS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBS.Location = New System.Drawing.Point(4, 4)
        Me.pnlBS.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlBS.Name = "pnlBS"
        Me.pnlBS.Size = New System.Drawing.Size(1540, 777)
        Me.pnlBS.TabIndex = 292
        '
        'btnBSExcel
        '
        Me.btnBSExcel.BackColor = System.Drawing.Color.Transparent
        Me.btnBSExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBSExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBSExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBSExcel.Location = New System.Drawing.Point(156, 706)
        Me.btnBSExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBSExcel.Name = "btnBSExcel"
        Me.btnBSExcel.Size = New System.Drawing.Size(140, 30)
        Me.btnBSExcel.TabIndex = 293
        Me.btnBSExcel.Text = "&Import Excel"
        Me.btnBSExcel.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(687, 711)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 20)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Total Assets"
        '
        'txtTotalAssets
        '
        Me.txtTotalAssets.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalAssets.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAssets.Location = New System.Drawing.Point(819, 709)
        Me.txtTotalAssets.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalAssets.Name = "txtTotalAssets"
        Me.txtTotalAssets.ReadOnly = True
        Me.txtTotalAssets.Size = New System.Drawing.Size(191, 26)
        Me.txtTotalAssets.TabIndex = 292
        Me.txtTotalAssets.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grbBSDetail
        '
        Me.grbBSDetail.Controls.Add(Me.btnSave)
        Me.grbBSDetail.Controls.Add(Me.txtBSTotal)
        Me.grbBSDetail.Controls.Add(Me.btnClose)
        Me.grbBSDetail.Controls.Add(Me.sprBSDetails)
        Me.grbBSDetail.Controls.Add(Me.lblHD)
        Me.grbBSDetail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grbBSDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbBSDetail.Location = New System.Drawing.Point(592, 245)
        Me.grbBSDetail.Margin = New System.Windows.Forms.Padding(4)
        Me.grbBSDetail.Name = "grbBSDetail"
        Me.grbBSDetail.Padding = New System.Windows.Forms.Padding(4)
        Me.grbBSDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grbBSDetail.Size = New System.Drawing.Size(703, 319)
        Me.grbBSDetail.TabIndex = 288
        Me.grbBSDetail.TabStop = False
        Me.grbBSDetail.Text = "Description"
        Me.grbBSDetail.Visible = False
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(168, 272)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 32)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtBSTotal
        '
        Me.txtBSTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBSTotal.Location = New System.Drawing.Point(404, 272)
        Me.txtBSTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBSTotal.Name = "txtBSTotal"
        Me.txtBSTotal.ReadOnly = True
        Me.txtBSTotal.Size = New System.Drawing.Size(175, 24)
        Me.txtBSTotal.TabIndex = 6
        Me.txtBSTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(276, 272)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 32)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "&Exit"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'sprBSDetails
        '
        Me.sprBSDetails.About = "3.0.2004.2005"
        Me.sprBSDetails.AccessibleDescription = "sprBSDetails, Sheet1, Row 0, Column 0, "
        Me.sprBSDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprBSDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprBSDetails.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprBSDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprBSDetails.EditModeReplace = True
        Me.sprBSDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBSDetails.HorizontalScrollBarPolicy = CType(2, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprBSDetails.Location = New System.Drawing.Point(20, 62)
        Me.sprBSDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprBSDetails.Name = "sprBSDetails"
        Me.sprBSDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBSDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBSDetails_Sheet1})
        Me.sprBSDetails.Size = New System.Drawing.Size(575, 203)
        Me.sprBSDetails.TabIndex = 3
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBSDetails.TextTipAppearance = TipAppearance1
        Me.sprBSDetails.VisualStyles = CType(2, FarPoint.Win.VisualStyles)
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteRow, Me.mnuEexportWord})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(217, 52)
        '
        'mnuDeleteRow
        '
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuDeleteRow.Size = New System.Drawing.Size(216, 24)
        Me.mnuDeleteRow.Text = "Delete Selected Row"
        '
        'mnuEexportWord
        '
        Me.mnuEexportWord.Name = "mnuEexportWord"
        Me.mnuEexportWord.Size = New System.Drawing.Size(216, 24)
        Me.mnuEexportWord.Text = "Export To Word"
        '
        'sprBSDetails_Sheet1
        '
        Me.sprBSDetails_Sheet1.Reset()
        Me.sprBSDetails_Sheet1.SheetName = "Sheet1"
        Me.sprBSDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBSDetails_Sheet1.ColumnCount = 2
        Me.sprBSDetails_Sheet1.RowCount = 3
        Me.sprBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Description"
        Me.sprBSDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprBSDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 21.0!
        TextCellType1.MaxLength = 14
        Me.sprBSDetails_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprBSDetails_Sheet1.Columns.Get(0).Label = "Description"
        Me.sprBSDetails_Sheet1.Columns.Get(0).Width = 258.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999
        NumberCellType1.MinimumValue = -99999999999999
        Me.sprBSDetails_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.sprBSDetails_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprBSDetails_Sheet1.Columns.Get(1).Width = 122.0!
        Me.sprBSDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprBSDetails_Sheet1.RowHeader.Columns.Get(0).Width = 30.0!
        Me.sprBSDetails_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprBSDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        '
        'lblHD
        '
        Me.lblHD.AutoSize = True
        Me.lblHD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHD.Location = New System.Drawing.Point(15, 33)
        Me.lblHD.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHD.Name = "lblHD"
        Me.lblHD.Size = New System.Drawing.Size(66, 17)
        Me.lblHD.TabIndex = 2
        Me.lblHD.Text = "Label22"
        '
        'sprBSAsset
        '
        Me.sprBSAsset.About = "3.0.2004.2005"
        Me.sprBSAsset.AccessibleDescription = "sprBSAsset, Sheet1, Row 0, Column 0, 1"
        Me.sprBSAsset.BackColor = System.Drawing.Color.Transparent
        Me.sprBSAsset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprBSAsset.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprBSAsset.EditModeReplace = True
        Me.sprBSAsset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBSAsset.HorizontalScrollBarPolicy = CType(2, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprBSAsset.Location = New System.Drawing.Point(804, 4)
        Me.sprBSAsset.Margin = New System.Windows.Forms.Padding(4)
        Me.sprBSAsset.Name = "sprBSAsset"
        NamedStyle1.Border = ComplexBorder1
        NamedStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle1.Parent = "DataAreaDefault"
        NamedStyle2.Border = ComplexBorder2
        TextCellType2.MaxLength = 60
        NamedStyle2.CellType = TextCellType2
        NamedStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle2.Parent = "DataAreaDefault"
        NamedStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        TextCellType3.Static = True
        NamedStyle4.CellType = TextCellType3
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle4.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        NamedStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.DecimalSeparator = "."
        NumberCellType2.MaximumValue = 99999999999999
        NumberCellType2.MinimumValue = 0
        NumberCellType2.Separator = ","
        NamedStyle5.CellType = NumberCellType2
        NamedStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle5.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        NamedStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle6.Locked = True
        NamedStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.DecimalSeparator = "."
        NumberCellType3.MaximumValue = 99999999999999
        NumberCellType3.MinimumValue = -99999999999999
        NumberCellType3.Separator = ","
        NamedStyle7.CellType = NumberCellType3
        NamedStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle7.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle7.Locked = True
        NamedStyle7.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        NamedStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        TextCellType4.Static = True
        NamedStyle9.CellType = TextCellType4
        NamedStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        NamedStyle9.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle9.VerticalAlignment = CType(2, FarPoint.Win.Spread.CellVerticalAlignment)
        TextCellType5.Static = True
        NamedStyle10.CellType = TextCellType5
        NamedStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        NamedStyle10.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle10.VerticalAlignment = CType(2, FarPoint.Win.Spread.CellVerticalAlignment)
        NamedStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle11.Locked = True
        TextCellType6.Static = True
        NamedStyle12.CellType = TextCellType6
        NamedStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle12.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle12.Locked = True
        NamedStyle12.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        NamedStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle13.Locked = False
        NamedStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType7.MaxLength = 60
        NamedStyle14.CellType = TextCellType7
        NamedStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle14.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle14.Locked = False
        NamedStyle14.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        NamedStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType8.Static = True
        TextCellType8.WordWrap = True
        NamedStyle15.CellType = TextCellType8
        NamedStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle15.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle15.Locked = False
        NamedStyle15.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        NamedStyle16.Locked = True
        NamedStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle17.Locked = True
        NamedStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle18.Locked = True
        NamedStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType9.Static = True
        NamedStyle19.CellType = TextCellType9
        NamedStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle19.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle19.Locked = True
        NamedStyle19.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        NamedStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle21.Locked = False
        TextCellType10.MaxLength = 60
        NamedStyle22.CellType = TextCellType10
        NamedStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle22.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle22.Locked = False
        NamedStyle22.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        NamedStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        ButtonCellType1.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        ButtonCellType1.Text = "Details"
        ButtonCellType1.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle24.CellType = ButtonCellType1
        TextCellType11.Static = True
        NamedStyle25.CellType = TextCellType11
        NamedStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle25.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle25.Locked = True
        NamedStyle25.VerticalAlignment = CType(2, FarPoint.Win.Spread.CellVerticalAlignment)
        TextCellType12.Static = True
        NamedStyle26.CellType = TextCellType12
        NamedStyle26.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle26.VerticalAlignment = CType(2, FarPoint.Win.Spread.CellVerticalAlignment)
        TextCellType13.Static = True
        NamedStyle27.CellType = TextCellType13
        NamedStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle27.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle27.Locked = True
        NamedStyle27.VerticalAlignment = CType(2, FarPoint.Win.Spread.CellVerticalAlignment)
        NamedStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle29.Locked = True
        NamedStyle30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType14.MaxLength = 60
        NamedStyle30.CellType = TextCellType14
        NamedStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle30.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle30.Locked = True
        NamedStyle30.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        NamedStyle31.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle32.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType2.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        ButtonCellType2.Text = "Details"
        ButtonCellType2.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle32.CellType = ButtonCellType2
        NamedStyle32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle33.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle33.Locked = False
        TextCellType15.MaxLength = 160
        TextCellType15.Multiline = True
        NamedStyle34.CellType = TextCellType15
        NamedStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle34.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle34.VerticalAlignment = CType(1, FarPoint.Win.Spread.CellVerticalAlignment)
        NamedStyle35.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle36.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        TextCellType16.Static = True
        NamedStyle37.CellType = TextCellType16
        NamedStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle37.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle37.VerticalAlignment = CType(2, FarPoint.Win.Spread.CellVerticalAlignment)
        NamedStyle38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        TextCellType17.Static = True
        NamedStyle39.CellType = TextCellType17
        NamedStyle39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        NamedStyle39.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle39.VerticalAlignment = CType(2, FarPoint.Win.Spread.CellVerticalAlignment)
        TextCellType18.Static = True
        NamedStyle40.CellType = TextCellType18
        NamedStyle40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle40.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle40.VerticalAlignment = CType(2, FarPoint.Win.Spread.CellVerticalAlignment)
        Me.sprBSAsset.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4, NamedStyle5, NamedStyle6, NamedStyle7, NamedStyle8, NamedStyle9, NamedStyle10, NamedStyle11, NamedStyle12, NamedStyle13, NamedStyle14, NamedStyle15, NamedStyle16, NamedStyle17, NamedStyle18, NamedStyle19, NamedStyle20, NamedStyle21, NamedStyle22, NamedStyle23, NamedStyle24, NamedStyle25, NamedStyle26, NamedStyle27, NamedStyle28, NamedStyle29, NamedStyle30, NamedStyle31, NamedStyle32, NamedStyle33, NamedStyle34, NamedStyle35, NamedStyle36, NamedStyle37, NamedStyle38, NamedStyle39, NamedStyle40})
        Me.sprBSAsset.RetainSelectionBlock = False
        Me.sprBSAsset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBSAsset.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBSAsset_Sheet1})
        Me.sprBSAsset.Size = New System.Drawing.Size(726, 697)
        Me.sprBSAsset.TabIndex = 291
        Me.sprBSAsset.TabStripRatio = 0.209800918836141
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBSAsset.TextTipAppearance = TipAppearance2
        Me.sprBSAsset.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprBSAsset.VisualStyles = CType(2, FarPoint.Win.VisualStyles)
        '
        'sprBSAsset_Sheet1
        '
        Me.sprBSAsset_Sheet1.ColumnHeader.AutoText = CType(0, FarPoint.Win.Spread.HeaderAutoText)
        Me.sprBSAsset_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprBSAsset_Sheet1.Models = CType(resources.GetObject("sprBSAsset_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.sprBSAsset_Sheet1.RowHeader.Visible = False
        '
        'sprBSLiability
        '
        Me.sprBSLiability.About = "3.0.2004.2005"
        Me.sprBSLiability.AccessibleDescription = "sprBSLiability, Sheet1, Row 0, Column 0, 1"
        Me.sprBSLiability.BackColor = System.Drawing.Color.Transparent
        Me.sprBSLiability.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprBSLiability.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprBSLiability.EditModeReplace = True
        Me.sprBSLiability.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBSLiability.HorizontalScrollBarPolicy = CType(2, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprBSLiability.Location = New System.Drawing.Point(8, 4)
        Me.sprBSLiability.Margin = New System.Windows.Forms.Padding(4)
        Me.sprBSLiability.Name = "sprBSLiability"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
        Me.InitializeComponentPart9()
        Me.InitializeComponentPart10()
        Me.InitializeComponentPart11()
        Me.InitializeComponentPart12()
        Me.InitializeComponentPart13()
        Me.InitializeComponentPart14()
        Me.InitializeComponentPart15()
    End Sub

End Class
