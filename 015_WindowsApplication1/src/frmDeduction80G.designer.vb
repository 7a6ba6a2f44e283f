Partial Class frmDeduction80G
    Inherits System.Windows.Forms.Form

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
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeduction80G))
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType4 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType5 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType6 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType8 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Me.spr80GDtls = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.spr80GDtls_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalAmount = New System.Windows.Forms.TextBox()
        Me.txtDeductibleAmount = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnl80G = New System.Windows.Forms.Panel()
        Me.lbl80GLink = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PicReferesh = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Pnl80GGC = New System.Windows.Forms.Panel()
        Me.txtEligAmtCont80GGC = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTotCont80GGC = New System.Windows.Forms.TextBox()
        Me.txtTotContOth80GGC = New System.Windows.Forms.TextBox()
        Me.txtTotContCash80GGC = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnclose80GGC = New System.Windows.Forms.Button()
        Me.btnSave80GGC = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.spr80GGC = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GGC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.FormChangedComponent1 = New FormChangedComponent(Me.components)
        Me.pnl80GGA = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btn80GGAClose = New System.Windows.Forms.Button()
        Me.btn80GGASave = New System.Windows.Forms.Button()
        Me.spr80GGA = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GGA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Pnl80GGB = New System.Windows.Forms.Panel()
        Me.txtEligAmtCont80GGB = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTotCont80GGB = New System.Windows.Forms.TextBox()
        Me.txtTotContOth80GGB = New System.Windows.Forms.TextBox()
        Me.txtTotContCash80GGB = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnclose80GGB = New System.Windows.Forms.Button()
        Me.btnSave80GGB = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.spr80GGB = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GGB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        CType(Me.spr80GDtls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.spr80GDtls_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl80G.SuspendLayout()
        CType(Me.PicReferesh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnl80GGC.SuspendLayout()
        CType(Me.spr80GGC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr80GGC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl80GGA.SuspendLayout()
        CType(Me.spr80GGA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr80GGA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnl80GGB.SuspendLayout()
        CType(Me.spr80GGB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr80GGB_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'spr80GDtls
        '
        Me.spr80GDtls.About = "3.0.2004.2005"
        Me.spr80GDtls.AccessibleDescription = "spr80GDtls, Sheet1, Row 0, Column 0, "
        Me.spr80GDtls.BackColor = System.Drawing.Color.Transparent
        Me.spr80GDtls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.spr80GDtls, "")
        Me.spr80GDtls.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80GDtls.ContextMenuStrip = Me.ContextMenuStrip1
        Me.spr80GDtls.EditModeReplace = True
        Me.spr80GDtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GDtls.Location = New System.Drawing.Point(16, 4)
        Me.spr80GDtls.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.spr80GDtls, True)
        Me.spr80GDtls.Name = "spr80GDtls"
        Me.spr80GDtls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GDtls.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GDtls_Sheet1})
        Me.spr80GDtls.Size = New System.Drawing.Size(1325, 271)
        Me.spr80GDtls.TabIndex = 4
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GDtls.TextTipAppearance = TipAppearance1
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.spr80GDtls, "")
        Me.spr80GDtls.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GDtls.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'ContextMenuStrip1
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.ContextMenuStrip1, "")
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAdd, Me.mnuDelete, Me.mnuPreview, Me.mnuPrint})
        Me.FormChangedComponent1.SetMonitorForChanges(Me.ContextMenuStrip1, True)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(162, 100)
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.ContextMenuStrip1, "")
        '
        'mnuAdd
        '
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.Size = New System.Drawing.Size(161, 24)
        Me.mnuAdd.Text = "Add Rows"
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(161, 24)
        Me.mnuDelete.Text = "Delete Rows"
        '
        'mnuPreview
        '
        Me.mnuPreview.Name = "mnuPreview"
        Me.mnuPreview.Size = New System.Drawing.Size(161, 24)
        Me.mnuPreview.Text = "Preview"
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(161, 24)
        Me.mnuPrint.Text = "Print"
        '
        'spr80GDtls_Sheet1
        '
        Me.spr80GDtls_Sheet1.Reset()
        Me.spr80GDtls_Sheet1.SheetName = "Sheet1"
        Me.spr80GDtls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.spr80GDtls_Sheet1.ColumnCount = 14
        Me.spr80GDtls_Sheet1.RowCount = 5
        Me.spr80GDtls_Sheet1.Cells.Get(0, 0).Value = ""
        Me.spr80GDtls_Sheet1.Cells.Get(0, 10).Note = "ARN (Donation Ref. No.)(Upto 2025-26) Transaction Reference number for UPI transfer" & _
            " or Cheque number/ IMPS/ NEFT/ RTGS"
        Me.spr80GDtls_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Donation entitled for"
        Me.spr80GDtls_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Donations Made To (Donee Name)"
        Me.spr80GDtls_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount"
        Me.spr80GDtls_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Max Qualifying Amount"
        Me.spr80GDtls_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Deductible Amount"
        Me.spr80GDtls_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address"
        Me.spr80GDtls_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "City"
        Me.spr80GDtls_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "State"
        Me.spr80GDtls_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "PIN"
        Me.spr80GDtls_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "PAN"
        Me.spr80GDtls_Sheet1.ColumnHeader.Cells.Get(0, 10).RowSpan = 2
        Me.spr80GDtls_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "ARN (Donation Ref. No.)"
        Me.spr80GDtls_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Amount in Cash (Included in Total Donation)"
        Me.spr80GDtls_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Transaction Reference number for UPI transfer or Cheque number/ IMPS/ NEFT/ RTGS"
        Me.spr80GDtls_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "IFCS Code of Bank"
        Me.spr80GDtls_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GDtls_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80GDtls_Sheet1.ColumnHeader.Rows.Get(0).Height = 57.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"Andhra Pradesh Chief Minister Cyclone Relief Fund", "Approved University or Educational Institution of National Eminence", "Central Welfare Fund of the Air Force", "Central Welfare Fund of the Indian Naval Benevolent" & _
                    "", "Central Welfare Fund of the Army", "Clean Ganga Fund", "Chief Minister Relief Fund", "Donations having no monitory ceiling", "Donations deductible 100% of Qualifying amount", "Donations deductible 50% of Qualifying amount", "Donations deductible 100% of without Qualifying amount", "Donations deductible 50% of without Qualifying amount", "Indira Gandhi Memorial Trust", "Jawaharlal Nehru Memorial Fund", "Lieutenant Govt Relief Fund", "Maharashtra Chief Minister's Relief Fund", "National fund for control of Drug Abuse", "National Defence Fund", "National Children's Fund", "National Blood Transfusion Council and State " & _
                    "Council for Blood Transfusion", "National Foundation for Communal Harmony", "National Illness Assistance Fund", "National Sport Fund", "National Cultural Fund", "PM Cares Fund", "Prime Minister's Drought Relief Fund", "Prime Minister's National Relief Fund", "Prime Minister's Armenia Earthquake Relief Fund", "Rajiv Gandhi Foundation", "Swachh Bharat Kosh", "Technology Development and Application Fund", "Africa (Public Contribution-India) Fund", "State Govt f" & _
                    "or the Medical Relief to the Poor", "Zila Saksharta Samiti"}
        ComboBoxCellType1.ListWidth = 0
        ComboBoxCellType1.MaxDrop = 15
        ComboBoxCellType1.MaxLength = 500
        Me.spr80GDtls_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.spr80GDtls_Sheet1.Columns.Get(0).Label = "Donation entitled for"
        Me.spr80GDtls_Sheet1.Columns.Get(0).Width = 174.0!
        TextCellType1.MaxLength = 1000
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.spr80GDtls_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.spr80GDtls_Sheet1.Columns.Get(1).Label = "Donations Made To (Donee Name)"
        Me.spr80GDtls_Sheet1.Columns.Get(1).Width = 131.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        NumberCellType1.ShowSeparator = True
        Me.spr80GDtls_Sheet1.Columns.Get(2).CellType = NumberCellType1
        Me.spr80GDtls_Sheet1.Columns.Get(2).Label = "Amount"
        Me.spr80GDtls_Sheet1.Columns.Get(2).Width = 93.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.ShowSeparator = True
        Me.spr80GDtls_Sheet1.Columns.Get(3).CellType = NumberCellType2
        Me.spr80GDtls_Sheet1.Columns.Get(3).Label = "Max Qualifying Amount"
        Me.spr80GDtls_Sheet1.Columns.Get(3).Width = 98.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        NumberCellType3.ShowSeparator = True
        Me.spr80GDtls_Sheet1.Columns.Get(4).CellType = NumberCellType3
        Me.spr80GDtls_Sheet1.Columns.Get(4).Label = "Deductible Amount"
        Me.spr80GDtls_Sheet1.Columns.Get(4).Locked = True
        Me.spr80GDtls_Sheet1.Columns.Get(4).Width = 94.0!
        TextCellType2.MaxLength = 6000
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.spr80GDtls_Sheet1.Columns.Get(5).CellType = TextCellType2
        Me.spr80GDtls_Sheet1.Columns.Get(5).Label = "Address"
        Me.spr80GDtls_Sheet1.Columns.Get(5).Width = 167.0!
        TextCellType3.MaxLength = 6000
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.spr80GDtls_Sheet1.Columns.Get(6).CellType = TextCellType3
        Me.spr80GDtls_Sheet1.Columns.Get(6).Label = "City"
        Me.spr80GDtls_Sheet1.Columns.Get(6).Width = 122.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.ListWidth = 0
        ComboBoxCellType2.MaxDrop = 20
        Me.spr80GDtls_Sheet1.Columns.Get(7).CellType = ComboBoxCellType2
        Me.spr80GDtls_Sheet1.Columns.Get(7).Label = "State"
        Me.spr80GDtls_Sheet1.Columns.Get(7).Width = 112.0!
        TextCellType4.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType4.MaxLength = 6
        Me.spr80GDtls_Sheet1.Columns.Get(8).CellType = TextCellType4
        Me.spr80GDtls_Sheet1.Columns.Get(8).Label = "PIN"
        Me.spr80GDtls_Sheet1.Columns.Get(8).Width = 80.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "UUUUU####U"
        Me.spr80GDtls_Sheet1.Columns.Get(9).CellType = MaskCellType1
        Me.spr80GDtls_Sheet1.Columns.Get(9).Label = "PAN"
        Me.spr80GDtls_Sheet1.Columns.Get(9).Width = 93.0!
        Me.spr80GDtls_Sheet1.Columns.Get(10).CellType = TextCellType5
        Me.spr80GDtls_Sheet1.Columns.Get(10).Label = "ARN (Donation Ref. No.)"
        Me.spr80GDtls_Sheet1.Columns.Get(10).Width = 241.0!
        Me.spr80GDtls_Sheet1.Columns.Get(11).Label = "Amount in Cash (Included in Total Donation)"
        Me.spr80GDtls_Sheet1.Columns.Get(11).Width = 189.0!
        Me.spr80GDtls_Sheet1.Columns.Get(12).CellType = TextCellType6
        Me.spr80GDtls_Sheet1.Columns.Get(12).Label = "Transaction Reference number for UPI transfer or Cheque number/ IMPS/ NEFT/ RTGS"
        Me.spr80GDtls_Sheet1.Columns.Get(12).Width = 136.0!
        Me.spr80GDtls_Sheet1.Columns.Get(13).CellType = TextCellType7
        Me.spr80GDtls_Sheet1.Columns.Get(13).Label = "IFCS Code of Bank"
        Me.spr80GDtls_Sheet1.Columns.Get(13).Width = 123.0!
        Me.spr80GDtls_Sheet1.FrozenColumnCount = 1
        Me.spr80GDtls_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.spr80GDtls_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.spr80GDtls_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GDtls_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GDtls_Sheet1.Rows.Get(1).Height = 22.0!
        Me.spr80GDtls_Sheet1.Rows.Get(2).Height = 22.0!
        Me.spr80GDtls_Sheet1.Rows.Get(4).Height = 21.0!
        Me.spr80GDtls_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GDtls_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GDtls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr80GDtls.SetViewportLeftColumn(0, 0, 1)
        Me.spr80GDtls.SetActiveViewport(0, 0, -1)
        '
        'txtTotalAmount
        '
        Me.txtTotalAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotalAmount, "TextChanged")
        Me.txtTotalAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAmount.Location = New System.Drawing.Point(425, 294)
        Me.txtTotalAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotalAmount, True)
        Me.txtTotalAmount.Name = "txtTotalAmount"
        Me.txtTotalAmount.Size = New System.Drawing.Size(145, 24)
        Me.txtTotalAmount.TabIndex = 11
        Me.txtTotalAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotalAmount, "Text")
        '
        'txtDeductibleAmount
        '
        Me.txtDeductibleAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtDeductibleAmount, "TextChanged")
        Me.txtDeductibleAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeductibleAmount.Location = New System.Drawing.Point(579, 294)
        Me.txtDeductibleAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtDeductibleAmount, True)
        Me.txtDeductibleAmount.Name = "txtDeductibleAmount"
        Me.txtDeductibleAmount.Size = New System.Drawing.Size(145, 24)
        Me.txtDeductibleAmount.TabIndex = 12
        Me.txtDeductibleAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtDeductibleAmount, "Text")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label1, "")
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 356)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label1, True)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(968, 40)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label1, "")
        '
        'pnl80G
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.pnl80G, "")
        Me.pnl80G.Controls.Add(Me.lbl80GLink)
        Me.pnl80G.Controls.Add(Me.Label3)
        Me.pnl80G.Controls.Add(Me.PicReferesh)
        Me.pnl80G.Controls.Add(Me.Label2)
        Me.pnl80G.Controls.Add(Me.spr80GDtls)
        Me.pnl80G.Controls.Add(Me.btnClose)
        Me.pnl80G.Controls.Add(Me.btnSave)
        Me.pnl80G.Controls.Add(Me.Label1)
        Me.pnl80G.Controls.Add(Me.txtTotalAmount)
        Me.pnl80G.Controls.Add(Me.txtDeductibleAmount)
        Me.pnl80G.Location = New System.Drawing.Point(0, 0)
        Me.pnl80G.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.pnl80G, True)
        Me.pnl80G.Name = "pnl80G"
        Me.pnl80G.Size = New System.Drawing.Size(1356, 454)
        Me.pnl80G.TabIndex = 14
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.pnl80G, "")
        '
        'lbl80GLink
        '
        Me.lbl80GLink.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lbl80GLink, "")
        Me.lbl80GLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl80GLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl80GLink.ForeColor = System.Drawing.Color.DarkRed
        Me.lbl80GLink.Location = New System.Drawing.Point(25, 282)
        Me.lbl80GLink.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lbl80GLink, True)
        Me.lbl80GLink.Name = "lbl80GLink"
        Me.lbl80GLink.Size = New System.Drawing.Size(133, 18)
        Me.lbl80GLink.TabIndex = 299
        Me.lbl80GLink.Text = "Know about 80G"
        Me.lbl80GLink.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lbl80GLink, "")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label3, "")
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkRed
        Me.Label3.Location = New System.Drawing.Point(745, 297)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label3, True)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(525, 18)
        Me.Label3.TabIndex = 297
        Me.Label3.Text = "Entire amount  donated to the PM CARES Fund will be tax exempted."
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label3, "")
        '
        'PicReferesh
        '
        Me.PicReferesh.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.refresh
        Me.PicReferesh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicReferesh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.PicReferesh, "")
        Me.PicReferesh.Location = New System.Drawing.Point(431, 401)
        Me.PicReferesh.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.PicReferesh, True)
        Me.PicReferesh.Name = "PicReferesh"
        Me.PicReferesh.Size = New System.Drawing.Size(34, 24)
        Me.PicReferesh.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicReferesh.TabIndex = 296
        Me.PicReferesh.TabStop = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.PicReferesh, "")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label2, "")
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 329)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label2, True)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(902, 20)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = " Qualifying Amount =  ((Gross Total Income (not LTCG and STCG@111A) - Chaper VIA " & _
            "(80C to 80U not 80G)) of 10% )"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label2, "")
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnClose, "")
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(615, 401)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnClose, True)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(105, 28)
        Me.btnClose.TabIndex = 16
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnClose, "")
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnSave, "")
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(500, 401)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnSave, True)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(105, 28)
        Me.btnSave.TabIndex = 15
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnSave, "")
        '
        'Pnl80GGC
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Pnl80GGC, "")
        Me.Pnl80GGC.Controls.Add(Me.txtEligAmtCont80GGC)
        Me.Pnl80GGC.Controls.Add(Me.Label9)
        Me.Pnl80GGC.Controls.Add(Me.txtTotCont80GGC)
        Me.Pnl80GGC.Controls.Add(Me.txtTotContOth80GGC)
        Me.Pnl80GGC.Controls.Add(Me.txtTotContCash80GGC)
        Me.Pnl80GGC.Controls.Add(Me.Label8)
        Me.Pnl80GGC.Controls.Add(Me.Label7)
        Me.Pnl80GGC.Controls.Add(Me.Label6)
        Me.Pnl80GGC.Controls.Add(Me.btnclose80GGC)
        Me.Pnl80GGC.Controls.Add(Me.btnSave80GGC)
        Me.Pnl80GGC.Controls.Add(Me.Label5)
        Me.Pnl80GGC.Controls.Add(Me.spr80GGC)
        Me.Pnl80GGC.Location = New System.Drawing.Point(41, 473)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Pnl80GGC, True)
        Me.Pnl80GGC.Name = "Pnl80GGC"
        Me.Pnl80GGC.Size = New System.Drawing.Size(347, 427)
        Me.Pnl80GGC.TabIndex = 18
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Pnl80GGC, "")
        Me.Pnl80GGC.Visible = False
        '
        'txtEligAmtCont80GGC
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtEligAmtCont80GGC, "TextChanged")
        Me.txtEligAmtCont80GGC.Location = New System.Drawing.Point(917, 326)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtEligAmtCont80GGC, True)
        Me.txtEligAmtCont80GGC.Name = "txtEligAmtCont80GGC"
        Me.txtEligAmtCont80GGC.Size = New System.Drawing.Size(172, 22)
        Me.txtEligAmtCont80GGC.TabIndex = 27
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtEligAmtCont80GGC, "Text")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label9, "")
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(913, 291)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label9, True)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(247, 17)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Total Eligible Amt of Contribution"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label9, "")
        '
        'txtTotCont80GGC
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotCont80GGC, "TextChanged")
        Me.txtTotCont80GGC.Location = New System.Drawing.Point(702, 326)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotCont80GGC, True)
        Me.txtTotCont80GGC.Name = "txtTotCont80GGC"
        Me.txtTotCont80GGC.Size = New System.Drawing.Size(172, 22)
        Me.txtTotCont80GGC.TabIndex = 25
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotCont80GGC, "Text")
        '
        'txtTotContOth80GGC
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotContOth80GGC, "TextChanged")
        Me.txtTotContOth80GGC.Location = New System.Drawing.Point(332, 326)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotContOth80GGC, True)
        Me.txtTotContOth80GGC.Name = "txtTotContOth80GGC"
        Me.txtTotContOth80GGC.Size = New System.Drawing.Size(172, 22)
        Me.txtTotContOth80GGC.TabIndex = 24
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotContOth80GGC, "Text")
        '
        'txtTotContCash80GGC
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotContCash80GGC, "TextChanged")
        Me.txtTotContCash80GGC.Location = New System.Drawing.Point(24, 326)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotContCash80GGC, True)
        Me.txtTotContCash80GGC.Name = "txtTotContCash80GGC"
        Me.txtTotContCash80GGC.Size = New System.Drawing.Size(172, 22)
        Me.txtTotContCash80GGC.TabIndex = 23
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotContCash80GGC, "Text")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label8, "")
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(698, 291)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label8, True)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(138, 17)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Total Contribution"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label8, "")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label7, "")
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(328, 291)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label7, True)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(286, 17)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Total Amt.of Contribution(Other Mode)"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label7, "")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label6, "")
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(20, 291)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label6, True)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(237, 17)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Total Amt.of Contribution(Cash)"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label6, "")
        '
        'btnclose80GGC
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnclose80GGC, "")
        Me.btnclose80GGC.Location = New System.Drawing.Point(525, 370)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnclose80GGC, True)
        Me.btnclose80GGC.Name = "btnclose80GGC"
        Me.btnclose80GGC.Size = New System.Drawing.Size(75, 23)
        Me.btnclose80GGC.TabIndex = 19
        Me.btnclose80GGC.Text = "&Close"
        Me.btnclose80GGC.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnclose80GGC, "")
        '
        'btnSave80GGC
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnSave80GGC, "")
        Me.btnSave80GGC.Location = New System.Drawing.Point(376, 370)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnSave80GGC, True)
        Me.btnSave80GGC.Name = "btnSave80GGC"
        Me.btnSave80GGC.Size = New System.Drawing.Size(75, 23)
        Me.btnSave80GGC.TabIndex = 18
        Me.btnSave80GGC.Text = "&Save"
        Me.btnSave80GGC.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnSave80GGC, "")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label5, "")
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(20, 17)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label5, True)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(566, 20)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Schedule 80GGC-Details of contributions made to political parties"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label5, "")
        '
        'spr80GGC
        '
        Me.spr80GGC.About = "3.0.2004.2005"
        Me.spr80GGC.AccessibleDescription = "spr80GGC, Sheet1, Row 0, Column 0, "
        Me.spr80GGC.BackColor = System.Drawing.Color.Transparent
        Me.spr80GGC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.spr80GGC, "")
        Me.spr80GGC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80GGC.ContextMenuStrip = Me.ContextMenuStrip1
        Me.spr80GGC.EditModeReplace = True
        Me.spr80GGC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GGC.Location = New System.Drawing.Point(20, 46)
        Me.spr80GGC.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.spr80GGC, True)
        Me.spr80GGC.Name = "spr80GGC"
        Me.spr80GGC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GGC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GGC_Sheet1})
        Me.spr80GGC.Size = New System.Drawing.Size(1389, 225)
        Me.spr80GGC.TabIndex = 16
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GGC.TextTipAppearance = TipAppearance3
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.spr80GGC, "")
        Me.spr80GGC.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'spr80GGC_Sheet1
        '
        Me.spr80GGC_Sheet1.Reset()
        Me.spr80GGC_Sheet1.SheetName = "Sheet1"
        Me.spr80GGC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.spr80GGC_Sheet1.ColumnCount = 9
        Me.spr80GGC_Sheet1.RowCount = 3
        Me.spr80GGC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Date"
        Me.spr80GGC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount of Contribution(Cash)"
        Me.spr80GGC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount of Contribution (Other Mode)"
        Me.spr80GGC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Total Contribution"
        Me.spr80GGC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Eligible Amount of contribution"
        Me.spr80GGC_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Transaction Reference number for UPI transfer or Cheque no./IMPS/NEFT/RTGS"
        Me.spr80GGC_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "IFS Code of Bank"
        Me.spr80GGC_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Name of the political party"
        Me.spr80GGC_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "PAN of the political party"
        Me.spr80GGC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GGC_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GGC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80GGC_Sheet1.ColumnHeader.Rows.Get(0).Height = 62.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "##/##/####"
        Me.spr80GGC_Sheet1.Columns.Get(0).CellType = MaskCellType3
        Me.spr80GGC_Sheet1.Columns.Get(0).Label = "Date"
        Me.spr80GGC_Sheet1.Columns.Get(0).Width = 136.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = 0.0R
        Me.spr80GGC_Sheet1.Columns.Get(1).CellType = NumberCellType5
        Me.spr80GGC_Sheet1.Columns.Get(1).Label = "Amount of Contribution(Cash)"
        Me.spr80GGC_Sheet1.Columns.Get(1).Width = 84.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = 0.0R
        Me.spr80GGC_Sheet1.Columns.Get(2).CellType = NumberCellType6
        Me.spr80GGC_Sheet1.Columns.Get(2).Label = "Amount of Contribution (Other Mode)"
        Me.spr80GGC_Sheet1.Columns.Get(2).Width = 131.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = 0.0R
        Me.spr80GGC_Sheet1.Columns.Get(3).CellType = NumberCellType7
        Me.spr80GGC_Sheet1.Columns.Get(3).Label = "Total Contribution"
        Me.spr80GGC_Sheet1.Columns.Get(3).Locked = True
        Me.spr80GGC_Sheet1.Columns.Get(3).Width = 131.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = 0.0R
        Me.spr80GGC_Sheet1.Columns.Get(4).CellType = NumberCellType8
        Me.spr80GGC_Sheet1.Columns.Get(4).Label = "Eligible Amount of contribution"
        Me.spr80GGC_Sheet1.Columns.Get(4).Width = 129.0!
        TextCellType9.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.spr80GGC_Sheet1.Columns.Get(5).CellType = TextCellType9
        Me.spr80GGC_Sheet1.Columns.Get(5).Label = "Transaction Reference number for UPI transfer or Cheque no./IMPS/NEFT/RTGS"
        Me.spr80GGC_Sheet1.Columns.Get(5).Width = 180.0!
        TextCellType10.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType10.MaxLength = 11
        Me.spr80GGC_Sheet1.Columns.Get(6).CellType = TextCellType10
        Me.spr80GGC_Sheet1.Columns.Get(6).Label = "IFS Code of Bank"
        Me.spr80GGC_Sheet1.Columns.Get(6).Width = 164.0!
        Me.spr80GGC_Sheet1.Columns.Get(7).CellType = TextCellType11
        Me.spr80GGC_Sheet1.Columns.Get(7).Label = "Name of the political party"
        Me.spr80GGC_Sheet1.Columns.Get(7).Width = 101.0!
        MaskCellType4.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType4.Mask = "UUUUU####U"
        Me.spr80GGC_Sheet1.Columns.Get(8).CellType = MaskCellType4
        Me.spr80GGC_Sheet1.Columns.Get(8).Label = "PAN of the political party"
        Me.spr80GGC_Sheet1.Columns.Get(8).Width = 96.0!
        Me.spr80GGC_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.spr80GGC_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr80GGC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GGC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GGC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GGC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GGC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'pnl80GGA
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.pnl80GGA, "")
        Me.pnl80GGA.Controls.Add(Me.Label4)
        Me.pnl80GGA.Controls.Add(Me.btn80GGAClose)
        Me.pnl80GGA.Controls.Add(Me.btn80GGASave)
        Me.pnl80GGA.Controls.Add(Me.spr80GGA)
        Me.pnl80GGA.Location = New System.Drawing.Point(773, 353)
        Me.pnl80GGA.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.pnl80GGA, True)
        Me.pnl80GGA.Name = "pnl80GGA"
        Me.pnl80GGA.Size = New System.Drawing.Size(215, 68)
        Me.pnl80GGA.TabIndex = 15
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.pnl80GGA, "")
        '
        'Label4
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label4, "")
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(4, 290)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label4, True)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(548, 54)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Note - w.e.f. 01.06.2020, the eligible limit of Donation in cash is changed from " & _
            "Rs. 10,000 to Rs. 2,000. Hence date field is inserted to capture date of donatio" & _
            "n in cash "
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label4, "")
        '
        'btn80GGAClose
        '
        Me.btn80GGAClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btn80GGAClose, "")
        Me.btn80GGAClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn80GGAClose.Location = New System.Drawing.Point(673, 294)
        Me.btn80GGAClose.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btn80GGAClose, True)
        Me.btn80GGAClose.Name = "btn80GGAClose"
        Me.btn80GGAClose.Size = New System.Drawing.Size(105, 28)
        Me.btn80GGAClose.TabIndex = 18
        Me.btn80GGAClose.Text = "&Close"
        Me.btn80GGAClose.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btn80GGAClose, "")
        '
        'btn80GGASave
        '
        Me.btn80GGASave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btn80GGASave, "")
        Me.btn80GGASave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn80GGASave.Location = New System.Drawing.Point(559, 294)
        Me.btn80GGASave.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btn80GGASave, True)
        Me.btn80GGASave.Name = "btn80GGASave"
        Me.btn80GGASave.Size = New System.Drawing.Size(105, 28)
        Me.btn80GGASave.TabIndex = 17
        Me.btn80GGASave.Text = "&Save"
        Me.btn80GGASave.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btn80GGASave, "")
        '
        'spr80GGA
        '
        Me.spr80GGA.About = "3.0.2004.2005"
        Me.spr80GGA.AccessibleDescription = "spr80GGA, Sheet1, Row 0, Column 0, "
        Me.spr80GGA.BackColor = System.Drawing.Color.Transparent
        Me.spr80GGA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.spr80GGA, "")
        Me.spr80GGA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80GGA.ContextMenuStrip = Me.ContextMenuStrip1
        Me.spr80GGA.EditModeReplace = True
        Me.spr80GGA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GGA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr80GGA.Location = New System.Drawing.Point(4, 4)
        Me.spr80GGA.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.spr80GGA, True)
        Me.spr80GGA.Name = "spr80GGA"
        Me.spr80GGA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GGA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GGA_Sheet1})
        Me.spr80GGA.Size = New System.Drawing.Size(1354, 283)
        Me.spr80GGA.TabIndex = 5
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GGA.TextTipAppearance = TipAppearance5
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.spr80GGA, "")
        Me.spr80GGA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr80GGA.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'spr80GGA_Sheet1
        '
        Me.spr80GGA_Sheet1.Reset()
        Me.spr80GGA_Sheet1.SheetName = "Sheet1"
        Me.spr80GGA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.spr80GGA_Sheet1.ColumnCount = 12
        Me.spr80GGA_Sheet1.RowCount = 3
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Relevant Caluse under which deduction is claimed"
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name of Donee"
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount of donation (Cash)"
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount of donation (Other Mode)"
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Total Donation"
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Eligible Amount of donation"
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "PAN of Donee"
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Address"
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "City/Town/District"
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "State"
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Pincode"
        Me.spr80GGA_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "If Donation in Cash then enter Date"
        Me.spr80GGA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GGA_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GGA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80GGA_Sheet1.ColumnHeader.Rows.Get(0).Height = 62.0!
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType4.ItemData = New String() {"80GGA2a", "80GGA2aa", "80GGA2b", "80GGA2bb", "80GGA2c", "80GGA2cc", "80GGA2d", "80GGA2e"}
        ComboBoxCellType4.Items = New String() {"80GGA(2)(a) - Sum paid to Research Association or University, college or other instit" & _
                    "ution for Scientific Research", "80GGA(2)(aa) - Sum paid to Research Association or University, college or other instit" & _
                    "ution for Social science or Statistical Research", "80GGA(2)(b) - Sum paid to an association or institution for Rural Development", "80GGA(2)(bb) - Sum paid to PSU or Local Authority or an association or institution a" & _
                    "pproved by the National Committee for carrying out any eligible project", "80GGA(2)(c) - Sum paid to an association or institution for Conservation of Na" & _
                    "tural Resources or for afforestation", "80GGA(2)(cc) - Sum paid for Afforestation, to the funds, which are notified by " & _
                    "Central Govt.", "80GGA(2)(d) - Sum paid for Rural Development to the funds, which are notified by Centra" & _
                    "l Govt.", "80GGA(2)(e) - Sum paid to National Urban Poverty Eradication Fund as setup and notifi" & _
                    "ed by Central Govt."}
        ComboBoxCellType4.ListWidth = 0
        ComboBoxCellType4.MaxDrop = 15
        ComboBoxCellType4.MaxLength = 500
        Me.spr80GGA_Sheet1.Columns.Get(0).CellType = ComboBoxCellType4
        Me.spr80GGA_Sheet1.Columns.Get(0).Label = "Relevant Caluse under which deduction is claimed"
        Me.spr80GGA_Sheet1.Columns.Get(0).Width = 142.0!
        Me.spr80GGA_Sheet1.Columns.Get(1).Label = "Name of Donee"
        Me.spr80GGA_Sheet1.Columns.Get(1).Width = 136.0!
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = 0.0R
        Me.spr80GGA_Sheet1.Columns.Get(2).CellType = NumberCellType9
        Me.spr80GGA_Sheet1.Columns.Get(2).Label = "Amount of donation (Cash)"
        Me.spr80GGA_Sheet1.Columns.Get(2).Width = 84.0!
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = 0.0R
        Me.spr80GGA_Sheet1.Columns.Get(3).CellType = NumberCellType10
        Me.spr80GGA_Sheet1.Columns.Get(3).Label = "Amount of donation (Other Mode)"
        Me.spr80GGA_Sheet1.Columns.Get(3).Width = 84.0!
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = 0.0R
        Me.spr80GGA_Sheet1.Columns.Get(4).CellType = NumberCellType11
        Me.spr80GGA_Sheet1.Columns.Get(4).Label = "Total Donation"
        Me.spr80GGA_Sheet1.Columns.Get(4).Locked = True
        Me.spr80GGA_Sheet1.Columns.Get(4).Width = 86.0!
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = 0.0R
        Me.spr80GGA_Sheet1.Columns.Get(5).CellType = NumberCellType12
        Me.spr80GGA_Sheet1.Columns.Get(5).Label = "Eligible Amount of donation"
        Me.spr80GGA_Sheet1.Columns.Get(5).Width = 80.0!
        MaskCellType5.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType5.Mask = "UUUUU####U"
        Me.spr80GGA_Sheet1.Columns.Get(6).CellType = MaskCellType5
        Me.spr80GGA_Sheet1.Columns.Get(6).Label = "PAN of Donee"
        Me.spr80GGA_Sheet1.Columns.Get(7).CellType = TextCellType12
        Me.spr80GGA_Sheet1.Columns.Get(7).Label = "Address"
        Me.spr80GGA_Sheet1.Columns.Get(8).CellType = TextCellType13
        Me.spr80GGA_Sheet1.Columns.Get(8).Label = "City/Town/District"
        Me.spr80GGA_Sheet1.Columns.Get(8).Width = 89.0!
        Me.spr80GGA_Sheet1.Columns.Get(9).Label = "State"
        Me.spr80GGA_Sheet1.Columns.Get(9).Width = 80.0!
        TextCellType14.MaxLength = 8
        Me.spr80GGA_Sheet1.Columns.Get(10).CellType = TextCellType14
        Me.spr80GGA_Sheet1.Columns.Get(10).Label = "Pincode"
        Me.spr80GGA_Sheet1.Columns.Get(10).Width = 66.0!
        MaskCellType6.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType6.Mask = "##/##/####"
        Me.spr80GGA_Sheet1.Columns.Get(11).CellType = MaskCellType6
        Me.spr80GGA_Sheet1.Columns.Get(11).Label = "If Donation in Cash then enter Date"
        Me.spr80GGA_Sheet1.Columns.Get(11).Width = 121.0!
        Me.spr80GGA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.spr80GGA_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr80GGA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GGA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GGA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GGA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GGA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'Pnl80GGB
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Pnl80GGB, "")
        Me.Pnl80GGB.Controls.Add(Me.txtEligAmtCont80GGB)
        Me.Pnl80GGB.Controls.Add(Me.Label10)
        Me.Pnl80GGB.Controls.Add(Me.txtTotCont80GGB)
        Me.Pnl80GGB.Controls.Add(Me.txtTotContOth80GGB)
        Me.Pnl80GGB.Controls.Add(Me.txtTotContCash80GGB)
        Me.Pnl80GGB.Controls.Add(Me.Label11)
        Me.Pnl80GGB.Controls.Add(Me.Label12)
        Me.Pnl80GGB.Controls.Add(Me.Label13)
        Me.Pnl80GGB.Controls.Add(Me.btnclose80GGB)
        Me.Pnl80GGB.Controls.Add(Me.btnSave80GGB)
        Me.Pnl80GGB.Controls.Add(Me.Label14)
        Me.Pnl80GGB.Controls.Add(Me.spr80GGB)
        Me.Pnl80GGB.Location = New System.Drawing.Point(417, 473)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Pnl80GGB, True)
        Me.Pnl80GGB.Name = "Pnl80GGB"
        Me.Pnl80GGB.Size = New System.Drawing.Size(1359, 427)
        Me.Pnl80GGB.TabIndex = 19
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Pnl80GGB, "")
        Me.Pnl80GGB.Visible = False
        '
        'txtEligAmtCont80GGB
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtEligAmtCont80GGB, "TextChanged")
        Me.txtEligAmtCont80GGB.Location = New System.Drawing.Point(917, 326)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtEligAmtCont80GGB, True)
        Me.txtEligAmtCont80GGB.Name = "txtEligAmtCont80GGB"
        Me.txtEligAmtCont80GGB.Size = New System.Drawing.Size(172, 22)
        Me.txtEligAmtCont80GGB.TabIndex = 27
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtEligAmtCont80GGB, "Text")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label10, "")
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(913, 291)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label10, True)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(247, 17)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Total Eligible Amt of Contribution"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label10, "")
        '
        'txtTotCont80GGB
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotCont80GGB, "TextChanged")
        Me.txtTotCont80GGB.Location = New System.Drawing.Point(702, 326)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotCont80GGB, True)
        Me.txtTotCont80GGB.Name = "txtTotCont80GGB"
        Me.txtTotCont80GGB.Size = New System.Drawing.Size(172, 22)
        Me.txtTotCont80GGB.TabIndex = 25
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotCont80GGB, "Text")
        '
        'txtTotContOth80GGB
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotContOth80GGB, "TextChanged")
        Me.txtTotContOth80GGB.Location = New System.Drawing.Point(332, 326)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotContOth80GGB, True)
        Me.txtTotContOth80GGB.Name = "txtTotContOth80GGB"
        Me.txtTotContOth80GGB.Size = New System.Drawing.Size(172, 22)
        Me.txtTotContOth80GGB.TabIndex = 24
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotContOth80GGB, "Text")
        '
        'txtTotContCash80GGB
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotContCash80GGB, "TextChanged")
        Me.txtTotContCash80GGB.Location = New System.Drawing.Point(24, 326)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotContCash80GGB, True)
        Me.txtTotContCash80GGB.Name = "txtTotContCash80GGB"
        Me.txtTotContCash80GGB.Size = New System.Drawing.Size(172, 22)
        Me.txtTotContCash80GGB.TabIndex = 23
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotContCash80GGB, "Text")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label11, "")
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(698, 291)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label11, True)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(138, 17)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Total Contribution"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label11, "")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label12, "")
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(328, 291)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label12, True)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(286, 17)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Total Amt.of Contribution(Other Mode)"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label12, "")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label13, "")
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(20, 291)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label13, True)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(237, 17)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "Total Amt.of Contribution(Cash)"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label13, "")
        '
        'btnclose80GGB
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnclose80GGB, "")
        Me.btnclose80GGB.Location = New System.Drawing.Point(525, 370)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnclose80GGB, True)
        Me.btnclose80GGB.Name = "btnclose80GGB"
        Me.btnclose80GGB.Size = New System.Drawing.Size(75, 23)
        Me.btnclose80GGB.TabIndex = 19
        Me.btnclose80GGB.Text = "&Close"
        Me.btnclose80GGB.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnclose80GGB, "")
        '
        'btnSave80GGB
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnSave80GGB, "")
        Me.btnSave80GGB.Location = New System.Drawing.Point(376, 370)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnSave80GGB, True)
        Me.btnSave80GGB.Name = "btnSave80GGB"
        Me.btnSave80GGB.Size = New System.Drawing.Size(75, 23)
        Me.btnSave80GGB.TabIndex = 18
        Me.btnSave80GGB.Text = "&Save"
        Me.btnSave80GGB.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnSave80GGB, "")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label14, "")
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(20, 17)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label14, True)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(687, 20)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "Schedule 80GGB-Details of contributions made by companies to political parties"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label14, "")
        '
        'spr80GGB
        '
        Me.spr80GGB.About = "3.0.2004.2005"
        Me.spr80GGB.AccessibleDescription = "spr80GGC, Sheet1, Row 0, Column 0, "
        Me.spr80GGB.BackColor = System.Drawing.Color.Transparent
        Me.spr80GGB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.spr80GGB, "")
        Me.spr80GGB.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr80GGB.ContextMenuStrip = Me.ContextMenuStrip1
        Me.spr80GGB.EditModeReplace = True
        Me.spr80GGB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GGB.Location = New System.Drawing.Point(20, 46)
        Me.spr80GGB.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.spr80GGB, True)
        Me.spr80GGB.Name = "spr80GGB"
        Me.spr80GGB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GGB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GGB_Sheet1})
        Me.spr80GGB.Size = New System.Drawing.Size(1389, 225)
        Me.spr80GGB.TabIndex = 16
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GGB.TextTipAppearance = TipAppearance6
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.spr80GGB, "")
        Me.spr80GGB.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'spr80GGB_Sheet1
        '
        Me.spr80GGB_Sheet1.Reset()
        Me.spr80GGB_Sheet1.SheetName = "Sheet1"
        Me.spr80GGB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.spr80GGB_Sheet1.ColumnCount = 9
        Me.spr80GGB_Sheet1.RowCount = 3
        Me.spr80GGB_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Date"
        Me.spr80GGB_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount of Contribution(Cash)"
        Me.spr80GGB_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Amount of Contribution (Other Mode)"
        Me.spr80GGB_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Total Contribution"
        Me.spr80GGB_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Eligible Amount of contribution"
        Me.spr80GGB_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Transaction Reference number for UPI transfer or Cheque no./IMPS/NEFT/RTGS"
        Me.spr80GGB_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "IFS Code of Bank"
        Me.spr80GGB_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Name of the political party"
        Me.spr80GGB_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "PAN of the political party"
        Me.spr80GGB_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GGB_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GGB_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80GGB_Sheet1.ColumnHeader.Rows.Get(0).Height = 62.0!
        MaskCellType7.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType7.Mask = "##/##/####"
        Me.spr80GGB_Sheet1.Columns.Get(0).CellType = MaskCellType7
        Me.spr80GGB_Sheet1.Columns.Get(0).Label = "Date"
        Me.spr80GGB_Sheet1.Columns.Get(0).Width = 136.0!
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = 0.0R
        Me.spr80GGB_Sheet1.Columns.Get(1).CellType = NumberCellType13
        Me.spr80GGB_Sheet1.Columns.Get(1).Label = "Amount of Contribution(Cash)"
        Me.spr80GGB_Sheet1.Columns.Get(1).Width = 84.0!
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = 0.0R
        Me.spr80GGB_Sheet1.Columns.Get(2).CellType = NumberCellType14
        Me.spr80GGB_Sheet1.Columns.Get(2).Label = "Amount of Contribution (Other Mode)"
        Me.spr80GGB_Sheet1.Columns.Get(2).Width = 131.0!
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = 0.0R
        Me.spr80GGB_Sheet1.Columns.Get(3).CellType = NumberCellType15
        Me.spr80GGB_Sheet1.Columns.Get(3).Label = "Total Contribution"
        Me.spr80GGB_Sheet1.Columns.Get(3).Locked = True
        Me.spr80GGB_Sheet1.Columns.Get(3).Width = 131.0!
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = 0.0R
        Me.spr80GGB_Sheet1.Columns.Get(4).CellType = NumberCellType16
        Me.spr80GGB_Sheet1.Columns.Get(4).Label = "Eligible Amount of contribution"
        Me.spr80GGB_Sheet1.Columns.Get(4).Width = 129.0!
        TextCellType15.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.spr80GGB_Sheet1.Columns.Get(5).CellType = TextCellType15
        Me.spr80GGB_Sheet1.Columns.Get(5).Label = "Transaction Reference number for UPI transfer or Cheque no./IMPS/NEFT/RTGS"
        Me.spr80GGB_Sheet1.Columns.Get(5).Width = 180.0!
        TextCellType16.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType16.MaxLength = 11
        Me.spr80GGB_Sheet1.Columns.Get(6).CellType = TextCellType16
        Me.spr80GGB_Sheet1.Columns.Get(6).Label = "IFS Code of Bank"
        Me.spr80GGB_Sheet1.Columns.Get(6).Width = 164.0!
        Me.spr80GGB_Sheet1.Columns.Get(7).CellType = TextCellType17
        Me.spr80GGB_Sheet1.Columns.Get(7).Label = "Name of the political party"
        Me.spr80GGB_Sheet1.Columns.Get(7).Width = 101.0!
        MaskCellType8.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType8.Mask = "UUUUU####U"
        Me.spr80GGB_Sheet1.Columns.Get(8).CellType = MaskCellType8
        Me.spr80GGB_Sheet1.Columns.Get(8).Label = "PAN of the political party"
        Me.spr80GGB_Sheet1.Columns.Get(8).Width = 96.0!
        Me.spr80GGB_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.spr80GGB_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr80GGB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GGB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GGB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GGB_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GGB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'frmDeduction80G
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1364, 1036)
        Me.Controls.Add(Me.Pnl80GGB)
        Me.Controls.Add(Me.Pnl80GGC)
        Me.Controls.Add(Me.pnl80G)
        Me.Controls.Add(Me.pnl80GGA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmDeduction80G"
        Me.Text = "Deduction 80G Details"
        CType(Me.spr80GDtls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.spr80GDtls_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl80G.ResumeLayout(False)
        Me.pnl80G.PerformLayout()
        CType(Me.PicReferesh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnl80GGC.ResumeLayout(False)
        Me.Pnl80GGC.PerformLayout()
        CType(Me.spr80GGC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80GGC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl80GGA.ResumeLayout(False)
        CType(Me.spr80GGA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80GGA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnl80GGB.ResumeLayout(False)
        Me.Pnl80GGB.PerformLayout()
        CType(Me.spr80GGB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80GGB_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
