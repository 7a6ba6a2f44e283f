<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgri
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
        Dim sprAgri_Sheet1_TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAgri))
        Me.sprAgri = New FarPoint.Win.Spread.FpSpread()
        Me.sprAgri_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.grbAgriculture = New System.Windows.Forms.GroupBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.sprAgri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAgri_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbAgriculture.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'sprAgri
        '
        Me.sprAgri.About = "3.0.2004.2005"
        Me.sprAgri.AccessibleDescription = "FpSpread3, Sheet1, Row 0, Column 0, "
        Me.sprAgri.BackColor = System.Drawing.Color.Transparent
        Me.sprAgri.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAgri.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAgri.EditModeReplace = True
        Me.sprAgri.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprAgri.Location = New System.Drawing.Point(8, 26)
        Me.sprAgri.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAgri.Name = "sprAgri"
        Me.sprAgri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAgri.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAgri_Sheet1})
        Me.sprAgri.Size = New System.Drawing.Size(1215, 268)
        Me.sprAgri.TabIndex = 133
        sprAgri_Sheet1_TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        sprAgri_Sheet1_TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprAgri_Sheet1_TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAgri.TextTipAppearance = sprAgri_Sheet1_TipAppearance1
        Me.sprAgri.VisualStyles = CType(2, FarPoint.Win.VisualStyles)
        '
        'sprAgri_Sheet1
        '
        Me.sprAgri_Sheet1.Reset()
        Me.sprAgri_Sheet1.SheetName = "Sheet1"
        Me.sprAgri_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAgri_Sheet1.ColumnCount = 5
        Me.sprAgri_Sheet1.RowCount = 2
        Me.sprAgri_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of district"
        Me.sprAgri_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Pin code"
        Me.sprAgri_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Measurement of agricultural land in Acre"
        Me.sprAgri_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Whether the agricultural land is owned or held on lease"
        Me.sprAgri_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Whether the agricultural land is irrigated or rain-fed"
        Me.sprAgri_Sheet1.ColumnHeader.Rows.Get(0).Height = 34.0!
        TextCellType1.MaxLength = 125
        TextCellType1.WordWrap = True
        Me.sprAgri_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprAgri_Sheet1.Columns.Get(0).Label = "Name of district"
        Me.sprAgri_Sheet1.Columns.Get(0).Width = 162.0!
        TextCellType2.MaxLength = 6
        Me.sprAgri_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprAgri_Sheet1.Columns.Get(1).Label = "Pin code"
        Me.sprAgri_Sheet1.Columns.Get(1).Width = 86.0!
        NumberCellType1.DecimalPlaces = 2
        NumberCellType1.MinimumValue = 0.0R
        Me.sprAgri_Sheet1.Columns.Get(2).CellType = NumberCellType1
        Me.sprAgri_Sheet1.Columns.Get(2).Label = "Measurement of agricultural land in Acre"
        Me.sprAgri_Sheet1.Columns.Get(2).Width = 151.0!
        ComboBoxCellType1.ButtonAlign = CType(0, FarPoint.Win.ButtonAlign)
        ComboBoxCellType1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType1.ItemData = New String() {"O", "H"}
        ComboBoxCellType1.Items = New String() {"Owned", "Held on lease"}
        Me.sprAgri_Sheet1.Columns.Get(3).CellType = ComboBoxCellType1
        Me.sprAgri_Sheet1.Columns.Get(3).Label = "Whether the agricultural land is owned or held on lease"
        Me.sprAgri_Sheet1.Columns.Get(3).Width = 203.0!
        ComboBoxCellType2.ButtonAlign = CType(0, FarPoint.Win.ButtonAlign)
        ComboBoxCellType2.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType2.ItemData = New String() {"IRG", "RF"}
        ComboBoxCellType2.Items = New String() {"Irrigated", "Rain-fed"}
        Me.sprAgri_Sheet1.Columns.Get(4).CellType = ComboBoxCellType2
        Me.sprAgri_Sheet1.Columns.Get(4).Label = "Whether the agricultural land is irrigated or rain-fed"
        Me.sprAgri_Sheet1.Columns.Get(4).Width = 195.0!
        Me.sprAgri_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprAgri_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(524, 313)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(132, 31)
        Me.btnSave.TabIndex = 422
        Me.btnSave.Text = "&Save / Close"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'grbAgriculture
        '
        Me.grbAgriculture.Controls.Add(Me.btnSave)
        Me.grbAgriculture.Controls.Add(Me.sprAgri)
        Me.grbAgriculture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbAgriculture.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbAgriculture.Location = New System.Drawing.Point(0, 0)
        Me.grbAgriculture.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAgriculture.Name = "grbAgriculture"
        Me.grbAgriculture.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAgriculture.Size = New System.Drawing.Size(1273, 356)
        Me.grbAgriculture.TabIndex = 423
        Me.grbAgriculture.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(162, 100)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem1.Text = "Add Rows"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem2.Text = "Delete Rows"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem3.Text = "Preview"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem4.Text = "Print"
        '
        'frmAgri
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1273, 356)
        Me.Controls.Add(Me.grbAgriculture)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmAgri"
        Me.Text = "Agricultural Income Details"
        CType(Me.sprAgri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAgri_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbAgriculture.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sprAgri As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAgri_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnSave As Button
    Friend WithEvents grbAgriculture As GroupBox
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
End Class
