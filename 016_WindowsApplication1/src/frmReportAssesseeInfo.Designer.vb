<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportAssesseeInfo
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
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportAssesseeInfo))
        Me.sprMasterInfoReport = New FarPoint.Win.Spread.FpSpread()
        Me.sprMasterInfoReport_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboSortBy = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnExportReport = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PicPanSearch = New System.Windows.Forms.PictureBox()
        Me.txtChnSearch = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.mskTo = New System.Windows.Forms.MaskedTextBox()
        Me.mskFrom = New System.Windows.Forms.MaskedTextBox()
        Me.lblDateTo = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtTaxAfterTDS = New System.Windows.Forms.TextBox()
        Me.cboAdvAY = New System.Windows.Forms.ComboBox()
        Me.lblAdvPaid = New System.Windows.Forms.Label()
        Me.lblReport1 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.HideColumnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisplayAllHiddenColToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ShowEFilingPasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.sprMasterInfoReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprMasterInfoReport_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PicPanSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'sprMasterInfoReport
        '
        Me.sprMasterInfoReport.About = "3.0.2004.2005"
        Me.sprMasterInfoReport.AccessibleDescription = "sprMasterInfoReport, Sheet1, Row 0, Column 0, "
        Me.sprMasterInfoReport.BackColor = System.Drawing.Color.Transparent
        Me.sprMasterInfoReport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprMasterInfoReport.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprMasterInfoReport.EditModeReplace = True
        Me.sprMasterInfoReport.Location = New System.Drawing.Point(17, 79)
        Me.sprMasterInfoReport.Margin = New System.Windows.Forms.Padding(4)
        Me.sprMasterInfoReport.Name = "sprMasterInfoReport"
        Me.sprMasterInfoReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprMasterInfoReport.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprMasterInfoReport_Sheet1})
        Me.sprMasterInfoReport.Size = New System.Drawing.Size(1306, 750)
        Me.sprMasterInfoReport.TabIndex = 1
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprMasterInfoReport.TextTipAppearance = TipAppearance1
        Me.sprMasterInfoReport.VisualStyles = CType(2, FarPoint.Win.VisualStyles)
        '
        'sprMasterInfoReport_Sheet1
        '
        Me.sprMasterInfoReport_Sheet1.Reset()
        Me.sprMasterInfoReport_Sheet1.SheetName = "Sheet1"
        Me.sprMasterInfoReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprMasterInfoReport_Sheet1.ColumnCount = 29
        Me.sprMasterInfoReport_Sheet1.RowCount = 27
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "AssesseeNo"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Asseessee Name"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "PAN"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "FileNo"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Group"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Status"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "OfficeName"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Address1"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Address2"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Address3"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Address4"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Town"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "PIN"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "MobileNo"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "Phone"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "DOB"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "e-Mail-1"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "e-Mail-2"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "eFilingUserID"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "Password"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "AckNo"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = "ReturnDate"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 22).Value = "Ward"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 23).Value = "WorkStatus"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 24).Value = "TAN"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 25).Value = "Aadhaar No"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 26).Value = "Aadhaar Linked (DIT)"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 27).Value = "CIN"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Cells.Get(0, 28).Value = "DSC Valid upto"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprMasterInfoReport_Sheet1.ColumnHeader.Rows.Get(0).Height = 26.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(0).AllowAutoSort = True
        Me.sprMasterInfoReport_Sheet1.Columns.Get(0).Label = "AssesseeNo"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(0).Visible = False
        Me.sprMasterInfoReport_Sheet1.Columns.Get(0).Width = 48.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(1).Label = "Asseessee Name"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(1).Width = 192.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(2).CellType = TextCellType1
        Me.sprMasterInfoReport_Sheet1.Columns.Get(2).Label = "PAN"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(2).Width = 82.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(3).Label = "FileNo"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(3).Width = 64.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(4).Label = "Group"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(4).Width = 82.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(5).Label = "Status"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(5).Width = 80.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(6).Label = "OfficeName"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(6).Width = 175.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(7).CellType = TextCellType2
        Me.sprMasterInfoReport_Sheet1.Columns.Get(7).Label = "Address1"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(7).Width = 111.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(8).Label = "Address2"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(8).Width = 104.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(9).CellType = TextCellType3
        Me.sprMasterInfoReport_Sheet1.Columns.Get(9).Label = "Address3"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(9).Width = 109.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(10).Label = "Address4"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(10).Width = 102.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(11).CellType = TextCellType4
        Me.sprMasterInfoReport_Sheet1.Columns.Get(11).Label = "Town"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(11).Width = 98.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(12).Label = "PIN"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(12).Width = 85.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(13).Label = "MobileNo"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(13).Width = 89.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(16).Label = "e-Mail-1"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(16).Width = 117.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(17).Label = "e-Mail-2"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(17).Width = 126.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(18).Label = "eFilingUserID"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(18).Width = 120.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(19).Label = "Password"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(19).Width = 89.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(21).Label = "ReturnDate"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(21).Width = 91.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(22).Label = "Ward"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(22).Width = 61.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(23).Label = "WorkStatus"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(23).Width = 123.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(24).Label = "TAN"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(24).Width = 98.0!
        TextCellType5.MaxLength = 12
        Me.sprMasterInfoReport_Sheet1.Columns.Get(25).CellType = TextCellType5
        Me.sprMasterInfoReport_Sheet1.Columns.Get(25).Label = "Aadhaar No"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(25).Width = 127.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(26).AllowAutoFilter = True
        Me.sprMasterInfoReport_Sheet1.Columns.Get(26).Label = "Aadhaar Linked (DIT)"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(26).Width = 155.0!
        Me.sprMasterInfoReport_Sheet1.Columns.Get(27).Label = "CIN"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(27).Width = 86.0!
        DateTimeCellType1.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType1.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2021, 2, 25, 12, 29, 51, 0)
        DateTimeCellType1.TimeDefault = New Date(2021, 2, 25, 12, 29, 51, 0)
        DateTimeCellType1.UserDefinedFormat = "dd/MM/yyyy"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(28).CellType = DateTimeCellType1
        Me.sprMasterInfoReport_Sheet1.Columns.Get(28).Label = "DSC Valid upto"
        Me.sprMasterInfoReport_Sheet1.Columns.Get(28).Width = 118.0!
        Me.sprMasterInfoReport_Sheet1.DataAutoCellTypes = False
        Me.sprMasterInfoReport_Sheet1.FrozenColumnCount = 3
        Me.sprMasterInfoReport_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprMasterInfoReport_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprMasterInfoReport_Sheet1.RowHeader.Columns.Get(0).AllowAutoSort = True
        Me.sprMasterInfoReport_Sheet1.RowHeader.Columns.Get(0).Width = 34.0!
        Me.sprMasterInfoReport_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprMasterInfoReport_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprMasterInfoReport_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprMasterInfoReport_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprMasterInfoReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprMasterInfoReport.SetViewportLeftColumn(0, 0, 3)
        Me.sprMasterInfoReport.SetActiveViewport(0, 0, -1)
        '
        'cboSortBy
        '
        Me.cboSortBy.DropDownWidth = 180
        Me.cboSortBy.FormattingEnabled = True
        Me.cboSortBy.Location = New System.Drawing.Point(109, 17)
        Me.cboSortBy.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSortBy.Name = "cboSortBy"
        Me.cboSortBy.Size = New System.Drawing.Size(204, 24)
        Me.cboSortBy.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 22)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "SORT BY"
        '
        'btnExportReport
        '
        Me.btnExportReport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExportReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportReport.Location = New System.Drawing.Point(748, 17)
        Me.btnExportReport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExportReport.Name = "btnExportReport"
        Me.btnExportReport.Size = New System.Drawing.Size(99, 31)
        Me.btnExportReport.TabIndex = 1
        Me.btnExportReport.Text = "&Export"
        Me.btnExportReport.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreview.Location = New System.Drawing.Point(848, 17)
        Me.btnPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(99, 31)
        Me.btnPreview.TabIndex = 2
        Me.btnPreview.Text = "&Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(1048, 17)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(99, 31)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(948, 17)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(99, 31)
        Me.btnPrint.TabIndex = 3
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 54)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(669, 18)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "* To hide any columns in sheet,right click in the column header and select Hide Co" &
    "lumn."
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PicPanSearch)
        Me.Panel1.Controls.Add(Me.txtChnSearch)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.mskTo)
        Me.Panel1.Controls.Add(Me.mskFrom)
        Me.Panel1.Controls.Add(Me.lblDateTo)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.txtTaxAfterTDS)
        Me.Panel1.Controls.Add(Me.cboAdvAY)
        Me.Panel1.Controls.Add(Me.lblAdvPaid)
        Me.Panel1.Controls.Add(Me.lblReport1)
        Me.Panel1.Controls.Add(Me.sprMasterInfoReport)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.btnExportReport)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.cboSortBy)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnPreview)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1344, 863)
        Me.Panel1.TabIndex = 9
        '
        'PicPanSearch
        '
        Me.PicPanSearch.BackgroundImage = My.Resources.Resources.Search
        Me.PicPanSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicPanSearch.Location = New System.Drawing.Point(1279, 50)
        Me.PicPanSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.PicPanSearch.Name = "PicPanSearch"
        Me.PicPanSearch.Size = New System.Drawing.Size(48, 26)
        Me.PicPanSearch.TabIndex = 43
        Me.PicPanSearch.TabStop = False
        '
        'txtChnSearch
        '
        Me.txtChnSearch.Location = New System.Drawing.Point(1104, 50)
        Me.txtChnSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtChnSearch.Name = "txtChnSearch"
        Me.txtChnSearch.Size = New System.Drawing.Size(168, 22)
        Me.txtChnSearch.TabIndex = 42
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkRed
        Me.Label3.Location = New System.Drawing.Point(20, 833)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(645, 18)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Note - Double click on 'Aadhaar Linked (DIT)' column to Link Aadhaar in Departmen" &
    "t."
        '
        'btnOK
        '
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(1045, 47)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(51, 32)
        Me.btnOK.TabIndex = 28
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        Me.btnOK.Visible = False
        '
        'mskTo
        '
        Me.mskTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskTo.Location = New System.Drawing.Point(935, 49)
        Me.mskTo.Margin = New System.Windows.Forms.Padding(4)
        Me.mskTo.Mask = "##/##/####"
        Me.mskTo.Name = "mskTo"
        Me.mskTo.Size = New System.Drawing.Size(106, 22)
        Me.mskTo.TabIndex = 27
        Me.mskTo.Visible = False
        '
        'mskFrom
        '
        Me.mskFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskFrom.Location = New System.Drawing.Point(792, 50)
        Me.mskFrom.Margin = New System.Windows.Forms.Padding(4)
        Me.mskFrom.Mask = "##/##/####"
        Me.mskFrom.Name = "mskFrom"
        Me.mskFrom.Size = New System.Drawing.Size(106, 22)
        Me.mskFrom.TabIndex = 26
        Me.mskFrom.Visible = False
        '
        'lblDateTo
        '
        Me.lblDateTo.AutoSize = True
        Me.lblDateTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateTo.Location = New System.Drawing.Point(900, 54)
        Me.lblDateTo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDateTo.Name = "lblDateTo"
        Me.lblDateTo.Size = New System.Drawing.Size(27, 17)
        Me.lblDateTo.TabIndex = 25
        Me.lblDateTo.Text = "To"
        Me.lblDateTo.Visible = False
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(1148, 17)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(99, 31)
        Me.btnSave.TabIndex = 11
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        Me.btnSave.Visible = False
        '
        'txtTaxAfterTDS
        '
        Me.txtTaxAfterTDS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxAfterTDS.Location = New System.Drawing.Point(328, 18)
        Me.txtTaxAfterTDS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxAfterTDS.Name = "txtTaxAfterTDS"
        Me.txtTaxAfterTDS.Size = New System.Drawing.Size(117, 22)
        Me.txtTaxAfterTDS.TabIndex = 1
        Me.txtTaxAfterTDS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTaxAfterTDS.Visible = False
        '
        'cboAdvAY
        '
        Me.cboAdvAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAdvAY.FormattingEnabled = True
        Me.cboAdvAY.Location = New System.Drawing.Point(509, 18)
        Me.cboAdvAY.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAdvAY.Name = "cboAdvAY"
        Me.cboAdvAY.Size = New System.Drawing.Size(132, 25)
        Me.cboAdvAY.TabIndex = 2
        Me.cboAdvAY.Visible = False
        '
        'lblAdvPaid
        '
        Me.lblAdvPaid.AutoSize = True
        Me.lblAdvPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvPaid.Location = New System.Drawing.Point(467, 23)
        Me.lblAdvPaid.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdvPaid.Name = "lblAdvPaid"
        Me.lblAdvPaid.Size = New System.Drawing.Size(28, 17)
        Me.lblAdvPaid.TabIndex = 10
        Me.lblAdvPaid.Text = "AY"
        Me.lblAdvPaid.Visible = False
        '
        'lblReport1
        '
        Me.lblReport1.AutoSize = True
        Me.lblReport1.Location = New System.Drawing.Point(671, 23)
        Me.lblReport1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblReport1.Name = "lblReport1"
        Me.lblReport1.Size = New System.Drawing.Size(51, 17)
        Me.lblReport1.TabIndex = 9
        Me.lblReport1.Text = "Label3"
        Me.lblReport1.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HideColumnToolStripMenuItem, Me.DisplayAllHiddenColToolStripMenuItem, Me.ShowEFilingPasswordToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(234, 104)
        '
        'HideColumnToolStripMenuItem
        '
        Me.HideColumnToolStripMenuItem.Name = "HideColumnToolStripMenuItem"
        Me.HideColumnToolStripMenuItem.Size = New System.Drawing.Size(233, 24)
        Me.HideColumnToolStripMenuItem.Text = "Hide Column"
        '
        'DisplayAllHiddenColToolStripMenuItem
        '
        Me.DisplayAllHiddenColToolStripMenuItem.Name = "DisplayAllHiddenColToolStripMenuItem"
        Me.DisplayAllHiddenColToolStripMenuItem.Size = New System.Drawing.Size(233, 24)
        Me.DisplayAllHiddenColToolStripMenuItem.Text = "DisplayHiddenColumn"
        '
        'ShowEFilingPasswordToolStripMenuItem
        '
        Me.ShowEFilingPasswordToolStripMenuItem.Name = "ShowEFilingPasswordToolStripMenuItem"
        Me.ShowEFilingPasswordToolStripMenuItem.Size = New System.Drawing.Size(233, 24)
        Me.ShowEFilingPasswordToolStripMenuItem.Text = "Show e-Filing Password"
        '
        'frmReportAssesseeInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1344, 863)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmReportAssesseeInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT - Master Information Report"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.sprMasterInfoReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprMasterInfoReport_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PicPanSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sprMasterInfoReport As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprMasterInfoReport_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cboSortBy As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnExportReport As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents HideColumnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisplayAllHiddenColToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblReport1 As System.Windows.Forms.Label
    Friend WithEvents cboAdvAY As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdvPaid As System.Windows.Forms.Label
    Friend WithEvents txtTaxAfterTDS As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents mskTo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskFrom As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDateTo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PicPanSearch As System.Windows.Forms.PictureBox
    Friend WithEvents txtChnSearch As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ShowEFilingPasswordToolStripMenuItem As ToolStripMenuItem
End Class
