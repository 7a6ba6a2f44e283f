Partial Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssesseeIndex))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType10 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.ToolTip1.SetToolTip(Me.PicAuditor, "Open Auditor Detail")
        Me.picReturnFileDetails.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.Fill
        Me.picReturnFileDetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picReturnFileDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picReturnFileDetails.Location = New System.Drawing.Point(10, 247)
        Me.picReturnFileDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.picReturnFileDetails.Name = "picReturnFileDetails"
        Me.picReturnFileDetails.Size = New System.Drawing.Size(31, 23)
        Me.picReturnFileDetails.TabIndex = 54
        Me.picReturnFileDetails.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picReturnFileDetails, "Fill above sheet ( Return and Audit Report details)  from DIT")
        '
        'sprReturnDetails
        '
        Me.sprReturnDetails.About = "3.0.2004.2005"
        Me.sprReturnDetails.AccessibleDescription = "sprReturnDetails, Sheet1, Row 0, Column 0, "
        Me.sprReturnDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprReturnDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprReturnDetails.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.Always
        Me.sprReturnDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprReturnDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprReturnDetails.EditModeReplace = True
        Me.sprReturnDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprReturnDetails.Location = New System.Drawing.Point(4, 36)
        Me.sprReturnDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprReturnDetails.Name = "sprReturnDetails"
        Me.sprReturnDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprReturnDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprReturnDetails_Sheet1})
        Me.sprReturnDetails.Size = New System.Drawing.Size(760, 204)
        Me.sprReturnDetails.TabIndex = 44
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprReturnDetails.TextTipAppearance = TipAppearance1
        Me.sprReturnDetails.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprReturnDetails.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.WhatsAppSelectedRowToolStripMenuItem, Me.mnuReturnStatusSelectedAssessee, Me.mnuAuditReportStatus})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(403, 124)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(402, 24)
        Me.ToolStripMenuItem1.Text = "Add Row"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(402, 24)
        Me.ToolStripMenuItem2.Text = "Delete Row"
        '
        'WhatsAppSelectedRowToolStripMenuItem
        '
        Me.WhatsAppSelectedRowToolStripMenuItem.Name = "WhatsAppSelectedRowToolStripMenuItem"
        Me.WhatsAppSelectedRowToolStripMenuItem.Size = New System.Drawing.Size(402, 24)
        Me.WhatsAppSelectedRowToolStripMenuItem.Text = "WhatsApp Selected Row"
        '
        'mnuReturnStatusSelectedAssessee
        '
        Me.mnuReturnStatusSelectedAssessee.Name = "mnuReturnStatusSelectedAssessee"
        Me.mnuReturnStatusSelectedAssessee.Size = New System.Drawing.Size(402, 24)
        Me.mnuReturnStatusSelectedAssessee.Text = "Update Return Status"
        '
        'mnuAuditReportStatus
        '
        Me.mnuAuditReportStatus.Name = "mnuAuditReportStatus"
        Me.mnuAuditReportStatus.Size = New System.Drawing.Size(402, 24)
        Me.mnuAuditReportStatus.Text = "Import AuditReport Status Report Excel from DIT"
        Me.mnuAuditReportStatus.Visible = False
        '
        'sprReturnDetails_Sheet1
        '
        Me.sprReturnDetails_Sheet1.Reset()
        Me.sprReturnDetails_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprReturnDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprReturnDetails_Sheet1.ColumnCount = 13
        Me.sprReturnDetails_Sheet1.RowCount = 8
        Me.sprReturnDetails_Sheet1.Cells.Get(0, 2).Value = ""
        Me.sprReturnDetails_Sheet1.Cells.Get(0, 3).Value = ""
        Me.sprReturnDetails_Sheet1.Cells.Get(4, 6).Value = ""
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "A.Y."
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Filed On"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "ITR"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Type"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Ack.No"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Status"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Return Filed u/s"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Receipt No"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Receipt/Last Process Date"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Other Status"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Audited"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "LockAssessee"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Last Process Date"
        Me.sprReturnDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReturnDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprReturnDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 37.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprReturnDetails_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprReturnDetails_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprReturnDetails_Sheet1.Columns.Get(0).Label = "A.Y."
        Me.sprReturnDetails_Sheet1.Columns.Get(0).Width = 67.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "##/##/####"
        Me.sprReturnDetails_Sheet1.Columns.Get(1).CellType = MaskCellType1
        Me.sprReturnDetails_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprReturnDetails_Sheet1.Columns.Get(1).Label = "Filed On"
        Me.sprReturnDetails_Sheet1.Columns.Get(1).Width = 92.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Editable = True
        ComboBoxCellType2.Items = New String() {"ITR- 1", "ITR- 2", "ITR- 2A", "ITR- 3", "ITR- 4", "ITR- 4s", "ITR- 5", "ITR- 6", "ITR- 7"}
        ComboBoxCellType2.ListWidth = 0
        Me.sprReturnDetails_Sheet1.Columns.Get(2).CellType = ComboBoxCellType2
        Me.sprReturnDetails_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprReturnDetails_Sheet1.Columns.Get(2).Label = "ITR"
        Me.sprReturnDetails_Sheet1.Columns.Get(2).Width = 47.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Editable = True
        ComboBoxCellType3.Items = New String() {"Original", "Revised", "Rectification", "Defective", "Updated Return"}
        ComboBoxCellType3.ListWidth = 0
        Me.sprReturnDetails_Sheet1.Columns.Get(3).CellType = ComboBoxCellType3
        Me.sprReturnDetails_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprReturnDetails_Sheet1.Columns.Get(3).Label = "Type"
        Me.sprReturnDetails_Sheet1.Columns.Get(3).Width = 70.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(4).CellType = TextCellType7
        Me.sprReturnDetails_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprReturnDetails_Sheet1.Columns.Get(4).Label = "Ack.No"
        Me.sprReturnDetails_Sheet1.Columns.Get(4).Width = 106.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(5).CellType = TextCellType8
        Me.sprReturnDetails_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprReturnDetails_Sheet1.Columns.Get(5).Label = "Status"
        Me.sprReturnDetails_Sheet1.Columns.Get(5).Width = 222.0!
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.Editable = True
        ComboBoxCellType5.Items = New String() {"11-On or Before due date-139(1)", "12-After due date-139(4)", "13-In Response to Notice-u/s 142(1)", "14-In Response to Notice-u/s 148", "15-In Response to Notice-u/s 153A", "16-Response to Notice-u/s 153C r/w153A", "17-Revised Return-139(5)", "18-Response to Notice-u/s 139(9)", "19-Modified Return-92CD", "20-u/s 119(2)(b)", "21-139(8A)", "41-170A-After order by the tribunal or court"}
        Me.sprReturnDetails_Sheet1.Columns.Get(6).CellType = ComboBoxCellType5
        Me.sprReturnDetails_Sheet1.Columns.Get(6).Label = "Return Filed u/s"
        Me.sprReturnDetails_Sheet1.Columns.Get(6).Width = 133.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(7).CellType = TextCellType9
        Me.sprReturnDetails_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprReturnDetails_Sheet1.Columns.Get(7).Label = "Receipt No"
        Me.sprReturnDetails_Sheet1.Columns.Get(7).Visible = False
        Me.sprReturnDetails_Sheet1.Columns.Get(7).Width = 105.0!
        DateTimeCellType1.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType1.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2014, 5, 13, 10, 45, 16, 0)
        DateTimeCellType1.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType1.TimeDefault = New Date(2014, 5, 13, 10, 45, 16, 0)
        DateTimeCellType1.UserDefinedFormat = "dd/MM/yyyy"
        Me.sprReturnDetails_Sheet1.Columns.Get(8).CellType = DateTimeCellType1
        Me.sprReturnDetails_Sheet1.Columns.Get(8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprReturnDetails_Sheet1.Columns.Get(8).Label = "Receipt/Last Process Date"
        Me.sprReturnDetails_Sheet1.Columns.Get(8).Width = 116.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(9).CellType = TextCellType10
        Me.sprReturnDetails_Sheet1.Columns.Get(9).Label = "Other Status"
        Me.sprReturnDetails_Sheet1.Columns.Get(9).Width = 109.0!
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Items = New String() {"Yes", "No"}
        Me.sprReturnDetails_Sheet1.Columns.Get(10).CellType = ComboBoxCellType6
        Me.sprReturnDetails_Sheet1.Columns.Get(10).Label = "Audited"
        Me.sprReturnDetails_Sheet1.Columns.Get(10).Width = 72.0!
        Me.sprReturnDetails_Sheet1.Columns.Get(11).CellType = TextCellType11
        Me.sprReturnDetails_Sheet1.Columns.Get(11).Label = "LockAssessee"
        Me.sprReturnDetails_Sheet1.Columns.Get(11).Visible = False
        DateTimeCellType2.Calendar = CType(resources.GetObject("DateTimeCellType2.Calendar"), System.Globalization.Calendar)
        DateTimeCellType2.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2024, 12, 30, 18, 29, 4, 0)
        DateTimeCellType2.TimeDefault = New Date(2024, 12, 30, 18, 29, 4, 0)
        Me.sprReturnDetails_Sheet1.Columns.Get(12).CellType = DateTimeCellType2
        Me.sprReturnDetails_Sheet1.Columns.Get(12).Label = "Last Process Date"
        Me.sprReturnDetails_Sheet1.Columns.Get(12).Visible = False
        Me.sprReturnDetails_Sheet1.Columns.Get(12).Width = 105.0!
        Me.sprReturnDetails_Sheet1.DataAutoCellTypes = False
        Me.sprReturnDetails_Sheet1.DataAutoHeadings = False
        Me.sprReturnDetails_Sheet1.DataAutoSizeColumns = False
        Me.sprReturnDetails_Sheet1.FrozenColumnCount = 1
        Me.sprReturnDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprReturnDetails_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprReturnDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReturnDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprReturnDetails_Sheet1.RowHeader.Visible = False
        Me.sprReturnDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprReturnDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprReturnDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprReturnDetails.SetViewportLeftColumn(0, 0, 1)
        Me.sprReturnDetails.SetActiveViewport(0, 0, -1)
        '
        'grbTax
        '
        Me.grbTax.BackColor = System.Drawing.Color.Transparent
        Me.grbTax.Controls.Add(Me.sprTax)
        Me.grbTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbTax.Location = New System.Drawing.Point(394, 664)
        Me.grbTax.Margin = New System.Windows.Forms.Padding(4)
        Me.grbTax.Name = "grbTax"
        Me.grbTax.Padding = New System.Windows.Forms.Padding(4)
        Me.grbTax.Size = New System.Drawing.Size(80, 25)
        Me.grbTax.TabIndex = 52
        Me.grbTax.TabStop = False
        Me.grbTax.Visible = False
        '
        'sprTax
        '
        Me.sprTax.About = "3.0.2004.2005"
        Me.sprTax.AccessibleDescription = "sprTax, Sheet1, Row 0, Column 0, Tax on Total Income"
        Me.sprTax.BackColor = System.Drawing.Color.Transparent
        Me.sprTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTax.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprTax.EditModeReplace = True
        Me.sprTax.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTax.Location = New System.Drawing.Point(4, 20)
        Me.sprTax.Margin = New System.Windows.Forms.Padding(4)
        Me.sprTax.Name = "sprTax"
        Me.sprTax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTax.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTax_Sheet1})
        Me.sprTax.Size = New System.Drawing.Size(651, 200)
        Me.sprTax.TabIndex = 44
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTax.TextTipAppearance = TipAppearance2
        Me.sprTax.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprTax_Sheet1
        '
        Me.sprTax_Sheet1.Reset()
        Me.sprTax_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprTax_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTax_Sheet1.ColumnCount = 4
        Me.sprTax_Sheet1.RowCount = 7
        Me.sprTax_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(0, 0).Value = "Tax on Total Income"
        Me.sprTax_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(0, 2).Value = "Less :TDS/TCS"
        Me.sprTax_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(1, 0).Value = "Tax on LTCG"
        Me.sprTax_Sheet1.Cells.Get(1, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(1, 2).Value = "Tax after TDS/TCS"
        Me.sprTax_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(2, 0).Value = "Tax on Returned Income"
        Me.sprTax_Sheet1.Cells.Get(2, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(2, 2).Value = "Less:Advance Tax"
        Me.sprTax_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(3, 0).Value = "Tax after Rebate"
        Me.sprTax_Sheet1.Cells.Get(3, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(3, 2).Value = "Net Tax Payable"
        Me.sprTax_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(4, 0).Value = "Surcharge"
        Me.sprTax_Sheet1.Cells.Get(4, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(4, 2).Value = "Add:Interest"
        Me.sprTax_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(5, 0).Value = "Education Cess"
        Me.sprTax_Sheet1.Cells.Get(5, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(5, 2).Value = "SA Payable"
        Me.sprTax_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(6, 0).Value = "Total Tax"
        Me.sprTax_Sheet1.Cells.Get(6, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Cells.Get(6, 2).Value = "Tax/Refund(-)"
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Income Head"
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 2).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Income Head"
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 3).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount"
        Me.sprTax_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTax_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTax_Sheet1.ColumnHeader.Visible = False
        Me.sprTax_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprTax_Sheet1.Columns.Get(0).Label = "Income Head"
        Me.sprTax_Sheet1.Columns.Get(0).Locked = False
        Me.sprTax_Sheet1.Columns.Get(0).Width = 153.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        Me.sprTax_Sheet1.Columns.Get(1).CellType = NumberCellType2
        Me.sprTax_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprTax_Sheet1.Columns.Get(1).Locked = True
        Me.sprTax_Sheet1.Columns.Get(1).Width = 96.0!
        Me.sprTax_Sheet1.Columns.Get(2).Label = "Income Head"
        Me.sprTax_Sheet1.Columns.Get(2).Width = 120.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        Me.sprTax_Sheet1.Columns.Get(3).CellType = NumberCellType3
        Me.sprTax_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTax_Sheet1.Columns.Get(3).Label = "Amount"
        Me.sprTax_Sheet1.Columns.Get(3).Locked = True
        Me.sprTax_Sheet1.Columns.Get(3).Width = 104.0!
        Me.sprTax_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprTax_Sheet1.RowHeader.Visible = False
        Me.sprTax_Sheet1.Rows.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.Rows.Get(1).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.Rows.Get(2).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.Rows.Get(3).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.Rows.Get(4).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.Rows.Get(5).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.Rows.Get(6).BackColor = System.Drawing.Color.Transparent
        Me.sprTax_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbBank
        '
        Me.grbBank.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbBank.Controls.Add(Me.lblPreValBank)
        Me.grbBank.Controls.Add(Me.lblBankName)
        Me.grbBank.Controls.Add(Me.lblBSR)
        Me.grbBank.Controls.Add(Me.btnBankSave)
        Me.grbBank.Controls.Add(Me.sprSchBA)
        Me.grbBank.Controls.Add(Me.Label66)
        Me.grbBank.Controls.Add(Me.lblIFSC)
        Me.grbBank.Controls.Add(Me.sprBank)
        Me.grbBank.Location = New System.Drawing.Point(157, 672)
        Me.grbBank.Margin = New System.Windows.Forms.Padding(4)
        Me.grbBank.Name = "grbBank"
        Me.grbBank.Padding = New System.Windows.Forms.Padding(4)
        Me.grbBank.Size = New System.Drawing.Size(146, 28)
        Me.grbBank.TabIndex = 314
        Me.grbBank.TabStop = False
        Me.grbBank.Text = "Bank Details:-   (Select "" Y"" on which a/c want to Refund)"
        '
        'lblPreValBank
        '
        Me.lblPreValBank.AutoSize = True
        Me.lblPreValBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPreValBank.ForeColor = System.Drawing.Color.Blue
        Me.lblPreValBank.Location = New System.Drawing.Point(425, 338)
        Me.lblPreValBank.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPreValBank.Name = "lblPreValBank"
        Me.lblPreValBank.Size = New System.Drawing.Size(191, 18)
        Me.lblPreValBank.TabIndex = 315
        Me.lblPreValBank.Text = "Prevalidate Bank Details"
        Me.ToolTip1.SetToolTip(Me.lblPreValBank, "Click here to  Login Department website and Prevalidate Bank A/c. ")
        '
        'lblBankName
        '
        Me.lblBankName.AutoSize = True
        Me.lblBankName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblBankName.ForeColor = System.Drawing.Color.Blue
        Me.lblBankName.Location = New System.Drawing.Point(15, 338)
        Me.lblBankName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBankName.Name = "lblBankName"
        Me.lblBankName.Size = New System.Drawing.Size(109, 18)
        Me.lblBankName.TabIndex = 314
        Me.lblBankName.Text = "Validate IFSC"
        Me.ToolTip1.SetToolTip(Me.lblBankName, "Select IFSC from above sheet after that click here.")
        '
        'lblBSR
        '
        Me.lblBSR.AutoSize = True
        Me.lblBSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblBSR.ForeColor = System.Drawing.Color.Blue
        Me.lblBSR.Location = New System.Drawing.Point(476, 172)
        Me.lblBSR.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBSR.Name = "lblBSR"
        Me.lblBSR.Size = New System.Drawing.Size(145, 18)
        Me.lblBSR.TabIndex = 313
        Me.lblBSR.Text = "Search BSR Code"
        Me.ToolTip1.SetToolTip(Me.lblBSR, "Search online BSR Code")
        '
        'btnBankSave
        '
        Me.btnBankSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBankSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBankSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBankSave.Location = New System.Drawing.Point(291, 332)
        Me.btnBankSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBankSave.Name = "btnBankSave"
        Me.btnBankSave.Size = New System.Drawing.Size(112, 31)
        Me.btnBankSave.TabIndex = 312
        Me.btnBankSave.Text = "Save"
        Me.btnBankSave.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnBankSave, "Save Bank Details")
        Me.btnBankSave.UseVisualStyleBackColor = True
        '
        'sprSchBA
        '
        Me.sprSchBA.About = "3.0.2004.2005"
        Me.sprSchBA.AccessibleDescription = "sprSchBA, Sheet1, Row 0, Column 0, "
        Me.sprSchBA.BackColor = System.Drawing.Color.Transparent
        Me.sprSchBA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchBA.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.Always
        Me.sprSchBA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSchBA.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSchBA.EditModeReplace = True
        Me.sprSchBA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchBA.Location = New System.Drawing.Point(9, 219)
        Me.sprSchBA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchBA.Name = "sprSchBA"
        Me.sprSchBA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchBA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBA_Sheet1})
        Me.sprSchBA.Size = New System.Drawing.Size(750, 110)
        Me.sprSchBA.TabIndex = 118
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchBA.TextTipAppearance = TipAppearance3
        Me.sprSchBA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchBA.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprSchBA_Sheet1
        '
        Me.sprSchBA_Sheet1.Reset()
        Me.sprSchBA_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSchBA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchBA_Sheet1.ColumnCount = 7
        Me.sprSchBA_Sheet1.RowCount = 4
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Bank Name"
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Account No."
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "A/c Type"
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "IFSC Code"
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Cash deposited during 09.11.2016 to 30.12.2016 (if aggregate cash deposits during t" &
    "he period ≥ Rs.2 lakh)"
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "IBAN/SWIFT Code"
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Country Name"
        Me.sprSchBA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchBA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchBA_Sheet1.ColumnHeader.Rows.Get(0).Height = 44.0!
        TextCellType12.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType12.MaxLength = 12
        Me.sprSchBA_Sheet1.Columns.Get(0).CellType = TextCellType12
        Me.sprSchBA_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSchBA_Sheet1.Columns.Get(0).Label = "Bank Name"
        Me.sprSchBA_Sheet1.Columns.Get(0).Width = 173.0!
        Me.sprSchBA_Sheet1.Columns.Get(1).CellType = TextCellType13
        Me.sprSchBA_Sheet1.Columns.Get(1).Label = "Account No."
        Me.sprSchBA_Sheet1.Columns.Get(1).Width = 142.0!
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.Items = New String() {"Savings", "Current", "Cash Credit"}
        Me.sprSchBA_Sheet1.Columns.Get(2).CellType = ComboBoxCellType7
        Me.sprSchBA_Sheet1.Columns.Get(2).Label = "A/c Type"
        Me.sprSchBA_Sheet1.Columns.Get(2).Width = 89.0!
        TextCellType14.MaxLength = 11
        Me.sprSchBA_Sheet1.Columns.Get(3).CellType = TextCellType14
        Me.sprSchBA_Sheet1.Columns.Get(3).Label = "IFSC Code"
        Me.sprSchBA_Sheet1.Columns.Get(3).Width = 120.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        Me.sprSchBA_Sheet1.Columns.Get(4).CellType = NumberCellType4
        Me.sprSchBA_Sheet1.Columns.Get(4).Label = "Cash deposited during 09.11.2016 to 30.12.2016 (if aggregate cash deposits during t" &
    "he period ≥ Rs.2 lakh)"
        Me.sprSchBA_Sheet1.Columns.Get(4).Width = 246.0!
        TextCellType15.MaxLength = 50
        Me.sprSchBA_Sheet1.Columns.Get(5).CellType = TextCellType15
        Me.sprSchBA_Sheet1.Columns.Get(5).Label = "IBAN/SWIFT Code"
        Me.sprSchBA_Sheet1.Columns.Get(5).Width = 103.0!
        Me.sprSchBA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSchBA_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSchBA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchBA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchBA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchBA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSchBA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Maroon
        Me.Label66.Location = New System.Drawing.Point(8, 177)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(387, 34)
        Me.Label66.TabIndex = 117
        Me.Label66.Text = "2. Details of Bank Accounts held in India at any time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "during the previous year " &
    "(Other than above sheet)"
        '
        'lblIFSC
        '
        Me.lblIFSC.AutoSize = True
        Me.lblIFSC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblIFSC.ForeColor = System.Drawing.Color.Blue
        Me.lblIFSC.Location = New System.Drawing.Point(476, 197)
        Me.lblIFSC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIFSC.Name = "lblIFSC"
        Me.lblIFSC.Size = New System.Drawing.Size(148, 18)
        Me.lblIFSC.TabIndex = 2
        Me.lblIFSC.Text = "Search IFSC Code"
        Me.ToolTip1.SetToolTip(Me.lblIFSC, "Search online IFSC Code")
        '
        'sprBank
        '
        Me.sprBank.About = "3.0.2004.2005"
        Me.sprBank.AccessibleDescription = "sprBank, Sheet1, Row 0, Column 0, "
        Me.sprBank.BackColor = System.Drawing.Color.Transparent
        Me.sprBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprBank.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.Always
        Me.sprBank.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprBank.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprBank.EditModeReplace = True
        Me.sprBank.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprBank.Location = New System.Drawing.Point(9, 26)
        Me.sprBank.Margin = New System.Windows.Forms.Padding(4)
        Me.sprBank.Name = "sprBank"
        Me.sprBank.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBank.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBank_Sheet1})
        Me.sprBank.Size = New System.Drawing.Size(750, 141)
        Me.sprBank.TabIndex = 1
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBank.TextTipAppearance = TipAppearance4
        Me.sprBank.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBank.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprBank_Sheet1
        '
        Me.sprBank_Sheet1.Reset()
        Me.sprBank_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprBank_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBank_Sheet1.ColumnCount = 12
        Me.sprBank_Sheet1.RowCount = 1
        Me.sprBank_Sheet1.Cells.Get(0, 0).Value = ""
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Bank Name"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Branch"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "City"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Account No"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "A/c Type"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Refund"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "BSR Code"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "MICR Code"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "IFSC Code"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Cash deposited during 09.11.2016 to 30.12.2016 (if aggregate cash deposits during t" &
    "he period ≥ Rs.2 lakh)"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "IBAN/SWIFT Code"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Country Name"
        Me.sprBank_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBank_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprBank_Sheet1.ColumnHeader.Rows.Get(0).Height = 61.0!
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.Editable = True
        Me.sprBank_Sheet1.Columns.Get(0).CellType = ComboBoxCellType8
        Me.sprBank_Sheet1.Columns.Get(0).Label = "Bank Name"
        Me.sprBank_Sheet1.Columns.Get(0).Width = 179.0!
        TextCellType16.MaxLength = 600
        TextCellType16.Multiline = True
        TextCellType16.WordWrap = True
        Me.sprBank_Sheet1.Columns.Get(1).CellType = TextCellType16
        Me.sprBank_Sheet1.Columns.Get(1).Label = "Branch"
        Me.sprBank_Sheet1.Columns.Get(1).Width = 156.0!
        TextCellType17.MaxLength = 600
        TextCellType17.Multiline = True
        TextCellType17.WordWrap = True
        Me.sprBank_Sheet1.Columns.Get(2).CellType = TextCellType17
        Me.sprBank_Sheet1.Columns.Get(2).Label = "City"
        Me.sprBank_Sheet1.Columns.Get(2).Width = 104.0!
        TextCellType18.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AlphaNumeric
        TextCellType18.MaxLength = 50
        Me.sprBank_Sheet1.Columns.Get(3).CellType = TextCellType18
        Me.sprBank_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBank_Sheet1.Columns.Get(3).Label = "Account No"
        Me.sprBank_Sheet1.Columns.Get(3).Width = 152.0!
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType9.Items = New String() {"Savings", "Current", "Cash Credit"}
        Me.sprBank_Sheet1.Columns.Get(4).CellType = ComboBoxCellType9
        Me.sprBank_Sheet1.Columns.Get(4).Label = "A/c Type"
        Me.sprBank_Sheet1.Columns.Get(4).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprBank_Sheet1.Columns.Get(4).Width = 78.0!
        ComboBoxCellType10.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType10.Items = New String() {"Y", "N"}
        Me.sprBank_Sheet1.Columns.Get(5).CellType = ComboBoxCellType10
        Me.sprBank_Sheet1.Columns.Get(5).Label = "Refund"
        Me.sprBank_Sheet1.Columns.Get(5).Width = 50.0!
        TextCellType19.MaxLength = 7
        Me.sprBank_Sheet1.Columns.Get(6).CellType = TextCellType19
        Me.sprBank_Sheet1.Columns.Get(6).Label = "BSR Code"
        Me.sprBank_Sheet1.Columns.Get(6).Width = 71.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 999999999.0R
        NumberCellType5.MinimumValue = 0.0R
        Me.sprBank_Sheet1.Columns.Get(7).CellType = NumberCellType5
        Me.sprBank_Sheet1.Columns.Get(7).Label = "MICR Code"
        Me.sprBank_Sheet1.Columns.Get(7).Width = 81.0!
        TextCellType20.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType20.MaxLength = 11
        Me.sprBank_Sheet1.Columns.Get(8).CellType = TextCellType20
        Me.sprBank_Sheet1.Columns.Get(8).Label = "IFSC Code"
        Me.sprBank_Sheet1.Columns.Get(8).Tag = "11 digit IFS Code (First 4 Char then Zero then 6 Char or Nureric) eg. ABCD0123456"
        Me.sprBank_Sheet1.Columns.Get(8).Width = 86.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        Me.sprBank_Sheet1.Columns.Get(9).CellType = NumberCellType6
        Me.sprBank_Sheet1.Columns.Get(9).Label = "Cash deposited during 09.11.2016 to 30.12.2016 (if aggregate cash deposits during t" &
    "he period ≥ Rs.2 lakh)"
        Me.sprBank_Sheet1.Columns.Get(9).Width = 192.0!
        Me.sprBank_Sheet1.Columns.Get(10).Label = "IBAN/SWIFT Code"
        Me.sprBank_Sheet1.Columns.Get(10).Width = 111.0!
        Me.sprBank_Sheet1.Columns.Get(11).Label = "Country Name"
        Me.sprBank_Sheet1.Columns.Get(11).Width = 82.0!
        Me.sprBank_Sheet1.FrozenColumnCount = 1
        Me.sprBank_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprBank_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprBank_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBank_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprBank_Sheet1.Rows.Get(0).Height = 25.0!
        Me.sprBank_Sheet1.SelectionBackColor = System.Drawing.Color.Blue
        Me.sprBank_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBank_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprBank_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprBank.SetViewportLeftColumn(0, 0, 1)
        Me.sprBank.SetActiveViewport(0, 0, -1)
        '
        'grbAuditReport
        '
        Me.grbAuditReport.BackColor = System.Drawing.Color.Transparent
        Me.grbAuditReport.Controls.Add(Me.sprAuditReport)
        Me.grbAuditReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbAuditReport.Location = New System.Drawing.Point(525, 664)
        Me.grbAuditReport.Margin = New System.Windows.Forms.Padding(4)
        Me.grbAuditReport.Name = "grbAuditReport"
        Me.grbAuditReport.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAuditReport.Size = New System.Drawing.Size(57, 36)
        Me.grbAuditReport.TabIndex = 51
        Me.grbAuditReport.TabStop = False
        Me.grbAuditReport.Visible = False
        '
        'sprAuditReport
        '
        Me.sprAuditReport.About = "3.0.2004.2005"
        Me.sprAuditReport.AccessibleDescription = "sprAuditReport, Sheet1, Row 0, Column 0, "
        Me.sprAuditReport.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditReport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAuditReport.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.Always
        Me.sprAuditReport.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprAuditReport.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAuditReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprAuditReport.EditModeReplace = True
        Me.sprAuditReport.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAuditReport.Location = New System.Drawing.Point(4, 20)
        Me.sprAuditReport.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAuditReport.Name = "sprAuditReport"
        Me.sprAuditReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAuditReport.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAuditReport_Sheet1})
        Me.sprAuditReport.Size = New System.Drawing.Size(49, 12)
        Me.sprAuditReport.TabIndex = 1
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAuditReport.TextTipAppearance = TipAppearance5
        Me.sprAuditReport.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAuditReport.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprAuditReport_Sheet1
        '
        Me.sprAuditReport_Sheet1.Reset()
        Me.sprAuditReport_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAuditReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAuditReport_Sheet1.ColumnCount = 7
        Me.sprAuditReport_Sheet1.RowCount = 7
        Me.sprAuditReport_Sheet1.Cells.Get(0, 3).Value = ""
        Me.sprAuditReport_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "A.Y."
        Me.sprAuditReport_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Filed By"
        Me.sprAuditReport_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Filed On"
        Me.sprAuditReport_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Form"
        Me.sprAuditReport_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Ack No"
        Me.sprAuditReport_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Status"
        Me.sprAuditReport_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Type"
        Me.sprAuditReport_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditReport_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAuditReport_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditReport_Sheet1.Columns.Get(0).Label = "A.Y."
        Me.sprAuditReport_Sheet1.Columns.Get(0).Width = 64.0!
        Me.sprAuditReport_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditReport_Sheet1.Columns.Get(1).Label = "Filed By"
        Me.sprAuditReport_Sheet1.Columns.Get(1).Width = 84.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.sprAuditReport_Sheet1.Columns.Get(2).CellType = MaskCellType2
        Me.sprAuditReport_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditReport_Sheet1.Columns.Get(2).Label = "Filed On"
        Me.sprAuditReport_Sheet1.Columns.Get(2).Width = 67.0!
        ComboBoxCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType11.Editable = True
        ComboBoxCellType11.Items = New String() {"Form 3CA/3CD", "Form 3CB/3CD", "Form 29B", "Form 10B", "Form 10BB", "Form 6B", "Form 3CEB"}
        ComboBoxCellType11.ListWidth = 0
        Me.sprAuditReport_Sheet1.Columns.Get(3).CellType = ComboBoxCellType11
        Me.sprAuditReport_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditReport_Sheet1.Columns.Get(3).Label = "Form"
        Me.sprAuditReport_Sheet1.Columns.Get(3).Width = 61.0!
        Me.sprAuditReport_Sheet1.Columns.Get(4).CellType = TextCellType21
        Me.sprAuditReport_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditReport_Sheet1.Columns.Get(4).Label = "Ack No"
        Me.sprAuditReport_Sheet1.Columns.Get(4).Width = 105.0!
        Me.sprAuditReport_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditReport_Sheet1.Columns.Get(5).Label = "Status"
        Me.sprAuditReport_Sheet1.Columns.Get(5).Width = 163.0!
        Me.sprAuditReport_Sheet1.Columns.Get(6).Label = "Type"
        Me.sprAuditReport_Sheet1.Columns.Get(6).Width = 113.0!
        Me.sprAuditReport_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAuditReport_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprAuditReport_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditReport_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAuditReport_Sheet1.RowHeader.Visible = False
        Me.sprAuditReport_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditReport_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAuditReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtStickyNote
        '
        Me.txtStickyNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStickyNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStickyNote.Location = New System.Drawing.Point(474, 620)
        Me.txtStickyNote.Margin = New System.Windows.Forms.Padding(4)
        Me.txtStickyNote.Multiline = True
        Me.txtStickyNote.Name = "txtStickyNote"
        Me.txtStickyNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStickyNote.Size = New System.Drawing.Size(307, 30)
        Me.txtStickyNote.TabIndex = 322
        Me.ToolTip1.SetToolTip(Me.txtStickyNote, "Point to Remember -" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Message will shown in all Assessee.")
        '
        'btn26AS
        '
        Me.btn26AS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn26AS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn26AS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn26AS.Location = New System.Drawing.Point(207, 622)
        Me.btn26AS.Margin = New System.Windows.Forms.Padding(4)
        Me.btn26AS.Name = "btn26AS"
        Me.btn26AS.Size = New System.Drawing.Size(143, 26)
        Me.btn26AS.TabIndex = 312
        Me.btn26AS.Text = "Download 26AS File"
        Me.btn26AS.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btn26AS, "Download 26AS File from DIT in Text Format")
        Me.btn26AS.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(378, 624)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(53, 17)
        Me.Label43.TabIndex = 320
        Me.Label43.Text = "Tax at"
        Me.Label43.Visible = False
        '
        'chkMMR
        '
        Me.chkMMR.AutoSize = True
        Me.chkMMR.Location = New System.Drawing.Point(625, 622)
        Me.chkMMR.Margin = New System.Windows.Forms.Padding(4)
        Me.chkMMR.Name = "chkMMR"
        Me.chkMMR.Size = New System.Drawing.Size(67, 22)
        Me.chkMMR.TabIndex = 319
        Me.chkMMR.Text = "MMR"
        Me.ToolTip1.SetToolTip(Me.chkMMR, "Tax at Maximum Marginal Rate u/s 164?")
        Me.chkMMR.UseVisualStyleBackColor = True
        Me.chkMMR.Visible = False
        '
        'chk30
        '
        Me.chk30.AutoSize = True
        Me.chk30.Location = New System.Drawing.Point(553, 622)
        Me.chk30.Margin = New System.Windows.Forms.Padding(4)
        Me.chk30.Name = "chk30"
        Me.chk30.Size = New System.Drawing.Size(59, 22)
        Me.chk30.TabIndex = 318
        Me.chk30.Text = "30%"
        Me.ToolTip1.SetToolTip(Me.chk30, "Tax at 30 % ")
        Me.chk30.UseVisualStyleBackColor = True
        Me.chk30.Visible = False
        '
        'chkSlabRate
        '
        Me.chkSlabRate.AutoSize = True
        Me.chkSlabRate.Location = New System.Drawing.Point(441, 622)
        Me.chkSlabRate.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSlabRate.Name = "chkSlabRate"
        Me.chkSlabRate.Size = New System.Drawing.Size(94, 22)
        Me.chkSlabRate.TabIndex = 317
        Me.chkSlabRate.Text = "Slab Rate"
        Me.ToolTip1.SetToolTip(Me.chkSlabRate, "Tax at Slab Rate")
        Me.chkSlabRate.UseVisualStyleBackColor = True
        Me.chkSlabRate.Visible = False
        '
        'pnlDetails
        '
        Me.pnlDetails.Controls.Add(Me.rdoBank)
        Me.pnlDetails.Controls.Add(Me.rdoIncome)
        Me.pnlDetails.Controls.Add(Me.rdbTax)
        Me.pnlDetails.Controls.Add(Me.rdoReturn)
        Me.pnlDetails.Controls.Add(Me.rdoAuditReport)
        Me.pnlDetails.Location = New System.Drawing.Point(41, 283)
        Me.pnlDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlDetails.Name = "pnlDetails"
        Me.pnlDetails.Size = New System.Drawing.Size(737, 33)
        Me.pnlDetails.TabIndex = 316
        '
        'rdoBank
        '
        Me.rdoBank.AutoSize = True
        Me.rdoBank.BackColor = System.Drawing.Color.Transparent
        Me.rdoBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoBank.Location = New System.Drawing.Point(622, 4)
        Me.rdoBank.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoBank.Name = "rdoBank"
        Me.rdoBank.Size = New System.Drawing.Size(68, 24)
        Me.rdoBank.TabIndex = 5
        Me.rdoBank.TabStop = True
        Me.rdoBank.Text = "&Bank"
        Me.ToolTip1.SetToolTip(Me.rdoBank, "Assessee Bank Details")
        Me.rdoBank.UseVisualStyleBackColor = False
        '
        'rdoIncome
        '
        Me.rdoIncome.AutoSize = True
        Me.rdoIncome.BackColor = System.Drawing.Color.Transparent
    End Sub

End Class
