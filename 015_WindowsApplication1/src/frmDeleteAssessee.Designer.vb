<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeleteAssessee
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
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CheckBoxCellType4 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeleteAssessee))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.lblmsg = New System.Windows.Forms.Label()
        Me.btndelete = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkSelectALL = New System.Windows.Forms.CheckBox()
        Me.sprDeleteAssesseeReport = New FarPoint.Win.Spread.FpSpread()
        Me.sprDeleteAssesseeReport_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.sprDeleteAssesseeReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDeleteAssesseeReport_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtSearch)
        Me.Panel1.Controls.Add(Me.lblmsg)
        Me.Panel1.Controls.Add(Me.btndelete)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(874, 61)
        Me.Panel1.TabIndex = 0
        '
        'txtSearch
        '
        Me.txtSearch.BackColor = System.Drawing.Color.White
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Location = New System.Drawing.Point(306, 24)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(210, 22)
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
        Me.btndelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btndelete.ForeColor = System.Drawing.Color.Red
        Me.btndelete.Location = New System.Drawing.Point(523, 10)
        Me.btndelete.Name = "btndelete"
        Me.btndelete.Size = New System.Drawing.Size(257, 36)
        Me.btndelete.TabIndex = 0
        Me.btndelete.Text = "Delete Selected Records"
        Me.btndelete.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.chkSelectALL)
        Me.Panel2.Controls.Add(Me.sprDeleteAssesseeReport)
        Me.Panel2.Location = New System.Drawing.Point(15, 79)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(871, 589)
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
        Me.sprDeleteAssesseeReport.EditModeReplace = True
        Me.sprDeleteAssesseeReport.Location = New System.Drawing.Point(4, 4)
        Me.sprDeleteAssesseeReport.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDeleteAssesseeReport.Name = "sprDeleteAssesseeReport"
        Me.sprDeleteAssesseeReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDeleteAssesseeReport.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeleteAssesseeReport_Sheet1})
        Me.sprDeleteAssesseeReport.Size = New System.Drawing.Size(840, 579)
        Me.sprDeleteAssesseeReport.TabIndex = 2
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDeleteAssesseeReport.TextTipAppearance = TipAppearance2
        Me.sprDeleteAssesseeReport.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprDeleteAssesseeReport_Sheet1
        '
        Me.sprDeleteAssesseeReport_Sheet1.Reset()
        Me.sprDeleteAssesseeReport_Sheet1.SheetName = "Sheet1"
        Me.sprDeleteAssesseeReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDeleteAssesseeReport_Sheet1.ColumnCount = 4
        Me.sprDeleteAssesseeReport_Sheet1.RowCount = 10
        Me.sprDeleteAssesseeReport_Sheet1.Cells.Get(0, 0).Value = False
        Me.sprDeleteAssesseeReport_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Select Record"
        Me.sprDeleteAssesseeReport_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "AssesseeNo"
        Me.sprDeleteAssesseeReport_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Asseessee Name"
        Me.sprDeleteAssesseeReport_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "PAN"
        Me.sprDeleteAssesseeReport_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeleteAssesseeReport_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDeleteAssesseeReport_Sheet1.ColumnHeader.Rows.Get(0).Height = 26.0!
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(0).AllowAutoFilter = True
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(0).CellType = CheckBoxCellType4
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(0).Label = "Select Record"
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(0).Locked = False
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(0).Width = 105.0!
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(1).AllowAutoSort = True
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(1).Label = "AssesseeNo"
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(1).Locked = True
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(1).Width = 107.0!
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(2).AllowAutoFilter = True
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(2).AllowAutoSort = True
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(2).Label = "Asseessee Name"
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(2).Locked = True
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(2).Width = 262.0!
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(3).AllowAutoFilter = True
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(3).AllowAutoSort = True
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(3).Label = "PAN"
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(3).Locked = True
        Me.sprDeleteAssesseeReport_Sheet1.Columns.Get(3).Width = 137.0!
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
        'frmDeleteAssessee
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(951, 680)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmDeleteAssessee"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Delete Assessee "
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.sprDeleteAssesseeReport, System.ComponentModel.ISupportInitialize).EndInit()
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
End Class
