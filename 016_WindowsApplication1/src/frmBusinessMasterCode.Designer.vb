<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBusinessMasterCode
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
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBusinessMasterCode))
        Me.sprBusiness = New FarPoint.Win.Spread.FpSpread()
        Me.sprBusiness_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.sprBusiness, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBusiness_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'sprBusiness
        '
        Me.sprBusiness.About = "3.0.2004.2005"
        Me.sprBusiness.AccessibleDescription = "sprBusiness, Sheet1, Row 0, Column 0, "
        Me.sprBusiness.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprBusiness.BackColor = System.Drawing.Color.Transparent
        Me.sprBusiness.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprBusiness.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprBusiness.EditModeReplace = True
        Me.sprBusiness.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBusiness.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBusiness.Location = New System.Drawing.Point(16, 44)
        Me.sprBusiness.Margin = New System.Windows.Forms.Padding(4)
        Me.sprBusiness.Name = "sprBusiness"
        Me.sprBusiness.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBusiness.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBusiness_Sheet1})
        Me.sprBusiness.Size = New System.Drawing.Size(1284, 526)
        Me.sprBusiness.TabIndex = 1
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBusiness.TextTipAppearance = TipAppearance1
        Me.sprBusiness.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.sprBusiness.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprBusiness_Sheet1
        '
        Me.sprBusiness_Sheet1.Reset()
        Me.sprBusiness_Sheet1.SheetName = "Sheet1"
        Me.sprBusiness_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBusiness_Sheet1.ColumnCount = 5
        Me.sprBusiness_Sheet1.RowCount = 345
        Me.sprBusiness_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Sector"
        Me.sprBusiness_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Sub - Sector"
        Me.sprBusiness_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Code"
        Me.sprBusiness_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Section (44AD / 44ADA/44AE)"
        Me.sprBusiness_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Applicable"
        Me.sprBusiness_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBusiness_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprBusiness_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.sprBusiness_Sheet1.Columns.Get(0).AllowAutoFilter = True
        TextCellType1.MaxLength = 1000
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprBusiness_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprBusiness_Sheet1.Columns.Get(0).Label = "Sector"
        Me.sprBusiness_Sheet1.Columns.Get(0).MergePolicy = FarPoint.Win.Spread.Model.MergePolicy.Always
        Me.sprBusiness_Sheet1.Columns.Get(0).Width = 323.0!
        Me.sprBusiness_Sheet1.Columns.Get(1).AllowAutoFilter = True
        TextCellType2.MaxLength = 1000
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprBusiness_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprBusiness_Sheet1.Columns.Get(1).Label = "Sub - Sector"
        Me.sprBusiness_Sheet1.Columns.Get(1).Width = 303.0!
        TextCellType3.MaxLength = 1000
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprBusiness_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.sprBusiness_Sheet1.Columns.Get(2).Label = "Code"
        Me.sprBusiness_Sheet1.Columns.Get(2).Width = 74.0!
        Me.sprBusiness_Sheet1.Columns.Get(3).AllowAutoFilter = True
        Me.sprBusiness_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.sprBusiness_Sheet1.Columns.Get(3).Label = "Section (44AD / 44ADA/44AE)"
        Me.sprBusiness_Sheet1.Columns.Get(3).Width = 127.0!
        Me.sprBusiness_Sheet1.Columns.Get(4).AllowAutoFilter = True
        CheckBoxCellType1.TextAlign = FarPoint.Win.ButtonTextAlign.TextLeftPictRight
        Me.sprBusiness_Sheet1.Columns.Get(4).CellType = CheckBoxCellType1
        Me.sprBusiness_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBusiness_Sheet1.Columns.Get(4).Label = "Applicable"
        Me.sprBusiness_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBusiness_Sheet1.Columns.Get(4).Width = 92.0!
        Me.sprBusiness_Sheet1.FrozenColumnCount = 1
        Me.sprBusiness_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprBusiness_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprBusiness_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBusiness_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprBusiness_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBusiness_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprBusiness_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprBusiness_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprBusiness.SetViewportLeftColumn(0, 0, 1)
        Me.sprBusiness.SetActiveViewport(0, 0, -1)
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnSave.Location = New System.Drawing.Point(613, 608)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(83, 31)
        Me.btnSave.TabIndex = 27
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(221, 15)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(721, 22)
        Me.txtSearch.TabIndex = 28
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(140, 17)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 20)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Search"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.sprBusiness)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtSearch)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1344, 784)
        Me.Panel1.TabIndex = 30
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(16, 586)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1005, 20)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "*n.e.c. – not elsewhere classified ( new Nature Of Business 'Share of Income from" & _
            " firm only'  added from 07 Jul 2018 )"
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnClose.Location = New System.Drawing.Point(704, 608)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(83, 31)
        Me.btnClose.TabIndex = 30
        Me.btnClose.Text = "&Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmBusinessMasterCode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1344, 784)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmBusinessMasterCode"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Business Master Code"
        CType(Me.sprBusiness, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBusiness_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sprBusiness As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBusiness_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
