<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDepDetails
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
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDepDetails))
        Me.pnlDepriciationDetails = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtMore180 = New System.Windows.Forms.TextBox()
        Me.txtLess180 = New System.Windows.Forms.TextBox()
        Me.PicReferesh = New System.Windows.Forms.PictureBox()
        Me.chkAutoPopulate = New System.Windows.Forms.CheckBox()
        Me.sprDeduction = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprDeduction_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblBlockDesc = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.txtTotalAmount = New System.Windows.Forms.TextBox()
        Me.txtSubsidy = New System.Windows.Forms.TextBox()
        Me.txtExchange = New System.Windows.Forms.TextBox()
        Me.txtTotalDeduction = New System.Windows.Forms.TextBox()
        Me.txtMODVAT = New System.Windows.Forms.TextBox()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.sprDepAddtion = New FarPoint.Win.Spread.FpSpread()
        Me.sprDepAddtion_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlDepriciationDetails.SuspendLayout()
        CType(Me.PicReferesh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDeduction, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprDeduction_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDepAddtion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDepAddtion_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlDepriciationDetails
        '
        Me.pnlDepriciationDetails.AutoScroll = True
        Me.pnlDepriciationDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDepriciationDetails.Controls.Add(Me.Label2)
        Me.pnlDepriciationDetails.Controls.Add(Me.Label1)
        Me.pnlDepriciationDetails.Controls.Add(Me.txtMore180)
        Me.pnlDepriciationDetails.Controls.Add(Me.txtLess180)
        Me.pnlDepriciationDetails.Controls.Add(Me.PicReferesh)
        Me.pnlDepriciationDetails.Controls.Add(Me.chkAutoPopulate)
        Me.pnlDepriciationDetails.Controls.Add(Me.sprDeduction)
        Me.pnlDepriciationDetails.Controls.Add(Me.lblBlockDesc)
        Me.pnlDepriciationDetails.Controls.Add(Me.Label25)
        Me.pnlDepriciationDetails.Controls.Add(Me.btnUpdate)
        Me.pnlDepriciationDetails.Controls.Add(Me.txtTotalAmount)
        Me.pnlDepriciationDetails.Controls.Add(Me.txtSubsidy)
        Me.pnlDepriciationDetails.Controls.Add(Me.txtExchange)
        Me.pnlDepriciationDetails.Controls.Add(Me.txtTotalDeduction)
        Me.pnlDepriciationDetails.Controls.Add(Me.txtMODVAT)
        Me.pnlDepriciationDetails.Controls.Add(Me.txtAmount)
        Me.pnlDepriciationDetails.Controls.Add(Me.Label22)
        Me.pnlDepriciationDetails.Controls.Add(Me.Label19)
        Me.pnlDepriciationDetails.Controls.Add(Me.sprDepAddtion)
        Me.pnlDepriciationDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDepriciationDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlDepriciationDetails.Location = New System.Drawing.Point(0, 0)
        Me.pnlDepriciationDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlDepriciationDetails.Name = "pnlDepriciationDetails"
        Me.pnlDepriciationDetails.Size = New System.Drawing.Size(1448, 734)
        Me.pnlDepriciationDetails.TabIndex = 200
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(999, 42)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(236, 20)
        Me.Label2.TabIndex = 300
        Me.Label2.Text = "Put to use More than 180Days"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(613, 43)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(235, 20)
        Me.Label1.TabIndex = 299
        Me.Label1.Text = "Put to use Less than 180Days"
        '
        'txtMore180
        '
        Me.txtMore180.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMore180.Location = New System.Drawing.Point(1247, 41)
        Me.txtMore180.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMore180.Name = "txtMore180"
        Me.txtMore180.ReadOnly = True
        Me.txtMore180.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMore180.Size = New System.Drawing.Size(157, 26)
        Me.txtMore180.TabIndex = 298
        Me.txtMore180.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLess180
        '
        Me.txtLess180.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLess180.Location = New System.Drawing.Point(856, 41)
        Me.txtLess180.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLess180.Name = "txtLess180"
        Me.txtLess180.ReadOnly = True
        Me.txtLess180.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLess180.Size = New System.Drawing.Size(122, 26)
        Me.txtLess180.TabIndex = 297
        Me.txtLess180.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PicReferesh
        '
        Me.PicReferesh.BackgroundImage = Global.DorraRex.My.Resources.Resources.refresh
        Me.PicReferesh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicReferesh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicReferesh.Location = New System.Drawing.Point(517, 678)
        Me.PicReferesh.Margin = New System.Windows.Forms.Padding(4)
        Me.PicReferesh.Name = "PicReferesh"
        Me.PicReferesh.Size = New System.Drawing.Size(56, 33)
        Me.PicReferesh.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicReferesh.TabIndex = 296
        Me.PicReferesh.TabStop = False
        '
        'chkAutoPopulate
        '
        Me.chkAutoPopulate.AutoSize = True
        Me.chkAutoPopulate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoPopulate.Location = New System.Drawing.Point(773, 684)
        Me.chkAutoPopulate.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAutoPopulate.Name = "chkAutoPopulate"
        Me.chkAutoPopulate.Size = New System.Drawing.Size(244, 21)
        Me.chkAutoPopulate.TabIndex = 22
        Me.chkAutoPopulate.Text = "Update in Depreciation Sheet"
        Me.chkAutoPopulate.UseVisualStyleBackColor = True
        '
        'sprDeduction
        '
        Me.sprDeduction.About = "3.0.2004.2005"
        Me.sprDeduction.AccessibleDescription = "sprDeduction, Sheet1, Row 0, Column 0, "
        Me.sprDeduction.BackColor = System.Drawing.SystemColors.Control
        Me.sprDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDeduction.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprDeduction.EditModeReplace = True
        Me.sprDeduction.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDeduction.Location = New System.Drawing.Point(12, 482)
        Me.sprDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDeduction.Name = "sprDeduction"
        Me.sprDeduction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDeduction.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeduction_Sheet1})
        Me.sprDeduction.Size = New System.Drawing.Size(1390, 195)
        Me.sprDeduction.TabIndex = 21
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDeduction.TextTipAppearance = TipAppearance1
        Me.sprDeduction.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteRow})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(217, 28)
        '
        'mnuDeleteRow
        '
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuDeleteRow.Size = New System.Drawing.Size(216, 24)
        Me.mnuDeleteRow.Text = "Delete Selected Row"
        '
        'sprDeduction_Sheet1
        '
        Me.sprDeduction_Sheet1.Reset()
        Me.sprDeduction_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprDeduction_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDeduction_Sheet1.ColumnCount = 3
        Me.sprDeduction_Sheet1.RowCount = 5
        Me.sprDeduction_Sheet1.Cells.Get(0, 0).TabStop = False
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Date of Sale"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprDeduction_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Whether deletions are out of purchases put to use for less than 180 days"
        Me.sprDeduction_Sheet1.ColumnHeader.Rows.Get(0).Height = 56.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "##/##/####"
        Me.sprDeduction_Sheet1.Columns.Get(0).CellType = MaskCellType1
        Me.sprDeduction_Sheet1.Columns.Get(0).Label = "Date of Sale"
        Me.sprDeduction_Sheet1.Columns.Get(0).Width = 120.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        Me.sprDeduction_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.sprDeduction_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprDeduction_Sheet1.Columns.Get(1).Width = 112.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"Yes", "No"}
        Me.sprDeduction_Sheet1.Columns.Get(2).CellType = ComboBoxCellType1
        Me.sprDeduction_Sheet1.Columns.Get(2).Label = "Whether deletions are out of purchases put to use for less than 180 days"
        Me.sprDeduction_Sheet1.Columns.Get(2).Locked = False
        Me.sprDeduction_Sheet1.Columns.Get(2).Width = 436.0!
        Me.sprDeduction_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDeduction_Sheet1.Rows.Get(0).Height = 26.0!
        Me.sprDeduction_Sheet1.Rows.Get(1).Height = 26.0!
        Me.sprDeduction_Sheet1.Rows.Get(2).Height = 26.0!
        Me.sprDeduction_Sheet1.Rows.Get(3).Height = 26.0!
        Me.sprDeduction_Sheet1.Rows.Get(4).Height = 26.0!
        Me.sprDeduction_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lblBlockDesc
        '
        Me.lblBlockDesc.AutoSize = True
        Me.lblBlockDesc.Location = New System.Drawing.Point(153, 13)
        Me.lblBlockDesc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBlockDesc.Name = "lblBlockDesc"
        Me.lblBlockDesc.Size = New System.Drawing.Size(0, 20)
        Me.lblBlockDesc.TabIndex = 14
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(19, 13)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(147, 20)
        Me.Label25.TabIndex = 12
        Me.Label25.Text = "Block Of Assets :-"
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(584, 677)
        Me.btnUpdate.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(157, 40)
        Me.btnUpdate.TabIndex = 10
        Me.btnUpdate.Text = "&Save/Close"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'txtTotalAmount
        '
        Me.txtTotalAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalAmount.Location = New System.Drawing.Point(807, 435)
        Me.txtTotalAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalAmount.Name = "txtTotalAmount"
        Me.txtTotalAmount.ReadOnly = True
        Me.txtTotalAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTotalAmount.Size = New System.Drawing.Size(163, 26)
        Me.txtTotalAmount.TabIndex = 9
        Me.txtTotalAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSubsidy
        '
        Me.txtSubsidy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubsidy.Location = New System.Drawing.Point(682, 435)
        Me.txtSubsidy.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSubsidy.Name = "txtSubsidy"
        Me.txtSubsidy.ReadOnly = True
        Me.txtSubsidy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSubsidy.Size = New System.Drawing.Size(122, 26)
        Me.txtSubsidy.TabIndex = 8
        Me.txtSubsidy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtExchange
        '
        Me.txtExchange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExchange.Location = New System.Drawing.Point(544, 435)
        Me.txtExchange.Margin = New System.Windows.Forms.Padding(4)
        Me.txtExchange.Name = "txtExchange"
        Me.txtExchange.ReadOnly = True
        Me.txtExchange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExchange.Size = New System.Drawing.Size(135, 26)
        Me.txtExchange.TabIndex = 7
        Me.txtExchange.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalDeduction
        '
        Me.txtTotalDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalDeduction.Location = New System.Drawing.Point(157, 681)
        Me.txtTotalDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalDeduction.Name = "txtTotalDeduction"
        Me.txtTotalDeduction.ReadOnly = True
        Me.txtTotalDeduction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTotalDeduction.Size = New System.Drawing.Size(137, 26)
        Me.txtTotalDeduction.TabIndex = 6
        Me.txtTotalDeduction.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMODVAT
        '
        Me.txtMODVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMODVAT.Location = New System.Drawing.Point(388, 435)
        Me.txtMODVAT.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMODVAT.Name = "txtMODVAT"
        Me.txtMODVAT.ReadOnly = True
        Me.txtMODVAT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMODVAT.Size = New System.Drawing.Size(153, 26)
        Me.txtMODVAT.TabIndex = 5
        Me.txtMODVAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmount
        '
        Me.txtAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmount.Location = New System.Drawing.Point(260, 435)
        Me.txtAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.ReadOnly = True
        Me.txtAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAmount.Size = New System.Drawing.Size(125, 26)
        Me.txtAmount.TabIndex = 4
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(19, 451)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(110, 20)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Deductions :-"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(19, 43)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(94, 20)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Additions :-"
        '
        'sprDepAddtion
        '
        Me.sprDepAddtion.About = "3.0.2004.2005"
        Me.sprDepAddtion.AccessibleDescription = "sprDepAddtion, Sheet1, Row 0, Column 0, "
        Me.sprDepAddtion.BackColor = System.Drawing.SystemColors.Control
        Me.sprDepAddtion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDepAddtion.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDepAddtion.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprDepAddtion.EditModeReplace = True
        Me.sprDepAddtion.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDepAddtion.Location = New System.Drawing.Point(12, 73)
        Me.sprDepAddtion.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDepAddtion.Name = "sprDepAddtion"
        Me.sprDepAddtion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDepAddtion.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDepAddtion_Sheet1})
        Me.sprDepAddtion.Size = New System.Drawing.Size(1390, 354)
        Me.sprDepAddtion.TabIndex = 0
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDepAddtion.TextTipAppearance = TipAppearance2
        Me.sprDepAddtion.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprDepAddtion_Sheet1
        '
        Me.sprDepAddtion_Sheet1.Reset()
        Me.sprDepAddtion_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprDepAddtion_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDepAddtion_Sheet1.ColumnCount = 7
        Me.sprDepAddtion_Sheet1.ColumnHeader.RowCount = 2
        Me.sprDepAddtion_Sheet1.RowCount = 5
        Me.sprDepAddtion_Sheet1.Cells.Get(0, 0).TabStop = False
        Me.sprDepAddtion_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprDepAddtion_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Date of Purchase"
        Me.sprDepAddtion_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.sprDepAddtion_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Date put to Use"
        Me.sprDepAddtion_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 2
        Me.sprDepAddtion_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount"
        Me.sprDepAddtion_Sheet1.ColumnHeader.Cells.Get(0, 3).ColumnSpan = 3
        Me.sprDepAddtion_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Adjustment on account of"
        Me.sprDepAddtion_Sheet1.ColumnHeader.Cells.Get(0, 6).RowSpan = 2
        Me.sprDepAddtion_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Total Amount"
        Me.sprDepAddtion_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "CINVAT"
        Me.sprDepAddtion_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Exchange Rate Change"
        Me.sprDepAddtion_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "Subsidy Grand"
        Me.sprDepAddtion_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        Me.sprDepAddtion_Sheet1.ColumnHeader.Rows.Get(1).Height = 28.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.sprDepAddtion_Sheet1.Columns.Get(0).CellType = MaskCellType2
        Me.sprDepAddtion_Sheet1.Columns.Get(0).Width = 151.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "##/##/####"
        Me.sprDepAddtion_Sheet1.Columns.Get(1).CellType = MaskCellType3
        Me.sprDepAddtion_Sheet1.Columns.Get(1).Width = 140.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        Me.sprDepAddtion_Sheet1.Columns.Get(2).CellType = NumberCellType2
        Me.sprDepAddtion_Sheet1.Columns.Get(2).Width = 101.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        Me.sprDepAddtion_Sheet1.Columns.Get(3).CellType = NumberCellType3
        Me.sprDepAddtion_Sheet1.Columns.Get(3).Label = "CINVAT"
        Me.sprDepAddtion_Sheet1.Columns.Get(3).Width = 115.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        Me.sprDepAddtion_Sheet1.Columns.Get(4).CellType = NumberCellType4
        Me.sprDepAddtion_Sheet1.Columns.Get(4).Label = "Exchange Rate Change"
        Me.sprDepAddtion_Sheet1.Columns.Get(4).Width = 189.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        Me.sprDepAddtion_Sheet1.Columns.Get(5).CellType = NumberCellType5
        Me.sprDepAddtion_Sheet1.Columns.Get(5).Label = "Subsidy Grand"
        Me.sprDepAddtion_Sheet1.Columns.Get(5).Width = 152.0!
        Me.sprDepAddtion_Sheet1.Columns.Get(6).Locked = True
        Me.sprDepAddtion_Sheet1.Columns.Get(6).Width = 110.0!
        Me.sprDepAddtion_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDepAddtion_Sheet1.Rows.Get(0).Height = 26.0!
        Me.sprDepAddtion_Sheet1.Rows.Get(1).Height = 26.0!
        Me.sprDepAddtion_Sheet1.Rows.Get(2).Height = 26.0!
        Me.sprDepAddtion_Sheet1.Rows.Get(3).Height = 26.0!
        Me.sprDepAddtion_Sheet1.Rows.Get(4).Height = 26.0!
        Me.sprDepAddtion_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmDepDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1448, 734)
        Me.Controls.Add(Me.pnlDepriciationDetails)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmDepDetails"
        Me.Text = "frmDepDetails"
        Me.pnlDepriciationDetails.ResumeLayout(False)
        Me.pnlDepriciationDetails.PerformLayout()
        CType(Me.PicReferesh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDeduction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprDeduction_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDepAddtion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDepAddtion_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlDepriciationDetails As System.Windows.Forms.Panel
    Friend WithEvents sprDeduction As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDeduction_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblBlockDesc As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents txtTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtSubsidy As System.Windows.Forms.TextBox
    Friend WithEvents txtExchange As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalDeduction As System.Windows.Forms.TextBox
    Friend WithEvents txtMODVAT As System.Windows.Forms.TextBox
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents sprDepAddtion As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDepAddtion_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkAutoPopulate As System.Windows.Forms.CheckBox
    Friend WithEvents PicReferesh As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtMore180 As TextBox
    Friend WithEvents txtLess180 As TextBox
End Class
