<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFileManager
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFileManager))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType4 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PicSearch = New System.Windows.Forms.PictureBox()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.lblFilePath = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSaveFile = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.sprFileManager = New FarPoint.Win.Spread.FpSpread()
        Me.sprFileManager_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PicAssesseeSerach = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFileSearch = New System.Windows.Forms.TextBox()
        Me.sprfilebrowse = New FarPoint.Win.Spread.FpSpread()
        Me.sprfilebrowse_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnbrowse = New System.Windows.Forms.Button()
        Me.txtStartupPath = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFileManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFileManager_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.PicAssesseeSerach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprfilebrowse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprfilebrowse_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblMsg)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.PicSearch)
        Me.Panel1.Controls.Add(Me.txtSearch)
        Me.Panel1.Controls.Add(Me.btnShow)
        Me.Panel1.Controls.Add(Me.lblFilePath)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnSaveFile)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.sprFileManager)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(844, 576)
        Me.Panel1.TabIndex = 16
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMsg.Location = New System.Drawing.Point(61, 51)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(461, 93)
        Me.lblMsg.TabIndex = 314
        Me.lblMsg.Text = resources.GetString("lblMsg.Text")
        Me.lblMsg.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.help
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(55, 17)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(25, 21)
        Me.PictureBox1.TabIndex = 313
        Me.PictureBox1.TabStop = False
        '
        'PicSearch
        '
        Me.PicSearch.BackgroundImage = My.Resources.Resources.Search
        Me.PicSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicSearch.Location = New System.Drawing.Point(251, 527)
        Me.PicSearch.Name = "PicSearch"
        Me.PicSearch.Size = New System.Drawing.Size(25, 21)
        Me.PicSearch.TabIndex = 312
        Me.PicSearch.TabStop = False
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Location = New System.Drawing.Point(63, 527)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(182, 20)
        Me.txtSearch.TabIndex = 311
        '
        'btnShow
        '
        Me.btnShow.BackColor = System.Drawing.Color.Transparent
        Me.btnShow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShow.Location = New System.Drawing.Point(330, 527)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(83, 27)
        Me.btnShow.TabIndex = 31
        Me.btnShow.Text = "&Show All"
        Me.btnShow.UseVisualStyleBackColor = False
        '
        'lblFilePath
        '
        Me.lblFilePath.AutoSize = True
        Me.lblFilePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilePath.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblFilePath.Location = New System.Drawing.Point(461, 17)
        Me.lblFilePath.Name = "lblFilePath"
        Me.lblFilePath.Size = New System.Drawing.Size(0, 15)
        Me.lblFilePath.TabIndex = 30
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(500, 527)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(78, 27)
        Me.btnClose.TabIndex = 29
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnSaveFile
        '
        Me.btnSaveFile.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveFile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveFile.Location = New System.Drawing.Point(418, 527)
        Me.btnSaveFile.Name = "btnSaveFile"
        Me.btnSaveFile.Size = New System.Drawing.Size(78, 27)
        Me.btnSaveFile.TabIndex = 28
        Me.btnSaveFile.Text = "&Save"
        Me.btnSaveFile.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(86, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(370, 15)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Save any types of file for future references. File Saved in "
        '
        'sprFileManager
        '
        Me.sprFileManager.About = "3.0.2004.2005"
        Me.sprFileManager.AccessibleDescription = "sprFileManager, Sheet1, Row 0, Column 0, "
        Me.sprFileManager.BackColor = System.Drawing.Color.Transparent
        Me.sprFileManager.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprFileManager.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprFileManager.EditModeReplace = True
        Me.sprFileManager.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFileManager.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprFileManager.Location = New System.Drawing.Point(61, 51)
        Me.sprFileManager.Name = "sprFileManager"
        Me.sprFileManager.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprFileManager.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprFileManager_Sheet1})
        Me.sprFileManager.Size = New System.Drawing.Size(658, 470)
        Me.sprFileManager.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprFileManager.TextTipAppearance = TipAppearance1
        Me.sprFileManager.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprFileManager.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprFileManager_Sheet1
        '
        Me.sprFileManager_Sheet1.Reset()
        Me.sprFileManager_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprFileManager_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprFileManager_Sheet1.ColumnCount = 6
        Me.sprFileManager_Sheet1.RowCount = 20
        Me.sprFileManager_Sheet1.Cells.Get(0, 1).Value = ""
        Me.sprFileManager_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "ID"
        Me.sprFileManager_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Description"
        Me.sprFileManager_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "File Name *"
        Me.sprFileManager_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Open/Save File"
        Me.sprFileManager_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "  "
        Me.sprFileManager_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "  "
        Me.sprFileManager_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFileManager_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFileManager_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprFileManager_Sheet1.ColumnHeader.Rows.Get(0).Height = 27.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = 0.0R
        Me.sprFileManager_Sheet1.Columns.Get(0).CellType = NumberCellType1
        Me.sprFileManager_Sheet1.Columns.Get(0).Label = "ID"
        Me.sprFileManager_Sheet1.Columns.Get(0).Visible = False
        Me.sprFileManager_Sheet1.Columns.Get(0).Width = 44.0!
        Me.sprFileManager_Sheet1.Columns.Get(1).AllowAutoFilter = True
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Editable = True
        ComboBoxCellType1.Items = New String() {"Certificate of Incorporation in case of Company", "Computation Sheet", "Copy of Partenr Ship Deed/MOU/Society by laws etc", "ITR Return", "TDS/TCS Details [26AS File]", "Passport Photo", "PAN Card", "Address Proof", "Intimation u/s 154"}
        ComboBoxCellType1.ListWidth = 0
        ComboBoxCellType1.MaxDrop = 20
        Me.sprFileManager_Sheet1.Columns.Get(1).CellType = ComboBoxCellType1
        Me.sprFileManager_Sheet1.Columns.Get(1).Label = "Description"
        Me.sprFileManager_Sheet1.Columns.Get(1).Width = 215.0!
        Me.sprFileManager_Sheet1.Columns.Get(2).AllowAutoFilter = True
        Me.sprFileManager_Sheet1.Columns.Get(2).AllowAutoSort = True
        Me.sprFileManager_Sheet1.Columns.Get(2).Label = "File Name *"
        Me.sprFileManager_Sheet1.Columns.Get(2).Width = 168.0!
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "Save File"
        Me.sprFileManager_Sheet1.Columns.Get(3).CellType = ButtonCellType1
        Me.sprFileManager_Sheet1.Columns.Get(3).Label = "Open/Save File"
        Me.sprFileManager_Sheet1.Columns.Get(3).Width = 90.0!
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.Text = "Delete File"
        Me.sprFileManager_Sheet1.Columns.Get(4).CellType = ButtonCellType2
        Me.sprFileManager_Sheet1.Columns.Get(4).Label = "  "
        Me.sprFileManager_Sheet1.Columns.Get(4).Width = 113.0!
        Me.sprFileManager_Sheet1.Columns.Get(5).Label = "  "
        Me.sprFileManager_Sheet1.Columns.Get(5).Locked = True
        Me.sprFileManager_Sheet1.Columns.Get(5).Width = 1.0!
        Me.sprFileManager_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprFileManager_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprFileManager_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFileManager_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFileManager_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprFileManager_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFileManager_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprFileManager_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(134, 92)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripMenuItem1.Text = "Add Row"
        Me.ToolStripMenuItem1.Visible = False
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripMenuItem2.Text = "Delete Row"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripMenuItem3.Text = "Preview"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripMenuItem4.Text = "Print"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(858, 608)
        Me.TabControl1.TabIndex = 17
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(850, 582)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "File Manager"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.PicAssesseeSerach)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.txtFileSearch)
        Me.TabPage3.Controls.Add(Me.sprfilebrowse)
        Me.TabPage3.Controls.Add(Me.btnbrowse)
        Me.TabPage3.Controls.Add(Me.txtStartupPath)
        Me.TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(850, 582)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Manage Folders"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkRed
        Me.Label2.Location = New System.Drawing.Point(28, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(484, 15)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Note - Browse the folder (Directory) to view all files and Open / Delete that."
        '
        'PicAssesseeSerach
        '
        Me.PicAssesseeSerach.BackgroundImage = My.Resources.Resources.Search
        Me.PicAssesseeSerach.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicAssesseeSerach.Location = New System.Drawing.Point(801, 32)
        Me.PicAssesseeSerach.Name = "PicAssesseeSerach"
        Me.PicAssesseeSerach.Size = New System.Drawing.Size(36, 21)
        Me.PicAssesseeSerach.TabIndex = 35
        Me.PicAssesseeSerach.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicAssesseeSerach, "Search data in below table as per files name.")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 16)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Browse Folder"
        '
        'txtFileSearch
        '
        Me.txtFileSearch.Location = New System.Drawing.Point(587, 31)
        Me.txtFileSearch.Name = "txtFileSearch"
        Me.txtFileSearch.Size = New System.Drawing.Size(211, 22)
        Me.txtFileSearch.TabIndex = 8
        '
        'sprfilebrowse
        '
        Me.sprfilebrowse.About = "3.0.2004.2005"
        Me.sprfilebrowse.AccessibleDescription = "sprfilebrowse, Sheet1, Row 0, Column 0, "
        Me.sprfilebrowse.BackColor = System.Drawing.Color.Transparent
        Me.sprfilebrowse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprfilebrowse.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprfilebrowse.EditModeReplace = True
        Me.sprfilebrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprfilebrowse.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprfilebrowse.Location = New System.Drawing.Point(28, 57)
        Me.sprfilebrowse.Name = "sprfilebrowse"
        Me.sprfilebrowse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprfilebrowse.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprfilebrowse_Sheet1})
        Me.sprfilebrowse.Size = New System.Drawing.Size(814, 517)
        Me.sprfilebrowse.TabIndex = 7
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprfilebrowse.TextTipAppearance = TipAppearance2
        Me.sprfilebrowse.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprfilebrowse.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprfilebrowse_Sheet1
        '
        Me.sprfilebrowse_Sheet1.Reset()
        Me.sprfilebrowse_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprfilebrowse_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprfilebrowse_Sheet1.ColumnCount = 4
        Me.sprfilebrowse_Sheet1.RowCount = 1
        Me.sprfilebrowse_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Assessee Name"
        Me.sprfilebrowse_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "File's Name"
        Me.sprfilebrowse_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Open File"
        Me.sprfilebrowse_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Delete File"
        Me.sprfilebrowse_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprfilebrowse_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprfilebrowse_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprfilebrowse_Sheet1.ColumnHeader.Rows.Get(0).Height = 27.0!
        Me.sprfilebrowse_Sheet1.Columns.Get(0).Label = "Assessee Name"
        Me.sprfilebrowse_Sheet1.Columns.Get(0).Width = 263.0!
        Me.sprfilebrowse_Sheet1.Columns.Get(1).Label = "File's Name"
        Me.sprfilebrowse_Sheet1.Columns.Get(1).Width = 301.0!
        ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType3.Text = "Open"
        Me.sprfilebrowse_Sheet1.Columns.Get(2).CellType = ButtonCellType3
        Me.sprfilebrowse_Sheet1.Columns.Get(2).Label = "Open File"
        Me.sprfilebrowse_Sheet1.Columns.Get(2).Width = 74.0!
        ButtonCellType4.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType4.Text = "Delete"
        Me.sprfilebrowse_Sheet1.Columns.Get(3).CellType = ButtonCellType4
        Me.sprfilebrowse_Sheet1.Columns.Get(3).Label = "Delete File"
        Me.sprfilebrowse_Sheet1.Columns.Get(3).Width = 65.0!
        Me.sprfilebrowse_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprfilebrowse_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprfilebrowse_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprfilebrowse_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprfilebrowse_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprfilebrowse_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprfilebrowse_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprfilebrowse_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnbrowse
        '
        Me.btnbrowse.BackColor = System.Drawing.Color.Transparent
        Me.btnbrowse.Location = New System.Drawing.Point(496, 28)
        Me.btnbrowse.Name = "btnbrowse"
        Me.btnbrowse.Size = New System.Drawing.Size(32, 25)
        Me.btnbrowse.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.btnbrowse, "Click here to browse the folder and view files in below table.")
        Me.btnbrowse.UseVisualStyleBackColor = False
        '
        'txtStartupPath
        '
        Me.txtStartupPath.Location = New System.Drawing.Point(127, 28)
        Me.txtStartupPath.Multiline = True
        Me.txtStartupPath.Name = "txtStartupPath"
        Me.txtStartupPath.ReadOnly = True
        Me.txtStartupPath.Size = New System.Drawing.Size(367, 25)
        Me.txtStartupPath.TabIndex = 5
        '
        'frmFileManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(858, 608)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmFileManager"
        Me.Text = "TaxPro File Manager"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFileManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFileManager_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.PicAssesseeSerach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprfilebrowse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprfilebrowse_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSearch As System.Windows.Forms.PictureBox
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents lblFilePath As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSaveFile As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents sprFileManager As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprFileManager_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txtFileSearch As System.Windows.Forms.TextBox
    Friend WithEvents sprfilebrowse As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprfilebrowse_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnbrowse As System.Windows.Forms.Button
    Friend WithEvents txtStartupPath As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PicAssesseeSerach As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
