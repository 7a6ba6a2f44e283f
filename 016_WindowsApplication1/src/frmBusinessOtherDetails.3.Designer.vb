Partial Class frmBusinessOtherDetails
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType10 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CheckBoxCellType4 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType5 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType6 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType10 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType11 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType12 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder1 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim LineBorder2 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, True)
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance9 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType13 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType12 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType14 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim PercentCellType1 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance11 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType15 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType13 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType16 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim PercentCellType2 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType()
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.sprAuditReport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAuditReport.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprAuditReport.EditModeReplace = True
        Me.sprAuditReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditReport.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprAuditReport.Location = New System.Drawing.Point(13, 549)
        Me.sprAuditReport.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAuditReport.Name = "sprAuditReport"
        Me.sprAuditReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAuditReport.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAuditReport_Sheet1})
        Me.sprAuditReport.Size = New System.Drawing.Size(1061, 116)
        Me.sprAuditReport.TabIndex = 377
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAuditReport.TextTipAppearance = TipAppearance2
        Me.sprAuditReport.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprAuditReport.VisualStyles = CType(2, FarPoint.Win.VisualStyles)
        '
        'sprAuditReport_Sheet1
        '
        Me.sprAuditReport_Sheet1.Reset()
        Me.sprAuditReport_Sheet1.SheetName = "Sheet1"
        Me.sprAuditReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAuditReport_Sheet1.ColumnCount = 4
        Me.sprAuditReport_Sheet1.RowCount = 2
        Me.sprAuditReport_Sheet1.Cells.Get(0, 0).Value = ""
        Me.sprAuditReport_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Audit Report Act"
        Me.sprAuditReport_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Audit Report Section"
        Me.sprAuditReport_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Audit Report Date"
        Me.sprAuditReport_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Have you got audited under the selected Act other than the Income-tax Act?"
        Me.sprAuditReport_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditReport_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditReport_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAuditReport_Sheet1.ColumnHeader.Rows.Get(0).Height = 32.0!
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.Editable = True
        ComboBoxCellType7.Items = New String() {"Banking Regulation Act, 1949", "Central Excise Act,1944", "Central Sales Tax Act, 1956", "Central Goods and Services Tax Act, 2017 ", "Charitable And Religious Trusts Act, 1920", "Companies Act, 2013", "Electricity Act, 2003", "Employees Provident Fund and Miscellaneous Provisions Act, 1952", "Foreign Exchange Management Act, 1999", "Government Superannuation Fund Act, 1956", "Indian Trusts Act, 1882", "Integrated Goods and Services Tax Act, 2017", "Limited Liability Partnership Act, 2008", "Payment of Gratuity Act, 1972", "SEBI Act, 1992", "Securities Contract (Regulation) Act, 1956", "State Goods and Services Tax Act, 2017", "Union Territories Goods and Services Tax Act, 2017", "Foreign Contribution Regulation Act, 2010", "Society Registration Act, 1860", "Others"}
        ComboBoxCellType7.ListWidth = 0
        ComboBoxCellType7.MaxDrop = 15
        Me.sprAuditReport_Sheet1.Columns.Get(0).CellType = ComboBoxCellType7
        Me.sprAuditReport_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditReport_Sheet1.Columns.Get(0).Label = "Audit Report Act"
        Me.sprAuditReport_Sheet1.Columns.Get(0).Width = 233.0!
        Me.sprAuditReport_Sheet1.Columns.Get(1).CellType = TextCellType10
        Me.sprAuditReport_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditReport_Sheet1.Columns.Get(1).Label = "Audit Report Section"
        Me.sprAuditReport_Sheet1.Columns.Get(1).Width = 133.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "##/##/####"
        Me.sprAuditReport_Sheet1.Columns.Get(2).CellType = MaskCellType1
        Me.sprAuditReport_Sheet1.Columns.Get(2).Label = "Audit Report Date"
        Me.sprAuditReport_Sheet1.Columns.Get(2).Width = 115.0!
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.Items = New String() {"Yes", "No"}
        Me.sprAuditReport_Sheet1.Columns.Get(3).CellType = ComboBoxCellType8
        Me.sprAuditReport_Sheet1.Columns.Get(3).Label = "Have you got audited under the selected Act other than the Income-tax Act?"
        Me.sprAuditReport_Sheet1.Columns.Get(3).Width = 237.0!
        Me.sprAuditReport_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprAuditReport_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprAuditReport_Sheet1.RowHeader.Columns.Get(0).Width = 34.0!
        Me.sprAuditReport_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditReport_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAuditReport_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditReport_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAuditReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label364
        '
        Me.Label364.AutoSize = True
        Me.Label364.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label364.Location = New System.Drawing.Point(9, 524)
        Me.Label364.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label364.Name = "Label364"
        Me.Label364.Size = New System.Drawing.Size(781, 18)
        Me.Label364.TabIndex = 376
        Me.Label364.Text = "Mention the Act, section and date of furnishing the audit report under any Act ot" &
    "her than Income-tax Act"
        '
        'sprAuditSec
        '
        Me.sprAuditSec.About = "3.0.2004.2005"
        Me.sprAuditSec.AccessibleDescription = "sprAuditSec, Sheet1, Row 0, Column 0, "
        Me.sprAuditSec.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditSec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAuditSec.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprAuditSec.EditModeReplace = True
        Me.sprAuditSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditSec.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprAuditSec.Location = New System.Drawing.Point(29, 407)
        Me.sprAuditSec.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAuditSec.Name = "sprAuditSec"
        Me.sprAuditSec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAuditSec.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAuditSec_Sheet1})
        Me.sprAuditSec.Size = New System.Drawing.Size(747, 107)
        Me.sprAuditSec.TabIndex = 176
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAuditSec.TextTipAppearance = TipAppearance3
        Me.sprAuditSec.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprAuditSec.VisualStyles = CType(2, FarPoint.Win.VisualStyles)
        '
        'sprAuditSec_Sheet1
        '
        Me.sprAuditSec_Sheet1.Reset()
        Me.sprAuditSec_Sheet1.SheetName = "Sheet1"
        Me.sprAuditSec_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAuditSec_Sheet1.ColumnCount = 3
        Me.sprAuditSec_Sheet1.RowCount = 2
        Me.sprAuditSec_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Section"
        Me.sprAuditSec_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Date"
        Me.sprAuditSec_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Whether furnished such other audit report?"
        Me.sprAuditSec_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditSec_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditSec_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType9.Items = New String() {"10(23C)(iv)", "10(23C)(v)", "10(23C)(vi)", "10(23C)(via)", "10A", "10AA", "12A(1)(b)", "44DA", "50B", "80-IA", "80-IB", "80-IC", "80-ID", "80JJAA", "80LA", "92E", "115JC", "115JB", "115VW"}
        Me.sprAuditSec_Sheet1.Columns.Get(0).CellType = ComboBoxCellType9
        Me.sprAuditSec_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditSec_Sheet1.Columns.Get(0).Label = "Section"
        Me.sprAuditSec_Sheet1.Columns.Get(0).Width = 110.0!
        MaskCellType7.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType7.Mask = "##/##/####"
        Me.sprAuditSec_Sheet1.Columns.Get(1).CellType = MaskCellType7
        Me.sprAuditSec_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditSec_Sheet1.Columns.Get(1).Label = "Date"
        Me.sprAuditSec_Sheet1.Columns.Get(1).Width = 110.0!
        ComboBoxCellType10.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType10.Items = New String() {"Yes", "No"}
        Me.sprAuditSec_Sheet1.Columns.Get(2).CellType = ComboBoxCellType10
        Me.sprAuditSec_Sheet1.Columns.Get(2).Label = "Whether furnished such other audit report?"
        Me.sprAuditSec_Sheet1.Columns.Get(2).Width = 263.0!
        Me.sprAuditSec_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprAuditSec_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprAuditSec_Sheet1.RowHeader.Columns.Get(0).Width = 34.0!
        Me.sprAuditSec_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditSec_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAuditSec_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditSec_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAuditSec_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label216
        '
        Me.Label216.AutoSize = True
        Me.Label216.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label216.Location = New System.Drawing.Point(20, 378)
        Me.Label216.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(688, 18)
        Me.Label216.TabIndex = 174
        Me.Label216.Text = "If liable to furnish other audit report, mention section and date of furnishing t" &
    "he audit report"
        '
        'sprAuditorDetails
        '
        Me.sprAuditorDetails.About = "3.0.2004.2005"
        Me.sprAuditorDetails.AccessibleDescription = "sprAuditorDetails, Sheet1, Row 0, Column 0, Are You Liable to Maintain Accounts a" &
    "s per section 44AA?"
        Me.sprAuditorDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditorDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAuditorDetails.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprAuditorDetails.EditModeReplace = True
        Me.sprAuditorDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditorDetails.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprAuditorDetails.Location = New System.Drawing.Point(19, 11)
        Me.sprAuditorDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAuditorDetails.Name = "sprAuditorDetails"
        Me.sprAuditorDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAuditorDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAuditorDetails_Sheet1})
        Me.sprAuditorDetails.Size = New System.Drawing.Size(1151, 333)
        Me.sprAuditorDetails.TabIndex = 2
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAuditorDetails.TextTipAppearance = TipAppearance5
        Me.sprAuditorDetails.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        '
        'sprAuditorDetails_Sheet1
        '
        Me.sprAuditorDetails_Sheet1.Reset()
        Me.sprAuditorDetails_Sheet1.SheetName = "Sheet1"
        Me.sprAuditorDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAuditorDetails_Sheet1.ColumnCount = 2
        Me.sprAuditorDetails_Sheet1.RowCount = 13
        Me.sprAuditorDetails_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprAuditorDetails_Sheet1.Cells.Get(0, 0).Value = "Are You Liable to Maintain Accounts as per section 44AA?"
        Me.sprAuditorDetails_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprAuditorDetails_Sheet1.Cells.Get(0, 1).CellType = CheckBoxCellType4
        Me.sprAuditorDetails_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAuditorDetails_Sheet1.Cells.Get(0, 1).Value = False
        Me.sprAuditorDetails_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAuditorDetails_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprAuditorDetails_Sheet1.Cells.Get(1, 0).Value = "Are You Liable for Audit Under section 44AB?"
        Me.sprAuditorDetails_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprAuditorDetails_Sheet1.Cells.Get(1, 1).CellType = CheckBoxCellType5
        Me.sprAuditorDetails_Sheet1.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAuditorDetails_Sheet1.Cells.Get(1, 1).Value = False
        Me.sprAuditorDetails_Sheet1.Cells.Get(1, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAuditorDetails_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprAuditorDetails_Sheet1.Cells.Get(2, 0).Value = "If Yes, whether the accounts have been audited by an accountant?"
        Me.sprAuditorDetails_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprAuditorDetails_Sheet1.Cells.Get(2, 1).CellType = CheckBoxCellType6
        Me.sprAuditorDetails_Sheet1.Cells.Get(2, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAuditorDetails_Sheet1.Cells.Get(2, 1).Value = False
        Me.sprAuditorDetails_Sheet1.Cells.Get(2, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAuditorDetails_Sheet1.Cells.Get(3, 0).ColumnSpan = 2
        Me.sprAuditorDetails_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprAuditorDetails_Sheet1.Cells.Get(3, 0).Value = "If Yes, Furnish Following Information -"
        Me.sprAuditorDetails_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.Transparent
        TextCellType13.MaxLength = 60000
        TextCellType13.Multiline = True
        TextCellType13.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Cells.Get(3, 1).CellType = TextCellType13
        Me.sprAuditorDetails_Sheet1.Cells.Get(3, 1).TabStop = False
        Me.sprAuditorDetails_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprAuditorDetails_Sheet1.Cells.Get(4, 0).Value = "       List of Auditor"
        ComboBoxCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprAuditorDetails_Sheet1.Cells.Get(4, 1).CellType = ComboBoxCellType11
        Me.sprAuditorDetails_Sheet1.Cells.Get(4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAuditorDetails_Sheet1.Cells.Get(4, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAuditorDetails_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprAuditorDetails_Sheet1.Cells.Get(5, 0).Value = "      (a) Name of the Auditor Signing the Tax Audit"
        TextCellType14.MaxLength = 500
        TextCellType14.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Cells.Get(5, 1).CellType = TextCellType14
        Me.sprAuditorDetails_Sheet1.Cells.Get(5, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAuditorDetails_Sheet1.Cells.Get(5, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAuditorDetails_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprAuditorDetails_Sheet1.Cells.Get(6, 0).Value = "      (b) Membership no. of the Auditor"
        TextCellType15.MaxLength = 500
        TextCellType15.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Cells.Get(6, 1).CellType = TextCellType15
        Me.sprAuditorDetails_Sheet1.Cells.Get(6, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAuditorDetails_Sheet1.Cells.Get(6, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAuditorDetails_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprAuditorDetails_Sheet1.Cells.Get(7, 0).Value = "      (c) Name of the Auditor (Proprietorship / Firm)"
        TextCellType16.MaxLength = 500
        TextCellType16.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Cells.Get(7, 1).CellType = TextCellType16
        Me.sprAuditorDetails_Sheet1.Cells.Get(7, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAuditorDetails_Sheet1.Cells.Get(7, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAuditorDetails_Sheet1.Cells.Get(8, 0).Locked = True
        Me.sprAuditorDetails_Sheet1.Cells.Get(8, 0).Value = "      (d) Permanent Account Number (PAN) of the auditor (proprietorship/ firm)"
        MaskCellType10.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType10.Mask = "UUUUU####U"
        Me.sprAuditorDetails_Sheet1.Cells.Get(8, 1).CellType = MaskCellType10
        Me.sprAuditorDetails_Sheet1.Cells.Get(8, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAuditorDetails_Sheet1.Cells.Get(8, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAuditorDetails_Sheet1.Cells.Get(9, 0).Locked = True
        Me.sprAuditorDetails_Sheet1.Cells.Get(9, 0).Value = "      (e) Date of Audit Report (dd/MM/yyyy)"
        MaskCellType11.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType11.Mask = "##/##/####"
        Me.sprAuditorDetails_Sheet1.Cells.Get(9, 1).CellType = MaskCellType11
        Me.sprAuditorDetails_Sheet1.Cells.Get(9, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAuditorDetails_Sheet1.Cells.Get(9, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAuditorDetails_Sheet1.Cells.Get(10, 0).Locked = True
        Me.sprAuditorDetails_Sheet1.Cells.Get(10, 0).Value = "      (f) Date of furnishing of the Audit Report  (dd/MM/yyyy)"
        MaskCellType12.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType12.Mask = "##/##/####"
        Me.sprAuditorDetails_Sheet1.Cells.Get(10, 1).CellType = MaskCellType12
        Me.sprAuditorDetails_Sheet1.Cells.Get(10, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAuditorDetails_Sheet1.Cells.Get(10, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAuditorDetails_Sheet1.Cells.Get(11, 0).Value = "      (g) Proprietorship/firm registration number"
        Me.sprAuditorDetails_Sheet1.Cells.Get(11, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        TextCellType17.MaxLength = 20
        Me.sprAuditorDetails_Sheet1.Cells.Get(11, 1).CellType = TextCellType17
        Me.sprAuditorDetails_Sheet1.Cells.Get(12, 0).Value = "      (h) Aadhaar No. of the Auditor"
        TextCellType18.MaxLength = 12
        Me.sprAuditorDetails_Sheet1.Cells.Get(12, 1).CellType = TextCellType18
        Me.sprAuditorDetails_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Border = LineBorder1
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Particulars of Auditors Information"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Border = LineBorder2
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Details"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditorDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 27.0!
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Visible = False
        Me.sprAuditorDetails_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        TextCellType19.MaxLength = 60000
        TextCellType19.Multiline = True
        TextCellType19.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(0).CellType = TextCellType19
        Me.sprAuditorDetails_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditorDetails_Sheet1.Columns.Get(0).Label = "Particulars of Auditors Information"
        Me.sprAuditorDetails_Sheet1.Columns.Get(0).Locked = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(0).TabStop = False
        Me.sprAuditorDetails_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAuditorDetails_Sheet1.Columns.Get(0).Width = 462.0!
        Me.sprAuditorDetails_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditorDetails_Sheet1.Columns.Get(1).Label = "Details"
        Me.sprAuditorDetails_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAuditorDetails_Sheet1.Columns.Get(1).Width = 361.0!
        Me.sprAuditorDetails_Sheet1.FrozenColumnCount = 1
        Me.sprAuditorDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAuditorDetails_Sheet1.RowHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAuditorDetails_Sheet1.RowHeader.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAuditorDetails_Sheet1.RowHeader.Cells.Get(3, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAuditorDetails_Sheet1.RowHeader.Cells.Get(5, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAuditorDetails_Sheet1.RowHeader.Cells.Get(6, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAuditorDetails_Sheet1.RowHeader.Cells.Get(7, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        CType(Me.sprAuditorDetails_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprAuditorDetails_Sheet1.RowHeader.Columns.Get(0).Width = 28.0!
        Me.sprAuditorDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditorDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAuditorDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditorDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAuditorDetails_Sheet1.StartingColumnNumber = 0
        Me.sprAuditorDetails_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprAuditorDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprAuditorDetails.SetViewportLeftColumn(0, 0, 1)
        Me.sprAuditorDetails.SetActiveViewport(0, 0, -1)
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.btnCopyHoldingDetails)
        Me.TabPage4.Controls.Add(Me.Label1)
        Me.TabPage4.Controls.Add(Me.lblSubsisiaryCpy)
        Me.TabPage4.Controls.Add(Me.cboCompanyNature)
        Me.TabPage4.Controls.Add(Me.lblHoldingCpy)
        Me.TabPage4.Controls.Add(Me.sprSubsidiary)
        Me.TabPage4.Controls.Add(Me.sprHolding)
        Me.TabPage4.Location = New System.Drawing.Point(4, 29)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1495, 816)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Holding Status"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'btnCopyHoldingDetails
        '
        Me.btnCopyHoldingDetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyHoldingDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyHoldingDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyHoldingDetails.Location = New System.Drawing.Point(692, 16)
        Me.btnCopyHoldingDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopyHoldingDetails.Name = "btnCopyHoldingDetails"
        Me.btnCopyHoldingDetails.Size = New System.Drawing.Size(209, 30)
        Me.btnCopyHoldingDetails.TabIndex = 8
        Me.btnCopyHoldingDetails.Text = "Copy from Previous Year"
        Me.btnCopyHoldingDetails.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 17)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(281, 18)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Nature of Company (Holding Status)"
        '
        'lblSubsisiaryCpy
        '
        Me.lblSubsisiaryCpy.AutoSize = True
        Me.lblSubsisiaryCpy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubsisiaryCpy.Location = New System.Drawing.Point(24, 293)
        Me.lblSubsisiaryCpy.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubsisiaryCpy.Name = "lblSubsisiaryCpy"
        Me.lblSubsisiaryCpy.Size = New System.Drawing.Size(520, 17)
        Me.lblSubsisiaryCpy.TabIndex = 8
        Me.lblSubsisiaryCpy.Text = "If holding company, mention the details of the subsidiary company(ies)"
        '
        'cboCompanyNature
        '
        Me.cboCompanyNature.FormattingEnabled = True
        Me.cboCompanyNature.Items.AddRange(New Object() {"Holding Company", "Subsidiary Company", "Both", "Other"})
        Me.cboCompanyNature.Location = New System.Drawing.Point(343, 16)
        Me.cboCompanyNature.Margin = New System.Windows.Forms.Padding(4)
        Me.cboCompanyNature.Name = "cboCompanyNature"
        Me.cboCompanyNature.Size = New System.Drawing.Size(340, 28)
        Me.cboCompanyNature.TabIndex = 11
        '
        'lblHoldingCpy
        '
        Me.lblHoldingCpy.AutoSize = True
        Me.lblHoldingCpy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoldingCpy.Location = New System.Drawing.Point(24, 53)
        Me.lblHoldingCpy.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHoldingCpy.Name = "lblHoldingCpy"
        Me.lblHoldingCpy.Size = New System.Drawing.Size(527, 17)
        Me.lblHoldingCpy.TabIndex = 10
        Me.lblHoldingCpy.Text = "If Subsidiary company, mention the details of the holding company(ies) "
        '
        'sprSubsidiary
        '
        Me.sprSubsidiary.About = "3.0.2004.2005"
        Me.sprSubsidiary.AccessibleDescription = "sprSubsidiary, Sheet1, Row 0, Column 0, "
        Me.sprSubsidiary.BackColor = System.Drawing.Color.Transparent
        Me.sprSubsidiary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSubsidiary.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprSubsidiary.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSubsidiary.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprSubsidiary.Location = New System.Drawing.Point(28, 316)
        Me.sprSubsidiary.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSubsidiary.Name = "sprSubsidiary"
        Me.sprSubsidiary.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSubsidiary.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSubsidiary_Sheet1})
        Me.sprSubsidiary.Size = New System.Drawing.Size(1310, 178)
        Me.sprSubsidiary.TabIndex = 9
        TipAppearance9.BackColor = System.Drawing.SystemColors.Info
        TipAppearance9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance9.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSubsidiary.TextTipAppearance = TipAppearance9
        Me.sprSubsidiary.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        '
        'sprSubsidiary_Sheet1
        '
        Me.sprSubsidiary_Sheet1.Reset()
        Me.sprSubsidiary_Sheet1.SheetName = "Sheet1"
        Me.sprSubsidiary_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSubsidiary_Sheet1.ColumnCount = 9
        Me.sprSubsidiary_Sheet1.RowCount = 5
        Me.sprSubsidiary_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprSubsidiary_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name"
        Me.sprSubsidiary_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprSubsidiary_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.sprSubsidiary_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprSubsidiary_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Address"
        Me.sprSubsidiary_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprSubsidiary_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "City/Town/District"
        Me.sprSubsidiary_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprSubsidiary_Sheet1.ColumnHeader.Cells.Get(0, 4).ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprSubsidiary_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "State"
        Me.sprSubsidiary_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprSubsidiary_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PIN"
        Me.sprSubsidiary_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Percentage of Shares held"
        Me.sprSubsidiary_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Country Name"
        Me.sprSubsidiary_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Zip Code (If Not India)"
        Me.sprSubsidiary_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSubsidiary_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSubsidiary_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        TextCellType20.MaxLength = 500
        TextCellType20.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(0).CellType = TextCellType20
        Me.sprSubsidiary_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSubsidiary_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSubsidiary_Sheet1.Columns.Get(0).Label = "Name"
        Me.sprSubsidiary_Sheet1.Columns.Get(0).Width = 230.0!
        MaskCellType13.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType13.Mask = "UUUUU####U"
        Me.sprSubsidiary_Sheet1.Columns.Get(1).CellType = MaskCellType13
        Me.sprSubsidiary_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprSubsidiary_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSubsidiary_Sheet1.Columns.Get(1).Label = "PAN"
        Me.sprSubsidiary_Sheet1.Columns.Get(1).Width = 95.0!
        TextCellType21.MaxLength = 500
        TextCellType21.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(2).CellType = TextCellType21
        Me.sprSubsidiary_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprSubsidiary_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSubsidiary_Sheet1.Columns.Get(2).Label = "Address"
        Me.sprSubsidiary_Sheet1.Columns.Get(2).Locked = False
        Me.sprSubsidiary_Sheet1.Columns.Get(2).Width = 155.0!
        TextCellType22.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(3).CellType = TextCellType22
        Me.sprSubsidiary_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprSubsidiary_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSubsidiary_Sheet1.Columns.Get(3).Label = "City/Town/District"
        Me.sprSubsidiary_Sheet1.Columns.Get(3).Width = 130.0!
        ComboBoxCellType12.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprSubsidiary_Sheet1.Columns.Get(4).CellType = ComboBoxCellType12
        Me.sprSubsidiary_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprSubsidiary_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSubsidiary_Sheet1.Columns.Get(4).Label = "State"
        Me.sprSubsidiary_Sheet1.Columns.Get(4).Width = 138.0!
        MaskCellType14.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType14.Mask = "######"
        Me.sprSubsidiary_Sheet1.Columns.Get(5).CellType = MaskCellType14
        Me.sprSubsidiary_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprSubsidiary_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSubsidiary_Sheet1.Columns.Get(5).Label = "PIN"
        Me.sprSubsidiary_Sheet1.Columns.Get(5).Width = 71.0!
        PercentCellType1.DecimalPlaces = 2
        PercentCellType1.MaximumValue = 1.0R
        PercentCellType1.MinimumValue = 0R
        Me.sprSubsidiary_Sheet1.Columns.Get(6).CellType = PercentCellType1
        Me.sprSubsidiary_Sheet1.Columns.Get(6).Label = "Percentage of Shares held"
        Me.sprSubsidiary_Sheet1.Columns.Get(6).Width = 92.0!
        Me.sprSubsidiary_Sheet1.Columns.Get(7).Label = "Country Name"
        Me.sprSubsidiary_Sheet1.Columns.Get(7).Width = 89.0!
        TextCellType23.MaxLength = 8
        Me.sprSubsidiary_Sheet1.Columns.Get(8).CellType = TextCellType23
        Me.sprSubsidiary_Sheet1.Columns.Get(8).Label = "Zip Code (If Not India)"
        Me.sprSubsidiary_Sheet1.Columns.Get(8).Width = 78.0!
        Me.sprSubsidiary_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprSubsidiary_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprSubsidiary_Sheet1.RowHeader.Columns.Get(0).Width = 31.0!
        Me.sprSubsidiary_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSubsidiary_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        CType(Me.sprSubsidiary_Sheet1.Rows.Default, FarPoint.Win.Spread.Row).Height = 21.0!
        Me.sprSubsidiary_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSubsidiary_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSubsidiary_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSubsidiary_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprHolding
        '
        Me.sprHolding.About = "3.0.2004.2005"
        Me.sprHolding.AccessibleDescription = "sprHolding, Sheet1, Row 0, Column 0, "
        Me.sprHolding.BackColor = System.Drawing.Color.Transparent
        Me.sprHolding.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprHolding.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprHolding.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprHolding.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprHolding.Location = New System.Drawing.Point(28, 85)
        Me.sprHolding.Margin = New System.Windows.Forms.Padding(4)
        Me.sprHolding.Name = "sprHolding"
        Me.sprHolding.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprHolding.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHolding_Sheet1})
        Me.sprHolding.Size = New System.Drawing.Size(1310, 187)
        Me.sprHolding.TabIndex = 7
        TipAppearance11.BackColor = System.Drawing.SystemColors.Info
        TipAppearance11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance11.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprHolding.TextTipAppearance = TipAppearance11
        Me.sprHolding.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        '
        'sprHolding_Sheet1
        '
        Me.sprHolding_Sheet1.Reset()
        Me.sprHolding_Sheet1.SheetName = "Sheet1"
        Me.sprHolding_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprHolding_Sheet1.ColumnCount = 9
        Me.sprHolding_Sheet1.RowCount = 3
        Me.sprHolding_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprHolding_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name"
        Me.sprHolding_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprHolding_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.sprHolding_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprHolding_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Address"
        Me.sprHolding_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprHolding_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "City/Town/District"
        Me.sprHolding_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprHolding_Sheet1.ColumnHeader.Cells.Get(0, 4).ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprHolding_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "State"
        Me.sprHolding_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprHolding_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PIN"
        Me.sprHolding_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Precentage of Shares held"
        Me.sprHolding_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Country Name"
        Me.sprHolding_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Zip Code (If not India)"
        Me.sprHolding_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprHolding_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprHolding_Sheet1.ColumnHeader.Rows.Get(0).Height = 29.0!
        TextCellType24.MaxLength = 500
        TextCellType24.WordWrap = True
        Me.sprHolding_Sheet1.Columns.Get(0).CellType = TextCellType24
        Me.sprHolding_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprHolding_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHolding_Sheet1.Columns.Get(0).Label = "Name"
        Me.sprHolding_Sheet1.Columns.Get(0).Width = 230.0!
        MaskCellType15.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType15.Mask = "UUUUU####U"
        Me.sprHolding_Sheet1.Columns.Get(1).CellType = MaskCellType15
        Me.sprHolding_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprHolding_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHolding_Sheet1.Columns.Get(1).Label = "PAN"
        Me.sprHolding_Sheet1.Columns.Get(1).Width = 95.0!
        TextCellType25.MaxLength = 500
        TextCellType25.WordWrap = True
        Me.sprHolding_Sheet1.Columns.Get(2).CellType = TextCellType25
        Me.sprHolding_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprHolding_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHolding_Sheet1.Columns.Get(2).Label = "Address"
        Me.sprHolding_Sheet1.Columns.Get(2).Locked = False
        Me.sprHolding_Sheet1.Columns.Get(2).Width = 155.0!
        TextCellType26.WordWrap = True
        Me.sprHolding_Sheet1.Columns.Get(3).CellType = TextCellType26
        Me.sprHolding_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprHolding_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHolding_Sheet1.Columns.Get(3).Label = "City/Town/District"
        Me.sprHolding_Sheet1.Columns.Get(3).Width = 130.0!
        ComboBoxCellType13.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprHolding_Sheet1.Columns.Get(4).CellType = ComboBoxCellType13
        Me.sprHolding_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprHolding_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHolding_Sheet1.Columns.Get(4).Label = "State"
        Me.sprHolding_Sheet1.Columns.Get(4).Width = 138.0!
        MaskCellType16.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType16.Mask = "######"
        Me.sprHolding_Sheet1.Columns.Get(5).CellType = MaskCellType16
        Me.sprHolding_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprHolding_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHolding_Sheet1.Columns.Get(5).Label = "PIN"
        Me.sprHolding_Sheet1.Columns.Get(5).Width = 74.0!
        PercentCellType2.DecimalPlaces = 2
        PercentCellType2.MaximumValue = 1.0R
        PercentCellType2.MinimumValue = 0R
        Me.sprHolding_Sheet1.Columns.Get(6).CellType = PercentCellType2
        Me.sprHolding_Sheet1.Columns.Get(6).Label = "Precentage of Shares held"
        Me.sprHolding_Sheet1.Columns.Get(6).Width = 93.0!
        Me.sprHolding_Sheet1.Columns.Get(7).Label = "Country Name"
        Me.sprHolding_Sheet1.Columns.Get(7).Width = 97.0!
        TextCellType27.MaxLength = 8
        Me.sprHolding_Sheet1.Columns.Get(8).CellType = TextCellType27
        Me.sprHolding_Sheet1.Columns.Get(8).Label = "Zip Code (If not India)"
        Me.sprHolding_Sheet1.Columns.Get(8).Width = 78.0!
        Me.sprHolding_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprHolding_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprHolding_Sheet1.RowHeader.Columns.Get(0).Width = 31.0!
        Me.sprHolding_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprHolding_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprHolding_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprHolding_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprHolding_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHolding_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.pnlBusinessOrganisation)
        Me.TabPage5.Location = New System.Drawing.Point(4, 29)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1495, 816)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Amalgating/Demerged"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'pnlBusinessOrganisation
        '
        Me.pnlBusinessOrganisation.AutoScroll = True
        Me.pnlBusinessOrganisation.Controls.Add(Me.btnCopyHolding)
        Me.pnlBusinessOrganisation.Controls.Add(Me.lblResultingCpy)
        Me.pnlBusinessOrganisation.Controls.Add(Me.lblDemergedCpy)
        Me.pnlBusinessOrganisation.Controls.Add(Me.lblAmalgamatingDetails)
        Me.pnlBusinessOrganisation.Controls.Add(Me.lblAmalgamatedCpy)
        Me.pnlBusinessOrganisation.Controls.Add(Me.sprResultingCpy)
        Me.pnlBusinessOrganisation.Controls.Add(Me.sprDemergedCpy)
        Me.pnlBusinessOrganisation.Controls.Add(Me.sprAmalgamatingDetails)
        Me.pnlBusinessOrganisation.Controls.Add(Me.sprAmalgamatedCpy)
        Me.pnlBusinessOrganisation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBusinessOrganisation.Location = New System.Drawing.Point(0, 0)
        Me.pnlBusinessOrganisation.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlBusinessOrganisation.Name = "pnlBusinessOrganisation"
        Me.pnlBusinessOrganisation.Size = New System.Drawing.Size(1495, 816)
        Me.pnlBusinessOrganisation.TabIndex = 3
        '
        'btnCopyHolding
        '
        Me.btnCopyHolding.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyHolding.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyHolding.Location = New System.Drawing.Point(795, 10)
        Me.btnCopyHolding.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopyHolding.Name = "btnCopyHolding"
        Me.btnCopyHolding.Size = New System.Drawing.Size(253, 33)
        Me.btnCopyHolding.TabIndex = 15
        Me.btnCopyHolding.Text = "Co&py From Previous Year"
        Me.btnCopyHolding.UseVisualStyleBackColor = True
        '
        'lblResultingCpy
        '
        Me.lblResultingCpy.AutoSize = True
        Me.lblResultingCpy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
