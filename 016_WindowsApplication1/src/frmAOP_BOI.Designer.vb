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
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance15 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim MaskCellType8 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType10 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim NumberCellType51 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType52 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType53 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType54 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType55 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType56 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ComboBoxCellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim MaskCellType9 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType57 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.chkAOPSharesDetermined = New System.Windows.Forms.CheckBox
        Me.chkAOPMemIncomeExceeds = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboIsAnyMemberForeignCompany = New System.Windows.Forms.ComboBox
        Me.txtPercentageOfMember = New System.Windows.Forms.TextBox
        Me.sprDetail = New FarPoint.Win.Spread.FpSpread
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.sprDetail_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.txtTotalRemuneration = New System.Windows.Forms.TextBox
        Me.txtTotalInterest = New System.Windows.Forms.TextBox
        Me.txtTotalProfitShare = New System.Windows.Forms.TextBox
        Me.txtTotalProfitExLTCG = New System.Windows.Forms.TextBox
        Me.txtTotalIncomeExLTCG = New System.Windows.Forms.TextBox
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnCopyData = New System.Windows.Forms.Button
        Me.chkAutoCalculation = New System.Windows.Forms.CheckBox
        CType(Me.sprDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprDetail_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkAOPSharesDetermined
        '
        Me.chkAOPSharesDetermined.AutoSize = True
        Me.chkAOPSharesDetermined.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAOPSharesDetermined.Location = New System.Drawing.Point(13, 7)
        Me.chkAOPSharesDetermined.Name = "chkAOPSharesDetermined"
        Me.chkAOPSharesDetermined.Size = New System.Drawing.Size(238, 20)
        Me.chkAOPSharesDetermined.TabIndex = 0
        Me.chkAOPSharesDetermined.Text = "Shares of the Members Determined"
        Me.chkAOPSharesDetermined.UseVisualStyleBackColor = True
        '
        'chkAOPMemIncomeExceeds
        '
        Me.chkAOPMemIncomeExceeds.AutoSize = True
        Me.chkAOPMemIncomeExceeds.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAOPMemIncomeExceeds.Location = New System.Drawing.Point(13, 30)
        Me.chkAOPMemIncomeExceeds.Name = "chkAOPMemIncomeExceeds"
        Me.chkAOPMemIncomeExceeds.Size = New System.Drawing.Size(750, 20)
        Me.chkAOPMemIncomeExceeds.TabIndex = 1
        Me.chkAOPMemIncomeExceeds.Text = "Total Income of any Member (excluding his Share from the AOP/BOI) exceeds the maxi" & _
            "mum amount not chargeable to Tax."
        Me.chkAOPMemIncomeExceeds.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(354, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Is any Member of the AOP/BOI  is a Foreign Company?"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(518, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "If Yes, mention the percentage of Share of the Foreign Company in the AOP/BOI."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(233, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "AOP/BOI Member's Income Details "
        '
        'cboIsAnyMemberForeignCompany
        '
        Me.cboIsAnyMemberForeignCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIsAnyMemberForeignCompany.FormattingEnabled = True
        Me.cboIsAnyMemberForeignCompany.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboIsAnyMemberForeignCompany.Location = New System.Drawing.Point(371, 57)
        Me.cboIsAnyMemberForeignCompany.Name = "cboIsAnyMemberForeignCompany"
        Me.cboIsAnyMemberForeignCompany.Size = New System.Drawing.Size(70, 24)
        Me.cboIsAnyMemberForeignCompany.TabIndex = 5
        '
        'txtPercentageOfMember
        '
        Me.txtPercentageOfMember.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPercentageOfMember.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercentageOfMember.Location = New System.Drawing.Point(536, 81)
        Me.txtPercentageOfMember.Name = "txtPercentageOfMember"
        Me.txtPercentageOfMember.Size = New System.Drawing.Size(60, 22)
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
        Me.sprDetail.Location = New System.Drawing.Point(12, 129)
        Me.sprDetail.Name = "sprDetail"
        Me.sprDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDetail.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDetail_Sheet1})
        Me.sprDetail.Size = New System.Drawing.Size(1031, 228)
        Me.sprDetail.TabIndex = 7
        TipAppearance15.BackColor = System.Drawing.SystemColors.Info
        TipAppearance15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance15.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDetail.TextTipAppearance = TipAppearance15
        Me.sprDetail.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDetail.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(139, 92)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem1.Text = "Add Rows"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem2.Text = "Delete Rows"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem3.Text = "Preview"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem4.Text = "Print"
        '
        'sprDetail_Sheet1
        '
        Me.sprDetail_Sheet1.Reset()
        Me.sprDetail_Sheet1.SheetName = "Sheet1"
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
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.Editable = True
        ComboBoxCellType8.ListWidth = 0
        ComboBoxCellType8.MaxDrop = 15
        ComboBoxCellType8.MaxLength = 500
        Me.sprDetail_Sheet1.Columns.Get(0).CellType = ComboBoxCellType8
        Me.sprDetail_Sheet1.Columns.Get(0).Label = "Member's Name"
        Me.sprDetail_Sheet1.Columns.Get(0).Width = 211.0!
        MaskCellType8.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType8.Mask = "UUUUU####U"
        Me.sprDetail_Sheet1.Columns.Get(1).CellType = MaskCellType8
        Me.sprDetail_Sheet1.Columns.Get(1).Label = "PAN"
        Me.sprDetail_Sheet1.Columns.Get(1).Width = 86.0!
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType9.Items = New String() {"INDIVIDUAL", "HUF", "FIRM", "LLP", "DOMESTIC_COMPANY", "FOREIGN_COMPANY", "CO_OPERATIVE_SOCIETY", "LOCAL_AU" & _
                "THORITY", "TRUST", "AOP_BOI", "ANY_OTHER_AJP", "SETTLER", "TRUSTEE", "BENEFICIARY"}
        ComboBoxCellType9.ListWidth = 0
        ComboBoxCellType9.MaxDrop = 15
        Me.sprDetail_Sheet1.Columns.Get(2).CellType = ComboBoxCellType9
        Me.sprDetail_Sheet1.Columns.Get(2).Label = "Member's PAN Status"
        Me.sprDetail_Sheet1.Columns.Get(2).Width = 113.0!
        Me.sprDetail_Sheet1.Columns.Get(3).Label = "Address"
        Me.sprDetail_Sheet1.Columns.Get(3).Width = 194.0!
        Me.sprDetail_Sheet1.Columns.Get(4).Label = "City"
        Me.sprDetail_Sheet1.Columns.Get(4).Width = 100.0!
        ComboBoxCellType10.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType10.ListWidth = 0
        ComboBoxCellType10.MaxDrop = 15
        Me.sprDetail_Sheet1.Columns.Get(5).CellType = ComboBoxCellType10
        Me.sprDetail_Sheet1.Columns.Get(5).Label = "State"
        Me.sprDetail_Sheet1.Columns.Get(5).Width = 128.0!
        NumberCellType51.DecimalPlaces = 0
        NumberCellType51.LeadingZero = FarPoint.Win.Spread.CellType.LeadingZero.Yes
        NumberCellType51.MaximumValue = 999999
        NumberCellType51.MinimumValue = 0
        Me.sprDetail_Sheet1.Columns.Get(6).CellType = NumberCellType51
        Me.sprDetail_Sheet1.Columns.Get(6).Label = "PIN"
        Me.sprDetail_Sheet1.Columns.Get(6).Width = 58.0!
        NumberCellType52.DecimalPlaces = 0
        NumberCellType52.MaximumValue = 99999999999999
        NumberCellType52.MinimumValue = 0
        Me.sprDetail_Sheet1.Columns.Get(7).CellType = NumberCellType52
        Me.sprDetail_Sheet1.Columns.Get(7).Label = "Remuneration/Comission"
        Me.sprDetail_Sheet1.Columns.Get(7).Width = 84.0!
        NumberCellType53.DecimalPlaces = 0
        NumberCellType53.MaximumValue = 99999999999999
        NumberCellType53.MinimumValue = 0
        Me.sprDetail_Sheet1.Columns.Get(8).CellType = NumberCellType53
        Me.sprDetail_Sheet1.Columns.Get(8).Label = "Interest"
        Me.sprDetail_Sheet1.Columns.Get(8).Width = 81.0!
        NumberCellType54.DecimalPlaces = 2
        NumberCellType54.MaximumValue = 100
        NumberCellType54.MinimumValue = 0
        Me.sprDetail_Sheet1.Columns.Get(9).CellType = NumberCellType54
        Me.sprDetail_Sheet1.Columns.Get(9).Label = "Profit Share %"
        Me.sprDetail_Sheet1.Columns.Get(9).Width = 53.0!
        NumberCellType55.DecimalPlaces = 0
        NumberCellType55.MaximumValue = 10000000000000.0R
        NumberCellType55.MinimumValue = 0
        Me.sprDetail_Sheet1.Columns.Get(10).CellType = NumberCellType55
        Me.sprDetail_Sheet1.Columns.Get(10).Label = "Profit Share (excluding LTCG)"
        Me.sprDetail_Sheet1.Columns.Get(10).Width = 89.0!
        NumberCellType56.DecimalPlaces = 0
        NumberCellType56.MaximumValue = 99999999999999
        NumberCellType56.MinimumValue = 0
        Me.sprDetail_Sheet1.Columns.Get(11).CellType = NumberCellType56
        Me.sprDetail_Sheet1.Columns.Get(11).Label = "Total Income (excluding LTCG)"
        Me.sprDetail_Sheet1.Columns.Get(11).Width = 89.0!
        ComboBoxCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType11.Items = New String() {"Admitted", "Retired"}
        Me.sprDetail_Sheet1.Columns.Get(12).CellType = ComboBoxCellType11
        Me.sprDetail_Sheet1.Columns.Get(12).Label = "Admitted / Retired"
        Me.sprDetail_Sheet1.Columns.Get(12).Width = 80.0!
        MaskCellType9.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType9.Mask = "##/##/####"
        Me.sprDetail_Sheet1.Columns.Get(13).CellType = MaskCellType9
        Me.sprDetail_Sheet1.Columns.Get(13).Label = "Date of Admission/Retired"
        Me.sprDetail_Sheet1.Columns.Get(13).Width = 99.0!
        TextCellType16.MaxLength = 8
        Me.sprDetail_Sheet1.Columns.Get(14).CellType = TextCellType16
        Me.sprDetail_Sheet1.Columns.Get(14).Label = "LLP Identification No"
        Me.sprDetail_Sheet1.Columns.Get(14).Width = 93.0!
        NumberCellType57.DecimalPlaces = 2
        NumberCellType57.MaximumValue = 100
        NumberCellType57.MinimumValue = 0
        Me.sprDetail_Sheet1.Columns.Get(15).CellType = NumberCellType57
        Me.sprDetail_Sheet1.Columns.Get(15).Label = "Rate of Interest on Capital"
        Me.sprDetail_Sheet1.Columns.Get(15).Width = 70.0!
        TextCellType17.MaxLength = 12
        Me.sprDetail_Sheet1.Columns.Get(16).CellType = TextCellType17
        Me.sprDetail_Sheet1.Columns.Get(16).Label = "Aadhar No"
        Me.sprDetail_Sheet1.Columns.Get(16).Width = 80.0!
        Me.sprDetail_Sheet1.FrozenColumnCount = 1
        Me.sprDetail_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprDetail_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprDetail_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDetail_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDetail_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDetail_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDetail_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprDetail.SetViewportLeftColumn(0, 0, 1)
        Me.sprDetail.SetActiveViewport(0, 0, -1)
        '
        'txtTotalRemuneration
        '
        Me.txtTotalRemuneration.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalRemuneration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalRemuneration.Location = New System.Drawing.Point(170, 363)
        Me.txtTotalRemuneration.Name = "txtTotalRemuneration"
        Me.txtTotalRemuneration.Size = New System.Drawing.Size(128, 20)
        Me.txtTotalRemuneration.TabIndex = 8
        Me.txtTotalRemuneration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalInterest
        '
        Me.txtTotalInterest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalInterest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalInterest.Location = New System.Drawing.Point(304, 363)
        Me.txtTotalInterest.Name = "txtTotalInterest"
        Me.txtTotalInterest.Size = New System.Drawing.Size(91, 20)
        Me.txtTotalInterest.TabIndex = 9
        Me.txtTotalInterest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalProfitShare
        '
        Me.txtTotalProfitShare.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalProfitShare.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalProfitShare.Location = New System.Drawing.Point(401, 363)
        Me.txtTotalProfitShare.Name = "txtTotalProfitShare"
        Me.txtTotalProfitShare.Size = New System.Drawing.Size(51, 20)
        Me.txtTotalProfitShare.TabIndex = 10
        Me.txtTotalProfitShare.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalProfitExLTCG
        '
        Me.txtTotalProfitExLTCG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalProfitExLTCG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalProfitExLTCG.Location = New System.Drawing.Point(458, 363)
        Me.txtTotalProfitExLTCG.Name = "txtTotalProfitExLTCG"
        Me.txtTotalProfitExLTCG.Size = New System.Drawing.Size(82, 20)
        Me.txtTotalProfitExLTCG.TabIndex = 11
        Me.txtTotalProfitExLTCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalIncomeExLTCG
        '
        Me.txtTotalIncomeExLTCG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalIncomeExLTCG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalIncomeExLTCG.Location = New System.Drawing.Point(546, 363)
        Me.txtTotalIncomeExLTCG.Name = "txtTotalIncomeExLTCG"
        Me.txtTotalIncomeExLTCG.Size = New System.Drawing.Size(82, 20)
        Me.txtTotalIncomeExLTCG.TabIndex = 12
        Me.txtTotalIncomeExLTCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.Color.Transparent
        Me.btnOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Location = New System.Drawing.Point(309, 406)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 25)
        Me.btnOk.TabIndex = 13
        Me.btnOk.Text = "&Ok"
        Me.btnOk.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(390, 406)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(79, 25)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'Panel1
        '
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
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1055, 468)
        Me.Panel1.TabIndex = 15
        '
        'btnCopyData
        '
        Me.btnCopyData.BackColor = System.Drawing.Color.Transparent
        Me.btnCopyData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyData.Location = New System.Drawing.Point(701, 99)
        Me.btnCopyData.Name = "btnCopyData"
        Me.btnCopyData.Size = New System.Drawing.Size(115, 25)
        Me.btnCopyData.TabIndex = 16
        Me.btnCopyData.Text = "Copy from &Previous"
        Me.btnCopyData.UseVisualStyleBackColor = False
        '
        'chkAutoCalculation
        '
        Me.chkAutoCalculation.AutoSize = True
        Me.chkAutoCalculation.Location = New System.Drawing.Point(15, 406)
        Me.chkAutoCalculation.Name = "chkAutoCalculation"
        Me.chkAutoCalculation.Size = New System.Drawing.Size(185, 17)
        Me.chkAutoCalculation.TabIndex = 15
        Me.chkAutoCalculation.Text = "Do not Auto calculate Profit share"
        Me.chkAutoCalculation.UseVisualStyleBackColor = True
        '
        'frmAOP_BOI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1055, 468)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmAOP_BOI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT - AOP / BOI  Configuration"
        CType(Me.sprDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprDetail_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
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
End Class
