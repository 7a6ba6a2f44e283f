<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportExcel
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
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportExcel))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkNoData = New System.Windows.Forms.CheckBox()
        Me.btnDelUitick = New System.Windows.Forms.Button()
        Me.chkDirector = New System.Windows.Forms.CheckBox()
        Me.chkMaster = New System.Windows.Forms.CheckBox()
        Me.lnkExcel = New System.Windows.Forms.LinkLabel()
        Me.sprExcel = New FarPoint.Win.Spread.FpSpread()
        Me.mnuRenameGroup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprExcel_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFolder = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.sprExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuRenameGroup.SuspendLayout()
        CType(Me.sprExcel_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.chkNoData)
        Me.Panel1.Controls.Add(Me.btnDelUitick)
        Me.Panel1.Controls.Add(Me.chkDirector)
        Me.Panel1.Controls.Add(Me.chkMaster)
        Me.Panel1.Controls.Add(Me.lnkExcel)
        Me.Panel1.Controls.Add(Me.sprExcel)
        Me.Panel1.Controls.Add(Me.btnBrowse)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtFolder)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1667, 814)
        Me.Panel1.TabIndex = 0
        '
        'chkNoData
        '
        Me.chkNoData.AutoSize = True
        Me.chkNoData.Location = New System.Drawing.Point(1504, 12)
        Me.chkNoData.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNoData.Name = "chkNoData"
        Me.chkNoData.Size = New System.Drawing.Size(205, 24)
        Me.chkNoData.TabIndex = 297
        Me.chkNoData.Text = "Fill non used Assessee"
        Me.ToolTip1.SetToolTip(Me.chkNoData, "Tick to show Assessee those don't have any AYs Data (Blank Assessee).")
        Me.chkNoData.UseVisualStyleBackColor = True
        '
        'btnDelUitick
        '
        Me.btnDelUitick.Location = New System.Drawing.Point(1368, 12)
        Me.btnDelUitick.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDelUitick.Name = "btnDelUitick"
        Me.btnDelUitick.Size = New System.Drawing.Size(127, 28)
        Me.btnDelUitick.TabIndex = 296
        Me.btnDelUitick.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.btnDelUitick, "Click here to Delete tick Assessee..")
        Me.btnDelUitick.UseVisualStyleBackColor = True
        '
        'chkDirector
        '
        Me.chkDirector.AutoSize = True
        Me.chkDirector.Location = New System.Drawing.Point(1249, 16)
        Me.chkDirector.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDirector.Name = "chkDirector"
        Me.chkDirector.Size = New System.Drawing.Size(119, 24)
        Me.chkDirector.TabIndex = 295
        Me.chkDirector.Text = "Default 'No'"
        Me.ToolTip1.SetToolTip(Me.chkDirector, "Set 'No'  if 'Director or has invested in unlisted equity shares'column not selec" &
        "ted 'Yes/No'.")
        Me.chkDirector.UseVisualStyleBackColor = True
        '
        'chkMaster
        '
        Me.chkMaster.AutoSize = True
        Me.chkMaster.Location = New System.Drawing.Point(981, 16)
        Me.chkMaster.Margin = New System.Windows.Forms.Padding(4)
        Me.chkMaster.Name = "chkMaster"
        Me.chkMaster.Size = New System.Drawing.Size(247, 24)
        Me.chkMaster.TabIndex = 294
        Me.chkMaster.Text = "Show Assessee from Master"
        Me.chkMaster.UseVisualStyleBackColor = True
        '
        'lnkExcel
        '
        Me.lnkExcel.AutoSize = True
        Me.lnkExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkExcel.Location = New System.Drawing.Point(849, 21)
        Me.lnkExcel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkExcel.Name = "lnkExcel"
        Me.lnkExcel.Size = New System.Drawing.Size(118, 17)
        Me.lnkExcel.TabIndex = 293
        Me.lnkExcel.TabStop = True
        Me.lnkExcel.Text = "Excel Template"
        Me.ToolTip1.SetToolTip(Me.lnkExcel, "Click here to Download excel Template.")
        '
        'sprExcel
        '
        Me.sprExcel.About = "3.0.2004.2005"
        Me.sprExcel.AccessibleDescription = "sprExcel, Sheet1, Row 0, Column 0, "
        Me.sprExcel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprExcel.BackColor = System.Drawing.SystemColors.Control
        Me.sprExcel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprExcel.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprExcel.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprExcel.ContextMenuStrip = Me.mnuRenameGroup
        Me.sprExcel.EditModeReplace = True
        Me.sprExcel.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprExcel.Location = New System.Drawing.Point(4, 48)
        Me.sprExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.sprExcel.Name = "sprExcel"
        Me.sprExcel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprExcel.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprExcel_Sheet1})
        Me.sprExcel.Size = New System.Drawing.Size(1660, 734)
        Me.sprExcel.TabIndex = 27
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprExcel.TextTipAppearance = TipAppearance1
        Me.sprExcel.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprExcel.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'mnuRenameGroup
        '
        Me.mnuRenameGroup.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuRenameGroup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2})
        Me.mnuRenameGroup.Name = "ContextMenuStrip1"
        Me.mnuRenameGroup.Size = New System.Drawing.Size(162, 28)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem2.Text = "Delete Rows"
        '
        'sprExcel_Sheet1
        '
        Me.sprExcel_Sheet1.Reset()
        Me.sprExcel_Sheet1.SheetName = "Sheet1"
        Me.sprExcel_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprExcel_Sheet1.ColumnCount = 43
        Me.sprExcel_Sheet1.RowCount = 1
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "AssesseeNo"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name Prefix"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "First Name"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Middle Name"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Last Name"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Father Name"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "DOB"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Aadhar No *"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Sex *"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "PAN"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "e-Filing Pwd"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "TAN"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "PAN Status"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Resident Status"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "Office Name"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "Flat/Block No *"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "Premises/Building"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "Road/Street/PO"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "Area/Locality *"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "Town/City *"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "District"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = "State *"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 22).Value = "PIN/ZIP"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 23).Value = "STD Code"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 24).Value = "Phone"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 25).Value = "Mobile No. *"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 26).Value = "e-Mail *"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 27).Value = "Group"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 28).Value = "Sub Group"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 29).Value = "Ward/Circle"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 30).Value = "File No."
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 31).Value = "Auth. Person (Other than Individual)"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 32).Value = "Father Name"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 33).Value = "PAN"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 34).Value = "Capacity"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 35).Value = "IFSC *"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 36).Value = "Bank Name *"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 37).Value = "Bank Branch *"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 38).Value = "A/c Type"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 39).Value = "Account Number *"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 40).Value = "BSR Code"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 41).Value = "Director in a company or has invested in unlisted equity shares"
        Me.sprExcel_Sheet1.ColumnHeader.Cells.Get(0, 42).Value = "Tick"
        Me.sprExcel_Sheet1.ColumnHeader.Rows.Get(0).Height = 34.0!
        Me.sprExcel_Sheet1.Columns.Get(0).Label = "AssesseeNo"
        Me.sprExcel_Sheet1.Columns.Get(0).Visible = False
        Me.sprExcel_Sheet1.Columns.Get(0).Width = 72.0!
        Me.sprExcel_Sheet1.Columns.Get(1).Label = "Name Prefix"
        Me.sprExcel_Sheet1.Columns.Get(1).Width = 46.0!
        Me.sprExcel_Sheet1.Columns.Get(2).AllowAutoFilter = True
        Me.sprExcel_Sheet1.Columns.Get(2).AllowAutoSort = True
        TextCellType1.MaxLength = 150
        Me.sprExcel_Sheet1.Columns.Get(2).CellType = TextCellType1
        Me.sprExcel_Sheet1.Columns.Get(2).Label = "First Name"
        Me.sprExcel_Sheet1.Columns.Get(2).Width = 151.0!
        Me.sprExcel_Sheet1.Columns.Get(3).AllowAutoFilter = True
        Me.sprExcel_Sheet1.Columns.Get(3).AllowAutoSort = True
        TextCellType2.MaxLength = 150
        Me.sprExcel_Sheet1.Columns.Get(3).CellType = TextCellType2
        Me.sprExcel_Sheet1.Columns.Get(3).Label = "Middle Name"
        Me.sprExcel_Sheet1.Columns.Get(3).Width = 145.0!
        Me.sprExcel_Sheet1.Columns.Get(4).AllowAutoFilter = True
        Me.sprExcel_Sheet1.Columns.Get(4).AllowAutoSort = True
        TextCellType3.MaxLength = 150
        Me.sprExcel_Sheet1.Columns.Get(4).CellType = TextCellType3
        Me.sprExcel_Sheet1.Columns.Get(4).Label = "Last Name"
        Me.sprExcel_Sheet1.Columns.Get(4).Width = 138.0!
        TextCellType4.MaxLength = 150
        Me.sprExcel_Sheet1.Columns.Get(5).CellType = TextCellType4
        Me.sprExcel_Sheet1.Columns.Get(5).Label = "Father Name"
        Me.sprExcel_Sheet1.Columns.Get(5).Width = 122.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "##/##/####"
        Me.sprExcel_Sheet1.Columns.Get(6).CellType = MaskCellType1
        Me.sprExcel_Sheet1.Columns.Get(6).Label = "DOB"
        Me.sprExcel_Sheet1.Columns.Get(6).Width = 74.0!
        TextCellType5.MaxLength = 12
        Me.sprExcel_Sheet1.Columns.Get(7).CellType = TextCellType5
        Me.sprExcel_Sheet1.Columns.Get(7).Label = "Aadhar No *"
        Me.sprExcel_Sheet1.Columns.Get(7).Width = 89.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"Male", "Female"}
        Me.sprExcel_Sheet1.Columns.Get(8).CellType = ComboBoxCellType1
        Me.sprExcel_Sheet1.Columns.Get(8).Label = "Sex *"
        Me.sprExcel_Sheet1.Columns.Get(9).AllowAutoFilter = True
        Me.sprExcel_Sheet1.Columns.Get(9).AllowAutoSort = True
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "UUUUU####U"
        Me.sprExcel_Sheet1.Columns.Get(9).CellType = MaskCellType2
        Me.sprExcel_Sheet1.Columns.Get(9).Label = "PAN"
        Me.sprExcel_Sheet1.Columns.Get(9).Width = 117.0!
        Me.sprExcel_Sheet1.Columns.Get(10).Label = "e-Filing Pwd"
        Me.sprExcel_Sheet1.Columns.Get(10).Width = 103.0!
        TextCellType6.MaxLength = 10
        Me.sprExcel_Sheet1.Columns.Get(11).CellType = TextCellType6
        Me.sprExcel_Sheet1.Columns.Get(11).Label = "TAN"
        Me.sprExcel_Sheet1.Columns.Get(11).Width = 107.0!
        Me.sprExcel_Sheet1.Columns.Get(12).AllowAutoFilter = True
        Me.sprExcel_Sheet1.Columns.Get(12).AllowAutoSort = True
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"Individual", "HUF", "Firm", "Professional Firm", "Unregistered Firm", "Limited Liability Firm", "AOP", "AOP(Trust)", "Trust/Institution Regd u/s 12A", "BOI", "Co-operative Society", "Co-operative Bank", "Society Regd under Societies Regd Act", "Private Company", "Public Company", "Foreign Company", "Local Authority", "Artificial Juridical Person", "Private Discretionary Trust"}
        ComboBoxCellType2.ListWidth = 0
        ComboBoxCellType2.MaxDrop = 15
        Me.sprExcel_Sheet1.Columns.Get(12).CellType = ComboBoxCellType2
        Me.sprExcel_Sheet1.Columns.Get(12).Label = "PAN Status"
        Me.sprExcel_Sheet1.Columns.Get(12).Width = 113.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Items = New String() {"Resident", "Non-Resident", "R-NOR"}
        Me.sprExcel_Sheet1.Columns.Get(13).CellType = ComboBoxCellType3
        Me.sprExcel_Sheet1.Columns.Get(13).Label = "Resident Status"
        Me.sprExcel_Sheet1.Columns.Get(13).Width = 109.0!
        TextCellType7.MaxLength = 150
        Me.sprExcel_Sheet1.Columns.Get(14).CellType = TextCellType7
        Me.sprExcel_Sheet1.Columns.Get(14).Label = "Office Name"
        Me.sprExcel_Sheet1.Columns.Get(14).Width = 89.0!
        TextCellType8.MaxLength = 150
        Me.sprExcel_Sheet1.Columns.Get(15).CellType = TextCellType8
        Me.sprExcel_Sheet1.Columns.Get(15).Label = "Flat/Block No *"
        Me.sprExcel_Sheet1.Columns.Get(15).Width = 100.0!
        TextCellType9.MaxLength = 150
        Me.sprExcel_Sheet1.Columns.Get(16).CellType = TextCellType9
        Me.sprExcel_Sheet1.Columns.Get(16).Label = "Premises/Building"
        Me.sprExcel_Sheet1.Columns.Get(16).Width = 127.0!
        TextCellType10.MaxLength = 150
        Me.sprExcel_Sheet1.Columns.Get(17).CellType = TextCellType10
        Me.sprExcel_Sheet1.Columns.Get(17).Label = "Road/Street/PO"
        Me.sprExcel_Sheet1.Columns.Get(17).Width = 111.0!
        TextCellType11.MaxLength = 150
        Me.sprExcel_Sheet1.Columns.Get(18).CellType = TextCellType11
        Me.sprExcel_Sheet1.Columns.Get(18).Label = "Area/Locality *"
        Me.sprExcel_Sheet1.Columns.Get(18).Width = 108.0!
        TextCellType12.MaxLength = 150
        Me.sprExcel_Sheet1.Columns.Get(19).CellType = TextCellType12
        Me.sprExcel_Sheet1.Columns.Get(19).Label = "Town/City *"
        Me.sprExcel_Sheet1.Columns.Get(19).Width = 105.0!
        TextCellType13.MaxLength = 150
        Me.sprExcel_Sheet1.Columns.Get(20).CellType = TextCellType13
        Me.sprExcel_Sheet1.Columns.Get(20).Label = "District"
        Me.sprExcel_Sheet1.Columns.Get(20).Width = 93.0!
        Me.sprExcel_Sheet1.Columns.Get(21).Label = "State *"
        Me.sprExcel_Sheet1.Columns.Get(21).Width = 113.0!
        TextCellType14.MaxLength = 8
        Me.sprExcel_Sheet1.Columns.Get(22).CellType = TextCellType14
        Me.sprExcel_Sheet1.Columns.Get(22).Label = "PIN/ZIP"
        Me.sprExcel_Sheet1.Columns.Get(22).Width = 92.0!
        TextCellType15.MaxLength = 5
        Me.sprExcel_Sheet1.Columns.Get(23).CellType = TextCellType15
        Me.sprExcel_Sheet1.Columns.Get(23).Label = "STD Code"
        TextCellType16.MaxLength = 10
        Me.sprExcel_Sheet1.Columns.Get(24).CellType = TextCellType16
        Me.sprExcel_Sheet1.Columns.Get(24).Label = "Phone"
        Me.sprExcel_Sheet1.Columns.Get(24).Width = 93.0!
        TextCellType17.MaxLength = 10
        Me.sprExcel_Sheet1.Columns.Get(25).CellType = TextCellType17
        Me.sprExcel_Sheet1.Columns.Get(25).Label = "Mobile No. *"
        Me.sprExcel_Sheet1.Columns.Get(25).Width = 114.0!
        Me.sprExcel_Sheet1.Columns.Get(26).CellType = TextCellType18
        Me.sprExcel_Sheet1.Columns.Get(26).Label = "e-Mail *"
        Me.sprExcel_Sheet1.Columns.Get(26).Width = 98.0!
        Me.sprExcel_Sheet1.Columns.Get(27).AllowAutoFilter = True
        Me.sprExcel_Sheet1.Columns.Get(27).Label = "Group"
        Me.sprExcel_Sheet1.Columns.Get(27).Width = 89.0!
        Me.sprExcel_Sheet1.Columns.Get(28).Label = "Sub Group"
        Me.sprExcel_Sheet1.Columns.Get(28).Width = 81.0!
        Me.sprExcel_Sheet1.Columns.Get(29).CellType = TextCellType19
        Me.sprExcel_Sheet1.Columns.Get(29).Label = "Ward/Circle"
        Me.sprExcel_Sheet1.Columns.Get(29).Width = 117.0!
        Me.sprExcel_Sheet1.Columns.Get(30).CellType = TextCellType20
        Me.sprExcel_Sheet1.Columns.Get(30).Label = "File No."
        Me.sprExcel_Sheet1.Columns.Get(30).Width = 93.0!
        Me.sprExcel_Sheet1.Columns.Get(31).Label = "Auth. Person (Other than Individual)"
        Me.sprExcel_Sheet1.Columns.Get(31).Width = 129.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "UUUUU####U"
        Me.sprExcel_Sheet1.Columns.Get(33).CellType = MaskCellType3
        Me.sprExcel_Sheet1.Columns.Get(33).Label = "PAN"
        Me.sprExcel_Sheet1.Columns.Get(33).Width = 100.0!
        Me.sprExcel_Sheet1.Columns.Get(35).Label = "IFSC *"
        Me.sprExcel_Sheet1.Columns.Get(35).Width = 92.0!
        Me.sprExcel_Sheet1.Columns.Get(36).CellType = TextCellType21
        Me.sprExcel_Sheet1.Columns.Get(36).Label = "Bank Name *"
        Me.sprExcel_Sheet1.Columns.Get(36).Width = 114.0!
        Me.sprExcel_Sheet1.Columns.Get(37).CellType = TextCellType22
        Me.sprExcel_Sheet1.Columns.Get(37).Label = "Bank Branch *"
        Me.sprExcel_Sheet1.Columns.Get(37).Width = 114.0!
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Items = New String() {"Savings", "Current", "Cash Credit"}
        Me.sprExcel_Sheet1.Columns.Get(38).CellType = ComboBoxCellType4
        Me.sprExcel_Sheet1.Columns.Get(38).Label = "A/c Type"
        Me.sprExcel_Sheet1.Columns.Get(38).Width = 78.0!
        Me.sprExcel_Sheet1.Columns.Get(39).Label = "Account Number *"
        Me.sprExcel_Sheet1.Columns.Get(39).Width = 120.0!
        Me.sprExcel_Sheet1.Columns.Get(40).Label = "BSR Code"
        Me.sprExcel_Sheet1.Columns.Get(40).Width = 73.0!
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.Items = New String() {"Yes", "No"}
        Me.sprExcel_Sheet1.Columns.Get(41).CellType = ComboBoxCellType5
        Me.sprExcel_Sheet1.Columns.Get(41).Label = "Director in a company or has invested in unlisted equity shares"
        Me.sprExcel_Sheet1.Columns.Get(41).Width = 236.0!
        Me.sprExcel_Sheet1.Columns.Get(42).CellType = CheckBoxCellType1
        Me.sprExcel_Sheet1.Columns.Get(42).Label = "Tick"
        Me.sprExcel_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprExcel_Sheet1.RowHeader.Columns.Get(0).Width = 63.0!
        Me.sprExcel_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprExcel.SetViewportLeftColumn(0, 0, 1)
        '
        'btnBrowse
        '
        Me.btnBrowse.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowse.Location = New System.Drawing.Point(579, 15)
        Me.btnBrowse.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(89, 28)
        Me.btnBrowse.TabIndex = 25
        Me.btnBrowse.Text = "&Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 17)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(143, 18)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "Browse Excel File"
        '
        'txtFolder
        '
        Me.txtFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFolder.Location = New System.Drawing.Point(169, 17)
        Me.txtFolder.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.ReadOnly = True
        Me.txtFolder.Size = New System.Drawing.Size(405, 26)
        Me.txtFolder.TabIndex = 24
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(752, 15)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(89, 28)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(671, 15)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(79, 28)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'frmImportExcel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1667, 814)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmImportExcel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT Add/Update Assessee"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.sprExcel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuRenameGroup.ResumeLayout(False)
        CType(Me.sprExcel_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents sprExcel As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprExcel_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lnkExcel As System.Windows.Forms.LinkLabel
    Friend WithEvents mnuRenameGroup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkMaster As CheckBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents chkDirector As CheckBox
    Friend WithEvents btnDelUitick As Button
    Friend WithEvents chkNoData As CheckBox
End Class
