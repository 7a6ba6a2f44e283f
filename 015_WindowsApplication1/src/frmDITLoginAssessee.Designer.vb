<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDITLoginAssessee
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
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDITLoginAssessee))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.cboGroup = New System.Windows.Forms.ComboBox()
        Me.lblUpdateMsg = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.lblmsg = New System.Windows.Forms.Label()
        Me.btndelete = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkSelectALL = New System.Windows.Forms.CheckBox()
        Me.sprDeleteAssesseeReport = New FarPoint.Win.Spread.FpSpread()
        Me.cmenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteAllDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideUndidePwdToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeteteRemarksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddAssesseeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprDeleteAssesseeReport_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.bgWorkReturnFileDtls = New System.ComponentModel.BackgroundWorker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.sprDeleteAssesseeReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmenu.SuspendLayout()
        CType(Me.sprDeleteAssesseeReport_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnLoad)
        Me.Panel1.Controls.Add(Me.cboGroup)
        Me.Panel1.Controls.Add(Me.lblUpdateMsg)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.txtSearch)
        Me.Panel1.Controls.Add(Me.lblmsg)
        Me.Panel1.Controls.Add(Me.btndelete)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1048, 93)
        Me.Panel1.TabIndex = 0
        '
        'btnLoad
        '
        Me.btnLoad.BackgroundImage = My.Resources.Resources.Search
        Me.btnLoad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLoad.Location = New System.Drawing.Point(531, 54)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(48, 27)
        Me.btnLoad.TabIndex = 45
        Me.btnLoad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnLoad, "Click here to  search Filter group")
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'cboGroup
        '
        Me.cboGroup.FormattingEnabled = True
        Me.cboGroup.Location = New System.Drawing.Point(331, 55)
        Me.cboGroup.Name = "cboGroup"
        Me.cboGroup.Size = New System.Drawing.Size(194, 24)
        Me.cboGroup.TabIndex = 44
        Me.ToolTip1.SetToolTip(Me.cboGroup, "Select Group Name")
        '
        'lblUpdateMsg
        '
        Me.lblUpdateMsg.AutoSize = True
        Me.lblUpdateMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdateMsg.ForeColor = System.Drawing.Color.Blue
        Me.lblUpdateMsg.Location = New System.Drawing.Point(641, 59)
        Me.lblUpdateMsg.Name = "lblUpdateMsg"
        Me.lblUpdateMsg.Size = New System.Drawing.Size(94, 18)
        Me.lblUpdateMsg.TabIndex = 43
        Me.lblUpdateMsg.Text = "Updated on"
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Red
        Me.btnSave.Location = New System.Drawing.Point(541, 10)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(136, 36)
        Me.btnSave.TabIndex = 42
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.BackColor = System.Drawing.Color.White
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Location = New System.Drawing.Point(31, 55)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(293, 22)
        Me.txtSearch.TabIndex = 41
        Me.txtSearch.Text = "Search here"
        '
        'lblmsg
        '
        Me.lblmsg.AutoSize = True
        Me.lblmsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmsg.ForeColor = System.Drawing.Color.Blue
        Me.lblmsg.Location = New System.Drawing.Point(28, 22)
        Me.lblmsg.Name = "lblmsg"
        Me.lblmsg.Size = New System.Drawing.Size(148, 18)
        Me.lblmsg.TabIndex = 1
        Me.lblmsg.Text = "Total Assessee : 0"
        '
        'btndelete
        '
        Me.btndelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btndelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btndelete.ForeColor = System.Drawing.Color.Red
        Me.btndelete.Location = New System.Drawing.Point(683, 10)
        Me.btndelete.Name = "btndelete"
        Me.btndelete.Size = New System.Drawing.Size(136, 36)
        Me.btndelete.TabIndex = 0
        Me.btndelete.Text = "Login DIT"
        Me.btndelete.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.chkSelectALL)
        Me.Panel2.Controls.Add(Me.sprDeleteAssesseeReport)
        Me.Panel2.Location = New System.Drawing.Point(15, 111)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1054, 557)
        Me.Panel2.TabIndex = 1
        '
        'chkSelectALL
        '
        Me.chkSelectALL.AutoSize = True
        Me.chkSelectALL.BackColor = System.Drawing.Color.Red
        Me.chkSelectALL.ForeColor = System.Drawing.Color.Red
        Me.chkSelectALL.Location = New System.Drawing.Point(11, 8)
        Me.chkSelectALL.Name = "chkSelectALL"
        Me.chkSelectALL.Size = New System.Drawing.Size(18, 17)
        Me.chkSelectALL.TabIndex = 3
        Me.chkSelectALL.UseVisualStyleBackColor = False
        '
        'sprDeleteAssesseeReport
        '
        Me.sprDeleteAssesseeReport.About = "3.0.2004.2005"
        Me.sprDeleteAssesseeReport.AccessibleDescription = "sprDeleteAssesseeReport, Sheet1, Row 0, Column 0, False"
        Me.sprDeleteAssesseeReport.BackColor = System.Drawing.Color.Transparent
        Me.sprDeleteAssesseeReport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDeleteAssesseeReport.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDeleteAssesseeReport.ContextMenuStrip = Me.cmenu
        Me.sprDeleteAssesseeReport.EditModeReplace = True
        Me.sprDeleteAssesseeReport.Location = New System.Drawing.Point(4, 4)
        Me.sprDeleteAssesseeReport.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDeleteAssesseeReport.Name = "sprDeleteAssesseeReport"
        Me.sprDeleteAssesseeReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDeleteAssesseeReport.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeleteAssesseeReport_Sheet1})
        Me.sprDeleteAssesseeReport.Size = New System.Drawing.Size(1023, 579)
        Me.sprDeleteAssesseeReport.TabIndex = 2
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDeleteAssesseeReport.TextTipAppearance = TipAppearance1
        Me.sprDeleteAssesseeReport.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'cmenu
        '
        Me.cmenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteAllDataToolStripMenuItem, Me.DeleteRowToolStripMenuItem, Me.HideUndidePwdToolStripMenuItem, Me.DeteteRemarksToolStripMenuItem, Me.AddAssesseeToolStripMenuItem})
        Me.cmenu.Name = "cmenu"
        Me.cmenu.Size = New System.Drawing.Size(293, 134)
        '
        'DeleteAllDataToolStripMenuItem
        '
        Me.DeleteAllDataToolStripMenuItem.Name = "DeleteAllDataToolStripMenuItem"
        Me.DeleteAllDataToolStripMenuItem.Size = New System.Drawing.Size(292, 26)
        Me.DeleteAllDataToolStripMenuItem.Text = "Delete All Data"
        '
        'DeleteRowToolStripMenuItem
        '
        Me.DeleteRowToolStripMenuItem.Name = "DeleteRowToolStripMenuItem"
        Me.DeleteRowToolStripMenuItem.Size = New System.Drawing.Size(292, 26)
        Me.DeleteRowToolStripMenuItem.Text = "Delete Row"
        '
        'HideUndidePwdToolStripMenuItem
        '
        Me.HideUndidePwdToolStripMenuItem.Name = "HideUndidePwdToolStripMenuItem"
        Me.HideUndidePwdToolStripMenuItem.Size = New System.Drawing.Size(292, 26)
        Me.HideUndidePwdToolStripMenuItem.Text = "Hide/Undide PWD/Group Name"
        '
        'DeteteRemarksToolStripMenuItem
        '
        Me.DeteteRemarksToolStripMenuItem.Name = "DeteteRemarksToolStripMenuItem"
        Me.DeteteRemarksToolStripMenuItem.Size = New System.Drawing.Size(292, 26)
        Me.DeteteRemarksToolStripMenuItem.Text = "Detete Remarks"
        '
        'AddAssesseeToolStripMenuItem
        '
        Me.AddAssesseeToolStripMenuItem.Checked = True
        Me.AddAssesseeToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AddAssesseeToolStripMenuItem.Name = "AddAssesseeToolStripMenuItem"
        Me.AddAssesseeToolStripMenuItem.Size = New System.Drawing.Size(292, 26)
        Me.AddAssesseeToolStripMenuItem.Text = "Add New Assessee"
        '
        'sprDeleteAssesseeReport_Sheet1
        '
        Me.sprDeleteAssesseeReport_Sheet1.Reset()
        Me.sprDeleteAssesseeReport_Sheet1.SheetName = "Sheet1"
        Me.sprDeleteAssesseeReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDeleteAssesseeReport_Sheet1.ColumnCount = 7
        Me.sprDeleteAssesseeReport_Sheet1.RowCount = 10
        Me.sprDeleteAssesseeReport_Sheet1.Cells.Get(0, 0).Value = False
        Me.sprDeleteAssesseeReport_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Select Record"
        Me.sprDeleteAssesseeReport_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "AssesseeNo"
        Me.sprDeleteAssesseeReport_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Asseessee Name"
        Me.sprDeleteAssesseeReport_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "PAN"
        Me.sprDeleteAssesseeReport_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "e-filing Pwd"
        Me.sprDeleteAssesseeReport_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Group"
        Me.sprDeleteAssesseeReport_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Remarks"
        Me.sprDeleteAssesseeReport_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeleteAssesseeReport_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDeleteAssesseeReport_Sheet1.ColumnHeader.Rows.Get(0).Height = 48.0!
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(0).AllowAutoFilter = True
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(0).CellType = CheckBoxCellType1
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(0).Label = "Select Record"
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(0).Locked = False
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(0).Width = 56.0!
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(1).AllowAutoSort = True
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(1).Label = "AssesseeNo"
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(1).Locked = True
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(1).Width = 93.0!
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(2).AllowAutoFilter = True
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(2).AllowAutoSort = True
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(2).Label = "Asseessee Name"
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(2).Locked = True
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(2).Width = 144.0!
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(3).AllowAutoFilter = True
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(3).AllowAutoSort = True
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(3).CellType = TextCellType1
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(3).Label = "PAN"
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(3).Locked = False
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(3).Width = 125.0!
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(4).Label = "e-filing Pwd"
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(4).Width = 115.0!
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(5).AllowAutoFilter = True
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(5).Label = "Group"
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(5).Width = 137.0!
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(6).AllowAutoFilter = True
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(6).CellType = TextCellType2
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(6).Label = "Remarks"
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(6).Width = 192.0!
        Me.sprDeleteAssesseeReport_Sheet1.DataAutoCellTypes = False
        Me.sprDeleteAssesseeReport_Sheet1.FrozenColumnCount = 4
        Me.sprDeleteAssesseeReport_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDeleteAssesseeReport_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDeleteAssesseeReport_Sheet1.RowHeader.Columns.Get(0).Width = 34.0!
        Me.sprDeleteAssesseeReport_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeleteAssesseeReport_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDeleteAssesseeReport_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeleteAssesseeReport_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDeleteAssesseeReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprDeleteAssesseeReport.SetViewportLeftColumn(0, 0, 4)
        Me.sprDeleteAssesseeReport.SetActiveViewport(0, 0, -1)
        '
        'bgWorkReturnFileDtls
        '
        Me.bgWorkReturnFileDtls.WorkerSupportsCancellation = True
        '
        'frmDITLoginAssessee
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1081, 680)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmDITLoginAssessee"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update Return Status"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.sprDeleteAssesseeReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmenu.ResumeLayout(False)
        CType(Me.sprDeleteAssesseeReport_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btndelete As System.Windows.Forms.Button
    Friend WithEvents sprDeleteAssesseeReport As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDeleteAssesseeReport_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblmsg As System.Windows.Forms.Label
    Friend WithEvents chkSelectALL As System.Windows.Forms.CheckBox
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents bgWorkReturnFileDtls As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblUpdateMsg As System.Windows.Forms.Label
    Friend WithEvents cmenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteAllDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HideUndidePwdToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeteteRemarksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboGroup As System.Windows.Forms.ComboBox
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents AddAssesseeToolStripMenuItem As ToolStripMenuItem
End Class
