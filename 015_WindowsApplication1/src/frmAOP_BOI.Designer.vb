<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAOP_BOI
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
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAOP_BOI))
        Me.chkAOPSharesDetermined = New System.Windows.Forms.CheckBox()
        Me.chkAOPMemIncomeExceeds = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboIsAnyMemberForeignCompany = New System.Windows.Forms.ComboBox()
        Me.txtPercentageOfMember = New System.Windows.Forms.TextBox()
        Me.sprDetail = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprDetail_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTotalRemuneration = New System.Windows.Forms.TextBox()
        Me.txtTotalInterest = New System.Windows.Forms.TextBox()
        Me.txtTotalProfitShare = New System.Windows.Forms.TextBox()
        Me.txtTotalProfitExLTCG = New System.Windows.Forms.TextBox()
        Me.txtTotalIncomeExLTCG = New System.Windows.Forms.TextBox()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkDoNotCalSc = New System.Windows.Forms.CheckBox()
        Me.picVeriPAN = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnCopyData = New System.Windows.Forms.Button()
        Me.chkAutoCalculation = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ChkSCSlabRate = New System.Windows.Forms.CheckBox()
        CType(Me.sprDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprDetail_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picVeriPAN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkAOPSharesDetermined
        '
        Me.chkAOPSharesDetermined.AutoSize = True
        Me.chkAOPSharesDetermined.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAOPSharesDetermined.Location = New System.Drawing.Point(17, 9)
        Me.chkAOPSharesDetermined.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAOPSharesDetermined.Name = "chkAOPSharesDetermined"
        Me.chkAOPSharesDetermined.Size = New System.Drawing.Size(298, 24)
        Me.chkAOPSharesDetermined.TabIndex = 0
        Me.chkAOPSharesDetermined.Text = "Shares of the Members Determined"
        Me.chkAOPSharesDetermined.UseVisualStyleBackColor = True
        '
        'chkAOPMemIncomeExceeds
        '
        Me.chkAOPMemIncomeExceeds.AutoSize = True
        Me.chkAOPMemIncomeExceeds.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAOPMemIncomeExceeds.Location = New System.Drawing.Point(17, 37)
        Me.chkAOPMemIncomeExceeds.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAOPMemIncomeExceeds.Name = "chkAOPMemIncomeExceeds"
        Me.chkAOPMemIncomeExceeds.Size = New System.Drawing.Size(949, 24)
        Me.chkAOPMemIncomeExceeds.TabIndex = 1
        Me.chkAOPMemIncomeExceeds.Text = "Total Income of any Member (excluding his Share from the AOP/BOI) exceeds the max" & _
    "imum amount not chargeable to Tax."
        Me.chkAOPMemIncomeExceeds.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 73)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(422, 18)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Is any Member of the AOP/BOI  is a Foreign Company?"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 103)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(614, 18)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "If Yes, mention the percentage of Share of the Foreign Company in the AOP/BOI."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(17, 134)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(276, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "AOP/BOI Member's Income Details "
        '
        'cboIsAnyMemberForeignCompany
        '
        Me.cboIsAnyMemberForeignCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIsAnyMemberForeignCompany.FormattingEnabled = True
        Me.cboIsAnyMemberForeignCompany.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIsAnyMemberForeignCompany.Location = New System.Drawing.Point(495, 70)
        Me.cboIsAnyMemberForeignCompany.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIsAnyMemberForeignCompany.Name = "cboIsAnyMemberForeignCompany"
        Me.cboIsAnyMemberForeignCompany.Size = New System.Drawing.Size(92, 28)
        Me.cboIsAnyMemberForeignCompany.TabIndex = 5
        '
        'txtPercentageOfMember
        '
        Me.txtPercentageOfMember.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPercentageOfMember.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercentageOfMember.Location = New System.Drawing.Point(715, 100)
        Me.txtPercentageOfMember.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPercentageOfMember.Name = "txtPercentageOfMember"
        Me.txtPercentageOfMember.Size = New System.Drawing.Size(79, 26)
        Me.txtPercentageOfMember.TabIndex = 6
        Me.txtPercentageOfMember.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprDetail
        '
        Me.sprDetail.About = "3.0.2004.2005"
        Me.sprDetail.AccessibleDescription = "sprDetail, Sheet1, Row 0, Column 0, "
        Me.sprDetail.BackColor = System.Drawing.Color.Transparent
        Me.sprDetail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDetail.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDetail.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprDetail.EditModeReplace = True
        Me.sprDetail.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDetail.Location = New System.Drawing.Point(16, 159)
        Me.sprDetail.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDetail.Name = "sprDetail"
        Me.sprDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDetail.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDetail_Sheet1})
        Me.sprDetail.Size = New System.Drawing.Size(1374, 280)
        Me.sprDetail.TabIndex = 7
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDetail.TextTipAppearance = TipAppearance1
        Me.sprDetail.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDetail.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(162, 100)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem1.Text = "Add Rows"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem2.Text = "Delete Rows"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem3.Text = "Preview"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(161, 24)
        Me.ToolStripMenuItem4.Text = "Print"
        '
        'sprDetail_Sheet1
        '
        Me.sprDetail_Sheet1.Reset()
        Me.sprDetail_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprDetail_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDetail_Sheet1.ColumnCount = 17
        Me.sprDetail_Sheet1.RowCount = 5
        Me.sprDetail_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Member's Name"
        Me.sprDetail_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.sprDetail_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Member's PAN Status"
        Me.sprDetail_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Address"
        Me.sprDetail_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "City"
        Me.sprDetail_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "State"
        Me.sprDetail_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "PIN"
        Me.sprDetail_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Remuneration/Comission"
        Me.sprDetail_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Interest"
        Me.sprDetail_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Profit Share %"
        Me.sprDetail_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Profit Share (excluding LTCG)"
        Me.sprDetail_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Total Income (excluding LTCG)"
        Me.sprDetail_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Admitted / Retired"
        Me.sprDetail_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Date of Admission/Retired"
        Me.sprDetail_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "LLP Identification No"
        Me.sprDetail_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "Rate of Interest on Capital"
        Me.sprDetail_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "Aadhar No"
        Me.sprDetail_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDetail_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDetail_Sheet1.ColumnHeader.Rows.Get(0).Height = 47.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Editable = True
        ComboBoxCellType1.ListWidth = 0
        ComboBoxCellType1.MaxDrop = 15
        ComboBoxCellType1.MaxLength = 500
        Me.sprDetail_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprDetail_Sheet1.Columns.Get(0).Label = "Member's Name"
        Me.sprDetail_Sheet1.Columns.Get(0).Width = 211.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "UUUUU####U"
        Me.sprDetail_Sheet1.Columns.Get(1).CellType = MaskCellType1
        Me.sprDetail_Sheet1.Columns.Get(1).Label = "PAN"
        Me.sprDetail_Sheet1.Columns.Get(1).Width = 86.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"INDIVIDUAL", "HUF", "FIRM", "LLP", "DOMESTIC_COMPANY", "FOREIGN_COMPANY", "CO_OPERATIVE_SOCIETY", "LOCAL_A" & _
                "UTHORITY", "TRUST", "AOP_BOI", "ANY_OTHER_AJP", "SETTLER", "TRUSTEE", "BENEFICIARY"}
        ComboBoxCellType2.ListWidth = 0
        ComboBoxCellType2.MaxDrop = 15
        Me.sprDetail_Sheet1.Columns.Get(2).CellType = ComboBoxCellType2
        Me.sprDetail_Sheet1.Columns.Get(2).Label = "Member's PAN Status"
        Me.sprDetail_Sheet1.Columns.Get(2).Width = 113.0!
        Me.sprDetail_Sheet1.Columns.Get(3).Label = "Address"
        Me.sprDetail_Sheet1.Columns.Get(3).Width = 194.0!
        Me.sprDetail_Sheet1.Columns.Get(4).Label = "City"
        Me.sprDetail_Sheet1.Columns.Get(4).Width = 100.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.ListWidth = 0
        ComboBoxCellType3.MaxDrop = 15
        Me.sprDetail_Sheet1.Columns.Get(5).CellType = ComboBoxCellType3
        Me.sprDetail_Sheet1.Columns.Get(5).Label = "State"
        Me.sprDetail_Sheet1.Columns.Get(5).Width = 128.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.LeadingZero = FarPoint.Win.Spread.CellType.LeadingZero.Yes
        NumberCellType1.MaximumValue = 999999.0R
        NumberCellType1.MinimumValue = 0R
        Me.sprDetail_Sheet1.Columns.Get(6).CellType = NumberCellType1
        Me.sprDetail_Sheet1.Columns.Get(6).Label = "PIN"
        Me.sprDetail_Sheet1.Columns.Get(6).Width = 58.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = 0R
        Me.sprDetail_Sheet1.Columns.Get(7).CellType = NumberCellType2
        Me.sprDetail_Sheet1.Columns.Get(7).Label = "Remuneration/Comission"
        Me.sprDetail_Sheet1.Columns.Get(7).Width = 84.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = 0R
        Me.sprDetail_Sheet1.Columns.Get(8).CellType = NumberCellType3
        Me.sprDetail_Sheet1.Columns.Get(8).Label = "Interest"
        Me.sprDetail_Sheet1.Columns.Get(8).Width = 81.0!
        NumberCellType4.DecimalPlaces = 2
        NumberCellType4.MaximumValue = 100.0R
        NumberCellType4.MinimumValue = 0R
        Me.sprDetail_Sheet1.Columns.Get(9).CellType = NumberCellType4
        Me.sprDetail_Sheet1.Columns.Get(9).Label = "Profit Share %"
        Me.sprDetail_Sheet1.Columns.Get(9).Width = 53.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 10000000000000.0R
        NumberCellType5.MinimumValue = 0R
        Me.sprDetail_Sheet1.Columns.Get(10).CellType = NumberCellType5
        Me.sprDetail_Sheet1.Columns.Get(10).Label = "Profit Share (excluding LTCG)"
        Me.sprDetail_Sheet1.Columns.Get(10).Width = 89.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = 0R
        Me.sprDetail_Sheet1.Columns.Get(11).CellType = NumberCellType6
        Me.sprDetail_Sheet1.Columns.Get(11).Label = "Total Income (excluding LTCG)"
        Me.sprDetail_Sheet1.Columns.Get(11).Width = 89.0!
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Items = New String() {"Admitted", "Retired"}
        Me.sprDetail_Sheet1.Columns.Get(12).CellType = ComboBoxCellType4
        Me.sprDetail_Sheet1.Columns.Get(12).Label = "Admitted / Retired"
        Me.sprDetail_Sheet1.Columns.Get(12).Width = 80.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.sprDetail_Sheet1.Columns.Get(13).CellType = MaskCellType2
        Me.sprDetail_Sheet1.Columns.Get(13).Label = "Date of Admission/Retired"
        Me.sprDetail_Sheet1.Columns.Get(13).Width = 99.0!
        TextCellType1.MaxLength = 8
        Me.sprDetail_Sheet1.Columns.Get(14).CellType = TextCellType1
        Me.sprDetail_Sheet1.Columns.Get(14).Label = "LLP Identification No"
        Me.sprDetail_Sheet1.Columns.Get(14).Width = 93.0!
        NumberCellType7.DecimalPlaces = 2
        NumberCellType7.MaximumValue = 100.0R
        NumberCellType7.MinimumValue = 0R
        Me.sprDetail_Sheet1.Columns.Get(15).CellType = NumberCellType7
        Me.sprDetail_Sheet1.Columns.Get(15).Label = "Rate of Interest on Capital"
        Me.sprDetail_Sheet1.Columns.Get(15).Width = 70.0!
        TextCellType2.MaxLength = 12
        Me.sprDetail_Sheet1.Columns.Get(16).CellType = TextCellType2
        Me.sprDetail_Sheet1.Columns.Get(16).Label = "Aadhar No"
        Me.sprDetail_Sheet1.Columns.Get(16).Width = 80.0!
        Me.sprDetail_Sheet1.FrozenColumnCount = 1
        Me.sprDetail_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDetail_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprDetail_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDetail_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDetail_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDetail_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprDetail_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprDetail.SetViewportLeftColumn(0, 0, 1)
        Me.sprDetail.SetActiveViewport(0, 0, -1)
        '
        'txtTotalRemuneration
        '
        Me.txtTotalRemuneration.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalRemuneration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalRemuneration.Location = New System.Drawing.Point(227, 447)
        Me.txtTotalRemuneration.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalRemuneration.Name = "txtTotalRemuneration"
        Me.txtTotalRemuneration.Size = New System.Drawing.Size(170, 23)
        Me.txtTotalRemuneration.TabIndex = 8
        Me.txtTotalRemuneration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalInterest
        '
        Me.txtTotalInterest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalInterest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalInterest.Location = New System.Drawing.Point(405, 447)
        Me.txtTotalInterest.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalInterest.Name = "txtTotalInterest"
        Me.txtTotalInterest.Size = New System.Drawing.Size(121, 23)
        Me.txtTotalInterest.TabIndex = 9
        Me.txtTotalInterest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalProfitShare
        '
        Me.txtTotalProfitShare.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalProfitShare.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalProfitShare.Location = New System.Drawing.Point(535, 447)
        Me.txtTotalProfitShare.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalProfitShare.Name = "txtTotalProfitShare"
        Me.txtTotalProfitShare.Size = New System.Drawing.Size(67, 23)
        Me.txtTotalProfitShare.TabIndex = 10
        Me.txtTotalProfitShare.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalProfitExLTCG
        '
        Me.txtTotalProfitExLTCG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalProfitExLTCG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalProfitExLTCG.Location = New System.Drawing.Point(611, 447)
        Me.txtTotalProfitExLTCG.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalProfitExLTCG.Name = "txtTotalProfitExLTCG"
        Me.txtTotalProfitExLTCG.Size = New System.Drawing.Size(109, 23)
        Me.txtTotalProfitExLTCG.TabIndex = 11
        Me.txtTotalProfitExLTCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalIncomeExLTCG
        '
        Me.txtTotalIncomeExLTCG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalIncomeExLTCG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalIncomeExLTCG.Location = New System.Drawing.Point(728, 447)
        Me.txtTotalIncomeExLTCG.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalIncomeExLTCG.Name = "txtTotalIncomeExLTCG"
        Me.txtTotalIncomeExLTCG.Size = New System.Drawing.Size(109, 23)
        Me.txtTotalIncomeExLTCG.TabIndex = 12
        Me.txtTotalIncomeExLTCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.Color.Transparent
        Me.btnOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Location = New System.Drawing.Point(412, 500)
        Me.btnOk.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(100, 31)
        Me.btnOk.TabIndex = 13
        Me.btnOk.Text = "&Ok"
        Me.btnOk.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(520, 500)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(105, 31)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ChkSCSlabRate)
        Me.Panel1.Controls.Add(Me.chkDoNotCalSc)
        Me.Panel1.Controls.Add(Me.picVeriPAN)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.btnCopyData)
        Me.Panel1.Controls.Add(Me.chkAutoCalculation)
        Me.Panel1.Controls.Add(Me.sprDetail)
        Me.Panel1.Controls.Add(Me.txtPercentageOfMember)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.cboIsAnyMemberForeignCompany)
        Me.Panel1.Controls.Add(Me.btnOk)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtTotalRemuneration)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtTotalIncomeExLTCG)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.chkAOPMemIncomeExceeds)
        Me.Panel1.Controls.Add(Me.txtTotalInterest)
        Me.Panel1.Controls.Add(Me.chkAOPSharesDetermined)
        Me.Panel1.Controls.Add(Me.txtTotalProfitExLTCG)
        Me.Panel1.Controls.Add(Me.txtTotalProfitShare)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1407, 576)
        Me.Panel1.TabIndex = 15
        '
        'chkDoNotCalSc
        '
        Me.chkDoNotCalSc.AutoSize = True
        Me.chkDoNotCalSc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDoNotCalSc.Location = New System.Drawing.Point(904, 497)
        Me.chkDoNotCalSc.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDoNotCalSc.Name = "chkDoNotCalSc"
        Me.chkDoNotCalSc.Size = New System.Drawing.Size(469, 24)
        Me.chkDoNotCalSc.TabIndex = 299
        Me.chkDoNotCalSc.Text = "Do Not Calculate Surcharge on MMR (Not Recommended)"
        Me.chkDoNotCalSc.UseVisualStyleBackColor = True
        '
        'picVeriPAN
        '
        Me.picVeriPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picVeriPAN.Image = CType(resources.GetObject("picVeriPAN.Image"), System.Drawing.Image)
        Me.picVeriPAN.Location = New System.Drawing.Point(351, 134)
        Me.picVeriPAN.Margin = New System.Windows.Forms.Padding(4)
        Me.picVeriPAN.Name = "picVeriPAN"
        Me.picVeriPAN.Size = New System.Drawing.Size(29, 19)
        Me.picVeriPAN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picVeriPAN.TabIndex = 298
        Me.picVeriPAN.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picVeriPAN, "Click here to fill Verified person Name from Verification Details")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(1187, 15)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(161, 18)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Section 2(29C)MMR"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(932, 15)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(206, 18)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Tax Slab for AOP/BOI/AJP"
        '
        'btnCopyData
        '
        Me.btnCopyData.BackColor = System.Drawing.Color.Transparent
        Me.btnCopyData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyData.Location = New System.Drawing.Point(935, 122)
        Me.btnCopyData.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopyData.Name = "btnCopyData"
        Me.btnCopyData.Size = New System.Drawing.Size(153, 31)
        Me.btnCopyData.TabIndex = 16
        Me.btnCopyData.Text = "Copy from &Previous"
        Me.btnCopyData.UseVisualStyleBackColor = False
        '
        'chkAutoCalculation
        '
        Me.chkAutoCalculation.AutoSize = True
        Me.chkAutoCalculation.Location = New System.Drawing.Point(20, 500)
        Me.chkAutoCalculation.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAutoCalculation.Name = "chkAutoCalculation"
        Me.chkAutoCalculation.Size = New System.Drawing.Size(242, 21)
        Me.chkAutoCalculation.TabIndex = 15
        Me.chkAutoCalculation.Text = "Do not Auto calculate Profit share"
        Me.chkAutoCalculation.UseVisualStyleBackColor = True
        '
        'ChkSCSlabRate
        '
        Me.ChkSCSlabRate.AutoSize = True
        Me.ChkSCSlabRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSCSlabRate.Location = New System.Drawing.Point(905, 530)
        Me.ChkSCSlabRate.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkSCSlabRate.Name = "ChkSCSlabRate"
        Me.ChkSCSlabRate.Size = New System.Drawing.Size(353, 24)
        Me.ChkSCSlabRate.TabIndex = 300
        Me.ChkSCSlabRate.Text = "Calculate Surcharge as per AOP Slab Rate"
        Me.ChkSCSlabRate.UseVisualStyleBackColor = True
        '
        'frmAOP_BOI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1407, 576)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmAOP_BOI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT - AOP / BOI  Configuration"
        CType(Me.sprDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprDetail_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picVeriPAN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAOPSharesDetermined As System.Windows.Forms.CheckBox
    Friend WithEvents chkAOPMemIncomeExceeds As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboIsAnyMemberForeignCompany As System.Windows.Forms.ComboBox
    Friend WithEvents txtPercentageOfMember As System.Windows.Forms.TextBox
    Friend WithEvents sprDetail As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDetail_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotalRemuneration As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalInterest As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalProfitShare As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalProfitExLTCG As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalIncomeExLTCG As System.Windows.Forms.TextBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkAutoCalculation As System.Windows.Forms.CheckBox
    Friend WithEvents btnCopyData As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents picVeriPAN As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkDoNotCalSc As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSCSlabRate As CheckBox
End Class
