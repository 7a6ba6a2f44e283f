Partial Class frmSchSH_AL
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSchSH_AL))
        Dim NamedStyle343 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle359 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType81 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle350 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType82 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle343_1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType87 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType4 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NamedStyle343_2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle359_1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType121 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle478 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType122 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle343_3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType62 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance9 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType89 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType5 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType6 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType24_1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle343_4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle359_2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType123 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle529 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType124 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle343_5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType112 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance12 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType127 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.sprSHDtlsAnyTimePrevYearUC = New FarPoint.Win.Spread.FpSpread()
        Me.mnuOption = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.sprDtlsEquityShareEndPrvYr = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsEquityShareEndPrvYr_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.sprDtlsSHEndPreviousYearUC = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsSHEndPreviousYearUC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.sprSHDtlsAnyTimePrevYearSU = New FarPoint.Win.Spread.FpSpread()
        Me.sprSHDtlsAnyTimePrevYearSU_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.sprDtlsShareAppMoneyAlltEndPrvYr = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.sprDtlsSHEndPreviousYearSU = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsSHEndPreviousYearSU_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.sprDtlsListedEquitySharesUC = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsListedEquitySharesUC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDtlsBldLandNotResHouseUC = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsBldLandNotResHouseUC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDtlsBldLandResHouseUC = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsBldLandResHouseUC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.sprDtlsLiabilitiesUC = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsLiabilitiesUC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.sprDtlsJewelleryArchCollectionsUC = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsJewelleryArchCollectionsUC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.sprDtlsVehiclestransportUC = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsVehiclestransportUC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.sprDtlsLoansAdvancesUC = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsLoansAdvancesUC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.sprDtlsCapitalContributionOthEntityUC = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsCapitalContributionOthEntityUC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDtlsOtherSecuritiesUC = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsOtherSecuritiesUC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.sprDtlsUnListedEquitySharesUC = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsUnListedEquitySharesUC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.sprDtlsLiabilitiesSU = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsLiabilitiesSU_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.sprDtlsJewelleryAcquiredSU = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsJewelleryAcquiredSU_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.sprDtlsArchaeologicalCollctSU = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsArchaeologicalCollctSU_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDtlsVehiclestransportSU = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsVehiclestransportSU_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.sprDtlsAcqustSharesSecuritiesSU = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.sprDtlsCapitalContributionSU = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsCapitalContributionSU_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.sprDtlsBldLandNotResHouseSU = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsBldLandNotResHouseSU_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprDtlsBldLandResHouseSU = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsBldLandResHouseSU_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.sprDtlsLoansAdvancesSU = New FarPoint.Win.Spread.FpSpread()
        Me.sprDtlsLoansAdvancesSU_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnPreYearData = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lnkExcel = New System.Windows.Forms.LinkLabel()
        Me.btnImportExcel = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FpSpread2 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView2 = New FarPoint.Win.Spread.SheetView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FpSpread3 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView3 = New FarPoint.Win.Spread.SheetView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FpSpread24 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView24 = New FarPoint.Win.Spread.SheetView()
        Me.FpSpread25 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView25 = New FarPoint.Win.Spread.SheetView()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.FpSpread26 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView26 = New FarPoint.Win.Spread.SheetView()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picPrefil = New System.Windows.Forms.PictureBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.sprSHDtlsAnyTimePrevYearUC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuOption.SuspendLayout()
        CType(Me.sprSHDtlsAnyTimePrevYearUC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsEquityShareEndPrvYr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsEquityShareEndPrvYr_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsSHEndPreviousYearUC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsSHEndPreviousYearUC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.sprSHDtlsAnyTimePrevYearSU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSHDtlsAnyTimePrevYearSU_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsShareAppMoneyAlltEndPrvYr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsSHEndPreviousYearSU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsSHEndPreviousYearSU_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.sprDtlsListedEquitySharesUC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsListedEquitySharesUC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsBldLandNotResHouseUC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsBldLandNotResHouseUC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsBldLandResHouseUC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsBldLandResHouseUC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsLiabilitiesUC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsLiabilitiesUC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsJewelleryArchCollectionsUC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsJewelleryArchCollectionsUC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsVehiclestransportUC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsVehiclestransportUC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsLoansAdvancesUC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsLoansAdvancesUC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsCapitalContributionOthEntityUC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsCapitalContributionOthEntityUC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsOtherSecuritiesUC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsOtherSecuritiesUC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsUnListedEquitySharesUC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsUnListedEquitySharesUC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.sprDtlsLiabilitiesSU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsLiabilitiesSU_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsJewelleryAcquiredSU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsJewelleryAcquiredSU_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsArchaeologicalCollctSU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsArchaeologicalCollctSU_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsVehiclestransportSU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsVehiclestransportSU_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsAcqustSharesSecuritiesSU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsCapitalContributionSU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsCapitalContributionSU_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsBldLandNotResHouseSU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsBldLandNotResHouseSU_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsBldLandResHouseSU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsBldLandResHouseSU_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsLoansAdvancesSU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDtlsLoansAdvancesSU_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPrefil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(21, 122)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1365, 851)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label23)
        Me.TabPage5.Controls.Add(Me.Label22)
        Me.TabPage5.Controls.Add(Me.Label21)
        Me.TabPage5.Controls.Add(Me.Label20)
        Me.TabPage5.Controls.Add(Me.Label32)
        Me.TabPage5.Controls.Add(Me.sprSHDtlsAnyTimePrevYearUC)
        Me.TabPage5.Controls.Add(Me.Label24)
        Me.TabPage5.Controls.Add(Me.sprDtlsEquityShareEndPrvYr)
        Me.TabPage5.Controls.Add(Me.Label25)
        Me.TabPage5.Controls.Add(Me.sprDtlsSHEndPreviousYearUC)
        Me.TabPage5.Controls.Add(Me.Label26)
        Me.TabPage5.Location = New System.Drawing.Point(126, 4)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1235, 843)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Schedule SH-1"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(9, 636)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(1160, 44)
        Me.Label23.TabIndex = 349
        Me.Label23.Text = "2. If you do not have assets and liabilities as at the end of the year as mention" &
    "ed in Schedule AL-1/Schedule AL-2?"". The details in Schedule AL-1/Schedule AL-2" &
    " are not required to be filled up."
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Red
        Me.Label22.Location = New System.Drawing.Point(9, 581)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(1160, 49)
        Me.Label22.TabIndex = 348
        Me.Label22.Text = "1. If company registered under Section 8 of Companies Act 2013 or Section 25 of C" &
    "ompanies Act 1956?"". Then Schedule SH-l are not required to be filled up."
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Location = New System.Drawing.Point(9, 747)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(1103, 20)
        Me.Label21.TabIndex = 347
        Me.Label21.Text = "4 : in case PAN of the shareholder is not available due to any other reason, a de" &
    "fault value can be entered in place of PAN such as ""NOAVL9999N"""
        '
        'Label20
        '
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(9, 697)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(1149, 44)
        Me.Label20.TabIndex = 346
        Me.Label20.Text = resources.GetString("Label20.Text")
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(9, 4)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label32.Size = New System.Drawing.Size(947, 23)
        Me.Label32.TabIndex = 345
        Me.Label32.Text = "Schedule SH-1 SHAREHOLDING OF UNLISTED COMPANY (other than a start-up for which S" &
    "chedule SH-2 is to be filled up) "
        '
        'sprSHDtlsAnyTimePrevYearUC
        '
        Me.sprSHDtlsAnyTimePrevYearUC.About = "3.0.2004.2005"
        Me.sprSHDtlsAnyTimePrevYearUC.AccessibleDescription = "sprSHDtlsAnyTimePrevYearUC, Sheet1, Row 0, Column 0, "
        Me.sprSHDtlsAnyTimePrevYearUC.BackColor = System.Drawing.Color.Transparent
        Me.sprSHDtlsAnyTimePrevYearUC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSHDtlsAnyTimePrevYearUC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprSHDtlsAnyTimePrevYearUC.ContextMenuStrip = Me.mnuOption
        Me.sprSHDtlsAnyTimePrevYearUC.EditModeReplace = True
        Me.sprSHDtlsAnyTimePrevYearUC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSHDtlsAnyTimePrevYearUC.Location = New System.Drawing.Point(13, 439)
        Me.sprSHDtlsAnyTimePrevYearUC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprSHDtlsAnyTimePrevYearUC.Name = "sprSHDtlsAnyTimePrevYearUC"
        NamedStyle343.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle343.Parent = "DataAreaDefault"
        NamedStyle359.BackColor = System.Drawing.Color.White
        TextCellType81.MaxLength = 60
        NamedStyle359.CellType = TextCellType81
        NamedStyle359.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle359.Parent = "DataAreaDefault"
        TextCellType82.MaxLength = 60
        NamedStyle350.CellType = TextCellType82
        NamedStyle350.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle350.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType24.DecimalPlaces = 0
        NumberCellType24.DecimalSeparator = "."
        NumberCellType24.MaximumValue = 999999999999R
        NumberCellType24.MinimumValue = 0R
        NumberCellType24.Separator = ","
        NamedStyle343_1.CellType = NumberCellType24
        NamedStyle343_1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle343_1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSHDtlsAnyTimePrevYearUC.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle343, NamedStyle359, NamedStyle350, NamedStyle343_1})
        Me.sprSHDtlsAnyTimePrevYearUC.RetainSelectionBlock = False
        Me.sprSHDtlsAnyTimePrevYearUC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSHDtlsAnyTimePrevYearUC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSHDtlsAnyTimePrevYearUC_Sheet1})
        Me.sprSHDtlsAnyTimePrevYearUC.Size = New System.Drawing.Size(1207, 137)
        Me.sprSHDtlsAnyTimePrevYearUC.TabIndex = 344
        Me.sprSHDtlsAnyTimePrevYearUC.TabStripRatio = 0.6R
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSHDtlsAnyTimePrevYearUC.TextTipAppearance = TipAppearance5
        Me.sprSHDtlsAnyTimePrevYearUC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSHDtlsAnyTimePrevYearUC.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'mnuOption
        '
        Me.mnuOption.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuOption.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteRow})
        Me.mnuOption.Name = "ContextMenuStrip1"
        Me.mnuOption.Size = New System.Drawing.Size(156, 28)
        '
        'mnuDeleteRow
        '
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuDeleteRow.Size = New System.Drawing.Size(155, 24)
        Me.mnuDeleteRow.Text = "Delete Row"
        '
        'sprSHDtlsAnyTimePrevYearUC_Sheet1
        '
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Reset()
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.ColumnCount = 12
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount = 1
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the shareholder"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Residential status in India"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Type of share"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "PAN"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Number of shares held"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Face value per share"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Issue Price per share"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Amount received"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Date of allotment"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Date on which cease to be shareholder"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Mode of cessation"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "In case of transfer, PAN of the new shareholder"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.ColumnHeader.Rows.Get(0).Height = 45.0!
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(0).CellType = TextCellType87
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(0).Label = "Name of the shareholder"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(0).Width = 153.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType1.ItemData = New String() {"RES", "NRI", "NOR"}
        ComboBoxCellType1.Items = New String() {"Resident", "Non Resident", "Resident but not Ordinarily resident"}
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(1).CellType = ComboBoxCellType1
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(1).Label = "Residential status in India"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(1).Width = 115.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType2.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType2.ItemData = New String() {"ES", "PS", "RS", "SS", "BS"}
        ComboBoxCellType2.Items = New String() {"Equity Shares", "Preference Shares", "Rights Shares", "Sweat Equity Shares", "Bonus Shares"}
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(2).CellType = ComboBoxCellType2
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(2).Label = "Type of share"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(2).Width = 126.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "UUUUU####U"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(3).CellType = MaskCellType1
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(3).Label = "PAN"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(3).Width = 80.0!
        NumberCellType28.DecimalPlaces = 2
        NumberCellType28.MaximumValue = 99999999999999R
        NumberCellType28.MinimumValue = 0R
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(4).CellType = NumberCellType28
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(4).Label = "Number of shares held"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(4).Width = 111.0!
        NumberCellType29.DecimalPlaces = 2
        NumberCellType29.MaximumValue = 99999999999999R
        NumberCellType29.MinimumValue = 0R
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(5).CellType = NumberCellType29
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(5).Label = "Face value per share"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(5).Width = 105.0!
        NumberCellType30.DecimalPlaces = 2
        NumberCellType30.MaximumValue = 99999999999999R
        NumberCellType30.MinimumValue = 0R
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(6).CellType = NumberCellType30
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(6).Label = "Issue Price per share"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(6).Width = 93.0!
        NumberCellType31.DecimalPlaces = 2
        NumberCellType31.MaximumValue = 99999999999999R
        NumberCellType31.MinimumValue = 0R
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(7).CellType = NumberCellType31
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(7).Label = "Amount received"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(7).Width = 105.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(8).CellType = MaskCellType2
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(8).Label = "Date of allotment"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(8).Width = 74.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "##/##/####"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(9).CellType = MaskCellType3
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(9).Label = "Date on which cease to be shareholder"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(9).Width = 134.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType3.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType3.ItemData = New String() {"TS", "RR"}
        ComboBoxCellType3.Items = New String() {"Transfer/Sale", "Relinquishment of rights"}
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(10).CellType = ComboBoxCellType3
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(10).Label = "Mode of cessation"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(10).Width = 151.0!
        MaskCellType4.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType4.Mask = "UUUUU####U"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(11).CellType = MaskCellType4
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(11).Label = "In case of transfer, PAN of the new shareholder"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Columns.Get(11).Width = 158.0!
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.DefaultStyleName = "Text407"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.Protect = False
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSHDtlsAnyTimePrevYearUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(9, 405)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label24.Size = New System.Drawing.Size(1072, 23)
        Me.Label24.TabIndex = 343
        Me.Label24.Text = "C. Details of shareholders who is not a shareholder at the end of the previous ye" &
    "ar but was a shareholder at any time during the previous year"
        '
        'sprDtlsEquityShareEndPrvYr
        '
        Me.sprDtlsEquityShareEndPrvYr.About = "3.0.2004.2005"
        Me.sprDtlsEquityShareEndPrvYr.AccessibleDescription = "sprDtlsEquityShareEndPrvYr, Sheet1, Row 0, Column 0, "
        Me.sprDtlsEquityShareEndPrvYr.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsEquityShareEndPrvYr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDtlsEquityShareEndPrvYr.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDtlsEquityShareEndPrvYr.ContextMenuStrip = Me.mnuOption
        Me.sprDtlsEquityShareEndPrvYr.EditModeReplace = True
        Me.sprDtlsEquityShareEndPrvYr.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsEquityShareEndPrvYr.Location = New System.Drawing.Point(13, 252)
        Me.sprDtlsEquityShareEndPrvYr.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDtlsEquityShareEndPrvYr.Name = "sprDtlsEquityShareEndPrvYr"
        NamedStyle343_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle343_2.Parent = "DataAreaDefault"
        NamedStyle359_1.BackColor = System.Drawing.Color.White
        TextCellType121.MaxLength = 60
        NamedStyle359_1.CellType = TextCellType121
        NamedStyle359_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle359_1.Parent = "DataAreaDefault"
        TextCellType122.MaxLength = 60
        NamedStyle478.CellType = TextCellType122
        NamedStyle478.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle478.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType62.DecimalPlaces = 0
        NumberCellType62.DecimalSeparator = "."
        NumberCellType62.MaximumValue = 999999999999R
        NumberCellType62.MinimumValue = 0R
        NumberCellType62.Separator = ","
        NamedStyle343_3.CellType = NumberCellType62
        NamedStyle343_3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle343_3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsEquityShareEndPrvYr.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle343_2, NamedStyle359_1, NamedStyle478, NamedStyle343_3})
        Me.sprDtlsEquityShareEndPrvYr.RetainSelectionBlock = False
        Me.sprDtlsEquityShareEndPrvYr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsEquityShareEndPrvYr.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsEquityShareEndPrvYr_Sheet1})
        Me.sprDtlsEquityShareEndPrvYr.Size = New System.Drawing.Size(1207, 135)
        Me.sprDtlsEquityShareEndPrvYr.TabIndex = 342
        Me.sprDtlsEquityShareEndPrvYr.TabStripRatio = 0.6R
        TipAppearance9.BackColor = System.Drawing.SystemColors.Info
        TipAppearance9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance9.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsEquityShareEndPrvYr.TextTipAppearance = TipAppearance9
        Me.sprDtlsEquityShareEndPrvYr.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsEquityShareEndPrvYr.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprDtlsEquityShareEndPrvYr_Sheet1
        '
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Reset()
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.ColumnCount = 10
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.RowCount = 1
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the applicant"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Residential status in India"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Type of share"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Others"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "PAN"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Date of application"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Number of shares applied for"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Application money received"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Face value per share"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Proposed issue price"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.ColumnHeader.Rows.Get(0).Height = 40.0!
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(0).CellType = TextCellType89
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(0).Label = "Name of the applicant"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(0).Width = 153.0!
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType6.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType6.ItemData = New String() {"RES", "NRI", "NOR"}
        ComboBoxCellType6.Items = New String() {"Resident", "Non Resident", "Resident but not Ordinarily resident"}
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(1).CellType = ComboBoxCellType6
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(1).Label = "Residential status in India"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(1).Width = 103.0!
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType9.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType9.ItemData = New String() {"ES", "PS", "RS", "SS", "BS", "OT"}
        ComboBoxCellType9.Items = New String() {"Equity Shares", "Preference Shares", "Rights Shares", "Sweat Equity Shares", "Bonus Shares", "Others"}
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(2).CellType = ComboBoxCellType9
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(2).Label = "Type of share"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(2).Width = 126.0!
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(3).CellType = TextCellType16
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(3).Label = "Others"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(3).Width = 111.0!
        MaskCellType5.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType5.Mask = "UUUUU####U"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(4).CellType = MaskCellType5
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(4).Label = "PAN"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(4).Width = 88.0!
        MaskCellType6.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType6.Mask = "##/##/####"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(5).CellType = MaskCellType6
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(5).Label = "Date of application"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(5).Width = 135.0!
        NumberCellType21.DecimalPlaces = 2
        NumberCellType21.MaximumValue = 99999999999999R
        NumberCellType21.MinimumValue = 0R
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(6).CellType = NumberCellType21
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(6).Label = "Number of shares applied for"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(6).Width = 120.0!
        NumberCellType22.DecimalPlaces = 2
        NumberCellType22.MaximumValue = 99999999999999R
        NumberCellType22.MinimumValue = 0R
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(7).CellType = NumberCellType22
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(7).Label = "Application money received"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(7).Width = 115.0!
        NumberCellType23.DecimalPlaces = 2
        NumberCellType23.MaximumValue = 99999999999999R
        NumberCellType23.MinimumValue = 0R
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(8).CellType = NumberCellType23
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(8).Label = "Face value per share"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(8).Width = 99.0!
        NumberCellType24_1.DecimalPlaces = 2
        NumberCellType24_1.MaximumValue = 99999999999999R
        NumberCellType24_1.MinimumValue = 0R
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(9).CellType = NumberCellType24_1
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(9).Label = "Proposed issue price"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Columns.Get(9).Width = 104.0!
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.DefaultStyleName = "Text407"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Protect = False
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.Rows.Get(0).Height = 27.0!
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDtlsEquityShareEndPrvYr_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(9, 223)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label25.Size = New System.Drawing.Size(713, 23)
        Me.Label25.TabIndex = 341
        Me.Label25.Text = "B.  Details of equity share application money pending allotment at the end of the " &
    "previous year"
        '
        'sprDtlsSHEndPreviousYearUC
        '
        Me.sprDtlsSHEndPreviousYearUC.About = "3.0.2004.2005"
        Me.sprDtlsSHEndPreviousYearUC.AccessibleDescription = "sprDtlsSHEndPreviousYearUC, Sheet1, Row 0, Column 0, "
        Me.sprDtlsSHEndPreviousYearUC.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsSHEndPreviousYearUC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprDtlsSHEndPreviousYearUC.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDtlsSHEndPreviousYearUC.ContextMenuStrip = Me.mnuOption
        Me.sprDtlsSHEndPreviousYearUC.EditModeReplace = True
        Me.sprDtlsSHEndPreviousYearUC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsSHEndPreviousYearUC.Location = New System.Drawing.Point(13, 74)
        Me.sprDtlsSHEndPreviousYearUC.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDtlsSHEndPreviousYearUC.Name = "sprDtlsSHEndPreviousYearUC"
        NamedStyle343_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle343_4.Parent = "DataAreaDefault"
        NamedStyle359_2.BackColor = System.Drawing.Color.White
        TextCellType123.MaxLength = 60
        NamedStyle359_2.CellType = TextCellType123
        NamedStyle359_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle359_2.Parent = "DataAreaDefault"
        TextCellType124.MaxLength = 60
        NamedStyle529.CellType = TextCellType124
        NamedStyle529.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle529.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType112.DecimalPlaces = 0
        NumberCellType112.DecimalSeparator = "."
        NumberCellType112.MaximumValue = 999999999999R
        NumberCellType112.MinimumValue = 0R
        NumberCellType112.Separator = ","
        NamedStyle343_5.CellType = NumberCellType112
        NamedStyle343_5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle343_5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDtlsSHEndPreviousYearUC.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle343_4, NamedStyle359_2, NamedStyle529, NamedStyle343_5})
        Me.sprDtlsSHEndPreviousYearUC.RetainSelectionBlock = False
        Me.sprDtlsSHEndPreviousYearUC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDtlsSHEndPreviousYearUC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDtlsSHEndPreviousYearUC_Sheet1})
        Me.sprDtlsSHEndPreviousYearUC.Size = New System.Drawing.Size(1207, 128)
        Me.sprDtlsSHEndPreviousYearUC.TabIndex = 340
        Me.sprDtlsSHEndPreviousYearUC.TabStripRatio = 0.6R
        TipAppearance12.BackColor = System.Drawing.SystemColors.Info
        TipAppearance12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance12.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDtlsSHEndPreviousYearUC.TextTipAppearance = TipAppearance12
        Me.sprDtlsSHEndPreviousYearUC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDtlsSHEndPreviousYearUC.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprDtlsSHEndPreviousYearUC_Sheet1
        '
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Reset()
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.ColumnCount = 10
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.RowCount = 1
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the Share Holder"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Residential status in India"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Type of share"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Others"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "PAN"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Date of allotment"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Number of shares held"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Face value per share"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Issue Price per share"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Amount received"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.ColumnHeader.Rows.Get(0).Height = 36.0!
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        TextCellType127.WordWrap = True
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(0).CellType = TextCellType127
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(0).Label = "Name of the Share Holder"
        Me.sprDtlsSHEndPreviousYearUC_Sheet1.Columns.Get(0).Width = 153.0!
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
    End Sub

End Class
