<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm10BD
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
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm10BD))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picTxt = New System.Windows.Forms.PictureBox()
        Me.picExcel = New System.Windows.Forms.PictureBox()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lblForm10IB = New System.Windows.Forms.LinkLabel()
        Me.btnValidate = New System.Windows.Forms.Button()
        Me.lblHint = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnExportExcel = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.picSearch = New System.Windows.Forms.PictureBox()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.sprDeducteeMaster = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteBulkRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertBulkRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprDeducteeMaster_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboReturnType = New System.Windows.Forms.ComboBox()
        Me.Panel1.SuspendLayout()
        CType(Me.picTxt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.sprDeducteeMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprDeducteeMaster_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cboReturnType)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.picTxt)
        Me.Panel1.Controls.Add(Me.picExcel)
        Me.Panel1.Controls.Add(Me.LinkLabel3)
        Me.Panel1.Controls.Add(Me.LinkLabel2)
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.lblForm10IB)
        Me.Panel1.Controls.Add(Me.btnValidate)
        Me.Panel1.Controls.Add(Me.lblHint)
        Me.Panel1.Controls.Add(Me.btnDelete)
        Me.Panel1.Controls.Add(Me.btnExportExcel)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.picSearch)
        Me.Panel1.Controls.Add(Me.txtSearch)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1697, 58)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(603, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 18)
        Me.Label1.TabIndex = 627
        Me.Label1.Text = "Import"
        '
        'picTxt
        '
        Me.picTxt.Image = My.Resources.Resources.Notepad
        Me.picTxt.Location = New System.Drawing.Point(636, 23)
        Me.picTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.picTxt.Name = "picTxt"
        Me.picTxt.Size = New System.Drawing.Size(32, 23)
        Me.picTxt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTxt.TabIndex = 626
        Me.picTxt.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picTxt, "Import Data from Text. If getting error while Importing data from excel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "then open" & _
        " excel file and Save as in  (Tab delimited)(.txt) file after that Import txt file" & _
        ".")
        '
        'picExcel
        '
        Me.picExcel.Image = My.Resources.Resources.Excel
        Me.picExcel.Location = New System.Drawing.Point(595, 23)
        Me.picExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.picExcel.Name = "picExcel"
        Me.picExcel.Size = New System.Drawing.Size(32, 23)
        Me.picExcel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picExcel.TabIndex = 625
        Me.picExcel.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picExcel, "Import Data from Excel Sheet")
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.Location = New System.Drawing.Point(1300, 37)
        Me.LinkLabel3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(87, 18)
        Me.LinkLabel3.TabIndex = 624
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Instruction"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(1297, 9)
        Me.LinkLabel2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(157, 18)
        Me.LinkLabel2.TabIndex = 623
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Download Template"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(1122, 9)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(142, 18)
        Me.LinkLabel1.TabIndex = 622
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "About Form 10BD"
        '
        'lblForm10IB
        '
        Me.lblForm10IB.AutoSize = True
        Me.lblForm10IB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForm10IB.Location = New System.Drawing.Point(1122, 36)
        Me.lblForm10IB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblForm10IB.Name = "lblForm10IB"
        Me.lblForm10IB.Size = New System.Drawing.Size(152, 18)
        Me.lblForm10IB.TabIndex = 621
        Me.lblForm10IB.TabStop = True
        Me.lblForm10IB.Text = "Upload Form 10BD"
        '
        'btnValidate
        '
        Me.btnValidate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnValidate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidate.Location = New System.Drawing.Point(349, 14)
        Me.btnValidate.Margin = New System.Windows.Forms.Padding(4)
        Me.btnValidate.Name = "btnValidate"
        Me.btnValidate.Size = New System.Drawing.Size(90, 32)
        Me.btnValidate.TabIndex = 620
        Me.btnValidate.Text = "&Validate"
        Me.btnValidate.UseVisualStyleBackColor = True
        '
        'lblHint
        '
        Me.lblHint.AutoSize = True
        Me.lblHint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHint.ForeColor = System.Drawing.Color.Red
        Me.lblHint.Location = New System.Drawing.Point(17, 53)
        Me.lblHint.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHint.Name = "lblHint"
        Me.lblHint.Size = New System.Drawing.Size(0, 18)
        Me.lblHint.TabIndex = 619
        '
        'btnDelete
        '
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.Color.Maroon
        Me.btnDelete.Location = New System.Drawing.Point(694, 14)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(95, 31)
        Me.btnDelete.TabIndex = 617
        Me.btnDelete.Text = "&Delete"
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Click here to Delete all Data showing in sheet.")
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnExportExcel
        '
        Me.btnExportExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExportExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportExcel.Location = New System.Drawing.Point(447, 14)
        Me.btnExportExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExportExcel.Name = "btnExportExcel"
        Me.btnExportExcel.Size = New System.Drawing.Size(124, 32)
        Me.btnExportExcel.TabIndex = 30
        Me.btnExportExcel.Text = "&Generate CSV"
        Me.ToolTip1.SetToolTip(Me.btnExportExcel, "Click here to Generate excel(CSV format) to Upload Income Tax Protal.")
        Me.btnExportExcel.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(1572, 12)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 32)
        Me.btnClose.TabIndex = 26
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(256, 14)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 32)
        Me.btnSave.TabIndex = 25
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'picSearch
        '
        Me.picSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSearch.Image = My.Resources.Resources.Search
        Me.picSearch.Location = New System.Drawing.Point(993, 13)
        Me.picSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.picSearch.Name = "picSearch"
        Me.picSearch.Size = New System.Drawing.Size(50, 27)
        Me.picSearch.TabIndex = 18
        Me.picSearch.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSearch, "Search PAN")
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(792, 13)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(198, 27)
        Me.txtSearch.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.txtSearch, "Enter here PAN to Search")
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.sprDeducteeMaster)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 58)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1697, 696)
        Me.Panel2.TabIndex = 1
        '
        'sprDeducteeMaster
        '
        Me.sprDeducteeMaster.About = "3.0.2004.2005"
        Me.sprDeducteeMaster.AccessibleDescription = "sprDeducteeMaster, Sheet1, Row 0, Column 0, "
        Me.sprDeducteeMaster.BackColor = System.Drawing.Color.Transparent
        Me.sprDeducteeMaster.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprDeducteeMaster.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprDeducteeMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprDeducteeMaster.EditModeReplace = True
        Me.sprDeducteeMaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeducteeMaster.Location = New System.Drawing.Point(0, 0)
        Me.sprDeducteeMaster.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDeducteeMaster.Name = "sprDeducteeMaster"
        Me.sprDeducteeMaster.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDeducteeMaster.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeducteeMaster_Sheet1})
        Me.sprDeducteeMaster.Size = New System.Drawing.Size(1697, 696)
        Me.sprDeducteeMaster.TabIndex = 1
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDeducteeMaster.TextTipAppearance = TipAppearance2
        Me.sprDeducteeMaster.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteRowToolStripMenuItem, Me.DeleteBulkRowToolStripMenuItem, Me.InsertBulkRowToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(188, 76)
        '
        'DeleteRowToolStripMenuItem
        '
        Me.DeleteRowToolStripMenuItem.Name = "DeleteRowToolStripMenuItem"
        Me.DeleteRowToolStripMenuItem.Size = New System.Drawing.Size(187, 24)
        Me.DeleteRowToolStripMenuItem.Text = "Delete Row"
        '
        'DeleteBulkRowToolStripMenuItem
        '
        Me.DeleteBulkRowToolStripMenuItem.Name = "DeleteBulkRowToolStripMenuItem"
        Me.DeleteBulkRowToolStripMenuItem.Size = New System.Drawing.Size(187, 24)
        Me.DeleteBulkRowToolStripMenuItem.Text = "Delete Bulk Row"
        '
        'InsertBulkRowToolStripMenuItem
        '
        Me.InsertBulkRowToolStripMenuItem.Name = "InsertBulkRowToolStripMenuItem"
        Me.InsertBulkRowToolStripMenuItem.Size = New System.Drawing.Size(187, 24)
        Me.InsertBulkRowToolStripMenuItem.Text = "Insert Bulk Row"
        '
        'sprDeducteeMaster_Sheet1
        '
        Me.sprDeducteeMaster_Sheet1.Reset()
        Me.sprDeducteeMaster_Sheet1.SheetName = "Sheet1"
        Me.sprDeducteeMaster_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDeducteeMaster_Sheet1.ColumnCount = 12
        Me.sprDeducteeMaster_Sheet1.RowCount = 2
        Me.sprDeducteeMaster_Sheet1.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.Red
        Me.sprDeducteeMaster_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Pre Acknowledgement Number (in Case of Revised only)"
        Me.sprDeducteeMaster_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "ID Code"
        Me.sprDeducteeMaster_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Unique Identification Number"
        Me.sprDeducteeMaster_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Section Code"
        Me.sprDeducteeMaster_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Unique Registration Number (URN)"
        Me.sprDeducteeMaster_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Date of Issuance of URN (dd/MM/yyyy)"
        Me.sprDeducteeMaster_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Name of donor"
        Me.sprDeducteeMaster_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Address of donor"
        Me.sprDeducteeMaster_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Donation Type"
        Me.sprDeducteeMaster_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Mode of receipt"
        Me.sprDeducteeMaster_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Amount of donation (Indian rupees)"
        Me.sprDeducteeMaster_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Revise"
        Me.sprDeducteeMaster_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeducteeMaster_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDeducteeMaster_Sheet1.ColumnHeader.Rows.Get(0).Height = 72.0!
        Me.sprDeducteeMaster_Sheet1.Columns.Get(0).BackColor = System.Drawing.SystemColors.Window
        Me.sprDeducteeMaster_Sheet1.Columns.Get(0).Label = "Pre Acknowledgement Number (in Case of Revised only)"
        Me.sprDeducteeMaster_Sheet1.Columns.Get(0).Width = 182.0!
        Me.sprDeducteeMaster_Sheet1.Columns.Get(1).AllowAutoFilter = True
        Me.sprDeducteeMaster_Sheet1.Columns.Get(1).BackColor = System.Drawing.SystemColors.Window
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.Items = New String() {"Permanent Account Number", "Aadhaar Number", "Tax Identification Number", "Passport number", "Elector's photo identity number", "Driving License number", "Ration card number"}
        ComboBoxCellType5.ListWidth = 0
        ComboBoxCellType5.MaxDrop = 10
        Me.sprDeducteeMaster_Sheet1.Columns.Get(1).CellType = ComboBoxCellType5
        Me.sprDeducteeMaster_Sheet1.Columns.Get(1).Label = "ID Code"
        Me.sprDeducteeMaster_Sheet1.Columns.Get(1).Width = 182.0!
        Me.sprDeducteeMaster_Sheet1.Columns.Get(2).AllowAutoFilter = True
        Me.sprDeducteeMaster_Sheet1.Columns.Get(2).BackColor = System.Drawing.SystemColors.Window
        Me.sprDeducteeMaster_Sheet1.Columns.Get(2).CellType = TextCellType1
        Me.sprDeducteeMaster_Sheet1.Columns.Get(2).Label = "Unique Identification Number"
        Me.sprDeducteeMaster_Sheet1.Columns.Get(2).Width = 182.0!
        Me.sprDeducteeMaster_Sheet1.Columns.Get(3).AllowAutoFilter = True
        Me.sprDeducteeMaster_Sheet1.Columns.Get(3).BackColor = System.Drawing.SystemColors.Window
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"Section 80G", "Section 35(1)(iia)", "Section 35(1)(ii)", "Section 35(1)(iii)"}
        ComboBoxCellType1.ListWidth = 0
        ComboBoxCellType1.MaxDrop = 10
        Me.sprDeducteeMaster_Sheet1.Columns.Get(3).CellType = ComboBoxCellType1
        Me.sprDeducteeMaster_Sheet1.Columns.Get(3).Label = "Section Code"
        Me.sprDeducteeMaster_Sheet1.Columns.Get(3).Width = 182.0!
        Me.sprDeducteeMaster_Sheet1.Columns.Get(4).AllowAutoFilter = True
        Me.sprDeducteeMaster_Sheet1.Columns.Get(4).BackColor = System.Drawing.SystemColors.Window
        Me.sprDeducteeMaster_Sheet1.Columns.Get(4).Label = "Unique Registration Number (URN)"
        Me.sprDeducteeMaster_Sheet1.Columns.Get(4).Width = 182.0!
        Me.sprDeducteeMaster_Sheet1.Columns.Get(5).AllowAutoFilter = True
        Me.sprDeducteeMaster_Sheet1.Columns.Get(5).BackColor = System.Drawing.SystemColors.Window
        MaskCellType1.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "##/##/####"
        Me.sprDeducteeMaster_Sheet1.Columns.Get(5).CellType = MaskCellType1
        Me.sprDeducteeMaster_Sheet1.Columns.Get(5).Label = "Date of Issuance of URN (dd/MM/yyyy)"
        Me.sprDeducteeMaster_Sheet1.Columns.Get(5).Width = 182.0!
        Me.sprDeducteeMaster_Sheet1.Columns.Get(6).AllowAutoFilter = True
        Me.sprDeducteeMaster_Sheet1.Columns.Get(6).BackColor = System.Drawing.SystemColors.Window
        Me.sprDeducteeMaster_Sheet1.Columns.Get(6).Label = "Name of donor"
        Me.sprDeducteeMaster_Sheet1.Columns.Get(6).Width = 182.0!
        Me.sprDeducteeMaster_Sheet1.Columns.Get(7).BackColor = System.Drawing.SystemColors.Window
        Me.sprDeducteeMaster_Sheet1.Columns.Get(7).Label = "Address of donor"
        Me.sprDeducteeMaster_Sheet1.Columns.Get(7).Width = 182.0!
        Me.sprDeducteeMaster_Sheet1.Columns.Get(8).AllowAutoFilter = True
        Me.sprDeducteeMaster_Sheet1.Columns.Get(8).BackColor = System.Drawing.SystemColors.Window
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Items = New String() {"Corpus", "Specific grant", "Others"}
        ComboBoxCellType6.ListWidth = 0
        Me.sprDeducteeMaster_Sheet1.Columns.Get(8).CellType = ComboBoxCellType6
        Me.sprDeducteeMaster_Sheet1.Columns.Get(8).Label = "Donation Type"
        Me.sprDeducteeMaster_Sheet1.Columns.Get(8).Width = 182.0!
        Me.sprDeducteeMaster_Sheet1.Columns.Get(9).AllowAutoFilter = True
        Me.sprDeducteeMaster_Sheet1.Columns.Get(9).BackColor = System.Drawing.SystemColors.Window
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"Cash", "Kind", "Electronic modes including account payee cheque/draft", "Others"}
        ComboBoxCellType2.ListWidth = 0
        Me.sprDeducteeMaster_Sheet1.Columns.Get(9).CellType = ComboBoxCellType2
        Me.sprDeducteeMaster_Sheet1.Columns.Get(9).Label = "Mode of receipt"
        Me.sprDeducteeMaster_Sheet1.Columns.Get(9).Width = 182.0!
        Me.sprDeducteeMaster_Sheet1.Columns.Get(10).BackColor = System.Drawing.SystemColors.Window
        Me.sprDeducteeMaster_Sheet1.Columns.Get(10).Label = "Amount of donation (Indian rupees)"
        Me.sprDeducteeMaster_Sheet1.Columns.Get(10).Width = 182.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Items = New String() {"Revise", "Delete"}
        Me.sprDeducteeMaster_Sheet1.Columns.Get(11).CellType = ComboBoxCellType3
        Me.sprDeducteeMaster_Sheet1.Columns.Get(11).Label = "Revise"
        Me.sprDeducteeMaster_Sheet1.Columns.Get(11).Width = 134.0!
        Me.sprDeducteeMaster_Sheet1.DataAutoCellTypes = False
        Me.sprDeducteeMaster_Sheet1.DataAutoHeadings = False
        Me.sprDeducteeMaster_Sheet1.DataAutoSizeColumns = False
        Me.sprDeducteeMaster_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeducteeMaster_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprDeducteeMaster_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprDeducteeMaster_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprDeducteeMaster_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeducteeMaster_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDeducteeMaster_Sheet1.Rows.Get(0).Height = 29.0!
        Me.sprDeducteeMaster_Sheet1.Rows.Get(1).Height = 29.0!
        Me.sprDeducteeMaster_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeducteeMaster_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDeducteeMaster_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(12, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 18)
        Me.Label2.TabIndex = 628
        Me.Label2.Text = "Return Type"
        '
        'cboReturnType
        '
        Me.cboReturnType.FormattingEnabled = True
        Me.cboReturnType.Items.AddRange(New Object() {"Original", "Revised"})
        Me.cboReturnType.Location = New System.Drawing.Point(117, 18)
        Me.cboReturnType.Name = "cboReturnType"
        Me.cboReturnType.Size = New System.Drawing.Size(121, 24)
        Me.cboReturnType.TabIndex = 629
        '
        'frm10BD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1697, 754)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm10BD"
        Me.Text = "Form 10BD"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picTxt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.sprDeducteeMaster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprDeducteeMaster_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents picSearch As System.Windows.Forms.PictureBox
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents sprDeducteeMaster As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDeducteeMaster_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteBulkRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertBulkRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnExportExcel As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblHint As System.Windows.Forms.Label
    Friend WithEvents btnValidate As System.Windows.Forms.Button
    Friend WithEvents lblForm10IB As LinkLabel
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents LinkLabel3 As LinkLabel
    Friend WithEvents picTxt As PictureBox
    Friend WithEvents picExcel As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cboReturnType As ComboBox
    Friend WithEvents Label2 As Label
End Class
