Partial Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NamedStyle105 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("BorderEx624", "DataAreaDefault")
        Dim ComplexBorder105 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThickSteelRidge))
        Dim NamedStyle106 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text4008", "DataAreaDefault")
        Dim ComplexBorder106 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThickSteelRidge))
        Dim TextCellType106 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle107 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color40")
        Dim NamedStyle108 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static153")
        Dim TextCellType107 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle109 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number362")
        Dim NumberCellType84 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle110 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color384")
        Dim NamedStyle111 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number471")
        Dim NumberCellType85 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle112 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font708")
        Dim NamedStyle113 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static726")
        Dim TextCellType108 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle114 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static776")
        Dim TextCellType109 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle115 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font869")
        Dim NamedStyle116 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static902")
        Dim TextCellType110 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle117 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color290")
        Dim NamedStyle118 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text997")
        Dim TextCellType111 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle119 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1101")
        Dim TextCellType112 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle120 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Style1")
        Dim NamedStyle121 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color234")
        Dim NamedStyle122 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1052")
        Dim NamedStyle123 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1659")
        Dim TextCellType113 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle124 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1123")
        Dim NamedStyle125 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font1345")
        Dim NamedStyle126 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text1961")
        Dim TextCellType114 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle127 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font1993")
        Dim NamedStyle128 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button2182")
        Dim ButtonCellType84 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NamedStyle129 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2935")
        Dim TextCellType115 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle130 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3495")
        Dim TextCellType116 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle131 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3615")
        Dim TextCellType117 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle132 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color4025")
        Dim NamedStyle133 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2823")
        Dim NamedStyle134 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2880")
        Dim TextCellType118 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle135 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3007")
        Dim NamedStyle136 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button3081")
        Dim ButtonCellType85 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NamedStyle137 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color835")
        Dim NamedStyle138 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text3260")
        Dim TextCellType119 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle139 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3535")
        Dim NamedStyle140 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color470")
        Dim NamedStyle141 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1546")
        Dim TextCellType120 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle142 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font3148")
        Dim NamedStyle143 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3166")
        Dim TextCellType121 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle144 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1489")
        Dim TextCellType122 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NamedStyle145 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("BorderEx624", "DataAreaDefault")
        Dim ComplexBorder107 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThickSteelRidge))
        Dim NamedStyle146 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text4008", "DataAreaDefault")
        Dim ComplexBorder108 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThickSteelRidge))
        Dim TextCellType123 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle147 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color40")
        Dim NamedStyle148 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static153")
        Dim TextCellType124 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle149 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number362")
        Dim NumberCellType86 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle150 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color384")
        Dim NamedStyle151 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number471")
        Dim NumberCellType87 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle152 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font708")
        Dim NamedStyle153 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static726")
        Dim TextCellType125 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle154 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static776")
        Dim TextCellType126 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle155 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font869")
        Dim NamedStyle156 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static902")
        Dim TextCellType127 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle157 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color290")
        Dim NamedStyle158 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text997")
        Dim TextCellType128 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle159 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1101")
        Dim TextCellType129 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle160 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Style1")
        Dim NamedStyle161 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color234")
        Dim NamedStyle162 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1052")
        Dim NamedStyle163 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1659")
        Dim TextCellType130 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle164 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1123")
        Dim NamedStyle165 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font1345")
        Dim NamedStyle166 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text1961")
        Dim TextCellType131 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle167 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font1993")
        Dim NamedStyle168 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button2182")
        Dim ButtonCellType86 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NamedStyle169 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2935")
        Dim TextCellType132 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle170 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3495")
        Dim TextCellType133 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle171 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3615")
        Dim TextCellType134 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle172 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color4025")
        Dim NamedStyle173 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2823")
        Dim NamedStyle174 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text2880")
        Dim TextCellType135 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle175 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3007")
        Dim NamedStyle176 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Button3081")
        Dim ButtonCellType87 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NamedStyle177 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color835")
        Dim NamedStyle178 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text3260")
        Dim TextCellType136 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle179 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3535")
        Dim NamedStyle180 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color470")
        Dim NamedStyle181 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1546")
        Dim TextCellType137 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle182 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Font3148")
        Dim NamedStyle183 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3166")
        Dim TextCellType138 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle184 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1489")
        Dim TextCellType139 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance9 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIAS_BS_PL))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.pnlBS = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTotalAssets = New System.Windows.Forms.TextBox()
        Me.grbBSDetail = New System.Windows.Forms.GroupBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtBSTotal = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.sprBSDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprBSDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblHD = New System.Windows.Forms.Label()
        Me.sprBSAsset = New FarPoint.Win.Spread.FpSpread()
        Me.sprBSAsset_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprBSLiability = New FarPoint.Win.Spread.FpSpread()
        Me.sprBSLiability_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveBS = New System.Windows.Forms.Button()
        Me.btnDeleteBS = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.pnlPL = New System.Windows.Forms.Panel()
        Me.btnSavePL = New System.Windows.Forms.Button()
        Me.btnDeletePL = New System.Windows.Forms.Button()
        Me.sprPLComp = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLComp_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.pnlBS.SuspendLayout()
        Me.grbBSDetail.SuspendLayout()
        CType(Me.sprBSDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBSDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBSAsset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBSAsset_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBSLiability, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBSLiability_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.pnlPL.SuspendLayout()
        CType(Me.sprPLComp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPLComp_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1167, 661)
        Me.Panel1.TabIndex = 287
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1167, 661)
        Me.TabControl1.TabIndex = 294
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.pnlBS)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1159, 635)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Balance Sheet"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'pnlBS
        '
        Me.pnlBS.Controls.Add(Me.Label1)
        Me.pnlBS.Controls.Add(Me.txtTotalAssets)
        Me.pnlBS.Controls.Add(Me.grbBSDetail)
        Me.pnlBS.Controls.Add(Me.sprBSAsset)
        Me.pnlBS.Controls.Add(Me.sprBSLiability)
        Me.pnlBS.Controls.Add(Me.btnSaveBS)
        Me.pnlBS.Controls.Add(Me.btnDeleteBS)
        Me.pnlBS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBS.Location = New System.Drawing.Point(3, 3)
        Me.pnlBS.Name = "pnlBS"
        Me.pnlBS.Size = New System.Drawing.Size(1153, 629)
        Me.pnlBS.TabIndex = 292
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(515, 578)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Total Assets"
        '
        'txtTotalAssets
        '
        Me.txtTotalAssets.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalAssets.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAssets.Location = New System.Drawing.Point(614, 576)
        Me.txtTotalAssets.Name = "txtTotalAssets"
        Me.txtTotalAssets.Size = New System.Drawing.Size(144, 22)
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
        Me.grbBSDetail.Location = New System.Drawing.Point(444, 199)
        Me.grbBSDetail.Name = "grbBSDetail"
        Me.grbBSDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grbBSDetail.Size = New System.Drawing.Size(527, 259)
        Me.grbBSDetail.TabIndex = 288
        Me.grbBSDetail.TabStop = False
        Me.grbBSDetail.Text = "Balance Sheet Details"
        Me.grbBSDetail.Visible = False
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(126, 221)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 26)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtBSTotal
        '
        Me.txtBSTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBSTotal.Location = New System.Drawing.Point(303, 221)
        Me.txtBSTotal.Name = "txtBSTotal"
        Me.txtBSTotal.ReadOnly = True
        Me.txtBSTotal.Size = New System.Drawing.Size(132, 21)
        Me.txtBSTotal.TabIndex = 6
        Me.txtBSTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(207, 221)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 26)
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
        Me.sprBSDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprBSDetails.EditModeReplace = True
        Me.sprBSDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBSDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprBSDetails.Location = New System.Drawing.Point(15, 50)
        Me.sprBSDetails.Name = "sprBSDetails"
        Me.sprBSDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBSDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBSDetails_Sheet1})
        Me.sprBSDetails.Size = New System.Drawing.Size(432, 165)
        Me.sprBSDetails.TabIndex = 3
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBSDetails.TextTipAppearance = TipAppearance7
        Me.sprBSDetails.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprBSDetails_Sheet1.Models = CType(resources.GetObject("sprBSDetails_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        '
        'lblHD
        '
        Me.lblHD.AutoSize = True
        Me.lblHD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHD.Location = New System.Drawing.Point(11, 27)
        Me.lblHD.Name = "lblHD"
        Me.lblHD.Size = New System.Drawing.Size(52, 13)
        Me.lblHD.TabIndex = 2
        Me.lblHD.Text = "Label22"
        '
        'sprBSAsset
        '
        Me.sprBSAsset.About = "3.0.2004.2005"
        Me.sprBSAsset.AccessibleDescription = "sprBSAsset, Sheet1, Row 0, Column 0, 1"
        Me.sprBSAsset.BackColor = System.Drawing.Color.Transparent
        Me.sprBSAsset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprBSAsset.EditModeReplace = True
        Me.sprBSAsset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBSAsset.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprBSAsset.Location = New System.Drawing.Point(603, 3)
        Me.sprBSAsset.Name = "sprBSAsset"
        NamedStyle105.Border = ComplexBorder105
        NamedStyle105.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle105.Parent = "DataAreaDefault"
        NamedStyle106.Border = ComplexBorder106
        TextCellType106.MaxLength = 60
        NamedStyle106.CellType = TextCellType106
        NamedStyle106.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle106.Parent = "DataAreaDefault"
        NamedStyle107.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle107.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        TextCellType107.Static = True
        NamedStyle108.CellType = TextCellType107
        NamedStyle108.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle108.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle109.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType84.DecimalPlaces = 0
        NumberCellType84.DecimalSeparator = "."
        NumberCellType84.MaximumValue = 99999999999999.0R
        NumberCellType84.MinimumValue = 0R
        NumberCellType84.Separator = ","
        NamedStyle109.CellType = NumberCellType84
        NamedStyle109.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle109.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle109.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle110.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle110.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle110.Locked = True
        NamedStyle111.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType85.DecimalPlaces = 0
        NumberCellType85.DecimalSeparator = "."
        NumberCellType85.MaximumValue = 99999999999999.0R
        NumberCellType85.MinimumValue = -99999999999999.0R
        NumberCellType85.Separator = ","
        NamedStyle111.CellType = NumberCellType85
        NamedStyle111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle111.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle111.Locked = True
        NamedStyle111.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle112.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        TextCellType108.Static = True
        NamedStyle113.CellType = TextCellType108
        NamedStyle113.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        NamedStyle113.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle113.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        TextCellType109.Static = True
        NamedStyle114.CellType = TextCellType109
        NamedStyle114.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        NamedStyle114.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle114.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        NamedStyle115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle115.Locked = True
        TextCellType110.Static = True
        NamedStyle116.CellType = TextCellType110
        NamedStyle116.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle116.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle116.Locked = True
        NamedStyle116.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle117.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle117.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle117.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle117.Locked = False
        NamedStyle118.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType111.MaxLength = 60
        NamedStyle118.CellType = TextCellType111
        NamedStyle118.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle118.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle118.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle118.Locked = False
        NamedStyle118.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle119.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType112.Static = True
        TextCellType112.WordWrap = True
        NamedStyle119.CellType = TextCellType112
        NamedStyle119.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle119.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle119.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle119.Locked = False
        NamedStyle119.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle120.Locked = True
        NamedStyle121.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle121.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle121.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle121.Locked = True
        NamedStyle122.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle122.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle122.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle122.Locked = True
        NamedStyle123.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType113.Static = True
        NamedStyle123.CellType = TextCellType113
        NamedStyle123.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle123.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle123.Locked = True
        NamedStyle123.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle124.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle124.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle124.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle125.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle125.Locked = False
        TextCellType114.MaxLength = 60
        NamedStyle126.CellType = TextCellType114
        NamedStyle126.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle126.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle126.Locked = False
        NamedStyle126.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle127.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        ButtonCellType84.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ButtonCellType84.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType84.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        ButtonCellType84.Text = "Details"
        ButtonCellType84.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle128.CellType = ButtonCellType84
        TextCellType115.Static = True
        NamedStyle129.CellType = TextCellType115
        NamedStyle129.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle129.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle129.Locked = True
        NamedStyle129.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        TextCellType116.Static = True
        NamedStyle130.CellType = TextCellType116
        NamedStyle130.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle130.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        TextCellType117.Static = True
        NamedStyle131.CellType = TextCellType117
        NamedStyle131.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle131.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle131.Locked = True
        NamedStyle131.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        NamedStyle132.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle132.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle133.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle133.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle133.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle133.Locked = True
        NamedStyle134.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType118.MaxLength = 60
        NamedStyle134.CellType = TextCellType118
        NamedStyle134.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle134.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle134.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle134.Locked = True
        NamedStyle134.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle135.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle135.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle136.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType85.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ButtonCellType85.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType85.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        ButtonCellType85.Text = "Details"
        ButtonCellType85.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle136.CellType = ButtonCellType85
        NamedStyle136.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle137.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle137.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle137.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle137.Locked = False
        TextCellType119.MaxLength = 160
        TextCellType119.Multiline = True
        NamedStyle138.CellType = TextCellType119
        NamedStyle138.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle138.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle138.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle139.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle139.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle139.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle140.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle140.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        TextCellType120.Static = True
        NamedStyle141.CellType = TextCellType120
        NamedStyle141.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle141.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle141.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        NamedStyle142.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        TextCellType121.Static = True
        NamedStyle143.CellType = TextCellType121
        NamedStyle143.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        NamedStyle143.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle143.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        TextCellType122.Static = True
        NamedStyle144.CellType = TextCellType122
        NamedStyle144.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle144.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle144.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        Me.sprBSAsset.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle105, NamedStyle106, NamedStyle107, NamedStyle108, NamedStyle109, NamedStyle110, NamedStyle111, NamedStyle112, NamedStyle113, NamedStyle114, NamedStyle115, NamedStyle116, NamedStyle117, NamedStyle118, NamedStyle119, NamedStyle120, NamedStyle121, NamedStyle122, NamedStyle123, NamedStyle124, NamedStyle125, NamedStyle126, NamedStyle127, NamedStyle128, NamedStyle129, NamedStyle130, NamedStyle131, NamedStyle132, NamedStyle133, NamedStyle134, NamedStyle135, NamedStyle136, NamedStyle137, NamedStyle138, NamedStyle139, NamedStyle140, NamedStyle141, NamedStyle142, NamedStyle143, NamedStyle144})
        Me.sprBSAsset.RetainSelectionBlock = False
        Me.sprBSAsset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBSAsset.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBSAsset_Sheet1})
        Me.sprBSAsset.Size = New System.Drawing.Size(545, 567)
        Me.sprBSAsset.TabIndex = 291
        Me.sprBSAsset.TabStripRatio = 0.209800918836141R
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBSAsset.TextTipAppearance = TipAppearance8
        Me.sprBSAsset.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBSAsset.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprBSAsset_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprBSAsset_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprBSAsset_Sheet1.Models = CType(resources.GetObject("sprBSAsset_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.sprBSAsset_Sheet1.RowHeader.Visible = False
        Me.sprBSAsset.SetViewportTopRow(0, 0, 1)
        '
        'sprBSLiability
        '
        Me.sprBSLiability.About = "3.0.2004.2005"
        Me.sprBSLiability.AccessibleDescription = "sprBSLiability, Sheet1, Row 0, Column 0, 1"
        Me.sprBSLiability.BackColor = System.Drawing.Color.Transparent
        Me.sprBSLiability.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprBSLiability.EditModeReplace = True
        Me.sprBSLiability.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBSLiability.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprBSLiability.Location = New System.Drawing.Point(6, 3)
        Me.sprBSLiability.Name = "sprBSLiability"
        NamedStyle145.Border = ComplexBorder107
        NamedStyle145.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle145.Parent = "DataAreaDefault"
        NamedStyle146.Border = ComplexBorder108
        TextCellType123.MaxLength = 60
        NamedStyle146.CellType = TextCellType123
        NamedStyle146.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle146.Parent = "DataAreaDefault"
        NamedStyle147.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle147.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        TextCellType124.Static = True
        NamedStyle148.CellType = TextCellType124
        NamedStyle148.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle148.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle149.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType86.DecimalPlaces = 0
        NumberCellType86.DecimalSeparator = "."
        NumberCellType86.MaximumValue = 99999999999999.0R
        NumberCellType86.MinimumValue = 0R
        NumberCellType86.Separator = ","
        NamedStyle149.CellType = NumberCellType86
        NamedStyle149.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle149.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle149.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle150.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle150.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle150.Locked = True
        NamedStyle151.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType87.DecimalPlaces = 0
        NumberCellType87.DecimalSeparator = "."
        NumberCellType87.MaximumValue = 99999999999999.0R
        NumberCellType87.MinimumValue = -99999999999999.0R
        NumberCellType87.Separator = ","
        NamedStyle151.CellType = NumberCellType87
        NamedStyle151.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle151.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle151.Locked = True
        NamedStyle151.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle152.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        TextCellType125.Static = True
        NamedStyle153.CellType = TextCellType125
        NamedStyle153.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        NamedStyle153.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle153.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        TextCellType126.Static = True
        NamedStyle154.CellType = TextCellType126
        NamedStyle154.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        NamedStyle154.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle154.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        NamedStyle155.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle155.Locked = True
        TextCellType127.Static = True
        NamedStyle156.CellType = TextCellType127
        NamedStyle156.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle156.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle156.Locked = True
        NamedStyle156.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle157.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle157.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle157.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle157.Locked = False
        NamedStyle158.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType128.MaxLength = 60
        NamedStyle158.CellType = TextCellType128
        NamedStyle158.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle158.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle158.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle158.Locked = False
        NamedStyle158.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle159.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType129.Static = True
        TextCellType129.WordWrap = True
        NamedStyle159.CellType = TextCellType129
        NamedStyle159.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle159.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle159.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle159.Locked = False
        NamedStyle159.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle160.Locked = True
        NamedStyle161.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle161.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle161.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle161.Locked = True
        NamedStyle162.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle162.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle162.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle162.Locked = True
        NamedStyle163.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType130.Static = True
        NamedStyle163.CellType = TextCellType130
        NamedStyle163.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle163.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle163.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle163.Locked = True
        NamedStyle163.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle164.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle164.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle164.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle165.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle165.Locked = False
        TextCellType131.MaxLength = 60
        NamedStyle166.CellType = TextCellType131
        NamedStyle166.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle166.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle166.Locked = False
        NamedStyle166.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle167.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        ButtonCellType86.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ButtonCellType86.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType86.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        ButtonCellType86.Text = "Details"
        ButtonCellType86.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle168.CellType = ButtonCellType86
        TextCellType132.Static = True
        NamedStyle169.CellType = TextCellType132
        NamedStyle169.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle169.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle169.Locked = True
        NamedStyle169.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        TextCellType133.Static = True
        NamedStyle170.CellType = TextCellType133
        NamedStyle170.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle170.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        TextCellType134.Static = True
        NamedStyle171.CellType = TextCellType134
        NamedStyle171.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle171.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle171.Locked = True
        NamedStyle171.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        NamedStyle172.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle172.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle173.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle173.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle173.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle173.Locked = True
        NamedStyle174.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType135.MaxLength = 60
        NamedStyle174.CellType = TextCellType135
        NamedStyle174.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle174.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle174.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle174.Locked = True
        NamedStyle174.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle175.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle175.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle176.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType87.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ButtonCellType87.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType87.DarkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        ButtonCellType87.Text = "Details"
        ButtonCellType87.TextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle176.CellType = ButtonCellType87
        NamedStyle176.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle177.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle177.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle177.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle177.Locked = False
        TextCellType136.MaxLength = 160
        TextCellType136.Multiline = True
        NamedStyle178.CellType = TextCellType136
        NamedStyle178.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle178.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle178.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle179.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle179.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle179.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle180.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NamedStyle180.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        TextCellType137.Static = True
        NamedStyle181.CellType = TextCellType137
        NamedStyle181.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle181.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle181.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        NamedStyle182.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        TextCellType138.Static = True
        NamedStyle183.CellType = TextCellType138
        NamedStyle183.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        NamedStyle183.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle183.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        TextCellType139.Static = True
        NamedStyle184.CellType = TextCellType139
        NamedStyle184.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        NamedStyle184.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle184.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        Me.sprBSLiability.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle145, NamedStyle146, NamedStyle147, NamedStyle148, NamedStyle149, NamedStyle150, NamedStyle151, NamedStyle152, NamedStyle153, NamedStyle154, NamedStyle155, NamedStyle156, NamedStyle157, NamedStyle158, NamedStyle159, NamedStyle160, NamedStyle161, NamedStyle162, NamedStyle163, NamedStyle164, NamedStyle165, NamedStyle166, NamedStyle167, NamedStyle168, NamedStyle169, NamedStyle170, NamedStyle171, NamedStyle172, NamedStyle173, NamedStyle174, NamedStyle175, NamedStyle176, NamedStyle177, NamedStyle178, NamedStyle179, NamedStyle180, NamedStyle181, NamedStyle182, NamedStyle183, NamedStyle184})
        Me.sprBSLiability.RetainSelectionBlock = False
        Me.sprBSLiability.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBSLiability.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBSLiability_Sheet1})
        Me.sprBSLiability.Size = New System.Drawing.Size(592, 567)
        Me.sprBSLiability.TabIndex = 286
        Me.sprBSLiability.TabStripRatio = 0.209800918836141R
        TipAppearance9.BackColor = System.Drawing.SystemColors.Info
        TipAppearance9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance9.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBSLiability.TextTipAppearance = TipAppearance9
        Me.sprBSLiability.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBSLiability.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprBSLiability_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprBSLiability_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprBSLiability_Sheet1.Models = CType(resources.GetObject("sprBSLiability_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.sprBSLiability_Sheet1.RowHeader.Visible = False
        '
        'btnSaveBS
        '
        Me.btnSaveBS.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveBS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveBS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveBS.Location = New System.Drawing.Point(385, 574)
        Me.btnSaveBS.Name = "btnSaveBS"
        Me.btnSaveBS.Size = New System.Drawing.Size(55, 24)
        Me.btnSaveBS.TabIndex = 289
        Me.btnSaveBS.Text = "&Save"
        Me.btnSaveBS.UseVisualStyleBackColor = False
        '
        'btnDeleteBS
        '
        Me.btnDeleteBS.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteBS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub
End Class
