<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOldNewTaxRegime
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOldNewTaxRegime))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picWordPreview = New System.Windows.Forms.PictureBox()
        Me.picNewRegime = New System.Windows.Forms.PictureBox()
        Me.lblNote1 = New System.Windows.Forms.Label()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.sprComOldNewTaxRegime = New FarPoint.Win.Spread.FpSpread()
        Me.sprComOldNewTaxRegime_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblOldNewtaxregime = New System.Windows.Forms.LinkLabel()
        Me.Panel1.SuspendLayout()
        CType(Me.picWordPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNewRegime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprComOldNewTaxRegime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprComOldNewTaxRegime_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Location = New System.Drawing.Point(449, 721)
        Me.btnOk.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(100, 28)
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = "&Close"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.picWordPreview)
        Me.Panel1.Controls.Add(Me.picNewRegime)
        Me.Panel1.Controls.Add(Me.lblNote1)
        Me.Panel1.Controls.Add(Me.lblNote)
        Me.Panel1.Controls.Add(Me.sprComOldNewTaxRegime)
        Me.Panel1.Controls.Add(Me.lblOldNewtaxregime)
        Me.Panel1.Controls.Add(Me.btnOk)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1041, 789)
        Me.Panel1.TabIndex = 7
        '
        'picWordPreview
        '
        Me.picWordPreview.BackgroundImage = My.Resources.Resources.WORD
        Me.picWordPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picWordPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picWordPreview.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picWordPreview.Location = New System.Drawing.Point(744, 23)
        Me.picWordPreview.Name = "picWordPreview"
        Me.picWordPreview.Size = New System.Drawing.Size(36, 29)
        Me.picWordPreview.TabIndex = 62
        Me.picWordPreview.TabStop = False
        '
        'picNewRegime
        '
        Me.picNewRegime.BackgroundImage = CType(resources.GetObject("picNewRegime.BackgroundImage"), System.Drawing.Image)
        Me.picNewRegime.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picNewRegime.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picNewRegime.Location = New System.Drawing.Point(697, 28)
        Me.picNewRegime.Margin = New System.Windows.Forms.Padding(4)
        Me.picNewRegime.Name = "picNewRegime"
        Me.picNewRegime.Size = New System.Drawing.Size(25, 19)
        Me.picNewRegime.TabIndex = 61
        Me.picNewRegime.TabStop = False
        '
        'lblNote1
        '
        Me.lblNote1.AutoSize = True
        Me.lblNote1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNote1.Location = New System.Drawing.Point(96, 683)
        Me.lblNote1.Name = "lblNote1"
        Me.lblNote1.Size = New System.Drawing.Size(48, 20)
        Me.lblNote1.TabIndex = 11
        Me.lblNote1.Text = "Note"
        Me.lblNote1.Visible = False
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.Location = New System.Drawing.Point(96, 654)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(48, 20)
        Me.lblNote.TabIndex = 9
        Me.lblNote.Text = "Note"
        Me.lblNote.Visible = False
        '
        'sprComOldNewTaxRegime
        '
        Me.sprComOldNewTaxRegime.About = "3.0.2004.2005"
        Me.sprComOldNewTaxRegime.AccessibleDescription = "sprComOldNewTaxRegime, Sheet1, Row 0, Column 0, Salary Income" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.sprComOldNewTaxRegime.BackColor = System.Drawing.Color.Transparent
        Me.sprComOldNewTaxRegime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprComOldNewTaxRegime.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprComOldNewTaxRegime.EditModeReplace = True
        Me.sprComOldNewTaxRegime.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprComOldNewTaxRegime.Location = New System.Drawing.Point(40, 70)
        Me.sprComOldNewTaxRegime.Margin = New System.Windows.Forms.Padding(4)
        Me.sprComOldNewTaxRegime.Name = "sprComOldNewTaxRegime"
        Me.sprComOldNewTaxRegime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprComOldNewTaxRegime.ScrollBarMaxAlign = False
        Me.sprComOldNewTaxRegime.ScrollBarShowMax = False
        Me.sprComOldNewTaxRegime.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprComOldNewTaxRegime_Sheet1})
        Me.sprComOldNewTaxRegime.Size = New System.Drawing.Size(951, 576)
        Me.sprComOldNewTaxRegime.TabIndex = 8
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprComOldNewTaxRegime.TextTipAppearance = TipAppearance1
        Me.sprComOldNewTaxRegime.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprComOldNewTaxRegime.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprComOldNewTaxRegime_Sheet1
        '
        Me.sprComOldNewTaxRegime_Sheet1.Reset()
        Me.sprComOldNewTaxRegime_Sheet1.SheetName = "Sheet1"
        Me.sprComOldNewTaxRegime_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprComOldNewTaxRegime_Sheet1.ColumnCount = 5
        Me.sprComOldNewTaxRegime_Sheet1.RowCount = 12
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(0, 0).CellType = TextCellType1
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(0, 0).Value = "Salary Income" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(1, 0).CellType = TextCellType2
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(1, 0).Value = "House Property Income" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(1, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(2, 0).CellType = TextCellType3
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(2, 0).Value = "Business Income"
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(2, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(2, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(3, 0).CellType = TextCellType4
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(3, 0).Value = "Capital Gain Income"
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(3, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(3, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(4, 0).CellType = TextCellType5
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(4, 0).Value = "Other Sources Income"
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(4, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(5, 0).CellType = TextCellType6
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(5, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(5, 0).Value = "Gross Total Income"
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.SystemColors.Control
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(5, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(5, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(5, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(6, 0).CellType = TextCellType7
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(6, 0).Value = "Deduction"
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(6, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(6, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(7, 0).CellType = TextCellType8
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(7, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(7, 0).Value = "Total Income" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(7, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(7, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(8, 0).CellType = TextCellType9
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(8, 0).Value = "Tax Payable"
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(8, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(8, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(9, 0).CellType = TextCellType10
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(9, 0).Value = "Surcharge"
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(9, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(9, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(10, 0).CellType = TextCellType11
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(10, 0).Value = "Education Cess" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(10, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(10, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(11, 0).CellType = TextCellType12
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(11, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprComOldNewTaxRegime_Sheet1.Cells.Get(11, 0).Value = "Total Tax"
        Me.sprComOldNewTaxRegime_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComOldNewTaxRegime_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Income Head"
        Me.sprComOldNewTaxRegime_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComOldNewTaxRegime_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = " Old Tax Scheme"
        Me.sprComOldNewTaxRegime_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComOldNewTaxRegime_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = " New Tax Scheme (Section 115 BAC)"
        Me.sprComOldNewTaxRegime_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = " "
        Me.sprComOldNewTaxRegime_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = " "
        Me.sprComOldNewTaxRegime_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprComOldNewTaxRegime_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprComOldNewTaxRegime_Sheet1.ColumnHeader.Rows.Get(0).Height = 48.0!
        Me.sprComOldNewTaxRegime_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprComOldNewTaxRegime_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComOldNewTaxRegime_Sheet1.Columns.Get(0).Label = "Income Head"
        Me.sprComOldNewTaxRegime_Sheet1.Columns.Get(0).Locked = True
        Me.sprComOldNewTaxRegime_Sheet1.Columns.Get(0).Width = 237.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        Me.sprComOldNewTaxRegime_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.sprComOldNewTaxRegime_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComOldNewTaxRegime_Sheet1.Columns.Get(1).Label = " Old Tax Scheme"
        Me.sprComOldNewTaxRegime_Sheet1.Columns.Get(1).Width = 196.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        Me.sprComOldNewTaxRegime_Sheet1.Columns.Get(2).CellType = NumberCellType2
        Me.sprComOldNewTaxRegime_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComOldNewTaxRegime_Sheet1.Columns.Get(2).Label = " New Tax Scheme (Section 115 BAC)"
        Me.sprComOldNewTaxRegime_Sheet1.Columns.Get(2).Width = 199.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        Me.sprComOldNewTaxRegime_Sheet1.Columns.Get(3).CellType = NumberCellType3
        Me.sprComOldNewTaxRegime_Sheet1.Columns.Get(3).Label = " "
        Me.sprComOldNewTaxRegime_Sheet1.Columns.Get(3).Visible = False
        Me.sprComOldNewTaxRegime_Sheet1.Columns.Get(3).Width = 90.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        Me.sprComOldNewTaxRegime_Sheet1.Columns.Get(4).CellType = NumberCellType4
        Me.sprComOldNewTaxRegime_Sheet1.Columns.Get(4).Label = " "
        Me.sprComOldNewTaxRegime_Sheet1.Columns.Get(4).Visible = False
        Me.sprComOldNewTaxRegime_Sheet1.Columns.Get(4).Width = 90.0!
        Me.sprComOldNewTaxRegime_Sheet1.FrozenColumnCount = 1
        Me.sprComOldNewTaxRegime_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprComOldNewTaxRegime_Sheet1.LockBackColor = System.Drawing.Color.Transparent
        Me.sprComOldNewTaxRegime_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprComOldNewTaxRegime_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprComOldNewTaxRegime_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999.0R
        NumberCellType5.MinimumValue = -99999999999.99R
        NumberCellType5.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(0).CellType = NumberCellType5
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(0).Height = 33.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999.0R
        NumberCellType6.MinimumValue = -99999999999.99R
        NumberCellType6.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(1).CellType = NumberCellType6
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(1).Height = 34.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999.0R
        NumberCellType7.MinimumValue = -99999999999.99R
        NumberCellType7.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(2).CellType = NumberCellType7
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(2).Height = 30.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999.0R
        NumberCellType8.MinimumValue = -99999999999.99R
        NumberCellType8.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(3).CellType = NumberCellType8
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(3).Height = 31.0!
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999.0R
        NumberCellType9.MinimumValue = -99999999999.99R
        NumberCellType9.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(4).CellType = NumberCellType9
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(4).Height = 35.0!
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(5).BackColor = System.Drawing.SystemColors.Control
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999.0R
        NumberCellType10.MinimumValue = -99999999999.99R
        NumberCellType10.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(5).CellType = NumberCellType10
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(5).ForeColor = System.Drawing.Color.Maroon
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(5).Height = 31.0!
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999.0R
        NumberCellType11.MinimumValue = -99999999999.99R
        NumberCellType11.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(6).CellType = NumberCellType11
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(6).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(6).Height = 33.0!
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(7).BackColor = System.Drawing.SystemColors.Control
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999.0R
        NumberCellType12.MinimumValue = -99999999999.99R
        NumberCellType12.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(7).CellType = NumberCellType12
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(7).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(7).ForeColor = System.Drawing.Color.Maroon
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(7).Height = 33.0!
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999.0R
        NumberCellType13.MinimumValue = -99999999999.99R
        NumberCellType13.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(8).CellType = NumberCellType13
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(8).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(8).Height = 34.0!
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999.0R
        NumberCellType14.MinimumValue = -99999999999.99R
        NumberCellType14.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(9).CellType = NumberCellType14
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(9).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(9).Height = 36.0!
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999.0R
        NumberCellType15.MinimumValue = -99999999999.99R
        NumberCellType15.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(10).CellType = NumberCellType15
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(10).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(10).Height = 32.0!
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(11).BackColor = System.Drawing.SystemColors.Control
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999.0R
        NumberCellType16.MinimumValue = -99999999999.99R
        NumberCellType16.NegativeFormat = CType(1, FarPoint.Win.Spread.CellType.NegativeFormat)
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(11).CellType = NumberCellType16
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(11).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(11).ForeColor = System.Drawing.Color.Maroon
        Me.sprComOldNewTaxRegime_Sheet1.Rows.Get(11).Height = 38.0!
        Me.sprComOldNewTaxRegime_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprComOldNewTaxRegime_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprComOldNewTaxRegime_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprComOldNewTaxRegime.SetViewportLeftColumn(0, 0, 1)
        Me.sprComOldNewTaxRegime.SetActiveViewport(0, 0, -1)
        '
        'lblOldNewtaxregime
        '
        Me.lblOldNewtaxregime.AutoSize = True
        Me.lblOldNewtaxregime.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOldNewtaxregime.LinkColor = System.Drawing.Color.Black
        Me.lblOldNewtaxregime.Location = New System.Drawing.Point(302, 26)
        Me.lblOldNewtaxregime.Name = "lblOldNewtaxregime"
        Me.lblOldNewtaxregime.Size = New System.Drawing.Size(348, 25)
        Me.lblOldNewtaxregime.TabIndex = 7
        Me.lblOldNewtaxregime.TabStop = True
        Me.lblOldNewtaxregime.Text = "Taxability Old Regime v/s New Regime"
        '
        'frmOldNewTaxRegime
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1041, 789)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmOldNewTaxRegime"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GalreRen IT - Taxability Old Regime v/s New Regime"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picWordPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNewRegime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprComOldNewTaxRegime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprComOldNewTaxRegime_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sprOldNewTaxRegime As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lblOldNewtaxregime As LinkLabel
    Friend WithEvents btnOk As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents sprComOldNewTaxRegime As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprComOldNewTaxRegime_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblNote As Label
    Friend WithEvents lblNote1 As Label
    Friend WithEvents picNewRegime As PictureBox
    Friend WithEvents picWordPreview As PictureBox
End Class
