Partial Class frmForm10E
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmForm10E))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType5 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType4 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnUpload = New System.Windows.Forms.Button()
        Me.btnAnnexureIV = New System.Windows.Forms.Button()
        Me.btnAnnexureIII = New System.Windows.Forms.Button()
        Me.btnAnnexureIIA = New System.Windows.Forms.Button()
        Me.btnAnnexureII = New System.Windows.Forms.Button()
        Me.btnAnnexureI = New System.Windows.Forms.Button()
        Me.btn10E = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblFY = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.grpMain = New System.Windows.Forms.GroupBox()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.txtTown = New System.Windows.Forms.TextBox()
        Me.txtPeremises = New System.Windows.Forms.TextBox()
        Me.txtRoad = New System.Windows.Forms.TextBox()
        Me.txtArea = New System.Windows.Forms.TextBox()
        Me.txtPin = New System.Windows.Forms.TextBox()
        Me.txtFlat = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkAnnexure = New System.Windows.Forms.CheckedListBox()
        Me.txtAY = New System.Windows.Forms.MaskedTextBox()
        Me.cboResStatus = New System.Windows.Forms.ComboBox()
        Me.mskDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtVerificationName = New System.Windows.Forms.TextBox()
        Me.txtPlace = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtSalPension = New System.Windows.Forms.TextBox()
        Me.txtSalTermination = New System.Windows.Forms.TextBox()
        Me.txtSalGratuity = New System.Windows.Forms.TextBox()
        Me.txtSalArrears = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtPAN = New System.Windows.Forms.TextBox()
        Me.txtYear = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grpAnnexureII = New System.Windows.Forms.GroupBox()
        Me.txtReliefAnxII = New System.Windows.Forms.TextBox()
        Me.txtItem11AnxII = New System.Windows.Forms.TextBox()
        Me.txtItem10AnxII = New System.Windows.Forms.TextBox()
        Me.sprAnnexureII = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteSelectedRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviewPrintSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprAnnexureII_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTaxPayableAnxII = New System.Windows.Forms.TextBox()
        Me.txtAvgRateAnxII = New System.Windows.Forms.TextBox()
        Me.txtTaxAnxII = New System.Windows.Forms.TextBox()
        Me.txtTotalIncAnxII = New System.Windows.Forms.TextBox()
        Me.txtGratuityAnxII = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.grpAnnexure1 = New System.Windows.Forms.GroupBox()
        Me.txtTotal6 = New System.Windows.Forms.TextBox()
        Me.txtTotal5 = New System.Windows.Forms.TextBox()
        Me.txtTotal4 = New System.Windows.Forms.TextBox()
        Me.txtTotal3 = New System.Windows.Forms.TextBox()
        Me.txtTotal2 = New System.Windows.Forms.TextBox()
        Me.txtTotal1 = New System.Windows.Forms.TextBox()
        Me.sprTable = New FarPoint.Win.Spread.FpSpread()
        Me.sprTable_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.sprAnnexureI = New FarPoint.Win.Spread.FpSpread()
        Me.sprAnnexureI_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.grpAnnexureIII = New System.Windows.Forms.GroupBox()
        Me.txtReliefAnxIII = New System.Windows.Forms.TextBox()
        Me.txtItem11AnxIII = New System.Windows.Forms.TextBox()
        Me.txtItem10AnxIII = New System.Windows.Forms.TextBox()
        Me.sprAnnexureIII = New FarPoint.Win.Spread.FpSpread()
        Me.sprAnnexureIII_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTaxPayableAnxIII = New System.Windows.Forms.TextBox()
        Me.txtAvgRateAnxIII = New System.Windows.Forms.TextBox()
        Me.txtTaxAnxIII = New System.Windows.Forms.TextBox()
        Me.txtTotalIncAnxIII = New System.Windows.Forms.TextBox()
        Me.txtCompensationAnxIII = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.grpAnnexureIIA = New System.Windows.Forms.GroupBox()
        Me.txtReliefAnxIIA = New System.Windows.Forms.TextBox()
        Me.txtItem11AnxIIA = New System.Windows.Forms.TextBox()
        Me.txtItem10AnxIIA = New System.Windows.Forms.TextBox()
        Me.sprAnnexureIIA = New FarPoint.Win.Spread.FpSpread()
        Me.sprAnnexureIIA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTaxPayableAnxIIA = New System.Windows.Forms.TextBox()
        Me.txtAvgRateAnxIIA = New System.Windows.Forms.TextBox()
        Me.txtTaxAnxIIA = New System.Windows.Forms.TextBox()
        Me.txtTotalIncAnxIIA = New System.Windows.Forms.TextBox()
        Me.txtGratuityAnxIIA = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.grpAnnexureIV = New System.Windows.Forms.GroupBox()
        Me.txtReliefAnxIV = New System.Windows.Forms.TextBox()
        Me.txtItem11AnxIV = New System.Windows.Forms.TextBox()
        Me.txtItem10AnxIV = New System.Windows.Forms.TextBox()
        Me.sprAnnexureIV = New FarPoint.Win.Spread.FpSpread()
        Me.sprAnnexureIV_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtTaxPayableAnxIV = New System.Windows.Forms.TextBox()
        Me.txtAvgRateAnxIV = New System.Windows.Forms.TextBox()
        Me.txtTaxAnxIV = New System.Windows.Forms.TextBox()
        Me.txtTotalIncAnxIV = New System.Windows.Forms.TextBox()
        Me.txtPensionAnxIV = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.grpMain.SuspendLayout()
        Me.grpAnnexureII.SuspendLayout()
        CType(Me.sprAnnexureII, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprAnnexureII_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAnnexure1.SuspendLayout()
        CType(Me.sprTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTable_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAnnexureI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAnnexureI_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAnnexureIII.SuspendLayout()
        CType(Me.sprAnnexureIII, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAnnexureIII_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAnnexureIIA.SuspendLayout()
        CType(Me.sprAnnexureIIA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAnnexureIIA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAnnexureIV.SuspendLayout()
        CType(Me.sprAnnexureIV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAnnexureIV_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnUpload)
        Me.Panel1.Controls.Add(Me.btnAnnexureIV)
        Me.Panel1.Controls.Add(Me.btnAnnexureIII)
        Me.Panel1.Controls.Add(Me.btnAnnexureIIA)
        Me.Panel1.Controls.Add(Me.btnAnnexureII)
        Me.Panel1.Controls.Add(Me.btnAnnexureI)
        Me.Panel1.Controls.Add(Me.btn10E)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.lblFY)
        Me.Panel1.Controls.Add(Me.Label60)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnPreview)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1437, 86)
        Me.Panel1.TabIndex = 0
        '
        'btnUpload
        '
        Me.btnUpload.BackColor = System.Drawing.Color.Transparent
        Me.btnUpload.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUpload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpload.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpload.Location = New System.Drawing.Point(761, 48)
        Me.btnUpload.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(95, 30)
        Me.btnUpload.TabIndex = 38
        Me.btnUpload.Text = "&DIT Login"
        Me.ToolTip1.SetToolTip(Me.btnUpload, "Login IncomeTax Department website and Fill Form 10E.")
        Me.btnUpload.UseVisualStyleBackColor = False
        '
        'btnAnnexureIV
        '
        Me.btnAnnexureIV.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAnnexureIV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnexureIV.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnAnnexureIV.Location = New System.Drawing.Point(595, 48)
        Me.btnAnnexureIV.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAnnexureIV.Name = "btnAnnexureIV"
        Me.btnAnnexureIV.Size = New System.Drawing.Size(108, 28)
        Me.btnAnnexureIV.TabIndex = 5
        Me.btnAnnexureIV.Text = "Annexure IV"
        Me.ToolTip1.SetToolTip(Me.btnAnnexureIV, "Commutation of Pension")
        Me.btnAnnexureIV.UseVisualStyleBackColor = True
        '
        'btnAnnexureIII
        '
        Me.btnAnnexureIII.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAnnexureIII.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnexureIII.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnAnnexureIII.Location = New System.Drawing.Point(484, 48)
        Me.btnAnnexureIII.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAnnexureIII.Name = "btnAnnexureIII"
        Me.btnAnnexureIII.Size = New System.Drawing.Size(108, 28)
        Me.btnAnnexureIII.TabIndex = 4
        Me.btnAnnexureIII.Text = "Annexure III"
        Me.ToolTip1.SetToolTip(Me.btnAnnexureIII, "Compensation on Termination of Employment")
        Me.btnAnnexureIII.UseVisualStyleBackColor = True
        '
        'btnAnnexureIIA
        '
        Me.btnAnnexureIIA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAnnexureIIA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnexureIIA.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnAnnexureIIA.Location = New System.Drawing.Point(373, 48)
        Me.btnAnnexureIIA.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAnnexureIIA.Name = "btnAnnexureIIA"
        Me.btnAnnexureIIA.Size = New System.Drawing.Size(108, 28)
        Me.btnAnnexureIIA.TabIndex = 3
        Me.btnAnnexureIIA.Text = "Annexure  IIA"
        Me.ToolTip1.SetToolTip(Me.btnAnnexureIIA, "Past services extending over a period of 15 years OR more")
        Me.btnAnnexureIIA.UseVisualStyleBackColor = True
        '
        'btnAnnexureII
        '
        Me.btnAnnexureII.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAnnexureII.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnexureII.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnAnnexureII.Location = New System.Drawing.Point(263, 48)
        Me.btnAnnexureII.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAnnexureII.Name = "btnAnnexureII"
        Me.btnAnnexureII.Size = New System.Drawing.Size(108, 28)
        Me.btnAnnexureII.TabIndex = 2
        Me.btnAnnexureII.Text = "Annexure  II"
        Me.ToolTip1.SetToolTip(Me.btnAnnexureII, "Gratuity (Past services extending over a period of 5 years OR more but less then " &
        "15 years)")
        Me.btnAnnexureII.UseVisualStyleBackColor = True
        '
        'btnAnnexureI
        '
        Me.btnAnnexureI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAnnexureI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnexureI.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnAnnexureI.Location = New System.Drawing.Point(152, 48)
        Me.btnAnnexureI.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAnnexureI.Name = "btnAnnexureI"
        Me.btnAnnexureI.Size = New System.Drawing.Size(108, 28)
        Me.btnAnnexureI.TabIndex = 1
        Me.btnAnnexureI.Text = "Annexure  I"
        Me.ToolTip1.SetToolTip(Me.btnAnnexureI, "Arrears or Advance Salary")
        Me.btnAnnexureI.UseVisualStyleBackColor = True
        '
        'btn10E
        '
        Me.btn10E.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn10E.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn10E.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btn10E.Location = New System.Drawing.Point(41, 48)
        Me.btn10E.Margin = New System.Windows.Forms.Padding(4)
        Me.btn10E.Name = "btn10E"
        Me.btn10E.Size = New System.Drawing.Size(108, 28)
        Me.btn10E.TabIndex = 0
        Me.btn10E.Text = "General"
        Me.btn10E.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(859, 48)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(95, 30)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Save "
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'lblFY
        '
        Me.lblFY.AutoSize = True
        Me.lblFY.BackColor = System.Drawing.Color.Transparent
        Me.lblFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFY.Location = New System.Drawing.Point(95, 9)
        Me.lblFY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFY.Name = "lblFY"
        Me.lblFY.Size = New System.Drawing.Size(76, 20)
        Me.lblFY.TabIndex = 37
        Me.lblFY.Text = "2015-16"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(41, 7)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(42, 20)
        Me.Label60.TabIndex = 36
        Me.Label60.Text = "A.Y."
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(1053, 48)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(95, 30)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnPreview
        '
        Me.btnPreview.BackColor = System.Drawing.Color.Transparent
        Me.btnPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreview.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPreview.Location = New System.Drawing.Point(956, 48)
        Me.btnPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(95, 30)
        Me.btnPreview.TabIndex = 7
        Me.btnPreview.Text = "Pre&view"
        Me.btnPreview.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(328, 5)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(162, 25)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "FORM NO. 10E"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(507, 10)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(107, 17)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "[See rule 21AA]"
        '
        'grpMain
        '
        Me.grpMain.BackColor = System.Drawing.Color.Transparent
        Me.grpMain.Controls.Add(Me.cboState)
        Me.grpMain.Controls.Add(Me.txtTown)
        Me.grpMain.Controls.Add(Me.txtPeremises)
        Me.grpMain.Controls.Add(Me.txtRoad)
        Me.grpMain.Controls.Add(Me.txtArea)
        Me.grpMain.Controls.Add(Me.txtPin)
        Me.grpMain.Controls.Add(Me.txtFlat)
        Me.grpMain.Controls.Add(Me.Label11)
        Me.grpMain.Controls.Add(Me.chkAnnexure)
        Me.grpMain.Controls.Add(Me.txtAY)
        Me.grpMain.Controls.Add(Me.cboResStatus)
        Me.grpMain.Controls.Add(Me.mskDate)
        Me.grpMain.Controls.Add(Me.Label17)
        Me.grpMain.Controls.Add(Me.txtVerificationName)
        Me.grpMain.Controls.Add(Me.txtPlace)
        Me.grpMain.Controls.Add(Me.Label15)
        Me.grpMain.Controls.Add(Me.Label13)
        Me.grpMain.Controls.Add(Me.Label12)
        Me.grpMain.Controls.Add(Me.txtSalPension)
        Me.grpMain.Controls.Add(Me.txtSalTermination)
        Me.grpMain.Controls.Add(Me.txtSalGratuity)
        Me.grpMain.Controls.Add(Me.txtSalArrears)
        Me.grpMain.Controls.Add(Me.Label10)
        Me.grpMain.Controls.Add(Me.Label9)
        Me.grpMain.Controls.Add(Me.Label8)
        Me.grpMain.Controls.Add(Me.txtName)
        Me.grpMain.Controls.Add(Me.txtPAN)
        Me.grpMain.Controls.Add(Me.txtYear)
        Me.grpMain.Controls.Add(Me.Label7)
        Me.grpMain.Controls.Add(Me.Label6)
        Me.grpMain.Controls.Add(Me.Label5)
        Me.grpMain.Controls.Add(Me.Label4)
        Me.grpMain.Controls.Add(Me.Label3)
        Me.grpMain.Controls.Add(Me.Label2)
        Me.grpMain.Controls.Add(Me.Label1)
        Me.grpMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMain.Location = New System.Drawing.Point(16, 102)
        Me.grpMain.Margin = New System.Windows.Forms.Padding(4)
        Me.grpMain.Name = "grpMain"
        Me.grpMain.Padding = New System.Windows.Forms.Padding(4)
        Me.grpMain.Size = New System.Drawing.Size(68, 261)
        Me.grpMain.TabIndex = 1
        Me.grpMain.TabStop = False
        '
        'cboState
        '
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboState.FormattingEnabled = True
        Me.cboState.Location = New System.Drawing.Point(711, 132)
        Me.cboState.Margin = New System.Windows.Forms.Padding(4)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(265, 26)
        Me.cboState.TabIndex = 42
        '
        'txtTown
        '
        Me.txtTown.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTown.Location = New System.Drawing.Point(336, 130)
        Me.txtTown.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTown.Name = "txtTown"
        Me.txtTown.Size = New System.Drawing.Size(219, 24)
        Me.txtTown.TabIndex = 41
        Me.ToolTip1.SetToolTip(Me.txtTown, "Town")
        '
        'txtPeremises
        '
        Me.txtPeremises.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPeremises.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeremises.Location = New System.Drawing.Point(563, 103)
        Me.txtPeremises.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPeremises.Name = "txtPeremises"
        Me.txtPeremises.Size = New System.Drawing.Size(219, 24)
        Me.txtPeremises.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.txtPeremises, "Premises")
        '
        'txtRoad
        '
        Me.txtRoad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRoad.Location = New System.Drawing.Point(787, 103)
        Me.txtRoad.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRoad.Name = "txtRoad"
        Me.txtRoad.Size = New System.Drawing.Size(189, 24)
        Me.txtRoad.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.txtRoad, "Road")
        '
        'txtArea
        '
        Me.txtArea.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArea.Location = New System.Drawing.Point(979, 103)
        Me.txtArea.Margin = New System.Windows.Forms.Padding(4)
        Me.txtArea.Name = "txtArea"
        Me.txtArea.Size = New System.Drawing.Size(219, 24)
        Me.txtArea.TabIndex = 38
        Me.ToolTip1.SetToolTip(Me.txtArea, "Area")
        '
        'txtPin
        '
        Me.txtPin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPin.Location = New System.Drawing.Point(563, 132)
        Me.txtPin.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPin.Name = "txtPin"
        Me.txtPin.Size = New System.Drawing.Size(142, 24)
        Me.txtPin.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.txtPin, "PIN")
        '
        'txtFlat
        '
        Me.txtFlat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFlat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFlat.Location = New System.Drawing.Point(336, 103)
        Me.txtFlat.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFlat.Name = "txtFlat"
        Me.txtFlat.Size = New System.Drawing.Size(219, 24)
        Me.txtFlat.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.txtFlat, "Flat")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(491, 514)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(261, 20)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = "Tick, Not Applicable Annexure"
        '
        'chkAnnexure
        '
        Me.chkAnnexure.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.chkAnnexure.FormattingEnabled = True
        Me.chkAnnexure.Items.AddRange(New Object() {"Do not Print Annexure I", "Do not Print Annexure II", "Do not Print Annexure IIA", "Do not Print Annexure III", "Do not Print Annexure IV"})
        Me.chkAnnexure.Location = New System.Drawing.Point(496, 538)
        Me.chkAnnexure.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAnnexure.Name = "chkAnnexure"
        Me.chkAnnexure.Size = New System.Drawing.Size(294, 107)
        Me.chkAnnexure.TabIndex = 34
        '
        'txtAY
        '
        Me.txtAY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAY.Location = New System.Drawing.Point(1052, 212)
        Me.txtAY.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAY.Mask = "####-##"
        Me.txtAY.Name = "txtAY"
        Me.txtAY.Size = New System.Drawing.Size(147, 26)
        Me.txtAY.TabIndex = 33
        Me.txtAY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboResStatus
        '
        Me.cboResStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboResStatus.FormattingEnabled = True
        Me.cboResStatus.Items.AddRange(New Object() {"Resident", "Non-Resident", "R-NOR"})
        Me.cboResStatus.Location = New System.Drawing.Point(713, 172)
        Me.cboResStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.cboResStatus.Name = "cboResStatus"
        Me.cboResStatus.Size = New System.Drawing.Size(261, 28)
        Me.cboResStatus.TabIndex = 4
        '
        'mskDate
        '
        Me.mskDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDate.Location = New System.Drawing.Point(88, 576)
        Me.mskDate.Margin = New System.Windows.Forms.Padding(4)
        Me.mskDate.Mask = "##/##/####"
        Me.mskDate.Name = "mskDate"
        Me.mskDate.Size = New System.Drawing.Size(214, 24)
        Me.mskDate.TabIndex = 14
        Me.mskDate.Tag = ""
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(25, 576)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 20)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "Date"
        '
        'txtVerificationName
        '
        Me.txtVerificationName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVerificationName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVerificationName.Location = New System.Drawing.Point(45, 482)
        Me.txtVerificationName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVerificationName.Name = "txtVerificationName"
        Me.txtVerificationName.Size = New System.Drawing.Size(550, 24)
        Me.txtVerificationName.TabIndex = 10
        '
        'txtPlace
        '
        Me.txtPlace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlace.Location = New System.Drawing.Point(85, 538)
        Me.txtPlace.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPlace.Name = "txtPlace"
        Me.txtPlace.Size = New System.Drawing.Size(217, 24)
        Me.txtPlace.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(25, 542)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(51, 20)
        Me.Label15.TabIndex = 25
        Me.Label15.Text = "Place"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(25, 486)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(1237, 40)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = resources.GetString("Label13.Text")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(481, 459)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(105, 20)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Verification"
        '
        'txtSalPension
        '
        Me.txtSalPension.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalPension.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalPension.Location = New System.Drawing.Point(1052, 389)
        Me.txtSalPension.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSalPension.Name = "txtSalPension"
        Me.txtSalPension.Size = New System.Drawing.Size(147, 24)
        Me.txtSalPension.TabIndex = 9
        Me.txtSalPension.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalTermination
        '
        Me.txtSalTermination.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalTermination.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalTermination.Location = New System.Drawing.Point(1052, 326)
        Me.txtSalTermination.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSalTermination.Name = "txtSalTermination"
        Me.txtSalTermination.Size = New System.Drawing.Size(147, 24)
        Me.txtSalTermination.TabIndex = 8
        Me.txtSalTermination.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalGratuity
        '
        Me.txtSalGratuity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalGratuity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalGratuity.Location = New System.Drawing.Point(1052, 282)
        Me.txtSalGratuity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSalGratuity.Name = "txtSalGratuity"
        Me.txtSalGratuity.Size = New System.Drawing.Size(147, 24)
        Me.txtSalGratuity.TabIndex = 7
        Me.txtSalGratuity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalArrears
        '
        Me.txtSalArrears.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalArrears.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalArrears.Location = New System.Drawing.Point(1052, 255)
        Me.txtSalArrears.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSalArrears.Name = "txtSalArrears"
        Me.txtSalArrears.Size = New System.Drawing.Size(147, 24)
        Me.txtSalArrears.TabIndex = 6
        Me.txtSalArrears.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(60, 422)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(931, 28)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "2. Detailed particulars of payments referred to above may be given in Annexure I, " &
    "II, IIA, III or IV, as the case may be"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(77, 389)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(909, 20)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "(d) Payment in commutation of pension in accordance with the provisions of sub-rul" &
    "e (5) of rule 21A"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(77, 326)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(909, 59)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = resources.GetString("Label8.Text")
        '
        'txtName
        '
        Me.txtName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(336, 71)
        Me.txtName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(863, 24)
        Me.txtName.TabIndex = 1
        '
        'txtPAN
        '
        Me.txtPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPAN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPAN.Location = New System.Drawing.Point(336, 176)
        Me.txtPAN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPAN.MaxLength = 10
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.Size = New System.Drawing.Size(159, 24)
        Me.txtPAN.TabIndex = 3
        '
        'txtYear
        '
        Me.txtYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYear.Location = New System.Drawing.Point(760, 14)
        Me.txtYear.Margin = New System.Windows.Forms.Padding(4)
        Me.txtYear.MaxLength = 4
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(167, 24)
        Me.txtYear.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(77, 282)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(909, 39)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "(b) Payment in the nature of gratuity in respect of past services,extending over a" &
    " period of not less than" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      5 years in accordance with the provisions of sub-ru" &
    "le (3) of rule 21A"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(60, 255)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(927, 20)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "1. (a) Salary received in arrears or in advance in accordance with the provisions " &
    "of sub-rule (2) of rule 21A"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(535, 176)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(163, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "3. Residential Status"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 218)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(974, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Particulars of income referred to in rule 21A of the Income tax Rules, 1962, duri" &
    "ng the previous year relevant to Assessment Year."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 176)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(238, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "2. Permanent Account Number"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 74)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(291, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "1. Name and address of the employee"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1190, 40)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'grpAnnexureII
        '
        Me.grpAnnexureII.BackColor = System.Drawing.Color.Transparent
        Me.grpAnnexureII.Controls.Add(Me.txtReliefAnxII)
        Me.grpAnnexureII.Controls.Add(Me.txtItem11AnxII)
        Me.grpAnnexureII.Controls.Add(Me.txtItem10AnxII)
        Me.grpAnnexureII.Controls.Add(Me.sprAnnexureII)
        Me.grpAnnexureII.Controls.Add(Me.txtTaxPayableAnxII)
        Me.grpAnnexureII.Controls.Add(Me.txtAvgRateAnxII)
        Me.grpAnnexureII.Controls.Add(Me.txtTaxAnxII)
        Me.grpAnnexureII.Controls.Add(Me.txtTotalIncAnxII)
        Me.grpAnnexureII.Controls.Add(Me.txtGratuityAnxII)
        Me.grpAnnexureII.Controls.Add(Me.Label50)
        Me.grpAnnexureII.Controls.Add(Me.Label47)
        Me.grpAnnexureII.Controls.Add(Me.Label46)
        Me.grpAnnexureII.Controls.Add(Me.Label44)
        Me.grpAnnexureII.Controls.Add(Me.Label43)
        Me.grpAnnexureII.Controls.Add(Me.Label42)
        Me.grpAnnexureII.Controls.Add(Me.Label40)
        Me.grpAnnexureII.Controls.Add(Me.Label39)
        Me.grpAnnexureII.Controls.Add(Me.Label32)
        Me.grpAnnexureII.Controls.Add(Me.Label31)
        Me.grpAnnexureII.Controls.Add(Me.Label30)
        Me.grpAnnexureII.Controls.Add(Me.Label29)
        Me.grpAnnexureII.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAnnexureII.Location = New System.Drawing.Point(245, 102)
        Me.grpAnnexureII.Margin = New System.Windows.Forms.Padding(4)
        Me.grpAnnexureII.Name = "grpAnnexureII"
        Me.grpAnnexureII.Padding = New System.Windows.Forms.Padding(4)
        Me.grpAnnexureII.Size = New System.Drawing.Size(99, 242)
        Me.grpAnnexureII.TabIndex = 2
        Me.grpAnnexureII.TabStop = False
        Me.grpAnnexureII.Visible = False
        '
        'txtReliefAnxII
        '
        Me.txtReliefAnxII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReliefAnxII.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReliefAnxII.Location = New System.Drawing.Point(1057, 719)
        Me.txtReliefAnxII.Margin = New System.Windows.Forms.Padding(4)
        Me.txtReliefAnxII.Name = "txtReliefAnxII"
        Me.txtReliefAnxII.Size = New System.Drawing.Size(202, 24)
        Me.txtReliefAnxII.TabIndex = 32
        Me.txtReliefAnxII.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtItem11AnxII
        '
        Me.txtItem11AnxII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItem11AnxII.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItem11AnxII.Location = New System.Drawing.Point(1057, 672)
        Me.txtItem11AnxII.Margin = New System.Windows.Forms.Padding(4)
        Me.txtItem11AnxII.Name = "txtItem11AnxII"
        Me.txtItem11AnxII.Size = New System.Drawing.Size(202, 24)
        Me.txtItem11AnxII.TabIndex = 31
        Me.txtItem11AnxII.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtItem10AnxII
        '
        Me.txtItem10AnxII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItem10AnxII.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItem10AnxII.Location = New System.Drawing.Point(1057, 618)
        Me.txtItem10AnxII.Margin = New System.Windows.Forms.Padding(4)
        Me.txtItem10AnxII.Name = "txtItem10AnxII"
        Me.txtItem10AnxII.Size = New System.Drawing.Size(202, 24)
        Me.txtItem10AnxII.TabIndex = 30
        Me.txtItem10AnxII.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprAnnexureII
        '
        Me.sprAnnexureII.About = "3.0.2004.2005"
        Me.sprAnnexureII.AccessibleDescription = "sprAnnexureII, Sheet1, Row 0, Column 0, "
        Me.sprAnnexureII.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAnnexureII.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAnnexureII.EditModeReplace = True
        Me.sprAnnexureII.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAnnexureII.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAnnexureII.Location = New System.Drawing.Point(16, 288)
        Me.sprAnnexureII.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAnnexureII.Name = "sprAnnexureII"
        Me.sprAnnexureII.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAnnexureII.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAnnexureII_Sheet1})
        Me.sprAnnexureII.Size = New System.Drawing.Size(1027, 305)
        Me.sprAnnexureII.TabIndex = 29
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAnnexureII.TextTipAppearance = TipAppearance2
        Me.sprAnnexureII.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAnnexureII.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteSelectedRowToolStripMenuItem, Me.PreviewPrintSheetToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(217, 52)
        '
        'DeleteSelectedRowToolStripMenuItem
        '
        Me.DeleteSelectedRowToolStripMenuItem.Name = "DeleteSelectedRowToolStripMenuItem"
        Me.DeleteSelectedRowToolStripMenuItem.Size = New System.Drawing.Size(216, 24)
        Me.DeleteSelectedRowToolStripMenuItem.Text = "Delete Selected Row"
        '
        'PreviewPrintSheetToolStripMenuItem
        '
        Me.PreviewPrintSheetToolStripMenuItem.Name = "PreviewPrintSheetToolStripMenuItem"
        Me.PreviewPrintSheetToolStripMenuItem.Size = New System.Drawing.Size(216, 24)
        Me.PreviewPrintSheetToolStripMenuItem.Text = "Preview/PrintSheet"
        '
        'sprAnnexureII_Sheet1
        '
        Me.sprAnnexureII_Sheet1.Reset()
        Me.sprAnnexureII_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAnnexureII_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAnnexureII_Sheet1.ColumnCount = 5
        Me.sprAnnexureII_Sheet1.ColumnHeader.RowCount = 2
        Me.sprAnnexureII_Sheet1.RowCount = 2
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Year (A.Y. in YYYY-YY format)"
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Total income of two previous years immediately preceding the previous year in wh" &
    "ich gratuity is received"
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Add one-half of the gratuity mentioned against item 1 in the total income of each" &
    " of the two preceding previous years mentioned against item 6"
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Tax on total income of each of the preceding previous years mentioned against it" &
    "em 7"
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = resources.GetString("resource.Value")
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = " "
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "6"
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "7"
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "8"
        Me.sprAnnexureII_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "9"
        Me.sprAnnexureII_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureII_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAnnexureII_Sheet1.ColumnHeader.Rows.Get(0).Height = 179.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "####-##"
        Me.sprAnnexureII_Sheet1.Columns.Get(0).CellType = MaskCellType2
        Me.sprAnnexureII_Sheet1.Columns.Get(0).Label = " "
        Me.sprAnnexureII_Sheet1.Columns.Get(0).Width = 73.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.FixedPoint = False
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.ShowSeparator = True
        Me.sprAnnexureII_Sheet1.Columns.Get(1).CellType = NumberCellType2
        Me.sprAnnexureII_Sheet1.Columns.Get(1).Label = "6"
        Me.sprAnnexureII_Sheet1.Columns.Get(1).Width = 144.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.FixedPoint = False
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        NumberCellType3.ShowSeparator = True
        Me.sprAnnexureII_Sheet1.Columns.Get(2).CellType = NumberCellType3
        Me.sprAnnexureII_Sheet1.Columns.Get(2).Label = "7"
        Me.sprAnnexureII_Sheet1.Columns.Get(2).Width = 171.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.FixedPoint = False
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.ShowSeparator = True
        Me.sprAnnexureII_Sheet1.Columns.Get(3).CellType = NumberCellType4
        Me.sprAnnexureII_Sheet1.Columns.Get(3).Label = "8"
        Me.sprAnnexureII_Sheet1.Columns.Get(3).Width = 90.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.FixedPoint = False
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        NumberCellType5.ShowSeparator = True
        Me.sprAnnexureII_Sheet1.Columns.Get(4).CellType = NumberCellType5
        Me.sprAnnexureII_Sheet1.Columns.Get(4).Label = "9"
        Me.sprAnnexureII_Sheet1.Columns.Get(4).Width = 233.0!
        Me.sprAnnexureII_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureII_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprAnnexureII_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureII_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAnnexureII_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureII_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAnnexureII_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtTaxPayableAnxII
        '
        Me.txtTaxPayableAnxII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPayableAnxII.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxPayableAnxII.Location = New System.Drawing.Point(1057, 226)
        Me.txtTaxPayableAnxII.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxPayableAnxII.Name = "txtTaxPayableAnxII"
        Me.txtTaxPayableAnxII.Size = New System.Drawing.Size(202, 24)
        Me.txtTaxPayableAnxII.TabIndex = 28
        Me.txtTaxPayableAnxII.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAvgRateAnxII
        '
        Me.txtAvgRateAnxII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAvgRateAnxII.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAvgRateAnxII.Location = New System.Drawing.Point(1057, 197)
        Me.txtAvgRateAnxII.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAvgRateAnxII.Name = "txtAvgRateAnxII"
        Me.txtAvgRateAnxII.Size = New System.Drawing.Size(202, 24)
        Me.txtAvgRateAnxII.TabIndex = 27
        Me.txtAvgRateAnxII.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxAnxII
        '
        Me.txtTaxAnxII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxAnxII.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxAnxII.Location = New System.Drawing.Point(1057, 167)
        Me.txtTaxAnxII.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxAnxII.Name = "txtTaxAnxII"
        Me.txtTaxAnxII.Size = New System.Drawing.Size(202, 24)
        Me.txtTaxAnxII.TabIndex = 26
        Me.txtTaxAnxII.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalIncAnxII
        '
        Me.txtTotalIncAnxII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalIncAnxII.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalIncAnxII.Location = New System.Drawing.Point(1057, 138)
        Me.txtTotalIncAnxII.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalIncAnxII.Name = "txtTotalIncAnxII"
        Me.txtTotalIncAnxII.Size = New System.Drawing.Size(202, 24)
        Me.txtTotalIncAnxII.TabIndex = 25
        Me.txtTotalIncAnxII.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGratuityAnxII
        '
        Me.txtGratuityAnxII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGratuityAnxII.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGratuityAnxII.Location = New System.Drawing.Point(1057, 108)
        Me.txtGratuityAnxII.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGratuityAnxII.Name = "txtGratuityAnxII"
        Me.txtGratuityAnxII.Size = New System.Drawing.Size(202, 24)
        Me.txtGratuityAnxII.TabIndex = 24
        Me.txtGratuityAnxII.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(16, 721)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(829, 20)
        Me.Label50.TabIndex = 14
        Me.Label50.Text = "12. Relief under section 89(1) [Indicate the difference between the amounts menti" &
    "oned against items 11 and 5]"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(16, 662)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(719, 40)
        Me.Label47.TabIndex = 11
        Me.Label47.Text = "11. Tax payable on gratuity by applying the average of average rates of tax [Multi" &
    "ply the average" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " against item 10 by the amount of gratuity mentioned against item 1]"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(16, 610)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(869, 40)
        Me.Label46.TabIndex = 10
        Me.Label46.Text = "10. Average of average rates of tax mentioned against item 9 [Add the averages of " &
    "tax mentioned against items 9(i) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    and (ii) and divide it by 2]"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(16, 139)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(266, 20)
        Me.Label44.TabIndex = 8
        Me.Label44.Text = "2. Total income (including gratuity)"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(16, 167)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(365, 20)
        Me.Label43.TabIndex = 7
        Me.Label43.Text = "3. Tax on total income mentioned against item 2"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(16, 196)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(955, 20)
        Me.Label42.TabIndex = 6
        Me.Label42.Text = "4. Average rate of tax applicable on total income [Divide amount mentioned agains" &
    "t item 3 by amount mentioned against item 2]"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(16, 224)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(752, 40)
        Me.Label40.TabIndex = 5
        Me.Label40.Text = "5. Tax payable on gratuity by applying the average rate of tax [Multiply average r" &
    "ate of tax mentioned" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     against item 4 with amount of gratuity mentioned against item 1]"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(16, 111)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(154, 20)
        Me.Label39.TabIndex = 4
        Me.Label39.Text = "1. Gratuity received"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(283, 69)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(601, 20)
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "Past services extending over a period of 5 years or more but less than 15 years"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(548, 52)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(86, 17)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "GRATUITY"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(495, 32)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(226, 20)
        Me.Label30.TabIndex = 1
        Me.Label30.Text = "[See item 2 of Form No. 10E]"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(548, 14)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(125, 20)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "ANNEXURE II"
        '
        'grpAnnexure1
        '
        Me.grpAnnexure1.BackColor = System.Drawing.Color.Transparent
        Me.grpAnnexure1.Controls.Add(Me.txtTotal6)
        Me.grpAnnexure1.Controls.Add(Me.txtTotal5)
        Me.grpAnnexure1.Controls.Add(Me.txtTotal4)
        Me.grpAnnexure1.Controls.Add(Me.txtTotal3)
        Me.grpAnnexure1.Controls.Add(Me.txtTotal2)
        Me.grpAnnexure1.Controls.Add(Me.txtTotal1)
        Me.grpAnnexure1.Controls.Add(Me.sprTable)
        Me.grpAnnexure1.Controls.Add(Me.Label24)
        Me.grpAnnexure1.Controls.Add(Me.Label23)
        Me.grpAnnexure1.Controls.Add(Me.sprAnnexureI)
        Me.grpAnnexure1.Controls.Add(Me.Label22)
        Me.grpAnnexure1.Controls.Add(Me.Label21)
        Me.grpAnnexure1.Controls.Add(Me.Label18)
        Me.grpAnnexure1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAnnexure1.Location = New System.Drawing.Point(135, 102)
        Me.grpAnnexure1.Margin = New System.Windows.Forms.Padding(4)
        Me.grpAnnexure1.Name = "grpAnnexure1"
        Me.grpAnnexure1.Padding = New System.Windows.Forms.Padding(4)
        Me.grpAnnexure1.Size = New System.Drawing.Size(1001, 482)
        Me.grpAnnexure1.TabIndex = 2
        Me.grpAnnexure1.TabStop = False
        Me.grpAnnexure1.Visible = False
        '
        'txtTotal6
        '
        Me.txtTotal6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal6.Location = New System.Drawing.Point(1000, 718)
        Me.txtTotal6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal6.Name = "txtTotal6"
        Me.txtTotal6.Size = New System.Drawing.Size(157, 24)
        Me.txtTotal6.TabIndex = 28
        Me.txtTotal6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotal5
        '
        Me.txtTotal5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal5.Location = New System.Drawing.Point(852, 718)
        Me.txtTotal5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal5.Name = "txtTotal5"
        Me.txtTotal5.Size = New System.Drawing.Size(139, 24)
        Me.txtTotal5.TabIndex = 27
        Me.txtTotal5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotal4
        '
        Me.txtTotal4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal4.Location = New System.Drawing.Point(712, 718)
        Me.txtTotal4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal4.Name = "txtTotal4"
        Me.txtTotal4.Size = New System.Drawing.Size(135, 24)
        Me.txtTotal4.TabIndex = 26
        Me.txtTotal4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotal3
        '
        Me.txtTotal3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal3.Location = New System.Drawing.Point(495, 718)
        Me.txtTotal3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal3.Name = "txtTotal3"
        Me.txtTotal3.Size = New System.Drawing.Size(193, 24)
        Me.txtTotal3.TabIndex = 25
        Me.txtTotal3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotal2
        '
        Me.txtTotal2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal2.Location = New System.Drawing.Point(300, 718)
        Me.txtTotal2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal2.Name = "txtTotal2"
        Me.txtTotal2.Size = New System.Drawing.Size(166, 24)
        Me.txtTotal2.TabIndex = 24
        Me.txtTotal2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotal1
        '
        Me.txtTotal1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal1.Location = New System.Drawing.Point(157, 718)
        Me.txtTotal1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal1.Name = "txtTotal1"
        Me.txtTotal1.Size = New System.Drawing.Size(135, 24)
        Me.txtTotal1.TabIndex = 23
        Me.txtTotal1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprTable
        '
        Me.sprTable.About = "3.0.2004.2005"
        Me.sprTable.AccessibleDescription = "sprTable, Sheet1, Row 0, Column 0, "
        Me.sprTable.BackColor = System.Drawing.Color.Transparent
        Me.sprTable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprTable.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprTable.EditModeReplace = True
        Me.sprTable.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTable.Location = New System.Drawing.Point(28, 281)
        Me.sprTable.Margin = New System.Windows.Forms.Padding(4)
        Me.sprTable.Name = "sprTable"
        Me.sprTable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTable.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTable_Sheet1})
        Me.sprTable.Size = New System.Drawing.Size(1149, 430)
        Me.sprTable.TabIndex = 6
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTable.TextTipAppearance = TipAppearance1
        Me.sprTable.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTable.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprTable_Sheet1
        '
        Me.sprTable_Sheet1.Reset()
        Me.sprTable_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprTable_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTable_Sheet1.ColumnCount = 7
        Me.sprTable_Sheet1.ColumnHeader.RowCount = 2
        Me.sprTable_Sheet1.RowCount = 1
        Me.sprTable_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprTable_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTable_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTable_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTable_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTable_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTable_Sheet1.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTable_Sheet1.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTable_Sheet1.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTable_Sheet1.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTable_Sheet1.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTable_Sheet1.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTable_Sheet1.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTable_Sheet1.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTable_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprTable_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTable_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Previous Year. in YYYY-YY format"
        Me.sprTable_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Total income of the relevant previous year "
        Me.sprTable_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Salary recieved in the arrears or advance relating to the relevant pre.year as ment" &
    "ioned in column(1)"
        Me.sprTable_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Total income (as increased by salary received in arrears or advance) of the relevant" &
    " previous year mentioned in column(1) "
        Me.sprTable_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Tax on total income [as per column(2)] ."
        Me.sprTable_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Tax on total income [as per column(4)] Rs."
        Me.sprTable_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Difference in tax [Amount under column 6) minus amount under  column (5)]"
        Me.sprTable_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "1"
        Me.sprTable_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "2  (Rs.)"
        Me.sprTable_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "3 (Rs.)"
        Me.sprTable_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "4 [Add column 2 and 3] Rs."
        Me.sprTable_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "5 (Rs.)"
        Me.sprTable_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "6 (Rs.)"
        Me.sprTable_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "7 (Rs.)"
        Me.sprTable_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTable_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTable_Sheet1.ColumnHeader.Rows.Get(0).Height = 101.0!
        Me.sprTable_Sheet1.ColumnHeader.Rows.Get(1).Height = 29.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "####-##"
        Me.sprTable_Sheet1.Columns.Get(0).CellType = MaskCellType1
        Me.sprTable_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprTable_Sheet1.Columns.Get(0).Label = "1"
        Me.sprTable_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprTable_Sheet1.Columns.Get(0).Width = 63.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        NumberCellType7.ShowSeparator = True
        Me.sprTable_Sheet1.Columns.Get(1).CellType = NumberCellType7
        Me.sprTable_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTable_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTable_Sheet1.Columns.Get(1).Label = "2  (Rs.)"
        Me.sprTable_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTable_Sheet1.Columns.Get(1).Width = 105.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        NumberCellType8.ShowSeparator = True
        Me.sprTable_Sheet1.Columns.Get(2).CellType = NumberCellType8
        Me.sprTable_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTable_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTable_Sheet1.Columns.Get(2).Label = "3 (Rs.)"
        Me.sprTable_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTable_Sheet1.Columns.Get(2).Width = 153.0!
        Me.sprTable_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Transparent
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999999.0R
        NumberCellType9.ShowSeparator = True
        Me.sprTable_Sheet1.Columns.Get(3).CellType = NumberCellType9
        Me.sprTable_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTable_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTable_Sheet1.Columns.Get(3).Label = "4 [Add column 2 and 3] Rs."
        Me.sprTable_Sheet1.Columns.Get(3).Locked = True
        Me.sprTable_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTable_Sheet1.Columns.Get(3).Width = 174.0!
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -9999999999999.0R
        NumberCellType10.ShowSeparator = True
        Me.sprTable_Sheet1.Columns.Get(4).CellType = NumberCellType10
        Me.sprTable_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTable_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTable_Sheet1.Columns.Get(4).Label = "5 (Rs.)"
        Me.sprTable_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTable_Sheet1.Columns.Get(4).Width = 97.0!
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -99999999999999.0R
        NumberCellType11.ShowSeparator = True
        Me.sprTable_Sheet1.Columns.Get(5).CellType = NumberCellType11
        Me.sprTable_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTable_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTable_Sheet1.Columns.Get(5).Label = "6 (Rs.)"
        Me.sprTable_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTable_Sheet1.Columns.Get(5).Width = 94.0!
        Me.sprTable_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.Transparent
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = -99999999999999.0R
        NumberCellType12.ShowSeparator = True
        Me.sprTable_Sheet1.Columns.Get(6).CellType = NumberCellType12
        Me.sprTable_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTable_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTable_Sheet1.Columns.Get(6).Label = "7 (Rs.)"
        Me.sprTable_Sheet1.Columns.Get(6).Locked = True
        Me.sprTable_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTable_Sheet1.Columns.Get(6).Width = 118.0!
        Me.sprTable_Sheet1.DataAutoCellTypes = False
        Me.sprTable_Sheet1.DataAutoHeadings = False
        Me.sprTable_Sheet1.DataAutoSizeColumns = False
        Me.sprTable_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprTable_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprTable_Sheet1.RowHeader.Columns.Get(0).Width = 24.0!
        Me.sprTable_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTable_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTable_Sheet1.Rows.Get(0).Height = 24.0!
        Me.sprTable_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTable_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTable_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(651, 251)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(202, 20)
        Me.Label24.TabIndex = 5
        Me.Label24.Text = "[See item 7 of Annexure I]"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(561, 252)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(74, 18)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "TABLE A"
        '
        'sprAnnexureI
        '
        Me.sprAnnexureI.About = "3.0.2004.2005"
        Me.sprAnnexureI.AccessibleDescription = "sprAnnexureI, Sheet1, Row 0, Column 0, Total income (excluding salary received in" &
    " arrears or advance )"
        Me.sprAnnexureI.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAnnexureI.EditModeReplace = True
        Me.sprAnnexureI.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAnnexureI.Location = New System.Drawing.Point(28, 39)
        Me.sprAnnexureI.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAnnexureI.Name = "sprAnnexureI"
        Me.sprAnnexureI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAnnexureI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAnnexureI_Sheet1})
        Me.sprAnnexureI.Size = New System.Drawing.Size(1133, 205)
        Me.sprAnnexureI.TabIndex = 3
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAnnexureI.TextTipAppearance = TipAppearance3
        Me.sprAnnexureI.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAnnexureI.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprAnnexureI_Sheet1
        '
        Me.sprAnnexureI_Sheet1.Reset()
        Me.sprAnnexureI_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAnnexureI_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAnnexureI_Sheet1.ColumnCount = 2
        Me.sprAnnexureI_Sheet1.RowCount = 8
        Me.sprAnnexureI_Sheet1.Cells.Get(0, 0).CellType = TextCellType1
        Me.sprAnnexureI_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAnnexureI_Sheet1.Cells.Get(0, 0).Value = "Total income (excluding salary received in arrears or advance )"
        Me.sprAnnexureI_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAnnexureI_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAnnexureI_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAnnexureI_Sheet1.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAnnexureI_Sheet1.Cells.Get(1, 0).Value = "Salary received in arrears or advance"
        Me.sprAnnexureI_Sheet1.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAnnexureI_Sheet1.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAnnexureI_Sheet1.Cells.Get(1, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprAnnexureI_Sheet1.Cells.Get(2, 0).CellType = TextCellType2
        Me.sprAnnexureI_Sheet1.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprAnnexureI_Sheet1.Cells.Get(2, 0).Value = "Total income (as increased by salary received in arrears or advance)[Add item 1 and it" &
    "em 2]"
        Me.sprAnnexureI_Sheet1.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAnnexureI_Sheet1.Cells.Get(2, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAnnexureI_Sheet1.Cells.Get(2, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAnnexureI_Sheet1.Cells.Get(3, 0).Value = "Tax on total income (as per item 3)"
        Me.sprAnnexureI_Sheet1.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAnnexureI_Sheet1.Cells.Get(3, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAnnexureI_Sheet1.Cells.Get(3, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAnnexureI_Sheet1.Cells.Get(4, 0).Value = "Tax on total income (as per item 1)"
        Me.sprAnnexureI_Sheet1.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAnnexureI_Sheet1.Cells.Get(4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAnnexureI_Sheet1.Cells.Get(4, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAnnexureI_Sheet1.Cells.Get(5, 0).CellType = TextCellType3
        Me.sprAnnexureI_Sheet1.Cells.Get(5, 0).Value = "Tax on salary received in arrears or advance [Difference of item 4 and item 5]"
        Me.sprAnnexureI_Sheet1.Cells.Get(5, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAnnexureI_Sheet1.Cells.Get(5, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAnnexureI_Sheet1.Cells.Get(5, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAnnexureI_Sheet1.Cells.Get(6, 0).Value = "Tax computed in accordance with Table ""A"" [Brought from column 7 of Table ""A""]"
        Me.sprAnnexureI_Sheet1.Cells.Get(6, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAnnexureI_Sheet1.Cells.Get(6, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAnnexureI_Sheet1.Cells.Get(6, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAnnexureI_Sheet1.Cells.Get(7, 0).Value = "Relief under section 89(1) [Indicate the difference between the amounts mentioned agains" &
    "t items 6 and 7]"
        Me.sprAnnexureI_Sheet1.Cells.Get(7, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAnnexureI_Sheet1.Cells.Get(7, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAnnexureI_Sheet1.Cells.Get(7, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAnnexureI_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureI_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAnnexureI_Sheet1.ColumnHeader.Visible = False
        Me.sprAnnexureI_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureI_Sheet1.Columns.Get(0).Locked = True
        Me.sprAnnexureI_Sheet1.Columns.Get(0).Width = 647.0!
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = -99999999999999.0R
        NumberCellType13.ShowSeparator = True
        Me.sprAnnexureI_Sheet1.Columns.Get(1).CellType = NumberCellType13
        Me.sprAnnexureI_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAnnexureI_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAnnexureI_Sheet1.Columns.Get(1).Width = 162.0!
        Me.sprAnnexureI_Sheet1.DataAutoCellTypes = False
        Me.sprAnnexureI_Sheet1.DataAutoHeadings = False
        Me.sprAnnexureI_Sheet1.DataAutoSizeColumns = False
        Me.sprAnnexureI_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureI_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprAnnexureI_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureI_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAnnexureI_Sheet1.Rows.Get(0).Height = 25.0!
        Me.sprAnnexureI_Sheet1.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAnnexureI_Sheet1.Rows.Get(1).Height = 21.0!
        Me.sprAnnexureI_Sheet1.Rows.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAnnexureI_Sheet1.Rows.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAnnexureI_Sheet1.Rows.Get(4).Height = 21.0!
        Me.sprAnnexureI_Sheet1.Rows.Get(5).Height = 18.0!
        Me.sprAnnexureI_Sheet1.Rows.Get(6).Height = 19.0!
        Me.sprAnnexureI_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureI_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAnnexureI_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(448, 71)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(275, 20)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "ARREARS OR ADVANCE SALARY"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(660, 14)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(226, 20)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "[See item 2 of Form No. 10E]"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(548, 12)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(99, 20)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Annexure-I"
        '
        'grpAnnexureIII
        '
        Me.grpAnnexureIII.BackColor = System.Drawing.Color.Transparent
        Me.grpAnnexureIII.Controls.Add(Me.txtReliefAnxIII)
        Me.grpAnnexureIII.Controls.Add(Me.txtItem11AnxIII)
        Me.grpAnnexureIII.Controls.Add(Me.txtItem10AnxIII)
        Me.grpAnnexureIII.Controls.Add(Me.sprAnnexureIII)
        Me.grpAnnexureIII.Controls.Add(Me.txtTaxPayableAnxIII)
        Me.grpAnnexureIII.Controls.Add(Me.txtAvgRateAnxIII)
        Me.grpAnnexureIII.Controls.Add(Me.txtTaxAnxIII)
        Me.grpAnnexureIII.Controls.Add(Me.txtTotalIncAnxIII)
        Me.grpAnnexureIII.Controls.Add(Me.txtCompensationAnxIII)
        Me.grpAnnexureIII.Controls.Add(Me.Label54)
        Me.grpAnnexureIII.Controls.Add(Me.Label55)
        Me.grpAnnexureIII.Controls.Add(Me.Label56)
        Me.grpAnnexureIII.Controls.Add(Me.Label57)
        Me.grpAnnexureIII.Controls.Add(Me.Label58)
        Me.grpAnnexureIII.Controls.Add(Me.Label59)
        Me.grpAnnexureIII.Controls.Add(Me.Label61)
        Me.grpAnnexureIII.Controls.Add(Me.Label62)
        Me.grpAnnexureIII.Controls.Add(Me.Label35)
        Me.grpAnnexureIII.Controls.Add(Me.Label34)
        Me.grpAnnexureIII.Controls.Add(Me.Label33)
        Me.grpAnnexureIII.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAnnexureIII.Location = New System.Drawing.Point(80, 616)
        Me.grpAnnexureIII.Margin = New System.Windows.Forms.Padding(4)
        Me.grpAnnexureIII.Name = "grpAnnexureIII"
        Me.grpAnnexureIII.Padding = New System.Windows.Forms.Padding(4)
        Me.grpAnnexureIII.Size = New System.Drawing.Size(1284, 764)
        Me.grpAnnexureIII.TabIndex = 2
        Me.grpAnnexureIII.TabStop = False
        Me.grpAnnexureIII.Visible = False
        '
        'txtReliefAnxIII
        '
        Me.txtReliefAnxIII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReliefAnxIII.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReliefAnxIII.Location = New System.Drawing.Point(1060, 715)
        Me.txtReliefAnxIII.Margin = New System.Windows.Forms.Padding(4)
        Me.txtReliefAnxIII.Name = "txtReliefAnxIII"
        Me.txtReliefAnxIII.Size = New System.Drawing.Size(202, 24)
        Me.txtReliefAnxIII.TabIndex = 66
        Me.txtReliefAnxIII.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtItem11AnxIII
        '
        Me.txtItem11AnxIII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItem11AnxIII.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItem11AnxIII.Location = New System.Drawing.Point(1060, 668)
        Me.txtItem11AnxIII.Margin = New System.Windows.Forms.Padding(4)
        Me.txtItem11AnxIII.Name = "txtItem11AnxIII"
        Me.txtItem11AnxIII.Size = New System.Drawing.Size(202, 24)
        Me.txtItem11AnxIII.TabIndex = 65
        Me.txtItem11AnxIII.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtItem10AnxIII
        '
        Me.txtItem10AnxIII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItem10AnxIII.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItem10AnxIII.Location = New System.Drawing.Point(1060, 614)
        Me.txtItem10AnxIII.Margin = New System.Windows.Forms.Padding(4)
        Me.txtItem10AnxIII.Name = "txtItem10AnxIII"
        Me.txtItem10AnxIII.Size = New System.Drawing.Size(202, 24)
        Me.txtItem10AnxIII.TabIndex = 64
        Me.txtItem10AnxIII.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprAnnexureIII
        '
        Me.sprAnnexureIII.About = "3.0.2004.2005"
        Me.sprAnnexureIII.AccessibleDescription = "sprAnnexureIII, Sheet1, Row 0, Column 0, "
        Me.sprAnnexureIII.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureIII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAnnexureIII.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAnnexureIII.EditModeReplace = True
        Me.sprAnnexureIII.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAnnexureIII.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAnnexureIII.Location = New System.Drawing.Point(19, 284)
        Me.sprAnnexureIII.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAnnexureIII.Name = "sprAnnexureIII"
        Me.sprAnnexureIII.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAnnexureIII.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAnnexureIII_Sheet1})
        Me.sprAnnexureIII.Size = New System.Drawing.Size(1257, 305)
        Me.sprAnnexureIII.TabIndex = 63
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAnnexureIII.TextTipAppearance = TipAppearance4
        Me.sprAnnexureIII.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAnnexureIII.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprAnnexureIII_Sheet1
        '
        Me.sprAnnexureIII_Sheet1.Reset()
        Me.sprAnnexureIII_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAnnexureIII_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAnnexureIII_Sheet1.ColumnCount = 5
        Me.sprAnnexureIII_Sheet1.ColumnHeader.RowCount = 2
        Me.sprAnnexureIII_Sheet1.RowCount = 2
        Me.sprAnnexureIII_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Year (A.Y. in YYYY-YY format)"
        Me.sprAnnexureIII_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Total income of third previous years immediately preceding the previous year in w" &
    "hich gratuity is received"
        Me.sprAnnexureIII_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Add one-third of the gratuity mentioned against item 1 in the total income of ea" &
    "ch of the two preceding previous years mentioned against item 6"
        Me.sprAnnexureIII_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Tax on total income of each of the preceding previous years mentioned against it" &
    "em 7"
        Me.sprAnnexureIII_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = resources.GetString("resource.Value1")
        Me.sprAnnexureIII_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = " "
        Me.sprAnnexureIII_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "6"
        Me.sprAnnexureIII_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "7"
        Me.sprAnnexureIII_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "8"
        Me.sprAnnexureIII_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "9"
        Me.sprAnnexureIII_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureIII_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAnnexureIII_Sheet1.ColumnHeader.Rows.Get(0).Height = 162.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "####-##"
        Me.sprAnnexureIII_Sheet1.Columns.Get(0).CellType = MaskCellType3
        Me.sprAnnexureIII_Sheet1.Columns.Get(0).Label = " "
        Me.sprAnnexureIII_Sheet1.Columns.Get(0).Width = 108.0!
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.FixedPoint = False
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -99999999999999.0R
        NumberCellType14.ShowSeparator = True
        Me.sprAnnexureIII_Sheet1.Columns.Get(1).CellType = NumberCellType14
        Me.sprAnnexureIII_Sheet1.Columns.Get(1).Label = "6"
        Me.sprAnnexureIII_Sheet1.Columns.Get(1).Width = 150.0!
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.FixedPoint = False
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -99999999999999.0R
        NumberCellType15.ShowSeparator = True
        Me.sprAnnexureIII_Sheet1.Columns.Get(2).CellType = NumberCellType15
        Me.sprAnnexureIII_Sheet1.Columns.Get(2).Label = "7"
        Me.sprAnnexureIII_Sheet1.Columns.Get(2).Width = 162.0!
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.FixedPoint = False
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = -99999999999999.0R
        NumberCellType16.ShowSeparator = True
        Me.sprAnnexureIII_Sheet1.Columns.Get(3).CellType = NumberCellType16
        Me.sprAnnexureIII_Sheet1.Columns.Get(3).Label = "8"
        Me.sprAnnexureIII_Sheet1.Columns.Get(3).Width = 148.0!
        NumberCellType17.DecimalPlaces = 2
        NumberCellType17.FixedPoint = False
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = -99999999999999.0R
        NumberCellType17.ShowSeparator = True
        Me.sprAnnexureIII_Sheet1.Columns.Get(4).CellType = NumberCellType17
        Me.sprAnnexureIII_Sheet1.Columns.Get(4).Label = "9"
        Me.sprAnnexureIII_Sheet1.Columns.Get(4).Width = 294.0!
        Me.sprAnnexureIII_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureIII_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprAnnexureIII_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureIII_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAnnexureIII_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureIII_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAnnexureIII_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtTaxPayableAnxIII
        '
        Me.txtTaxPayableAnxIII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPayableAnxIII.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxPayableAnxIII.Location = New System.Drawing.Point(1060, 223)
        Me.txtTaxPayableAnxIII.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxPayableAnxIII.Name = "txtTaxPayableAnxIII"
        Me.txtTaxPayableAnxIII.Size = New System.Drawing.Size(202, 24)
        Me.txtTaxPayableAnxIII.TabIndex = 62
        Me.txtTaxPayableAnxIII.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAvgRateAnxIII
        '
        Me.txtAvgRateAnxIII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAvgRateAnxIII.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAvgRateAnxIII.Location = New System.Drawing.Point(1060, 193)
        Me.txtAvgRateAnxIII.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAvgRateAnxIII.Name = "txtAvgRateAnxIII"
        Me.txtAvgRateAnxIII.Size = New System.Drawing.Size(202, 24)
        Me.txtAvgRateAnxIII.TabIndex = 61
        Me.txtAvgRateAnxIII.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxAnxIII
        '
        Me.txtTaxAnxIII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxAnxIII.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxAnxIII.Location = New System.Drawing.Point(1060, 164)
        Me.txtTaxAnxIII.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxAnxIII.Name = "txtTaxAnxIII"
        Me.txtTaxAnxIII.Size = New System.Drawing.Size(202, 24)
        Me.txtTaxAnxIII.TabIndex = 60
        Me.txtTaxAnxIII.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalIncAnxIII
        '
        Me.txtTotalIncAnxIII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalIncAnxIII.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalIncAnxIII.Location = New System.Drawing.Point(1060, 134)
        Me.txtTotalIncAnxIII.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalIncAnxIII.Name = "txtTotalIncAnxIII"
        Me.txtTotalIncAnxIII.Size = New System.Drawing.Size(202, 24)
        Me.txtTotalIncAnxIII.TabIndex = 59
        Me.txtTotalIncAnxIII.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCompensationAnxIII
        '
        Me.txtCompensationAnxIII.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompensationAnxIII.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompensationAnxIII.Location = New System.Drawing.Point(1060, 105)
        Me.txtCompensationAnxIII.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompensationAnxIII.Name = "txtCompensationAnxIII"
        Me.txtCompensationAnxIII.Size = New System.Drawing.Size(202, 24)
        Me.txtCompensationAnxIII.TabIndex = 58
        Me.txtCompensationAnxIII.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(19, 718)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(829, 20)
        Me.Label54.TabIndex = 57
        Me.Label54.Text = "12. Relief under section 89(1) [Indicate the difference between the amounts menti" &
    "oned against items 11 and 5]"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(19, 658)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(719, 40)
        Me.Label55.TabIndex = 56
        Me.Label55.Text = "11. Tax payable on gratuity by applying the average of average rates of tax [Multi" &
    "ply the average" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "       against item 10 by the amount of gratuity mentioned against item 1]"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(19, 607)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(869, 40)
        Me.Label56.TabIndex = 55
        Me.Label56.Text = "10. Average of average rates of tax mentioned against item 9 [Add the averages of " &
    "tax mentioned against items 9(i) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      to (iii) and divide it by 3]"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(19, 135)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(315, 20)
        Me.Label57.TabIndex = 54
        Me.Label57.Text = "2. Total income (including compensation)"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(19, 164)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(365, 20)
        Me.Label58.TabIndex = 53
        Me.Label58.Text = "3. Tax on total income mentioned against item 2"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(19, 192)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(955, 20)
        Me.Label59.TabIndex = 52
        Me.Label59.Text = "4. Average rate of tax applicable on total income [Divide amount mentioned agains" &
    "t item 3 by amount mentioned against item 2]"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(19, 220)
        Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(801, 40)
        Me.Label61.TabIndex = 51
        Me.Label61.Text = "5. Tax payable on compensation by applying the average rate of tax [Multiply aver" &
    "age rate of tax mentioned" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     against item 4 with amount of gratuity mentioned against item 1]"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(19, 107)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(202, 20)
        Me.Label62.TabIndex = 50
        Me.Label62.Text = "1. Compensation received"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(4, 59)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(1014, 20)
        Me.Label35.TabIndex = 3
        Me.Label35.Text = "Condition : After continuous service of three years and where unexpired portion o" &
    "f term of employment is also not less than three years"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(367, 33)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(405, 17)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = "COMPENSATION ON TERMINATION OF EMPLOYMENT"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(548, 12)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(130, 20)
        Me.Label33.TabIndex = 1
        Me.Label33.Text = "ANNEXURE III"
        '
        'grpAnnexureIIA
        '
        Me.grpAnnexureIIA.BackColor = System.Drawing.Color.Transparent
        Me.grpAnnexureIIA.Controls.Add(Me.txtReliefAnxIIA)
        Me.grpAnnexureIIA.Controls.Add(Me.txtItem11AnxIIA)
        Me.grpAnnexureIIA.Controls.Add(Me.txtItem10AnxIIA)
        Me.grpAnnexureIIA.Controls.Add(Me.sprAnnexureIIA)
        Me.grpAnnexureIIA.Controls.Add(Me.txtTaxPayableAnxIIA)
        Me.grpAnnexureIIA.Controls.Add(Me.txtAvgRateAnxIIA)
        Me.grpAnnexureIIA.Controls.Add(Me.txtTaxAnxIIA)
        Me.grpAnnexureIIA.Controls.Add(Me.txtTotalIncAnxIIA)
        Me.grpAnnexureIIA.Controls.Add(Me.txtGratuityAnxIIA)
        Me.grpAnnexureIIA.Controls.Add(Me.Label38)
        Me.grpAnnexureIIA.Controls.Add(Me.Label41)
        Me.grpAnnexureIIA.Controls.Add(Me.Label45)
        Me.grpAnnexureIIA.Controls.Add(Me.Label48)
        Me.grpAnnexureIIA.Controls.Add(Me.Label49)
        Me.grpAnnexureIIA.Controls.Add(Me.Label51)
        Me.grpAnnexureIIA.Controls.Add(Me.Label52)
        Me.grpAnnexureIIA.Controls.Add(Me.Label53)
        Me.grpAnnexureIIA.Controls.Add(Me.Label28)
        Me.grpAnnexureIIA.Controls.Add(Me.Label27)
        Me.grpAnnexureIIA.Controls.Add(Me.Label26)
        Me.grpAnnexureIIA.Controls.Add(Me.Label25)
        Me.grpAnnexureIIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAnnexureIIA.Location = New System.Drawing.Point(847, 105)
        Me.grpAnnexureIIA.Margin = New System.Windows.Forms.Padding(4)
        Me.grpAnnexureIIA.Name = "grpAnnexureIIA"
        Me.grpAnnexureIIA.Padding = New System.Windows.Forms.Padding(4)
        Me.grpAnnexureIIA.Size = New System.Drawing.Size(256, 316)
        Me.grpAnnexureIIA.TabIndex = 2
        Me.grpAnnexureIIA.TabStop = False
        Me.grpAnnexureIIA.Visible = False
        '
        'txtReliefAnxIIA
        '
        Me.txtReliefAnxIIA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReliefAnxIIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReliefAnxIIA.Location = New System.Drawing.Point(1060, 709)
        Me.txtReliefAnxIIA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtReliefAnxIIA.Name = "txtReliefAnxIIA"
        Me.txtReliefAnxIIA.Size = New System.Drawing.Size(202, 24)
        Me.txtReliefAnxIIA.TabIndex = 49
        Me.txtReliefAnxIIA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtItem11AnxIIA
        '
        Me.txtItem11AnxIIA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItem11AnxIIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItem11AnxIIA.Location = New System.Drawing.Point(1060, 662)
        Me.txtItem11AnxIIA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtItem11AnxIIA.Name = "txtItem11AnxIIA"
        Me.txtItem11AnxIIA.Size = New System.Drawing.Size(202, 24)
        Me.txtItem11AnxIIA.TabIndex = 48
        Me.txtItem11AnxIIA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtItem10AnxIIA
        '
        Me.txtItem10AnxIIA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItem10AnxIIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItem10AnxIIA.Location = New System.Drawing.Point(1060, 608)
        Me.txtItem10AnxIIA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtItem10AnxIIA.Name = "txtItem10AnxIIA"
        Me.txtItem10AnxIIA.Size = New System.Drawing.Size(202, 24)
        Me.txtItem10AnxIIA.TabIndex = 47
        Me.txtItem10AnxIIA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprAnnexureIIA
        '
        Me.sprAnnexureIIA.About = "3.0.2004.2005"
        Me.sprAnnexureIIA.AccessibleDescription = "sprAnnexureIIA, Sheet1, Row 0, Column 0, "
        Me.sprAnnexureIIA.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureIIA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAnnexureIIA.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAnnexureIIA.EditModeReplace = True
        Me.sprAnnexureIIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAnnexureIIA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAnnexureIIA.Location = New System.Drawing.Point(43, 258)
        Me.sprAnnexureIIA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAnnexureIIA.Name = "sprAnnexureIIA"
        Me.sprAnnexureIIA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAnnexureIIA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAnnexureIIA_Sheet1})
        Me.sprAnnexureIIA.Size = New System.Drawing.Size(1005, 323)
        Me.sprAnnexureIIA.TabIndex = 46
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAnnexureIIA.TextTipAppearance = TipAppearance5
        Me.sprAnnexureIIA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAnnexureIIA.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprAnnexureIIA_Sheet1
        '
        Me.sprAnnexureIIA_Sheet1.Reset()
        Me.sprAnnexureIIA_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAnnexureIIA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAnnexureIIA_Sheet1.ColumnCount = 5
        Me.sprAnnexureIIA_Sheet1.ColumnHeader.RowCount = 2
        Me.sprAnnexureIIA_Sheet1.RowCount = 3
        Me.sprAnnexureIIA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Year (A.Y. in YYYY-YY format)"
        Me.sprAnnexureIIA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Total income of three previous years immediately preceding the previous year in w" &
    "hich gratuity is received"
        Me.sprAnnexureIIA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Add one-three of the gratuity mentioned against item 1 in the total income of ea" &
    "ch of the two preceding previous years mentioned against item 6"
        Me.sprAnnexureIIA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Tax on total income of each of the preceding previous years mentioned against it" &
    "em 7"
        Me.sprAnnexureIIA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = resources.GetString("resource.Value2")
        Me.sprAnnexureIIA_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = " "
        Me.sprAnnexureIIA_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "6"
        Me.sprAnnexureIIA_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "7"
        Me.sprAnnexureIIA_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "8"
        Me.sprAnnexureIIA_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "9"
        Me.sprAnnexureIIA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureIIA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAnnexureIIA_Sheet1.ColumnHeader.Rows.Get(0).Height = 179.0!
        MaskCellType5.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType5.Mask = "####-##"
        Me.sprAnnexureIIA_Sheet1.Columns.Get(0).CellType = MaskCellType5
        Me.sprAnnexureIIA_Sheet1.Columns.Get(0).Label = " "
        Me.sprAnnexureIIA_Sheet1.Columns.Get(0).Width = 73.0!
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.FixedPoint = False
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = -99999999999999.0R
        NumberCellType19.ShowSeparator = True
        Me.sprAnnexureIIA_Sheet1.Columns.Get(1).CellType = NumberCellType19
        Me.sprAnnexureIIA_Sheet1.Columns.Get(1).Label = "6"
        Me.sprAnnexureIIA_Sheet1.Columns.Get(1).Width = 144.0!
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.FixedPoint = False
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = -99999999999999.0R
        NumberCellType20.ShowSeparator = True
        Me.sprAnnexureIIA_Sheet1.Columns.Get(2).CellType = NumberCellType20
        Me.sprAnnexureIIA_Sheet1.Columns.Get(2).Label = "7"
        Me.sprAnnexureIIA_Sheet1.Columns.Get(2).Width = 171.0!
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.FixedPoint = False
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = -99999999999999.0R
        NumberCellType21.ShowSeparator = True
        Me.sprAnnexureIIA_Sheet1.Columns.Get(3).CellType = NumberCellType21
        Me.sprAnnexureIIA_Sheet1.Columns.Get(3).Label = "8"
        Me.sprAnnexureIIA_Sheet1.Columns.Get(3).Width = 90.0!
        NumberCellType22.DecimalPlaces = 6
        NumberCellType22.FixedPoint = False
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = -99999999999999.0R
        NumberCellType22.ShowSeparator = True
        Me.sprAnnexureIIA_Sheet1.Columns.Get(4).CellType = NumberCellType22
        Me.sprAnnexureIIA_Sheet1.Columns.Get(4).Label = "9"
        Me.sprAnnexureIIA_Sheet1.Columns.Get(4).Width = 233.0!
        Me.sprAnnexureIIA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureIIA_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprAnnexureIIA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureIIA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAnnexureIIA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureIIA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAnnexureIIA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtTaxPayableAnxIIA
        '
        Me.txtTaxPayableAnxIIA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPayableAnxIIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxPayableAnxIIA.Location = New System.Drawing.Point(1060, 217)
        Me.txtTaxPayableAnxIIA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxPayableAnxIIA.Name = "txtTaxPayableAnxIIA"
        Me.txtTaxPayableAnxIIA.Size = New System.Drawing.Size(202, 24)
        Me.txtTaxPayableAnxIIA.TabIndex = 45
        Me.txtTaxPayableAnxIIA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAvgRateAnxIIA
        '
        Me.txtAvgRateAnxIIA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAvgRateAnxIIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAvgRateAnxIIA.Location = New System.Drawing.Point(1060, 187)
        Me.txtAvgRateAnxIIA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAvgRateAnxIIA.Name = "txtAvgRateAnxIIA"
        Me.txtAvgRateAnxIIA.Size = New System.Drawing.Size(202, 24)
        Me.txtAvgRateAnxIIA.TabIndex = 44
        Me.txtAvgRateAnxIIA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxAnxIIA
        '
        Me.txtTaxAnxIIA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxAnxIIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxAnxIIA.Location = New System.Drawing.Point(1060, 158)
        Me.txtTaxAnxIIA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxAnxIIA.Name = "txtTaxAnxIIA"
        Me.txtTaxAnxIIA.Size = New System.Drawing.Size(202, 24)
        Me.txtTaxAnxIIA.TabIndex = 43
        Me.txtTaxAnxIIA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalIncAnxIIA
        '
        Me.txtTotalIncAnxIIA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalIncAnxIIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalIncAnxIIA.Location = New System.Drawing.Point(1060, 128)
        Me.txtTotalIncAnxIIA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalIncAnxIIA.Name = "txtTotalIncAnxIIA"
        Me.txtTotalIncAnxIIA.Size = New System.Drawing.Size(202, 24)
        Me.txtTotalIncAnxIIA.TabIndex = 42
        Me.txtTotalIncAnxIIA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGratuityAnxIIA
        '
        Me.txtGratuityAnxIIA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGratuityAnxIIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGratuityAnxIIA.Location = New System.Drawing.Point(1060, 98)
        Me.txtGratuityAnxIIA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGratuityAnxIIA.Name = "txtGratuityAnxIIA"
        Me.txtGratuityAnxIIA.Size = New System.Drawing.Size(202, 24)
        Me.txtGratuityAnxIIA.TabIndex = 41
        Me.txtGratuityAnxIIA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(19, 711)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(829, 20)
        Me.Label38.TabIndex = 40
        Me.Label38.Text = "12. Relief under section 89(1) [Indicate the difference between the amounts menti" &
    "oned against items 11 and 5]"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(19, 652)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(719, 40)
        Me.Label41.TabIndex = 39
        Me.Label41.Text = "11. Tax payable on gratuity by applying the average of average rates of tax [Multi" &
    "ply the average" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "       against item 10 by the amount of gratuity mentioned against item 1]"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(19, 601)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(869, 40)
        Me.Label45.TabIndex = 38
        Me.Label45.Text = "10. Average of average rates of tax mentioned against item 9 [Add the averages of " &
    "tax mentioned against items 9(i) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      to (iii) and divide it by 3]"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(19, 129)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(266, 20)
        Me.Label48.TabIndex = 37
        Me.Label48.Text = "2. Total income (including gratuity)"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(19, 158)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(365, 20)
        Me.Label49.TabIndex = 36
        Me.Label49.Text = "3. Tax on total income mentioned against item 2"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(19, 186)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(955, 20)
        Me.Label51.TabIndex = 35
        Me.Label51.Text = "4. Average rate of tax applicable on total income [Divide amount mentioned agains" &
    "t item 3 by amount mentioned against item 2]"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(19, 214)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(752, 40)
        Me.Label52.TabIndex = 34
        Me.Label52.Text = "5. Tax payable on gratuity by applying the average rate of tax [Multiply average r" &
    "ate of tax mentioned" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     against item 4 with amount of gratuity mentioned against item 1]"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(19, 101)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(154, 20)
        Me.Label53.TabIndex = 33
        Me.Label53.Text = "1. Gratuity received"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(364, 71)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(452, 20)
        Me.Label28.TabIndex = 3
        Me.Label28.Text = "Past services extending over a period of 15 years and more"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(548, 53)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(86, 17)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "GRATUITY"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(495, 32)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(226, 20)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "[See item 2 of Form No. 10E]"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(548, 14)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(115, 17)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "ANNEXURE IIA"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(261, 985)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(20, 10)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(548, 12)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(110, 20)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Annexure IV"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(453, 37)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(241, 20)
        Me.Label37.TabIndex = 1
        Me.Label37.Text = "COMMUTATION OF PENSION"
        '
        'grpAnnexureIV
        '
        Me.grpAnnexureIV.BackColor = System.Drawing.Color.Transparent
        Me.grpAnnexureIV.Controls.Add(Me.txtReliefAnxIV)
        Me.grpAnnexureIV.Controls.Add(Me.txtItem11AnxIV)
        Me.grpAnnexureIV.Controls.Add(Me.txtItem10AnxIV)
        Me.grpAnnexureIV.Controls.Add(Me.sprAnnexureIV)
        Me.grpAnnexureIV.Controls.Add(Me.txtTaxPayableAnxIV)
        Me.grpAnnexureIV.Controls.Add(Me.txtAvgRateAnxIV)
        Me.grpAnnexureIV.Controls.Add(Me.txtTaxAnxIV)
        Me.grpAnnexureIV.Controls.Add(Me.txtTotalIncAnxIV)
        Me.grpAnnexureIV.Controls.Add(Me.txtPensionAnxIV)
        Me.grpAnnexureIV.Controls.Add(Me.Label63)
        Me.grpAnnexureIV.Controls.Add(Me.Label64)
        Me.grpAnnexureIV.Controls.Add(Me.Label65)
        Me.grpAnnexureIV.Controls.Add(Me.Label66)
        Me.grpAnnexureIV.Controls.Add(Me.Label67)
        Me.grpAnnexureIV.Controls.Add(Me.Label68)
        Me.grpAnnexureIV.Controls.Add(Me.Label69)
        Me.grpAnnexureIV.Controls.Add(Me.Label70)
        Me.grpAnnexureIV.Controls.Add(Me.Label37)
        Me.grpAnnexureIV.Controls.Add(Me.Label36)
        Me.grpAnnexureIV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAnnexureIV.Location = New System.Drawing.Point(596, 102)
        Me.grpAnnexureIV.Margin = New System.Windows.Forms.Padding(4)
        Me.grpAnnexureIV.Name = "grpAnnexureIV"
        Me.grpAnnexureIV.Padding = New System.Windows.Forms.Padding(4)
        Me.grpAnnexureIV.Size = New System.Drawing.Size(136, 244)
        Me.grpAnnexureIV.TabIndex = 2
        Me.grpAnnexureIV.TabStop = False
        Me.grpAnnexureIV.Visible = False
        '
        'txtReliefAnxIV
        '
        Me.txtReliefAnxIV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReliefAnxIV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReliefAnxIV.Location = New System.Drawing.Point(1060, 708)
        Me.txtReliefAnxIV.Margin = New System.Windows.Forms.Padding(4)
        Me.txtReliefAnxIV.Name = "txtReliefAnxIV"
        Me.txtReliefAnxIV.Size = New System.Drawing.Size(202, 24)
        Me.txtReliefAnxIV.TabIndex = 83
        Me.txtReliefAnxIV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtItem11AnxIV
        '
        Me.txtItem11AnxIV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItem11AnxIV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItem11AnxIV.Location = New System.Drawing.Point(1060, 661)
        Me.txtItem11AnxIV.Margin = New System.Windows.Forms.Padding(4)
        Me.txtItem11AnxIV.Name = "txtItem11AnxIV"
        Me.txtItem11AnxIV.Size = New System.Drawing.Size(202, 24)
        Me.txtItem11AnxIV.TabIndex = 82
        Me.txtItem11AnxIV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtItem10AnxIV
        '
        Me.txtItem10AnxIV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItem10AnxIV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItem10AnxIV.Location = New System.Drawing.Point(1060, 607)
        Me.txtItem10AnxIV.Margin = New System.Windows.Forms.Padding(4)
        Me.txtItem10AnxIV.Name = "txtItem10AnxIV"
        Me.txtItem10AnxIV.Size = New System.Drawing.Size(202, 24)
        Me.txtItem10AnxIV.TabIndex = 81
        Me.txtItem10AnxIV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprAnnexureIV
        '
        Me.sprAnnexureIV.About = "3.0.2004.2005"
        Me.sprAnnexureIV.AccessibleDescription = "sprAnnexureIII, Sheet1, Row 0, Column 0, "
        Me.sprAnnexureIV.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureIV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAnnexureIV.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAnnexureIV.EditModeReplace = True
        Me.sprAnnexureIV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAnnexureIV.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAnnexureIV.Location = New System.Drawing.Point(19, 277)
        Me.sprAnnexureIV.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAnnexureIV.Name = "sprAnnexureIV"
        Me.sprAnnexureIV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAnnexureIV.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAnnexureIV_Sheet1})
        Me.sprAnnexureIV.Size = New System.Drawing.Size(1027, 305)
        Me.sprAnnexureIV.TabIndex = 80
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAnnexureIV.TextTipAppearance = TipAppearance6
        Me.sprAnnexureIV.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAnnexureIV.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprAnnexureIV_Sheet1
        '
        Me.sprAnnexureIV_Sheet1.Reset()
        Me.sprAnnexureIV_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAnnexureIV_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAnnexureIV_Sheet1.ColumnCount = 5
        Me.sprAnnexureIV_Sheet1.ColumnHeader.RowCount = 2
        Me.sprAnnexureIV_Sheet1.RowCount = 2
        Me.sprAnnexureIV_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Year (A.Y. in YYYY-YY format)"
        Me.sprAnnexureIV_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Total income of third previous years immediately preceding the previous year in w" &
    "hich gratuity is received"
        Me.sprAnnexureIV_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Add one-third of the gratuity mentioned against item 1 in the total income of ea" &
    "ch of the two preceding previous years mentioned against item 6"
        Me.sprAnnexureIV_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Tax on total income of each of the preceding previous years mentioned against it" &
    "em 7"
        Me.sprAnnexureIV_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = resources.GetString("resource.Value3")
        Me.sprAnnexureIV_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = " "
        Me.sprAnnexureIV_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "6"
        Me.sprAnnexureIV_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "7"
        Me.sprAnnexureIV_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "8"
        Me.sprAnnexureIV_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "9"
        Me.sprAnnexureIV_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureIV_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAnnexureIV_Sheet1.ColumnHeader.Rows.Get(0).Height = 179.0!
        MaskCellType4.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType4.Mask = "####-##"
        Me.sprAnnexureIV_Sheet1.Columns.Get(0).CellType = MaskCellType4
        Me.sprAnnexureIV_Sheet1.Columns.Get(0).Label = " "
        Me.sprAnnexureIV_Sheet1.Columns.Get(0).Width = 73.0!
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.FixedPoint = False
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = -99999999999999.0R
        NumberCellType23.ShowSeparator = True
        Me.sprAnnexureIV_Sheet1.Columns.Get(1).CellType = NumberCellType23
        Me.sprAnnexureIV_Sheet1.Columns.Get(1).Label = "6"
        Me.sprAnnexureIV_Sheet1.Columns.Get(1).Width = 144.0!
        NumberCellType24.DecimalPlaces = 0
        NumberCellType24.FixedPoint = False
        NumberCellType24.MaximumValue = 99999999999999.0R
        NumberCellType24.MinimumValue = -99999999999999.0R
        NumberCellType24.ShowSeparator = True
        Me.sprAnnexureIV_Sheet1.Columns.Get(2).CellType = NumberCellType24
        Me.sprAnnexureIV_Sheet1.Columns.Get(2).Label = "7"
        Me.sprAnnexureIV_Sheet1.Columns.Get(2).Width = 171.0!
        NumberCellType25.DecimalPlaces = 0
        NumberCellType25.FixedPoint = False
        NumberCellType25.MaximumValue = 99999999999999.0R
        NumberCellType25.MinimumValue = -99999999999999.0R
        NumberCellType25.ShowSeparator = True
        Me.sprAnnexureIV_Sheet1.Columns.Get(3).CellType = NumberCellType25
        Me.sprAnnexureIV_Sheet1.Columns.Get(3).Label = "8"
        Me.sprAnnexureIV_Sheet1.Columns.Get(3).Width = 90.0!
        NumberCellType26.DecimalPlaces = 0
        NumberCellType26.FixedPoint = False
        NumberCellType26.MaximumValue = 99999999999999.0R
        NumberCellType26.MinimumValue = -99999999999999.0R
        NumberCellType26.ShowSeparator = True
        Me.sprAnnexureIV_Sheet1.Columns.Get(4).CellType = NumberCellType26
        Me.sprAnnexureIV_Sheet1.Columns.Get(4).Label = "9"
        Me.sprAnnexureIV_Sheet1.Columns.Get(4).Width = 233.0!
        Me.sprAnnexureIV_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureIV_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprAnnexureIV_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureIV_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAnnexureIV_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAnnexureIV_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAnnexureIV_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtTaxPayableAnxIV
        '
        Me.txtTaxPayableAnxIV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPayableAnxIV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxPayableAnxIV.Location = New System.Drawing.Point(1060, 215)
        Me.txtTaxPayableAnxIV.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxPayableAnxIV.Name = "txtTaxPayableAnxIV"
        Me.txtTaxPayableAnxIV.Size = New System.Drawing.Size(202, 24)
        Me.txtTaxPayableAnxIV.TabIndex = 79
        Me.txtTaxPayableAnxIV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAvgRateAnxIV
        '
        Me.txtAvgRateAnxIV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAvgRateAnxIV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAvgRateAnxIV.Location = New System.Drawing.Point(1060, 186)
        Me.txtAvgRateAnxIV.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAvgRateAnxIV.Name = "txtAvgRateAnxIV"
        Me.txtAvgRateAnxIV.Size = New System.Drawing.Size(202, 24)
        Me.txtAvgRateAnxIV.TabIndex = 78
        Me.txtAvgRateAnxIV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxAnxIV
        '
        Me.txtTaxAnxIV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxAnxIV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxAnxIV.Location = New System.Drawing.Point(1060, 156)
        Me.txtTaxAnxIV.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxAnxIV.Name = "txtTaxAnxIV"
        Me.txtTaxAnxIV.Size = New System.Drawing.Size(202, 24)
        Me.txtTaxAnxIV.TabIndex = 77
        Me.txtTaxAnxIV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalIncAnxIV
        '
        Me.txtTotalIncAnxIV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalIncAnxIV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalIncAnxIV.Location = New System.Drawing.Point(1060, 127)
        Me.txtTotalIncAnxIV.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalIncAnxIV.Name = "txtTotalIncAnxIV"
        Me.txtTotalIncAnxIV.Size = New System.Drawing.Size(202, 24)
        Me.txtTotalIncAnxIV.TabIndex = 76
        Me.txtTotalIncAnxIV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPensionAnxIV
        '
        Me.txtPensionAnxIV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPensionAnxIV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPensionAnxIV.Location = New System.Drawing.Point(1060, 97)
        Me.txtPensionAnxIV.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPensionAnxIV.Name = "txtPensionAnxIV"
        Me.txtPensionAnxIV.Size = New System.Drawing.Size(202, 24)
        Me.txtPensionAnxIV.TabIndex = 75
        Me.txtPensionAnxIV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(19, 710)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(829, 20)
        Me.Label63.TabIndex = 74
        Me.Label63.Text = "12. Relief under section 89(1) [Indicate the difference between the amounts menti" &
    "oned against items 11 and 5]"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(19, 651)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(719, 40)
        Me.Label64.TabIndex = 73
        Me.Label64.Text = "11. Tax payable on gratuity by applying the average of average rates of tax [Multi" &
    "ply the average" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "       against item 10 by the amount of gratuity mentioned against item 1]"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(19, 599)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(869, 40)
        Me.Label65.TabIndex = 72
        Me.Label65.Text = "10. Average of average rates of tax mentioned against item 9 [Add the averages of " &
    "tax mentioned against items 9(i) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      to (iii) and divide it by 3]"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(19, 128)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(476, 20)
        Me.Label66.TabIndex = 71
        Me.Label66.Text = "2. Total income (including Amount in commutation of Pension )"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(19, 156)
        Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(365, 20)
        Me.Label67.TabIndex = 70
        Me.Label67.Text = "3. Tax on total income mentioned against item 2"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(19, 185)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(955, 20)
        Me.Label68.TabIndex = 69
        Me.Label68.Text = "4. Average rate of tax applicable on total income [Divide amount mentioned agains" &
    "t item 3 by amount mentioned against item 2]"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(19, 213)
        Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(950, 40)
        Me.Label69.TabIndex = 68
        Me.Label69.Text = "5. Tax payable on amount in computation of Pension by applying the average rate of" &
    " tax [Multiply average rate of tax mentioned" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     against item 4 with amount of gratuity mentioned against item 1]"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(19, 100)
        Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(355, 20)
        Me.Label70.TabIndex = 67
        Me.Label70.Text = "1. Amount in commutation of Pension received"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'frmForm10E
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1437, 965)
        Me.Controls.Add(Me.grpAnnexureIII)
        Me.Controls.Add(Me.grpMain)
        Me.Controls.Add(Me.grpAnnexure1)
        Me.Controls.Add(Me.grpAnnexureIIA)
        Me.Controls.Add(Me.grpAnnexureII)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.grpAnnexureIV)
        Me.Controls.Add(Me.Panel1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmForm10E"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpMain.ResumeLayout(False)
        Me.grpMain.PerformLayout()
        Me.grpAnnexureII.ResumeLayout(False)
        Me.grpAnnexureII.PerformLayout()
        CType(Me.sprAnnexureII, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprAnnexureII_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAnnexure1.ResumeLayout(False)
        Me.grpAnnexure1.PerformLayout()
        CType(Me.sprTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTable_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAnnexureI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAnnexureI_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAnnexureIII.ResumeLayout(False)
        Me.grpAnnexureIII.PerformLayout()
        CType(Me.sprAnnexureIII, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAnnexureIII_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAnnexureIIA.ResumeLayout(False)
        Me.grpAnnexureIIA.PerformLayout()
        CType(Me.sprAnnexureIIA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAnnexureIIA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAnnexureIV.ResumeLayout(False)
        Me.grpAnnexureIV.PerformLayout()
        CType(Me.sprAnnexureIV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAnnexureIV_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
