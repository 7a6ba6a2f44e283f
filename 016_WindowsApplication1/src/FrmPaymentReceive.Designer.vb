<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPaymentReceive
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
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPaymentReceive))
        Me.sprFinTrans = New FarPoint.Win.Spread.FpSpread()
        Me.mnuContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprFinTrans_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.txtBalance = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        CType(Me.sprFinTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuContext.SuspendLayout()
        CType(Me.sprFinTrans_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'sprFinTrans
        '
        Me.sprFinTrans.About = "3.0.2004.2005"
        Me.sprFinTrans.AccessibleDescription = "sprFinTrans, Sheet1, Row 0, Column 0, "
        Me.sprFinTrans.BackColor = System.Drawing.Color.Transparent
        Me.sprFinTrans.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprFinTrans.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprFinTrans.ContextMenuStrip = Me.mnuContext
        Me.sprFinTrans.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprFinTrans.EditModeReplace = True
        Me.sprFinTrans.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprFinTrans.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprFinTrans.Location = New System.Drawing.Point(0, 0)
        Me.sprFinTrans.Margin = New System.Windows.Forms.Padding(4)
        Me.sprFinTrans.Name = "sprFinTrans"
        Me.sprFinTrans.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprFinTrans.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprFinTrans_Sheet1})
        Me.sprFinTrans.Size = New System.Drawing.Size(1356, 538)
        Me.sprFinTrans.TabIndex = 1
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprFinTrans.TextTipAppearance = TipAppearance2
        Me.sprFinTrans.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprFinTrans.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'mnuContext
        '
        Me.mnuContext.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDelete})
        Me.mnuContext.Name = "mnuContext"
        Me.mnuContext.Size = New System.Drawing.Size(156, 28)
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(155, 24)
        Me.mnuDelete.Text = "Delete Row"
        '
        'sprFinTrans_Sheet1
        '
        Me.sprFinTrans_Sheet1.Reset()
        Me.sprFinTrans_Sheet1.SheetName = "Sheet1"
        Me.sprFinTrans_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'sprFinTrans_Sheet1
        '
        Me.sprFinTrans_Sheet1.ColumnCount = 6
        Me.sprFinTrans_Sheet1.RowCount = 5
        Me.sprFinTrans_Sheet1.Cells.Get(1, 5).BackColor = System.Drawing.Color.White
        Me.sprFinTrans_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "RowID"
        Me.sprFinTrans_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Receipt No"
        Me.sprFinTrans_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date"
        Me.sprFinTrans_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount Received"
        Me.sprFinTrans_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Balance Amount"
        Me.sprFinTrans_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Remark"
        Me.sprFinTrans_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFinTrans_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprFinTrans_Sheet1.ColumnHeader.Rows.Get(0).Height = 33.0!
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 9999999999.0R
        NumberCellType14.MinimumValue = -99999999999999.0R
        Me.sprFinTrans_Sheet1.Columns.Get(0).CellType = NumberCellType14
        Me.sprFinTrans_Sheet1.Columns.Get(0).Label = "RowID"
        Me.sprFinTrans_Sheet1.Columns.Get(0).Visible = False
        TextCellType15.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        Me.sprFinTrans_Sheet1.Columns.Get(1).CellType = TextCellType15
        Me.sprFinTrans_Sheet1.Columns.Get(1).Label = "Receipt No"
        Me.sprFinTrans_Sheet1.Columns.Get(1).Width = 188.0!
        MaskCellType1.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "##/##/####"
        Me.sprFinTrans_Sheet1.Columns.Get(2).CellType = MaskCellType1
        Me.sprFinTrans_Sheet1.Columns.Get(2).Label = "Date"
        Me.sprFinTrans_Sheet1.Columns.Get(2).Width = 117.0!
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -99999999999999.0R
        NumberCellType15.ShowSeparator = True
        Me.sprFinTrans_Sheet1.Columns.Get(3).CellType = NumberCellType15
        Me.sprFinTrans_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprFinTrans_Sheet1.Columns.Get(3).Label = "Amount Received"
        Me.sprFinTrans_Sheet1.Columns.Get(3).Width = 154.0!
        Me.sprFinTrans_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.White
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 9999999999999.0R
        NumberCellType16.MinimumValue = -99999999999999.0R
        NumberCellType16.ShowSeparator = True
        Me.sprFinTrans_Sheet1.Columns.Get(4).CellType = NumberCellType16
        Me.sprFinTrans_Sheet1.Columns.Get(4).Label = "Balance Amount"
        Me.sprFinTrans_Sheet1.Columns.Get(4).Locked = True
        Me.sprFinTrans_Sheet1.Columns.Get(4).Width = 154.0!
        TextCellType16.MaxLength = 500
        TextCellType16.Multiline = True
        TextCellType16.WordWrap = True
        Me.sprFinTrans_Sheet1.Columns.Get(5).CellType = TextCellType16
        Me.sprFinTrans_Sheet1.Columns.Get(5).Label = "Remark"
        Me.sprFinTrans_Sheet1.Columns.Get(5).Locked = False
        Me.sprFinTrans_Sheet1.Columns.Get(5).Width = 366.0!
        Me.sprFinTrans_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprFinTrans_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprFinTrans_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFinTrans_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprFinTrans_Sheet1.Rows.Get(0).Height = 18.0!
        Me.sprFinTrans_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprFinTrans_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprFinTrans_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(23, 4)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(115, 26)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(160, 4)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 26)
        Me.btnClose.TabIndex = 47
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtAmount)
        Me.Panel1.Controls.Add(Me.txtBalance)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1356, 37)
        Me.Panel1.TabIndex = 48
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(469, 5)
        Me.txtAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(92, 22)
        Me.txtAmount.TabIndex = 2
        Me.txtAmount.Visible = False
        '
        'txtBalance
        '
        Me.txtBalance.Location = New System.Drawing.Point(639, 5)
        Me.txtBalance.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.Size = New System.Drawing.Size(122, 22)
        Me.txtBalance.TabIndex = 3
        Me.txtBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(571, 11)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 17)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "Balance"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(404, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 17)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "Amount"
        Me.Label1.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.sprFinTrans)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 37)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1356, 538)
        Me.Panel2.TabIndex = 49
        '
        'FrmPaymentReceive
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1356, 575)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmPaymentReceive"
        Me.Text = "Payment Received"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.sprFinTrans, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuContext.ResumeLayout(False)
        CType(Me.sprFinTrans_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sprFinTrans As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprFinTrans_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtBalance As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mnuContext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
End Class
