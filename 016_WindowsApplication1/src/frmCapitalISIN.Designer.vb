<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCapitalISIN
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
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CheckBoxCellType5 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapitalISIN))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lnkMF = New System.Windows.Forms.LinkLabel()
        Me.lnkNSC = New System.Windows.Forms.LinkLabel()
        Me.lnkBSC = New System.Windows.Forms.LinkLabel()
        Me.PicPanSearch = New System.Windows.Forms.PictureBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnFillFromFile = New System.Windows.Forms.Button()
        Me.sprISIN = New FarPoint.Win.Spread.FpSpread()
        Me.sprISIN_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtISINSearch = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PicPanSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprISIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprISIN_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.lnkMF)
        Me.Panel1.Controls.Add(Me.lnkNSC)
        Me.Panel1.Controls.Add(Me.lnkBSC)
        Me.Panel1.Controls.Add(Me.PicPanSearch)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnFillFromFile)
        Me.Panel1.Controls.Add(Me.sprISIN)
        Me.Panel1.Controls.Add(Me.txtISINSearch)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1099, 587)
        Me.Panel1.TabIndex = 0
        '
        'lnkMF
        '
        Me.lnkMF.AutoSize = True
        Me.lnkMF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkMF.Location = New System.Drawing.Point(453, 12)
        Me.lnkMF.Name = "lnkMF"
        Me.lnkMF.Size = New System.Drawing.Size(24, 13)
        Me.lnkMF.TabIndex = 298
        Me.lnkMF.TabStop = True
        Me.lnkMF.Text = "MF"
        Me.ToolTip1.SetToolTip(Me.lnkMF, "Click here for Fare Market Value")
        '
        'lnkNSC
        '
        Me.lnkNSC.AutoSize = True
        Me.lnkNSC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkNSC.Location = New System.Drawing.Point(371, 12)
        Me.lnkNSC.Name = "lnkNSC"
        Me.lnkNSC.Size = New System.Drawing.Size(75, 13)
        Me.lnkNSC.TabIndex = 297
        Me.lnkNSC.TabStop = True
        Me.lnkNSC.Text = "NSC Shares"
        Me.ToolTip1.SetToolTip(Me.lnkNSC, "Click here for Fare Market Value")
        '
        'lnkBSC
        '
        Me.lnkBSC.AutoSize = True
        Me.lnkBSC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkBSC.Location = New System.Drawing.Point(290, 12)
        Me.lnkBSC.Name = "lnkBSC"
        Me.lnkBSC.Size = New System.Drawing.Size(74, 13)
        Me.lnkBSC.TabIndex = 296
        Me.lnkBSC.TabStop = True
        Me.lnkBSC.Text = "BSC Shares"
        Me.ToolTip1.SetToolTip(Me.lnkBSC, "Click here for Fare Market Value")
        '
        'PicPanSearch
        '
        Me.PicPanSearch.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.Search
        Me.PicPanSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicPanSearch.Location = New System.Drawing.Point(1023, 5)
        Me.PicPanSearch.Name = "PicPanSearch"
        Me.PicPanSearch.Size = New System.Drawing.Size(36, 21)
        Me.PicPanSearch.TabIndex = 39
        Me.PicPanSearch.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(129, 7)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(107, 23)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "Save Data"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save Data")
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnFillFromFile
        '
        Me.btnFillFromFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFillFromFile.Location = New System.Drawing.Point(17, 7)
        Me.btnFillFromFile.Name = "btnFillFromFile"
        Me.btnFillFromFile.Size = New System.Drawing.Size(108, 23)
        Me.btnFillFromFile.TabIndex = 6
        Me.btnFillFromFile.Text = "Fill From Master"
        Me.ToolTip1.SetToolTip(Me.btnFillFromFile, "Fill all data from ISIN files.")
        Me.btnFillFromFile.UseVisualStyleBackColor = True
        '
        'sprISIN
        '
        Me.sprISIN.About = "3.0.2004.2005"
        Me.sprISIN.AccessibleDescription = "sprISIN, Sheet1, Row 0, Column 0, "
        Me.sprISIN.BackColor = System.Drawing.Color.Transparent
        Me.sprISIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprISIN.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprISIN.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprISIN.EditModeReplace = True
        Me.sprISIN.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprISIN.Location = New System.Drawing.Point(15, 36)
        Me.sprISIN.Name = "sprISIN"
        Me.sprISIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprISIN.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprISIN_Sheet1})
        Me.sprISIN.Size = New System.Drawing.Size(1056, 539)
        Me.sprISIN.TabIndex = 5
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprISIN.TextTipAppearance = TipAppearance2
        Me.sprISIN.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprISIN.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprISIN_Sheet1
        '
        Me.sprISIN_Sheet1.Reset()
        Me.sprISIN_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprISIN_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprISIN_Sheet1.ColumnCount = 4
        Me.sprISIN_Sheet1.RowCount = 2
        Me.sprISIN_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "ISIN"
        Me.sprISIN_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Fund Name"
        Me.sprISIN_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Tick, for Applicable"
        Me.sprISIN_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Fair Market Value per share/unit as on 31st January,2018 "
        Me.sprISIN_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprISIN_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprISIN_Sheet1.ColumnHeader.Rows.Get(0).Height = 31.0!
        Me.sprISIN_Sheet1.Columns.Get(0).CellType = TextCellType4
        Me.sprISIN_Sheet1.Columns.Get(0).Label = "ISIN"
        Me.sprISIN_Sheet1.Columns.Get(0).Width = 183.0!
        Me.sprISIN_Sheet1.Columns.Get(1).CellType = TextCellType5
        Me.sprISIN_Sheet1.Columns.Get(1).Label = "Fund Name"
        Me.sprISIN_Sheet1.Columns.Get(1).Width = 507.0!
        Me.sprISIN_Sheet1.Columns.Get(2).CellType = CheckBoxCellType5
        Me.sprISIN_Sheet1.Columns.Get(2).Label = "Tick, for Applicable"
        Me.sprISIN_Sheet1.Columns.Get(2).Width = 111.0!
        NumberCellType2.DecimalPlaces = 4
        NumberCellType2.MinimumValue = 0R
        Me.sprISIN_Sheet1.Columns.Get(3).CellType = NumberCellType2
        Me.sprISIN_Sheet1.Columns.Get(3).Label = "Fair Market Value per share/unit as on 31st January,2018 "
        Me.sprISIN_Sheet1.Columns.Get(3).Width = 188.0!
        Me.sprISIN_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprISIN_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprISIN_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprISIN_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprISIN_Sheet1.SelectionBackColor = System.Drawing.Color.Blue
        Me.sprISIN_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprISIN_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprISIN_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtISINSearch
        '
        Me.txtISINSearch.Location = New System.Drawing.Point(803, 6)
        Me.txtISINSearch.Name = "txtISINSearch"
        Me.txtISINSearch.Size = New System.Drawing.Size(214, 20)
        Me.txtISINSearch.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(721, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Search ISIN"
        '
        'frmCapitalISIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1099, 587)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmCapitalISIN"
        Me.Text = "TaxPro IT - Capital Gains - ISIN List"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PicPanSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprISIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprISIN_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtISINSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents sprISIN As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprISIN_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnFillFromFile As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PicPanSearch As System.Windows.Forms.PictureBox
    Friend WithEvents lnkNSC As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkBSC As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkMF As System.Windows.Forms.LinkLabel
End Class
