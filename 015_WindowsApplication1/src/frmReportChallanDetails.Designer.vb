<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportChallanDetails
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
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportChallanDetails))
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Me.sprChallanDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprChallanDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboAY = New System.Windows.Forms.ComboBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.txtTotalAmt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PicPanSearch = New System.Windows.Forms.PictureBox()
        Me.txtChnSearch = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.sprChallanDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprChallanDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PicPanSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sprChallanDetails
        '
        Me.sprChallanDetails.About = "3.0.2004.2005"
        Me.sprChallanDetails.AccessibleDescription = "sprChallanDetails, Sheet1, Row 0, Column 0, "
        Me.sprChallanDetails.BackColor = System.Drawing.SystemColors.Control
        Me.sprChallanDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprChallanDetails.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprChallanDetails.EditModeReplace = True
        Me.sprChallanDetails.Location = New System.Drawing.Point(11, 42)
        Me.sprChallanDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprChallanDetails.Name = "sprChallanDetails"
        Me.sprChallanDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprChallanDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprChallanDetails_Sheet1})
        Me.sprChallanDetails.Size = New System.Drawing.Size(1580, 747)
        Me.sprChallanDetails.TabIndex = 7
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprChallanDetails.TextTipAppearance = TipAppearance1
        Me.sprChallanDetails.VisualStyles = CType(2, FarPoint.Win.VisualStyles)
        '
        'sprChallanDetails_Sheet1
        '
        Me.sprChallanDetails_Sheet1.Reset()
        Me.sprChallanDetails_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprChallanDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprChallanDetails_Sheet1.ColumnCount = 19
        Me.sprChallanDetails_Sheet1.RowCount = 20
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "AssesseeNo"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "ChallanId"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "AY "
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Asseessee Name"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "File No."
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PAN"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Challan No"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Challan Date"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Installment No."
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Tax Applicable"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Type of Payment"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Amount"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Cheque No"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Cheque Date"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "Drawn on Bank"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "Date of Payment"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "Deposited in Bank Branch Name"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "BSR Code given by Bank"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "Challan SrNo. given by Bank"
        Me.sprChallanDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprChallanDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprChallanDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 39.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(0).Label = "AssesseeNo"
        Me.sprChallanDetails_Sheet1.Columns.Get(0).Locked = True
        Me.sprChallanDetails_Sheet1.Columns.Get(0).Width = 1.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprChallanDetails_Sheet1.Columns.Get(1).Label = "ChallanId"
        Me.sprChallanDetails_Sheet1.Columns.Get(1).Locked = True
        Me.sprChallanDetails_Sheet1.Columns.Get(1).Width = 1.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(2).AllowAutoFilter = True
        Me.sprChallanDetails_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprChallanDetails_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.sprChallanDetails_Sheet1.Columns.Get(2).Label = "AY "
        Me.sprChallanDetails_Sheet1.Columns.Get(2).Locked = True
        Me.sprChallanDetails_Sheet1.Columns.Get(2).Width = 68.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(3).AllowAutoFilter = True
        Me.sprChallanDetails_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprChallanDetails_Sheet1.Columns.Get(3).Label = "Asseessee Name"
        Me.sprChallanDetails_Sheet1.Columns.Get(3).Locked = True
        Me.sprChallanDetails_Sheet1.Columns.Get(3).Width = 215.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(4).AllowAutoFilter = True
        Me.sprChallanDetails_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprChallanDetails_Sheet1.Columns.Get(4).Label = "File No."
        Me.sprChallanDetails_Sheet1.Columns.Get(4).Locked = True
        Me.sprChallanDetails_Sheet1.Columns.Get(4).Width = 76.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprChallanDetails_Sheet1.Columns.Get(5).Label = "PAN"
        Me.sprChallanDetails_Sheet1.Columns.Get(5).Locked = True
        Me.sprChallanDetails_Sheet1.Columns.Get(5).Width = 117.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(6).AllowAutoFilter = True
        Me.sprChallanDetails_Sheet1.Columns.Get(6).AllowAutoSort = True
        Me.sprChallanDetails_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprChallanDetails_Sheet1.Columns.Get(6).CellType = TextCellType3
        Me.sprChallanDetails_Sheet1.Columns.Get(6).Label = "Challan No"
        Me.sprChallanDetails_Sheet1.Columns.Get(6).Locked = True
        Me.sprChallanDetails_Sheet1.Columns.Get(6).Width = 107.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(7).AllowAutoFilter = True
        Me.sprChallanDetails_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprChallanDetails_Sheet1.Columns.Get(7).Label = "Challan Date"
        Me.sprChallanDetails_Sheet1.Columns.Get(7).Locked = True
        Me.sprChallanDetails_Sheet1.Columns.Get(7).Width = 81.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(8).AllowAutoFilter = True
        Me.sprChallanDetails_Sheet1.Columns.Get(8).AllowAutoSort = True
        Me.sprChallanDetails_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprChallanDetails_Sheet1.Columns.Get(8).Label = "Installment No."
        Me.sprChallanDetails_Sheet1.Columns.Get(8).Locked = True
        Me.sprChallanDetails_Sheet1.Columns.Get(8).Width = 94.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprChallanDetails_Sheet1.Columns.Get(9).Label = "Tax Applicable"
        Me.sprChallanDetails_Sheet1.Columns.Get(9).Locked = True
        Me.sprChallanDetails_Sheet1.Columns.Get(9).Width = 92.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(10).AllowAutoFilter = True
        Me.sprChallanDetails_Sheet1.Columns.Get(10).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprChallanDetails_Sheet1.Columns.Get(10).Label = "Type of Payment"
        Me.sprChallanDetails_Sheet1.Columns.Get(10).Locked = True
        Me.sprChallanDetails_Sheet1.Columns.Get(10).Width = 98.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(11).AllowAutoFilter = True
        Me.sprChallanDetails_Sheet1.Columns.Get(11).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprChallanDetails_Sheet1.Columns.Get(11).CellType = NumberCellType1
        Me.sprChallanDetails_Sheet1.Columns.Get(11).Label = "Amount"
        Me.sprChallanDetails_Sheet1.Columns.Get(11).Locked = True
        Me.sprChallanDetails_Sheet1.Columns.Get(11).Width = 91.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(12).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprChallanDetails_Sheet1.Columns.Get(12).Label = "Cheque No"
        Me.sprChallanDetails_Sheet1.Columns.Get(12).Locked = True
        Me.sprChallanDetails_Sheet1.Columns.Get(12).Width = 69.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(13).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        DateTimeCellType1.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType1.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2014, 4, 28, 11, 52, 51, 0)
        DateTimeCellType1.TimeDefault = New Date(2014, 4, 28, 11, 52, 51, 0)
        Me.sprChallanDetails_Sheet1.Columns.Get(13).CellType = DateTimeCellType1
        Me.sprChallanDetails_Sheet1.Columns.Get(13).Label = "Cheque Date"
        Me.sprChallanDetails_Sheet1.Columns.Get(13).Locked = True
        Me.sprChallanDetails_Sheet1.Columns.Get(13).Width = 76.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(14).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprChallanDetails_Sheet1.Columns.Get(14).Label = "Drawn on Bank"
        Me.sprChallanDetails_Sheet1.Columns.Get(14).Locked = True
        Me.sprChallanDetails_Sheet1.Columns.Get(14).Width = 133.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(15).AllowAutoFilter = True
        DateTimeCellType2.Calendar = CType(resources.GetObject("DateTimeCellType2.Calendar"), System.Globalization.Calendar)
        DateTimeCellType2.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2014, 4, 28, 11, 52, 58, 0)
        DateTimeCellType2.TimeDefault = New Date(2014, 4, 28, 11, 52, 58, 0)
        Me.sprChallanDetails_Sheet1.Columns.Get(15).CellType = DateTimeCellType2
        Me.sprChallanDetails_Sheet1.Columns.Get(15).Label = "Date of Payment"
        Me.sprChallanDetails_Sheet1.Columns.Get(15).Width = 82.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(16).AllowAutoFilter = True
        Me.sprChallanDetails_Sheet1.Columns.Get(16).Label = "Deposited in Bank Branch Name"
        Me.sprChallanDetails_Sheet1.Columns.Get(16).Width = 129.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(17).Label = "BSR Code given by Bank"
        Me.sprChallanDetails_Sheet1.Columns.Get(17).Width = 89.0!
        Me.sprChallanDetails_Sheet1.Columns.Get(18).Label = "Challan SrNo. given by Bank"
        Me.sprChallanDetails_Sheet1.Columns.Get(18).Width = 98.0!
        Me.sprChallanDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprChallanDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprChallanDetails_Sheet1.RowHeader.Columns.Get(0).Width = 39.0!
        Me.sprChallanDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprChallanDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprChallanDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprChallanDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprChallanDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cboAY
        '
        Me.cboAY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAY.FormattingEnabled = True
        Me.cboAY.Location = New System.Drawing.Point(81, 5)
        Me.cboAY.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAY.Name = "cboAY"
        Me.cboAY.Size = New System.Drawing.Size(133, 25)
        Me.cboAY.TabIndex = 0
        '
        'btnPrint
        '
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(451, 807)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(128, 32)
        Me.btnPrint.TabIndex = 3
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(583, 807)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(155, 32)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "&Save / Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'txtTotalAmt
        '
        Me.txtTotalAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAmt.Location = New System.Drawing.Point(951, 811)
        Me.txtTotalAmt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalAmt.Name = "txtTotalAmt"
        Me.txtTotalAmt.Size = New System.Drawing.Size(138, 24)
        Me.txtTotalAmt.TabIndex = 5
        Me.txtTotalAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 9)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 17)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "&A.Y."
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PicPanSearch)
        Me.Panel1.Controls.Add(Me.txtChnSearch)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtTotalAmt)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.cboAY)
        Me.Panel1.Controls.Add(Me.sprChallanDetails)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1755, 863)
        Me.Panel1.TabIndex = 0
        '
        'PicPanSearch
        '
        Me.PicPanSearch.BackgroundImage = My.Resources.Resources.Search
        Me.PicPanSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicPanSearch.Location = New System.Drawing.Point(1241, 5)
        Me.PicPanSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.PicPanSearch.Name = "PicPanSearch"
        Me.PicPanSearch.Size = New System.Drawing.Size(48, 26)
        Me.PicPanSearch.TabIndex = 41
        Me.PicPanSearch.TabStop = False
        '
        'txtChnSearch
        '
        Me.txtChnSearch.Location = New System.Drawing.Point(948, 5)
        Me.txtChnSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtChnSearch.Name = "txtChnSearch"
        Me.txtChnSearch.Size = New System.Drawing.Size(284, 22)
        Me.txtChnSearch.TabIndex = 40
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(481, 17)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(261, 20)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "View / Update Challan Details"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(824, 815)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 18)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Total Amount"
        '
        'frmReportChallanDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1755, 863)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmReportChallanDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT-View/Update Challan Details"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.sprChallanDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprChallanDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PicPanSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sprChallanDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprChallanDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cboAY As System.Windows.Forms.ComboBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtTotalAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PicPanSearch As System.Windows.Forms.PictureBox
    Friend WithEvents txtChnSearch As System.Windows.Forms.TextBox
End Class
