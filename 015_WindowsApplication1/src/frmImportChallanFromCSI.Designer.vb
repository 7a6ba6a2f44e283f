<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportChallanFromCSI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportChallanFromCSI))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTAN = New System.Windows.Forms.TextBox()
        Me.mskPeriodFrom = New System.Windows.Forms.MaskedTextBox()
        Me.mskPeriodTo = New System.Windows.Forms.MaskedTextBox()
        Me.btnViewChallans = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.grpChallanBrowser = New System.Windows.Forms.GroupBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkSelectAll = New System.Windows.Forms.CheckBox()
        Me.sprChallan = New FarPoint.Win.Spread.FpSpread()
        Me.sprChallan_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grpChallanBrowser.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.sprChallan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprChallan_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.btnViewChallans)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1350, 90)
        Me.Panel1.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(1204, 21)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(136, 31)
        Me.btnClose.TabIndex = 35
        Me.btnClose.Text = "&Close      "
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtTAN)
        Me.GroupBox1.Controls.Add(Me.mskPeriodFrom)
        Me.GroupBox1.Controls.Add(Me.mskPeriodTo)
        Me.GroupBox1.Location = New System.Drawing.Point(484, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(710, 58)
        Me.GroupBox1.TabIndex = 42
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 24)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "TAN"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(227, 24)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Period From"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(475, 22)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 17)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Period To"
        '
        'txtTAN
        '
        Me.txtTAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTAN.Location = New System.Drawing.Point(64, 18)
        Me.txtTAN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTAN.Name = "txtTAN"
        Me.txtTAN.Size = New System.Drawing.Size(149, 24)
        Me.txtTAN.TabIndex = 3
        '
        'mskPeriodFrom
        '
        Me.mskPeriodFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskPeriodFrom.Location = New System.Drawing.Point(334, 19)
        Me.mskPeriodFrom.Margin = New System.Windows.Forms.Padding(4)
        Me.mskPeriodFrom.Mask = "##/##/####"
        Me.mskPeriodFrom.Name = "mskPeriodFrom"
        Me.mskPeriodFrom.Size = New System.Drawing.Size(124, 24)
        Me.mskPeriodFrom.TabIndex = 4
        '
        'mskPeriodTo
        '
        Me.mskPeriodTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskPeriodTo.Location = New System.Drawing.Point(567, 17)
        Me.mskPeriodTo.Margin = New System.Windows.Forms.Padding(4)
        Me.mskPeriodTo.Mask = "##/##/####"
        Me.mskPeriodTo.Name = "mskPeriodTo"
        Me.mskPeriodTo.Size = New System.Drawing.Size(128, 24)
        Me.mskPeriodTo.TabIndex = 5
        '
        'btnViewChallans
        '
        Me.btnViewChallans.BackColor = System.Drawing.Color.Transparent
        Me.btnViewChallans.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnViewChallans.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewChallans.Image = CType(resources.GetObject("btnViewChallans.Image"), System.Drawing.Image)
        Me.btnViewChallans.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewChallans.Location = New System.Drawing.Point(336, 22)
        Me.btnViewChallans.Margin = New System.Windows.Forms.Padding(4)
        Me.btnViewChallans.Name = "btnViewChallans"
        Me.btnViewChallans.Size = New System.Drawing.Size(136, 31)
        Me.btnViewChallans.TabIndex = 36
        Me.btnViewChallans.Text = "&View Challans"
        Me.btnViewChallans.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnViewChallans.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.Controls.Add(Me.grpChallanBrowser)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 90)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1350, 724)
        Me.Panel2.TabIndex = 1
        '
        'grpChallanBrowser
        '
        Me.grpChallanBrowser.Controls.Add(Me.WebBrowser1)
        Me.grpChallanBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpChallanBrowser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpChallanBrowser.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grpChallanBrowser.Location = New System.Drawing.Point(0, 0)
        Me.grpChallanBrowser.Margin = New System.Windows.Forms.Padding(4)
        Me.grpChallanBrowser.Name = "grpChallanBrowser"
        Me.grpChallanBrowser.Padding = New System.Windows.Forms.Padding(4)
        Me.grpChallanBrowser.Size = New System.Drawing.Size(1350, 724)
        Me.grpChallanBrowser.TabIndex = 0
        Me.grpChallanBrowser.TabStop = False
        Me.grpChallanBrowser.Text = "Challan Details"
        Me.grpChallanBrowser.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(4, 20)
        Me.WebBrowser1.Margin = New System.Windows.Forms.Padding(4)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(1342, 700)
        Me.WebBrowser1.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkSelectAll)
        Me.GroupBox2.Controls.Add(Me.sprChallan)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(1350, 724)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Challans To Import"
        '
        'chkSelectAll
        '
        Me.chkSelectAll.AutoSize = True
        Me.chkSelectAll.ForeColor = System.Drawing.Color.Black
        Me.chkSelectAll.Location = New System.Drawing.Point(24, 22)
        Me.chkSelectAll.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSelectAll.Name = "chkSelectAll"
        Me.chkSelectAll.Size = New System.Drawing.Size(98, 21)
        Me.chkSelectAll.TabIndex = 1
        Me.chkSelectAll.Text = "Select All"
        Me.chkSelectAll.UseVisualStyleBackColor = True
        '
        'sprChallan
        '
        Me.sprChallan.About = "3.0.2004.2005"
        Me.sprChallan.AccessibleDescription = "sprChallan, Sheet1, Row 0, Column 0, "
        Me.sprChallan.BackColor = System.Drawing.Color.Transparent
        Me.sprChallan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprChallan.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprChallan.Location = New System.Drawing.Point(24, 50)
        Me.sprChallan.Margin = New System.Windows.Forms.Padding(4)
        Me.sprChallan.Name = "sprChallan"
        Me.sprChallan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprChallan.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprChallan_Sheet1})
        Me.sprChallan.Size = New System.Drawing.Size(1276, 558)
        Me.sprChallan.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprChallan.TextTipAppearance = TipAppearance1
        Me.sprChallan.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprChallan_Sheet1
        '
        Me.sprChallan_Sheet1.Reset()
        Me.sprChallan_Sheet1.SheetName = "Sheet1"
        Me.sprChallan_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprChallan_Sheet1.ColumnCount = 8
        Me.sprChallan_Sheet1.RowCount = 10
        Me.sprChallan_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Select"
        Me.sprChallan_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Challan Tender Date"
        Me.sprChallan_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "BSR Code"
        Me.sprChallan_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Challan Serial Number"
        Me.sprChallan_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Received Date"
        Me.sprChallan_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Major Head Code"
        Me.sprChallan_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Monor Head Code"
        Me.sprChallan_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Amount"
        Me.sprChallan_Sheet1.ColumnHeader.Rows.Get(0).Height = 52.0!
        Me.sprChallan_Sheet1.Columns.Get(0).CellType = CheckBoxCellType1
        Me.sprChallan_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprChallan_Sheet1.Columns.Get(0).Label = "Select"
        Me.sprChallan_Sheet1.Columns.Get(0).Width = 51.0!
        Me.sprChallan_Sheet1.Columns.Get(1).AllowAutoFilter = True
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "##/##/####"
        Me.sprChallan_Sheet1.Columns.Get(1).CellType = MaskCellType1
        Me.sprChallan_Sheet1.Columns.Get(1).Label = "Challan Tender Date"
        Me.sprChallan_Sheet1.Columns.Get(1).Width = 86.0!
        Me.sprChallan_Sheet1.Columns.Get(2).AllowAutoFilter = True
        TextCellType1.MaxLength = 7
        Me.sprChallan_Sheet1.Columns.Get(2).CellType = TextCellType1
        Me.sprChallan_Sheet1.Columns.Get(2).Label = "BSR Code"
        Me.sprChallan_Sheet1.Columns.Get(2).Width = 74.0!
        TextCellType2.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType2.MaxLength = 5
        Me.sprChallan_Sheet1.Columns.Get(3).CellType = TextCellType2
        Me.sprChallan_Sheet1.Columns.Get(3).Label = "Challan Serial Number"
        Me.sprChallan_Sheet1.Columns.Get(3).Width = 69.0!
        Me.sprChallan_Sheet1.Columns.Get(4).AllowAutoFilter = True
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.sprChallan_Sheet1.Columns.Get(4).CellType = MaskCellType2
        Me.sprChallan_Sheet1.Columns.Get(4).Label = "Received Date"
        Me.sprChallan_Sheet1.Columns.Get(4).Width = 89.0!
        Me.sprChallan_Sheet1.Columns.Get(5).AllowAutoFilter = True
        TextCellType3.MaxLength = 10000
        Me.sprChallan_Sheet1.Columns.Get(5).CellType = TextCellType3
        Me.sprChallan_Sheet1.Columns.Get(5).Label = "Major Head Code"
        Me.sprChallan_Sheet1.Columns.Get(5).Width = 152.0!
        Me.sprChallan_Sheet1.Columns.Get(6).AllowAutoFilter = True
        Me.sprChallan_Sheet1.Columns.Get(6).CellType = TextCellType4
        Me.sprChallan_Sheet1.Columns.Get(6).Label = "Monor Head Code"
        Me.sprChallan_Sheet1.Columns.Get(6).Width = 66.0!
        Me.sprChallan_Sheet1.Columns.Get(7).AllowAutoFilter = True
        TextCellType5.MaxLength = 10000
        Me.sprChallan_Sheet1.Columns.Get(7).CellType = TextCellType5
        Me.sprChallan_Sheet1.Columns.Get(7).Label = "Amount"
        Me.sprChallan_Sheet1.Columns.Get(7).Width = 177.0!
        Me.sprChallan_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprChallan_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmImportChallanFromCSI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1350, 814)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmImportChallanFromCSI"
        Me.Text = "Import Challan From CSI File"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.grpChallanBrowser.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.sprChallan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprChallan_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents mskPeriodTo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskPeriodFrom As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtTAN As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents grpChallanBrowser As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnViewChallans As System.Windows.Forms.Button
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents sprChallan As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprChallan_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents chkSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
