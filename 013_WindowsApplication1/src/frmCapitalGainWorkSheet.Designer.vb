<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCapitalGainWorkSheet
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
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType36 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType79 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType80 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType81 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapitalGainWorkSheet))
        Dim NumberCellType82 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType83 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim NumberCellType84 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType85 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType86 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType87 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType88 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType89 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.sprCGWorkSheet = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprCGWorkSheet_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.pnlCG = New System.Windows.Forms.Panel()
        Me.pnlCG1 = New System.Windows.Forms.Panel()
        Me.PicPreview = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnPreiew = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.sprCGWorkSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprCGWorkSheet_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCG.SuspendLayout()
        Me.pnlCG1.SuspendLayout()
        CType(Me.PicPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sprCGWorkSheet
        '
        Me.sprCGWorkSheet.About = "3.0.2004.2005"
        Me.sprCGWorkSheet.AccessibleDescription = "sprCGWorkSheet, Sheet1, Row 0, Column 0, "
        Me.sprCGWorkSheet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprCGWorkSheet.BackColor = System.Drawing.Color.Transparent
        Me.sprCGWorkSheet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprCGWorkSheet.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprCGWorkSheet.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprCGWorkSheet.EditModeReplace = True
        Me.sprCGWorkSheet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGWorkSheet.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprCGWorkSheet.Location = New System.Drawing.Point(4, 30)
        Me.sprCGWorkSheet.Margin = New System.Windows.Forms.Padding(4)
        Me.sprCGWorkSheet.Name = "sprCGWorkSheet"
        Me.sprCGWorkSheet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprCGWorkSheet.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCGWorkSheet_Sheet1})
        Me.sprCGWorkSheet.Size = New System.Drawing.Size(1343, 744)
        Me.sprCGWorkSheet.TabIndex = 1
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprCGWorkSheet.TextTipAppearance = TipAppearance1
        Me.sprCGWorkSheet.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.sprCGWorkSheet.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprCGWorkSheet.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(227, 28)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(226, 24)
        Me.ToolStripMenuItem2.Text = "Hide Selected Column"
        '
        'sprCGWorkSheet_Sheet1
        '
        Me.sprCGWorkSheet_Sheet1.Reset()
        Me.sprCGWorkSheet_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprCGWorkSheet_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCGWorkSheet_Sheet1.ColumnCount = 16
        Me.sprCGWorkSheet_Sheet1.RowCount = 10
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Asset"
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "ISIN CODE ( in case Share/Unit) "
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "No. of Shares/Units ( in case Share/Unit)"
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Sale-Price per Share/Unit ( in case Share/Unit)"
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Sale Price/Deemed Value"
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Sale Date"
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Fair Market Value"
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Acquisition Cost"
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Acquisition Date"
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "COA (in case of FMV)"
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Expenses on Transfer"
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 11).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Indexed Cost of Acquisition"
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 12).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "[Indexed] Cost of Improvement"
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 13).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Exemption Investment"
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 14).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "LTCG"
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 15).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "STCG"
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprCGWorkSheet_Sheet1.ColumnHeader.Rows.Get(0).Height = 66.0!
        TextCellType36.MaxLength = 500
        TextCellType36.Multiline = True
        TextCellType36.WordWrap = True
        Me.sprCGWorkSheet_Sheet1.Columns.Get(0).CellType = TextCellType36
        Me.sprCGWorkSheet_Sheet1.Columns.Get(0).Label = "Asset"
        Me.sprCGWorkSheet_Sheet1.Columns.Get(0).Width = 201.0!
        Me.sprCGWorkSheet_Sheet1.Columns.Get(1).Label = "ISIN CODE ( in case Share/Unit) "
        Me.sprCGWorkSheet_Sheet1.Columns.Get(1).Width = 118.0!
        Me.sprCGWorkSheet_Sheet1.Columns.Get(2).CellType = NumberCellType79
        Me.sprCGWorkSheet_Sheet1.Columns.Get(2).Label = "No. of Shares/Units ( in case Share/Unit)"
        Me.sprCGWorkSheet_Sheet1.Columns.Get(2).Width = 119.0!
        Me.sprCGWorkSheet_Sheet1.Columns.Get(3).CellType = NumberCellType80
        Me.sprCGWorkSheet_Sheet1.Columns.Get(3).Label = "Sale-Price per Share/Unit ( in case Share/Unit)"
        Me.sprCGWorkSheet_Sheet1.Columns.Get(3).Width = 148.0!
        NumberCellType81.DecimalPlaces = 4
        NumberCellType81.FixedPoint = False
        NumberCellType81.MaximumValue = 99999999999999.0R
        NumberCellType81.MinimumValue = -99999999999999.0R
        Me.sprCGWorkSheet_Sheet1.Columns.Get(4).CellType = NumberCellType81
        Me.sprCGWorkSheet_Sheet1.Columns.Get(4).Label = "Sale Price/Deemed Value"
        Me.sprCGWorkSheet_Sheet1.Columns.Get(4).Width = 149.0!
        DateTimeCellType1.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType1.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2015, 7, 28, 11, 59, 26, 0)
        DateTimeCellType1.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType1.TimeDefault = New Date(2015, 7, 28, 11, 59, 26, 0)
        DateTimeCellType1.UserDefinedFormat = "dd/MM/yyyy"
        Me.sprCGWorkSheet_Sheet1.Columns.Get(5).CellType = DateTimeCellType1
        Me.sprCGWorkSheet_Sheet1.Columns.Get(5).Label = "Sale Date"
        Me.sprCGWorkSheet_Sheet1.Columns.Get(5).Width = 76.0!
        NumberCellType82.DecimalPlaces = 4
        NumberCellType82.FixedPoint = False
        NumberCellType82.MaximumValue = 99999999999999.0R
        NumberCellType82.MinimumValue = -99999999999999.0R
        Me.sprCGWorkSheet_Sheet1.Columns.Get(6).CellType = NumberCellType82
        Me.sprCGWorkSheet_Sheet1.Columns.Get(6).Label = "Fair Market Value"
        Me.sprCGWorkSheet_Sheet1.Columns.Get(6).Width = 101.0!
        NumberCellType83.DecimalPlaces = 4
        NumberCellType83.FixedPoint = False
        NumberCellType83.MaximumValue = 99999999999999.0R
        NumberCellType83.MinimumValue = -99999999999999.0R
        Me.sprCGWorkSheet_Sheet1.Columns.Get(7).CellType = NumberCellType83
        Me.sprCGWorkSheet_Sheet1.Columns.Get(7).Label = "Acquisition Cost"
        Me.sprCGWorkSheet_Sheet1.Columns.Get(7).Width = 77.0!
        DateTimeCellType2.Calendar = CType(resources.GetObject("DateTimeCellType2.Calendar"), System.Globalization.Calendar)
        DateTimeCellType2.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2015, 7, 28, 11, 59, 26, 0)
        DateTimeCellType2.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType2.TimeDefault = New Date(2015, 7, 28, 11, 59, 26, 0)
        DateTimeCellType2.UserDefinedFormat = "dd/MM/yyyy"
        Me.sprCGWorkSheet_Sheet1.Columns.Get(8).CellType = DateTimeCellType2
        Me.sprCGWorkSheet_Sheet1.Columns.Get(8).Label = "Acquisition Date"
        Me.sprCGWorkSheet_Sheet1.Columns.Get(8).Width = 72.0!
        NumberCellType84.DecimalPlaces = 4
        NumberCellType84.FixedPoint = False
        NumberCellType84.MaximumValue = 99999999999999.0R
        NumberCellType84.MinimumValue = -99999999999999.0R
        Me.sprCGWorkSheet_Sheet1.Columns.Get(9).CellType = NumberCellType84
        Me.sprCGWorkSheet_Sheet1.Columns.Get(9).Label = "COA (in case of FMV)"
        Me.sprCGWorkSheet_Sheet1.Columns.Get(9).Width = 111.0!
        NumberCellType85.DecimalPlaces = 4
        NumberCellType85.FixedPoint = False
        NumberCellType85.MaximumValue = 99999999999999.0R
        NumberCellType85.MinimumValue = -99999999999999.0R
        Me.sprCGWorkSheet_Sheet1.Columns.Get(10).CellType = NumberCellType85
        Me.sprCGWorkSheet_Sheet1.Columns.Get(10).Label = "Expenses on Transfer"
        Me.sprCGWorkSheet_Sheet1.Columns.Get(10).Width = 81.0!
        Me.sprCGWorkSheet_Sheet1.Columns.Get(11).CellType = TextCellType37
        Me.sprCGWorkSheet_Sheet1.Columns.Get(11).Label = "Indexed Cost of Acquisition"
        Me.sprCGWorkSheet_Sheet1.Columns.Get(11).Width = 95.0!
        NumberCellType86.DecimalPlaces = 4
        NumberCellType86.FixedPoint = False
        NumberCellType86.MaximumValue = 99999999999999.0R
        NumberCellType86.MinimumValue = -99999999999999.0R
        Me.sprCGWorkSheet_Sheet1.Columns.Get(12).CellType = NumberCellType86
        Me.sprCGWorkSheet_Sheet1.Columns.Get(12).Label = "[Indexed] Cost of Improvement"
        Me.sprCGWorkSheet_Sheet1.Columns.Get(12).Width = 107.0!
        NumberCellType87.DecimalPlaces = 4
        NumberCellType87.FixedPoint = False
        NumberCellType87.MaximumValue = 99999999999999.0R
        NumberCellType87.MinimumValue = -99999999999999.0R
        Me.sprCGWorkSheet_Sheet1.Columns.Get(13).CellType = NumberCellType87
        Me.sprCGWorkSheet_Sheet1.Columns.Get(13).Label = "Exemption Investment"
        Me.sprCGWorkSheet_Sheet1.Columns.Get(13).Width = 80.0!
        NumberCellType88.DecimalPlaces = 4
        NumberCellType88.FixedPoint = False
        NumberCellType88.MaximumValue = 99999999999999.0R
        NumberCellType88.MinimumValue = -99999999999999.0R
        Me.sprCGWorkSheet_Sheet1.Columns.Get(14).CellType = NumberCellType88
        Me.sprCGWorkSheet_Sheet1.Columns.Get(14).Label = "LTCG"
        Me.sprCGWorkSheet_Sheet1.Columns.Get(14).Width = 85.0!
        NumberCellType89.DecimalPlaces = 4
        NumberCellType89.FixedPoint = False
        NumberCellType89.MaximumValue = 99999999999999.0R
        NumberCellType89.MinimumValue = -99999999999999.0R
        Me.sprCGWorkSheet_Sheet1.Columns.Get(15).CellType = NumberCellType89
        Me.sprCGWorkSheet_Sheet1.Columns.Get(15).Label = "STCG"
        Me.sprCGWorkSheet_Sheet1.Columns.Get(15).Width = 99.0!
        Me.sprCGWorkSheet_Sheet1.FrozenColumnCount = 1
        Me.sprCGWorkSheet_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprCGWorkSheet_Sheet1.PrintInfo.Footer = ""
        Me.sprCGWorkSheet_Sheet1.PrintInfo.Header = ""
        Me.sprCGWorkSheet_Sheet1.PrintInfo.JobName = ""
        Me.sprCGWorkSheet_Sheet1.PrintInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Portrait
        Me.sprCGWorkSheet_Sheet1.PrintInfo.Printer = ""
        Me.sprCGWorkSheet_Sheet1.PrintInfo.UseSmartPrint = True
        Me.sprCGWorkSheet_Sheet1.PrintInfo.ZoomFactor = 0.75!
        CType(Me.sprCGWorkSheet_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprCGWorkSheet_Sheet1.RowHeader.Columns.Get(0).Width = 34.0!
        Me.sprCGWorkSheet_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCGWorkSheet_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprCGWorkSheet_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCGWorkSheet_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprCGWorkSheet_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprCGWorkSheet_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprCGWorkSheet.SetViewportLeftColumn(0, 0, 1)
        Me.sprCGWorkSheet.SetActiveViewport(0, 0, -1)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(469, 5)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(216, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Capital Gain Work Sheet"
        '
        'btnOk
        '
        Me.btnOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnOk.Location = New System.Drawing.Point(588, 62)
        Me.btnOk.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(136, 31)
        Me.btnOk.TabIndex = 27
        Me.btnOk.Text = "&OK"
        Me.btnOk.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'pnlCG
        '
        Me.pnlCG.AutoScroll = True
        Me.pnlCG.BackColor = System.Drawing.Color.Transparent
        Me.pnlCG.Controls.Add(Me.Label1)
        Me.pnlCG.Controls.Add(Me.sprCGWorkSheet)
        Me.pnlCG.Controls.Add(Me.pnlCG1)
        Me.pnlCG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCG.Location = New System.Drawing.Point(0, 0)
        Me.pnlCG.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlCG.Name = "pnlCG"
        Me.pnlCG.Size = New System.Drawing.Size(1355, 878)
        Me.pnlCG.TabIndex = 28
        '
        'pnlCG1
        '
        Me.pnlCG1.Controls.Add(Me.PicPreview)
        Me.pnlCG1.Controls.Add(Me.Label3)
        Me.pnlCG1.Controls.Add(Me.btnPreiew)
        Me.pnlCG1.Controls.Add(Me.btnOk)
        Me.pnlCG1.Controls.Add(Me.Label2)
        Me.pnlCG1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlCG1.Location = New System.Drawing.Point(0, 782)
        Me.pnlCG1.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlCG1.Name = "pnlCG1"
        Me.pnlCG1.Size = New System.Drawing.Size(1355, 96)
        Me.pnlCG1.TabIndex = 30
        '
        'PicPreview
        '
        Me.PicPreview.BackgroundImage = CType(resources.GetObject("PicPreview.BackgroundImage"), System.Drawing.Image)
        Me.PicPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPreview.Image = My.Resources.Resources.WORD
        Me.PicPreview.Location = New System.Drawing.Point(909, 65)
        Me.PicPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.PicPreview.Name = "PicPreview"
        Me.PicPreview.Size = New System.Drawing.Size(34, 24)
        Me.PicPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicPreview.TabIndex = 287
        Me.PicPreview.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicPreview, "Export above sheet in word format.")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(16, 62)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(363, 20)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Note - Right click on sheet to hide column"
        '
        'btnPreiew
        '
        Me.btnPreiew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPreiew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreiew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnPreiew.Location = New System.Drawing.Point(732, 62)
        Me.btnPreiew.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPreiew.Name = "btnPreiew"
        Me.btnPreiew.Size = New System.Drawing.Size(136, 31)
        Me.btnPreiew.TabIndex = 29
        Me.btnPreiew.Text = "Pre&view"
        Me.btnPreiew.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPreiew.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 6)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1303, 39)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Note: The Capital Gain Worksheet gets generated as per the details given in Capit" & _
            "al Gain table. If edited, the worksheet should be printed immediately since the " & _
            "edited changes will not be saved"
        '
        'frmCapitalGainWorkSheet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1355, 878)
        Me.Controls.Add(Me.pnlCG)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmCapitalGainWorkSheet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Capital Gain Work Sheet"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.sprCGWorkSheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprCGWorkSheet_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCG.ResumeLayout(False)
        Me.pnlCG.PerformLayout()
        Me.pnlCG1.ResumeLayout(False)
        Me.pnlCG1.PerformLayout()
        CType(Me.PicPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sprCGWorkSheet As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCGWorkSheet_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents pnlCG As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnPreiew As System.Windows.Forms.Button
    Friend WithEvents pnlCG1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PicPreview As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
