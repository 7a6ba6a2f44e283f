<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDemandStatus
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
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDemandStatus))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.StopChrome = New System.Windows.Forms.Button()
        Me.btnDemandAutoResume = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblChromeDriver = New System.Windows.Forms.LinkLabel()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnCheckDeemadStatus = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.rdoSelectGroup = New System.Windows.Forms.RadioButton()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.rdoSelectAll = New System.Windows.Forms.RadioButton()
        Me.rdoIndividual = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.sprDemandstatus = New FarPoint.Win.Spread.FpSpread()
        Me.cmsDelete = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartFromSelectedAssesseeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoResumeFromSelectedAssesseeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprDemandstatus_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BgwDemandStatusSelected = New System.ComponentModel.BackgroundWorker()
        Me.BgwDemandStatusAll = New System.ComponentModel.BackgroundWorker()
        Me.BgwDemandStatusGroup = New System.ComponentModel.BackgroundWorker()
        Me.BgwRunDemandWithAutoResume = New System.ComponentModel.BackgroundWorker()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.sprDemandstatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsDelete.SuspendLayout()
        CType(Me.sprDemandstatus_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.StopChrome)
        Me.Panel1.Controls.Add(Me.btnDemandAutoResume)
        Me.Panel1.Controls.Add(Me.btnRefresh)
        Me.Panel1.Controls.Add(Me.lblMsg)
        Me.Panel1.Controls.Add(Me.lblChromeDriver)
        Me.Panel1.Controls.Add(Me.btnExcel)
        Me.Panel1.Controls.Add(Me.txtSearch)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnCheckDeemadStatus)
        Me.Panel1.Controls.Add(Me.btnPreview)
        Me.Panel1.Controls.Add(Me.rdoSelectGroup)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.rdoSelectAll)
        Me.Panel1.Controls.Add(Me.rdoIndividual)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1924, 111)
        Me.Panel1.TabIndex = 0
        '
        'StopChrome
        '
        Me.StopChrome.BackColor = System.Drawing.SystemColors.Highlight
        Me.StopChrome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.StopChrome.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.StopChrome.ForeColor = System.Drawing.Color.White
        Me.StopChrome.Location = New System.Drawing.Point(631, 12)
        Me.StopChrome.Margin = New System.Windows.Forms.Padding(4)
        Me.StopChrome.Name = "StopChrome"
        Me.StopChrome.Size = New System.Drawing.Size(145, 31)
        Me.StopChrome.TabIndex = 346
        Me.StopChrome.Text = "Stop Chrome"
        Me.ToolTip1.SetToolTip(Me.StopChrome, "Resume from Last Updated Assessee Record")
        Me.StopChrome.UseVisualStyleBackColor = False
        '
        'btnDemandAutoResume
        '
        Me.btnDemandAutoResume.BackColor = System.Drawing.SystemColors.Highlight
        Me.btnDemandAutoResume.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDemandAutoResume.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDemandAutoResume.ForeColor = System.Drawing.Color.White
        Me.btnDemandAutoResume.Location = New System.Drawing.Point(509, 12)
        Me.btnDemandAutoResume.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDemandAutoResume.Name = "btnDemandAutoResume"
        Me.btnDemandAutoResume.Size = New System.Drawing.Size(119, 31)
        Me.btnDemandAutoResume.TabIndex = 345
        Me.btnDemandAutoResume.Text = "AutoResume"
        Me.ToolTip1.SetToolTip(Me.btnDemandAutoResume, "Resume from Last Updated Assessee Record")
        Me.btnDemandAutoResume.UseVisualStyleBackColor = False
        '
        'btnRefresh
        '
        Me.btnRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Location = New System.Drawing.Point(913, 11)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(84, 31)
        Me.btnRefresh.TabIndex = 344
        Me.btnRefresh.Text = "&Refresh"
        Me.ToolTip1.SetToolTip(Me.btnRefresh, "Reload Saved Data")
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.BackColor = System.Drawing.Color.White
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.lblMsg.Location = New System.Drawing.Point(51, 48)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(283, 25)
        Me.lblMsg.TabIndex = 342
        Me.lblMsg.Text = "Data Loading Please Wait. . . . ."
        '
        'lblChromeDriver
        '
        Me.lblChromeDriver.AutoSize = True
        Me.lblChromeDriver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChromeDriver.Location = New System.Drawing.Point(1765, 14)
        Me.lblChromeDriver.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblChromeDriver.Name = "lblChromeDriver"
        Me.lblChromeDriver.Size = New System.Drawing.Size(176, 18)
        Me.lblChromeDriver.TabIndex = 341
        Me.lblChromeDriver.TabStop = True
        Me.lblChromeDriver.Text = "Update Chrome Driver"
        Me.ToolTip1.SetToolTip(Me.lblChromeDriver, "for login Update Chrome Driver")
        '
        'btnExcel
        '
        Me.btnExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExcel.Location = New System.Drawing.Point(1169, 11)
        Me.btnExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(118, 31)
        Me.btnExcel.TabIndex = 14
        Me.btnExcel.Text = "&Excel Export"
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Location = New System.Drawing.Point(1497, 12)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(238, 26)
        Me.txtSearch.TabIndex = 13
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(1293, 11)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 31)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnCheckDeemadStatus
        '
        Me.btnCheckDeemadStatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCheckDeemadStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCheckDeemadStatus.Location = New System.Drawing.Point(780, 12)
        Me.btnCheckDeemadStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCheckDeemadStatus.Name = "btnCheckDeemadStatus"
        Me.btnCheckDeemadStatus.Size = New System.Drawing.Size(126, 31)
        Me.btnCheckDeemadStatus.TabIndex = 1
        Me.btnCheckDeemadStatus.Text = "&Fill From DIT"
        Me.ToolTip1.SetToolTip(Me.btnCheckDeemadStatus, "Click here to login department website and fill data to sheet.")
        Me.btnCheckDeemadStatus.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreview.Location = New System.Drawing.Point(1082, 11)
        Me.btnPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(83, 31)
        Me.btnPreview.TabIndex = 1
        Me.btnPreview.Text = "&Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'rdoSelectGroup
        '
        Me.rdoSelectGroup.AutoSize = True
        Me.rdoSelectGroup.Location = New System.Drawing.Point(327, 12)
        Me.rdoSelectGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoSelectGroup.Name = "rdoSelectGroup"
        Me.rdoSelectGroup.Size = New System.Drawing.Size(119, 24)
        Me.rdoSelectGroup.TabIndex = 2
        Me.rdoSelectGroup.Text = "Group Wise"
        Me.ToolTip1.SetToolTip(Me.rdoSelectGroup, "tick to login for Selected Group Assessee's one by one")
        Me.rdoSelectGroup.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(1002, 11)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(76, 31)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'rdoSelectAll
        '
        Me.rdoSelectAll.AutoSize = True
        Me.rdoSelectAll.Location = New System.Drawing.Point(16, 10)
        Me.rdoSelectAll.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoSelectAll.Name = "rdoSelectAll"
        Me.rdoSelectAll.Size = New System.Drawing.Size(128, 24)
        Me.rdoSelectAll.TabIndex = 1
        Me.rdoSelectAll.Text = "All Assessee"
        Me.ToolTip1.SetToolTip(Me.rdoSelectAll, "tick to login for All Assessee one by one")
        Me.rdoSelectAll.UseVisualStyleBackColor = True
        '
        'rdoIndividual
        '
        Me.rdoIndividual.AutoSize = True
        Me.rdoIndividual.Checked = True
        Me.rdoIndividual.Location = New System.Drawing.Point(164, 11)
        Me.rdoIndividual.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoIndividual.Name = "rdoIndividual"
        Me.rdoIndividual.Size = New System.Drawing.Size(147, 24)
        Me.rdoIndividual.TabIndex = 0
        Me.rdoIndividual.TabStop = True
        Me.rdoIndividual.Text = "Assessee Wise"
        Me.ToolTip1.SetToolTip(Me.rdoIndividual, "tick to login for Selected Assessee.")
        Me.rdoIndividual.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1415, 16)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 20)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Search"
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.Controls.Add(Me.sprDemandstatus)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 111)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1924, 528)
        Me.Panel2.TabIndex = 1
        '
        'sprDemandstatus
        '
        Me.sprDemandstatus.About = "3.0.2004.2005"
        Me.sprDemandstatus.AccessibleDescription = "sprDemandstatus, Sheet1, Row 0, Column 0, "
        Me.sprDemandstatus.BackColor = System.Drawing.Color.Transparent
        Me.sprDemandstatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDemandstatus.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDemandstatus.ContextMenuStrip = Me.cmsDelete
        Me.sprDemandstatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprDemandstatus.EditModeReplace = True
        Me.sprDemandstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDemandstatus.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDemandstatus.Location = New System.Drawing.Point(0, 0)
        Me.sprDemandstatus.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDemandstatus.Name = "sprDemandstatus"
        Me.sprDemandstatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDemandstatus.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDemandstatus_Sheet1})
        Me.sprDemandstatus.Size = New System.Drawing.Size(1924, 528)
        Me.sprDemandstatus.TabIndex = 2
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDemandstatus.TextTipAppearance = TipAppearance3
        Me.sprDemandstatus.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'cmsDelete
        '
        Me.cmsDelete.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsDelete.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteRow, Me.StartFromSelectedAssesseeToolStripMenuItem, Me.AutoResumeFromSelectedAssesseeToolStripMenuItem})
        Me.cmsDelete.Name = "cmsDelete"
        Me.cmsDelete.Size = New System.Drawing.Size(328, 76)
        '
        'mnuDeleteRow
        '
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuDeleteRow.Size = New System.Drawing.Size(327, 24)
        Me.mnuDeleteRow.Text = "Delete Row"
        '
        'StartFromSelectedAssesseeToolStripMenuItem
        '
        Me.StartFromSelectedAssesseeToolStripMenuItem.Name = "StartFromSelectedAssesseeToolStripMenuItem"
        Me.StartFromSelectedAssesseeToolStripMenuItem.Size = New System.Drawing.Size(327, 24)
        Me.StartFromSelectedAssesseeToolStripMenuItem.Text = "Start from selected Assessee"
        '
        'AutoResumeFromSelectedAssesseeToolStripMenuItem
        '
        Me.AutoResumeFromSelectedAssesseeToolStripMenuItem.Name = "AutoResumeFromSelectedAssesseeToolStripMenuItem"
        Me.AutoResumeFromSelectedAssesseeToolStripMenuItem.Size = New System.Drawing.Size(327, 24)
        Me.AutoResumeFromSelectedAssesseeToolStripMenuItem.Text = "Auto Resume From Selected Assessee"
        '
        'sprDemandstatus_Sheet1
        '
        Me.sprDemandstatus_Sheet1.Reset()
        Me.sprDemandstatus_Sheet1.SheetName = "Sheet1"
        Me.sprDemandstatus_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'sprDemandstatus_Sheet1.ColumnCount
        '
        Me.sprDemandstatus_Sheet1.ColumnCount = 20
        Me.sprDemandstatus_Sheet1.RowCount = 10
        Me.sprDemandstatus_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "RowID"
        Me.sprDemandstatus_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "AsseesseeNo"
        Me.sprDemandstatus_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Asseessee Name"
        Me.sprDemandstatus_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "PAN"
        Me.sprDemandstatus_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "A.Y."
        Me.sprDemandstatus_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Section Code"
        Me.sprDemandstatus_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Demand Identification Number (DIN)"
        Me.sprDemandstatus_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Date on which demand raised"
        Me.sprDemandstatus_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Mode of Service"
        Me.sprDemandstatus_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Outstanding demand amount"
        Me.sprDemandstatus_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Accrued Interest"
        Me.sprDemandstatus_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Pending Payment"
        Me.sprDemandstatus_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Response Type"
        Me.sprDemandstatus_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "AO Response"
        Me.sprDemandstatus_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "AO Response Date"
        Me.sprDemandstatus_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "Rectification Rights"
        Me.sprDemandstatus_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "Remarks"
        Me.sprDemandstatus_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "Demand Downloaded on"
        Me.sprDemandstatus_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "Updated On"
        Me.sprDemandstatus_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDemandstatus_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDemandstatus_Sheet1.ColumnHeader.Rows.Get(0).Height = 88.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 10000000.0R
        NumberCellType1.MinimumValue = 0.0R
        Me.sprDemandstatus_Sheet1.Columns.Get(0).CellType = NumberCellType1
        Me.sprDemandstatus_Sheet1.Columns.Get(0).Visible = False
        TextCellType1.MaxLength = 500
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprDemandstatus_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprDemandstatus_Sheet1.Columns.Get(1).Label = "RowID"
        Me.sprDemandstatus_Sheet1.Columns.Get(1).Visible = False
        Me.sprDemandstatus_Sheet1.Columns.Get(1).Width = 69.0!
        TextCellType2.MaxLength = 500
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprDemandstatus_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.sprDemandstatus_Sheet1.Columns.Get(2).Label = "AsseesseeNo"
        Me.sprDemandstatus_Sheet1.Columns.Get(2).Visible = False
        Me.sprDemandstatus_Sheet1.Columns.Get(2).Width = 96.0!
        Me.sprDemandstatus_Sheet1.Columns.Get(3).AllowAutoFilter = True
        Me.sprDemandstatus_Sheet1.Columns.Get(3).AllowAutoSort = True
        TextCellType3.MaxLength = 500
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprDemandstatus_Sheet1.Columns.Get(3).CellType = TextCellType3
        Me.sprDemandstatus_Sheet1.Columns.Get(3).Label = "Asseessee Name"
        Me.sprDemandstatus_Sheet1.Columns.Get(3).Width = 207.0!
        Me.sprDemandstatus_Sheet1.Columns.Get(4).Label = "PAN"
        Me.sprDemandstatus_Sheet1.Columns.Get(4).Width = 101.0!
        Me.sprDemandstatus_Sheet1.Columns.Get(5).AllowAutoFilter = True
        Me.sprDemandstatus_Sheet1.Columns.Get(5).Label = "A.Y."
        Me.sprDemandstatus_Sheet1.Columns.Get(5).Width = 79.0!
        Me.sprDemandstatus_Sheet1.Columns.Get(6).AllowAutoFilter = True
        Me.sprDemandstatus_Sheet1.Columns.Get(6).Label = "Section Code"
        Me.sprDemandstatus_Sheet1.Columns.Get(6).Width = 76.0!
        Me.sprDemandstatus_Sheet1.Columns.Get(7).Label = "Demand Identification Number (DIN)"
        Me.sprDemandstatus_Sheet1.Columns.Get(7).Width = 165.0!
        Me.sprDemandstatus_Sheet1.Columns.Get(8).AllowAutoSort = True
        Me.sprDemandstatus_Sheet1.Columns.Get(8).Label = "Date on which demand raised"
        Me.sprDemandstatus_Sheet1.Columns.Get(8).Width = 115.0!
        Me.sprDemandstatus_Sheet1.Columns.Get(9).Label = "Mode of Service"
        Me.sprDemandstatus_Sheet1.Columns.Get(9).Width = 90.0!
        Me.sprDemandstatus_Sheet1.Columns.Get(10).AllowAutoSort = True
        Me.sprDemandstatus_Sheet1.Columns.Get(10).Label = "Outstanding demand amount"
        Me.sprDemandstatus_Sheet1.Columns.Get(10).Width = 113.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        Me.sprDemandstatus_Sheet1.Columns.Get(11).CellType = NumberCellType2
        Me.sprDemandstatus_Sheet1.Columns.Get(11).Label = "Accrued Interest"
        Me.sprDemandstatus_Sheet1.Columns.Get(11).Width = 95.0!
        Me.sprDemandstatus_Sheet1.Columns.Get(12).AllowAutoSort = True
        Me.sprDemandstatus_Sheet1.Columns.Get(12).Label = "Pending Payment"
        Me.sprDemandstatus_Sheet1.Columns.Get(12).Width = 97.0!
        Me.sprDemandstatus_Sheet1.Columns.Get(13).AllowAutoFilter = True
        Me.sprDemandstatus_Sheet1.Columns.Get(13).CellType = TextCellType4
        Me.sprDemandstatus_Sheet1.Columns.Get(13).Label = "Response Type"
        Me.sprDemandstatus_Sheet1.Columns.Get(13).Width = 99.0!
        Me.sprDemandstatus_Sheet1.Columns.Get(14).AllowAutoFilter = True
        Me.sprDemandstatus_Sheet1.Columns.Get(14).CellType = TextCellType5
        Me.sprDemandstatus_Sheet1.Columns.Get(14).Label = "AO Response"
        Me.sprDemandstatus_Sheet1.Columns.Get(14).Width = 175.0!
        Me.sprDemandstatus_Sheet1.Columns.Get(15).CellType = TextCellType6
        Me.sprDemandstatus_Sheet1.Columns.Get(15).Label = "AO Response Date"
        Me.sprDemandstatus_Sheet1.Columns.Get(15).Width = 94.0!
        Me.sprDemandstatus_Sheet1.Columns.Get(16).Label = "Rectification Rights"
        Me.sprDemandstatus_Sheet1.Columns.Get(16).Width = 135.0!
        Me.sprDemandstatus_Sheet1.Columns.Get(17).AllowAutoFilter = True
        Me.sprDemandstatus_Sheet1.Columns.Get(17).Label = "Remarks"
        Me.sprDemandstatus_Sheet1.Columns.Get(17).Width = 158.0!
        Me.sprDemandstatus_Sheet1.Columns.Get(18).AllowAutoSort = True
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "##/##/####"
        Me.sprDemandstatus_Sheet1.Columns.Get(18).CellType = MaskCellType1
        Me.sprDemandstatus_Sheet1.Columns.Get(18).Label = "Demand Downloaded on"
        Me.sprDemandstatus_Sheet1.Columns.Get(18).Width = 129.0!
        Me.sprDemandstatus_Sheet1.Columns.Get(19).AllowAutoSort = True
        Me.sprDemandstatus_Sheet1.Columns.Get(19).CellType = TextCellType7
        Me.sprDemandstatus_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprDemandstatus_Sheet1.Columns.Get(19).Label = "Updated On"
        Me.sprDemandstatus_Sheet1.Columns.Get(19).Width = 125.0!
        Me.sprDemandstatus_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDemandstatus_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDemandstatus_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDemandstatus_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDemandstatus_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDemandstatus_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDemandstatus_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprDemandstatus_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Me
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1924, 639)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmDemandStatus"
        Me.Text = "TaxPro IT Outstanding Demand Status"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.sprDemandstatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsDelete.ResumeLayout(False)
        CType(Me.sprDemandstatus_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rdoSelectGroup As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSelectAll As System.Windows.Forms.RadioButton
    Friend WithEvents rdoIndividual As System.Windows.Forms.RadioButton
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCheckDeemadStatus As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents sprDemandstatus As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDemandstatus_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents cmsDelete As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnExcel As System.Windows.Forms.Button
    Friend WithEvents StartFromSelectedAssesseeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblChromeDriver As System.Windows.Forms.LinkLabel
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents BgwDemandStatusSelected As System.ComponentModel.BackgroundWorker
    Friend WithEvents BgwDemandStatusAll As System.ComponentModel.BackgroundWorker
    Friend WithEvents BgwDemandStatusGroup As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnRefresh As Button
    Friend WithEvents BgwRunDemandWithAutoResume As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnDemandAutoResume As Button
    Friend WithEvents AutoResumeFromSelectedAssesseeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StopChrome As Button
End Class
