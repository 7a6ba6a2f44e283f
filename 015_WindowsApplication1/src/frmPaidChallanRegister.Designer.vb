<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPaidChallanRegister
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
        Dim BevelBorder1 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder2 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder3 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder4 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder5 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder6 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder7 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder8 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder9 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder10 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder11 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPaidChallanRegister))
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim BevelBorder12 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder13 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder14 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder15 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder16 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder17 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder18 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder19 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder20 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder21 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder22 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder23 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder24 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder25 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder26 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder27 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder28 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder29 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder30 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Dim BevelBorder31 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ButtonFace, System.Drawing.SystemColors.ControlDark)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cboSearch = New System.Windows.Forms.ComboBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.grbFillData = New System.Windows.Forms.GroupBox()
        Me.cboChallanAY = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rdoALL = New System.Windows.Forms.RadioButton()
        Me.lblAsseName = New System.Windows.Forms.Label()
        Me.rdoSelected = New System.Windows.Forms.RadioButton()
        Me.AllAY = New System.Windows.Forms.CheckBox()
        Me.btnFillData = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.BtnImportExcel = New System.Windows.Forms.Button()
        Me.btnExportToExcel = New System.Windows.Forms.Button()
        Me.lblRecord = New System.Windows.Forms.Label()
        Me.PicPanSearch = New System.Windows.Forms.PictureBox()
        Me.txtChnSearch = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.sprChallanDetails = New FarPoint.Win.Spread.FpSpread()
        Me.CMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExportInExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.Preview = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprChallanDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.grbFillData.SuspendLayout()
        CType(Me.PicPanSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.sprChallanDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMenu.SuspendLayout()
        CType(Me.sprChallanDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cboSearch)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.grbFillData)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.BtnImportExcel)
        Me.Panel1.Controls.Add(Me.btnExportToExcel)
        Me.Panel1.Controls.Add(Me.lblRecord)
        Me.Panel1.Controls.Add(Me.PicPanSearch)
        Me.Panel1.Controls.Add(Me.txtChnSearch)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1924, 104)
        Me.Panel1.TabIndex = 0
        '
        'cboSearch
        '
        Me.cboSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearch.FormattingEnabled = True
        Me.cboSearch.Items.AddRange(New Object() {"Name", "PAN", "File No", "Amount"})
        Me.cboSearch.Location = New System.Drawing.Point(1423, 66)
        Me.cboSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(133, 25)
        Me.cboSearch.TabIndex = 57
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(1117, 60)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(132, 29)
        Me.btnClose.TabIndex = 56
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'grbFillData
        '
        Me.grbFillData.Controls.Add(Me.cboChallanAY)
        Me.grbFillData.Controls.Add(Me.Label2)
        Me.grbFillData.Controls.Add(Me.rdoALL)
        Me.grbFillData.Controls.Add(Me.lblAsseName)
        Me.grbFillData.Controls.Add(Me.rdoSelected)
        Me.grbFillData.Controls.Add(Me.AllAY)
        Me.grbFillData.Controls.Add(Me.btnFillData)
        Me.grbFillData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbFillData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grbFillData.Location = New System.Drawing.Point(3, 3)
        Me.grbFillData.Name = "grbFillData"
        Me.grbFillData.Size = New System.Drawing.Size(608, 94)
        Me.grbFillData.TabIndex = 9
        Me.grbFillData.TabStop = False
        Me.grbFillData.Text = "Fill Data From Tax Details"
        '
        'cboChallanAY
        '
        Me.cboChallanAY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChallanAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboChallanAY.ForeColor = System.Drawing.Color.Black
        Me.cboChallanAY.FormattingEnabled = True
        Me.cboChallanAY.Location = New System.Drawing.Point(71, 22)
        Me.cboChallanAY.Margin = New System.Windows.Forms.Padding(4)
        Me.cboChallanAY.Name = "cboChallanAY"
        Me.cboChallanAY.Size = New System.Drawing.Size(131, 26)
        Me.cboChallanAY.TabIndex = 44
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(22, 26)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 18)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "&A.Y."
        '
        'rdoALL
        '
        Me.rdoALL.AutoSize = True
        Me.rdoALL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoALL.ForeColor = System.Drawing.Color.Black
        Me.rdoALL.Location = New System.Drawing.Point(300, 22)
        Me.rdoALL.Name = "rdoALL"
        Me.rdoALL.Size = New System.Drawing.Size(113, 22)
        Me.rdoALL.TabIndex = 46
        Me.rdoALL.Text = "All Assessee"
        Me.rdoALL.UseVisualStyleBackColor = True
        '
        'lblAsseName
        '
        Me.lblAsseName.AutoSize = True
        Me.lblAsseName.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAsseName.ForeColor = System.Drawing.Color.Blue
        Me.lblAsseName.Location = New System.Drawing.Point(210, 60)
        Me.lblAsseName.Name = "lblAsseName"
        Me.lblAsseName.Size = New System.Drawing.Size(123, 17)
        Me.lblAsseName.TabIndex = 52
        Me.lblAsseName.Text = "Assessee Name"
        Me.lblAsseName.Visible = False
        '
        'rdoSelected
        '
        Me.rdoSelected.AutoSize = True
        Me.rdoSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoSelected.ForeColor = System.Drawing.Color.Black
        Me.rdoSelected.Location = New System.Drawing.Point(428, 22)
        Me.rdoSelected.Name = "rdoSelected"
        Me.rdoSelected.Size = New System.Drawing.Size(155, 22)
        Me.rdoSelected.TabIndex = 47
        Me.rdoSelected.Text = "Selected Assessee"
        Me.rdoSelected.UseVisualStyleBackColor = True
        '
        'AllAY
        '
        Me.AllAY.AutoSize = True
        Me.AllAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AllAY.ForeColor = System.Drawing.Color.Black
        Me.AllAY.Location = New System.Drawing.Point(208, 24)
        Me.AllAY.Name = "AllAY"
        Me.AllAY.Size = New System.Drawing.Size(67, 22)
        Me.AllAY.TabIndex = 50
        Me.AllAY.Text = "All AY"
        Me.AllAY.UseVisualStyleBackColor = True
        '
        'btnFillData
        '
        Me.btnFillData.BackColor = System.Drawing.Color.Transparent
        Me.btnFillData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFillData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFillData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFillData.ForeColor = System.Drawing.Color.Black
        Me.btnFillData.Location = New System.Drawing.Point(70, 54)
        Me.btnFillData.Name = "btnFillData"
        Me.btnFillData.Size = New System.Drawing.Size(132, 29)
        Me.btnFillData.TabIndex = 48
        Me.btnFillData.Text = "Fill Data"
        Me.btnFillData.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(697, 60)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(132, 29)
        Me.btnSave.TabIndex = 55
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'BtnImportExcel
        '
        Me.BtnImportExcel.BackColor = System.Drawing.Color.Transparent
        Me.BtnImportExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnImportExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnImportExcel.Location = New System.Drawing.Point(978, 60)
        Me.BtnImportExcel.Name = "BtnImportExcel"
        Me.BtnImportExcel.Size = New System.Drawing.Size(132, 29)
        Me.BtnImportExcel.TabIndex = 54
        Me.BtnImportExcel.Text = "Import Excel"
        Me.BtnImportExcel.UseVisualStyleBackColor = False
        '
        'btnExportToExcel
        '
        Me.btnExportToExcel.BackColor = System.Drawing.Color.Transparent
        Me.btnExportToExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExportToExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportToExcel.Location = New System.Drawing.Point(837, 60)
        Me.btnExportToExcel.Name = "btnExportToExcel"
        Me.btnExportToExcel.Size = New System.Drawing.Size(132, 29)
        Me.btnExportToExcel.TabIndex = 53
        Me.btnExportToExcel.Text = "Export To Excel"
        Me.btnExportToExcel.UseVisualStyleBackColor = False
        '
        'lblRecord
        '
        Me.lblRecord.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecord.ForeColor = System.Drawing.Color.Blue
        Me.lblRecord.Location = New System.Drawing.Point(1420, 24)
        Me.lblRecord.Name = "lblRecord"
        Me.lblRecord.Size = New System.Drawing.Size(335, 23)
        Me.lblRecord.TabIndex = 49
        Me.lblRecord.Text = "Record : 0"
        '
        'PicPanSearch
        '
        Me.PicPanSearch.BackgroundImage = My.Resources.Resources.Search
        Me.PicPanSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicPanSearch.Location = New System.Drawing.Point(1811, 64)
        Me.PicPanSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.PicPanSearch.Name = "PicPanSearch"
        Me.PicPanSearch.Size = New System.Drawing.Size(48, 26)
        Me.PicPanSearch.TabIndex = 43
        Me.PicPanSearch.TabStop = False
        '
        'txtChnSearch
        '
        Me.txtChnSearch.Location = New System.Drawing.Point(1564, 67)
        Me.txtChnSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtChnSearch.Name = "txtChnSearch"
        Me.txtChnSearch.Size = New System.Drawing.Size(241, 22)
        Me.txtChnSearch.TabIndex = 42
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(638, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(709, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Advance Tax And Self-Assessment Tax Paid Challan Details"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.sprChallanDetails)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 104)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1924, 711)
        Me.Panel2.TabIndex = 1
        '
        'sprChallanDetails
        '
        Me.sprChallanDetails.About = "3.0.2004.2005"
        Me.sprChallanDetails.AccessibleDescription = "sprChallanDetails, Sheet1, Row 0, Column 0, "
        Me.sprChallanDetails.BackColor = System.Drawing.SystemColors.Control
        Me.sprChallanDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprChallanDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.None
        Me.sprChallanDetails.ContextMenuStrip = Me.CMenu
        Me.sprChallanDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprChallanDetails.EditModeReplace = True
        Me.sprChallanDetails.Location = New System.Drawing.Point(0, 0)
        Me.sprChallanDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprChallanDetails.Name = "sprChallanDetails"
        Me.sprChallanDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprChallanDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprChallanDetails_Sheet1})
        Me.sprChallanDetails.Size = New System.Drawing.Size(1922, 709)
        Me.sprChallanDetails.TabIndex = 8
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprChallanDetails.TextTipAppearance = TipAppearance1
        '
        'CMenu
        '
        Me.CMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.CMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportInExcel, Me.Preview, Me.DeleteRowToolStripMenuItem})
        Me.CMenu.Name = "CMenu"
        Me.CMenu.Size = New System.Drawing.Size(176, 76)
        '
        'ExportInExcel
        '
        Me.ExportInExcel.Name = "ExportInExcel"
        Me.ExportInExcel.Size = New System.Drawing.Size(175, 24)
        Me.ExportInExcel.Text = "Export in Excel"
        '
        'Preview
        '
        Me.Preview.Name = "Preview"
        Me.Preview.Size = New System.Drawing.Size(175, 24)
        Me.Preview.Text = "Preview"
        '
        'DeleteRowToolStripMenuItem
        '
        Me.DeleteRowToolStripMenuItem.Name = "DeleteRowToolStripMenuItem"
        Me.DeleteRowToolStripMenuItem.Size = New System.Drawing.Size(175, 24)
        Me.DeleteRowToolStripMenuItem.Text = "Delete Row"
        '
        'sprChallanDetails_Sheet1
        '
        Me.sprChallanDetails_Sheet1.Reset()
        Me.sprChallanDetails_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprChallanDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprChallanDetails_Sheet1.ColumnCount = 12
        Me.sprChallanDetails_Sheet1.RowCount = 20
        Me.sprChallanDetails_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.White
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Border = BevelBorder1
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Assessee No"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Border = BevelBorder2
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "AY "
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Border = BevelBorder3
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Assessee Name"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Border = BevelBorder4
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "PAN No."
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "File No."
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Border = BevelBorder5
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Type of Payment"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 6).Border = BevelBorder6
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Adv Tax Installment No."
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 7).Border = BevelBorder7
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Challan Amount"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 8).Border = BevelBorder8
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Date of Payment"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 9).Border = BevelBorder9
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Deposited in Bank Branch Name"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 10).Border = BevelBorder10
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "BSR Code"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 11).Border = BevelBorder11
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Challan Serial No."
        Me.sprChallanDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprChallanDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 36.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(0).AllowAutoFilter = True
        Me.sprChallanDetails_Sheet1.Columns.Get(0).AllowAutoSort = True
        Me.sprChallanDetails_Sheet1.Columns.Get(0).Label = "Assessee No"
        Me.sprChallanDetails_Sheet1.Columns.Get(0).Locked = True
        Me.sprChallanDetails_Sheet1.Columns.Get(0).Visible = False
        Me.sprChallanDetails_Sheet1.Columns.Get(0).Width = 121.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(1).AllowAutoFilter = True
        Me.sprChallanDetails_Sheet1.Columns.Get(1).AllowAutoSort = True
        Me.sprChallanDetails_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.White
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "####-##"
        Me.sprChallanDetails_Sheet1.Columns.Get(1).CellType = MaskCellType1
        Me.sprChallanDetails_Sheet1.Columns.Get(1).Label = "AY "
        Me.sprChallanDetails_Sheet1.Columns.Get(1).Locked = False
        Me.sprChallanDetails_Sheet1.Columns.Get(1).Width = 89.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(2).AllowAutoFilter = True
        Me.sprChallanDetails_Sheet1.Columns.Get(2).AllowAutoSort = True
        Me.sprChallanDetails_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.White
        TextCellType1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.sprChallanDetails_Sheet1.Columns.Get(2).CellType = TextCellType1
        Me.sprChallanDetails_Sheet1.Columns.Get(2).Label = "Assessee Name"
        Me.sprChallanDetails_Sheet1.Columns.Get(2).Locked = False
        Me.sprChallanDetails_Sheet1.Columns.Get(2).Width = 119.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(3).AllowAutoFilter = True
        Me.sprChallanDetails_Sheet1.Columns.Get(3).AllowAutoSort = True
        Me.sprChallanDetails_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.White
        TextCellType2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType2.MaxLength = 10
        Me.sprChallanDetails_Sheet1.Columns.Get(3).CellType = TextCellType2
        Me.sprChallanDetails_Sheet1.Columns.Get(3).Label = "PAN No."
        Me.sprChallanDetails_Sheet1.Columns.Get(3).Locked = False
        Me.sprChallanDetails_Sheet1.Columns.Get(3).Width = 133.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(4).AllowAutoFilter = True
        Me.sprChallanDetails_Sheet1.Columns.Get(4).Label = "File No."
        Me.sprChallanDetails_Sheet1.Columns.Get(4).Width = 84.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(5).AllowAutoFilter = True
        Me.sprChallanDetails_Sheet1.Columns.Get(5).AllowAutoSort = True
        Me.sprChallanDetails_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.White
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Editable = True
        ComboBoxCellType1.Items = New String() {"Adv Tax (100)", "SA Tax (300)", "Other( Specify)"}
        Me.sprChallanDetails_Sheet1.Columns.Get(5).CellType = ComboBoxCellType1
        Me.sprChallanDetails_Sheet1.Columns.Get(5).Label = "Type of Payment"
        Me.sprChallanDetails_Sheet1.Columns.Get(5).Locked = False
        Me.sprChallanDetails_Sheet1.Columns.Get(5).Width = 126.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(6).AllowAutoFilter = True
        Me.sprChallanDetails_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.White
        Me.sprChallanDetails_Sheet1.Columns.Get(6).Label = "Adv Tax Installment No."
        Me.sprChallanDetails_Sheet1.Columns.Get(6).Locked = False
        Me.sprChallanDetails_Sheet1.Columns.Get(6).Width = 127.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(7).AllowAutoFilter = True
        Me.sprChallanDetails_Sheet1.Columns.Get(7).AllowAutoSort = True
        Me.sprChallanDetails_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.White
        Me.sprChallanDetails_Sheet1.Columns.Get(7).CellType = NumberCellType1
        Me.sprChallanDetails_Sheet1.Columns.Get(7).Label = "Challan Amount"
        Me.sprChallanDetails_Sheet1.Columns.Get(7).Locked = False
        Me.sprChallanDetails_Sheet1.Columns.Get(7).Width = 128.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(8).AllowAutoFilter = True
        Me.sprChallanDetails_Sheet1.Columns.Get(8).AllowAutoSort = True
        DateTimeCellType1.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType1.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2014, 4, 28, 11, 52, 58, 0)
        DateTimeCellType1.TimeDefault = New Date(2014, 4, 28, 11, 52, 58, 0)
        Me.sprChallanDetails_Sheet1.Columns.Get(8).CellType = DateTimeCellType1
        Me.sprChallanDetails_Sheet1.Columns.Get(8).Label = "Date of Payment"
        Me.sprChallanDetails_Sheet1.Columns.Get(8).Locked = False
        Me.sprChallanDetails_Sheet1.Columns.Get(8).Width = 139.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(9).AllowAutoFilter = True
        Me.sprChallanDetails_Sheet1.Columns.Get(9).AllowAutoSort = True
        TextCellType3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.sprChallanDetails_Sheet1.Columns.Get(9).CellType = TextCellType3
        Me.sprChallanDetails_Sheet1.Columns.Get(9).Label = "Deposited in Bank Branch Name"
        Me.sprChallanDetails_Sheet1.Columns.Get(9).Locked = False
        Me.sprChallanDetails_Sheet1.Columns.Get(9).Width = 162.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(10).AllowAutoFilter = True
        Me.sprChallanDetails_Sheet1.Columns.Get(10).AllowAutoSort = True
        TextCellType4.MaxLength = 10
        Me.sprChallanDetails_Sheet1.Columns.Get(10).CellType = TextCellType4
        Me.sprChallanDetails_Sheet1.Columns.Get(10).Label = "BSR Code"
        Me.sprChallanDetails_Sheet1.Columns.Get(10).Locked = False
        Me.sprChallanDetails_Sheet1.Columns.Get(10).Width = 104.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(11).AllowAutoFilter = True
        Me.sprChallanDetails_Sheet1.Columns.Get(11).AllowAutoSort = True
        Me.sprChallanDetails_Sheet1.Columns.Get(11).Label = "Challan Serial No."
        Me.sprChallanDetails_Sheet1.Columns.Get(11).Locked = False
        Me.sprChallanDetails_Sheet1.Columns.Get(11).Width = 128.0!
        Me.sprChallanDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprChallanDetails_Sheet1.Protect = False
        Me.sprChallanDetails_Sheet1.RowHeader.Cells.Get(0, 0).Border = BevelBorder12
        Me.sprChallanDetails_Sheet1.RowHeader.Cells.Get(1, 0).Border = BevelBorder13
        Me.sprChallanDetails_Sheet1.RowHeader.Cells.Get(2, 0).Border = BevelBorder14
        Me.sprChallanDetails_Sheet1.RowHeader.Cells.Get(3, 0).Border = BevelBorder15
        Me.sprChallanDetails_Sheet1.RowHeader.Cells.Get(4, 0).Border = BevelBorder16
        Me.sprChallanDetails_Sheet1.RowHeader.Cells.Get(5, 0).Border = BevelBorder17
        Me.sprChallanDetails_Sheet1.RowHeader.Cells.Get(6, 0).Border = BevelBorder18
        Me.sprChallanDetails_Sheet1.RowHeader.Cells.Get(7, 0).Border = BevelBorder19
        Me.sprChallanDetails_Sheet1.RowHeader.Cells.Get(8, 0).Border = BevelBorder20
        Me.sprChallanDetails_Sheet1.RowHeader.Cells.Get(9, 0).Border = BevelBorder21
        Me.sprChallanDetails_Sheet1.RowHeader.Cells.Get(10, 0).Border = BevelBorder22
        Me.sprChallanDetails_Sheet1.RowHeader.Cells.Get(11, 0).Border = BevelBorder23
        Me.sprChallanDetails_Sheet1.RowHeader.Cells.Get(12, 0).Border = BevelBorder24
        Me.sprChallanDetails_Sheet1.RowHeader.Cells.Get(13, 0).Border = BevelBorder25
        Me.sprChallanDetails_Sheet1.RowHeader.Cells.Get(14, 0).Border = BevelBorder26
        Me.sprChallanDetails_Sheet1.RowHeader.Cells.Get(15, 0).Border = BevelBorder27
        Me.sprChallanDetails_Sheet1.RowHeader.Cells.Get(16, 0).Border = BevelBorder28
        Me.sprChallanDetails_Sheet1.RowHeader.Cells.Get(17, 0).Border = BevelBorder29
        Me.sprChallanDetails_Sheet1.RowHeader.Cells.Get(18, 0).Border = BevelBorder30
        Me.sprChallanDetails_Sheet1.RowHeader.Cells.Get(19, 0).Border = BevelBorder31
        CType(Me.sprChallanDetails_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprChallanDetails_Sheet1.RowHeader.Columns.Get(0).AllowAutoSort = True
        Me.sprChallanDetails_Sheet1.RowHeader.Columns.Get(0).Width = 39.0!
        Me.sprChallanDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprChallanDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprChallanDetails_Sheet1.Rows.Get(0).Height = 18.0!
        Me.sprChallanDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprChallanDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprChallanDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmPaidChallanRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1924, 815)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPaidChallanRegister"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Paid Challan Register"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grbFillData.ResumeLayout(False)
        Me.grbFillData.PerformLayout()
        CType(Me.PicPanSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.sprChallanDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMenu.ResumeLayout(False)
        CType(Me.sprChallanDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents sprChallanDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprChallanDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PicPanSearch As System.Windows.Forms.PictureBox
    Friend WithEvents txtChnSearch As System.Windows.Forms.TextBox
    Friend WithEvents cboChallanAY As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rdoSelected As System.Windows.Forms.RadioButton
    Friend WithEvents rdoALL As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnFillData As System.Windows.Forms.Button
    Friend WithEvents CMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExportInExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Preview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblRecord As System.Windows.Forms.Label
    Friend WithEvents AllAY As System.Windows.Forms.CheckBox
    Friend WithEvents lblAsseName As System.Windows.Forms.Label
    Friend WithEvents BtnImportExcel As System.Windows.Forms.Button
    Friend WithEvents btnExportToExcel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents grbFillData As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents DeleteRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboSearch As System.Windows.Forms.ComboBox
End Class
