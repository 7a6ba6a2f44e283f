Partial Class frmUtilizationOfFund20
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()

        Dim TipAppearance18 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim namedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim namedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim namedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim namedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance21 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund20))
        Dim TipAppearance20 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance16 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType4 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.sprET_Sheet1.Cells.Get(11, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(11, 1).Value = "Amount spent on managing the affairs of the Trust"
        Me.sprET_Sheet1.Cells.Get(12, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(12, 0).Value = "vi"
        Me.sprET_Sheet1.Cells.Get(12, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(12, 1).Value = "Total (iv + v)"
        Me.sprET_Sheet1.Cells.Get(12, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprET_Sheet1.Cells.Get(12, 2).Formula = "R[-2]C+R[-1]C"
        Me.sprET_Sheet1.Cells.Get(12, 2).Locked = True
        Me.sprET_Sheet1.Cells.Get(12, 2).Value = CDbl(0)
        Me.sprET_Sheet1.Cells.Get(13, 0).Locked = True
        Me.sprET_Sheet1.Cells.Get(13, 0).Value = "vii"
        Me.sprET_Sheet1.Cells.Get(13, 1).Locked = True
        Me.sprET_Sheet1.Cells.Get(13, 1).Value = "Closing balance as on 31st March (iii – vi)"
        Me.sprET_Sheet1.Cells.Get(13, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprET_Sheet1.Cells.Get(13, 2).Formula = "R[-4]C-R[-1]C"
        Me.sprET_Sheet1.Cells.Get(13, 2).Locked = True
        Me.sprET_Sheet1.Cells.Get(13, 2).Value = CDbl(0)
        Me.sprET_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprET_Sheet1.ColumnHeader.Rows.Get(0).Height = 42.0!
        Me.sprET_Sheet1.ColumnHeader.Visible = False
        Me.sprET_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.Columns.Get(0).Width = 23.0!
        Me.sprET_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.Columns.Get(1).Width = 530.0!
        Me.sprET_Sheet1.Columns.Get(2).Width = 96.0!
        Me.sprET_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprET_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprET_Sheet1.RowHeader.Visible = False
        Me.sprET_Sheet1.Rows.Get(1).Height = 33.0!
        Me.sprET_Sheet1.Rows.Get(2).Height = 29.0!
        Me.sprET_Sheet1.Rows.Get(5).Height = 18.0!
        Me.sprET_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprET_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprET_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(12, 27)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(223, 17)
        Me.Label63.TabIndex = 65
        Me.Label63.Text = "Schedule ET - Electoral Trust"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(15, 459)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(215, 17)
        Me.Label62.TabIndex = 63
        Me.Label62.Text = "Schedule LA - Political Party"
        '
        'sprSchLA
        '
        Me.sprSchLA.About = "3.0.2004.2005"
        Me.sprSchLA.AccessibleDescription = "sprSchLA, Sheet1, Row 0, Column 0, Whether books of account were maintained?"
        Me.sprSchLA.BackColor = System.Drawing.Color.Transparent
        Me.sprSchLA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchLA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchLA.Location = New System.Drawing.Point(16, 485)
        Me.sprSchLA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchLA.Name = "sprSchLA"
        Me.sprSchLA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchLA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchLA_Sheet1})
        Me.sprSchLA.Size = New System.Drawing.Size(879, 184)
        Me.sprSchLA.TabIndex = 66
        TipAppearance18.BackColor = System.Drawing.SystemColors.Info
        TipAppearance18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance18.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchLA.TextTipAppearance = TipAppearance18
        Me.sprSchLA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'sprSchLA_Sheet1
        '
        Me.sprSchLA_Sheet1.Reset()
        Me.sprSchLA_Sheet1.SheetName = "Sheet1"
        Me.sprSchLA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchLA_Sheet1.ColumnCount = 2
        Me.sprSchLA_Sheet1.RowCount = 6
        Me.sprSchLA_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprSchLA_Sheet1.Cells.Get(0, 0).Value = "Whether books of account were maintained?"
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"Yes", "No"}
        Me.sprSchLA_Sheet1.Cells.Get(0, 1).CellType = ComboBoxCellType1
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprSchLA_Sheet1.Cells.Get(1, 0).CellType = TextCellType1
        Me.sprSchLA_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprSchLA_Sheet1.Cells.Get(1, 0).Value = "Whether record of each voluntary contribution in excess of twenty thousand rupees (include" &
    "ing name and address of the person who has made such contribution) were maintaine" &
    "d?"
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"Yes", "No"}
        Me.sprSchLA_Sheet1.Cells.Get(1, 1).CellType = ComboBoxCellType2
        Me.sprSchLA_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprSchLA_Sheet1.Cells.Get(2, 0).Value = "Whether the accounts have been audited?"
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Items = New String() {"Yes", "No"}
        Me.sprSchLA_Sheet1.Cells.Get(2, 1).CellType = ComboBoxCellType3
        Me.sprSchLA_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprSchLA_Sheet1.Cells.Get(3, 0).Value = "If yes, date of audit (DD/MM/YYYY)"
        MaskCellType1.Mask = "##/##/####"
        Me.sprSchLA_Sheet1.Cells.Get(3, 1).CellType = MaskCellType1
        TextCellType25.Multiline = True
        TextCellType25.WordWrap = True
        Me.sprSchLA_Sheet1.Cells.Get(4, 0).CellType = TextCellType25
        Me.sprSchLA_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprSchLA_Sheet1.Cells.Get(4, 0).Value = "Whether the report under sub-section (3) of section 29C of the Representation of the Peopl" &
    "e Act, 1951 for the financial year has been submitted?("
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Items = New String() {"Yes", "No"}
        Me.sprSchLA_Sheet1.Cells.Get(4, 1).CellType = ComboBoxCellType4
        Me.sprSchLA_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprSchLA_Sheet1.Cells.Get(5, 0).Value = "If yes, then date of submission of the report (DD/MM/YYYY)"
        MaskCellType2.Mask = "##/##/####"
        Me.sprSchLA_Sheet1.Cells.Get(5, 1).CellType = MaskCellType2
        Me.sprSchLA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchLA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchLA_Sheet1.ColumnHeader.Rows.Get(0).Height = 42.0!
        Me.sprSchLA_Sheet1.ColumnHeader.Visible = False
        Me.sprSchLA_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprSchLA_Sheet1.Columns.Get(0).Width = 556.0!
        Me.sprSchLA_Sheet1.Columns.Get(1).Width = 94.0!
        Me.sprSchLA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprSchLA_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSchLA_Sheet1.RowHeader.Columns.Get(0).Width = 57.0!
        Me.sprSchLA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchLA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchLA_Sheet1.RowHeader.Visible = False
        Me.sprSchLA_Sheet1.Rows.Get(1).Height = 28.0!
        Me.sprSchLA_Sheet1.Rows.Get(4).Height = 35.0!
        Me.sprSchLA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchLA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchLA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pnlOtherDetails
        '
        Me.pnlOtherDetails.AutoScroll = True
        Me.pnlOtherDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlOtherDetails.Controls.Add(Me.cboFreshRegSec12A)
        Me.pnlOtherDetails.Controls.Add(Me.cboChangeInActivitiesDuringYr)
        Me.pnlOtherDetails.Controls.Add(Me.cboRegUnForeignContribution)
        Me.pnlOtherDetails.Controls.Add(Me.cboApprovalUs80G)
        Me.pnlOtherDetails.Controls.Add(Me.mskDateOfRegistration)
        Me.pnlOtherDetails.Controls.Add(Me.mskDateOfFreshReg)
        Me.pnlOtherDetails.Controls.Add(Me.mskDateOfChange)
        Me.pnlOtherDetails.Controls.Add(Me.mskDateOfApproval)
        Me.pnlOtherDetails.Controls.Add(Me.cboMarginalRateUs164)
        Me.pnlOtherDetails.Controls.Add(Me.cboFirstReturnFlag)
        Me.pnlOtherDetails.Controls.Add(Me.cboFreshRegGrantedUs12AA)
        Me.pnlOtherDetails.Controls.Add(Me.txtPurposeOfReceivedAmt)
        Me.pnlOtherDetails.Controls.Add(Me.txtAmtReceivedFromOutSideIndia)
        Me.pnlOtherDetails.Controls.Add(Me.txtRegistrationNo)
        Me.pnlOtherDetails.Controls.Add(Me.txt80GApprovalNo)
        Me.pnlOtherDetails.Controls.Add(Me.Label70)
        Me.pnlOtherDetails.Controls.Add(Me.Label69)
        Me.pnlOtherDetails.Controls.Add(Me.Label68)
        Me.pnlOtherDetails.Controls.Add(Me.Label66)
        Me.pnlOtherDetails.Controls.Add(Me.Label65)
        Me.pnlOtherDetails.Controls.Add(Me.Label55)
        Me.pnlOtherDetails.Controls.Add(Me.Label51)
        Me.pnlOtherDetails.Controls.Add(Me.Label50)
        Me.pnlOtherDetails.Controls.Add(Me.Label49)
        Me.pnlOtherDetails.Controls.Add(Me.Label48)
        Me.pnlOtherDetails.Controls.Add(Me.Label47)
        Me.pnlOtherDetails.Controls.Add(Me.Label46)
        Me.pnlOtherDetails.Controls.Add(Me.Label45)
        Me.pnlOtherDetails.Controls.Add(Me.Label28)
        Me.pnlOtherDetails.Controls.Add(Me.Label5)
        Me.pnlOtherDetails.Controls.Add(Me.Label24)
        Me.pnlOtherDetails.Controls.Add(Me.Label67)
        Me.pnlOtherDetails.Controls.Add(Me.sprOtherDetails1)
        Me.pnlOtherDetails.Controls.Add(Me.Label25)
        Me.pnlOtherDetails.Controls.Add(Me.Label26)
        Me.pnlOtherDetails.Controls.Add(Me.Label91)
        Me.pnlOtherDetails.Controls.Add(Me.cboCharitable)
        Me.pnlOtherDetails.Controls.Add(Me.cboSecExemptionClaimed)
        Me.pnlOtherDetails.Controls.Add(Me.cboCommercialUs215)
        Me.pnlOtherDetails.Controls.Add(Me.Label710)
        Me.pnlOtherDetails.Controls.Add(Me.cboAggregate)
        Me.pnlOtherDetails.Controls.Add(Me.txtPercntNatOfTrade)
        Me.pnlOtherDetails.Controls.Add(Me.sprRegApprUnderOthITADtls)
        Me.pnlOtherDetails.Controls.Add(Me.Label216)
        Me.pnlOtherDetails.Controls.Add(Me.lblRegApprUnderOthITADtls)
        Me.pnlOtherDetails.Controls.Add(Me.txtPercntAnyTrade)
        Me.pnlOtherDetails.Controls.Add(Me.lblRegApprUnderITADtls)
        Me.pnlOtherDetails.Controls.Add(Me.sprRegApprUnderITADtls)
        Me.pnlOtherDetails.Controls.Add(Me.btnImportXML)
        Me.pnlOtherDetails.Controls.Add(Me.Label623)
        Me.pnlOtherDetails.Controls.Add(Me.cboReturnFurnished)
        Me.pnlOtherDetails.Controls.Add(Me.Label42)
        Me.pnlOtherDetails.Controls.Add(Me.sprProjectDetails)
        Me.pnlOtherDetails.Controls.Add(Me.Label61)
        Me.pnlOtherDetails.Controls.Add(Me.Label53)
        Me.pnlOtherDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOtherDetails.Location = New System.Drawing.Point(0, 0)
        Me.pnlOtherDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlOtherDetails.Name = "pnlOtherDetails"
        Me.pnlOtherDetails.Size = New System.Drawing.Size(1363, 825)
        Me.pnlOtherDetails.TabIndex = 5
        '
        'cboFreshRegSec12A
        '
        Me.cboFreshRegSec12A.FormattingEnabled = True
        Me.cboFreshRegSec12A.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboFreshRegSec12A.Location = New System.Drawing.Point(892, 1137)
        Me.cboFreshRegSec12A.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFreshRegSec12A.Name = "cboFreshRegSec12A"
        Me.cboFreshRegSec12A.Size = New System.Drawing.Size(77, 28)
        Me.cboFreshRegSec12A.TabIndex = 426
        '
        'cboChangeInActivitiesDuringYr
        '
        Me.cboChangeInActivitiesDuringYr.FormattingEnabled = True
        Me.cboChangeInActivitiesDuringYr.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboChangeInActivitiesDuringYr.Location = New System.Drawing.Point(1004, 1072)
        Me.cboChangeInActivitiesDuringYr.Margin = New System.Windows.Forms.Padding(4)
        Me.cboChangeInActivitiesDuringYr.Name = "cboChangeInActivitiesDuringYr"
        Me.cboChangeInActivitiesDuringYr.Size = New System.Drawing.Size(77, 28)
        Me.cboChangeInActivitiesDuringYr.TabIndex = 425
        '
        'cboRegUnForeignContribution
        '
        Me.cboRegUnForeignContribution.FormattingEnabled = True
        Me.cboRegUnForeignContribution.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboRegUnForeignContribution.Location = New System.Drawing.Point(733, 1249)
        Me.cboRegUnForeignContribution.Margin = New System.Windows.Forms.Padding(4)
        Me.cboRegUnForeignContribution.Name = "cboRegUnForeignContribution"
        Me.cboRegUnForeignContribution.Size = New System.Drawing.Size(77, 28)
        Me.cboRegUnForeignContribution.TabIndex = 424
        '
        'cboApprovalUs80G
        '
        Me.cboApprovalUs80G.FormattingEnabled = True
        Me.cboApprovalUs80G.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboApprovalUs80G.Location = New System.Drawing.Point(519, 958)
        Me.cboApprovalUs80G.Margin = New System.Windows.Forms.Padding(4)
        Me.cboApprovalUs80G.Name = "cboApprovalUs80G"
        Me.cboApprovalUs80G.Size = New System.Drawing.Size(77, 28)
        Me.cboApprovalUs80G.TabIndex = 423
        '
        'mskDateOfRegistration
        '
        Me.mskDateOfRegistration.Location = New System.Drawing.Point(519, 1324)
        Me.mskDateOfRegistration.Margin = New System.Windows.Forms.Padding(4)
        Me.mskDateOfRegistration.Mask = "00/00/0000"
        Me.mskDateOfRegistration.Name = "mskDateOfRegistration"
        Me.mskDateOfRegistration.Size = New System.Drawing.Size(132, 26)
        Me.mskDateOfRegistration.TabIndex = 416
        Me.mskDateOfRegistration.ValidatingType = GetType(Date)
        '
        'mskDateOfFreshReg
        '
        Me.mskDateOfFreshReg.Location = New System.Drawing.Point(519, 1217)
        Me.mskDateOfFreshReg.Margin = New System.Windows.Forms.Padding(4)
        Me.mskDateOfFreshReg.Mask = "00/00/0000"
        Me.mskDateOfFreshReg.Name = "mskDateOfFreshReg"
        Me.mskDateOfFreshReg.Size = New System.Drawing.Size(132, 26)
        Me.mskDateOfFreshReg.TabIndex = 415
        Me.mskDateOfFreshReg.ValidatingType = GetType(Date)
        '
        'mskDateOfChange
        '
        Me.mskDateOfChange.Location = New System.Drawing.Point(519, 1108)
        Me.mskDateOfChange.Margin = New System.Windows.Forms.Padding(4)
        Me.mskDateOfChange.Mask = "00/00/0000"
        Me.mskDateOfChange.Name = "mskDateOfChange"
        Me.mskDateOfChange.Size = New System.Drawing.Size(132, 26)
        Me.mskDateOfChange.TabIndex = 414
        Me.mskDateOfChange.ValidatingType = GetType(Date)
        '
        'mskDateOfApproval
        '
        Me.mskDateOfApproval.Location = New System.Drawing.Point(519, 1026)
        Me.mskDateOfApproval.Margin = New System.Windows.Forms.Padding(4)
        Me.mskDateOfApproval.Mask = "00/00/0000"
        Me.mskDateOfApproval.Name = "mskDateOfApproval"
        Me.mskDateOfApproval.Size = New System.Drawing.Size(132, 26)
        Me.mskDateOfApproval.TabIndex = 413
        Me.mskDateOfApproval.ValidatingType = GetType(Date)
        '
        'cboMarginalRateUs164
        '
        Me.cboMarginalRateUs164.FormattingEnabled = True
        Me.cboMarginalRateUs164.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboMarginalRateUs164.Location = New System.Drawing.Point(749, 1445)
        Me.cboMarginalRateUs164.Margin = New System.Windows.Forms.Padding(4)
        Me.cboMarginalRateUs164.Name = "cboMarginalRateUs164"
        Me.cboMarginalRateUs164.Size = New System.Drawing.Size(77, 28)
        Me.cboMarginalRateUs164.TabIndex = 412
        '
        'cboFirstReturnFlag
        '
        Me.cboFirstReturnFlag.FormattingEnabled = True
        Me.cboFirstReturnFlag.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboFirstReturnFlag.Location = New System.Drawing.Point(749, 1481)
        Me.cboFirstReturnFlag.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFirstReturnFlag.Name = "cboFirstReturnFlag"
        Me.cboFirstReturnFlag.Size = New System.Drawing.Size(77, 28)
        Me.cboFirstReturnFlag.TabIndex = 411
        '
        'cboFreshRegGrantedUs12AA
        '
        Me.cboFreshRegGrantedUs12AA.FormattingEnabled = True
        Me.cboFreshRegGrantedUs12AA.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboFreshRegGrantedUs12AA.Location = New System.Drawing.Point(717, 1189)
        Me.cboFreshRegGrantedUs12AA.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFreshRegGrantedUs12AA.Name = "cboFreshRegGrantedUs12AA"
        Me.cboFreshRegGrantedUs12AA.Size = New System.Drawing.Size(103, 28)
        Me.cboFreshRegGrantedUs12AA.TabIndex = 410
        '
        'txtPurposeOfReceivedAmt
        '
        Me.txtPurposeOfReceivedAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPurposeOfReceivedAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPurposeOfReceivedAmt.Location = New System.Drawing.Point(652, 1398)
        Me.txtPurposeOfReceivedAmt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPurposeOfReceivedAmt.Name = "txtPurposeOfReceivedAmt"
        Me.txtPurposeOfReceivedAmt.Size = New System.Drawing.Size(491, 23)
        Me.txtPurposeOfReceivedAmt.TabIndex = 409
        '
        'txtAmtReceivedFromOutSideIndia
        '
        Me.txtAmtReceivedFromOutSideIndia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtReceivedFromOutSideIndia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmtReceivedFromOutSideIndia.Location = New System.Drawing.Point(749, 1365)
        Me.txtAmtReceivedFromOutSideIndia.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtReceivedFromOutSideIndia.Name = "txtAmtReceivedFromOutSideIndia"
        Me.txtAmtReceivedFromOutSideIndia.Size = New System.Drawing.Size(173, 23)
        Me.txtAmtReceivedFromOutSideIndia.TabIndex = 408
        Me.txtAmtReceivedFromOutSideIndia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRegistrationNo
        '
        Me.txtRegistrationNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRegistrationNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegistrationNo.Location = New System.Drawing.Point(519, 1289)
        Me.txtRegistrationNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRegistrationNo.Name = "txtRegistrationNo"
        Me.txtRegistrationNo.Size = New System.Drawing.Size(347, 23)
        Me.txtRegistrationNo.TabIndex = 407
        '
        'txt80GApprovalNo
        '
        Me.txt80GApprovalNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt80GApprovalNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt80GApprovalNo.Location = New System.Drawing.Point(519, 994)
        Me.txt80GApprovalNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txt80GApprovalNo.Name = "txt80GApprovalNo"
        Me.txt80GApprovalNo.Size = New System.Drawing.Size(347, 23)
        Me.txt80GApprovalNo.TabIndex = 406
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(92, 1189)
        Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(523, 20)
        Me.Label70.TabIndex = 405
        Me.Label70.Text = "ii(c). whether fresh registration has been granted under section 12AA"
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(92, 1137)
        Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(815, 48)
        Me.Label69.TabIndex = 404
        Me.Label69.Text = "ii (b). whether an application for fresh registration has been made in the prescr" &
    "ibed form and manner within the stipulated period of thirty days as per Clause (a" &
    "b) of sub-section (1) of section 12A"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(92, 1108)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(373, 20)
        Me.Label68.TabIndex = 403
        Me.Label68.Text = "ii (a). If yes, date of such change (DD/MM/YYYY)"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(53, 1076)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(900, 20)
        Me.Label66.TabIndex = 402
        Me.Label66.Text = "C.  Is there any change in the objects/activities during the Year on the basis of " &
    "which approval/registration was granted?"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(107, 1033)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(255, 20)
        Me.Label65.TabIndex = 401
        Me.Label65.Text = "Date of Approval (DD/MM/YYYY)"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(107, 997)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(347, 20)
        Me.Label55.TabIndex = 400
        Me.Label55.Text = "If yes, then enter Approval No. (25 Character)"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(53, 1490)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(216, 20)
        Me.Label51.TabIndex = 398
        Me.Label51.Text = "G. Is this your First Return?"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(53, 1452)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(527, 20)
        Me.Label50.TabIndex = 397
        Me.Label50.Text = "F. Whether liable to tax at maximum marginal rate under section 164?"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(103, 1398)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(516, 20)
        Me.Label49.TabIndex = 396
        Me.Label49.Text = "(b)  Specify the purpose for which the above contribution is received"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(79, 1365)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(642, 20)
        Me.Label48.TabIndex = 395
        Me.Label48.Text = "iv) (a)  Total amount of contribution received from outside India during the year," &
    " if any"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(79, 1324)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(308, 20)
        Me.Label47.TabIndex = 394
        Me.Label47.Text = "iii)  Date of Registration (DD/MM/YYYY)"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(79, 1289)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(396, 20)
        Me.Label46.TabIndex = 393
        Me.Label46.Text = "ii)  If yes, then enter Registration No. (25 Character)"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(53, 1253)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(649, 20)
        Me.Label45.TabIndex = 392
        Me.Label45.Text = "D.   i)  Whether registered under Foreign Contribution (Regulation) Act, 1976 (FC" &
    "RA)?"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(92, 1220)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(396, 20)
        Me.Label28.TabIndex = 391
        Me.Label28.Text = "ii(d). Date of such fresh registration (DD/MM/YYYY)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(53, 967)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(302, 20)
        Me.Label5.TabIndex = 390
        Me.Label5.Text = "B. Whether approval obtained u/s 80G?"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(23, 612)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(787, 20)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "A.  i. Whether one of the charitable purposes is advancement of any other object o" &
    "f general public utility?"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(53, 754)
        Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(767, 20)
        Me.Label67.TabIndex = 249
        Me.Label67.Text = "iii.    If ‘a’ or ‘b’ is YES, the aggregate annual receipts from such activities in r" &
    "espect of that institution "
        '
        'sprOtherDetails1
        '
        Me.sprOtherDetails1.About = "3.0.2004.2005"
        Me.sprOtherDetails1.AccessibleDescription = "sprOtherDetails1, Sheet1, Row 0, Column 0, "
        Me.sprOtherDetails1.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherDetails1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprOtherDetails1.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprOtherDetails1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprOtherDetails1.EditModeReplace = True
        Me.sprOtherDetails1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprOtherDetails1.Location = New System.Drawing.Point(57, 783)
        Me.sprOtherDetails1.Margin = New System.Windows.Forms.Padding(4)
        Me.sprOtherDetails1.Name = "sprOtherDetails1"
        namedStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        namedStyle2.Parent = "DataAreaDefault"
        TextCellType2.MaxLength = 60
        namedStyle1.CellType = TextCellType2
        namedStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        namedStyle1.Parent = "DataAreaDefault"
        TextCellType3.MaxLength = 60
        namedStyle4.CellType = TextCellType3
        namedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        namedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.DecimalSeparator = "."
        NumberCellType3.MaximumValue = 999999999999.0R
        NumberCellType3.MinimumValue = 0R
        NumberCellType3.Separator = ","
        namedStyle3.CellType = NumberCellType3
        namedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        namedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprOtherDetails1.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {namedStyle2, namedStyle1, namedStyle4, namedStyle3})
        Me.sprOtherDetails1.RetainSelectionBlock = False
        Me.sprOtherDetails1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprOtherDetails1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOtherDetails1_Sheet1})
        Me.sprOtherDetails1.Size = New System.Drawing.Size(978, 162)
        Me.sprOtherDetails1.TabIndex = 248
        Me.sprOtherDetails1.TabStripRatio = 0.6R
        TipAppearance21.BackColor = System.Drawing.SystemColors.Info
        TipAppearance21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance21.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprOtherDetails1.TextTipAppearance = TipAppearance21
        Me.sprOtherDetails1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprOtherDetails1.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprOtherDetails1_Sheet1
        '
        Me.sprOtherDetails1_Sheet1.Reset()
        Me.sprOtherDetails1_Sheet1.SheetName = "Sheet1"
        Me.sprOtherDetails1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprOtherDetails1_Sheet1.ColumnCount = 2
        Me.sprOtherDetails1_Sheet1.RowCount = 2
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the Project/Institution (50 Character)"
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount of aggregate annual receipts from such activities"
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.[None]
        Me.sprOtherDetails1_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherDetails1_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.sprOtherDetails1_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.[None]
        TextCellType4.MaxLength = 50
        Me.sprOtherDetails1_Sheet1.Columns.Get(0).CellType = TextCellType4
        Me.sprOtherDetails1_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprOtherDetails1_Sheet1.Columns.Get(0).Label = "Name of the Project/Institution (50 Character)"
        Me.sprOtherDetails1_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprOtherDetails1_Sheet1.Columns.Get(0).Width = 452.0!
        Me.sprOtherDetails1_Sheet1.Columns.Get(1).Label = "Amount of aggregate annual receipts from such activities"
        Me.sprOtherDetails1_Sheet1.Columns.Get(1).StyleName = "Number591"
        Me.sprOtherDetails1_Sheet1.Columns.Get(1).Width = 223.0!
        Me.sprOtherDetails1_Sheet1.DefaultStyleName = "Text407"
        Me.sprOtherDetails1_Sheet1.Protect = False
        Me.sprOtherDetails1_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprOtherDetails1_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherDetails1_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprOtherDetails1_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherDetails1_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprOtherDetails1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(36, 640)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(635, 20)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = " ii    (a)   whether there is activity of a commercial nature reffered to in sectio" &
    "n 2(15)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(57, 695)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(634, 20)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = " (b)  whether the aggregate annual receipt from the commercial activity exceeds R" &
    "s."
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.Label91.Location = New System.Drawing.Point(615, 7)
        Me.Label91.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(55, 42)
        Me.Label91.TabIndex = 389
        Me.Label91.Text = resources.GetString("Label91.Text")
        Me.Label91.Visible = False
        '
        'cboCharitable
        '
        Me.cboCharitable.FormattingEnabled = True
        Me.cboCharitable.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboCharitable.Location = New System.Drawing.Point(871, 606)
        Me.cboCharitable.Margin = New System.Windows.Forms.Padding(4)
        Me.cboCharitable.Name = "cboCharitable"
        Me.cboCharitable.Size = New System.Drawing.Size(135, 28)
        Me.cboCharitable.TabIndex = 0
        '
        'cboSecExemptionClaimed
        '
        Me.cboSecExemptionClaimed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSecExemptionClaimed.DropDownWidth = 275
        Me.cboSecExemptionClaimed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSecExemptionClaimed.FormattingEnabled = True
        Me.cboSecExemptionClaimed.Location = New System.Drawing.Point(396, 44)
        Me.cboSecExemptionClaimed.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSecExemptionClaimed.Name = "cboSecExemptionClaimed"
        Me.cboSecExemptionClaimed.Size = New System.Drawing.Size(208, 25)
        Me.cboSecExemptionClaimed.TabIndex = 388
        '
        'cboCommercialUs215
        '
        Me.cboCommercialUs215.FormattingEnabled = True
        Me.cboCommercialUs215.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboCommercialUs215.Location = New System.Drawing.Point(777, 634)
        Me.cboCommercialUs215.Margin = New System.Windows.Forms.Padding(4)
        Me.cboCommercialUs215.Name = "cboCommercialUs215"
        Me.cboCommercialUs215.Size = New System.Drawing.Size(88, 28)
        Me.cboCommercialUs215.TabIndex = 1
        '
        'Label710
        '
        Me.Label710.AutoSize = True
        Me.Label710.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label710.ForeColor = System.Drawing.Color.Red
        Me.Label710.Location = New System.Drawing.Point(31, 47)
        Me.Label710.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label710.Name = "Label710"
        Me.Label710.Size = New System.Drawing.Size(348, 17)
        Me.Label710.TabIndex = 387
        Me.Label710.Text = "Section under which the exemption is claimed *"
        '
        'cboAggregate
        '
        Me.cboAggregate.FormattingEnabled = True
        Me.cboAggregate.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboAggregate.Location = New System.Drawing.Point(777, 692)
        Me.cboAggregate.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAggregate.Name = "cboAggregate"
        Me.cboAggregate.Size = New System.Drawing.Size(88, 28)
        Me.cboAggregate.TabIndex = 2
        '
        'txtPercntNatOfTrade
        '
        Me.txtPercntNatOfTrade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPercntNatOfTrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercntNatOfTrade.Location = New System.Drawing.Point(777, 665)
        Me.txtPercntNatOfTrade.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPercntNatOfTrade.Name = "txtPercntNatOfTrade"
        Me.txtPercntNatOfTrade.Size = New System.Drawing.Size(89, 23)
        Me.txtPercntNatOfTrade.TabIndex = 0
        Me.txtPercntNatOfTrade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprRegApprUnderOthITADtls
        '
        Me.sprRegApprUnderOthITADtls.About = "3.0.2004.2005"
        Me.sprRegApprUnderOthITADtls.AccessibleDescription = "FpSpread2, Sheet1, Row 0, Column 0, "
        Me.sprRegApprUnderOthITADtls.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderOthITADtls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprRegApprUnderOthITADtls.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprRegApprUnderOthITADtls.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprRegApprUnderOthITADtls.EditModeReplace = True
        Me.sprRegApprUnderOthITADtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRegApprUnderOthITADtls.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprRegApprUnderOthITADtls.Location = New System.Drawing.Point(39, 289)
        Me.sprRegApprUnderOthITADtls.Margin = New System.Windows.Forms.Padding(4)
        Me.sprRegApprUnderOthITADtls.Name = "sprRegApprUnderOthITADtls"
        Me.sprRegApprUnderOthITADtls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprRegApprUnderOthITADtls.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRegApprUnderOthITADtls_Sheet1})
        Me.sprRegApprUnderOthITADtls.Size = New System.Drawing.Size(1262, 116)
        Me.sprRegApprUnderOthITADtls.TabIndex = 386
        TipAppearance20.BackColor = System.Drawing.SystemColors.Info
        TipAppearance20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance20.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprRegApprUnderOthITADtls.TextTipAppearance = TipAppearance20
        Me.sprRegApprUnderOthITADtls.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprRegApprUnderOthITADtls.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprRegApprUnderOthITADtls_Sheet1
        '
        Me.sprRegApprUnderOthITADtls_Sheet1.Reset()
        Me.sprRegApprUnderOthITADtls_Sheet1.SheetName = "Sheet1"
        Me.sprRegApprUnderOthITADtls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnCount = 4
        Me.sprRegApprUnderOthITADtls_Sheet1.RowCount = 2
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Law under which registered"
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Date of registration or approval"
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Approval/ Notification/ Registration No."
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Approving/ registering Authority"
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Rows.Get(0).Height = 28.0!
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(0).CellType = TextCellType22
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(0).Label = "Law under which registered"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(0).Width = 167.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "##/##/####"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(1).CellType = MaskCellType3
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(1).Label = "Date of registration or approval"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(1).Width = 176.0!
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(2).CellType = TextCellType23
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(2).Label = "Approval/ Notification/ Registration No."
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(2).Width = 230.0!
        TextCellType24.MaxLength = 25
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(3).CellType = TextCellType24
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(3).Label = "Approving/ registering Authority"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(3).Width = 201.0!
        Me.sprRegApprUnderOthITADtls_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderOthITADtls_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprRegApprUnderOthITADtls_Sheet1.RowHeader.Columns.Get(0).Width = 34.0!
        Me.sprRegApprUnderOthITADtls_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderOthITADtls_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprRegApprUnderOthITADtls_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderOthITADtls_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprRegApprUnderOthITADtls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label216
        '
        Me.Label216.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label216.Location = New System.Drawing.Point(361, 665)
        Me.Label216.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(412, 25)
        Me.Label216.TabIndex = 261
        Me.Label216.Text = "If yes, then percentage of receipt from such activity"
        '
        'lblRegApprUnderOthITADtls
        '
        Me.lblRegApprUnderOthITADtls.AutoSize = True
        Me.lblRegApprUnderOthITADtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegApprUnderOthITADtls.ForeColor = System.Drawing.Color.Red
        Me.lblRegApprUnderOthITADtls.Location = New System.Drawing.Point(35, 260)
        Me.lblRegApprUnderOthITADtls.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRegApprUnderOthITADtls.Name = "lblRegApprUnderOthITADtls"
        Me.lblRegApprUnderOthITADtls.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblRegApprUnderOthITADtls.Size = New System.Drawing.Size(576, 23)
        Me.lblRegApprUnderOthITADtls.TabIndex = 385
        Me.lblRegApprUnderOthITADtls.Text = "Details of registration or approval under any law other than income tax act *"
        '
        'txtPercntAnyTrade
        '
        Me.txtPercntAnyTrade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPercntAnyTrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercntAnyTrade.Location = New System.Drawing.Point(777, 726)
        Me.txtPercntAnyTrade.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPercntAnyTrade.Name = "txtPercntAnyTrade"
        Me.txtPercntAnyTrade.Size = New System.Drawing.Size(89, 23)
        Me.txtPercntAnyTrade.TabIndex = 262
        Me.txtPercntAnyTrade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRegApprUnderITADtls
        '
        Me.lblRegApprUnderITADtls.AutoSize = True
        Me.lblRegApprUnderITADtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegApprUnderITADtls.ForeColor = System.Drawing.Color.Red
        Me.lblRegApprUnderITADtls.Location = New System.Drawing.Point(35, 416)
        Me.lblRegApprUnderITADtls.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRegApprUnderITADtls.Name = "lblRegApprUnderITADtls"
        Me.lblRegApprUnderITADtls.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblRegApprUnderITADtls.Size = New System.Drawing.Size(727, 23)
        Me.lblRegApprUnderITADtls.TabIndex = 384
        Me.lblRegApprUnderITADtls.Text = "Details of registration or approval under Income Tax Act (Mandatory if required t" &
    "o be registered)"
        '
        'sprRegApprUnderITADtls
        '
        Me.sprRegApprUnderITADtls.About = "3.0.2004.2005"
        Me.sprRegApprUnderITADtls.AccessibleDescription = "sprRegApprUnderITADtls, Sheet1, Row 0, Column 0, "
        Me.sprRegApprUnderITADtls.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderITADtls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprRegApprUnderITADtls.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprRegApprUnderITADtls.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprRegApprUnderITADtls.EditModeReplace = True
        Me.sprRegApprUnderITADtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRegApprUnderITADtls.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprRegApprUnderITADtls.Location = New System.Drawing.Point(35, 443)
        Me.sprRegApprUnderITADtls.Margin = New System.Windows.Forms.Padding(4)
        Me.sprRegApprUnderITADtls.Name = "sprRegApprUnderITADtls"
        Me.sprRegApprUnderITADtls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprRegApprUnderITADtls.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRegApprUnderITADtls_Sheet1})
        Me.sprRegApprUnderITADtls.Size = New System.Drawing.Size(1262, 146)
        Me.sprRegApprUnderITADtls.TabIndex = 383
        TipAppearance16.BackColor = System.Drawing.SystemColors.Info
        TipAppearance16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance16.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprRegApprUnderITADtls.TextTipAppearance = TipAppearance16
        Me.sprRegApprUnderITADtls.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprRegApprUnderITADtls.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprRegApprUnderITADtls_Sheet1
        '
        Me.sprRegApprUnderITADtls_Sheet1.Reset()
        Me.sprRegApprUnderITADtls_Sheet1.SheetName = "Sheet1"
        Me.sprRegApprUnderITADtls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprRegApprUnderITADtls_Sheet1.ColumnCount = 9
        Me.sprRegApprUnderITADtls_Sheet1.RowCount = 2
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Section under which " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "registered or approved"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Indicate the registration section based on which exemption is claimed in the retu" &
    "rn"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date of registration or approval"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Approval/Notification/Registration No. Max 25 Character"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Approving/Registering Authority"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Whether Application for registration is made as per new provisions"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Section under which the registration is applied"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Date on which the application forregistration/approval asper new provisions is made"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Section of exemption opted for under the new provisions"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Rows.Get(0).Height = 59.0!
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType5.ItemData = New String() {"I", "II", "III", "IV", "V", "VI", "VIII"}
        ComboBoxCellType5.Items = New String() {"10(23AAA)", "10(23C)(iv)", "10(23C)(v)", "10(23C)(vi)", "10(23C)(via)", "12A/12AA", "13B"}
        ComboBoxCellType5.ListWidth = 0
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(0).CellType = ComboBoxCellType5
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(0).Label = "Section under which " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "registered or approved"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(0).Width = 145.0!
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Items = New String() {"Yes", "No"}
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(1).CellType = ComboBoxCellType6
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(1).Label = "Indicate the registration section based on which exemption is claimed in the retu" &
    "rn"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(1).Width = 187.0!
        MaskCellType4.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType4.Mask = "##/##/####"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(2).CellType = MaskCellType4
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(2).Label = "Date of registration or approval"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(2).Width = 105.0!
        TextCellType26.MaxLength = 25
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(3).CellType = TextCellType26
    End Sub

End Class
