<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssesseeHide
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssesseeHide))
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.grbHideAssessee = New System.Windows.Forms.GroupBox()
        Me.picBDayWapro = New System.Windows.Forms.PictureBox()
        Me.picUnHideSearch = New System.Windows.Forms.PictureBox()
        Me.txtUnHideSearch = New System.Windows.Forms.TextBox()
        Me.picSMS = New System.Windows.Forms.PictureBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.sprAssesseeHide = New FarPoint.Win.Spread.FpSpread()
        Me.sprAssesseeHide_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbHideAssessee.SuspendLayout()
        CType(Me.picBDayWapro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUnHideSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAssesseeHide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAssesseeHide_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grbHideAssessee
        '
        Me.grbHideAssessee.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grbHideAssessee.Controls.Add(Me.picBDayWapro)
        Me.grbHideAssessee.Controls.Add(Me.picUnHideSearch)
        Me.grbHideAssessee.Controls.Add(Me.txtUnHideSearch)
        Me.grbHideAssessee.Controls.Add(Me.picSMS)
        Me.grbHideAssessee.Controls.Add(Me.btnOK)
        Me.grbHideAssessee.Controls.Add(Me.sprAssesseeHide)
        Me.grbHideAssessee.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbHideAssessee.Location = New System.Drawing.Point(0, 0)
        Me.grbHideAssessee.Margin = New System.Windows.Forms.Padding(4)
        Me.grbHideAssessee.Name = "grbHideAssessee"
        Me.grbHideAssessee.Padding = New System.Windows.Forms.Padding(4)
        Me.grbHideAssessee.Size = New System.Drawing.Size(1035, 585)
        Me.grbHideAssessee.TabIndex = 55
        Me.grbHideAssessee.TabStop = False
        Me.grbHideAssessee.Text = "Hide Assessee Details"
        '
        'picBDayWapro
        '
        Me.picBDayWapro.BackgroundImage = CType(resources.GetObject("picBDayWapro.BackgroundImage"), System.Drawing.Image)
        Me.picBDayWapro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picBDayWapro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picBDayWapro.Location = New System.Drawing.Point(169, 520)
        Me.picBDayWapro.Margin = New System.Windows.Forms.Padding(4)
        Me.picBDayWapro.Name = "picBDayWapro"
        Me.picBDayWapro.Size = New System.Drawing.Size(42, 34)
        Me.picBDayWapro.TabIndex = 313
        Me.picBDayWapro.TabStop = False
        '
        'picUnHideSearch
        '
        Me.picUnHideSearch.BackgroundImage = My.Resources.Resources.Search
        Me.picUnHideSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picUnHideSearch.Location = New System.Drawing.Point(673, 526)
        Me.picUnHideSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.picUnHideSearch.Name = "picUnHideSearch"
        Me.picUnHideSearch.Size = New System.Drawing.Size(33, 26)
        Me.picUnHideSearch.TabIndex = 312
        Me.picUnHideSearch.TabStop = False
        Me.picUnHideSearch.Visible = False
        '
        'txtUnHideSearch
        '
        Me.txtUnHideSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUnHideSearch.Location = New System.Drawing.Point(477, 526)
        Me.txtUnHideSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUnHideSearch.Name = "txtUnHideSearch"
        Me.txtUnHideSearch.Size = New System.Drawing.Size(193, 22)
        Me.txtUnHideSearch.TabIndex = 311
        Me.txtUnHideSearch.Visible = False
        '
        'picSMS
        '
        Me.picSMS.BackgroundImage = My.Resources.Resources.SMS
        Me.picSMS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSMS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSMS.Location = New System.Drawing.Point(217, 520)
        Me.picSMS.Margin = New System.Windows.Forms.Padding(4)
        Me.picSMS.Name = "picSMS"
        Me.picSMS.Size = New System.Drawing.Size(42, 34)
        Me.picSMS.TabIndex = 49
        Me.picSMS.TabStop = False
        Me.picSMS.Visible = False
        '
        'btnOK
        '
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(289, 523)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(91, 31)
        Me.btnOK.TabIndex = 48
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'sprAssesseeHide
        '
        Me.sprAssesseeHide.About = "3.0.2004.2005"
        Me.sprAssesseeHide.AccessibleDescription = "sprAssesseeHide, Sheet1, Row 0, Column 0, "
        Me.sprAssesseeHide.BackColor = System.Drawing.Color.Transparent
        Me.sprAssesseeHide.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAssesseeHide.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprAssesseeHide.EditModeReplace = True
        Me.sprAssesseeHide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeHide.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAssesseeHide.Location = New System.Drawing.Point(5, 27)
        Me.sprAssesseeHide.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAssesseeHide.Name = "sprAssesseeHide"
        Me.sprAssesseeHide.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAssesseeHide.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAssesseeHide_Sheet1})
        Me.sprAssesseeHide.Size = New System.Drawing.Size(1030, 489)
        Me.sprAssesseeHide.TabIndex = 2
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAssesseeHide.TextTipAppearance = TipAppearance7
        Me.sprAssesseeHide.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAssesseeHide.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprAssesseeHide_Sheet1
        '
        Me.sprAssesseeHide_Sheet1.Reset()
        Me.sprAssesseeHide_Sheet1.SheetName = "Sheet1"
        Me.sprAssesseeHide_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAssesseeHide_Sheet1.ColumnCount = 6
        Me.sprAssesseeHide_Sheet1.RowCount = 9
        Me.sprAssesseeHide_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAssesseeHide_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAssesseeHide_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "AssesseeNo"
        Me.sprAssesseeHide_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeHide_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Assessee Name"
        Me.sprAssesseeHide_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeHide_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "PAN"
        Me.sprAssesseeHide_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "DOB"
        Me.sprAssesseeHide_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Mobile No 1"
        Me.sprAssesseeHide_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Mobile No 2"
        Me.sprAssesseeHide_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAssesseeHide_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAssesseeHide_Sheet1.ColumnHeader.Rows.Get(0).Height = 25.0!
        Me.sprAssesseeHide_Sheet1.Columns.Get(0).CellType = TextCellType3
        Me.sprAssesseeHide_Sheet1.Columns.Get(0).Label = "AssesseeNo"
        Me.sprAssesseeHide_Sheet1.Columns.Get(0).Visible = False
        Me.sprAssesseeHide_Sheet1.Columns.Get(0).Width = 76.0!
        Me.sprAssesseeHide_Sheet1.Columns.Get(1).CellType = TextCellType4
        Me.sprAssesseeHide_Sheet1.Columns.Get(1).Label = "Assessee Name"
        Me.sprAssesseeHide_Sheet1.Columns.Get(1).Width = 291.0!
        Me.sprAssesseeHide_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAssesseeHide_Sheet1.Columns.Get(2).Label = "PAN"
        Me.sprAssesseeHide_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAssesseeHide_Sheet1.Columns.Get(2).Width = 85.0!
        Me.sprAssesseeHide_Sheet1.Columns.Get(3).Label = "DOB"
        Me.sprAssesseeHide_Sheet1.Columns.Get(3).Width = 71.0!
        Me.sprAssesseeHide_Sheet1.Columns.Get(4).Label = "Mobile No 1"
        Me.sprAssesseeHide_Sheet1.Columns.Get(4).Width = 104.0!
        Me.sprAssesseeHide_Sheet1.Columns.Get(5).Label = "Mobile No 2"
        Me.sprAssesseeHide_Sheet1.Columns.Get(5).Width = 110.0!
        Me.sprAssesseeHide_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAssesseeHide_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprAssesseeHide_Sheet1.RowHeader.Columns.Get(0).Width = 27.0!
        Me.sprAssesseeHide_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAssesseeHide_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAssesseeHide_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAssesseeHide_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAssesseeHide_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmAssesseeHide
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1035, 585)
        Me.Controls.Add(Me.grbHideAssessee)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmAssesseeHide"
        Me.Text = "TaxPro IT"
        Me.grbHideAssessee.ResumeLayout(False)
        Me.grbHideAssessee.PerformLayout()
        CType(Me.picBDayWapro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUnHideSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAssesseeHide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAssesseeHide_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grbHideAssessee As System.Windows.Forms.GroupBox
    Friend WithEvents picBDayWapro As System.Windows.Forms.PictureBox
    Friend WithEvents picUnHideSearch As System.Windows.Forms.PictureBox
    Friend WithEvents txtUnHideSearch As System.Windows.Forms.TextBox
    Friend WithEvents picSMS As System.Windows.Forms.PictureBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents sprAssesseeHide As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAssesseeHide_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
