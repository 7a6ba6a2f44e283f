<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeduction80G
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
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeduction80G))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PicReferesh = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.FormChangedComponent1 = New FormChangedComponent(Me.components)
        Me.pnl80GGA = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btn80GGAClose = New System.Windows.Forms.Button()
        Me.btn80GGASave = New System.Windows.Forms.Button()
        Me.spr80GGA = New FarPoint.Win.Spread.FpSpread()
        Me.spr80GGA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        CType(Me.spr80GDtls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.spr80GDtls_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl80G.SuspendLayout()
        CType(Me.PicReferesh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl80GGA.SuspendLayout()
        CType(Me.spr80GGA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr80GGA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.spr80GDtls.Size = New System.Drawing.Size(1325, 283)
        Me.spr80GDtls.TabIndex = 4
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GDtls.TextTipAppearance = TipAppearance1
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.spr80GDtls, "")
        Me.spr80GDtls.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr80GDtls.VisualStyles = FarPoint.Win.VisualStyles.Off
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
        Me.spr80GDtls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr80GDtls_Sheet1.ColumnCount = 12
        Me.spr80GDtls_Sheet1.RowCount = 5
        Me.spr80GDtls_Sheet1.Cells.Get(0, 0).Value = ""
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
        Me.spr80GDtls_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "ARN (Donation Ref. No.)"
        Me.spr80GDtls_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Amount in Cash (Included in Total Donation)"
        Me.spr80GDtls_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GDtls_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80GDtls_Sheet1.ColumnHeader.Rows.Get(0).Height = 61.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"Andhra Pradesh Chief Minister Cyclone Relief Fund", "Approved University or Educational Institution of National Eminence", "Central Welfare Fund of the Air Force", "Central Welfare Fund of the Indian Naval Benevolent", "Central Welfare Fund of the Army", "Clean Ganga Fund", "Chief Minister Relief Fund", "Donations having no monitory ceiling", "Donations deductible 100% of Qualifying amount", "Donations deductible 50% of Qualifying amount", "Indira Gandhi Memorial Trust", "Jawaharlal Nehru Memorial Fund", "Lieutenant Govt Relief Fund", "Maharashtra Chief Minister's Relief Fund", "National fund for control of Drug Abuse", "National Defence Fund", "National Children's Fund", "National Blood Transfusion Council and State Council for Blood Transfusion", "National Foundation for Communal Harmony", "National Illness Assistance Fund", "National Sport Fund", "National Cultural Fund", "PM Cares Fund", "Prime Minister's Drought Relief Fund", "Prime Minister's National Relief Fund", "Prime Minister's Armenia Earthquake Relief Fund", "Rajiv Gandhi Foundation", "Swachh Bharat Kosh", "Technology Development and Application Fund", "Africa (Public Contribution-India) Fund", "State Govt for the Medical Relief to the Poor", "Zila Saksharta Samiti"}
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
        Me.spr80GDtls_Sheet1.Columns.Get(10).Width = 84.0!
        Me.spr80GDtls_Sheet1.Columns.Get(11).Label = "Amount in Cash (Included in Total Donation)"
        Me.spr80GDtls_Sheet1.Columns.Get(11).Width = 144.0!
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
        Me.spr80GDtls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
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
        Me.pnl80G.Size = New System.Drawing.Size(1356, 481)
        Me.pnl80G.TabIndex = 14
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.pnl80G, "")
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
        Me.PicReferesh.BackgroundImage = My.Resources.Resources.refresh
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
        Me.Label2.Text = " Qualifying Amount =  ((Gross Total Income (not LTCG and STCG@111A) - Chaper VIA " &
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
        Me.Label4.Text = "Note - w.e.f. 01.06.2020, the eligible limit of Donation in cash is changed from " &
    "Rs. 10,000 to Rs. 2,000. Hence date field is inserted to capture date of donation" &
    " in cash "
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
        Me.spr80GGA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GGA.Location = New System.Drawing.Point(4, 4)
        Me.spr80GGA.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.spr80GGA, True)
        Me.spr80GGA.Name = "spr80GGA"
        Me.spr80GGA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr80GGA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr80GGA_Sheet1})
        Me.spr80GGA.Size = New System.Drawing.Size(1354, 283)
        Me.spr80GGA.TabIndex = 5
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GGA.TextTipAppearance = TipAppearance2
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.spr80GGA, "")
        Me.spr80GGA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GGA.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'spr80GGA_Sheet1
        '
        Me.spr80GGA_Sheet1.Reset()
        Me.spr80GGA_Sheet1.SheetName = "Sheet1"
        Me.spr80GGA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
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
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType3.ItemData = New String() {"80GGA2a", "80GGA2aa", "80GGA2b", "80GGA2bb", "80GGA2c", "80GGA2cc", "80GGA2d", "80GGA2e"}
        ComboBoxCellType3.Items = New String() {"80GGA(2)(a) - Sum paid to Research Association or University, college or other institution for" &
        " Scientific Research", "80GGA(2)(aa) - Sum paid to Research Association or University, college or other instit" &
        "ution for Social science or Statistical Research", "80GGA(2)(b) - Sum paid to an association or institution for Rural Development", "80GGA(2)(bb) - Sum paid to PSU or Local Authority or an association or institution " &
        "approved by the National Committee for carrying out any eligible project", "80GGA(2)(c) - Sum paid to an association or institution for Conservation of Natu" &
        "ral Resources or for afforestation", "80GGA(2)(cc) - Sum paid for Afforestation, to the funds, which are notified by" &
        " Central Govt.", "80GGA(2)(d) - Sum paid for Rural Development to the funds, which are notifie" &
        "d by Central Govt.", "80GGA(2)(e) - Sum paid to National Urban Poverty Eradication Fund as setu" &
        "p and notified by Central Govt."}
        ComboBoxCellType3.ListWidth = 0
        ComboBoxCellType3.MaxDrop = 15
        ComboBoxCellType3.MaxLength = 500
        Me.spr80GGA_Sheet1.Columns.Get(0).CellType = ComboBoxCellType3
        Me.spr80GGA_Sheet1.Columns.Get(0).Label = "Relevant Caluse under which deduction is claimed"
        Me.spr80GGA_Sheet1.Columns.Get(0).Width = 142.0!
        Me.spr80GGA_Sheet1.Columns.Get(1).Label = "Name of Donee"
        Me.spr80GGA_Sheet1.Columns.Get(1).Width = 136.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = 0.0R
        Me.spr80GGA_Sheet1.Columns.Get(2).CellType = NumberCellType4
        Me.spr80GGA_Sheet1.Columns.Get(2).Label = "Amount of donation (Cash)"
        Me.spr80GGA_Sheet1.Columns.Get(2).Width = 84.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = 0.0R
        Me.spr80GGA_Sheet1.Columns.Get(3).CellType = NumberCellType5
        Me.spr80GGA_Sheet1.Columns.Get(3).Label = "Amount of donation (Other Mode)"
        Me.spr80GGA_Sheet1.Columns.Get(3).Width = 84.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = 0.0R
        Me.spr80GGA_Sheet1.Columns.Get(4).CellType = NumberCellType6
        Me.spr80GGA_Sheet1.Columns.Get(4).Label = "Total Donation"
        Me.spr80GGA_Sheet1.Columns.Get(4).Locked = True
        Me.spr80GGA_Sheet1.Columns.Get(4).Width = 86.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = 0.0R
        Me.spr80GGA_Sheet1.Columns.Get(5).CellType = NumberCellType7
        Me.spr80GGA_Sheet1.Columns.Get(5).Label = "Eligible Amount of donation"
        Me.spr80GGA_Sheet1.Columns.Get(5).Width = 80.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "UUUUU####U"
        Me.spr80GGA_Sheet1.Columns.Get(6).CellType = MaskCellType2
        Me.spr80GGA_Sheet1.Columns.Get(6).Label = "PAN of Donee"
        Me.spr80GGA_Sheet1.Columns.Get(7).CellType = TextCellType6
        Me.spr80GGA_Sheet1.Columns.Get(7).Label = "Address"
        Me.spr80GGA_Sheet1.Columns.Get(8).CellType = TextCellType7
        Me.spr80GGA_Sheet1.Columns.Get(8).Label = "City/Town/District"
        Me.spr80GGA_Sheet1.Columns.Get(8).Width = 89.0!
        Me.spr80GGA_Sheet1.Columns.Get(9).Label = "State"
        Me.spr80GGA_Sheet1.Columns.Get(9).Width = 80.0!
        TextCellType8.MaxLength = 8
        Me.spr80GGA_Sheet1.Columns.Get(10).CellType = TextCellType8
        Me.spr80GGA_Sheet1.Columns.Get(10).Label = "Pincode"
        Me.spr80GGA_Sheet1.Columns.Get(10).Width = 66.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "##/##/####"
        Me.spr80GGA_Sheet1.Columns.Get(11).CellType = MaskCellType3
        Me.spr80GGA_Sheet1.Columns.Get(11).Label = "If Donation in Cash then enter Date"
        Me.spr80GGA_Sheet1.Columns.Get(11).Width = 121.0!
        Me.spr80GGA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.spr80GGA_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr80GGA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GGA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GGA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GGA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GGA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmDeduction80G
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1364, 494)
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
        Me.pnl80GGA.ResumeLayout(False)
        CType(Me.spr80GGA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80GGA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents spr80GDtls As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GDtls_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtDeductibleAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnl80G As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FormChangedComponent1 As FormChangedComponent
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents PicReferesh As System.Windows.Forms.PictureBox
    Friend WithEvents pnl80GGA As System.Windows.Forms.Panel
    Friend WithEvents spr80GGA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GGA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btn80GGAClose As System.Windows.Forms.Button
    Friend WithEvents btn80GGASave As System.Windows.Forms.Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
End Class
