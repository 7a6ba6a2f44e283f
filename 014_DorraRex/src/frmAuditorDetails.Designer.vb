<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAuditorDetails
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
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType32 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType33 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType34 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType35 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType36 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType4 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType38 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType39 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType40 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAuditorDetails))
        Dim MaskCellType5 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType41 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType42 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.sprAuditorDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprAuditorDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cmdsave = New System.Windows.Forms.Button()
        CType(Me.sprAuditorDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAuditorDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sprAuditorDetails
        '
        Me.sprAuditorDetails.About = "3.0.2004.2005"
        Me.sprAuditorDetails.AccessibleDescription = "sprAuditorDetails, Sheet1, Row 0, Column 0, "
        Me.sprAuditorDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditorDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAuditorDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAuditorDetails.Location = New System.Drawing.Point(1, 1)
        Me.sprAuditorDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAuditorDetails.Name = "sprAuditorDetails"
        Me.sprAuditorDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAuditorDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAuditorDetails_Sheet1})
        Me.sprAuditorDetails.Size = New System.Drawing.Size(1379, 284)
        Me.sprAuditorDetails.TabIndex = 0
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAuditorDetails.TextTipAppearance = TipAppearance7
        Me.sprAuditorDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAuditorDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprAuditorDetails_Sheet1
        '
        Me.sprAuditorDetails_Sheet1.Reset()
        Me.sprAuditorDetails_Sheet1.SheetName = "Sheet1"
        Me.sprAuditorDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAuditorDetails_Sheet1.ColumnCount = 22
        Me.sprAuditorDetails_Sheet1.RowCount = 5
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "RowNo"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Firm Name"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "PAN"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "First Name"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Middle Name"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Last Name"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Flat/Door/Building"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Road/Street/Block/Sector"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Area Locality"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Post Office"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "City/Town/District"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "State"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "PIN"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "MemberShip No"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "Firm Registration No."
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "eFiling User ID"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "eFiling Password"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "DOB/DOI"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "CA Designation No"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "CA PAN"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "Member Login Password"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = "Aadhar of the Proprietorship"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditorDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 29.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = 0.0R
        Me.sprAuditorDetails_Sheet1.Columns.Get(0).CellType = NumberCellType7
        Me.sprAuditorDetails_Sheet1.Columns.Get(0).Label = "RowNo"
        Me.sprAuditorDetails_Sheet1.Columns.Get(0).Visible = False
        TextCellType28.MaxLength = 500
        TextCellType28.Multiline = True
        TextCellType28.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(1).CellType = TextCellType28
        Me.sprAuditorDetails_Sheet1.Columns.Get(1).Label = "Firm Name"
        Me.sprAuditorDetails_Sheet1.Columns.Get(1).Width = 121.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "UUUUU####U"
        Me.sprAuditorDetails_Sheet1.Columns.Get(2).CellType = MaskCellType3
        Me.sprAuditorDetails_Sheet1.Columns.Get(2).Label = "PAN"
        Me.sprAuditorDetails_Sheet1.Columns.Get(2).Width = 77.0!
        TextCellType29.MaxLength = 500
        TextCellType29.Multiline = True
        TextCellType29.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(3).CellType = TextCellType29
        Me.sprAuditorDetails_Sheet1.Columns.Get(3).Label = "First Name"
        Me.sprAuditorDetails_Sheet1.Columns.Get(3).Width = 106.0!
        TextCellType30.MaxLength = 500
        TextCellType30.Multiline = True
        TextCellType30.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(4).CellType = TextCellType30
        Me.sprAuditorDetails_Sheet1.Columns.Get(4).Label = "Middle Name"
        Me.sprAuditorDetails_Sheet1.Columns.Get(4).Width = 100.0!
        TextCellType31.MaxLength = 500
        TextCellType31.Multiline = True
        TextCellType31.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(5).CellType = TextCellType31
        Me.sprAuditorDetails_Sheet1.Columns.Get(5).Label = "Last Name"
        Me.sprAuditorDetails_Sheet1.Columns.Get(5).Width = 93.0!
        TextCellType32.MaxLength = 500
        TextCellType32.Multiline = True
        TextCellType32.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(6).CellType = TextCellType32
        Me.sprAuditorDetails_Sheet1.Columns.Get(6).Label = "Flat/Door/Building"
        Me.sprAuditorDetails_Sheet1.Columns.Get(6).Width = 142.0!
        TextCellType33.MaxLength = 500
        TextCellType33.Multiline = True
        TextCellType33.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(7).CellType = TextCellType33
        Me.sprAuditorDetails_Sheet1.Columns.Get(7).Label = "Road/Street/Block/Sector"
        Me.sprAuditorDetails_Sheet1.Columns.Get(7).Width = 127.0!
        Me.sprAuditorDetails_Sheet1.Columns.Get(8).CellType = TextCellType34
        Me.sprAuditorDetails_Sheet1.Columns.Get(8).Label = "Area Locality"
        Me.sprAuditorDetails_Sheet1.Columns.Get(8).Width = 126.0!
        Me.sprAuditorDetails_Sheet1.Columns.Get(9).CellType = TextCellType35
        Me.sprAuditorDetails_Sheet1.Columns.Get(9).Label = "Post Office"
        Me.sprAuditorDetails_Sheet1.Columns.Get(9).Width = 89.0!
        TextCellType36.MaxLength = 500
        TextCellType36.Multiline = True
        TextCellType36.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(10).CellType = TextCellType36
        Me.sprAuditorDetails_Sheet1.Columns.Get(10).Label = "City/Town/District"
        Me.sprAuditorDetails_Sheet1.Columns.Get(10).Width = 109.0!
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.ListWidth = 0
        ComboBoxCellType4.MaxDrop = 10
        ComboBoxCellType4.MaxLength = 500
        Me.sprAuditorDetails_Sheet1.Columns.Get(11).CellType = ComboBoxCellType4
        Me.sprAuditorDetails_Sheet1.Columns.Get(11).Label = "State"
        Me.sprAuditorDetails_Sheet1.Columns.Get(11).Width = 108.0!
        MaskCellType4.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType4.Mask = "######"
        Me.sprAuditorDetails_Sheet1.Columns.Get(12).CellType = MaskCellType4
        Me.sprAuditorDetails_Sheet1.Columns.Get(12).Label = "PIN"
        Me.sprAuditorDetails_Sheet1.Columns.Get(12).Width = 51.0!
        TextCellType37.MaxLength = 6
        TextCellType37.Multiline = True
        TextCellType37.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(13).CellType = TextCellType37
        Me.sprAuditorDetails_Sheet1.Columns.Get(13).Label = "MemberShip No"
        Me.sprAuditorDetails_Sheet1.Columns.Get(13).Width = 88.0!
        TextCellType38.MaxLength = 500
        TextCellType38.Multiline = True
        TextCellType38.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(14).CellType = TextCellType38
        Me.sprAuditorDetails_Sheet1.Columns.Get(14).Label = "Firm Registration No."
        Me.sprAuditorDetails_Sheet1.Columns.Get(14).Width = 96.0!
        TextCellType39.MaxLength = 500
        TextCellType39.Multiline = True
        TextCellType39.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(15).CellType = TextCellType39
        Me.sprAuditorDetails_Sheet1.Columns.Get(15).Label = "eFiling User ID"
        Me.sprAuditorDetails_Sheet1.Columns.Get(15).Width = 80.0!
        TextCellType40.MaxLength = 500
        TextCellType40.Multiline = True
        TextCellType40.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(16).CellType = TextCellType40
        Me.sprAuditorDetails_Sheet1.Columns.Get(16).Label = "eFiling Password"
        Me.sprAuditorDetails_Sheet1.Columns.Get(16).Width = 89.0!
        DateTimeCellType2.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType2.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2014, 8, 30, 13, 53, 58, 0)
        DateTimeCellType2.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType2.TimeDefault = New Date(2014, 8, 30, 13, 53, 58, 0)
        DateTimeCellType2.UserDefinedFormat = "dd/MM/yyyy"
        Me.sprAuditorDetails_Sheet1.Columns.Get(17).CellType = DateTimeCellType2
        Me.sprAuditorDetails_Sheet1.Columns.Get(17).Label = "DOB/DOI"
        Me.sprAuditorDetails_Sheet1.Columns.Get(17).Width = 63.0!
        Me.sprAuditorDetails_Sheet1.Columns.Get(18).Label = "CA Designation No"
        Me.sprAuditorDetails_Sheet1.Columns.Get(18).Width = 91.0!
        MaskCellType5.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType5.Mask = "UUUUU####U"
        Me.sprAuditorDetails_Sheet1.Columns.Get(19).CellType = MaskCellType5
        Me.sprAuditorDetails_Sheet1.Columns.Get(19).Label = "CA PAN"
        Me.sprAuditorDetails_Sheet1.Columns.Get(19).Width = 100.0!
        TextCellType41.MaxLength = 50
        Me.sprAuditorDetails_Sheet1.Columns.Get(20).CellType = TextCellType41
        Me.sprAuditorDetails_Sheet1.Columns.Get(20).Label = "Member Login Password"
        Me.sprAuditorDetails_Sheet1.Columns.Get(20).Width = 114.0!
        TextCellType42.MaxLength = 12
        Me.sprAuditorDetails_Sheet1.Columns.Get(21).CellType = TextCellType42
        Me.sprAuditorDetails_Sheet1.Columns.Get(21).Label = "Aadhar of the Proprietorship"
        Me.sprAuditorDetails_Sheet1.FrozenColumnCount = 3
        Me.sprAuditorDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAuditorDetails_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprAuditorDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditorDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAuditorDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditorDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAuditorDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprAuditorDetails.SetViewportLeftColumn(0, 0, 3)
        Me.sprAuditorDetails.SetActiveViewport(0, 0, -1)
        '
        'cmdsave
        '
        Me.cmdsave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdsave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdsave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdsave.Location = New System.Drawing.Point(524, 292)
        Me.cmdsave.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdsave.Name = "cmdsave"
        Me.cmdsave.Size = New System.Drawing.Size(140, 33)
        Me.cmdsave.TabIndex = 1
        Me.cmdsave.Text = "&Save && Close"
        Me.cmdsave.UseVisualStyleBackColor = True
        '
        'frmAuditorDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1397, 335)
        Me.Controls.Add(Me.cmdsave)
        Me.Controls.Add(Me.sprAuditorDetails)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmAuditorDetails"
        Me.Text = "Auditor Details"
        CType(Me.sprAuditorDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAuditorDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sprAuditorDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAuditorDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cmdsave As System.Windows.Forms.Button
End Class
