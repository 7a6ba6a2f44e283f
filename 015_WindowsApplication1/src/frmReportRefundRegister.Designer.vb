<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportRefundRegister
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
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportRefundRegister))
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.sprTaxRefundRegister = New FarPoint.Win.Spread.FpSpread()
        Me.sprTaxRefundRegister_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboAY = New System.Windows.Forms.ComboBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnExportReport = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LlblEfiling = New System.Windows.Forms.LinkLabel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblChrome1 = New System.Windows.Forms.LinkLabel()
        Me.chkChrome = New System.Windows.Forms.CheckBox()
        Me.chkAllAY = New System.Windows.Forms.CheckBox()
        Me.lblChrome = New System.Windows.Forms.LinkLabel()
        Me.PicPanSearch = New System.Windows.Forms.PictureBox()
        Me.txtChnSearch = New System.Windows.Forms.TextBox()
        Me.cboAssesseeList = New System.Windows.Forms.ComboBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.HideColumnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnhideColumnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowEfilingPwdToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteSelectedAssesseeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteAllAssesseeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.sprTaxRefundRegister, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTaxRefundRegister_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPanSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'sprTaxRefundRegister
        '
        Me.sprTaxRefundRegister.About = "3.0.2004.2005"
        Me.sprTaxRefundRegister.AccessibleDescription = "sprTaxRefundRegister, Sheet1, Row 0, Column 0, "
        Me.sprTaxRefundRegister.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxRefundRegister.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTaxRefundRegister.Location = New System.Drawing.Point(4, 126)
        Me.sprTaxRefundRegister.Margin = New System.Windows.Forms.Padding(4)
        Me.sprTaxRefundRegister.Name = "sprTaxRefundRegister"
        Me.sprTaxRefundRegister.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTaxRefundRegister.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTaxRefundRegister_Sheet1})
        Me.sprTaxRefundRegister.Size = New System.Drawing.Size(1327, 733)
        Me.sprTaxRefundRegister.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTaxRefundRegister.TextTipAppearance = TipAppearance1
        Me.sprTaxRefundRegister.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Fixed
        Me.sprTaxRefundRegister.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprTaxRefundRegister_Sheet1
        '
        Me.sprTaxRefundRegister_Sheet1.Reset()
        Me.sprTaxRefundRegister_Sheet1.SheetName = "Sheet1"
        Me.sprTaxRefundRegister_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTaxRefundRegister_Sheet1.ColumnCount = 15
        Me.sprTaxRefundRegister_Sheet1.RowCount = 5
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "AssesseeNo"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "AssesseeName"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "PAN"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Group"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Refund Claimed"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Return Filing Date"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Refund Received Rs."
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Interest u/s 244-A Rs."
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Mode of Payment"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Reference Number"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Status / Remark"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Account Number"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Date"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Updated On"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "efiling PWD"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTaxRefundRegister_Sheet1.ColumnHeader.Rows.Get(0).Height = 37.0!
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(0).Label = "AssesseeNo"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(0).Visible = False
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(0).Width = 37.0!
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(1).AllowAutoFilter = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(1).AllowAutoSort = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(1).Label = "AssesseeName"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(1).Width = 198.0!
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(2).AllowAutoSort = True
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "UUUUU####U"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(2).CellType = MaskCellType1
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.Blue
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(2).Label = "PAN"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(2).Width = 99.0!
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(3).AllowAutoFilter = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(3).AllowAutoSort = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(3).Label = "Group"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(3).Width = 91.0!
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(4).AllowAutoFilter = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(4).AllowAutoSort = True
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(4).CellType = NumberCellType1
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(4).Label = "Refund Claimed"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(4).Width = 88.0!
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(5).AllowAutoFilter = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(5).AllowAutoSort = True
        DateTimeCellType1.Calendar = CType(resources.GetObject("DateTimeCellType2.Calendar"), System.Globalization.Calendar)
        DateTimeCellType1.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2014, 4, 28, 14, 29, 41, 0)
        DateTimeCellType1.TimeDefault = New Date(2014, 4, 28, 14, 29, 41, 0)
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(5).CellType = DateTimeCellType1
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(5).Label = "Return Filing Date"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(5).Width = 92.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(6).CellType = NumberCellType2
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(6).Label = "Refund Received Rs."
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(6).Width = 89.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(7).CellType = NumberCellType3
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(7).Label = "Interest u/s 244-A Rs."
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(7).Width = 76.0!
        TextCellType1.MaxLength = 1000
        TextCellType1.WordWrap = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(8).CellType = TextCellType1
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(8).Label = "Mode of Payment"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(8).Width = 106.0!
        TextCellType2.MaxLength = 1000
        TextCellType2.WordWrap = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(9).CellType = TextCellType2
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(9).Label = "Reference Number"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(9).Width = 125.0!
        TextCellType3.MaxLength = 1000
        TextCellType3.WordWrap = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(10).CellType = TextCellType3
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(10).Label = "Status / Remark"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(10).Width = 98.0!
        TextCellType4.MaxLength = 1000
        TextCellType4.WordWrap = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(11).CellType = TextCellType4
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(11).Label = "Account Number"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(11).Width = 104.0!
        TextCellType5.MaxLength = 1000
        TextCellType5.WordWrap = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(12).CellType = TextCellType5
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(12).Label = "Date"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(12).Width = 68.0!
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(13).Label = "Updated On"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(13).Width = 81.0!
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(14).Label = "efiling PWD"
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(14).Locked = True
        Me.sprTaxRefundRegister_Sheet1.Columns.Get(14).Width = 106.0!
        Me.sprTaxRefundRegister_Sheet1.FrozenColumnCount = 1
        Me.sprTaxRefundRegister_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprTaxRefundRegister_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprTaxRefundRegister_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxRefundRegister_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTaxRefundRegister_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTaxRefundRegister_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTaxRefundRegister_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprTaxRefundRegister.SetViewportLeftColumn(0, 0, 1)
        Me.sprTaxRefundRegister.SetActiveViewport(0, 0, -1)
        '
        'cboAY
        '
        Me.cboAY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAY.FormattingEnabled = True
        Me.cboAY.Location = New System.Drawing.Point(47, 11)
        Me.cboAY.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAY.Name = "cboAY"
        Me.cboAY.Size = New System.Drawing.Size(123, 25)
        Me.cboAY.TabIndex = 0
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(247, 10)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 28)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreview.Location = New System.Drawing.Point(355, 10)
        Me.btnPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(100, 28)
        Me.btnPreview.TabIndex = 3
        Me.btnPreview.Text = "&Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Location = New System.Drawing.Point(463, 10)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(100, 28)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnExportReport
        '
        Me.btnExportReport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExportReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportReport.Location = New System.Drawing.Point(571, 11)
        Me.btnExportReport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExportReport.Name = "btnExportReport"
        Me.btnExportReport.Size = New System.Drawing.Size(100, 28)
        Me.btnExportReport.TabIndex = 5
        Me.btnExportReport.Text = "&Export Report"
        Me.btnExportReport.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(680, 11)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 28)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(1032, 84)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(433, 17)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "To check Refund Process Status, double click on the PAN."
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LlblEfiling)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.lblChrome1)
        Me.Panel1.Controls.Add(Me.chkChrome)
        Me.Panel1.Controls.Add(Me.chkAllAY)
        Me.Panel1.Controls.Add(Me.lblChrome)
        Me.Panel1.Controls.Add(Me.PicPanSearch)
        Me.Panel1.Controls.Add(Me.txtChnSearch)
        Me.Panel1.Controls.Add(Me.cboAY)
        Me.Panel1.Controls.Add(Me.sprTaxRefundRegister)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnPreview)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnExportReport)
        Me.Panel1.Controls.Add(Me.cboAssesseeList)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1344, 863)
        Me.Panel1.TabIndex = 11
        '
        'LlblEfiling
        '
        Me.LlblEfiling.AutoSize = True
        Me.LlblEfiling.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LlblEfiling.Location = New System.Drawing.Point(585, 85)
        Me.LlblEfiling.Name = "LlblEfiling"
        Me.LlblEfiling.Size = New System.Drawing.Size(309, 18)
        Me.LlblEfiling.TabIndex = 306
        Me.LlblEfiling.TabStop = True
        Me.LlblEfiling.Text = "Check Status for All Assessee ( Efiling )"
        Me.LlblEfiling.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.blink
        Me.PictureBox2.Location = New System.Drawing.Point(944, 84)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(31, 18)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 305
        Me.PictureBox2.TabStop = False
        '
        'lblChrome1
        '
        Me.lblChrome1.AutoSize = True
        Me.lblChrome1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChrome1.Location = New System.Drawing.Point(244, 85)
        Me.lblChrome1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblChrome1.Name = "lblChrome1"
        Me.lblChrome1.Size = New System.Drawing.Size(288, 18)
        Me.lblChrome1.TabIndex = 50
        Me.lblChrome1.TabStop = True
        Me.lblChrome1.Text = "Check Status for All Assessee ( AIS )"
        Me.ToolTip1.SetToolTip(Me.lblChrome1, "Click here by Chrome")
        '
        'chkChrome
        '
        Me.chkChrome.AutoSize = True
        Me.chkChrome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkChrome.ForeColor = System.Drawing.Color.DarkRed
        Me.chkChrome.Location = New System.Drawing.Point(47, 81)
        Me.chkChrome.Name = "chkChrome"
        Me.chkChrome.Size = New System.Drawing.Size(153, 22)
        Me.chkChrome.TabIndex = 48
        Me.chkChrome.Text = "Tick for Chrome"
        Me.chkChrome.UseVisualStyleBackColor = True
        '
        'chkAllAY
        '
        Me.chkAllAY.AutoSize = True
        Me.chkAllAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllAY.Location = New System.Drawing.Point(799, 12)
        Me.chkAllAY.Name = "chkAllAY"
        Me.chkAllAY.Size = New System.Drawing.Size(157, 21)
        Me.chkAllAY.TabIndex = 46
        Me.chkAllAY.Text = "Details of All A.Y."
        Me.ToolTip1.SetToolTip(Me.chkAllAY, "Details of All AY for Selected Assessee (as per below Sheet)")
        Me.chkAllAY.UseVisualStyleBackColor = True
        '
        'lblChrome
        '
        Me.lblChrome.AutoSize = True
        Me.lblChrome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChrome.Location = New System.Drawing.Point(984, 48)
        Me.lblChrome.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblChrome.Name = "lblChrome"
        Me.lblChrome.Size = New System.Drawing.Size(307, 18)
        Me.lblChrome.TabIndex = 45
        Me.lblChrome.TabStop = True
        Me.lblChrome.Text = "Check Status for All Assessee ( NSDL )"
        Me.ToolTip1.SetToolTip(Me.lblChrome, "Click here by Chrome")
        Me.lblChrome.Visible = False
        '
        'PicPanSearch
        '
        Me.PicPanSearch.BackgroundImage = My.Resources.Resources.Search
        Me.PicPanSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicPanSearch.Location = New System.Drawing.Point(1284, 9)
        Me.PicPanSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.PicPanSearch.Name = "PicPanSearch"
        Me.PicPanSearch.Size = New System.Drawing.Size(48, 26)
        Me.PicPanSearch.TabIndex = 43
        Me.PicPanSearch.TabStop = False
        '
        'txtChnSearch
        '
        Me.txtChnSearch.Location = New System.Drawing.Point(976, 9)
        Me.txtChnSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtChnSearch.Name = "txtChnSearch"
        Me.txtChnSearch.Size = New System.Drawing.Size(299, 22)
        Me.txtChnSearch.TabIndex = 42
        '
        'cboAssesseeList
        '
        Me.cboAssesseeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAssesseeList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAssesseeList.FormattingEnabled = True
        Me.cboAssesseeList.Location = New System.Drawing.Point(48, 10)
        Me.cboAssesseeList.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAssesseeList.Name = "cboAssesseeList"
        Me.cboAssesseeList.Size = New System.Drawing.Size(529, 25)
        Me.cboAssesseeList.TabIndex = 47
        Me.cboAssesseeList.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HideColumnToolStripMenuItem, Me.UnhideColumnToolStripMenuItem, Me.ShowEfilingPwdToolStripMenuItem, Me.DeleteSelectedAssesseeToolStripMenuItem, Me.DeleteAllAssesseeToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(246, 124)
        '
        'HideColumnToolStripMenuItem
        '
        Me.HideColumnToolStripMenuItem.Name = "HideColumnToolStripMenuItem"
        Me.HideColumnToolStripMenuItem.Size = New System.Drawing.Size(245, 24)
        Me.HideColumnToolStripMenuItem.Text = "Hide Column"
        '
        'UnhideColumnToolStripMenuItem
        '
        Me.UnhideColumnToolStripMenuItem.Name = "UnhideColumnToolStripMenuItem"
        Me.UnhideColumnToolStripMenuItem.Size = New System.Drawing.Size(245, 24)
        Me.UnhideColumnToolStripMenuItem.Text = "Unhide Column"
        '
        'ShowEfilingPwdToolStripMenuItem
        '
        Me.ShowEfilingPwdToolStripMenuItem.Name = "ShowEfilingPwdToolStripMenuItem"
        Me.ShowEfilingPwdToolStripMenuItem.Size = New System.Drawing.Size(245, 24)
        Me.ShowEfilingPwdToolStripMenuItem.Text = "Show efiling pwd"
        '
        'DeleteSelectedAssesseeToolStripMenuItem
        '
        Me.DeleteSelectedAssesseeToolStripMenuItem.Name = "DeleteSelectedAssesseeToolStripMenuItem"
        Me.DeleteSelectedAssesseeToolStripMenuItem.Size = New System.Drawing.Size(245, 24)
        Me.DeleteSelectedAssesseeToolStripMenuItem.Text = "Delete Selected Assessee"
        Me.DeleteSelectedAssesseeToolStripMenuItem.Visible = False
        '
        'DeleteAllAssesseeToolStripMenuItem
        '
        Me.DeleteAllAssesseeToolStripMenuItem.Name = "DeleteAllAssesseeToolStripMenuItem"
        Me.DeleteAllAssesseeToolStripMenuItem.Size = New System.Drawing.Size(245, 24)
        Me.DeleteAllAssesseeToolStripMenuItem.Text = "Delete All Assessee"
        Me.DeleteAllAssesseeToolStripMenuItem.Visible = False
        '
        'frmReportRefundRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1344, 863)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmReportRefundRegister"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tax Refund Register"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.sprTaxRefundRegister, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTaxRefundRegister_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPanSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sprTaxRefundRegister As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTaxRefundRegister_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cboAY As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExportReport As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents FormChangedComponent1 As WindowsApplication1.FormChangedComponent
    Friend WithEvents PicPanSearch As System.Windows.Forms.PictureBox
    Friend WithEvents txtChnSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblChrome As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkAllAY As System.Windows.Forms.CheckBox
    Friend WithEvents cboAssesseeList As System.Windows.Forms.ComboBox
    Friend WithEvents chkChrome As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents HideColumnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnhideColumnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowEfilingPwdToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblChrome1 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LlblEfiling As System.Windows.Forms.LinkLabel
    Friend WithEvents DeleteSelectedAssesseeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DeleteAllAssesseeToolStripMenuItem As ToolStripMenuItem
End Class
