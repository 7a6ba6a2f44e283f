Partial Class frmFinStateLPP
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFinStateLPP))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PicPDF = New System.Windows.Forms.PictureBox()
        Me.PicWord = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.lblFY = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDeletePL = New System.Windows.Forms.Button()
        Me.btnDeleteBS = New System.Windows.Forms.Button()
        Me.PnlBSPL = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnCopyBS = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtbscol1 = New System.Windows.Forms.TextBox()
        Me.txtbscol2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.sprBalanceSheet = New FarPoint.Win.Spread.FpSpread()
        Me.sprBalanceSheet_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnCopyPL = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPL1Total = New System.Windows.Forms.TextBox()
        Me.txtPL2Total = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.sprPL = New FarPoint.Win.Spread.FpSpread()
        Me.sprPL_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeletePLDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PicPDF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicWord, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlBSPL.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.sprBalanceSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBalanceSheet_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.sprPL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPL_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PicPDF)
        Me.Panel1.Controls.Add(Me.PicWord)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnPreview)
        Me.Panel1.Controls.Add(Me.lblFY)
        Me.Panel1.Controls.Add(Me.lblName)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1389, 168)
        Me.Panel1.TabIndex = 0
        '
        'PicPDF
        '
        Me.PicPDF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPDF.Image = Global.DorraRex.My.Resources.Resources.pdf1
        Me.PicPDF.Location = New System.Drawing.Point(832, 114)
        Me.PicPDF.Name = "PicPDF"
        Me.PicPDF.Size = New System.Drawing.Size(37, 30)
        Me.PicPDF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPDF.TabIndex = 293
        Me.PicPDF.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicPDF, "Preview in PDF")
        '
        'PicWord
        '
        Me.PicWord.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicWord.Image = Global.DorraRex.My.Resources.Resources.WORD
        Me.PicWord.Location = New System.Drawing.Point(786, 114)
        Me.PicWord.Name = "PicWord"
        Me.PicWord.Size = New System.Drawing.Size(37, 30)
        Me.PicWord.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicWord.TabIndex = 292
        Me.PicWord.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicWord, "Preview in Word")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(59, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1296, 48)
        Me.Label3.TabIndex = 290
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'btnClose
        '
        Me.btnClose.AutoSize = True
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(882, 114)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 30)
        Me.btnClose.TabIndex = 288
        Me.btnClose.Text = "&Close"
        Me.ToolTip1.SetToolTip(Me.btnClose, "Close Financial Statement")
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnPreview
        '
        Me.btnPreview.AutoSize = True
        Me.btnPreview.BackColor = System.Drawing.Color.Transparent
        Me.btnPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreview.Location = New System.Drawing.Point(1213, 114)
        Me.btnPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(93, 30)
        Me.btnPreview.TabIndex = 287
        Me.btnPreview.Text = "&Preview"
        Me.ToolTip1.SetToolTip(Me.btnPreview, "Preview")
        Me.btnPreview.UseVisualStyleBackColor = False
        Me.btnPreview.Visible = False
        '
        'lblFY
        '
        Me.lblFY.AutoSize = True
        Me.lblFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFY.Location = New System.Drawing.Point(11, 110)
        Me.lblFY.Name = "lblFY"
        Me.lblFY.Size = New System.Drawing.Size(136, 20)
        Me.lblFY.TabIndex = 286
        Me.lblFY.Text = "Financial Year-"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(11, 70)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(361, 20)
        Me.lblName.TabIndex = 285
        Me.lblName.Text = "Name of the Limited Liability Partnership-"
        '
        'btnSave
        '
        Me.btnSave.AutoSize = True
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(683, 114)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 30)
        Me.btnSave.TabIndex = 282
        Me.btnSave.Text = "&Save"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save Data")
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnDeletePL
        '
        Me.btnDeletePL.AutoSize = True
        Me.btnDeletePL.BackColor = System.Drawing.Color.Transparent
        Me.btnDeletePL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDeletePL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeletePL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeletePL.Location = New System.Drawing.Point(834, 10)
        Me.btnDeletePL.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDeletePL.Name = "btnDeletePL"
        Me.btnDeletePL.Size = New System.Drawing.Size(105, 30)
        Me.btnDeletePL.TabIndex = 289
        Me.btnDeletePL.Text = "&Delete P/L"
        Me.ToolTip1.SetToolTip(Me.btnDeletePL, "Delete P/L account")
        Me.btnDeletePL.UseVisualStyleBackColor = False
        '
        'btnDeleteBS
        '
        Me.btnDeleteBS.AutoSize = True
        Me.btnDeleteBS.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteBS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDeleteBS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteBS.Location = New System.Drawing.Point(807, 16)
        Me.btnDeleteBS.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDeleteBS.Name = "btnDeleteBS"
        Me.btnDeleteBS.Size = New System.Drawing.Size(105, 30)
        Me.btnDeleteBS.TabIndex = 283
        Me.btnDeleteBS.Text = "&Delete BS"
        Me.ToolTip1.SetToolTip(Me.btnDeleteBS, "Delete Balanace Sheet")
        Me.btnDeleteBS.UseVisualStyleBackColor = False
        '
        'PnlBSPL
        '
        Me.PnlBSPL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBSPL.Controls.Add(Me.TabControl1)
        Me.PnlBSPL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBSPL.Location = New System.Drawing.Point(0, 168)
        Me.PnlBSPL.Name = "PnlBSPL"
        Me.PnlBSPL.Size = New System.Drawing.Size(1389, 887)
        Me.PnlBSPL.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1387, 885)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnCopyBS)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtbscol1)
        Me.TabPage1.Controls.Add(Me.txtbscol2)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.sprBalanceSheet)
        Me.TabPage1.Controls.Add(Me.btnDeleteBS)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1379, 856)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Balance Sheet"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnCopyBS
        '
        Me.btnCopyBS.AutoSize = True
        Me.btnCopyBS.BackColor = System.Drawing.Color.Transparent
        Me.btnCopyBS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyBS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyBS.Location = New System.Drawing.Point(920, 16)
        Me.btnCopyBS.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopyBS.Name = "btnCopyBS"
        Me.btnCopyBS.Size = New System.Drawing.Size(125, 30)
        Me.btnCopyBS.TabIndex = 285
        Me.btnCopyBS.Text = "&Copy P.Y Data"
        Me.ToolTip1.SetToolTip(Me.btnCopyBS, "Copy Previous year Data")
        Me.btnCopyBS.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(1150, 1142)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(121, 20)
        Me.Label4.TabIndex = 284
        Me.Label4.Text = "----------------"
        '
        'txtbscol1
        '
        Me.txtbscol1.Location = New System.Drawing.Point(461, 18)
        Me.txtbscol1.Name = "txtbscol1"
        Me.txtbscol1.Size = New System.Drawing.Size(170, 22)
        Me.txtbscol1.TabIndex = 282
        '
        'txtbscol2
        '
        Me.txtbscol2.Location = New System.Drawing.Point(637, 18)
        Me.txtbscol2.Name = "txtbscol2"
        Me.txtbscol2.Size = New System.Drawing.Size(163, 22)
        Me.txtbscol2.TabIndex = 283
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(324, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 20)
        Me.Label2.TabIndex = 281
        Me.Label2.Text = "Difference"
        '
        'sprBalanceSheet
        '
        Me.sprBalanceSheet.About = "3.0.2004.2005"
        Me.sprBalanceSheet.AccessibleDescription = "sprBalanceSheet, Sheet1, Row 0, Column 0, "
        Me.sprBalanceSheet.BackColor = System.Drawing.Color.Transparent
        Me.sprBalanceSheet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprBalanceSheet.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprBalanceSheet.Location = New System.Drawing.Point(11, 53)
        Me.sprBalanceSheet.Name = "sprBalanceSheet"
        Me.sprBalanceSheet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBalanceSheet.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBalanceSheet_Sheet1})
        Me.sprBalanceSheet.Size = New System.Drawing.Size(1105, 653)
        Me.sprBalanceSheet.TabIndex = 280
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBalanceSheet.TextTipAppearance = TipAppearance2
        Me.sprBalanceSheet.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBalanceSheet.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprBalanceSheet_Sheet1
        '
        Me.sprBalanceSheet_Sheet1.Reset()
        Me.sprBalanceSheet_Sheet1.SheetName = "Sheet1"
        Me.sprBalanceSheet_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBalanceSheet_Sheet1.ColumnCount = 5
        Me.sprBalanceSheet_Sheet1.RowCount = 46
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 1).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 1).Value = "Perticulars"
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 2).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 2).Value = "Note"
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 3).CellType = TextCellType3
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 3).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 3).Value = "31 March 20XX"
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 4).CellType = TextCellType4
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(0, 4).Value = "31 March 20XX"
        Me.sprBalanceSheet_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(1, 0).Value = "I"
        Me.sprBalanceSheet_Sheet1.Cells.Get(1, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(1, 1).Value = "EQUITY AND LIABILITIES"
        Me.sprBalanceSheet_Sheet1.Cells.Get(1, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(1, 3).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(1, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(1, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(2, 0).Value = 1
        Me.sprBalanceSheet_Sheet1.Cells.Get(2, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(2, 1).Value = "Partners' Funds" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprBalanceSheet_Sheet1.Cells.Get(2, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(2, 3).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(2, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(2, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(3, 0).Value = "(a)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(3, 1).Value = "Partners' Capital Account" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprBalanceSheet_Sheet1.Cells.Get(3, 2).Value = 3
        Me.sprBalanceSheet_Sheet1.Cells.Get(3, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(3, 3).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(3, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(3, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(4, 1).Value = "(i) Partners' Contribution" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprBalanceSheet_Sheet1.Cells.Get(5, 1).Value = "(ii) Partners' Current Account" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprBalanceSheet_Sheet1.Cells.Get(6, 0).Value = "(b)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(6, 1).Value = "Reserves and surplus"
        Me.sprBalanceSheet_Sheet1.Cells.Get(6, 2).Value = 4
        Me.sprBalanceSheet_Sheet1.Cells.Get(7, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(7, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(7, 3).Formula = "R[-3]C+R[-2]C+R[-1]C"
        Me.sprBalanceSheet_Sheet1.Cells.Get(7, 3).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(7, 3).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(7, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(7, 4).Formula = "R[-3]C+R[-2]C+R[-1]C"
        Me.sprBalanceSheet_Sheet1.Cells.Get(7, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(7, 4).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(8, 0).Value = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(8, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(8, 1).Value = "Non-current liabilities"
        Me.sprBalanceSheet_Sheet1.Cells.Get(8, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(8, 3).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(8, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(8, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(9, 0).Value = "(a)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(9, 1).Value = "Long-term borrowings"
        Me.sprBalanceSheet_Sheet1.Cells.Get(9, 2).Value = 5
        Me.sprBalanceSheet_Sheet1.Cells.Get(10, 0).Value = "(b)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(10, 1).Value = "Deferred tax liabilities (Net)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(10, 2).Value = 6
        Me.sprBalanceSheet_Sheet1.Cells.Get(11, 0).Value = "(c)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(11, 1).Value = "Other long-term liabilities "
        Me.sprBalanceSheet_Sheet1.Cells.Get(11, 2).Value = 7
        Me.sprBalanceSheet_Sheet1.Cells.Get(12, 0).Value = "(d)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(12, 1).Value = "Long-term provisions"
        Me.sprBalanceSheet_Sheet1.Cells.Get(12, 2).Value = 8
        Me.sprBalanceSheet_Sheet1.Cells.Get(13, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(13, 3).Formula = "SUM(R[-4]C:R[-1]C)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(13, 3).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(13, 3).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(13, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(13, 4).Formula = "SUM(R[-4]C:R[-1]C)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(13, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(13, 4).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(14, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(14, 0).Value = 3
        Me.sprBalanceSheet_Sheet1.Cells.Get(14, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(14, 1).Value = "Current liabilities"
        Me.sprBalanceSheet_Sheet1.Cells.Get(14, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(14, 3).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(14, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(14, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(15, 0).Value = "(a)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(15, 1).Value = "Short-term borrowings"
        Me.sprBalanceSheet_Sheet1.Cells.Get(15, 2).Value = 5
        Me.sprBalanceSheet_Sheet1.Cells.Get(16, 0).Value = "(b)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(16, 1).Value = "Trade payables"
        Me.sprBalanceSheet_Sheet1.Cells.Get(17, 0).Value = "(c)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(17, 1).Value = "Other current liabilities"
        Me.sprBalanceSheet_Sheet1.Cells.Get(17, 2).Value = 10
        Me.sprBalanceSheet_Sheet1.Cells.Get(18, 0).Value = "(d)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(18, 1).Value = "Short-term provisions"
        Me.sprBalanceSheet_Sheet1.Cells.Get(18, 2).Value = 8
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 3).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 3).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 3).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 4).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(19, 4).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 1).Value = "Total"
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 3).Formula = "R[-13]C+R[-7]C+R[-1]C"
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 3).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 3).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 4).Formula = "R[-13]C+R[-7]C+R[-1]C"
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(20, 4).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(21, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(21, 0).Value = "II"
        Me.sprBalanceSheet_Sheet1.Cells.Get(21, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(21, 1).Value = "ASSETS"
        Me.sprBalanceSheet_Sheet1.Cells.Get(21, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(21, 3).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(21, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(21, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(22, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(22, 0).Value = 1
        Me.sprBalanceSheet_Sheet1.Cells.Get(22, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(22, 1).Value = "Non-current assets"
        Me.sprBalanceSheet_Sheet1.Cells.Get(22, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(22, 3).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(22, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(22, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(23, 0).Value = "(a)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(23, 1).Value = "Property, Plant and Equipment and Intangible assets"
        Me.sprBalanceSheet_Sheet1.Cells.Get(23, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(23, 3).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(23, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(23, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(24, 0).Value = "(i)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(24, 1).Value = "    Property, Plant and Equipment"
        Me.sprBalanceSheet_Sheet1.Cells.Get(24, 2).Value = 11
        Me.sprBalanceSheet_Sheet1.Cells.Get(25, 0).Value = "(ii)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(25, 1).Value = "    Intangible assets"
        Me.sprBalanceSheet_Sheet1.Cells.Get(25, 2).Value = 11
        Me.sprBalanceSheet_Sheet1.Cells.Get(26, 0).Value = "(iii)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(26, 1).Value = "    Capital work in progress"
        Me.sprBalanceSheet_Sheet1.Cells.Get(26, 2).Value = 11
        Me.sprBalanceSheet_Sheet1.Cells.Get(27, 0).Value = "(iv)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(27, 1).Value = "    Intangible asset under development"
        Me.sprBalanceSheet_Sheet1.Cells.Get(27, 2).Value = 11
        Me.sprBalanceSheet_Sheet1.Cells.Get(28, 0).Value = "(b)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(28, 1).Value = "Non-current investments"
        Me.sprBalanceSheet_Sheet1.Cells.Get(28, 2).Value = 12
        Me.sprBalanceSheet_Sheet1.Cells.Get(29, 0).Value = "(c)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(29, 1).Value = "Deferred tax assets (Net)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(29, 2).Value = 6
        Me.sprBalanceSheet_Sheet1.Cells.Get(30, 0).Value = "(d)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(30, 1).Value = "Long Term Loans and Advances"
        Me.sprBalanceSheet_Sheet1.Cells.Get(30, 2).Value = 13
        Me.sprBalanceSheet_Sheet1.Cells.Get(31, 0).Value = "(e)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(31, 1).Value = "Other non-current assets"
        Me.sprBalanceSheet_Sheet1.Cells.Get(31, 2).Value = 14
        Me.sprBalanceSheet_Sheet1.Cells.Get(32, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(32, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(32, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(32, 2).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(32, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(32, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(32, 3).Formula = "SUM(R[-8]C:R[-1]C)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(32, 3).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(32, 3).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(32, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(32, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(32, 4).Formula = "SUM(R[-8]C:R[-1]C)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(32, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(32, 4).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(33, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(33, 0).Value = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(33, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(33, 1).Value = "Current assets"
        Me.sprBalanceSheet_Sheet1.Cells.Get(33, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(33, 3).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(33, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(33, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(34, 0).Value = "(a)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(34, 1).Value = "Current investments"
        Me.sprBalanceSheet_Sheet1.Cells.Get(34, 2).Value = 12
        Me.sprBalanceSheet_Sheet1.Cells.Get(35, 0).Value = "(b)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(35, 1).Value = "Inventories"
        Me.sprBalanceSheet_Sheet1.Cells.Get(35, 2).Value = 15
        Me.sprBalanceSheet_Sheet1.Cells.Get(36, 0).Value = "(c)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(36, 1).Value = "Trade receivables"
        Me.sprBalanceSheet_Sheet1.Cells.Get(36, 2).Value = 16
        Me.sprBalanceSheet_Sheet1.Cells.Get(37, 0).Value = "(d)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(37, 1).Value = "Cash and bank balances"
        Me.sprBalanceSheet_Sheet1.Cells.Get(37, 2).Value = 17
        Me.sprBalanceSheet_Sheet1.Cells.Get(38, 0).Value = "(e)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(38, 1).Value = "Short Term Loans and Advances "
        Me.sprBalanceSheet_Sheet1.Cells.Get(38, 2).Value = 13
        Me.sprBalanceSheet_Sheet1.Cells.Get(39, 0).Value = "(f)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(39, 1).Value = "Other current assets"
        Me.sprBalanceSheet_Sheet1.Cells.Get(39, 2).Value = 18
        Me.sprBalanceSheet_Sheet1.Cells.Get(40, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(40, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(40, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(40, 2).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(40, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(40, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(40, 3).Formula = "SUM(R[-6]C:R[-1]C)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(40, 3).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(40, 3).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(40, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(40, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(40, 4).Formula = "SUM(R[-6]C:R[-1]C)"
        Me.sprBalanceSheet_Sheet1.Cells.Get(40, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(40, 4).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(41, 1).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(41, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(41, 1).Value = "Total"
        Me.sprBalanceSheet_Sheet1.Cells.Get(41, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(41, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(41, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(41, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(41, 3).Formula = "R[-9]C+R[-1]C"
        Me.sprBalanceSheet_Sheet1.Cells.Get(41, 3).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(41, 3).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(41, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Cells.Get(41, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Cells.Get(41, 4).Formula = "R[-9]C+R[-1]C"
        Me.sprBalanceSheet_Sheet1.Cells.Get(41, 4).Locked = True
        Me.sprBalanceSheet_Sheet1.Cells.Get(41, 4).Value = 0.0R
        Me.sprBalanceSheet_Sheet1.Cells.Get(43, 1).Value = "Brief about the Entity"
        Me.sprBalanceSheet_Sheet1.Cells.Get(43, 2).Value = 1
        Me.sprBalanceSheet_Sheet1.Cells.Get(43, 3).ColumnSpan = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(44, 1).Value = "Summary of significant accounting policies"
        Me.sprBalanceSheet_Sheet1.Cells.Get(44, 2).Value = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(44, 3).ColumnSpan = 2
        Me.sprBalanceSheet_Sheet1.Cells.Get(45, 1).Value = "The accompanying notes are an integral part of the financial statements"
        Me.sprBalanceSheet_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprBalanceSheet_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = " "
        Me.sprBalanceSheet_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = " "
        Me.sprBalanceSheet_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = " "
        Me.sprBalanceSheet_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = " "
        Me.sprBalanceSheet_Sheet1.Columns.Get(0).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBalanceSheet_Sheet1.Columns.Get(0).Label = " "
        Me.sprBalanceSheet_Sheet1.Columns.Get(0).Locked = True
        Me.sprBalanceSheet_Sheet1.Columns.Get(0).Width = 42.0!
        Me.sprBalanceSheet_Sheet1.Columns.Get(1).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Columns.Get(1).Label = " "
        Me.sprBalanceSheet_Sheet1.Columns.Get(1).Locked = True
        Me.sprBalanceSheet_Sheet1.Columns.Get(1).Width = 381.0!
        Me.sprBalanceSheet_Sheet1.Columns.Get(2).BackColor = System.Drawing.SystemColors.Control
        Me.sprBalanceSheet_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBalanceSheet_Sheet1.Columns.Get(2).Label = " "
        Me.sprBalanceSheet_Sheet1.Columns.Get(2).Locked = True
        Me.sprBalanceSheet_Sheet1.Columns.Get(2).Visible = False
        Me.sprBalanceSheet_Sheet1.Columns.Get(2).Width = 54.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.FixedPoint = False
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        Me.sprBalanceSheet_Sheet1.Columns.Get(3).CellType = NumberCellType5
        Me.sprBalanceSheet_Sheet1.Columns.Get(3).Label = " "
        Me.sprBalanceSheet_Sheet1.Columns.Get(3).Width = 166.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.FixedPoint = False
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        Me.sprBalanceSheet_Sheet1.Columns.Get(4).CellType = NumberCellType6
        Me.sprBalanceSheet_Sheet1.Columns.Get(4).Label = " "
        Me.sprBalanceSheet_Sheet1.Columns.Get(4).Width = 152.0!
        Me.sprBalanceSheet_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprBalanceSheet_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprBalanceSheet_Sheet1.Rows.Get(0).Height = 28.0!
        Me.sprBalanceSheet_Sheet1.Rows.Get(1).Height = 23.0!
        Me.sprBalanceSheet_Sheet1.Rows.Get(2).Height = 26.0!
        Me.sprBalanceSheet_Sheet1.Rows.Get(3).Height = 28.0!
        Me.sprBalanceSheet_Sheet1.Rows.Get(6).Height = 25.0!
        Me.sprBalanceSheet_Sheet1.Rows.Get(7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Rows.Get(13).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBalanceSheet_Sheet1.Rows.Get(42).Height = 18.0!
        Me.sprBalanceSheet_Sheet1.Rows.Get(42).Visible = False
        Me.sprBalanceSheet_Sheet1.Rows.Get(43).Height = 27.0!
        Me.sprBalanceSheet_Sheet1.Rows.Get(43).Visible = False
        Me.sprBalanceSheet_Sheet1.Rows.Get(44).Visible = False
        Me.sprBalanceSheet_Sheet1.Rows.Get(45).Visible = False
        Me.sprBalanceSheet_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnCopyPL)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.txtPL1Total)
        Me.TabPage2.Controls.Add(Me.txtPL2Total)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.btnDeletePL)
        Me.TabPage2.Controls.Add(Me.sprPL)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1379, 856)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Statement of P&L"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnCopyPL
        '
        Me.btnCopyPL.AutoSize = True
        Me.btnCopyPL.BackColor = System.Drawing.Color.Transparent
        Me.btnCopyPL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyPL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyPL.Location = New System.Drawing.Point(947, 10)
        Me.btnCopyPL.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopyPL.Name = "btnCopyPL"
        Me.btnCopyPL.Size = New System.Drawing.Size(125, 30)
        Me.btnCopyPL.TabIndex = 291
        Me.btnCopyPL.Text = "&Copy P.Y Data"
        Me.ToolTip1.SetToolTip(Me.btnCopyPL, "Copy Previous year Data")
        Me.btnCopyPL.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(1164, 1055)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(121, 20)
        Me.Label5.TabIndex = 290
        Me.Label5.Text = "----------------"
        '
        'txtPL1Total
        '
        Me.txtPL1Total.Location = New System.Drawing.Point(461, 18)
        Me.txtPL1Total.Name = "txtPL1Total"
        Me.txtPL1Total.Size = New System.Drawing.Size(170, 22)
        Me.txtPL1Total.TabIndex = 285
        '
        'txtPL2Total
        '
        Me.txtPL2Total.Location = New System.Drawing.Point(637, 18)
        Me.txtPL2Total.Name = "txtPL2Total"
        Me.txtPL2Total.Size = New System.Drawing.Size(163, 22)
        Me.txtPL2Total.TabIndex = 286
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(234, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(219, 20)
        Me.Label1.TabIndex = 284
        Me.Label1.Text = "Profit/(Loss) for the year"
        '
        'sprPL
        '
        Me.sprPL.About = "3.0.2004.2005"
        Me.sprPL.AccessibleDescription = "sprPL, Sheet1, Row 0, Column 0, "
        Me.sprPL.BackColor = System.Drawing.Color.Transparent
        Me.sprPL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPL.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprPL.Location = New System.Drawing.Point(7, 52)
        Me.sprPL.Name = "sprPL"
        Me.sprPL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPL.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPL_Sheet1})
        Me.sprPL.Size = New System.Drawing.Size(1105, 653)
        Me.sprPL.TabIndex = 139
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPL.TextTipAppearance = TipAppearance3
        Me.sprPL.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPL_Sheet1
        '
        Me.sprPL_Sheet1.Reset()
        Me.sprPL_Sheet1.SheetName = "Sheet1"
        Me.sprPL_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPL_Sheet1.ColumnCount = 5
        Me.sprPL_Sheet1.RowCount = 36
        Me.sprPL_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprPL_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(0, 1).Locked = True
        Me.sprPL_Sheet1.Cells.Get(0, 1).Value = "Perticulars"
        Me.sprPL_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(0, 2).Locked = True
        Me.sprPL_Sheet1.Cells.Get(0, 2).Value = "Note"
        Me.sprPL_Sheet1.Cells.Get(0, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(0, 3).CellType = TextCellType1
        Me.sprPL_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(0, 3).Locked = True
        Me.sprPL_Sheet1.Cells.Get(0, 3).Value = "31 March 20XX"
        Me.sprPL_Sheet1.Cells.Get(0, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(0, 4).CellType = TextCellType2
        Me.sprPL_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(0, 4).Locked = True
        Me.sprPL_Sheet1.Cells.Get(0, 4).Value = "31 March 20XX"
        Me.sprPL_Sheet1.Cells.Get(1, 0).Value = "I"
        Me.sprPL_Sheet1.Cells.Get(1, 1).Value = "Revenue from operations"
        Me.sprPL_Sheet1.Cells.Get(1, 2).Value = 19
        Me.sprPL_Sheet1.Cells.Get(2, 0).Value = "II"
        Me.sprPL_Sheet1.Cells.Get(2, 1).Value = "Other Income"
        Me.sprPL_Sheet1.Cells.Get(2, 2).Value = 20
        Me.sprPL_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(3, 0).Value = "III"
        Me.sprPL_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(3, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(3, 1).Value = "Total Income (I+II)"
        Me.sprPL_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(3, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(3, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(3, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(3, 3).Formula = "R[-2]C+R[-1]C"
        Me.sprPL_Sheet1.Cells.Get(3, 3).Locked = True
        Me.sprPL_Sheet1.Cells.Get(3, 3).Value = 0.0R
        Me.sprPL_Sheet1.Cells.Get(3, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(3, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(3, 4).Formula = "R[-2]C+R[-1]C"
        Me.sprPL_Sheet1.Cells.Get(3, 4).Locked = True
        Me.sprPL_Sheet1.Cells.Get(3, 4).Value = 0.0R
        Me.sprPL_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(4, 0).Value = "IV"
        Me.sprPL_Sheet1.Cells.Get(4, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(4, 1).Value = "Expenses:"
        Me.sprPL_Sheet1.Cells.Get(4, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(4, 3).Locked = True
        Me.sprPL_Sheet1.Cells.Get(4, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(4, 4).Locked = True
        Me.sprPL_Sheet1.Cells.Get(5, 0).Value = "(a)"
        Me.sprPL_Sheet1.Cells.Get(5, 1).Value = "Cost of goods sold"
        Me.sprPL_Sheet1.Cells.Get(5, 2).Value = 21
        Me.sprPL_Sheet1.Cells.Get(6, 0).Value = "(b)"
        Me.sprPL_Sheet1.Cells.Get(6, 1).Value = "Employee benefits expense"
        Me.sprPL_Sheet1.Cells.Get(6, 2).Value = 22
        Me.sprPL_Sheet1.Cells.Get(7, 0).Value = "(c)"
        Me.sprPL_Sheet1.Cells.Get(7, 1).Value = "Finance costs"
        Me.sprPL_Sheet1.Cells.Get(7, 2).Value = 23
        Me.sprPL_Sheet1.Cells.Get(8, 0).Value = "(d)"
        Me.sprPL_Sheet1.Cells.Get(8, 1).Value = "Depreciation and amortization expense"
        Me.sprPL_Sheet1.Cells.Get(8, 2).Value = 24
        Me.sprPL_Sheet1.Cells.Get(9, 0).Value = "(e)"
        Me.sprPL_Sheet1.Cells.Get(9, 1).Value = "Other expenses"
        Me.sprPL_Sheet1.Cells.Get(9, 2).Value = 25
        Me.sprPL_Sheet1.Cells.Get(10, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(10, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(10, 1).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(10, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(10, 1).Value = "Total expenses"
        Me.sprPL_Sheet1.Cells.Get(10, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(10, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(10, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(10, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(10, 3).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprPL_Sheet1.Cells.Get(10, 3).Locked = True
        Me.sprPL_Sheet1.Cells.Get(10, 3).Value = 0.0R
        Me.sprPL_Sheet1.Cells.Get(10, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(10, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(10, 4).Formula = "SUM(R[-5]C:R[-1]C)"
        Me.sprPL_Sheet1.Cells.Get(10, 4).Locked = True
        Me.sprPL_Sheet1.Cells.Get(10, 4).Value = 0.0R
        Me.sprPL_Sheet1.Cells.Get(11, 0).Value = "V"
        Me.sprPL_Sheet1.Cells.Get(11, 1).Value = "Profit/(loss) before exceptional and extraordinary items, partners' remuneration " &
    "and tax (III- IV)"
        Me.sprPL_Sheet1.Cells.Get(11, 3).Formula = "R[-8]C-R[-1]C"
        Me.sprPL_Sheet1.Cells.Get(11, 3).Locked = True
        Me.sprPL_Sheet1.Cells.Get(11, 3).Value = 0.0R
        Me.sprPL_Sheet1.Cells.Get(11, 4).Formula = "R[-8]C-R[-1]C"
        Me.sprPL_Sheet1.Cells.Get(11, 4).Locked = True
        Me.sprPL_Sheet1.Cells.Get(11, 4).Value = 0.0R
        Me.sprPL_Sheet1.Cells.Get(12, 0).Value = "VI"
        Me.sprPL_Sheet1.Cells.Get(12, 1).Value = "Exceptional items (specify nature & provide note/delete if none)"
        Me.sprPL_Sheet1.Cells.Get(13, 0).Value = "VII"
        Me.sprPL_Sheet1.Cells.Get(13, 1).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(13, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(13, 1).Value = "Profit/(loss) before extraordinary items, partners' remuneration and tax (V-VI)"
        Me.sprPL_Sheet1.Cells.Get(13, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(13, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(13, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(13, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(13, 3).Formula = "R[-2]C-R[-1]C"
        Me.sprPL_Sheet1.Cells.Get(13, 3).Locked = True
        Me.sprPL_Sheet1.Cells.Get(13, 3).Value = 0.0R
        Me.sprPL_Sheet1.Cells.Get(13, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(13, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(13, 4).Formula = "R[-2]C-R[-1]C"
        Me.sprPL_Sheet1.Cells.Get(13, 4).Locked = True
        Me.sprPL_Sheet1.Cells.Get(13, 4).Value = 0.0R
        Me.sprPL_Sheet1.Cells.Get(14, 0).Value = "VIII"
        Me.sprPL_Sheet1.Cells.Get(14, 1).Value = "Extraordinary Items (specify nature & provide note/delete if none)"
        Me.sprPL_Sheet1.Cells.Get(15, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(15, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(15, 0).Value = "IX"
        Me.sprPL_Sheet1.Cells.Get(15, 1).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(15, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(15, 1).Value = "Profit before, partners' remuneration and tax (VII-VIII)"
        Me.sprPL_Sheet1.Cells.Get(15, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(15, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(15, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(15, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(15, 3).Formula = "R[-2]C-R[-1]C"
        Me.sprPL_Sheet1.Cells.Get(15, 3).Locked = True
        Me.sprPL_Sheet1.Cells.Get(15, 3).Value = 0.0R
        Me.sprPL_Sheet1.Cells.Get(15, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(15, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(15, 4).Formula = "R[-2]C-R[-1]C"
        Me.sprPL_Sheet1.Cells.Get(15, 4).Locked = True
        Me.sprPL_Sheet1.Cells.Get(15, 4).Value = 0.0R
        Me.sprPL_Sheet1.Cells.Get(16, 0).Value = "X"
        Me.sprPL_Sheet1.Cells.Get(16, 1).Value = "Partners’ remuneration"
        Me.sprPL_Sheet1.Cells.Get(17, 0).Value = "XI"
        Me.sprPL_Sheet1.Cells.Get(17, 1).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(17, 1).Value = "Profit before tax (IX- X)"
        Me.sprPL_Sheet1.Cells.Get(17, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(17, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(17, 3).Formula = "R[-2]C-R[-1]C"
        Me.sprPL_Sheet1.Cells.Get(17, 3).Locked = True
        Me.sprPL_Sheet1.Cells.Get(17, 3).Value = 0.0R
        Me.sprPL_Sheet1.Cells.Get(17, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(17, 4).Formula = "R[-2]C-R[-1]C"
        Me.sprPL_Sheet1.Cells.Get(17, 4).Locked = True
        Me.sprPL_Sheet1.Cells.Get(17, 4).Value = 0.0R
        Me.sprPL_Sheet1.Cells.Get(18, 0).Value = "XII"
        Me.sprPL_Sheet1.Cells.Get(18, 1).Value = "Tax expense:"
        Me.sprPL_Sheet1.Cells.Get(18, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(18, 3).Locked = True
        Me.sprPL_Sheet1.Cells.Get(18, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(18, 4).Locked = True
        Me.sprPL_Sheet1.Cells.Get(19, 0).Value = "(a)"
        Me.sprPL_Sheet1.Cells.Get(19, 1).Value = "Current tax"
        Me.sprPL_Sheet1.Cells.Get(20, 0).Value = "(b)"
        Me.sprPL_Sheet1.Cells.Get(20, 1).Value = "Excess/ Short provision of tax relating to earlier years"
        Me.sprPL_Sheet1.Cells.Get(21, 0).Value = "(c)"
        Me.sprPL_Sheet1.Cells.Get(21, 1).Value = "Deferred tax charge/ (benefit)"
        Me.sprPL_Sheet1.Cells.Get(21, 2).Value = 6
        Me.sprPL_Sheet1.Cells.Get(22, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(22, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(22, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(22, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(22, 3).Formula = "SUM(R[-3]C:R[-1]C)"
        Me.sprPL_Sheet1.Cells.Get(22, 3).Locked = True
        Me.sprPL_Sheet1.Cells.Get(22, 3).Value = 0.0R
        Me.sprPL_Sheet1.Cells.Get(22, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(22, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(22, 4).Formula = "SUM(R[-3]C:R[-1]C)"
        Me.sprPL_Sheet1.Cells.Get(22, 4).Locked = True
        Me.sprPL_Sheet1.Cells.Get(22, 4).Value = 0.0R
        Me.sprPL_Sheet1.Cells.Get(23, 0).Value = "XIII"
        Me.sprPL_Sheet1.Cells.Get(23, 1).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(23, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(23, 1).Value = "Profit/(Loss) for the period from continuing operations (XI-XII)"
        Me.sprPL_Sheet1.Cells.Get(23, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(23, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(23, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(23, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(23, 3).Formula = "R[-8]C-R[-1]C"
        Me.sprPL_Sheet1.Cells.Get(23, 3).Locked = True
        Me.sprPL_Sheet1.Cells.Get(23, 3).Value = 0.0R
        Me.sprPL_Sheet1.Cells.Get(23, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(23, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(23, 4).Formula = "R[-8]C-R[-1]C"
        Me.sprPL_Sheet1.Cells.Get(23, 4).Locked = True
        Me.sprPL_Sheet1.Cells.Get(23, 4).Value = 0.0R
        Me.sprPL_Sheet1.Cells.Get(24, 0).Value = "XIVII"
        Me.sprPL_Sheet1.Cells.Get(24, 1).Value = "Profit/(loss) from discontinuing operations"
        Me.sprPL_Sheet1.Cells.Get(25, 0).Value = "XVIII"
        Me.sprPL_Sheet1.Cells.Get(25, 1).Value = "Tax expense of discontinuing operations"
        Me.sprPL_Sheet1.Cells.Get(26, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(26, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(26, 0).Value = "XIVI"
        Me.sprPL_Sheet1.Cells.Get(26, 1).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(26, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(26, 1).Value = "Profit/(loss) from discontinuing operations (after tax) (XIVII-XVIII)"
        Me.sprPL_Sheet1.Cells.Get(26, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(26, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(26, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(26, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(26, 3).Formula = "R[-2]C-R[-1]C"
        Me.sprPL_Sheet1.Cells.Get(26, 3).Locked = True
        Me.sprPL_Sheet1.Cells.Get(26, 3).Value = 0.0R
        Me.sprPL_Sheet1.Cells.Get(26, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(26, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(26, 4).Formula = "R[-2]C-R[-1]C"
        Me.sprPL_Sheet1.Cells.Get(26, 4).Locked = True
        Me.sprPL_Sheet1.Cells.Get(26, 4).Value = 0.0R
        Me.sprPL_Sheet1.Cells.Get(27, 0).Value = "XVII"
        Me.sprPL_Sheet1.Cells.Get(27, 1).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(27, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(27, 1).Value = "Profit/(Loss) for the year (XIII+XIVI)"
        Me.sprPL_Sheet1.Cells.Get(27, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(27, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(27, 3).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(27, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(27, 3).Formula = "R[-4]C+R[-1]C"
        Me.sprPL_Sheet1.Cells.Get(27, 3).Locked = True
        Me.sprPL_Sheet1.Cells.Get(27, 3).Value = 0.0R
        Me.sprPL_Sheet1.Cells.Get(27, 4).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Cells.Get(27, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Cells.Get(27, 4).Formula = "R[-4]C+R[-1]C"
        Me.sprPL_Sheet1.Cells.Get(27, 4).Locked = True
        Me.sprPL_Sheet1.Cells.Get(27, 4).Value = 0.0R
        Me.sprPL_Sheet1.Cells.Get(29, 1).Value = "The accompanying notes are an integral part of the  financial statements"
        Me.sprPL_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprPL_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = " "
        Me.sprPL_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = " "
        Me.sprPL_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = " "
        Me.sprPL_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = " "
        Me.sprPL_Sheet1.Columns.Get(0).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPL_Sheet1.Columns.Get(0).Label = " "
        Me.sprPL_Sheet1.Columns.Get(0).Locked = True
        Me.sprPL_Sheet1.Columns.Get(0).Width = 42.0!
        Me.sprPL_Sheet1.Columns.Get(1).BackColor = System.Drawing.SystemColors.Control
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprPL_Sheet1.Columns.Get(1).CellType = TextCellType6
        Me.sprPL_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Columns.Get(1).Label = " "
        Me.sprPL_Sheet1.Columns.Get(1).Locked = True
        Me.sprPL_Sheet1.Columns.Get(1).Width = 381.0!
        Me.sprPL_Sheet1.Columns.Get(2).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPL_Sheet1.Columns.Get(2).Label = " "
        Me.sprPL_Sheet1.Columns.Get(2).Locked = True
        Me.sprPL_Sheet1.Columns.Get(2).Visible = False
        Me.sprPL_Sheet1.Columns.Get(2).Width = 54.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.FixedPoint = False
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        Me.sprPL_Sheet1.Columns.Get(3).CellType = NumberCellType1
        Me.sprPL_Sheet1.Columns.Get(3).Label = " "
        Me.sprPL_Sheet1.Columns.Get(3).Width = 166.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.FixedPoint = False
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        Me.sprPL_Sheet1.Columns.Get(4).CellType = NumberCellType2
        Me.sprPL_Sheet1.Columns.Get(4).Label = " "
        Me.sprPL_Sheet1.Columns.Get(4).Width = 152.0!
        Me.sprPL_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprPL_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprPL_Sheet1.Rows.Get(0).Height = 28.0!
        Me.sprPL_Sheet1.Rows.Get(1).Height = 23.0!
        Me.sprPL_Sheet1.Rows.Get(2).Height = 29.0!
        Me.sprPL_Sheet1.Rows.Get(3).Height = 33.0!
        Me.sprPL_Sheet1.Rows.Get(3).Locked = True
        Me.sprPL_Sheet1.Rows.Get(10).Locked = True
        Me.sprPL_Sheet1.Rows.Get(11).BackColor = System.Drawing.SystemColors.Control
        Me.sprPL_Sheet1.Rows.Get(11).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Rows.Get(11).Height = 44.0!
        Me.sprPL_Sheet1.Rows.Get(11).Locked = True
        Me.sprPL_Sheet1.Rows.Get(12).Height = 50.0!
        Me.sprPL_Sheet1.Rows.Get(13).Height = 54.0!
        Me.sprPL_Sheet1.Rows.Get(13).Locked = True
        Me.sprPL_Sheet1.Rows.Get(14).Height = 55.0!
        Me.sprPL_Sheet1.Rows.Get(15).Height = 43.0!
        Me.sprPL_Sheet1.Rows.Get(15).Locked = True
        Me.sprPL_Sheet1.Rows.Get(17).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPL_Sheet1.Rows.Get(17).Locked = True
        Me.sprPL_Sheet1.Rows.Get(22).Locked = True
        Me.sprPL_Sheet1.Rows.Get(23).Height = 48.0!
        Me.sprPL_Sheet1.Rows.Get(23).Locked = True
        Me.sprPL_Sheet1.Rows.Get(24).Height = 32.0!
        Me.sprPL_Sheet1.Rows.Get(25).Height = 28.0!
        Me.sprPL_Sheet1.Rows.Get(26).Height = 65.0!
        Me.sprPL_Sheet1.Rows.Get(26).Locked = True
        Me.sprPL_Sheet1.Rows.Get(27).Locked = True
        Me.sprPL_Sheet1.Rows.Get(28).Height = 18.0!
        Me.sprPL_Sheet1.Rows.Get(28).Visible = False
        Me.sprPL_Sheet1.Rows.Get(29).Height = 21.0!
        Me.sprPL_Sheet1.Rows.Get(29).Visible = False
        Me.sprPL_Sheet1.Rows.Get(30).Visible = False
        Me.sprPL_Sheet1.Rows.Get(31).Visible = False
        Me.sprPL_Sheet1.Rows.Get(32).Visible = False
        Me.sprPL_Sheet1.Rows.Get(33).Visible = False
        Me.sprPL_Sheet1.Rows.Get(34).Visible = False
        Me.sprPL_Sheet1.Rows.Get(35).Visible = False
        Me.sprPL_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.DeletePLDataToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(256, 52)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(255, 24)
        Me.ToolStripMenuItem1.Text = "Delete Balance Sheet Data"
        '
        'DeletePLDataToolStripMenuItem
        '
        Me.DeletePLDataToolStripMenuItem.Name = "DeletePLDataToolStripMenuItem"
        Me.DeletePLDataToolStripMenuItem.Size = New System.Drawing.Size(255, 24)
        Me.DeletePLDataToolStripMenuItem.Text = "Delete P/L Data"
        '
        'frmFinStateLPP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1389, 1055)
        Me.Controls.Add(Me.PnlBSPL)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFinStateLPP"
        Me.Text = " Financial Statements for Limited Liability Partnerships"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PicPDF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicWord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlBSPL.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.sprBalanceSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBalanceSheet_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.sprPL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPL_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
