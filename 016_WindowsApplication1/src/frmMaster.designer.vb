Partial Class frmMaster
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType4 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType5 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType6 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMaster))
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim MaskCellType8 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance9 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.grbCity = New System.Windows.Forms.GroupBox()
        Me.sprCityandPIN = New FarPoint.Win.Spread.FpSpread()
        Me.mnuRenameGroup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBankDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteDueDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprCityandPIN_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbGroup = New System.Windows.Forms.GroupBox()
        Me.sprSubGroup = New FarPoint.Win.Spread.FpSpread()
        Me.sprSubGroup_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprGroup = New FarPoint.Win.Spread.FpSpread()
        Me.sprGroup_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rdoWard = New System.Windows.Forms.RadioButton()
        Me.rdoBank = New System.Windows.Forms.RadioButton()
        Me.rdoGroup = New System.Windows.Forms.RadioButton()
        Me.rdoEmployer = New System.Windows.Forms.RadioButton()
        Me.rdoDueDate = New System.Windows.Forms.RadioButton()
        Me.rdoAuditor = New System.Windows.Forms.RadioButton()
        Me.rdoCity = New System.Windows.Forms.RadioButton()
        Me.grbAudit = New System.Windows.Forms.GroupBox()
        Me.sprAuditorDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprAuditorDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbEmployer = New System.Windows.Forms.GroupBox()
        Me.sprEmployer = New FarPoint.Win.Spread.FpSpread()
        Me.sprEmployer_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.grbDueDate = New System.Windows.Forms.GroupBox()
        Me.sprDueDate = New FarPoint.Win.Spread.FpSpread()
        Me.sprDueDate_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbWard = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.sprWardList = New FarPoint.Win.Spread.FpSpread()
        Me.sprWardList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprWard = New FarPoint.Win.Spread.FpSpread()
        Me.sprWard_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grbBank = New System.Windows.Forms.GroupBox()
        Me.sprBank = New FarPoint.Win.Spread.FpSpread()
        Me.sprBank_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.lblEmployer = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.FormChangedComponent1 = New FormChangedComponent(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grbCity.SuspendLayout()
        CType(Me.sprCityandPIN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuRenameGroup.SuspendLayout()
        CType(Me.sprCityandPIN_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbGroup.SuspendLayout()
        CType(Me.sprSubGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSubGroup_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprGroup_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.grbAudit.SuspendLayout()
        CType(Me.sprAuditorDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAuditorDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbEmployer.SuspendLayout()
        CType(Me.sprEmployer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprEmployer_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.grbDueDate.SuspendLayout()
        CType(Me.sprDueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDueDate_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbWard.SuspendLayout()
        CType(Me.sprWardList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprWardList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprWard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprWard_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbBank.SuspendLayout()
        CType(Me.sprBank, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBank_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbCity
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbCity, "")
        Me.grbCity.Controls.Add(Me.sprCityandPIN)
        Me.grbCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCity.Location = New System.Drawing.Point(4, 12)
        Me.grbCity.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbCity, True)
        Me.grbCity.Name = "grbCity"
        Me.grbCity.Padding = New System.Windows.Forms.Padding(4)
        Me.grbCity.Size = New System.Drawing.Size(100, 114)
        Me.grbCity.TabIndex = 0
        Me.grbCity.TabStop = False
        Me.grbCity.Text = "City and PIN Codes"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbCity, "")
        '
        'sprCityandPIN
        '
        Me.sprCityandPIN.About = "3.0.2004.2005"
        Me.sprCityandPIN.AccessibleDescription = "sprCityandPIN, Sheet1, Row 0, Column 0, "
        Me.sprCityandPIN.BackColor = System.Drawing.Color.Transparent
        Me.sprCityandPIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprCityandPIN, "")
        Me.sprCityandPIN.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprCityandPIN.ContextMenuStrip = Me.mnuRenameGroup
        Me.sprCityandPIN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprCityandPIN.EditModeReplace = True
        Me.sprCityandPIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCityandPIN.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprCityandPIN.Location = New System.Drawing.Point(4, 21)
        Me.sprCityandPIN.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprCityandPIN, True)
        Me.sprCityandPIN.Name = "sprCityandPIN"
        Me.sprCityandPIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprCityandPIN.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCityandPIN_Sheet1})
        Me.sprCityandPIN.Size = New System.Drawing.Size(92, 89)
        Me.sprCityandPIN.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprCityandPIN.TextTipAppearance = TipAppearance1
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprCityandPIN, "")
        Me.sprCityandPIN.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'mnuRenameGroup
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.mnuRenameGroup, "")
        Me.mnuRenameGroup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuRenameGroup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.mnuBankDetails, Me.mnuDeleteDueDate})
        Me.FormChangedComponent1.SetMonitorForChanges(Me.mnuRenameGroup, True)
        Me.mnuRenameGroup.Name = "ContextMenuStrip1"
        Me.mnuRenameGroup.Size = New System.Drawing.Size(304, 148)
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.mnuRenameGroup, "")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(303, 24)
        Me.ToolStripMenuItem1.Text = "Add Rows"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(303, 24)
        Me.ToolStripMenuItem2.Text = "Delete Rows"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(303, 24)
        Me.ToolStripMenuItem3.Text = "Preview"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(303, 24)
        Me.ToolStripMenuItem4.Text = "Print"
        '
        'mnuBankDetails
        '
        Me.mnuBankDetails.Name = "mnuBankDetails"
        Me.mnuBankDetails.Size = New System.Drawing.Size(303, 24)
        Me.mnuBankDetails.Text = "Update Bank Master from Old s/w"
        Me.mnuBankDetails.Visible = False
        '
        'mnuDeleteDueDate
        '
        Me.mnuDeleteDueDate.Name = "mnuDeleteDueDate"
        Me.mnuDeleteDueDate.Size = New System.Drawing.Size(303, 24)
        Me.mnuDeleteDueDate.Text = "Delete All Due Dates"
        '
        'sprCityandPIN_Sheet1
        '
        Me.sprCityandPIN_Sheet1.Reset()
        Me.sprCityandPIN_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprCityandPIN_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCityandPIN_Sheet1.ColumnCount = 3
        Me.sprCityandPIN_Sheet1.RowCount = 5
        Me.sprCityandPIN_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "RowId"
        Me.sprCityandPIN_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "City"
        Me.sprCityandPIN_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "PIN"
        Me.sprCityandPIN_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCityandPIN_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 9.9999999999999E+13R
        NumberCellType1.MinimumValue = 0R
        Me.sprCityandPIN_Sheet1.Columns.Get(0).CellType = NumberCellType1
        Me.sprCityandPIN_Sheet1.Columns.Get(0).Label = "RowId"
        Me.sprCityandPIN_Sheet1.Columns.Get(0).Visible = False
        TextCellType1.WordWrap = True
        Me.sprCityandPIN_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprCityandPIN_Sheet1.Columns.Get(1).Label = "City"
        Me.sprCityandPIN_Sheet1.Columns.Get(1).Width = 246.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 999999.0R
        NumberCellType2.MinimumValue = 0R
        Me.sprCityandPIN_Sheet1.Columns.Get(2).CellType = NumberCellType2
        Me.sprCityandPIN_Sheet1.Columns.Get(2).Label = "PIN"
        Me.sprCityandPIN_Sheet1.Columns.Get(2).Width = 122.0!
        Me.sprCityandPIN_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.sprCityandPIN_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprCityandPIN_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprCityandPIN_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprCityandPIN_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCityandPIN_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprCityandPIN_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCityandPIN_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprCityandPIN_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        '  Reset the reference style back to A1.
        Me.sprCityandPIN_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbGroup
        '
        Me.grbGroup.BackColor = System.Drawing.Color.Transparent
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbGroup, "")
        Me.grbGroup.Controls.Add(Me.sprSubGroup)
        Me.grbGroup.Controls.Add(Me.sprGroup)
        Me.grbGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbGroup.Location = New System.Drawing.Point(762, 25)
        Me.grbGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbGroup, True)
        Me.grbGroup.Name = "grbGroup"
        Me.grbGroup.Padding = New System.Windows.Forms.Padding(4)
        Me.grbGroup.Size = New System.Drawing.Size(72, 317)
        Me.grbGroup.TabIndex = 2
        Me.grbGroup.TabStop = False
        Me.grbGroup.Text = "Group Details"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbGroup, "")
        '
        'sprSubGroup
        '
        Me.sprSubGroup.About = "3.0.2004.2005"
        Me.sprSubGroup.AccessibleDescription = "sprSubGroup, Sheet1, Row 0, Column 0, "
        Me.sprSubGroup.BackColor = System.Drawing.Color.Transparent
        Me.sprSubGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprSubGroup, "")
        Me.sprSubGroup.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSubGroup.ContextMenuStrip = Me.mnuRenameGroup
        Me.sprSubGroup.EditModeReplace = True
        Me.sprSubGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSubGroup.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSubGroup.Location = New System.Drawing.Point(636, 27)
        Me.sprSubGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprSubGroup, True)
        Me.sprSubGroup.Name = "sprSubGroup"
        Me.sprSubGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSubGroup.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSubGroup_Sheet1})
        Me.sprSubGroup.Size = New System.Drawing.Size(605, 496)
        Me.sprSubGroup.TabIndex = 1
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSubGroup.TextTipAppearance = TipAppearance2
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprSubGroup, "")
        Me.sprSubGroup.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprSubGroup_Sheet1
        '
        Me.sprSubGroup_Sheet1.Reset()
        Me.sprSubGroup_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSubGroup_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSubGroup_Sheet1.ColumnCount = 2
        Me.sprSubGroup_Sheet1.RowCount = 5
        Me.sprSubGroup_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "RowId"
        Me.sprSubGroup_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Sub Group"
        Me.sprSubGroup_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSubGroup_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSubGroup_Sheet1.ColumnHeader.Rows.Get(0).Height = 25.0!
        Me.sprSubGroup_Sheet1.Columns.Get(0).Label = "RowId"
        Me.sprSubGroup_Sheet1.Columns.Get(0).Visible = False
        Me.sprSubGroup_Sheet1.Columns.Get(1).Label = "Sub Group"
        Me.sprSubGroup_Sheet1.Columns.Get(1).Width = 387.0!
        Me.sprSubGroup_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprSubGroup_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprSubGroup_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSubGroup_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSubGroup_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSubGroup_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSubGroup_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        '  Reset the reference style back to A1.
        Me.sprSubGroup_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprGroup
        '
        Me.sprGroup.About = "3.0.2004.2005"
        Me.sprGroup.AccessibleDescription = "sprGroup, Sheet1, Row 0, Column 0, "
        Me.sprGroup.BackColor = System.Drawing.Color.Transparent
        Me.sprGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprGroup, "")
        Me.sprGroup.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprGroup.ContextMenuStrip = Me.mnuRenameGroup
        Me.sprGroup.EditModeReplace = True
        Me.sprGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprGroup.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprGroup.Location = New System.Drawing.Point(4, 27)
        Me.sprGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprGroup, True)
        Me.sprGroup.Name = "sprGroup"
        Me.sprGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprGroup.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprGroup_Sheet1})
        Me.sprGroup.Size = New System.Drawing.Size(605, 496)
        Me.sprGroup.TabIndex = 0
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprGroup.TextTipAppearance = TipAppearance3
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprGroup, "")
        Me.sprGroup.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprGroup_Sheet1
        '
        Me.sprGroup_Sheet1.Reset()
        Me.sprGroup_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprGroup_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprGroup_Sheet1.ColumnCount = 2
        Me.sprGroup_Sheet1.RowCount = 5
        Me.sprGroup_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "RowId"
        Me.sprGroup_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Group"
        Me.sprGroup_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprGroup_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprGroup_Sheet1.ColumnHeader.Rows.Get(0).Height = 25.0!
        Me.sprGroup_Sheet1.Columns.Get(0).Label = "RowId"
        Me.sprGroup_Sheet1.Columns.Get(0).Visible = False
        Me.sprGroup_Sheet1.Columns.Get(1).Label = "Group"
        Me.sprGroup_Sheet1.Columns.Get(1).Width = 387.0!
        Me.sprGroup_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprGroup_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprGroup_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprGroup_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprGroup_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprGroup_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprGroup_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        '  Reset the reference style back to A1.
        Me.sprGroup_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel1
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Panel1, "")
        Me.Panel1.Controls.Add(Me.rdoWard)
        Me.Panel1.Controls.Add(Me.rdoBank)
        Me.Panel1.Controls.Add(Me.rdoGroup)
        Me.Panel1.Controls.Add(Me.rdoEmployer)
        Me.Panel1.Controls.Add(Me.rdoDueDate)
        Me.Panel1.Controls.Add(Me.rdoAuditor)
        Me.Panel1.Controls.Add(Me.rdoCity)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Panel1, True)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1307, 39)
        Me.Panel1.TabIndex = 3
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Panel1, "")
        '
        'rdoWard
        '
        Me.rdoWard.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.rdoWard, "")
        Me.rdoWard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoWard.Location = New System.Drawing.Point(959, 6)
        Me.rdoWard.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.rdoWard, True)
        Me.rdoWard.Name = "rdoWard"
        Me.rdoWard.Size = New System.Drawing.Size(122, 21)
        Me.rdoWard.TabIndex = 7
        Me.rdoWard.TabStop = True
        Me.rdoWard.Text = "&Ward Details"
        Me.rdoWard.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.rdoWard, "")
        '
        'rdoBank
        '
        Me.rdoBank.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.rdoBank, "")
        Me.rdoBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoBank.Location = New System.Drawing.Point(797, 6)
        Me.rdoBank.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.rdoBank, True)
        Me.rdoBank.Name = "rdoBank"
        Me.rdoBank.Size = New System.Drawing.Size(120, 21)
        Me.rdoBank.TabIndex = 6
        Me.rdoBank.TabStop = True
        Me.rdoBank.Text = "&Bank Details"
        Me.rdoBank.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.rdoBank, "")
        '
        'rdoGroup
        '
        Me.rdoGroup.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.rdoGroup, "")
        Me.rdoGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoGroup.Location = New System.Drawing.Point(593, 6)
        Me.rdoGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.rdoGroup, True)
        Me.rdoGroup.Name = "rdoGroup"
        Me.rdoGroup.Size = New System.Drawing.Size(162, 21)
        Me.rdoGroup.TabIndex = 5
        Me.rdoGroup.TabStop = True
        Me.rdoGroup.Text = "&Group / SubGroup"
        Me.rdoGroup.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.rdoGroup, "")
        '
        'rdoEmployer
        '
        Me.rdoEmployer.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.rdoEmployer, "")
        Me.rdoEmployer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoEmployer.Location = New System.Drawing.Point(403, 6)
        Me.rdoEmployer.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.rdoEmployer, True)
        Me.rdoEmployer.Name = "rdoEmployer"
        Me.rdoEmployer.Size = New System.Drawing.Size(151, 21)
        Me.rdoEmployer.TabIndex = 4
        Me.rdoEmployer.TabStop = True
        Me.rdoEmployer.Text = "&Employer Details"
        Me.rdoEmployer.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.rdoEmployer, "")
        '
        'rdoDueDate
        '
        Me.rdoDueDate.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.rdoDueDate, "")
        Me.rdoDueDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoDueDate.Location = New System.Drawing.Point(265, 6)
        Me.rdoDueDate.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.rdoDueDate, True)
        Me.rdoDueDate.Name = "rdoDueDate"
        Me.rdoDueDate.Size = New System.Drawing.Size(97, 21)
        Me.rdoDueDate.TabIndex = 3
        Me.rdoDueDate.TabStop = True
        Me.rdoDueDate.Text = "&Due Date"
        Me.rdoDueDate.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.rdoDueDate, "")
        '
        'rdoAuditor
        '
        Me.rdoAuditor.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.rdoAuditor, "")
        Me.rdoAuditor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoAuditor.Location = New System.Drawing.Point(147, 5)
        Me.rdoAuditor.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.rdoAuditor, True)
        Me.rdoAuditor.Name = "rdoAuditor"
        Me.rdoAuditor.Size = New System.Drawing.Size(81, 21)
        Me.rdoAuditor.TabIndex = 2
        Me.rdoAuditor.TabStop = True
        Me.rdoAuditor.Text = "&Auditor"
        Me.rdoAuditor.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.rdoAuditor, "")
        '
        'rdoCity
        '
        Me.rdoCity.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.rdoCity, "")
        Me.rdoCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoCity.Location = New System.Drawing.Point(17, 5)
        Me.rdoCity.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.rdoCity, True)
        Me.rdoCity.Name = "rdoCity"
        Me.rdoCity.Size = New System.Drawing.Size(86, 21)
        Me.rdoCity.TabIndex = 0
        Me.rdoCity.TabStop = True
        Me.rdoCity.Text = "City/&PIN"
        Me.rdoCity.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.rdoCity, "")
        '
        'grbAudit
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbAudit, "")
        Me.grbAudit.Controls.Add(Me.sprAuditorDetails)
        Me.grbAudit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbAudit.Location = New System.Drawing.Point(495, 6)
        Me.grbAudit.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbAudit, True)
        Me.grbAudit.Name = "grbAudit"
        Me.grbAudit.Padding = New System.Windows.Forms.Padding(4)
        Me.grbAudit.Size = New System.Drawing.Size(209, 482)
        Me.grbAudit.TabIndex = 4
        Me.grbAudit.TabStop = False
        Me.grbAudit.Text = "Auditor Details"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbAudit, "")
        '
        'sprAuditorDetails
        '
        Me.sprAuditorDetails.About = "3.0.2004.2005"
        Me.sprAuditorDetails.AccessibleDescription = "sprAuditorDetails, Sheet1, Row 0, Column 0, "
        Me.sprAuditorDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditorDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprAuditorDetails, "")
        Me.sprAuditorDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprAuditorDetails.ContextMenuStrip = Me.mnuRenameGroup
        Me.sprAuditorDetails.EditModeReplace = True
        Me.sprAuditorDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditorDetails.Location = New System.Drawing.Point(3, 20)
        Me.sprAuditorDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprAuditorDetails, True)
        Me.sprAuditorDetails.Name = "sprAuditorDetails"
        Me.sprAuditorDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAuditorDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAuditorDetails_Sheet1})
        Me.sprAuditorDetails.Size = New System.Drawing.Size(162, 455)
        Me.sprAuditorDetails.TabIndex = 1
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAuditorDetails.TextTipAppearance = TipAppearance4
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprAuditorDetails, "")
        Me.sprAuditorDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprAuditorDetails_Sheet1
        '
        Me.sprAuditorDetails_Sheet1.Reset()
        Me.sprAuditorDetails_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAuditorDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAuditorDetails_Sheet1.ColumnCount = 22
        Me.sprAuditorDetails_Sheet1.RowCount = 5
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "RowId"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Firm Name"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Firm PAN"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "First Name"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Middle Name"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Last Name"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Address1"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Address2"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Area / Locality"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Post Office"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "City"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "State"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "PIN"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "MemberShip No"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "Firm Registration No."
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "eFiling Use ID"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "eFiling Password"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "DOB/DOI"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "CA Designation"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 19).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "CA PAN"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 20).ForeColor = System.Drawing.Color.Red
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "Member Login Password"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = "Aadhar of the proprietorship"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditorDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAuditorDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 29.0!
        Me.sprAuditorDetails_Sheet1.Columns.Get(0).Label = "RowId"
        Me.sprAuditorDetails_Sheet1.Columns.Get(0).Visible = False
        Me.sprAuditorDetails_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprAuditorDetails_Sheet1.Columns.Get(1).Label = "Firm Name"
        Me.sprAuditorDetails_Sheet1.Columns.Get(1).Width = 147.0!
        MaskCellType1.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "UUUUU####U"
        Me.sprAuditorDetails_Sheet1.Columns.Get(2).CellType = MaskCellType1
        Me.sprAuditorDetails_Sheet1.Columns.Get(2).Label = "Firm PAN"
        Me.sprAuditorDetails_Sheet1.Columns.Get(2).Width = 108.0!
        TextCellType3.MaxLength = 500
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(3).CellType = TextCellType3
        Me.sprAuditorDetails_Sheet1.Columns.Get(3).Label = "First Name"
        Me.sprAuditorDetails_Sheet1.Columns.Get(3).Width = 106.0!
        TextCellType4.MaxLength = 500
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(4).CellType = TextCellType4
        Me.sprAuditorDetails_Sheet1.Columns.Get(4).Label = "Middle Name"
        Me.sprAuditorDetails_Sheet1.Columns.Get(4).Width = 100.0!
        TextCellType5.MaxLength = 500
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(5).CellType = TextCellType5
        Me.sprAuditorDetails_Sheet1.Columns.Get(5).Label = "Last Name"
        Me.sprAuditorDetails_Sheet1.Columns.Get(5).Width = 93.0!
        TextCellType6.MaxLength = 500
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(6).CellType = TextCellType6
        Me.sprAuditorDetails_Sheet1.Columns.Get(6).Label = "Address1"
        Me.sprAuditorDetails_Sheet1.Columns.Get(6).Width = 89.0!
        TextCellType7.MaxLength = 500
        TextCellType7.Multiline = True
        TextCellType7.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(7).CellType = TextCellType7
        Me.sprAuditorDetails_Sheet1.Columns.Get(7).Label = "Address2"
        Me.sprAuditorDetails_Sheet1.Columns.Get(7).Width = 85.0!
        Me.sprAuditorDetails_Sheet1.Columns.Get(8).CellType = TextCellType8
        Me.sprAuditorDetails_Sheet1.Columns.Get(8).Label = "Area / Locality"
        Me.sprAuditorDetails_Sheet1.Columns.Get(8).Width = 117.0!
        TextCellType9.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(9).CellType = TextCellType9
        Me.sprAuditorDetails_Sheet1.Columns.Get(9).Label = "Post Office"
        Me.sprAuditorDetails_Sheet1.Columns.Get(9).Width = 109.0!
        TextCellType10.MaxLength = 500
        TextCellType10.Multiline = True
        TextCellType10.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(10).CellType = TextCellType10
        Me.sprAuditorDetails_Sheet1.Columns.Get(10).Label = "City"
        Me.sprAuditorDetails_Sheet1.Columns.Get(10).Width = 75.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.ListWidth = 0
        ComboBoxCellType1.MaxDrop = 10
        ComboBoxCellType1.MaxLength = 500
        Me.sprAuditorDetails_Sheet1.Columns.Get(11).CellType = ComboBoxCellType1
        Me.sprAuditorDetails_Sheet1.Columns.Get(11).Label = "State"
        Me.sprAuditorDetails_Sheet1.Columns.Get(11).Width = 108.0!
        MaskCellType2.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "######"
        Me.sprAuditorDetails_Sheet1.Columns.Get(12).CellType = MaskCellType2
        Me.sprAuditorDetails_Sheet1.Columns.Get(12).Label = "PIN"
        Me.sprAuditorDetails_Sheet1.Columns.Get(12).Width = 51.0!
        TextCellType11.MaxLength = 6
        TextCellType11.Multiline = True
        TextCellType11.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(13).CellType = TextCellType11
        Me.sprAuditorDetails_Sheet1.Columns.Get(13).Label = "MemberShip No"
        Me.sprAuditorDetails_Sheet1.Columns.Get(13).Width = 88.0!
        TextCellType12.MaxLength = 500
        TextCellType12.Multiline = True
        TextCellType12.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(14).CellType = TextCellType12
        Me.sprAuditorDetails_Sheet1.Columns.Get(14).Label = "Firm Registration No."
        Me.sprAuditorDetails_Sheet1.Columns.Get(14).Width = 116.0!
        TextCellType13.MaxLength = 500
        TextCellType13.Multiline = True
        TextCellType13.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(15).CellType = TextCellType13
        Me.sprAuditorDetails_Sheet1.Columns.Get(15).Label = "eFiling Use ID"
        Me.sprAuditorDetails_Sheet1.Columns.Get(15).Width = 95.0!
        TextCellType14.MaxLength = 500
        TextCellType14.Multiline = True
        TextCellType14.WordWrap = True
        Me.sprAuditorDetails_Sheet1.Columns.Get(16).CellType = TextCellType14
        Me.sprAuditorDetails_Sheet1.Columns.Get(16).Label = "eFiling Password"
        Me.sprAuditorDetails_Sheet1.Columns.Get(16).Width = 117.0!
        MaskCellType3.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "##/##/####"
        Me.sprAuditorDetails_Sheet1.Columns.Get(17).CellType = MaskCellType3
        Me.sprAuditorDetails_Sheet1.Columns.Get(17).Label = "DOB/DOI"
        Me.sprAuditorDetails_Sheet1.Columns.Get(17).Width = 73.0!
        TextCellType15.MaxLength = 100
        Me.sprAuditorDetails_Sheet1.Columns.Get(18).CellType = TextCellType15
        Me.sprAuditorDetails_Sheet1.Columns.Get(18).Label = "CA Designation"
        Me.sprAuditorDetails_Sheet1.Columns.Get(18).Width = 108.0!
        MaskCellType4.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType4.Mask = "UUUUU####U"
        Me.sprAuditorDetails_Sheet1.Columns.Get(19).CellType = MaskCellType4
        Me.sprAuditorDetails_Sheet1.Columns.Get(19).Label = "CA PAN"
        Me.sprAuditorDetails_Sheet1.Columns.Get(19).Width = 97.0!
        Me.sprAuditorDetails_Sheet1.Columns.Get(20).CellType = TextCellType16
        Me.sprAuditorDetails_Sheet1.Columns.Get(20).Label = "Member Login Password"
        Me.sprAuditorDetails_Sheet1.Columns.Get(20).Width = 97.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 9.9999999999999E+13R
        NumberCellType3.MinimumValue = 0R
        Me.sprAuditorDetails_Sheet1.Columns.Get(21).CellType = NumberCellType3
        Me.sprAuditorDetails_Sheet1.Columns.Get(21).Label = "Aadhar of the proprietorship"
        Me.sprAuditorDetails_Sheet1.Columns.Get(21).Width = 172.0!
        Me.sprAuditorDetails_Sheet1.FrozenColumnCount = 3
        Me.sprAuditorDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprAuditorDetails_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprAuditorDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditorDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAuditorDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAuditorDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        '  Reset the reference style back to A1.
        Me.sprAuditorDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprAuditorDetails.SetViewportLeftColumn(0, 0, 3)
        Me.sprAuditorDetails.SetActiveViewport(0, 0, -1)
        '
        'grbEmployer
        '
        Me.grbEmployer.BackColor = System.Drawing.Color.Transparent
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbEmployer, "")
        Me.grbEmployer.Controls.Add(Me.sprEmployer)
        Me.grbEmployer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbEmployer.Location = New System.Drawing.Point(352, 25)
        Me.grbEmployer.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbEmployer, True)
        Me.grbEmployer.Name = "grbEmployer"
        Me.grbEmployer.Padding = New System.Windows.Forms.Padding(4)
        Me.grbEmployer.Size = New System.Drawing.Size(77, 220)
        Me.grbEmployer.TabIndex = 5
        Me.grbEmployer.TabStop = False
        Me.grbEmployer.Text = "Employer Details"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbEmployer, "")
        Me.grbEmployer.Visible = False
        '
        'sprEmployer
        '
        Me.sprEmployer.About = "3.0.2004.2005"
        Me.sprEmployer.AccessibleDescription = "sprEmployer, Sheet1, Row 0, Column 0, "
        Me.sprEmployer.BackColor = System.Drawing.Color.Transparent
        Me.sprEmployer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprEmployer, "")
        Me.sprEmployer.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprEmployer.ContextMenuStrip = Me.mnuRenameGroup
        Me.sprEmployer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprEmployer.EditModeReplace = True
        Me.sprEmployer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployer.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprEmployer.Location = New System.Drawing.Point(4, 21)
        Me.sprEmployer.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprEmployer, True)
        Me.sprEmployer.Name = "sprEmployer"
        Me.sprEmployer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprEmployer.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprEmployer_Sheet1})
        Me.sprEmployer.Size = New System.Drawing.Size(69, 195)
        Me.sprEmployer.TabIndex = 20
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprEmployer.TextTipAppearance = TipAppearance5
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprEmployer, "")
        Me.sprEmployer.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprEmployer.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprEmployer_Sheet1
        '
        Me.sprEmployer_Sheet1.Reset()
        Me.sprEmployer_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprEmployer_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprEmployer_Sheet1.ColumnCount = 8
        Me.sprEmployer_Sheet1.RowCount = 5
        Me.sprEmployer_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "RowId"
        Me.sprEmployer_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name of Employer"
        Me.sprEmployer_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "PAN"
        Me.sprEmployer_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "TAN"
        Me.sprEmployer_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Address Details"
        Me.sprEmployer_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Town/City/District"
        Me.sprEmployer_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "State"
        Me.sprEmployer_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "PIN"
        Me.sprEmployer_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprEmployer_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprEmployer_Sheet1.ColumnHeader.Rows.Get(0).Height = 23.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 9.9999999999999E+13R
        NumberCellType4.MinimumValue = 0R
        Me.sprEmployer_Sheet1.Columns.Get(0).CellType = NumberCellType4
        Me.sprEmployer_Sheet1.Columns.Get(0).Label = "RowId"
        Me.sprEmployer_Sheet1.Columns.Get(0).Visible = False
        Me.sprEmployer_Sheet1.Columns.Get(1).AllowAutoFilter = True
        TextCellType17.MaxLength = 250
        TextCellType17.Multiline = True
        TextCellType17.WordWrap = True
        Me.sprEmployer_Sheet1.Columns.Get(1).CellType = TextCellType17
        Me.sprEmployer_Sheet1.Columns.Get(1).Label = "Name of Employer"
        Me.sprEmployer_Sheet1.Columns.Get(1).Width = 283.0!
        Me.sprEmployer_Sheet1.Columns.Get(2).AllowAutoFilter = True
        MaskCellType5.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType5.Mask = "UUUUU####U"
        Me.sprEmployer_Sheet1.Columns.Get(2).CellType = MaskCellType5
        Me.sprEmployer_Sheet1.Columns.Get(2).Label = "PAN"
        Me.sprEmployer_Sheet1.Columns.Get(2).Width = 98.0!
        MaskCellType6.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType6.Mask = "UUUU#####U"
        Me.sprEmployer_Sheet1.Columns.Get(3).CellType = MaskCellType6
        Me.sprEmployer_Sheet1.Columns.Get(3).Label = "TAN"
        Me.sprEmployer_Sheet1.Columns.Get(3).Width = 105.0!
        TextCellType18.Multiline = True
        TextCellType18.WordWrap = True
        Me.sprEmployer_Sheet1.Columns.Get(4).CellType = TextCellType18
        Me.sprEmployer_Sheet1.Columns.Get(4).Label = "Address Details"
        Me.sprEmployer_Sheet1.Columns.Get(4).Width = 261.0!
        Me.sprEmployer_Sheet1.Columns.Get(5).AllowAutoFilter = True
        TextCellType19.Multiline = True
        TextCellType19.WordWrap = True
        Me.sprEmployer_Sheet1.Columns.Get(5).CellType = TextCellType19
        Me.sprEmployer_Sheet1.Columns.Get(5).Label = "Town/City/District"
        Me.sprEmployer_Sheet1.Columns.Get(5).Width = 133.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.ListWidth = 0
        ComboBoxCellType2.MaxDrop = 15
        Me.sprEmployer_Sheet1.Columns.Get(6).CellType = ComboBoxCellType2
        Me.sprEmployer_Sheet1.Columns.Get(6).Label = "State"
        Me.sprEmployer_Sheet1.Columns.Get(6).Width = 97.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 999999.0R
        NumberCellType5.MinimumValue = -999999.0R
        Me.sprEmployer_Sheet1.Columns.Get(7).CellType = NumberCellType5
        Me.sprEmployer_Sheet1.Columns.Get(7).Label = "PIN"
        Me.sprEmployer_Sheet1.Columns.Get(7).Width = 83.0!
        Me.sprEmployer_Sheet1.FrozenColumnCount = 2
        Me.sprEmployer_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprEmployer_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprEmployer_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprEmployer_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprEmployer_Sheet1.SelectionBackColor = System.Drawing.Color.Blue
        Me.sprEmployer_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprEmployer_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        '  Reset the reference style back to A1.
        Me.sprEmployer_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprEmployer.SetViewportLeftColumn(0, 0, 2)
        Me.sprEmployer.SetActiveViewport(0, 0, -1)
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Panel2, "")
        Me.Panel2.Controls.Add(Me.grbGroup)
        Me.Panel2.Controls.Add(Me.grbAudit)
        Me.Panel2.Controls.Add(Me.grbDueDate)
        Me.Panel2.Controls.Add(Me.grbWard)
        Me.Panel2.Controls.Add(Me.grbBank)
        Me.Panel2.Controls.Add(Me.grbCity)
        Me.Panel2.Controls.Add(Me.grbEmployer)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 39)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Panel2, True)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1307, 616)
        Me.Panel2.TabIndex = 6
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Panel2, "")
        '
        'grbDueDate
        '
        Me.grbDueDate.BackColor = System.Drawing.Color.Transparent
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbDueDate, "")
        Me.grbDueDate.Controls.Add(Me.sprDueDate)
        Me.grbDueDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbDueDate.Location = New System.Drawing.Point(112, 6)
        Me.grbDueDate.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbDueDate, True)
        Me.grbDueDate.Name = "grbDueDate"
        Me.grbDueDate.Padding = New System.Windows.Forms.Padding(4)
        Me.grbDueDate.Size = New System.Drawing.Size(91, 546)
        Me.grbDueDate.TabIndex = 65
        Me.grbDueDate.TabStop = False
        Me.grbDueDate.Text = "Due Date"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbDueDate, "")
        Me.grbDueDate.Visible = False
        '
        'sprDueDate
        '
        Me.sprDueDate.About = "3.0.2004.2005"
        Me.sprDueDate.AccessibleDescription = "sprDueDate, Sheet1, Row 0, Column 0, "
        Me.sprDueDate.BackColor = System.Drawing.Color.Transparent
        Me.sprDueDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprDueDate, "")
        Me.sprDueDate.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDueDate.ContextMenuStrip = Me.mnuRenameGroup
        Me.sprDueDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprDueDate.EditModeReplace = True
        Me.sprDueDate.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDueDate.Location = New System.Drawing.Point(4, 21)
        Me.sprDueDate.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprDueDate, True)
        Me.sprDueDate.Name = "sprDueDate"
        Me.sprDueDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDueDate.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDueDate_Sheet1})
        Me.sprDueDate.Size = New System.Drawing.Size(83, 521)
        Me.sprDueDate.TabIndex = 3
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDueDate.TextTipAppearance = TipAppearance6
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprDueDate, "")
        Me.sprDueDate.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDueDate.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprDueDate_Sheet1
        '
        Me.sprDueDate_Sheet1.Reset()
        Me.sprDueDate_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprDueDate_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDueDate_Sheet1.ColumnCount = 5
        Me.sprDueDate_Sheet1.RowCount = 5
        Me.sprDueDate_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "RowId"
        Me.sprDueDate_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Assessment Year"
        Me.sprDueDate_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Regular Return"
        Me.sprDueDate_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Audited Return"
        Me.sprDueDate_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Return u/s 92E"
        Me.sprDueDate_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDueDate_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDueDate_Sheet1.ColumnHeader.Rows.Get(0).Height = 23.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 9.9999999999999E+13R
        NumberCellType6.MinimumValue = 0R
        Me.sprDueDate_Sheet1.Columns.Get(0).CellType = NumberCellType6
        Me.sprDueDate_Sheet1.Columns.Get(0).Label = "RowId"
        Me.sprDueDate_Sheet1.Columns.Get(0).Visible = False
        MaskCellType7.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType7.Mask = "####-##"
        Me.sprDueDate_Sheet1.Columns.Get(1).CellType = MaskCellType7
        Me.sprDueDate_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprDueDate_Sheet1.Columns.Get(1).Label = "Assessment Year"
        Me.sprDueDate_Sheet1.Columns.Get(1).Width = 135.0!
        DateTimeCellType1.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType1.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2014, 5, 3, 0, 36, 59, 0)
        DateTimeCellType1.TimeDefault = New Date(2014, 5, 3, 0, 36, 59, 0)
        DateTimeCellType1.UserDefinedFormat = "dd/MM/yyyy"
        Me.sprDueDate_Sheet1.Columns.Get(2).CellType = DateTimeCellType1
        Me.sprDueDate_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprDueDate_Sheet1.Columns.Get(2).Label = "Regular Return"
        Me.sprDueDate_Sheet1.Columns.Get(2).Width = 126.0!
        DateTimeCellType2.Calendar = CType(resources.GetObject("DateTimeCellType2.Calendar"), System.Globalization.Calendar)
        DateTimeCellType2.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2014, 5, 3, 0, 36, 59, 0)
        DateTimeCellType2.TimeDefault = New Date(2014, 5, 3, 0, 36, 59, 0)
        DateTimeCellType2.UserDefinedFormat = "dd/MM/yyyy"
        Me.sprDueDate_Sheet1.Columns.Get(3).CellType = DateTimeCellType2
        Me.sprDueDate_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprDueDate_Sheet1.Columns.Get(3).Label = "Audited Return"
        Me.sprDueDate_Sheet1.Columns.Get(3).Width = 114.0!
        MaskCellType8.CustomMaskCharacters = New String(9) {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType8.Mask = "##/##/####"
        Me.sprDueDate_Sheet1.Columns.Get(4).CellType = MaskCellType8
        Me.sprDueDate_Sheet1.Columns.Get(4).Label = "Return u/s 92E"
        Me.sprDueDate_Sheet1.Columns.Get(4).Width = 133.0!
        Me.sprDueDate_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprDueDate_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprDueDate_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDueDate_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDueDate_Sheet1.SelectionBackColor = System.Drawing.Color.Blue
        Me.sprDueDate_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDueDate_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        '  Reset the reference style back to A1.
        Me.sprDueDate_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbWard
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbWard, "")
        Me.grbWard.Controls.Add(Me.Label2)
        Me.grbWard.Controls.Add(Me.Label1)
        Me.grbWard.Controls.Add(Me.sprWardList)
        Me.grbWard.Controls.Add(Me.sprWard)
        Me.grbWard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbWard.Location = New System.Drawing.Point(1065, 25)
        Me.grbWard.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbWard, True)
        Me.grbWard.Name = "grbWard"
        Me.grbWard.Padding = New System.Windows.Forms.Padding(4)
        Me.grbWard.Size = New System.Drawing.Size(63, 276)
        Me.grbWard.TabIndex = 66
        Me.grbWard.TabStop = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbWard, "")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label2, "")
        Me.Label2.Location = New System.Drawing.Point(71, 21)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label2, True)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(352, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Alphabetical Allocation of ward to the Assessee"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label2, "")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label1, "")
        Me.Label1.Location = New System.Drawing.Point(668, 16)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label1, True)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Ward List"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label1, "")
        '
        'sprWardList
        '
        Me.sprWardList.About = "3.0.2004.2005"
        Me.sprWardList.AccessibleDescription = "sprWardList, Sheet1, Row 0, Column 0, "
        Me.sprWardList.BackColor = System.Drawing.Color.Transparent
        Me.sprWardList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprWardList, "")
        Me.sprWardList.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprWardList.ContextMenuStrip = Me.mnuRenameGroup
        Me.sprWardList.EditModeReplace = True
        Me.sprWardList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprWardList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprWardList.Location = New System.Drawing.Point(581, 36)
        Me.sprWardList.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprWardList, True)
        Me.sprWardList.Name = "sprWardList"
        Me.sprWardList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprWardList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprWardList_Sheet1})
        Me.sprWardList.Size = New System.Drawing.Size(263, 289)
        Me.sprWardList.TabIndex = 2
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprWardList.TextTipAppearance = TipAppearance7
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprWardList, "")
        Me.sprWardList.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprWardList_Sheet1
        '
        Me.sprWardList_Sheet1.Reset()
        Me.sprWardList_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprWardList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprWardList_Sheet1.ColumnCount = 2
        Me.sprWardList_Sheet1.RowCount = 10
        Me.sprWardList_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprWardList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprWardList_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprWardList_Sheet1.ColumnHeader.Rows.Get(0).Height = 23.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 9.9999999999999E+13R
        NumberCellType7.MinimumValue = 0R
        Me.sprWardList_Sheet1.Columns.Get(0).CellType = NumberCellType7
        Me.sprWardList_Sheet1.Columns.Get(0).Visible = False
        TextCellType20.MaxLength = 500
        TextCellType20.Multiline = True
        TextCellType20.WordWrap = True
        Me.sprWardList_Sheet1.Columns.Get(1).CellType = TextCellType20
        Me.sprWardList_Sheet1.Columns.Get(1).Width = 146.0!
        Me.sprWardList_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprWardList_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprWardList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprWardList_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprWardList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprWardList_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprWardList_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        '  Reset the reference style back to A1.
        Me.sprWardList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprWard
        '
        Me.sprWard.About = "3.0.2004.2005"
        Me.sprWard.AccessibleDescription = "sprWard, Sheet1, Row 0, Column 0, "
        Me.sprWard.BackColor = System.Drawing.Color.Transparent
        Me.sprWard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprWard, "")
        Me.sprWard.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprWard.ContextMenuStrip = Me.mnuRenameGroup
        Me.sprWard.EditModeReplace = True
        Me.sprWard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprWard.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprWard.Location = New System.Drawing.Point(4, 38)
        Me.sprWard.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprWard, True)
        Me.sprWard.Name = "sprWard"
        Me.sprWard.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprWard.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprWard_Sheet1})
        Me.sprWard.Size = New System.Drawing.Size(529, 289)
        Me.sprWard.TabIndex = 1
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprWard.TextTipAppearance = TipAppearance8
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprWard, "")
        Me.sprWard.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprWard_Sheet1
        '
        Me.sprWard_Sheet1.Reset()
        Me.sprWard_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprWard_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprWard_Sheet1.ColumnCount = 5
        Me.sprWard_Sheet1.RowCount = 10
        Me.sprWard_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Ward No"
        Me.sprWard_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Starting Alphabet"
        Me.sprWard_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "To"
        Me.sprWard_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Upto (Alphabet)"
        Me.sprWard_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprWard_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprWard_Sheet1.ColumnHeader.Rows.Get(0).Height = 31.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 10000000.0R
        NumberCellType8.MinimumValue = 0R
        Me.sprWard_Sheet1.Columns.Get(0).CellType = NumberCellType8
        Me.sprWard_Sheet1.Columns.Get(0).Visible = False
        TextCellType21.MaxLength = 500
        TextCellType21.Multiline = True
        TextCellType21.WordWrap = True
        Me.sprWard_Sheet1.Columns.Get(1).CellType = TextCellType21
        Me.sprWard_Sheet1.Columns.Get(1).Label = "Ward No"
        Me.sprWard_Sheet1.Columns.Get(1).Width = 69.0!
        TextCellType22.MaxLength = 500
        TextCellType22.Multiline = True
        TextCellType22.WordWrap = True
        Me.sprWard_Sheet1.Columns.Get(2).CellType = TextCellType22
        Me.sprWard_Sheet1.Columns.Get(2).Label = "Starting Alphabet"
        Me.sprWard_Sheet1.Columns.Get(2).Width = 103.0!
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "To"
        Me.sprWard_Sheet1.Columns.Get(3).CellType = ButtonCellType1
        Me.sprWard_Sheet1.Columns.Get(3).Label = "To"
        Me.sprWard_Sheet1.Columns.Get(3).Width = 46.0!
        TextCellType23.MaxLength = 500
        TextCellType23.Multiline = True
        TextCellType23.WordWrap = True
        Me.sprWard_Sheet1.Columns.Get(4).CellType = TextCellType23
        Me.sprWard_Sheet1.Columns.Get(4).Label = "Upto (Alphabet)"
        Me.sprWard_Sheet1.Columns.Get(4).Width = 121.0!
        Me.sprWard_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprWard_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprWard_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprWard_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprWard_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprWard_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprWard_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        '  Reset the reference style back to A1.
        Me.sprWard_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbBank
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbBank, "")
        Me.grbBank.Controls.Add(Me.sprBank)
        Me.grbBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbBank.Location = New System.Drawing.Point(243, 11)
        Me.grbBank.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbBank, True)
        Me.grbBank.Name = "grbBank"
        Me.grbBank.Padding = New System.Windows.Forms.Padding(4)
        Me.grbBank.Size = New System.Drawing.Size(71, 193)
        Me.grbBank.TabIndex = 64
        Me.grbBank.TabStop = False
        Me.grbBank.Text = "Bank Master"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbBank, "")
        '
        'sprBank
        '
        Me.sprBank.About = "3.0.2004.2005"
        Me.sprBank.AccessibleDescription = "sprBank, Sheet1, Row 0, Column 0, "
        Me.sprBank.BackColor = System.Drawing.Color.Transparent
        Me.sprBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprBank, "")
        Me.sprBank.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprBank.ContextMenuStrip = Me.mnuRenameGroup
        Me.sprBank.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprBank.EditModeReplace = True
        Me.sprBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBank.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprBank.Location = New System.Drawing.Point(4, 20)
        Me.sprBank.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprBank, True)
        Me.sprBank.Name = "sprBank"
        Me.sprBank.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBank.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBank_Sheet1})
        Me.sprBank.Size = New System.Drawing.Size(63, 169)
        Me.sprBank.TabIndex = 2
        TipAppearance9.BackColor = System.Drawing.SystemColors.Info
        TipAppearance9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance9.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBank.TextTipAppearance = TipAppearance9
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprBank, "")
        Me.sprBank.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBank.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprBank_Sheet1
        '
        Me.sprBank_Sheet1.Reset()
        Me.sprBank_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprBank_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBank_Sheet1.ColumnCount = 7
        Me.sprBank_Sheet1.RowCount = 4
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "RowId"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Bank Name"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Bank Branch"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "City"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "BSR"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "MICR"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "IFSC Code"
        Me.sprBank_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBank_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprBank_Sheet1.ColumnHeader.Rows.Get(0).Height = 23.0!
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 9.9999999999999E+13R
        NumberCellType9.MinimumValue = 0R
        Me.sprBank_Sheet1.Columns.Get(0).CellType = NumberCellType9
        Me.sprBank_Sheet1.Columns.Get(0).Label = "RowId"
        Me.sprBank_Sheet1.Columns.Get(0).Visible = False
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Editable = True
        ComboBoxCellType3.Items = New String() {"Abhyudaya Cooperative Bank", "Abu Dhabi Commercial Bank", "Ahmedabad Mercantile Cooperative Bank", "Akola Janata Commercial Cooperative Bank", "Alhabad Bank", "Almora Urban Co-Operative Bank Ltd", "Andhra Bank", "Andhra Pragathi Grameena Bank", "Apna Sahakari Bank Ltd", "Australia and New Zealand Banking Group Ltd", "Axis Bank", "Bank International Indonesia", "Bank of America", "Bank of Bahrein and Kuwait", "Bank of Ceylon", "Bank Of Baroda", "Bank Of India", "Barclays Bank", "Bank Of Maharastra", "Canara Bank", "Central Bank Of India", "Corporation Bank", "Dena Bank", "Indian Bank", "Indian Overseas Bank", "I D B I", "Panjab National Bank", "R B I", "State Bank Of India", "State Bank Of Bikaneer & Jaipur", "State Bank Of Hydarabad", "State Bank Of Indore", "State Bank of Mysore", "State Bank Of Patiyala", "State Bank Of Shourasta", "State Bank Of Travancore", "Syndicate Bank", "Union Bank Of India", "United Commercial Bank"}
        ComboBoxCellType3.ListWidth = 0
        ComboBoxCellType3.MaxDrop = 15
        ComboBoxCellType3.MaxLength = 1000
        Me.sprBank_Sheet1.Columns.Get(1).CellType = ComboBoxCellType3
        Me.sprBank_Sheet1.Columns.Get(1).Label = "Bank Name"
        Me.sprBank_Sheet1.Columns.Get(1).Width = 223.0!
        TextCellType24.MaxLength = 600
        TextCellType24.Multiline = True
        TextCellType24.WordWrap = True
        Me.sprBank_Sheet1.Columns.Get(2).CellType = TextCellType24
        Me.sprBank_Sheet1.Columns.Get(2).Label = "Bank Branch"
        Me.sprBank_Sheet1.Columns.Get(2).Width = 196.0!
        TextCellType25.MaxLength = 600
        TextCellType25.Multiline = True
        TextCellType25.WordWrap = True
        Me.sprBank_Sheet1.Columns.Get(3).CellType = TextCellType25
        Me.sprBank_Sheet1.Columns.Get(3).Label = "City"
        Me.sprBank_Sheet1.Columns.Get(3).Width = 104.0!
        TextCellType26.MaxLength = 7
        Me.sprBank_Sheet1.Columns.Get(4).CellType = TextCellType26
        Me.sprBank_Sheet1.Columns.Get(4).Label = "BSR"
        Me.sprBank_Sheet1.Columns.Get(4).Width = 59.0!
        TextCellType27.MaxLength = 10
        Me.sprBank_Sheet1.Columns.Get(5).CellType = TextCellType27
        Me.sprBank_Sheet1.Columns.Get(5).Label = "MICR"
        Me.sprBank_Sheet1.Columns.Get(5).Width = 75.0!
        TextCellType28.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType28.MaxLength = 11
        Me.sprBank_Sheet1.Columns.Get(6).CellType = TextCellType28
        Me.sprBank_Sheet1.Columns.Get(6).Label = "IFSC Code"
        Me.sprBank_Sheet1.Columns.Get(6).Width = 91.0!
        Me.sprBank_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprBank_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprBank_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBank_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprBank_Sheet1.SelectionBackColor = System.Drawing.Color.Blue
        Me.sprBank_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBank_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        '  Reset the reference style back to A1.
        Me.sprBank_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Panel3, "")
        Me.Panel3.Controls.Add(Me.txtSearch)
        Me.Panel3.Controls.Add(Me.lblEmployer)
        Me.Panel3.Controls.Add(Me.btnClose)
        Me.Panel3.Controls.Add(Me.btnSave)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 609)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Panel3, True)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1307, 46)
        Me.Panel3.TabIndex = 7
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Panel3, "")
        '
        'txtSearch
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtSearch, "TextChanged")
        Me.txtSearch.Location = New System.Drawing.Point(715, 11)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtSearch, True)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(339, 22)
        Me.txtSearch.TabIndex = 37
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtSearch, "Text")
        '
        'lblEmployer
        '
        Me.lblEmployer.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblEmployer, "")
        Me.lblEmployer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployer.Location = New System.Drawing.Point(549, 15)
        Me.lblEmployer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblEmployer, True)
        Me.lblEmployer.Name = "lblEmployer"
        Me.lblEmployer.Size = New System.Drawing.Size(149, 17)
        Me.lblEmployer.TabIndex = 36
        Me.lblEmployer.Text = "Search in Employer"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblEmployer, "")
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnClose, "")
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(453, 7)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnClose, True)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(85, 33)
        Me.btnClose.TabIndex = 35
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnClose, "")
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnSave, "")
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(363, 7)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnSave, True)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(85, 33)
        Me.btnSave.TabIndex = 34
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnSave, "")
        '
        'frmMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1307, 655)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT- Master Details"
        Me.grbCity.ResumeLayout(False)
        CType(Me.sprCityandPIN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuRenameGroup.ResumeLayout(False)
        CType(Me.sprCityandPIN_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbGroup.ResumeLayout(False)
        CType(Me.sprSubGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSubGroup_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprGroup_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grbAudit.ResumeLayout(False)
        CType(Me.sprAuditorDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAuditorDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbEmployer.ResumeLayout(False)
        CType(Me.sprEmployer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprEmployer_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.grbDueDate.ResumeLayout(False)
        CType(Me.sprDueDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDueDate_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbWard.ResumeLayout(False)
        Me.grbWard.PerformLayout()
        CType(Me.sprWardList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprWardList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprWard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprWard_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbBank.ResumeLayout(False)
        CType(Me.sprBank, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBank_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
