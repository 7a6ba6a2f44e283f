Partial Class frmReportAssesseeWorkStatus
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim LineBorder1 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder2 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportAssesseeWorkStatus))
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim DateTimeCellType3 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim DateTimeCellType4 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.btnSummary = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.sprSummaryReport = New FarPoint.Win.Spread.FpSpread()
        Me.sprSummaryReport_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprAssesseeWorkStatus = New FarPoint.Win.Spread.FpSpread()
        Me.sprAssesseeWorkStatus_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboAY = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlStatus = New System.Windows.Forms.Panel()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.PicPanSearch = New System.Windows.Forms.PictureBox()
        Me.txtChnSearch = New System.Windows.Forms.TextBox()
        Me.chkAuditedReturn = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.mskTo = New System.Windows.Forms.MaskedTextBox()
        Me.mskFrom = New System.Windows.Forms.MaskedTextBox()
        Me.lblDateTo = New System.Windows.Forms.Label()
        Me.lblDateFrom = New System.Windows.Forms.Label()
        Me.btnSaveReturnInfo = New System.Windows.Forms.Button()
        Me.lblReport = New System.Windows.Forms.Label()
        Me.pnlWorkStatus = New System.Windows.Forms.Panel()
        Me.sprWorkStatus = New FarPoint.Win.Spread.FpSpread()
        Me.sprWorkStatus_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlAssesseeWorkStatus = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnSummClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.HideColumnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisplayAllHiddenColToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.sprSummaryReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSummaryReport_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAssesseeWorkStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAssesseeWorkStatus_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStatus.SuspendLayout()
        CType(Me.PicPanSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlWorkStatus.SuspendLayout()
        CType(Me.sprWorkStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprWorkStatus_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAssesseeWorkStatus.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSummary
        '
        Me.btnSummary.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSummary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSummary.Location = New System.Drawing.Point(192, 4)
        Me.btnSummary.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSummary.Name = "btnSummary"
        Me.btnSummary.Size = New System.Drawing.Size(145, 32)
        Me.btnSummary.TabIndex = 2
        Me.btnSummary.Text = "Show Su&mmary"
        Me.btnSummary.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(644, 4)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 32)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(541, 4)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(100, 32)
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreview.Location = New System.Drawing.Point(440, 4)
        Me.btnPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(100, 32)
        Me.btnPreview.TabIndex = 4
        Me.btnPreview.Text = "&Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnExport
        '
        Me.btnExport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Location = New System.Drawing.Point(339, 4)
        Me.btnExport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(100, 32)
        Me.btnExport.TabIndex = 3
        Me.btnExport.Text = "&Export Report"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(47, 36)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 18)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "aaa"
        '
        'sprSummaryReport
        '
        Me.sprSummaryReport.About = "3.0.2004.2005"
        Me.sprSummaryReport.AccessibleDescription = "sprSummaryReport, Sheet1, Row 0, Column 0, To be checked "
        Me.sprSummaryReport.BackColor = System.Drawing.Color.Transparent
        Me.sprSummaryReport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSummaryReport.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprSummaryReport.EditModeReplace = True
        Me.sprSummaryReport.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprSummaryReport.Location = New System.Drawing.Point(8, 23)
        Me.sprSummaryReport.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSummaryReport.Name = "sprSummaryReport"
        Me.sprSummaryReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSummaryReport.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSummaryReport_Sheet1})
        Me.sprSummaryReport.Size = New System.Drawing.Size(397, 348)
        Me.sprSummaryReport.TabIndex = 10
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSummaryReport.TextTipAppearance = TipAppearance1
        Me.sprSummaryReport.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprSummaryReport.VisualStyles = CType(2, FarPoint.Win.VisualStyles)
        '
        'sprSummaryReport_Sheet1
        '
        Me.sprSummaryReport_Sheet1.Reset()
        Me.sprSummaryReport_Sheet1.SheetName = "Sheet1"
        Me.sprSummaryReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSummaryReport_Sheet1.ColumnCount = 2
        Me.sprSummaryReport_Sheet1.RowCount = 13
        Me.sprSummaryReport_Sheet1.Cells.Get(0, 0).Value = "To be checked "
        Me.sprSummaryReport_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSummaryReport_Sheet1.Cells.Get(1, 0).Value = "FInalized"
        Me.sprSummaryReport_Sheet1.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSummaryReport_Sheet1.Cells.Get(2, 0).Value = "Information awaited"
        Me.sprSummaryReport_Sheet1.Cells.Get(2, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSummaryReport_Sheet1.Cells.Get(3, 0).Value = "Changes Required"
        Me.sprSummaryReport_Sheet1.Cells.Get(3, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSummaryReport_Sheet1.Cells.Get(4, 0).Value = "To be Revised"
        Me.sprSummaryReport_Sheet1.Cells.Get(4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSummaryReport_Sheet1.Cells.Get(5, 0).Value = "Return Filed"
        Me.sprSummaryReport_Sheet1.Cells.Get(5, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSummaryReport_Sheet1.Cells.Get(6, 0).Value = "e-Return Filed"
        Me.sprSummaryReport_Sheet1.Cells.Get(6, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSummaryReport_Sheet1.Cells.Get(7, 0).Value = "Not Filed"
        Me.sprSummaryReport_Sheet1.Cells.Get(7, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSummaryReport_Sheet1.Cells.Get(8, 0).Value = "Shifted to Other"
        Me.sprSummaryReport_Sheet1.Cells.Get(9, 0).Value = "Assessee Died"
        Me.sprSummaryReport_Sheet1.Cells.Get(10, 0).Value = "Not Interested"
        Me.sprSummaryReport_Sheet1.Cells.Get(11, 0).Value = "None"
        Me.sprSummaryReport_Sheet1.Cells.Get(11, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSummaryReport_Sheet1.Cells.Get(12, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprSummaryReport_Sheet1.Cells.Get(12, 0).Border = LineBorder1
        Me.sprSummaryReport_Sheet1.Cells.Get(12, 0).Value = "Total"
        Me.sprSummaryReport_Sheet1.Cells.Get(12, 1).BackColor = System.Drawing.Color.LightGray
        Me.sprSummaryReport_Sheet1.Cells.Get(12, 1).Border = LineBorder2
        Me.sprSummaryReport_Sheet1.Cells.Get(12, 1).CellType = TextCellType1
        Me.sprSummaryReport_Sheet1.Cells.Get(12, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSummaryReport_Sheet1.Cells.Get(12, 1).Formula = "SUM(R[-12]C:R[-1]C)"
        Me.sprSummaryReport_Sheet1.Cells.Get(12, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSummaryReport_Sheet1.Cells.Get(12, 1).Value = 0.0R
        Me.sprSummaryReport_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSummaryReport_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Status"
        Me.sprSummaryReport_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSummaryReport_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Count"
        Me.sprSummaryReport_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSummaryReport_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSummaryReport_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprSummaryReport_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSummaryReport_Sheet1.Columns.Get(0).Label = "Status"
        Me.sprSummaryReport_Sheet1.Columns.Get(0).Locked = False
        Me.sprSummaryReport_Sheet1.Columns.Get(0).Width = 176.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 10000000.0R
        NumberCellType1.MinimumValue = -10000000.0R
        Me.sprSummaryReport_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.sprSummaryReport_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSummaryReport_Sheet1.Columns.Get(1).Label = "Count"
        Me.sprSummaryReport_Sheet1.Columns.Get(1).Width = 66.0!
        Me.sprSummaryReport_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSummaryReport_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSummaryReport_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSummaryReport_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSummaryReport_Sheet1.Rows.Get(12).Locked = True
        Me.sprSummaryReport_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSummaryReport_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSummaryReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprAssesseeWorkStatus
        '
        Me.sprAssesseeWorkStatus.About = "3.0.2004.2005"
        Me.sprAssesseeWorkStatus.AccessibleDescription = "sprAssesseeWorkStatus, Sheet1, Row 0, Column 0, "
        Me.sprAssesseeWorkStatus.BackColor = System.Drawing.Color.Transparent
        Me.sprAssesseeWorkStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAssesseeWorkStatus.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprAssesseeWorkStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprAssesseeWorkStatus.EditModeReplace = True
        Me.sprAssesseeWorkStatus.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprAssesseeWorkStatus.Location = New System.Drawing.Point(0, 0)
        Me.sprAssesseeWorkStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAssesseeWorkStatus.Name = "sprAssesseeWorkStatus"
        Me.sprAssesseeWorkStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAssesseeWorkStatus.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAssesseeWorkStatus_Sheet1})
        Me.sprAssesseeWorkStatus.Size = New System.Drawing.Size(147, 80)
        Me.sprAssesseeWorkStatus.TabIndex = 1
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAssesseeWorkStatus.TextTipAppearance = TipAppearance2
        Me.sprAssesseeWorkStatus.VisualStyles = CType(2, FarPoint.Win.VisualStyles)
        '
        'sprAssesseeWorkStatus_Sheet1
        '
        Me.sprAssesseeWorkStatus_Sheet1.Reset()
        Me.sprAssesseeWorkStatus_Sheet1.SheetName = "Sheet1"
        Me.sprAssesseeWorkStatus_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAssesseeWorkStatus_Sheet1.ColumnCount = 27
        Me.sprAssesseeWorkStatus_Sheet1.RowCount = 12
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "AssesseeNo"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Assessee Name"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "PAN"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Group"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "PAN Status"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Aadhar No"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "City"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Mobile No"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "File No"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "ITR"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 10).ForeColor = System.Drawing.Color.Red
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Tax Regime"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 11).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Return Date"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 12).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Ack. No. 1"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 13).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Revised"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 14).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "Revised    Return Date"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 15).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "Revised Ack No."
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 16).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "Return Uploaded Status"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 17).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "Return Uploaded Status Others"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "  "
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 19).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold)
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "Updated Return Date"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 20).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold)
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "Updated Return Ack No."
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 21).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = "ITR-V Status"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 22).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 22).Value = "Date of Sending ITR-V to CPC"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 23).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 23).Value = "Whether ITR-V Received at CPC"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 24).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 24).Value = "Date of Received ITR-V to CPC"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 25).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 25).Value = "Bill Raised or not"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 26).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 26).Value = "login Status"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAssesseeWorkStatus_Sheet1.ColumnHeader.Rows.Get(0).Height = 43.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(0).Label = "AssesseeNo"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(0).Width = 63.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(1).AllowAutoFilter = True
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(1).Label = "Assessee Name"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(1).Width = 287.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "AAAAA####A"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(2).CellType = MaskCellType1
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(2).Label = "PAN"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(2).Width = 80.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(3).AllowAutoFilter = True
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(3).AllowAutoSort = True
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(3).CellType = TextCellType3
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(3).Label = "Group"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(3).Width = 114.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(4).AllowAutoFilter = True
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(4).AllowAutoSort = True
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(4).CellType = TextCellType4
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(4).Label = "PAN Status"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(4).ShowSortIndicator = False
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(4).Width = 124.0!
        TextCellType5.MaxLength = 12
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(5).CellType = TextCellType5
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(5).Label = "Aadhar No"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(5).Width = 98.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(6).AllowAutoFilter = True
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(6).Label = "City"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(6).Width = 77.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(7).CellType = TextCellType6
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(7).Label = "Mobile No"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(7).Width = 80.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(8).CellType = TextCellType7
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(8).Label = "File No"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(8).Width = 82.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(9).AllowAutoFilter = True
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(9).AllowAutoSort = True
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(9).Label = "ITR"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(9).Width = 81.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(10).AllowAutoFilter = True
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(10).AllowAutoSort = True
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(10).Label = "Tax Regime"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(10).Width = 95.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(11).AllowAutoSort = True
        DateTimeCellType1.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType1.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2014, 10, 30, 14, 5, 6, 0)
        DateTimeCellType1.TimeDefault = New Date(2014, 10, 30, 14, 5, 6, 0)
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(11).CellType = DateTimeCellType1
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(11).Label = "Return Date"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(11).Width = 81.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(12).Label = "Ack. No. 1"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(12).Width = 70.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"Yes", "No"}
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(13).CellType = ComboBoxCellType1
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(13).Label = "Revised"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(13).Width = 68.0!
        DateTimeCellType2.Calendar = CType(resources.GetObject("DateTimeCellType2.Calendar"), System.Globalization.Calendar)
        DateTimeCellType2.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2014, 10, 30, 14, 8, 36, 0)
        DateTimeCellType2.TimeDefault = New Date(2014, 10, 30, 14, 8, 36, 0)
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(14).CellType = DateTimeCellType2
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(14).Label = "Revised    Return Date"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(14).Width = 78.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(15).Label = "Revised Ack No."
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(15).Width = 99.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(16).AllowAutoFilter = True
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(16).AllowAutoSort = True
        TextCellType8.MaxLength = 200000
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(16).CellType = TextCellType8
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(16).Label = "Return Uploaded Status"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(16).Width = 139.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(17).Label = "Return Uploaded Status Others"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(17).Width = 114.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(18).AllowAutoFilter = True
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(18).AllowAutoSort = True
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(18).BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(18).CellType = TextCellType9
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(18).Label = "  "
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(18).Width = 83.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(19).BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(19).CellType = TextCellType10
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(19).Label = "Updated Return Date"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(19).Width = 90.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(20).BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(20).CellType = TextCellType11
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(20).Label = "Updated Return Ack No."
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(20).Width = 125.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(21).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"ITR-V pending for send to CPC", "ITR-V not required for send Digital Signed"}
        ComboBoxCellType2.ListWidth = 200
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(21).CellType = ComboBoxCellType2
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(21).Label = "ITR-V Status"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(21).Width = 122.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(22).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DateTimeCellType3.Calendar = CType(resources.GetObject("DateTimeCellType3.Calendar"), System.Globalization.Calendar)
        DateTimeCellType3.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType3.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType3.DateDefault = New Date(2014, 10, 30, 14, 14, 39, 0)
        DateTimeCellType3.TimeDefault = New Date(2014, 10, 30, 14, 14, 39, 0)
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(22).CellType = DateTimeCellType3
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(22).Label = "Date of Sending ITR-V to CPC"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(22).Width = 92.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(23).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Items = New String() {"Yes", "No"}
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(23).CellType = ComboBoxCellType3
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(23).Label = "Whether ITR-V Received at CPC"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(23).Width = 98.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(24).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DateTimeCellType4.Calendar = CType(resources.GetObject("DateTimeCellType4.Calendar"), System.Globalization.Calendar)
        DateTimeCellType4.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType4.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType4.DateDefault = New Date(2014, 10, 30, 14, 16, 57, 0)
        DateTimeCellType4.TimeDefault = New Date(2014, 10, 30, 14, 16, 57, 0)
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(24).CellType = DateTimeCellType4
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(24).Label = "Date of Received ITR-V to CPC"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(24).Width = 86.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(25).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Items = New String() {"Yes", "No"}
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(25).CellType = ComboBoxCellType4
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(25).Label = "Bill Raised or not"
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(25).Width = 98.0!
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(26).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeWorkStatus_Sheet1.Columns.Get(26).Label = "login Status"
        Me.sprAssesseeWorkStatus_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAssesseeWorkStatus_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprAssesseeWorkStatus_Sheet1.RowHeader.Columns.Get(0).Width = 27.0!
        Me.sprAssesseeWorkStatus_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAssesseeWorkStatus_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAssesseeWorkStatus_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAssesseeWorkStatus_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAssesseeWorkStatus_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cboAY
        '
        Me.cboAY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAY.FormattingEnabled = True
        Me.cboAY.Location = New System.Drawing.Point(51, 6)
        Me.cboAY.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAY.Name = "cboAY"
        Me.cboAY.Size = New System.Drawing.Size(124, 28)
        Me.cboAY.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 9)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 18)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "A.Y."
        '
        'pnlStatus
        '
        Me.pnlStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlStatus.Controls.Add(Me.lblMsg)
        Me.pnlStatus.Controls.Add(Me.LinkLabel1)
        Me.pnlStatus.Controls.Add(Me.PicPanSearch)
        Me.pnlStatus.Controls.Add(Me.txtChnSearch)
        Me.pnlStatus.Controls.Add(Me.chkAuditedReturn)
        Me.pnlStatus.Controls.Add(Me.btnOK)
        Me.pnlStatus.Controls.Add(Me.mskTo)
        Me.pnlStatus.Controls.Add(Me.mskFrom)
        Me.pnlStatus.Controls.Add(Me.lblDateTo)
        Me.pnlStatus.Controls.Add(Me.lblDateFrom)
        Me.pnlStatus.Controls.Add(Me.btnSaveReturnInfo)
        Me.pnlStatus.Controls.Add(Me.lblReport)
        Me.pnlStatus.Controls.Add(Me.cboAY)
        Me.pnlStatus.Controls.Add(Me.Label1)
        Me.pnlStatus.Controls.Add(Me.btnExport)
        Me.pnlStatus.Controls.Add(Me.btnPreview)
        Me.pnlStatus.Controls.Add(Me.Label2)
        Me.pnlStatus.Controls.Add(Me.btnPrint)
        Me.pnlStatus.Controls.Add(Me.btnClose)
        Me.pnlStatus.Controls.Add(Me.btnSummary)
        Me.pnlStatus.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlStatus.Location = New System.Drawing.Point(0, 0)
        Me.pnlStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Size = New System.Drawing.Size(1680, 73)
        Me.pnlStatus.TabIndex = 13
        '
        'lblMsg
        '
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.lblMsg.Location = New System.Drawing.Point(1401, 41)
        Me.lblMsg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(199, 17)
        Me.lblMsg.TabIndex = 45
        Me.lblMsg.Text = "Data Loading . . ."
        Me.lblMsg.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(1144, 43)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(199, 17)
        Me.LinkLabel1.TabIndex = 44
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Update Return File Details(All)"
        Me.LinkLabel1.Visible = False
        '
        'PicPanSearch
        '
        Me.PicPanSearch.BackgroundImage = My.Resources.Resources.Search
        Me.PicPanSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicPanSearch.Location = New System.Drawing.Point(1581, 7)
        Me.PicPanSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.PicPanSearch.Name = "PicPanSearch"
        Me.PicPanSearch.Size = New System.Drawing.Size(48, 26)
        Me.PicPanSearch.TabIndex = 43
        Me.PicPanSearch.TabStop = False
        '
        'txtChnSearch
        '
        Me.txtChnSearch.Location = New System.Drawing.Point(1361, 7)
        Me.txtChnSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtChnSearch.Name = "txtChnSearch"
        Me.txtChnSearch.Size = New System.Drawing.Size(211, 22)
        Me.txtChnSearch.TabIndex = 42
        '
        'chkAuditedReturn
        '
        Me.chkAuditedReturn.AutoSize = True
        Me.chkAuditedReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAuditedReturn.ForeColor = System.Drawing.Color.Brown
        Me.chkAuditedReturn.Location = New System.Drawing.Point(863, 37)
        Me.chkAuditedReturn.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAuditedReturn.Name = "chkAuditedReturn"
        Me.chkAuditedReturn.Size = New System.Drawing.Size(220, 22)
        Me.chkAuditedReturn.TabIndex = 27
        Me.chkAuditedReturn.Text = "Tick,For All Years Report"
        Me.chkAuditedReturn.UseVisualStyleBackColor = True
        Me.chkAuditedReturn.Visible = False
        '
        'btnOK
        '
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(1289, 6)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(51, 32)
        Me.btnOK.TabIndex = 24
        Me.btnOK.Text = "&OK"
        Me.ToolTip1.SetToolTip(Me.btnOK, "Search Return File between From and To  Date")
        Me.btnOK.UseVisualStyleBackColor = True
        Me.btnOK.Visible = False
        '
        'mskTo
        '
        Me.mskTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskTo.Location = New System.Drawing.Point(1179, 9)
        Me.mskTo.Margin = New System.Windows.Forms.Padding(4)
        Me.mskTo.Mask = "##/##/####"
        Me.mskTo.Name = "mskTo"
        Me.mskTo.Size = New System.Drawing.Size(106, 22)
        Me.mskTo.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.mskTo, "Search Return File between From and To  Date.")
        Me.mskTo.Visible = False
        '
        'mskFrom
        '
        Me.mskFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskFrom.Location = New System.Drawing.Point(1036, 10)
        Me.mskFrom.Margin = New System.Windows.Forms.Padding(4)
        Me.mskFrom.Mask = "##/##/####"
        Me.mskFrom.Name = "mskFrom"
        Me.mskFrom.Size = New System.Drawing.Size(106, 22)
        Me.mskFrom.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.mskFrom, "Search Return File between From and To  Date.")
        Me.mskFrom.Visible = False
        '
        'lblDateTo
        '
        Me.lblDateTo.AutoSize = True
        Me.lblDateTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateTo.Location = New System.Drawing.Point(1144, 14)
        Me.lblDateTo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDateTo.Name = "lblDateTo"
        Me.lblDateTo.Size = New System.Drawing.Size(27, 17)
        Me.lblDateTo.TabIndex = 21
        Me.lblDateTo.Text = "To"
        Me.lblDateTo.Visible = False
        '
        'lblDateFrom
        '
        Me.lblDateFrom.AutoSize = True
        Me.lblDateFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateFrom.Location = New System.Drawing.Point(859, 15)
        Me.lblDateFrom.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDateFrom.Name = "lblDateFrom"
        Me.lblDateFrom.Size = New System.Drawing.Size(168, 17)
        Me.lblDateFrom.TabIndex = 20
        Me.lblDateFrom.Text = "Return File Date From"
        Me.lblDateFrom.Visible = False
        '
        'btnSaveReturnInfo
        '
        Me.btnSaveReturnInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveReturnInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveReturnInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveReturnInfo.Location = New System.Drawing.Point(752, 4)
        Me.btnSaveReturnInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaveReturnInfo.Name = "btnSaveReturnInfo"
        Me.btnSaveReturnInfo.Size = New System.Drawing.Size(100, 32)
        Me.btnSaveReturnInfo.TabIndex = 19
        Me.btnSaveReturnInfo.Text = "&Save"
        Me.btnSaveReturnInfo.UseVisualStyleBackColor = True
        Me.btnSaveReturnInfo.Visible = False
        '
        'lblReport
        '
        Me.lblReport.AutoSize = True
        Me.lblReport.Location = New System.Drawing.Point(692, 41)
        Me.lblReport.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblReport.Name = "lblReport"
        Me.lblReport.Size = New System.Drawing.Size(51, 17)
        Me.lblReport.TabIndex = 17
        Me.lblReport.Text = "Label5"
        Me.lblReport.Visible = False
        '
        'pnlWorkStatus
        '
        Me.pnlWorkStatus.Controls.Add(Me.sprWorkStatus)
        Me.pnlWorkStatus.Location = New System.Drawing.Point(305, 32)
        Me.pnlWorkStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlWorkStatus.Name = "pnlWorkStatus"
        Me.pnlWorkStatus.Size = New System.Drawing.Size(271, 100)
        Me.pnlWorkStatus.TabIndex = 26
        Me.pnlWorkStatus.Visible = False
        '
        'sprWorkStatus
        '
        Me.sprWorkStatus.About = "3.0.2004.2005"
        Me.sprWorkStatus.AccessibleDescription = "sprWorkStatus, Sheet1, Row 0, Column 0, "
        Me.sprWorkStatus.BackColor = System.Drawing.Color.Transparent
        Me.sprWorkStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprWorkStatus.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprWorkStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprWorkStatus.EditModeReplace = True
        Me.sprWorkStatus.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprWorkStatus.Location = New System.Drawing.Point(0, 0)
        Me.sprWorkStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.sprWorkStatus.Name = "sprWorkStatus"
        Me.sprWorkStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprWorkStatus.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprWorkStatus_Sheet1})
        Me.sprWorkStatus.Size = New System.Drawing.Size(271, 100)
        Me.sprWorkStatus.TabIndex = 0
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprWorkStatus.TextTipAppearance = TipAppearance3
        Me.sprWorkStatus.VisualStyles = CType(2, FarPoint.Win.VisualStyles)
        '
        'sprWorkStatus_Sheet1
        '
        Me.sprWorkStatus_Sheet1.Reset()
        Me.sprWorkStatus_Sheet1.SheetName = "Sheet1"
        Me.sprWorkStatus_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprWorkStatus_Sheet1.ColumnCount = 14
        Me.sprWorkStatus_Sheet1.RowCount = 12
        Me.sprWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Assessee Name"
        Me.sprWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.sprWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Group"
        Me.sprWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "PAN Status"
        Me.sprWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Form"
        Me.sprWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Filed By"
        Me.sprWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Filed On"
        Me.sprWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Ack. No."
        Me.sprWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprWorkStatus_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Return Status"
        Me.sprWorkStatus_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprWorkStatus_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprWorkStatus_Sheet1.ColumnHeader.Rows.Get(0).Height = 43.0!
        Me.sprWorkStatus_Sheet1.Columns.Get(0).AllowAutoFilter = True
        Me.sprWorkStatus_Sheet1.Columns.Get(0).AllowAutoSort = True
        Me.sprWorkStatus_Sheet1.Columns.Get(0).CellType = TextCellType12
        Me.sprWorkStatus_Sheet1.Columns.Get(0).Label = "Assessee Name"
        Me.sprWorkStatus_Sheet1.Columns.Get(0).Width = 257.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "AAAAA####A"
        Me.sprWorkStatus_Sheet1.Columns.Get(1).CellType = MaskCellType2
        Me.sprWorkStatus_Sheet1.Columns.Get(1).Label = "PAN"
        Me.sprWorkStatus_Sheet1.Columns.Get(1).Width = 84.0!
        Me.sprWorkStatus_Sheet1.Columns.Get(2).AllowAutoFilter = True
        Me.sprWorkStatus_Sheet1.Columns.Get(2).AllowAutoSort = True
        Me.sprWorkStatus_Sheet1.Columns.Get(2).CellType = TextCellType13
        Me.sprWorkStatus_Sheet1.Columns.Get(2).Label = "Group"
        Me.sprWorkStatus_Sheet1.Columns.Get(2).Width = 158.0!
        Me.sprWorkStatus_Sheet1.Columns.Get(3).AllowAutoFilter = True
        Me.sprWorkStatus_Sheet1.Columns.Get(3).AllowAutoSort = True
        Me.sprWorkStatus_Sheet1.Columns.Get(3).CellType = TextCellType14
        Me.sprWorkStatus_Sheet1.Columns.Get(3).Label = "PAN Status"
        Me.sprWorkStatus_Sheet1.Columns.Get(3).ShowSortIndicator = False
        Me.sprWorkStatus_Sheet1.Columns.Get(3).Width = 135.0!
        Me.sprWorkStatus_Sheet1.Columns.Get(4).AllowAutoFilter = True
        Me.sprWorkStatus_Sheet1.Columns.Get(4).AllowAutoSort = True
        Me.sprWorkStatus_Sheet1.Columns.Get(4).Label = "Form"
        Me.sprWorkStatus_Sheet1.Columns.Get(4).Width = 73.0!
        Me.sprWorkStatus_Sheet1.Columns.Get(5).AllowAutoFilter = True
        Me.sprWorkStatus_Sheet1.Columns.Get(5).AllowAutoSort = True
        Me.sprWorkStatus_Sheet1.Columns.Get(5).CellType = TextCellType15
        Me.sprWorkStatus_Sheet1.Columns.Get(5).Label = "Filed By"
        Me.sprWorkStatus_Sheet1.Columns.Get(5).Width = 102.0!
        Me.sprWorkStatus_Sheet1.Columns.Get(6).AllowAutoFilter = True
        Me.sprWorkStatus_Sheet1.Columns.Get(6).CellType = TextCellType16
        Me.sprWorkStatus_Sheet1.Columns.Get(6).Label = "Filed On"
        Me.sprWorkStatus_Sheet1.Columns.Get(6).Width = 68.0!
        TextCellType17.Multiline = True
        TextCellType17.WordWrap = True
        Me.sprWorkStatus_Sheet1.Columns.Get(7).CellType = TextCellType17
        Me.sprWorkStatus_Sheet1.Columns.Get(7).Label = "Ack. No."
        Me.sprWorkStatus_Sheet1.Columns.Get(7).Width = 113.0!
        Me.sprWorkStatus_Sheet1.Columns.Get(8).Label = "Return Status"
        Me.sprWorkStatus_Sheet1.Columns.Get(8).Width = 99.0!
        Me.sprWorkStatus_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprWorkStatus_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprWorkStatus_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprWorkStatus_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprWorkStatus_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprWorkStatus_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprWorkStatus_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pnlAssesseeWorkStatus
        '
        Me.pnlAssesseeWorkStatus.Controls.Add(Me.sprAssesseeWorkStatus)
        Me.pnlAssesseeWorkStatus.Location = New System.Drawing.Point(55, 17)
        Me.pnlAssesseeWorkStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlAssesseeWorkStatus.Name = "pnlAssesseeWorkStatus"
        Me.pnlAssesseeWorkStatus.Size = New System.Drawing.Size(147, 80)
        Me.pnlAssesseeWorkStatus.TabIndex = 25
        Me.pnlAssesseeWorkStatus.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnSummClose)
        Me.GroupBox1.Controls.Add(Me.sprSummaryReport)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(36, 171)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(321, 128)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Summary Report"
        Me.GroupBox1.Visible = False
        '
        'btnSummClose
        '
        Me.btnSummClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSummClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSummClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSummClose.Location = New System.Drawing.Point(153, 377)
        Me.btnSummClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSummClose.Name = "btnSummClose"
        Me.btnSummClose.Size = New System.Drawing.Size(108, 31)
        Me.btnSummClose.TabIndex = 14
        Me.btnSummClose.Text = "&Close"
        Me.btnSummClose.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.pnlAssesseeWorkStatus)
        Me.Panel1.Controls.Add(Me.pnlWorkStatus)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 73)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1680, 726)
        Me.Panel1.TabIndex = 27
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HideColumnToolStripMenuItem, Me.DisplayAllHiddenColToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(228, 52)
        '
        'HideColumnToolStripMenuItem
        '
        Me.HideColumnToolStripMenuItem.Name = "HideColumnToolStripMenuItem"
        Me.HideColumnToolStripMenuItem.Size = New System.Drawing.Size(227, 24)
        Me.HideColumnToolStripMenuItem.Text = "Hide Column"
        '
        'DisplayAllHiddenColToolStripMenuItem
        '
        Me.DisplayAllHiddenColToolStripMenuItem.Name = "DisplayAllHiddenColToolStripMenuItem"
        Me.DisplayAllHiddenColToolStripMenuItem.Size = New System.Drawing.Size(227, 24)
        Me.DisplayAllHiddenColToolStripMenuItem.Text = "DisplayHiddenColumn"
        '
        'frmReportAssesseeWorkStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1680, 799)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlStatus)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmReportAssesseeWorkStatus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.sprSummaryReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSummaryReport_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAssesseeWorkStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAssesseeWorkStatus_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStatus.ResumeLayout(False)
        Me.pnlStatus.PerformLayout()
        CType(Me.PicPanSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlWorkStatus.ResumeLayout(False)
        CType(Me.sprWorkStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprWorkStatus_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAssesseeWorkStatus.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
