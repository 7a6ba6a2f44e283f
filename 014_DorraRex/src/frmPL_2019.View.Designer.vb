Partial Class frmPL_2019

    ' The designer code of this form is not in this code (New calls InitializeComponent): its plainest
    ' working view. Each declared control is created under the parent the code implies (the grids fill
    ' Panel1, which sizes them; the details box sits over them), in a plain layout.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.sprPLAccountInd = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLAccountInd_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.sprPLComp = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLComp_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprPLFirm = New FarPoint.Win.Spread.FpSpread()
        Me.sprPLFirm_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtProfitAfterTaxPL = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.picUpdateBussName = New System.Windows.Forms.PictureBox()
        Me.picAddBussName = New System.Windows.Forms.PictureBox()
        Me.btnPLPrint = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboBusinessPL19 = New System.Windows.Forms.ComboBox()
        Me.btnSavePL = New System.Windows.Forms.Button()
        Me.btnDeletePL = New System.Windows.Forms.Button()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.sprManu_Ac_Ind = New FarPoint.Win.Spread.FpSpread()
        Me.sprManu_Ac_Ind_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr_Trading_Ind = New FarPoint.Win.Spread.FpSpread()
        Me.spr_Trading_Ind_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.rdoTrading = New System.Windows.Forms.RadioButton()
        Me.rdoPL = New System.Windows.Forms.RadioButton()
        Me.rdoManufacturing = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.grbBSDetail = New System.Windows.Forms.GroupBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtBSTotal = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.sprBSDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprBSDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblHD = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.mnuExportExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExportPDF = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExportWord = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportHtmlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertRowAboveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToWordIfAmountGreaterThanZeroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToWordIncludePreviousYearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewPreviousYearPLDataForIndividualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprPLAccountInd.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLAccountInd_Sheet1})
        Me.sprPLAccountInd_Sheet1.SheetName = "Sheet1"
        Me.sprPLComp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLComp_Sheet1})
        Me.sprPLComp_Sheet1.SheetName = "Sheet1"
        Me.sprPLFirm.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPLFirm_Sheet1})
        Me.sprPLFirm_Sheet1.SheetName = "Sheet1"
        Me.sprManu_Ac_Ind.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprManu_Ac_Ind_Sheet1})
        Me.sprManu_Ac_Ind_Sheet1.SheetName = "Sheet1"
        Me.spr_Trading_Ind.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_Trading_Ind_Sheet1})
        Me.spr_Trading_Ind_Sheet1.SheetName = "Sheet1"
        Me.sprBSDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBSDetails_Sheet1})
        Me.sprBSDetails_Sheet1.SheetName = "Sheet1"
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteRow, Me.InsertRowAboveToolStripMenuItem, Me.mnuExportExcel, Me.mnuExportPDF, Me.mnuExportWord, Me.ExportToWordIfAmountGreaterThanZeroToolStripMenuItem, Me.ExportToWordIncludePreviousYearToolStripMenuItem, Me.ExportHtmlToolStripMenuItem, Me.PreviewToolStripMenuItem, Me.PrintToolStripMenuItem, Me.ViewPreviousYearPLDataForIndividualToolStripMenuItem})
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuDeleteRow.Text = "Delete Row"
        Me.InsertRowAboveToolStripMenuItem.Name = "InsertRowAboveToolStripMenuItem"
        Me.InsertRowAboveToolStripMenuItem.Text = "Insert Row Above"
        Me.mnuExportExcel.Name = "mnuExportExcel"
        Me.mnuExportExcel.Text = "Export to Excel"
        Me.mnuExportPDF.Name = "mnuExportPDF"
        Me.mnuExportPDF.Text = "Export to PDF"
        Me.mnuExportWord.Name = "mnuExportWord"
        Me.mnuExportWord.Text = "Export to Word"
        Me.ExportToWordIfAmountGreaterThanZeroToolStripMenuItem.Name = "ExportToWordIfAmountGreaterThanZeroToolStripMenuItem"
        Me.ExportToWordIfAmountGreaterThanZeroToolStripMenuItem.Text = "Export to Word (amount greater than zero)"
        Me.ExportToWordIncludePreviousYearToolStripMenuItem.Name = "ExportToWordIncludePreviousYearToolStripMenuItem"
        Me.ExportToWordIncludePreviousYearToolStripMenuItem.Text = "Export to Word (include previous year)"
        Me.ExportHtmlToolStripMenuItem.Name = "ExportHtmlToolStripMenuItem"
        Me.ExportHtmlToolStripMenuItem.Text = "Export HTML"
        Me.PreviewToolStripMenuItem.Name = "PreviewToolStripMenuItem"
        Me.PreviewToolStripMenuItem.Text = "Preview"
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Text = "Print"
        Me.ViewPreviousYearPLDataForIndividualToolStripMenuItem.Name = "ViewPreviousYearPLDataForIndividualToolStripMenuItem"
        Me.ViewPreviousYearPLDataForIndividualToolStripMenuItem.Text = "View Previous Year P&L Data"
        'Panel1
        Me.Controls.Add(Me.Panel1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 1
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Size = New System.Drawing.Size(1024, 630)
        'pnlMain
        Me.Controls.Add(Me.pnlMain)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.TabIndex = 2
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMain.Size = New System.Drawing.Size(1024, 70)
        'Label11
        Me.pnlMain.Controls.Add(Me.Label11)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 3
        Me.Label11.Location = New System.Drawing.Point(8, 8)
        Me.Label11.Size = New System.Drawing.Size(150, 24)
        Me.Label11.Text = "Business Name"
        'cboBusinessPL19
        Me.pnlMain.Controls.Add(Me.cboBusinessPL19)
        Me.cboBusinessPL19.Name = "cboBusinessPL19"
        Me.cboBusinessPL19.TabIndex = 4
        Me.cboBusinessPL19.Location = New System.Drawing.Point(164, 8)
        Me.cboBusinessPL19.Size = New System.Drawing.Size(150, 24)
        'picAddBussName
        Me.pnlMain.Controls.Add(Me.picAddBussName)
        Me.picAddBussName.Name = "picAddBussName"
        Me.picAddBussName.TabIndex = 5
        Me.picAddBussName.Location = New System.Drawing.Point(320, 8)
        Me.picAddBussName.Size = New System.Drawing.Size(24, 24)
        'picUpdateBussName
        Me.pnlMain.Controls.Add(Me.picUpdateBussName)
        Me.picUpdateBussName.Name = "picUpdateBussName"
        Me.picUpdateBussName.TabIndex = 6
        Me.picUpdateBussName.Location = New System.Drawing.Point(350, 8)
        Me.picUpdateBussName.Size = New System.Drawing.Size(24, 24)
        'Label10
        Me.pnlMain.Controls.Add(Me.Label10)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 7
        Me.Label10.Location = New System.Drawing.Point(380, 8)
        Me.Label10.Size = New System.Drawing.Size(150, 24)
        Me.Label10.Text = "Profit After Tax"
        'txtProfitAfterTaxPL
        Me.pnlMain.Controls.Add(Me.txtProfitAfterTaxPL)
        Me.txtProfitAfterTaxPL.Name = "txtProfitAfterTaxPL"
        Me.txtProfitAfterTaxPL.TabIndex = 8
        Me.txtProfitAfterTaxPL.Location = New System.Drawing.Point(536, 8)
        Me.txtProfitAfterTaxPL.Size = New System.Drawing.Size(150, 24)
        'rdoManufacturing
        Me.pnlMain.Controls.Add(Me.rdoManufacturing)
        Me.rdoManufacturing.Name = "rdoManufacturing"
        Me.rdoManufacturing.TabIndex = 9
        Me.rdoManufacturing.Location = New System.Drawing.Point(692, 8)
        Me.rdoManufacturing.Size = New System.Drawing.Size(140, 24)
        Me.rdoManufacturing.Text = "Manufacturing"
        'rdoTrading
        Me.pnlMain.Controls.Add(Me.rdoTrading)
        Me.rdoTrading.Name = "rdoTrading"
        Me.rdoTrading.TabIndex = 10
        Me.rdoTrading.Location = New System.Drawing.Point(838, 8)
        Me.rdoTrading.Size = New System.Drawing.Size(140, 24)
        Me.rdoTrading.Text = "Trading"
        'rdoPL
        Me.pnlMain.Controls.Add(Me.rdoPL)
        Me.rdoPL.Name = "rdoPL"
        Me.rdoPL.TabIndex = 11
        Me.rdoPL.Location = New System.Drawing.Point(8, 38)
        Me.rdoPL.Size = New System.Drawing.Size(140, 24)
        Me.rdoPL.Text = "Profit && Loss"
        Me.rdoPL.Checked = True
        'Label17
        Me.pnlMain.Controls.Add(Me.Label17)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 12
        Me.Label17.Location = New System.Drawing.Point(154, 38)
        Me.Label17.Size = New System.Drawing.Size(150, 24)
        Me.Label17.Text = ""
        'btnSavePL
        Me.pnlMain.Controls.Add(Me.btnSavePL)
        Me.btnSavePL.Name = "btnSavePL"
        Me.btnSavePL.TabIndex = 13
        Me.btnSavePL.Location = New System.Drawing.Point(310, 38)
        Me.btnSavePL.Size = New System.Drawing.Size(100, 24)
        Me.btnSavePL.Text = "&Save"
        'btnDeletePL
        Me.pnlMain.Controls.Add(Me.btnDeletePL)
        Me.btnDeletePL.Name = "btnDeletePL"
        Me.btnDeletePL.TabIndex = 14
        Me.btnDeletePL.Location = New System.Drawing.Point(416, 38)
        Me.btnDeletePL.Size = New System.Drawing.Size(100, 24)
        Me.btnDeletePL.Text = "&Delete"
        'btnPLPrint
        Me.pnlMain.Controls.Add(Me.btnPLPrint)
        Me.btnPLPrint.Name = "btnPLPrint"
        Me.btnPLPrint.TabIndex = 15
        Me.btnPLPrint.Location = New System.Drawing.Point(522, 38)
        Me.btnPLPrint.Size = New System.Drawing.Size(100, 24)
        Me.btnPLPrint.Text = "&Print"
        'btnImport
        Me.pnlMain.Controls.Add(Me.btnImport)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.TabIndex = 16
        Me.btnImport.Location = New System.Drawing.Point(628, 38)
        Me.btnImport.Size = New System.Drawing.Size(100, 24)
        Me.btnImport.Text = "&Import"
        'grbBSDetail
        Me.Panel1.Controls.Add(Me.grbBSDetail)
        Me.grbBSDetail.Name = "grbBSDetail"
        Me.grbBSDetail.TabIndex = 17
        Me.grbBSDetail.Location = New System.Drawing.Point(8, 8)
        Me.grbBSDetail.Size = New System.Drawing.Size(620, 330)
        Me.grbBSDetail.Text = "Details"
        Me.grbBSDetail.Location = New System.Drawing.Point(200, 100)
        Me.grbBSDetail.Visible = False
        'sprPLAccountInd
        Me.Panel1.Controls.Add(Me.sprPLAccountInd)
        Me.sprPLAccountInd.Name = "sprPLAccountInd"
        Me.sprPLAccountInd.TabIndex = 18
        Me.sprPLAccountInd.Location = New System.Drawing.Point(8, 8)
        Me.sprPLAccountInd.Size = New System.Drawing.Size(1008, 614)
        Me.sprPLAccountInd.ContextMenuStrip = Me.ContextMenuStrip1
        'sprPLComp
        Me.Panel1.Controls.Add(Me.sprPLComp)
        Me.sprPLComp.Name = "sprPLComp"
        Me.sprPLComp.TabIndex = 19
        Me.sprPLComp.Location = New System.Drawing.Point(8, 8)
        Me.sprPLComp.Size = New System.Drawing.Size(1008, 614)
        Me.sprPLComp.ContextMenuStrip = Me.ContextMenuStrip1
        'sprPLFirm
        Me.Panel1.Controls.Add(Me.sprPLFirm)
        Me.sprPLFirm.Name = "sprPLFirm"
        Me.sprPLFirm.TabIndex = 20
        Me.sprPLFirm.Location = New System.Drawing.Point(8, 8)
        Me.sprPLFirm.Size = New System.Drawing.Size(1008, 614)
        Me.sprPLFirm.ContextMenuStrip = Me.ContextMenuStrip1
        'sprManu_Ac_Ind
        Me.Panel1.Controls.Add(Me.sprManu_Ac_Ind)
        Me.sprManu_Ac_Ind.Name = "sprManu_Ac_Ind"
        Me.sprManu_Ac_Ind.TabIndex = 21
        Me.sprManu_Ac_Ind.Location = New System.Drawing.Point(8, 8)
        Me.sprManu_Ac_Ind.Size = New System.Drawing.Size(1008, 614)
        Me.sprManu_Ac_Ind.ContextMenuStrip = Me.ContextMenuStrip1
        'spr_Trading_Ind
        Me.Panel1.Controls.Add(Me.spr_Trading_Ind)
        Me.spr_Trading_Ind.Name = "spr_Trading_Ind"
        Me.spr_Trading_Ind.TabIndex = 22
        Me.spr_Trading_Ind.Location = New System.Drawing.Point(8, 8)
        Me.spr_Trading_Ind.Size = New System.Drawing.Size(1008, 614)
        Me.spr_Trading_Ind.ContextMenuStrip = Me.ContextMenuStrip1
        'lblHD
        Me.grbBSDetail.Controls.Add(Me.lblHD)
        Me.lblHD.Name = "lblHD"
        Me.lblHD.TabIndex = 23
        Me.lblHD.Location = New System.Drawing.Point(8, 20)
        Me.lblHD.Size = New System.Drawing.Size(150, 24)
        Me.lblHD.Text = ""
        'sprBSDetails
        Me.grbBSDetail.Controls.Add(Me.sprBSDetails)
        Me.sprBSDetails.Name = "sprBSDetails"
        Me.sprBSDetails.TabIndex = 24
        Me.sprBSDetails.Location = New System.Drawing.Point(8, 50)
        Me.sprBSDetails.Size = New System.Drawing.Size(600, 220)
        'txtBSTotal
        Me.grbBSDetail.Controls.Add(Me.txtBSTotal)
        Me.txtBSTotal.Name = "txtBSTotal"
        Me.txtBSTotal.TabIndex = 25
        Me.txtBSTotal.Location = New System.Drawing.Point(8, 276)
        Me.txtBSTotal.Size = New System.Drawing.Size(150, 24)
        'btnSave
        Me.grbBSDetail.Controls.Add(Me.btnSave)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 26
        Me.btnSave.Location = New System.Drawing.Point(164, 276)
        Me.btnSave.Size = New System.Drawing.Size(100, 24)
        Me.btnSave.Text = "&Save"
        'btnClose
        Me.grbBSDetail.Controls.Add(Me.btnClose)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 27
        Me.btnClose.Location = New System.Drawing.Point(270, 276)
        Me.btnClose.Size = New System.Drawing.Size(100, 24)
        Me.btnClose.Text = "&Close"
        Me.ClientSize = New System.Drawing.Size(1024, 700)
        Me.Name = "frmPL_2019"
        Me.Text = "Profit and Loss Account"
    End Sub

End Class
