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
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.sprAccountHead = New FarPoint.Win.Spread.FpSpread()
        Me.sprAccountHead_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprRHSHorizontal = New FarPoint.Win.Spread.FpSpread()
        Me.sprRHSHorizontal_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprLHSHorizontal = New FarPoint.Win.Spread.FpSpread()
        Me.sprLHSHorizontal_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprAssets = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprAssets_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlDep = New System.Windows.Forms.Panel()
        Me.pnlAccountName = New System.Windows.Forms.Panel()
        Me.cboAcGroup = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAssetName = New System.Windows.Forms.Button()
        Me.btnAccName = New System.Windows.Forms.Button()
        Me.btnAccHead = New System.Windows.Forms.Button()
        Me.pnlAccountHead = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.sprAccountHead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAccountHead_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRHSHorizontal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRHSHorizontal_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprLHSHorizontal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprLHSHorizontal_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAssets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprAssets_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnlDep.SuspendLayout()
        Me.pnlAccountName.SuspendLayout()
        Me.pnlAccountHead.SuspendLayout()
        Me.SuspendLayout()
        '
        'sprAccountHead
        '
        Me.sprAccountHead.About = "3.0.2004.2005"
        Me.sprAccountHead.AccessibleDescription = "sprAccountHead, Sheet1, Row 0, Column 0, "
        Me.sprAccountHead.BackColor = System.Drawing.Color.Transparent
        Me.sprAccountHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAccountHead.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprAccountHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccountHead.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAccountHead.Location = New System.Drawing.Point(0, 0)
        Me.sprAccountHead.Name = "sprAccountHead"
        Me.sprAccountHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAccountHead.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAccountHead_Sheet1})
        Me.sprAccountHead.Size = New System.Drawing.Size(73, 19)
        Me.sprAccountHead.TabIndex = 4
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAccountHead.TextTipAppearance = TipAppearance1
        Me.sprAccountHead.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprAccountHead_Sheet1
        '
        Me.sprAccountHead_Sheet1.Reset()
        Me.sprAccountHead_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAccountHead_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAccountHead_Sheet1.ColumnCount = 3
        Me.sprAccountHead_Sheet1.RowCount = 10
        Me.sprAccountHead_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Account Head"
        Me.sprAccountHead_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Account Type Group"
        Me.sprAccountHead_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAccountHead_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccountHead_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAccountHead_Sheet1.Columns.Get(0).Width = 0.0!
        Me.sprAccountHead_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprAccountHead_Sheet1.Columns.Get(1).Label = "Account Head"
        Me.sprAccountHead_Sheet1.Columns.Get(1).Locked = False
        Me.sprAccountHead_Sheet1.Columns.Get(1).Width = 214.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"General", "Capital", "Balance Sheet"}
        Me.sprAccountHead_Sheet1.Columns.Get(2).CellType = ComboBoxCellType1
        Me.sprAccountHead_Sheet1.Columns.Get(2).Label = "Account Type Group"
        Me.sprAccountHead_Sheet1.Columns.Get(2).Locked = False
        Me.sprAccountHead_Sheet1.Columns.Get(2).Width = 126.0!
        Me.sprAccountHead_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAccountHead_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprAccountHead_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAccountHead_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAccountHead_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAccountHead_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAccountHead_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAccountHead_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprRHSHorizontal
        '
        Me.sprRHSHorizontal.About = "3.0.2004.2005"
        Me.sprRHSHorizontal.AccessibleDescription = "sprRHSHorizontal, Sheet1, Row 0, Column 0, "
        Me.sprRHSHorizontal.BackColor = System.Drawing.Color.Transparent
        Me.sprRHSHorizontal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprRHSHorizontal.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprRHSHorizontal.EditModeReplace = True
        Me.sprRHSHorizontal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRHSHorizontal.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprRHSHorizontal.Location = New System.Drawing.Point(309, 25)
        Me.sprRHSHorizontal.Name = "sprRHSHorizontal"
        Me.sprRHSHorizontal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprRHSHorizontal.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRHSHorizontal_Sheet1})
        Me.sprRHSHorizontal.Size = New System.Drawing.Size(234, 312)
        Me.sprRHSHorizontal.TabIndex = 7
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprRHSHorizontal.TextTipAppearance = TipAppearance2
        Me.sprRHSHorizontal.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprRHSHorizontal_Sheet1
        '
        Me.sprRHSHorizontal_Sheet1.Reset()
        Me.sprRHSHorizontal_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprRHSHorizontal_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprRHSHorizontal_Sheet1.ColumnCount = 1
        Me.sprRHSHorizontal_Sheet1.RowCount = 5
        Me.sprRHSHorizontal_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "RHS Account Particulars"
        Me.sprRHSHorizontal_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRHSHorizontal_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRHSHorizontal_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprRHSHorizontal_Sheet1.Columns.Get(0).CellType = TextCellType2
        Me.sprRHSHorizontal_Sheet1.Columns.Get(0).Label = "RHS Account Particulars"
        Me.sprRHSHorizontal_Sheet1.Columns.Get(0).Locked = False
        Me.sprRHSHorizontal_Sheet1.Columns.Get(0).Width = 172.0!
        Me.sprRHSHorizontal_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprRHSHorizontal_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprRHSHorizontal_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRHSHorizontal_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRHSHorizontal_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprRHSHorizontal_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRHSHorizontal_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprRHSHorizontal_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprLHSHorizontal
        '
        Me.sprLHSHorizontal.About = "3.0.2004.2005"
        Me.sprLHSHorizontal.AccessibleDescription = "sprLHSHorizontal, Sheet1, Row 0, Column 0, "
        Me.sprLHSHorizontal.BackColor = System.Drawing.Color.Transparent
        Me.sprLHSHorizontal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprLHSHorizontal.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprLHSHorizontal.EditModeReplace = True
        Me.sprLHSHorizontal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprLHSHorizontal.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprLHSHorizontal.Location = New System.Drawing.Point(3, 25)
        Me.sprLHSHorizontal.Name = "sprLHSHorizontal"
        Me.sprLHSHorizontal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprLHSHorizontal.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprLHSHorizontal_Sheet1})
        Me.sprLHSHorizontal.Size = New System.Drawing.Size(300, 312)
        Me.sprLHSHorizontal.TabIndex = 4
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprLHSHorizontal.TextTipAppearance = TipAppearance3
        Me.sprLHSHorizontal.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprLHSHorizontal_Sheet1
        '
        Me.sprLHSHorizontal_Sheet1.Reset()
        Me.sprLHSHorizontal_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprLHSHorizontal_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprLHSHorizontal_Sheet1.ColumnCount = 1
        Me.sprLHSHorizontal_Sheet1.RowCount = 5
        Me.sprLHSHorizontal_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "LHS Account Particulars"
        Me.sprLHSHorizontal_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprLHSHorizontal_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprLHSHorizontal_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprLHSHorizontal_Sheet1.Columns.Get(0).CellType = TextCellType3
        Me.sprLHSHorizontal_Sheet1.Columns.Get(0).Label = "LHS Account Particulars"
        Me.sprLHSHorizontal_Sheet1.Columns.Get(0).Locked = False
        Me.sprLHSHorizontal_Sheet1.Columns.Get(0).Width = 233.0!
        Me.sprLHSHorizontal_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprLHSHorizontal_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprLHSHorizontal_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprLHSHorizontal_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprLHSHorizontal_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprLHSHorizontal_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprLHSHorizontal_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprLHSHorizontal_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprAssets
        '
        Me.sprAssets.About = "3.0.2004.2005"
        Me.sprAssets.AccessibleDescription = "sprAssets, Sheet1, Row 0, Column 0, "
        Me.sprAssets.BackColor = System.Drawing.Color.Transparent
        Me.sprAssets.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAssets.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAssets.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprAssets.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssets.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAssets.Location = New System.Drawing.Point(0, 0)
        Me.sprAssets.Name = "sprAssets"
        Me.sprAssets.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAssets.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAssets_Sheet1})
        Me.sprAssets.Size = New System.Drawing.Size(850, 480)
        Me.sprAssets.TabIndex = 4
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAssets.TextTipAppearance = TipAppearance4
        Me.sprAssets.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.sprAssets.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteRowToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(134, 26)
        '
        'DeleteRowToolStripMenuItem
        '
        Me.DeleteRowToolStripMenuItem.Name = "DeleteRowToolStripMenuItem"
        Me.DeleteRowToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.DeleteRowToolStripMenuItem.Text = "Delete Row"
        '
        'sprAssets_Sheet1
        '
        Me.sprAssets_Sheet1.Reset()
        Me.sprAssets_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAssets_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAssets_Sheet1.ColumnCount = 5
        Me.sprAssets_Sheet1.RowCount = 5
        Me.sprAssets_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Block of Assets"
        Me.sprAssets_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Assets"
        Me.sprAssets_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Rate (Upto FY 2016-17)"
        Me.sprAssets_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Rate (From FY 2017-18)"
        Me.sprAssets_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAssets_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssets_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAssets_Sheet1.ColumnHeader.Rows.Get(0).Height = 31.0!
        Me.sprAssets_Sheet1.Columns.Get(0).Width = 57.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"Plant & Machinery", "Building", "Furniture & Fittings", "Intangible Assets", "Ships", "Land"}
        Me.sprAssets_Sheet1.Columns.Get(1).CellType = ComboBoxCellType2
        Me.sprAssets_Sheet1.Columns.Get(1).Label = "Block of Assets"
        Me.sprAssets_Sheet1.Columns.Get(1).Width = 106.0!
        TextCellType4.MaxLength = 1000
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprAssets_Sheet1.Columns.Get(2).CellType = TextCellType4
        Me.sprAssets_Sheet1.Columns.Get(2).Label = "Assets"
        Me.sprAssets_Sheet1.Columns.Get(2).Locked = False
        Me.sprAssets_Sheet1.Columns.Get(2).Width = 471.0!
        NumberCellType1.DecimalPlaces = 2
        NumberCellType1.MaximumValue = 999999999.0R
        NumberCellType1.MinimumValue = 0R
        Me.sprAssets_Sheet1.Columns.Get(3).CellType = NumberCellType1
        Me.sprAssets_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAssets_Sheet1.Columns.Get(3).Label = "Rate (Upto FY 2016-17)"
        Me.sprAssets_Sheet1.Columns.Get(3).Locked = False
        Me.sprAssets_Sheet1.Columns.Get(3).Width = 78.0!
        NumberCellType2.DecimalPlaces = 2
        NumberCellType2.MaximumValue = 1000.0R
        NumberCellType2.MinimumValue = 0R
        Me.sprAssets_Sheet1.Columns.Get(4).CellType = NumberCellType2
        Me.sprAssets_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAssets_Sheet1.Columns.Get(4).Label = "Rate (From FY 2017-18)"
        Me.sprAssets_Sheet1.Columns.Get(4).Width = 80.0!
        Me.sprAssets_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAssets_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprAssets_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAssets_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssets_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAssets_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAssets_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAssets_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnOK
        '
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Location = New System.Drawing.Point(311, 526)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(399, 526)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pnlDep)
        Me.Panel1.Controls.Add(Me.pnlAccountName)
        Me.Panel1.Controls.Add(Me.btnAssetName)
        Me.Panel1.Controls.Add(Me.btnAccName)
        Me.Panel1.Controls.Add(Me.btnAccHead)
        Me.Panel1.Controls.Add(Me.pnlAccountHead)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(874, 561)
        Me.Panel1.TabIndex = 3
        '
        'pnlDep
        '
        Me.pnlDep.Controls.Add(Me.sprAssets)
        Me.pnlDep.Location = New System.Drawing.Point(12, 40)
        Me.pnlDep.Name = "pnlDep"
        Me.pnlDep.Size = New System.Drawing.Size(850, 480)
        Me.pnlDep.TabIndex = 5
        Me.pnlDep.Visible = False
        '
        'pnlAccountName
        '
        Me.pnlAccountName.BackColor = System.Drawing.Color.Transparent
        Me.pnlAccountName.Controls.Add(Me.cboAcGroup)
        Me.pnlAccountName.Controls.Add(Me.Label1)
        Me.pnlAccountName.Controls.Add(Me.sprRHSHorizontal)
        Me.pnlAccountName.Controls.Add(Me.sprLHSHorizontal)
        Me.pnlAccountName.Location = New System.Drawing.Point(531, 12)
        Me.pnlAccountName.Name = "pnlAccountName"
        Me.pnlAccountName.Size = New System.Drawing.Size(60, 37)
        Me.pnlAccountName.TabIndex = 4
        Me.pnlAccountName.Visible = False
        '
        'cboAcGroup
        '
        Me.cboAcGroup.FormattingEnabled = True
        Me.cboAcGroup.Items.AddRange(New Object() {"General", "Capital", "Balance Sheet"})
        Me.cboAcGroup.Location = New System.Drawing.Point(241, 2)
        Me.cboAcGroup.Name = "cboAcGroup"
        Me.cboAcGroup.Size = New System.Drawing.Size(121, 21)
        Me.cboAcGroup.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(104, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Select Account Group"
        '
        'btnAssetName
        '
        Me.btnAssetName.BackColor = System.Drawing.Color.Transparent
        Me.btnAssetName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAssetName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAssetName.Location = New System.Drawing.Point(309, 12)
        Me.btnAssetName.Name = "btnAssetName"
        Me.btnAssetName.Size = New System.Drawing.Size(121, 24)
        Me.btnAssetName.TabIndex = 282
        Me.btnAssetName.Text = "Assets &Name"
        Me.ToolTip1.SetToolTip(Me.btnAssetName, "Click here to Add Asset Names")
        Me.btnAssetName.UseVisualStyleBackColor = False
        '
        'btnAccName
        '
        Me.btnAccName.BackColor = System.Drawing.Color.Transparent
        Me.btnAccName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAccName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAccName.Location = New System.Drawing.Point(187, 12)
        Me.btnAccName.Name = "btnAccName"
        Me.btnAccName.Size = New System.Drawing.Size(121, 24)
        Me.btnAccName.TabIndex = 281
        Me.btnAccName.Text = "&Account Name"
        Me.ToolTip1.SetToolTip(Me.btnAccName, "Click here to Add Account Names")
        Me.btnAccName.UseVisualStyleBackColor = False
        '
        'btnAccHead
        '
        Me.btnAccHead.BackColor = System.Drawing.Color.Transparent
        Me.btnAccHead.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAccHead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAccHead.Location = New System.Drawing.Point(64, 12)
        Me.btnAccHead.Name = "btnAccHead"
        Me.btnAccHead.Size = New System.Drawing.Size(121, 24)
        Me.btnAccHead.TabIndex = 280
        Me.btnAccHead.Text = "Accound &Head"
        Me.ToolTip1.SetToolTip(Me.btnAccHead, "Click here to add Account Head")
        Me.btnAccHead.UseVisualStyleBackColor = False
        '
        'pnlAccountHead
        '
        Me.pnlAccountHead.Controls.Add(Me.sprAccountHead)
        Me.pnlAccountHead.Location = New System.Drawing.Point(638, 17)
        Me.pnlAccountHead.Name = "pnlAccountHead"
        Me.pnlAccountHead.Size = New System.Drawing.Size(73, 19)
        Me.pnlAccountHead.TabIndex = 3
        Me.pnlAccountHead.Visible = False
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 561)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro - Financial DeskTop Option"
        CType(Me.sprAccountHead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAccountHead_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRHSHorizontal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRHSHorizontal_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprLHSHorizontal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprLHSHorizontal_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAssets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprAssets_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.pnlDep.ResumeLayout(False)
        Me.pnlAccountName.ResumeLayout(False)
        Me.pnlAccountName.PerformLayout()
        Me.pnlAccountHead.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sprAccountHead As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAccountHead_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents sprAssets As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAssets_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprLHSHorizontal As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprLHSHorizontal_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprRHSHorizontal As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprRHSHorizontal_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlDep As System.Windows.Forms.Panel
    Friend WithEvents pnlAccountName As System.Windows.Forms.Panel
    Friend WithEvents pnlAccountHead As System.Windows.Forms.Panel
    Friend WithEvents btnAssetName As System.Windows.Forms.Button
    Friend WithEvents btnAccName As System.Windows.Forms.Button
    Friend WithEvents btnAccHead As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cboAcGroup As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
