<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDividendDtls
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
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color379", "DataAreaDefault")
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text443", "DataAreaDefault")
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text567")
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number650")
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color379", "DataAreaDefault")
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text443", "DataAreaDefault")
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text567")
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number650")
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDividendDtls))
        Me.grbDividend = New System.Windows.Forms.GroupBox()
        Me.sprOtherExemptDetails = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprOtherExemptDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprExemptDTAA = New FarPoint.Win.Spread.FpSpread()
        Me.sprExemptDTAA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSI = New FarPoint.Win.Spread.FpSpread()
        Me.sprSI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDividendDts = New FarPoint.Win.Spread.FpSpread()
        Me.sprDividendDts_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTot = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblPOI = New System.Windows.Forms.Label()
        Me.btnFill = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picTxt = New System.Windows.Forms.PictureBox()
        Me.picExcel = New System.Windows.Forms.PictureBox()
        Me.btnDivCopy = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PicPreview = New System.Windows.Forms.PictureBox()
        Me.chkPdf = New System.Windows.Forms.CheckBox()
        Me.grbDividend.SuspendLayout()
        CType(Me.sprOtherExemptDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprOtherExemptDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprExemptDTAA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprExemptDTAA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSI_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDividendDts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDividendDts_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTxt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grbDividend
        '
        Me.grbDividend.Controls.Add(Me.sprOtherExemptDetails)
        Me.grbDividend.Controls.Add(Me.sprExemptDTAA)
        Me.grbDividend.Controls.Add(Me.sprSI)
        Me.grbDividend.Controls.Add(Me.sprDividendDts)
        Me.grbDividend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbDividend.Location = New System.Drawing.Point(0, 0)
        Me.grbDividend.Margin = New System.Windows.Forms.Padding(4)
        Me.grbDividend.Name = "grbDividend"
        Me.grbDividend.Padding = New System.Windows.Forms.Padding(4)
        Me.grbDividend.Size = New System.Drawing.Size(1519, 299)
        Me.grbDividend.TabIndex = 424
        Me.grbDividend.TabStop = False
        '
        'sprOtherExemptDetails
        '
        Me.sprOtherExemptDetails.About = "3.0.2004.2005"
        Me.sprOtherExemptDetails.AccessibleDescription = "sprOtherExemptDetails, Sheet1, Row 0, Column 0, "
        Me.sprOtherExemptDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherExemptDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprOtherExemptDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprOtherExemptDetails.EditModeReplace = True
        Me.sprOtherExemptDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprOtherExemptDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprOtherExemptDetails.Location = New System.Drawing.Point(8, 27)
        Me.sprOtherExemptDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprOtherExemptDetails.Name = "sprOtherExemptDetails"
        Me.sprOtherExemptDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprOtherExemptDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOtherExemptDetails_Sheet1})
        Me.sprOtherExemptDetails.Size = New System.Drawing.Size(1435, 268)
        Me.sprOtherExemptDetails.TabIndex = 636
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprOtherExemptDetails.TextTipAppearance = TipAppearance1
        Me.sprOtherExemptDetails.Visible = False
        Me.sprOtherExemptDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.PreviewToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(162, 52)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem2.Text = "Delete Rows"
        '
        'PreviewToolStripMenuItem
        '
        Me.PreviewToolStripMenuItem.Name = "PreviewToolStripMenuItem"
        Me.PreviewToolStripMenuItem.Size = New System.Drawing.Size(161, 24)
        Me.PreviewToolStripMenuItem.Text = "Preview "
        '
        'sprOtherExemptDetails_Sheet1
        '
        Me.sprOtherExemptDetails_Sheet1.Reset()
        Me.sprOtherExemptDetails_Sheet1.SheetName = "Sheet1"
        Me.sprOtherExemptDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprOtherExemptDetails_Sheet1.ColumnCount = 6
        Me.sprOtherExemptDetails_Sheet1.RowCount = 5
        Me.sprOtherExemptDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Nature of Income"
        Me.sprOtherExemptDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Other if any"
        Me.sprOtherExemptDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount"
        Me.sprOtherExemptDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Acknowledgement No."
        Me.sprOtherExemptDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Form Filled"
        Me.sprOtherExemptDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Date of Form Filed"
        Me.sprOtherExemptDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 23.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.ItemData = New String() {"10(23FB)", "10(23FBA)", "10(23FC)", "10(23FCA)", "10(23FE)", "10(23FF)", "10(4D)", "10(20)", "10(23AA)", "10(23AAB)", "10(23BB)", "10(23BBA)", "10(23BBC)", "10(23BBE)", "10(23BBG)", "10(23BBH)", "10(23C)(i)", "10(23C)(ii)", "10(23C)(iii)", "10(23C)(iiia)", "10(23C)(iiiaa)", "10(23C)(iiiaaa)", "10(23C)(iiiaaaa)", "10(25)(i)", "10(25)(ii)", "10(25)(iii)", "10(25)(iv)", "10(25)(v)", "10(25A)", "10(26AAB)", "10(26B)", "10(26BB)", "10(26BBB)", "10(44)", "OTH", "Dividend"}
        ComboBoxCellType1.Items = New String() {"Exempt Us10(23FB)", "Exempt Us10(23FBA)", "Exempt Us10(23FC)", "Exempt Us10(23FCA)", "Exempt Us10(23FE)", "Exempt Us10(23FF)", "Exempt Us10(4D)", "Exempt Us 10(20)", "Exempt Us 10(23AA)", "Exempt Us 10(23AAB)", "Exempt Us 10(23BB)", "Exempt Us 10(23BBA)", "Exempt Us 10(23BBC)", "Exempt Us 10(23BBE)", "Exempt Us 10(23BBG)", "Exempt Us 10(23BBH)", "Exempt Us 10(23C)(i)", "Exempt Us 10(23C)(ii)", "Exempt Us 10(23C)(iii)", "Exempt Us 10(23C)(iiia)", "Exempt Us 10(23C)(iiiaa)", "Exempt Us 10(23C)(iiiaaa)", "Exempt Us 10(23C)(iiiaaaa)", "Exempt Us 10(25)(i)", "Exempt Us 10(25)(ii)", "Exempt Us 10(25)(iii)", "Exempt Us 10(25)(iv)", "Exempt Us 10(25)(v)", "Exempt Us 10(25A)", "Exempt Us 10(26AAB)", "Exempt Us 10(26B)", "Exempt Us 10(26BB)", "Exempt Us 10(26BBB)", "Exempt Us 10(44)", "Other Exempt Income", "Dividend"}
        Me.sprOtherExemptDetails_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprOtherExemptDetails_Sheet1.Columns.Get(0).Label = "Nature of Income"
        Me.sprOtherExemptDetails_Sheet1.Columns.Get(0).Width = 161.0!
        Me.sprOtherExemptDetails_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprOtherExemptDetails_Sheet1.Columns.Get(1).Label = "Other if any"
        Me.sprOtherExemptDetails_Sheet1.Columns.Get(1).Width = 173.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 999999999999.0R
        NumberCellType1.MinimumValue = -999999999999.0R
        Me.sprOtherExemptDetails_Sheet1.Columns.Get(2).CellType = NumberCellType1
        Me.sprOtherExemptDetails_Sheet1.Columns.Get(2).Label = "Amount"
        Me.sprOtherExemptDetails_Sheet1.Columns.Get(2).Width = 103.0!
        TextCellType2.MaxLength = 15
        Me.sprOtherExemptDetails_Sheet1.Columns.Get(3).CellType = TextCellType2
        Me.sprOtherExemptDetails_Sheet1.Columns.Get(3).Label = "Acknowledgement No."
        Me.sprOtherExemptDetails_Sheet1.Columns.Get(3).Width = 183.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.ItemData = New String() {"1", "2", "3"}
        ComboBoxCellType2.Items = New String() {"Form 10-II", "Form 10-IK", "Form 10-IG"}
        Me.sprOtherExemptDetails_Sheet1.Columns.Get(4).CellType = ComboBoxCellType2
        Me.sprOtherExemptDetails_Sheet1.Columns.Get(4).Label = "Form Filled"
        Me.sprOtherExemptDetails_Sheet1.Columns.Get(4).Width = 164.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "##/##/####"
        Me.sprOtherExemptDetails_Sheet1.Columns.Get(5).CellType = MaskCellType1
        Me.sprOtherExemptDetails_Sheet1.Columns.Get(5).Label = "Date of Form Filed"
        Me.sprOtherExemptDetails_Sheet1.Columns.Get(5).Width = 121.0!
        Me.sprOtherExemptDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprOtherExemptDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprExemptDTAA
        '
        Me.sprExemptDTAA.About = "3.0.2004.2005"
        Me.sprExemptDTAA.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.sprExemptDTAA.BackColor = System.Drawing.Color.Transparent
        Me.sprExemptDTAA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprExemptDTAA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprExemptDTAA.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprExemptDTAA.EditModeReplace = True
        Me.sprExemptDTAA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprExemptDTAA.Location = New System.Drawing.Point(8, 27)
        Me.sprExemptDTAA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprExemptDTAA.Name = "sprExemptDTAA"
        NamedStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle1.Parent = "DataAreaDefault"
        TextCellType3.MaxLength = 60
        NamedStyle2.CellType = TextCellType3
        NamedStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle2.Parent = "DataAreaDefault"
        TextCellType4.MaxLength = 1000
        NamedStyle3.CellType = TextCellType4
        NamedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType2.DecimalPlaces = 2
        NumberCellType2.DecimalSeparator = "."
        NumberCellType2.MaximumValue = 99999999999.99R
        NumberCellType2.MinimumValue = -9999999999.99R
        NumberCellType2.Separator = ","
        NamedStyle4.CellType = NumberCellType2
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprExemptDTAA.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4})
        Me.sprExemptDTAA.RetainSelectionBlock = False
        Me.sprExemptDTAA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprExemptDTAA.ScrollBarMaxAlign = False
        Me.sprExemptDTAA.ScrollBarShowMax = False
        Me.sprExemptDTAA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprExemptDTAA_Sheet1})
        Me.sprExemptDTAA.Size = New System.Drawing.Size(1435, 268)
        Me.sprExemptDTAA.TabIndex = 135
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprExemptDTAA.TextTipAppearance = TipAppearance2
        Me.sprExemptDTAA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprExemptDTAA.Visible = False
        Me.sprExemptDTAA.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprExemptDTAA_Sheet1
        '
        Me.sprExemptDTAA_Sheet1.Reset()
        Me.sprExemptDTAA_Sheet1.SheetName = "Sheet1"
        Me.sprExemptDTAA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprExemptDTAA_Sheet1.ColumnCount = 7
        Me.sprExemptDTAA_Sheet1.RowCount = 1
        Me.sprExemptDTAA_Sheet1.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprExemptDTAA_Sheet1.Cells.Get(0, 6).Note = "This column is applicable in case of Non-Residents only"
        Me.sprExemptDTAA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Amount of Income"
        Me.sprExemptDTAA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Natue of Income"
        Me.sprExemptDTAA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Country Name"
        Me.sprExemptDTAA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "County Code"
        Me.sprExemptDTAA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Article of DTAA"
        Me.sprExemptDTAA_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Head of Income"
        Me.sprExemptDTAA_Sheet1.ColumnHeader.Cells.Get(0, 6).ForeColor = System.Drawing.Color.Red
        Me.sprExemptDTAA_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Whether TRC obtained"
        Me.sprExemptDTAA_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprExemptDTAA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprExemptDTAA_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprExemptDTAA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprExemptDTAA_Sheet1.ColumnHeader.Rows.Get(0).Height = 45.0!
        Me.sprExemptDTAA_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 1000000000000.0R
        NumberCellType3.MinimumValue = -10000000000000.0R
        Me.sprExemptDTAA_Sheet1.Columns.Get(0).CellType = NumberCellType3
        Me.sprExemptDTAA_Sheet1.Columns.Get(0).Label = "Amount of Income"
        Me.sprExemptDTAA_Sheet1.Columns.Get(0).Width = 114.0!
        Me.sprExemptDTAA_Sheet1.Columns.Get(1).CellType = TextCellType5
        Me.sprExemptDTAA_Sheet1.Columns.Get(1).Label = "Natue of Income"
        Me.sprExemptDTAA_Sheet1.Columns.Get(1).Width = 183.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.ListWidth = 0
        ComboBoxCellType3.MaxDrop = 20
        Me.sprExemptDTAA_Sheet1.Columns.Get(2).CellType = ComboBoxCellType3
        Me.sprExemptDTAA_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprExemptDTAA_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprExemptDTAA_Sheet1.Columns.Get(2).Label = "Country Name"
        Me.sprExemptDTAA_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprExemptDTAA_Sheet1.Columns.Get(2).Width = 162.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.DecimalSeparator = "."
        NumberCellType4.FixedPoint = False
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.Separator = ","
        Me.sprExemptDTAA_Sheet1.Columns.Get(3).CellType = NumberCellType4
        Me.sprExemptDTAA_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprExemptDTAA_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprExemptDTAA_Sheet1.Columns.Get(3).Label = "County Code"
        Me.sprExemptDTAA_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprExemptDTAA_Sheet1.Columns.Get(3).Width = 118.0!
        Me.sprExemptDTAA_Sheet1.Columns.Get(4).Label = "Article of DTAA"
        Me.sprExemptDTAA_Sheet1.Columns.Get(4).Width = 82.0!
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.ItemData = New String() {"SA", "HP", "PG", "CG", "OS"}
        ComboBoxCellType4.Items = New String() {"Salary", "House Property", "Profits & Gains from Business & Profession", "Capital Gain", "Income from Other sources"}
        Me.sprExemptDTAA_Sheet1.Columns.Get(5).CellType = ComboBoxCellType4
        Me.sprExemptDTAA_Sheet1.Columns.Get(5).Label = "Head of Income"
        Me.sprExemptDTAA_Sheet1.Columns.Get(5).Width = 177.0!
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.Editable = True
        ComboBoxCellType5.Items = New String() {"Yes", "No"}
        Me.sprExemptDTAA_Sheet1.Columns.Get(6).CellType = ComboBoxCellType5
        Me.sprExemptDTAA_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprExemptDTAA_Sheet1.Columns.Get(6).Label = "Whether TRC obtained"
        Me.sprExemptDTAA_Sheet1.Columns.Get(6).Width = 112.0!
        Me.sprExemptDTAA_Sheet1.DefaultStyleName = "Text443"
        Me.sprExemptDTAA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprExemptDTAA_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprExemptDTAA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprExemptDTAA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprExemptDTAA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprExemptDTAA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprExemptDTAA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprSI
        '
        Me.sprSI.About = "3.0.2004.2005"
        Me.sprSI.AccessibleDescription = "sprSI, Sheet1, Row 0, Column 0, "
        Me.sprSI.BackColor = System.Drawing.Color.Transparent
        Me.sprSI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSI.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSI.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSI.EditModeReplace = True
        Me.sprSI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSI.Location = New System.Drawing.Point(8, 26)
        Me.sprSI.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSI.Name = "sprSI"
        NamedStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle5.Parent = "DataAreaDefault"
        TextCellType6.MaxLength = 60
        NamedStyle6.CellType = TextCellType6
        NamedStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle6.Parent = "DataAreaDefault"
        TextCellType7.MaxLength = 1000
        NamedStyle7.CellType = TextCellType7
        NamedStyle7.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle7.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType5.DecimalPlaces = 2
        NumberCellType5.DecimalSeparator = "."
        NumberCellType5.MaximumValue = 99999999999.99R
        NumberCellType5.MinimumValue = -9999999999.99R
        NumberCellType5.Separator = ","
        NamedStyle8.CellType = NumberCellType5
        NamedStyle8.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle8.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSI.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle5, NamedStyle6, NamedStyle7, NamedStyle8})
        Me.sprSI.RetainSelectionBlock = False
        Me.sprSI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSI.ScrollBarMaxAlign = False
        Me.sprSI.ScrollBarShowMax = False
        Me.sprSI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSI_Sheet1})
        Me.sprSI.Size = New System.Drawing.Size(1435, 268)
        Me.sprSI.TabIndex = 134
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSI.TextTipAppearance = TipAppearance3
        Me.sprSI.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSI.Visible = False
        Me.sprSI.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSI_Sheet1
        '
        Me.sprSI_Sheet1.Reset()
        Me.sprSI_Sheet1.SheetName = "Sheet1"
        Me.sprSI_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSI_Sheet1.ColumnCount = 11
        Me.sprSI_Sheet1.RowCount = 1
        Me.sprSI_Sheet1.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSI_Sheet1.Cells.Get(0, 6).Note = "This column is applicable in case of Non-Residents only"
        Me.sprSI_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Income"
        Me.sprSI_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Type of Income"
        Me.sprSI_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Country Name"
        Me.sprSI_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "County Code"
        Me.sprSI_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Article of DTAA"
        Me.sprSI_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Rate as per Treaty (a)"
        Me.sprSI_Sheet1.ColumnHeader.Cells.Get(0, 6).ForeColor = System.Drawing.Color.Red
        Me.sprSI_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Whether TRC obtained"
        Me.sprSI_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Sec of IT Act"
        Me.sprSI_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Rate as per IT Act (b)"
        Me.sprSI_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Applicable Rate (min of (a and b))"
        Me.sprSI_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "total Tax"
        Me.sprSI_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprSI_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSI_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSI_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSI_Sheet1.ColumnHeader.Rows.Get(0).Height = 45.0!
        Me.sprSI_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 1000000000000.0R
        NumberCellType6.MinimumValue = -10000000000000.0R
        Me.sprSI_Sheet1.Columns.Get(0).CellType = NumberCellType6
        Me.sprSI_Sheet1.Columns.Get(0).Label = "Income"
        Me.sprSI_Sheet1.Columns.Get(0).Width = 80.0!
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Items = New String() {"Dividend", "Interest", "Rent Income", "Income of the nature referred to in section 56(2)(x)", "Winnings from lotteries, crossword puzzles, races, games, gambling, betting etc (u/s 115BB)", "Any other income chargeable at special rate", "Pass through income"}
        ComboBoxCellType6.ListWidth = 0
        ComboBoxCellType6.MaxLength = 0
        Me.sprSI_Sheet1.Columns.Get(1).CellType = ComboBoxCellType6
        Me.sprSI_Sheet1.Columns.Get(1).Label = "Type of Income"
        Me.sprSI_Sheet1.Columns.Get(1).Width = 132.0!
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.ListWidth = 0
        ComboBoxCellType7.MaxDrop = 20
        Me.sprSI_Sheet1.Columns.Get(2).CellType = ComboBoxCellType7
        Me.sprSI_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSI_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSI_Sheet1.Columns.Get(2).Label = "Country Name"
        Me.sprSI_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSI_Sheet1.Columns.Get(2).Width = 101.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.DecimalSeparator = "."
        NumberCellType7.FixedPoint = False
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        NumberCellType7.Separator = ","
        Me.sprSI_Sheet1.Columns.Get(3).CellType = NumberCellType7
        Me.sprSI_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSI_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSI_Sheet1.Columns.Get(3).Label = "County Code"
        Me.sprSI_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSI_Sheet1.Columns.Get(3).Width = 67.0!
        Me.sprSI_Sheet1.Columns.Get(4).Label = "Article of DTAA"
        Me.sprSI_Sheet1.Columns.Get(4).Width = 82.0!
        NumberCellType8.DecimalPlaces = 2
        Me.sprSI_Sheet1.Columns.Get(5).CellType = NumberCellType8
        Me.sprSI_Sheet1.Columns.Get(5).Label = "Rate as per Treaty (a)"
        Me.sprSI_Sheet1.Columns.Get(5).Width = 95.0!
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.Editable = True
        ComboBoxCellType8.Items = New String() {"Yes", "No"}
        Me.sprSI_Sheet1.Columns.Get(6).CellType = ComboBoxCellType8
        Me.sprSI_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSI_Sheet1.Columns.Get(6).Label = "Whether TRC obtained"
        Me.sprSI_Sheet1.Columns.Get(6).Width = 112.0!
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType9.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType9.ItemData = New String() {"56i", "56", "562iii", "562x", "5A1ai", "5A1aii", "5A1aiia", "5A1aiiaa", "5A1aiiab", "5A1aiiac", "5A1aiii", "5A1bA", "5A1bB", "5AD1i", "5AC1ab", "5AD1iP", "5BBA", "5BB", "5BBC", "5BBG", "1", "5BBDA", "5BBF", "5Ea", "5ACA1a", "PTI_5BBDA", "PTI_5AD1i", "PTI_5AD1iP", "PTI_5BBF", "PTI_5BBG", "PTI_5Ea", "PTI_1", "PTI_5BBC", "PTI_5BB", "PTI_5ACA1a", "PTI_5BBE", "PTI_5A1ai", "PTI_5A1aii", "PTI_5A1aiia", "PTI_5A1aiiaa", "PTI_5A1aiiab", "PTI_5A1aiiac", "PTI_5A1aiii", "PTI_5A1bA", "PTI_5A1bB", "PTI_5AC1ab", "PTI_5BBA", "5A1ai"}
        ComboBoxCellType9.Items = New String() {"56(2)(i)- Dividends", "56(2)-Interest", "56(2)(iii)-Rental income from machinery, plants, buildings etc", "56(2)(x) - Income under section 56(2)(x)", "115A(1)(a)(i)- Dividends interest and income from units purchase in foreign currency", "115A(1)(a)(ii)- Interest received from govt/Indian Concerns received in Foreign Currency", "115A(1) (a)(iia) -Interest from Infrastructure Debt Fund", "115A(1) (a)(iiaa) -Interest as per Sec. 194LC", "115A(1) (a)(iiab) -Interest as per Sec. 194LD", "115A(1) (a)(iiac) -Interest as per Sec. 194LBA", "115A(1) (a)(iii) -Income received in respect of  units of UTI purchased in foreign currency", "115A(1)(b)(A) & 115A(1)(b)(B) -Income from royalty & technical services", "115A(1)(b)(B) Income from royalty And technical services", "115AD(1)(i) -Income received by an FII in respect of securities (other than units as per Sec 115AB)", "115AC(1)(a and b) - Income from bonds or GDR purchased in foreign currency - non-resident", "115AD(1)(i) -Income received by an FII in respect of bonds or government securities as per Sec 194LD", "115BBA - Tax on non-residents sportsmen or sports associations", "115BB (Winnings from lotteries, puzzles, races, games etc.)", "115BBC - Anonymous donations", "115BBG - Tax on income from transfer of carbon credits.", "111 - Tax on accumulated balance of recognised PF", "115BBDA - Dividend Income from domestic company exceeding 10Lakh", "115BBF - Tax on income from transfer of carbon credits.", "115E(a) -Investment income", "115ACA(1)(a) - Income from GDR purchased in foreign currency -resident", "PTI-115BBDA - Dividend Income from domestic company exceeding 10Lakh", "PTI - Income received by an FII in respect of securities (other than units referred to in section115AB)", "PTI - Income received by an FII in respect of bonds or government securities referred to in section 194LD", "PTI-Tax on income from patent", "PTI - Tax on income from transfer of carbon credits", "PTI - Investment income of a non-resident Indian", "PTI-Tax on accumulated balance of recognized provident fund", "PTI - Anonymous donations", "PTI-Winnings from lotteries, crossword puzzles etc", "PTI-Income from GDR purchased in foreign currency in case of a resident employee of an Indian company, engaged in knowledge based industry or service", "PTI - Tax on income under section 68, 69, 69A, 69B, 69C or 69D", "PTI - Dividends in the case of non-residents", "PTI - Interest received in the case of non-residents", "PTI - Interest received by non-resident from infrastructure debt fund", "PTI - Income received by non-resident as referred in section 194LC", "PTI - Income received by non-resident as referred in section 194LD", "PTI - Income received by non-resident as referred in section 194LBA", "PTI - Income from units purchased in foreign currency in the case of non-residents", "PTI - Income from royalty in case of non-resident in pursuance of an agreement made after 31-03-1976", "PTI - Income from fees for technical services in case of non-resident in pursuance of an agreement made after 31-03-1976", "PTI -Income from bonds or GDR purchased in foreign currency  in case of a non-resident", "PTI - Tax on non-resident sportsmen or sports associations or entertainer", "115A(1)(a)(i)-Dividend income from unit in Intl. Financial Services Centre"}
        ComboBoxCellType9.ListWidth = 0
        ComboBoxCellType9.MaxDrop = 25
        ComboBoxCellType9.MaxLength = 10000
        Me.sprSI_Sheet1.Columns.Get(7).CellType = ComboBoxCellType9
        Me.sprSI_Sheet1.Columns.Get(7).Label = "Sec of IT Act"
        Me.sprSI_Sheet1.Columns.Get(7).Width = 75.0!
        NumberCellType9.DecimalPlaces = 2
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999999.0R
        Me.sprSI_Sheet1.Columns.Get(8).CellType = NumberCellType9
        Me.sprSI_Sheet1.Columns.Get(8).Label = "Rate as per IT Act (b)"
        Me.sprSI_Sheet1.Columns.Get(8).Width = 103.0!
        NumberCellType10.DecimalPlaces = 2
        Me.sprSI_Sheet1.Columns.Get(9).CellType = NumberCellType10
        Me.sprSI_Sheet1.Columns.Get(9).Label = "Applicable Rate (min of (a and b))"
        Me.sprSI_Sheet1.Columns.Get(9).Locked = True
        Me.sprSI_Sheet1.Columns.Get(9).Width = 140.0!
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = 0.0R
        Me.sprSI_Sheet1.Columns.Get(10).CellType = NumberCellType11
        Me.sprSI_Sheet1.Columns.Get(10).Label = "total Tax"
        Me.sprSI_Sheet1.Columns.Get(10).Locked = True
        Me.sprSI_Sheet1.DefaultStyleName = "Text443"
        Me.sprSI_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSI_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSI_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSI_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSI_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSI_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSI_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprDividendDts
        '
        Me.sprDividendDts.About = "3.0.2004.2005"
        Me.sprDividendDts.AccessibleDescription = "sprDividendDts, Sheet1, Row 0, Column 0, "
        Me.sprDividendDts.BackColor = System.Drawing.Color.Transparent
        Me.sprDividendDts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDividendDts.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprDividendDts.EditModeReplace = True
        Me.sprDividendDts.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDividendDts.Location = New System.Drawing.Point(8, 26)
        Me.sprDividendDts.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDividendDts.Name = "sprDividendDts"
        Me.sprDividendDts.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDividendDts.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDividendDts_Sheet1})
        Me.sprDividendDts.Size = New System.Drawing.Size(1149, 269)
        Me.sprDividendDts.TabIndex = 133
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDividendDts.TextTipAppearance = TipAppearance4
        Me.sprDividendDts.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprDividendDts_Sheet1
        '
        Me.sprDividendDts_Sheet1.Reset()
        Me.sprDividendDts_Sheet1.SheetName = "Sheet1"
        Me.sprDividendDts_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDividendDts_Sheet1.ColumnCount = 3
        Me.sprDividendDts_Sheet1.RowCount = 2
        Me.sprDividendDts_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Dividend Receive from"
        Me.sprDividendDts_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Dividend Amount"
        Me.sprDividendDts_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date of Dividend Received"
        Me.sprDividendDts_Sheet1.ColumnHeader.Rows.Get(0).Height = 36.0!
        TextCellType8.WordWrap = True
        Me.sprDividendDts_Sheet1.Columns.Get(0).CellType = TextCellType8
        Me.sprDividendDts_Sheet1.Columns.Get(0).Label = "Dividend Receive from"
        Me.sprDividendDts_Sheet1.Columns.Get(0).Width = 261.0!
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = 0.0R
        NumberCellType12.ShowSeparator = True
        Me.sprDividendDts_Sheet1.Columns.Get(1).CellType = NumberCellType12
        Me.sprDividendDts_Sheet1.Columns.Get(1).Label = "Dividend Amount"
        Me.sprDividendDts_Sheet1.Columns.Get(1).Width = 159.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.sprDividendDts_Sheet1.Columns.Get(2).CellType = MaskCellType2
        Me.sprDividendDts_Sheet1.Columns.Get(2).Label = "Date of Dividend Received"
        Me.sprDividendDts_Sheet1.Columns.Get(2).Width = 176.0!
        Me.sprDividendDts_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprDividendDts_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtTot
        '
        Me.txtTot.Location = New System.Drawing.Point(423, 372)
        Me.txtTot.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTot.Name = "txtTot"
        Me.txtTot.ReadOnly = True
        Me.txtTot.Size = New System.Drawing.Size(180, 22)
        Me.txtTot.TabIndex = 423
        Me.txtTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(268, 369)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(132, 31)
        Me.btnSave.TabIndex = 422
        Me.btnSave.Text = "&Save / Close"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'lblPOI
        '
        Me.lblPOI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOI.Location = New System.Drawing.Point(16, 411)
        Me.lblPOI.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPOI.Name = "lblPOI"
        Me.lblPOI.Size = New System.Drawing.Size(936, 64)
        Me.lblPOI.TabIndex = 425
        Me.lblPOI.Text = "Note - As per Govt. notification, date june 3, 2011, exemption is granted on post" & _
    " office saving account interest up to Rs. 3,500 for single accounts and up to Rs" & _
    ". 7,000 for joint accounts. "
        Me.lblPOI.Visible = False
        '
        'btnFill
        '
        Me.btnFill.BackColor = System.Drawing.Color.Transparent
        Me.btnFill.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFill.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnFill.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFill.Location = New System.Drawing.Point(30, 367)
        Me.btnFill.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFill.Name = "btnFill"
        Me.btnFill.Size = New System.Drawing.Size(214, 31)
        Me.btnFill.TabIndex = 426
        Me.btnFill.Text = "&Fill From TDS Detail"
        Me.btnFill.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(996, 372)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 18)
        Me.Label1.TabIndex = 630
        Me.Label1.Text = "Import AIS"
        '
        'picTxt
        '
        Me.picTxt.Image = My.Resources.Resources.Notepad
        Me.picTxt.Location = New System.Drawing.Point(1047, 393)
        Me.picTxt.Margin = New System.Windows.Forms.Padding(4)
        Me.picTxt.Name = "picTxt"
        Me.picTxt.Size = New System.Drawing.Size(32, 23)
        Me.picTxt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTxt.TabIndex = 629
        Me.picTxt.TabStop = False
        '
        'picExcel
        '
        Me.picExcel.Image = My.Resources.Resources.Excel
        Me.picExcel.Location = New System.Drawing.Point(1006, 393)
        Me.picExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.picExcel.Name = "picExcel"
        Me.picExcel.Size = New System.Drawing.Size(32, 23)
        Me.picExcel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picExcel.TabIndex = 628
        Me.picExcel.TabStop = False
        '
        'btnDivCopy
        '
        Me.btnDivCopy.BackColor = System.Drawing.Color.Transparent
        Me.btnDivCopy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDivCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDivCopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnDivCopy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDivCopy.Location = New System.Drawing.Point(636, 372)
        Me.btnDivCopy.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDivCopy.Name = "btnDivCopy"
        Me.btnDivCopy.Size = New System.Drawing.Size(185, 31)
        Me.btnDivCopy.TabIndex = 631
        Me.btnDivCopy.Text = "&Copy Div.From PYs"
        Me.btnDivCopy.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(27, 316)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 18)
        Me.Label2.TabIndex = 632
        Me.Label2.Text = "DTAA"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(93, 316)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 18)
        Me.Label3.TabIndex = 633
        Me.Label3.Text = "Tax Treaties"
        '
        'Label4
        '
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(249, 308)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(842, 48)
        Me.Label4.TabIndex = 634
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'PicPreview
        '
        Me.PicPreview.BackgroundImage = My.Resources.Resources.Export
        Me.PicPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPreview.Image = My.Resources.Resources.Preview
        Me.PicPreview.Location = New System.Drawing.Point(844, 376)
        Me.PicPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.PicPreview.Name = "PicPreview"
        Me.PicPreview.Size = New System.Drawing.Size(34, 24)
        Me.PicPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPreview.TabIndex = 635
        Me.PicPreview.TabStop = False
        Me.PicPreview.Visible = False
        '
        'chkPdf
        '
        Me.chkPdf.AutoSize = True
        Me.chkPdf.Location = New System.Drawing.Point(888, 377)
        Me.chkPdf.Name = "chkPdf"
        Me.chkPdf.Size = New System.Drawing.Size(57, 21)
        Me.chkPdf.TabIndex = 636
        Me.chkPdf.Text = "PDF"
        Me.chkPdf.UseVisualStyleBackColor = True
        '
        'frmDividendDtls
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1551, 486)
        Me.Controls.Add(Me.chkPdf)
        Me.Controls.Add(Me.PicPreview)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnDivCopy)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picTxt)
        Me.Controls.Add(Me.picExcel)
        Me.Controls.Add(Me.btnFill)
        Me.Controls.Add(Me.lblPOI)
        Me.Controls.Add(Me.txtTot)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.grbDividend)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmDividendDtls"
        Me.grbDividend.ResumeLayout(False)
        CType(Me.sprOtherExemptDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprOtherExemptDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprExemptDTAA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprExemptDTAA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSI_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDividendDts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDividendDts_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTxt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grbDividend As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents sprDividendDts As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDividendDts_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTot As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblPOI As System.Windows.Forms.Label
    Friend WithEvents btnFill As System.Windows.Forms.Button
    Friend WithEvents sprSI As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSI_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents picTxt As System.Windows.Forms.PictureBox
    Friend WithEvents picExcel As System.Windows.Forms.PictureBox
    Friend WithEvents btnDivCopy As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents sprExemptDTAA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprExemptDTAA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents PicPreview As System.Windows.Forms.PictureBox
    Friend WithEvents sprOtherExemptDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOtherExemptDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents PreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkPdf As System.Windows.Forms.CheckBox
End Class
