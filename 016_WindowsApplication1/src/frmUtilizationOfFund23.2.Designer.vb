Partial Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund23))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType4 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType5 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.btn115BBI.Location = New System.Drawing.Point(1190, 883)
        Me.btn115BBI.Margin = New System.Windows.Forms.Padding(4)
        Me.btn115BBI.Name = "btn115BBI"
        Me.btn115BBI.Size = New System.Drawing.Size(127, 28)
        Me.btn115BBI.TabIndex = 447
        Me.btn115BBI.Text = "Sch. 115BBI"
        Me.ToolTip1.SetToolTip(Me.btn115BBI, "Click here for Schedule 115BBI Details.")
        Me.btn115BBI.UseVisualStyleBackColor = True
        Me.Panel1.Controls.Add(Me.lbltaxrate)
        Me.Panel1.Controls.Add(Me.lblTrustslab)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.picAuditdetails)
        Me.Panel1.Controls.Add(Me.Label121)
        Me.Panel1.Controls.Add(Me.Label120)
        Me.Panel1.Controls.Add(Me.lblSave)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.lblDSCUseManual)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.lblInstruction)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1821, 39)
        Me.Panel1.TabIndex = 7
        '
        'lblTrustslab
        '
        Me.lblTrustslab.AutoSize = True
        Me.lblTrustslab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTrustslab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrustslab.ForeColor = System.Drawing.Color.Maroon
        Me.lblTrustslab.Location = New System.Drawing.Point(181, 12)
        Me.lblTrustslab.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTrustslab.Name = "lblTrustslab"
        Me.lblTrustslab.Size = New System.Drawing.Size(0, 18)
        Me.lblTrustslab.TabIndex = 397
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.ForeColor = System.Drawing.Color.Maroon
        Me.Label121.Location = New System.Drawing.Point(1607, 11)
        Me.Label121.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(134, 20)
        Me.Label121.TabIndex = 393
        Me.Label121.Text = "FAQs on ITR-7"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.ForeColor = System.Drawing.Color.Maroon
        Me.Label120.Location = New System.Drawing.Point(655, 14)
        Me.Label120.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(199, 18)
        Me.Label120.TabIndex = 392
        Me.Label120.Text = "ITR-7_GUIDANCE_NOTE"
        '
        'lblSave
        '
        Me.lblSave.AutoSize = True
        Me.lblSave.BackColor = System.Drawing.Color.PeachPuff
        Me.lblSave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSave.ForeColor = System.Drawing.Color.DarkRed
        Me.lblSave.Location = New System.Drawing.Point(29, 11)
        Me.lblSave.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSave.Name = "lblSave"
        Me.lblSave.Size = New System.Drawing.Size(2, 19)
        Me.lblSave.TabIndex = 391
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PartB3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 39)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1821, 1016)
        Me.Panel2.TabIndex = 392
        '
        'PartB3
        '
        Me.PartB3.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.PartB3.Controls.Add(Me.TabPage3)
        Me.PartB3.Controls.Add(Me.TabPage7)
        Me.PartB3.Controls.Add(Me.TabPage1)
        Me.PartB3.Controls.Add(Me.TabPage11)
        Me.PartB3.Controls.Add(Me.TabPage2)
        Me.PartB3.Controls.Add(Me.TabPage6)
        Me.PartB3.Controls.Add(Me.TabPage5)
        Me.PartB3.Controls.Add(Me.TabPage4)
        Me.PartB3.Controls.Add(Me.TabPage8)
        Me.PartB3.Controls.Add(Me.TabPage12)
        Me.PartB3.Controls.Add(Me.TabPage9)
        Me.PartB3.Controls.Add(Me.TabPage10)
        Me.PartB3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PartB3.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.PartB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartB3.ItemSize = New System.Drawing.Size(30, 120)
        Me.PartB3.Location = New System.Drawing.Point(0, 0)
        Me.PartB3.Margin = New System.Windows.Forms.Padding(4)
        Me.PartB3.Multiline = True
        Me.PartB3.Name = "PartB3"
        Me.PartB3.SelectedIndex = 0
        Me.PartB3.Size = New System.Drawing.Size(1821, 1016)
        Me.PartB3.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.PartB3.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Controls.Add(Me.pnlOtherDetails)
        Me.TabPage3.Location = New System.Drawing.Point(124, 4)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1693, 1008)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "General Info"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'pnlOtherDetails
        '
        Me.pnlOtherDetails.AutoScroll = True
        Me.pnlOtherDetails.Controls.Add(Me.Label709)
        Me.pnlOtherDetails.Controls.Add(Me.cboFreshRegSec12A)
        Me.pnlOtherDetails.Controls.Add(Me.cboChangeInActivitiesDuringYr)
        Me.pnlOtherDetails.Controls.Add(Me.mskDateOfFreshReg)
        Me.pnlOtherDetails.Controls.Add(Me.mskDateOfChange)
        Me.pnlOtherDetails.Controls.Add(Me.cboMarginalRateUs164)
        Me.pnlOtherDetails.Controls.Add(Me.cboFirstReturnFlag)
        Me.pnlOtherDetails.Controls.Add(Me.cboFreshRegGrantedUs12AA)
        Me.pnlOtherDetails.Controls.Add(Me.Label70)
        Me.pnlOtherDetails.Controls.Add(Me.Label69)
        Me.pnlOtherDetails.Controls.Add(Me.Label68)
        Me.pnlOtherDetails.Controls.Add(Me.Label66)
        Me.pnlOtherDetails.Controls.Add(Me.Label51)
        Me.pnlOtherDetails.Controls.Add(Me.Label50)
        Me.pnlOtherDetails.Controls.Add(Me.Label28)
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
        Me.pnlOtherDetails.Size = New System.Drawing.Size(1693, 1008)
        Me.pnlOtherDetails.TabIndex = 5
        '
        'Label709
        '
        Me.Label709.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label709.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label709.Location = New System.Drawing.Point(27, 456)
        Me.Label709.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label709.Name = "Label709"
        Me.Label709.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label709.Size = New System.Drawing.Size(1227, 49)
        Me.Label709.TabIndex = 427
        Me.Label709.Text = resources.GetString("Label709.Text")
        '
        'cboFreshRegSec12A
        '
        Me.cboFreshRegSec12A.FormattingEnabled = True
        Me.cboFreshRegSec12A.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboFreshRegSec12A.Location = New System.Drawing.Point(946, 1075)
        Me.cboFreshRegSec12A.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFreshRegSec12A.Name = "cboFreshRegSec12A"
        Me.cboFreshRegSec12A.Size = New System.Drawing.Size(77, 28)
        Me.cboFreshRegSec12A.TabIndex = 426
        '
        'cboChangeInActivitiesDuringYr
        '
        Me.cboChangeInActivitiesDuringYr.FormattingEnabled = True
        Me.cboChangeInActivitiesDuringYr.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboChangeInActivitiesDuringYr.Location = New System.Drawing.Point(946, 1016)
        Me.cboChangeInActivitiesDuringYr.Margin = New System.Windows.Forms.Padding(4)
        Me.cboChangeInActivitiesDuringYr.Name = "cboChangeInActivitiesDuringYr"
        Me.cboChangeInActivitiesDuringYr.Size = New System.Drawing.Size(77, 28)
        Me.cboChangeInActivitiesDuringYr.TabIndex = 425
        '
        'mskDateOfFreshReg
        '
        Me.mskDateOfFreshReg.Location = New System.Drawing.Point(522, 1158)
        Me.mskDateOfFreshReg.Margin = New System.Windows.Forms.Padding(4)
        Me.mskDateOfFreshReg.Mask = "00/00/0000"
        Me.mskDateOfFreshReg.Name = "mskDateOfFreshReg"
        Me.mskDateOfFreshReg.Size = New System.Drawing.Size(132, 26)
        Me.mskDateOfFreshReg.TabIndex = 415
        Me.mskDateOfFreshReg.ValidatingType = GetType(Date)
        '
        'mskDateOfChange
        '
        Me.mskDateOfChange.Location = New System.Drawing.Point(522, 1049)
        Me.mskDateOfChange.Margin = New System.Windows.Forms.Padding(4)
        Me.mskDateOfChange.Mask = "00/00/0000"
        Me.mskDateOfChange.Name = "mskDateOfChange"
        Me.mskDateOfChange.Size = New System.Drawing.Size(132, 26)
        Me.mskDateOfChange.TabIndex = 414
        Me.mskDateOfChange.ValidatingType = GetType(Date)
        '
        'cboMarginalRateUs164
        '
        Me.cboMarginalRateUs164.FormattingEnabled = True
        Me.cboMarginalRateUs164.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboMarginalRateUs164.Location = New System.Drawing.Point(732, 1197)
        Me.cboMarginalRateUs164.Margin = New System.Windows.Forms.Padding(4)
        Me.cboMarginalRateUs164.Name = "cboMarginalRateUs164"
        Me.cboMarginalRateUs164.Size = New System.Drawing.Size(77, 28)
        Me.cboMarginalRateUs164.TabIndex = 412
        '
        'cboFirstReturnFlag
        '
        Me.cboFirstReturnFlag.FormattingEnabled = True
        Me.cboFirstReturnFlag.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboFirstReturnFlag.Location = New System.Drawing.Point(732, 1233)
        Me.cboFirstReturnFlag.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFirstReturnFlag.Name = "cboFirstReturnFlag"
        Me.cboFirstReturnFlag.Size = New System.Drawing.Size(77, 28)
        Me.cboFirstReturnFlag.TabIndex = 411
        '
        'cboFreshRegGrantedUs12AA
        '
        Me.cboFreshRegGrantedUs12AA.FormattingEnabled = True
        Me.cboFreshRegGrantedUs12AA.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboFreshRegGrantedUs12AA.Location = New System.Drawing.Point(720, 1130)
        Me.cboFreshRegGrantedUs12AA.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFreshRegGrantedUs12AA.Name = "cboFreshRegGrantedUs12AA"
        Me.cboFreshRegGrantedUs12AA.Size = New System.Drawing.Size(103, 28)
        Me.cboFreshRegGrantedUs12AA.TabIndex = 410
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(95, 1130)
        Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(523, 20)
        Me.Label70.TabIndex = 405
        Me.Label70.Text = "ii(c). whether fresh registration has been granted under section 12AA"
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(95, 1078)
        Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(815, 48)
        Me.Label69.TabIndex = 404
        Me.Label69.Text = "ii (b). whether an application for fresh registration has been made in the prescr" & _
    "ibed form and manner within the stipulated period of thirty days as per Clause (a" & _
    "b) of sub-section (1) of section 12A"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(95, 1049)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(373, 20)
        Me.Label68.TabIndex = 403
        Me.Label68.Text = "ii (a). If yes, date of such change (DD/MM/YYYY)"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(26, 1016)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(900, 20)
        Me.Label66.TabIndex = 402
        Me.Label66.Text = "B.  Is there any change in the objects/activities during the Year on the basis of " & _
    "which approval/registration was granted?"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(36, 1242)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(216, 20)
        Me.Label51.TabIndex = 398
        Me.Label51.Text = "D. Is this your First Return?"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(36, 1204)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(529, 20)
        Me.Label50.TabIndex = 397
        Me.Label50.Text = "C. Whether liable to tax at maximum marginal rate under section 164?"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(95, 1161)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(396, 20)
        Me.Label28.TabIndex = 391
        Me.Label28.Text = "ii(d). Date of such fresh registration (DD/MM/YYYY)"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(26, 652)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(787, 20)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "A.  i. Whether one of the charitable purposes is advancement of any other object " & _
    "of general public utility?"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(56, 794)
        Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(767, 20)
        Me.Label67.TabIndex = 249
        Me.Label67.Text = "iii.    If ‘a’ or ‘b’ is YES, the aggregate annual receipts from such activities i" & _
    "n respect of that institution "
        '
        'sprOtherDetails1
        '
        Me.sprOtherDetails1.About = "3.0.2004.2005"
        Me.sprOtherDetails1.AccessibleDescription = "sprOtherDetails1, Sheet1, Row 0, Column 0, "
        Me.sprOtherDetails1.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherDetails1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprOtherDetails1.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprOtherDetails1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprOtherDetails1.EditModeReplace = True
        Me.sprOtherDetails1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprOtherDetails1.Location = New System.Drawing.Point(60, 823)
        Me.sprOtherDetails1.Margin = New System.Windows.Forms.Padding(4)
        Me.sprOtherDetails1.Name = "sprOtherDetails1"
        Me.sprOtherDetails1.RetainSelectionBlock = False
        Me.sprOtherDetails1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprOtherDetails1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOtherDetails1_Sheet1})
        Me.sprOtherDetails1.Size = New System.Drawing.Size(978, 162)
        Me.sprOtherDetails1.TabIndex = 248
        Me.sprOtherDetails1.TabStripRatio = 0.6R
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprOtherDetails1.TextTipAppearance = TipAppearance1
        Me.sprOtherDetails1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprOtherDetails1.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprOtherDetails1_Sheet1
        '
        Me.sprOtherDetails1_Sheet1.Reset()
        Me.sprOtherDetails1_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprOtherDetails1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprOtherDetails1_Sheet1.ColumnCount = 2
        Me.sprOtherDetails1_Sheet1.RowCount = 2
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the Project/Institution (50 Character)"
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount of aggregate annual receipts from such activities"
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprOtherDetails1_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherDetails1_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.sprOtherDetails1_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        TextCellType1.MaxLength = 50
        Me.sprOtherDetails1_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprOtherDetails1_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprOtherDetails1_Sheet1.Columns.Get(0).Label = "Name of the Project/Institution (50 Character)"
        Me.sprOtherDetails1_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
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
        Me.Label25.Location = New System.Drawing.Point(39, 680)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(635, 20)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = " ii    (a)   whether there is activity of a commercial nature reffered to i" & _
    "n section 2(15)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(60, 735)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(634, 20)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = " (b)  whether the aggregate annual receipt from the commercial activity e" & _
    "xceeds Rs."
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
        Me.cboCharitable.Location = New System.Drawing.Point(874, 646)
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
        Me.cboCommercialUs215.Location = New System.Drawing.Point(780, 674)
        Me.cboCommercialUs215.Margin = New System.Windows.Forms.Padding(4)
        Me.cboCommercialUs215.Name = "cboCommercialUs215"
        Me.cboCommercialUs215.Size = New System.Drawing.Size(88, 28)
        Me.cboCommercialUs215.TabIndex = 1
        '
        'Label710
        '
        Me.Label710.AutoSize = True
        Me.Label710.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label710.ForeColor = System.Drawing.Color.Maroon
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
        Me.cboAggregate.Location = New System.Drawing.Point(780, 732)
        Me.cboAggregate.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAggregate.Name = "cboAggregate"
        Me.cboAggregate.Size = New System.Drawing.Size(88, 28)
        Me.cboAggregate.TabIndex = 2
        '
        'txtPercntNatOfTrade
        '
        Me.txtPercntNatOfTrade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPercntNatOfTrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercntNatOfTrade.Location = New System.Drawing.Point(780, 705)
        Me.txtPercntNatOfTrade.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPercntNatOfTrade.Name = "txtPercntNatOfTrade"
        Me.txtPercntNatOfTrade.Size = New System.Drawing.Size(89, 23)
        Me.txtPercntNatOfTrade.TabIndex = 0
        Me.txtPercntNatOfTrade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprRegApprUnderOthITADtls
        '
        Me.sprRegApprUnderOthITADtls.About = "3.0.2004.2005"
        Me.sprRegApprUnderOthITADtls.AccessibleDescription = "sprRegApprUnderOthITADtls, Sheet1, Row 0, Column 0, "
        Me.sprRegApprUnderOthITADtls.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderOthITADtls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprRegApprUnderOthITADtls.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprRegApprUnderOthITADtls.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprRegApprUnderOthITADtls.EditModeReplace = True
        Me.sprRegApprUnderOthITADtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRegApprUnderOthITADtls.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprRegApprUnderOthITADtls.Location = New System.Drawing.Point(27, 509)
        Me.sprRegApprUnderOthITADtls.Margin = New System.Windows.Forms.Padding(4)
        Me.sprRegApprUnderOthITADtls.Name = "sprRegApprUnderOthITADtls"
        Me.sprRegApprUnderOthITADtls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprRegApprUnderOthITADtls.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRegApprUnderOthITADtls_Sheet1})
        Me.sprRegApprUnderOthITADtls.Size = New System.Drawing.Size(1262, 116)
        Me.sprRegApprUnderOthITADtls.TabIndex = 386
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprRegApprUnderOthITADtls.TextTipAppearance = TipAppearance2
        Me.sprRegApprUnderOthITADtls.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprRegApprUnderOthITADtls.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprRegApprUnderOthITADtls_Sheet1
        '
        Me.sprRegApprUnderOthITADtls_Sheet1.Reset()
        Me.sprRegApprUnderOthITADtls_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprRegApprUnderOthITADtls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnCount = 6
        Me.sprRegApprUnderOthITADtls_Sheet1.RowCount = 2
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Law under which registered"
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Specify details in case ‘Any other Law’"
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date of registration or approval"
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Approval/ Notification/ Registration No."
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Approving/ registering Authority"
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Date from which the registration is effective"
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Rows.Get(0).Height = 48.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType1.ItemData = New String() {"I", "II", "III", "IV", "V"}
        ComboBoxCellType1.Items = New String() {"FCRA", "DARPAN PORTAL", "SEBI", "IFSC", "ANY OTHER LAW"}
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(0).Label = "Law under which registered"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(0).Width = 167.0!
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(1).Label = "Specify details in case ‘Any other Law’"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(1).Width = 148.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(2).CellType = MaskCellType2
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(2).Label = "Date of registration or approval"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(2).Width = 135.0!
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(3).CellType = TextCellType2
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(3).Label = "Approval/ Notification/ Registration No."
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(3).Width = 230.0!
        TextCellType3.MaxLength = 25
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(4).CellType = TextCellType3
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(4).Label = "Approving/ registering Authority"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(4).Width = 201.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "##/##/####"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(5).CellType = MaskCellType3
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(5).Label = "Date from which the registration is effective"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(5).Width = 131.0!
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
        Me.Label216.Location = New System.Drawing.Point(364, 705)
        Me.Label216.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(412, 25)
        Me.Label216.TabIndex = 261
        Me.Label216.Text = "If yes, then percentage of receipt from such activity"
        '
        'txtPercntAnyTrade
        '
        Me.txtPercntAnyTrade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPercntAnyTrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercntAnyTrade.Location = New System.Drawing.Point(780, 766)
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
        Me.lblRegApprUnderITADtls.ForeColor = System.Drawing.Color.Maroon
        Me.lblRegApprUnderITADtls.Location = New System.Drawing.Point(27, 269)
        Me.lblRegApprUnderITADtls.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRegApprUnderITADtls.Name = "lblRegApprUnderITADtls"
        Me.lblRegApprUnderITADtls.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblRegApprUnderITADtls.Size = New System.Drawing.Size(727, 23)
        Me.lblRegApprUnderITADtls.TabIndex = 384
        Me.lblRegApprUnderITADtls.Text = "Details of registration or approval under Income Tax Act (Mandatory if required t" & _
    "o be registered)"
        '
        'sprRegApprUnderITADtls
        '
        Me.sprRegApprUnderITADtls.About = "3.0.2004.2005"
        Me.sprRegApprUnderITADtls.AccessibleDescription = "sprRegApprUnderITADtls, Sheet1, Row 0, Column 0, "
        Me.sprRegApprUnderITADtls.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderITADtls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprRegApprUnderITADtls.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprRegApprUnderITADtls.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprRegApprUnderITADtls.EditModeReplace = True
        Me.sprRegApprUnderITADtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRegApprUnderITADtls.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprRegApprUnderITADtls.Location = New System.Drawing.Point(27, 296)
        Me.sprRegApprUnderITADtls.Margin = New System.Windows.Forms.Padding(4)
        Me.sprRegApprUnderITADtls.Name = "sprRegApprUnderITADtls"
        Me.sprRegApprUnderITADtls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprRegApprUnderITADtls.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRegApprUnderITADtls_Sheet1})
        Me.sprRegApprUnderITADtls.Size = New System.Drawing.Size(1262, 146)
        Me.sprRegApprUnderITADtls.TabIndex = 383
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprRegApprUnderITADtls.TextTipAppearance = TipAppearance3
        Me.sprRegApprUnderITADtls.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprRegApprUnderITADtls.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprRegApprUnderITADtls_Sheet1
        '
        Me.sprRegApprUnderITADtls_Sheet1.Reset()
        Me.sprRegApprUnderITADtls_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprRegApprUnderITADtls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprRegApprUnderITADtls_Sheet1.ColumnCount = 6
        Me.sprRegApprUnderITADtls_Sheet1.RowCount = 2
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Section under which registered/provisionally registered or approved/notified"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Indicate the registration section based on which exemption is claimed in the re" & _
    "turn"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date of registration or approval"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Approval/Notification/Registration No. Max 25 Character"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Approving/Registering Authority"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Efective Date"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Rows.Get(0).Height = 70.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Editable = True
        ComboBoxCellType2.Items = New String() {"10(23AAA)", "10(23C)(iv)", "10(23C)(v)", "10(23C)(vi)", "10(23C)(via)", "12A/12AA/12AB", "13B", "35", "80G(2)(b)", "80G(2)(a)(iv)", "Other Than under section 80G"}
        ComboBoxCellType2.ListWidth = 0
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(0).CellType = ComboBoxCellType2
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(0).Label = "Section under which registered/provisionally registered or approved/notified"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(0).Width = 169.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Items = New String() {"Yes", "No"}
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(1).CellType = ComboBoxCellType3
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(1).Label = "Indicate the registration section based on which exemption is claimed in the retu" & _
    "rn"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(1).Width = 216.0!
        MaskCellType4.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType4.Mask = "##/##/####"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(2).CellType = MaskCellType4
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(2).Label = "Date of registration or approval"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(2).Width = 148.0!
        TextCellType4.MaxLength = 25
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(3).Label = "Approval/Notification/Registration No. Max 25 Character"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(3).Width = 214.0!
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(4).Label = "Approving/Registering Authority"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(4).Width = 165.0!
        MaskCellType5.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType5.Mask = "##/##/####"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(5).CellType = MaskCellType5
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(5).Label = "Efective Date"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(5).Width = 152.0!
        Me.sprRegApprUnderITADtls_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderITADtls_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprRegApprUnderITADtls_Sheet1.RowHeader.Columns.Get(0).Width = 34.0!
        Me.sprRegApprUnderITADtls_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderITADtls_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprRegApprUnderITADtls_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderITADtls_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprRegApprUnderITADtls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnImportXML
        '
        Me.btnImportXML.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImportXML.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportXML.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnImportXML.Location = New System.Drawing.Point(918, 10)
        Me.btnImportXML.Margin = New System.Windows.Forms.Padding(4)
        Me.btnImportXML.Name = "btnImportXML"
        Me.btnImportXML.Size = New System.Drawing.Size(227, 31)
        Me.btnImportXML.TabIndex = 236
        Me.btnImportXML.Text = "Copy Previous Year Data"
        Me.btnImportXML.UseVisualStyleBackColor = True
        '
        'Label623
        '
        Me.Label623.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label623.Location = New System.Drawing.Point(364, 766)
        Me.Label623.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label623.Name = "Label623"
        Me.Label623.Size = New System.Drawing.Size(412, 25)
        Me.Label623.TabIndex = 263
        Me.Label623.Text = "If yes, then percentage of receipt from such activity"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Maroon
        Me.Label42.Location = New System.Drawing.Point(31, 12)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(172, 17)
        Me.Label42.TabIndex = 234
        Me.Label42.Text = "Return Furnished u/s *"
        '
        'sprProjectDetails
        '
        Me.sprProjectDetails.About = "3.0.2004.2005"
        Me.sprProjectDetails.AccessibleDescription = "sprProjectDetails, Sheet1, Row 0, Column 0, "
        Me.sprProjectDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprProjectDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprProjectDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprProjectDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprProjectDetails.Location = New System.Drawing.Point(35, 107)
        Me.sprProjectDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprProjectDetails.Name = "sprProjectDetails"
        Me.sprProjectDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprProjectDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprProjectDetails_Sheet1})
        Me.sprProjectDetails.Size = New System.Drawing.Size(1110, 142)
        Me.sprProjectDetails.TabIndex = 62
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprProjectDetails.TextTipAppearance = TipAppearance4
        Me.sprProjectDetails.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprProjectDetails_Sheet1
        '
        Me.sprProjectDetails_Sheet1.Reset()
        Me.sprProjectDetails_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprProjectDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprProjectDetails_Sheet1.ColumnCount = 3
        Me.sprProjectDetails_Sheet1.RowCount = 3
        Me.sprProjectDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the project / institution"
        Me.sprProjectDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Nature of activity"
        Me.sprProjectDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Classification"
        Me.sprProjectDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprProjectDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprProjectDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 28.0!
        Me.sprProjectDetails_Sheet1.Columns.Get(0).Label = "Name of the project / institution"
        Me.sprProjectDetails_Sheet1.Columns.Get(0).Width = 304.0!
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Items = New String() {"CHARITABLE and RELIGIOUS", "RESEARCH", "NEWSAGENCY", "PROFESSIONALBODIES", "TRADEUNION", "POLITICAL", "ELECTORALTRUST", "OTHERS"}
        ComboBoxCellType4.ListWidth = 0
        ComboBoxCellType4.MaxDrop = 15
        Me.sprProjectDetails_Sheet1.Columns.Get(1).CellType = ComboBoxCellType4
        Me.sprProjectDetails_Sheet1.Columns.Get(1).Label = "Nature of activity"
        Me.sprProjectDetails_Sheet1.Columns.Get(1).Width = 229.0!
        Me.sprProjectDetails_Sheet1.Columns.Get(2).Label = "Classification"
        Me.sprProjectDetails_Sheet1.Columns.Get(2).Width = 222.0!
        Me.sprProjectDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprProjectDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprProjectDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprProjectDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprProjectDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprProjectDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprProjectDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Maroon
        Me.Label61.Location = New System.Drawing.Point(31, 89)
        Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(355, 17)
        Me.Label61.TabIndex = 61
        Me.Label61.Text = "Details of the projects / institutions run by you *"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(639, 1135)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(13, 20)
        Me.Label53.TabIndex = 37
        Me.Label53.Text = "."
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.btnCopyTrusteeDtls)
        Me.TabPage7.Controls.Add(Me.sprSchLNamePY)
        Me.TabPage7.Controls.Add(Me.sprSchK_PointD)
        Me.TabPage7.Controls.Add(Me.sprSchK_PointC)
        Me.TabPage7.Controls.Add(Me.sprSchK_PointA)
        Me.TabPage7.Controls.Add(Me.sprSchK_PointB)
        Me.TabPage7.Controls.Add(Me.Label519)
        Me.TabPage7.Controls.Add(Me.Label56)
        Me.TabPage7.Controls.Add(Me.Label58)
        Me.TabPage7.Controls.Add(Me.Label517)
        Me.TabPage7.Controls.Add(Me.Label59)
        Me.TabPage7.Controls.Add(Me.Label57)
        Me.TabPage7.Location = New System.Drawing.Point(124, 4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1693, 1008)
        Me.TabPage7.TabIndex = 12
        Me.TabPage7.Text = "Trustee Details"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'sprSchLNamePY
        '
        Me.sprSchLNamePY.About = "3.0.2004.2005"
        Me.sprSchLNamePY.AccessibleDescription = "sprSchLNamePY, Sheet1, Row 0, Column 0, "
        Me.sprSchLNamePY.BackColor = System.Drawing.Color.Transparent
        Me.sprSchLNamePY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSchLNamePY.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprSchLNamePY.EditModeReplace = True
        Me.sprSchLNamePY.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchLNamePY.Location = New System.Drawing.Point(27, 463)
        Me.sprSchLNamePY.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSchLNamePY.Name = "sprSchLNamePY"
        Me.sprSchLNamePY.RetainSelectionBlock = False
        Me.sprSchLNamePY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchLNamePY.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchLNamePY_Sheet1})
        Me.sprSchLNamePY.Size = New System.Drawing.Size(1316, 110)
        Me.sprSchLNamePY.TabIndex = 341
        Me.sprSchLNamePY.TabStripRatio = 0.6R
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchLNamePY.TextTipAppearance = TipAppearance5
        Me.sprSchLNamePY.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSchLNamePY.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprSchLNamePY_Sheet1
        '
        Me.sprSchLNamePY_Sheet1.Reset()
        Me.sprSchLNamePY_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSchLNamePY_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchLNamePY_Sheet1.ColumnCount = 6
        Me.sprSchLNamePY_Sheet1.RowCount = 2
        Me.sprSchLNamePY_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchLNamePY_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name"
        Me.sprSchLNamePY_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Whether Resident of India?"
        Me.sprSchLNamePY_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Unique Identification Number"
        Me.sprSchLNamePY_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "ID Code"
        Me.sprSchLNamePY_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchLNamePY_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Address"
        Me.sprSchLNamePY_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSchLNamePY_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Percentage of beneficial ownership"
        Me.sprSchLNamePY_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
    End Sub
End Class
