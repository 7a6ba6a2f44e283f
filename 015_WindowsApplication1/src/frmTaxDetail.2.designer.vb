Partial Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaxDetail))
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CheckBoxCellType13 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TipAppearance14 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.btnU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnU.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnU.ForeColor = System.Drawing.Color.Indigo
        Me.btnU.Location = New System.Drawing.Point(4, 177)
        Me.btnU.Margin = New System.Windows.Forms.Padding(4)
        Me.btnU.Name = "btnU"
        Me.btnU.Size = New System.Drawing.Size(35, 28)
        Me.btnU.TabIndex = 38
        Me.btnU.Text = "U"
        Me.btnU.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnU, "Alt + U")
        Me.btnU.UseVisualStyleBackColor = True
        Me.btnU.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.Indigo
        Me.btnPrint.Location = New System.Drawing.Point(404, 12)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(25, 28)
        Me.btnPrint.TabIndex = 36
        Me.btnPrint.Text = "P"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.btnPrint.Visible = False
        '
        'btnL
        '
        Me.btnL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnL.ForeColor = System.Drawing.Color.Indigo
        Me.btnL.Location = New System.Drawing.Point(4, 111)
        Me.btnL.Margin = New System.Windows.Forms.Padding(4)
        Me.btnL.Name = "btnL"
        Me.btnL.Size = New System.Drawing.Size(35, 28)
        Me.btnL.TabIndex = 37
        Me.btnL.Text = "L"
        Me.btnL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnL, "Alt + L")
        Me.btnL.UseVisualStyleBackColor = True
        Me.btnL.Visible = False
        '
        'btnV
        '
        Me.btnV.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnV.ForeColor = System.Drawing.Color.Indigo
        Me.btnV.Location = New System.Drawing.Point(356, 12)
        Me.btnV.Margin = New System.Windows.Forms.Padding(4)
        Me.btnV.Name = "btnV"
        Me.btnV.Size = New System.Drawing.Size(25, 27)
        Me.btnV.TabIndex = 35
        Me.btnV.Text = "V"
        Me.btnV.UseVisualStyleBackColor = True
        Me.btnV.Visible = False
        '
        'btnP
        '
        Me.btnP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnP.ForeColor = System.Drawing.Color.Indigo
        Me.btnP.Location = New System.Drawing.Point(4, 76)
        Me.btnP.Margin = New System.Windows.Forms.Padding(4)
        Me.btnP.Name = "btnP"
        Me.btnP.Size = New System.Drawing.Size(35, 28)
        Me.btnP.TabIndex = 36
        Me.btnP.Text = "P"
        Me.btnP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnP, "Alt + P")
        Me.btnP.UseVisualStyleBackColor = True
        Me.btnP.Visible = False
        '
        'btnS
        '
        Me.btnS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnS.ForeColor = System.Drawing.Color.Indigo
        Me.btnS.Location = New System.Drawing.Point(4, 41)
        Me.btnS.Margin = New System.Windows.Forms.Padding(4)
        Me.btnS.Name = "btnS"
        Me.btnS.Size = New System.Drawing.Size(35, 28)
        Me.btnS.TabIndex = 35
        Me.btnS.Text = "S"
        Me.ToolTip1.SetToolTip(Me.btnS, "Alt + S")
        Me.btnS.UseVisualStyleBackColor = True
        Me.btnS.Visible = False
        '
        'btnComp1
        '
        Me.btnComp1.BackgroundImage = CType(resources.GetObject("btnComp1.BackgroundImage"), System.Drawing.Image)
        Me.btnComp1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnComp1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnComp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnComp1.ForeColor = System.Drawing.Color.Indigo
        Me.btnComp1.Location = New System.Drawing.Point(348, 271)
        Me.btnComp1.Margin = New System.Windows.Forms.Padding(4)
        Me.btnComp1.Name = "btnComp1"
        Me.btnComp1.Size = New System.Drawing.Size(35, 31)
        Me.btnComp1.TabIndex = 42
        Me.btnComp1.UseVisualStyleBackColor = True
        '
        'btnComp2
        '
        Me.btnComp2.BackgroundImage = CType(resources.GetObject("btnComp2.BackgroundImage"), System.Drawing.Image)
        Me.btnComp2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnComp2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnComp2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnComp2.ForeColor = System.Drawing.Color.Indigo
        Me.btnComp2.Location = New System.Drawing.Point(396, 271)
        Me.btnComp2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnComp2.Name = "btnComp2"
        Me.btnComp2.Size = New System.Drawing.Size(35, 31)
        Me.btnComp2.TabIndex = 43
        Me.btnComp2.UseVisualStyleBackColor = True
        '
        'btnArrears3
        '
        Me.btnArrears3.BackgroundImage = CType(resources.GetObject("btnArrears3.BackgroundImage"), System.Drawing.Image)
        Me.btnArrears3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnArrears3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnArrears3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArrears3.ForeColor = System.Drawing.Color.Indigo
        Me.btnArrears3.Location = New System.Drawing.Point(445, 233)
        Me.btnArrears3.Margin = New System.Windows.Forms.Padding(4)
        Me.btnArrears3.Name = "btnArrears3"
        Me.btnArrears3.Size = New System.Drawing.Size(35, 31)
        Me.btnArrears3.TabIndex = 41
        Me.btnArrears3.UseVisualStyleBackColor = True
        '
        'btnArrears1
        '
        Me.btnArrears1.BackgroundImage = CType(resources.GetObject("btnArrears1.BackgroundImage"), System.Drawing.Image)
        Me.btnArrears1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnArrears1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnArrears1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArrears1.ForeColor = System.Drawing.Color.Indigo
        Me.btnArrears1.Location = New System.Drawing.Point(348, 233)
        Me.btnArrears1.Margin = New System.Windows.Forms.Padding(4)
        Me.btnArrears1.Name = "btnArrears1"
        Me.btnArrears1.Size = New System.Drawing.Size(35, 31)
        Me.btnArrears1.TabIndex = 39
        Me.btnArrears1.UseVisualStyleBackColor = True
        '
        'btnArrears2
        '
        Me.btnArrears2.BackgroundImage = CType(resources.GetObject("btnArrears2.BackgroundImage"), System.Drawing.Image)
        Me.btnArrears2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnArrears2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnArrears2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArrears2.ForeColor = System.Drawing.Color.Indigo
        Me.btnArrears2.Location = New System.Drawing.Point(396, 233)
        Me.btnArrears2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnArrears2.Name = "btnArrears2"
        Me.btnArrears2.Size = New System.Drawing.Size(35, 31)
        Me.btnArrears2.TabIndex = 40
        Me.btnArrears2.UseVisualStyleBackColor = True
        '
        'btnUn3
        '
        Me.btnUn3.BackgroundImage = CType(resources.GetObject("btnUn3.BackgroundImage"), System.Drawing.Image)
        Me.btnUn3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUn3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUn3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUn3.ForeColor = System.Drawing.Color.Indigo
        Me.btnUn3.Location = New System.Drawing.Point(445, 194)
        Me.btnUn3.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUn3.Name = "btnUn3"
        Me.btnUn3.Size = New System.Drawing.Size(35, 31)
        Me.btnUn3.TabIndex = 38
        Me.btnUn3.UseVisualStyleBackColor = True
        '
        'btnUn1
        '
        Me.btnUn1.BackgroundImage = CType(resources.GetObject("btnUn1.BackgroundImage"), System.Drawing.Image)
        Me.btnUn1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUn1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUn1.ForeColor = System.Drawing.Color.Indigo
        Me.btnUn1.Location = New System.Drawing.Point(348, 194)
        Me.btnUn1.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUn1.Name = "btnUn1"
        Me.btnUn1.Size = New System.Drawing.Size(35, 31)
        Me.btnUn1.TabIndex = 36
        Me.btnUn1.UseVisualStyleBackColor = True
        '
        'btnUn2
        '
        Me.btnUn2.BackgroundImage = CType(resources.GetObject("btnUn2.BackgroundImage"), System.Drawing.Image)
        Me.btnUn2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUn2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUn2.ForeColor = System.Drawing.Color.Indigo
        Me.btnUn2.Location = New System.Drawing.Point(396, 194)
        Me.btnUn2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUn2.Name = "btnUn2"
        Me.btnUn2.Size = New System.Drawing.Size(35, 31)
        Me.btnUn2.TabIndex = 37
        Me.btnUn2.UseVisualStyleBackColor = True
        '
        'btnSetoffB3
        '
        Me.btnSetoffB3.BackgroundImage = CType(resources.GetObject("btnSetoffB3.BackgroundImage"), System.Drawing.Image)
        Me.btnSetoffB3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSetoffB3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSetoffB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetoffB3.ForeColor = System.Drawing.Color.Indigo
        Me.btnSetoffB3.Location = New System.Drawing.Point(445, 155)
        Me.btnSetoffB3.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetoffB3.Name = "btnSetoffB3"
        Me.btnSetoffB3.Size = New System.Drawing.Size(35, 31)
        Me.btnSetoffB3.TabIndex = 35
        Me.btnSetoffB3.UseVisualStyleBackColor = True
        '
        'btnSetoffB2
        '
        Me.btnSetoffB2.BackgroundImage = CType(resources.GetObject("btnSetoffB2.BackgroundImage"), System.Drawing.Image)
        Me.btnSetoffB2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSetoffB2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSetoffB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetoffB2.ForeColor = System.Drawing.Color.Indigo
        Me.btnSetoffB2.Location = New System.Drawing.Point(396, 155)
        Me.btnSetoffB2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetoffB2.Name = "btnSetoffB2"
        Me.btnSetoffB2.Size = New System.Drawing.Size(35, 31)
        Me.btnSetoffB2.TabIndex = 34
        Me.btnSetoffB2.UseVisualStyleBackColor = True
        '
        'btnSetoff3
        '
        Me.btnSetoff3.BackgroundImage = CType(resources.GetObject("btnSetoff3.BackgroundImage"), System.Drawing.Image)
        Me.btnSetoff3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSetoff3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSetoff3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetoff3.ForeColor = System.Drawing.Color.Indigo
        Me.btnSetoff3.Location = New System.Drawing.Point(445, 118)
        Me.btnSetoff3.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetoff3.Name = "btnSetoff3"
        Me.btnSetoff3.Size = New System.Drawing.Size(35, 31)
        Me.btnSetoff3.TabIndex = 32
        Me.btnSetoff3.UseVisualStyleBackColor = True
        '
        'btnSetoff1
        '
        Me.btnSetoff1.BackgroundImage = CType(resources.GetObject("btnSetoff1.BackgroundImage"), System.Drawing.Image)
        Me.btnSetoff1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSetoff1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSetoff1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetoff1.ForeColor = System.Drawing.Color.Indigo
        Me.btnSetoff1.Location = New System.Drawing.Point(348, 118)
        Me.btnSetoff1.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetoff1.Name = "btnSetoff1"
        Me.btnSetoff1.Size = New System.Drawing.Size(35, 31)
        Me.btnSetoff1.TabIndex = 30
        Me.btnSetoff1.UseVisualStyleBackColor = True
        '
        'btnSetoff2
        '
        Me.btnSetoff2.BackgroundImage = CType(resources.GetObject("btnSetoff2.BackgroundImage"), System.Drawing.Image)
        Me.btnSetoff2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSetoff2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSetoff2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetoff2.ForeColor = System.Drawing.Color.Indigo
        Me.btnSetoff2.Location = New System.Drawing.Point(396, 118)
        Me.btnSetoff2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetoff2.Name = "btnSetoff2"
        Me.btnSetoff2.Size = New System.Drawing.Size(35, 31)
        Me.btnSetoff2.TabIndex = 31
        Me.btnSetoff2.UseVisualStyleBackColor = True
        '
        'btnPartner3
        '
        Me.btnPartner3.BackgroundImage = CType(resources.GetObject("btnPartner3.BackgroundImage"), System.Drawing.Image)
        Me.btnPartner3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPartner3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPartner3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPartner3.ForeColor = System.Drawing.Color.Indigo
        Me.btnPartner3.Location = New System.Drawing.Point(445, 80)
        Me.btnPartner3.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPartner3.Name = "btnPartner3"
        Me.btnPartner3.Size = New System.Drawing.Size(35, 31)
        Me.btnPartner3.TabIndex = 29
        Me.btnPartner3.UseVisualStyleBackColor = True
        '
        'btnPartner1
        '
        Me.btnPartner1.BackgroundImage = CType(resources.GetObject("btnPartner1.BackgroundImage"), System.Drawing.Image)
        Me.btnPartner1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPartner1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPartner1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPartner1.ForeColor = System.Drawing.Color.Indigo
        Me.btnPartner1.Location = New System.Drawing.Point(348, 80)
        Me.btnPartner1.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPartner1.Name = "btnPartner1"
        Me.btnPartner1.Size = New System.Drawing.Size(35, 31)
        Me.btnPartner1.TabIndex = 27
        Me.btnPartner1.UseVisualStyleBackColor = True
        '
        'btnPartner2
        '
        Me.btnPartner2.BackgroundImage = CType(resources.GetObject("btnPartner2.BackgroundImage"), System.Drawing.Image)
        Me.btnPartner2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPartner2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPartner2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPartner2.ForeColor = System.Drawing.Color.Indigo
        Me.btnPartner2.Location = New System.Drawing.Point(396, 80)
        Me.btnPartner2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPartner2.Name = "btnPartner2"
        Me.btnPartner2.Size = New System.Drawing.Size(35, 31)
        Me.btnPartner2.TabIndex = 28
        Me.btnPartner2.UseVisualStyleBackColor = True
        '
        'btnStatementOfIncomeExport
        '
        Me.btnStatementOfIncomeExport.BackgroundImage = CType(resources.GetObject("btnStatementOfIncomeExport.BackgroundImage"), System.Drawing.Image)
        Me.btnStatementOfIncomeExport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStatementOfIncomeExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnStatementOfIncomeExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStatementOfIncomeExport.ForeColor = System.Drawing.Color.Indigo
        Me.btnStatementOfIncomeExport.Location = New System.Drawing.Point(445, 43)
        Me.btnStatementOfIncomeExport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnStatementOfIncomeExport.Name = "btnStatementOfIncomeExport"
        Me.btnStatementOfIncomeExport.Size = New System.Drawing.Size(35, 31)
        Me.btnStatementOfIncomeExport.TabIndex = 25
        Me.btnStatementOfIncomeExport.UseVisualStyleBackColor = True
        '
        'btnStatementOfIncome
        '
        Me.btnStatementOfIncome.BackgroundImage = CType(resources.GetObject("btnStatementOfIncome.BackgroundImage"), System.Drawing.Image)
        Me.btnStatementOfIncome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStatementOfIncome.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnStatementOfIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStatementOfIncome.ForeColor = System.Drawing.Color.Indigo
        Me.btnStatementOfIncome.Location = New System.Drawing.Point(348, 43)
        Me.btnStatementOfIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.btnStatementOfIncome.Name = "btnStatementOfIncome"
        Me.btnStatementOfIncome.Size = New System.Drawing.Size(35, 31)
        Me.btnStatementOfIncome.TabIndex = 23
        Me.btnStatementOfIncome.UseVisualStyleBackColor = True
        '
        'btnStatementOfIncomePrint
        '
        Me.btnStatementOfIncomePrint.BackgroundImage = CType(resources.GetObject("btnStatementOfIncomePrint.BackgroundImage"), System.Drawing.Image)
        Me.btnStatementOfIncomePrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStatementOfIncomePrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnStatementOfIncomePrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStatementOfIncomePrint.ForeColor = System.Drawing.Color.Indigo
        Me.btnStatementOfIncomePrint.Location = New System.Drawing.Point(396, 43)
        Me.btnStatementOfIncomePrint.Margin = New System.Windows.Forms.Padding(4)
        Me.btnStatementOfIncomePrint.Name = "btnStatementOfIncomePrint"
        Me.btnStatementOfIncomePrint.Size = New System.Drawing.Size(35, 31)
        Me.btnStatementOfIncomePrint.TabIndex = 24
        Me.btnStatementOfIncomePrint.UseVisualStyleBackColor = True
        '
        'sprPrintConsole
        '
        Me.sprPrintConsole.About = "3.0.2004.2005"
        Me.sprPrintConsole.AccessibleDescription = "sprPrintConsole, Sheet1, Row 0, Column 0, True"
        Me.sprPrintConsole.BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sprPrintConsole.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.sprPrintConsole.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPrintConsole.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPrintConsole.Location = New System.Drawing.Point(44, 39)
        Me.sprPrintConsole.Margin = New System.Windows.Forms.Padding(4)
        Me.sprPrintConsole.Name = "sprPrintConsole"
        Me.sprPrintConsole.RetainSelectionBlock = False
        Me.sprPrintConsole.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPrintConsole.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPrintConsole_Sheet1})
        Me.sprPrintConsole.Size = New System.Drawing.Size(273, 403)
        Me.sprPrintConsole.TabIndex = 1
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPrintConsole.TextTipAppearance = TipAppearance3
        Me.sprPrintConsole.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprPrintConsole_Sheet1
        '
        Me.sprPrintConsole_Sheet1.Reset()
        Me.sprPrintConsole_Sheet1.SheetName = "Sheet1"
        '   formula related properties
        Me.sprPrintConsole_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPrintConsole_Sheet1.ColumnCount = 2
        Me.sprPrintConsole_Sheet1.RowCount = 11
        Me.sprPrintConsole_Sheet1.Cells.Get(0, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprPrintConsole_Sheet1.Cells.Get(0, 1).Value = "Statement of Income"
        Me.sprPrintConsole_Sheet1.Cells.Get(1, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Cells.Get(1, 1).Value = "Partner's Details Sheet"
        Me.sprPrintConsole_Sheet1.Cells.Get(2, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Cells.Get(2, 1).Value = "Set Off Current Losses"
        Me.sprPrintConsole_Sheet1.Cells.Get(3, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Cells.Get(3, 1).Value = "Set off Brought Forward Losses"
        Me.sprPrintConsole_Sheet1.Cells.Get(4, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Cells.Get(4, 1).Value = "Unabsorbed Losses to be C/F"
        Me.sprPrintConsole_Sheet1.Cells.Get(5, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.Cells.Get(5, 1).Value = "Arrears Worksheet"
        Me.sprPrintConsole_Sheet1.Cells.Get(6, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(6, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPrintConsole_Sheet1.Cells.Get(6, 1).Value = "Compensation Worksheet"
        Me.sprPrintConsole_Sheet1.Cells.Get(6, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(7, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(7, 1).Value = "Capital Gain Worksheet"
        Me.sprPrintConsole_Sheet1.Cells.Get(7, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(8, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(8, 1).Value = "MAT Details"
        Me.sprPrintConsole_Sheet1.Cells.Get(8, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(9, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(9, 1).Value = "MAT Credit Details u/s 115JAA"
        Me.sprPrintConsole_Sheet1.Cells.Get(9, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Cells.Get(10, 0).Value = True
        Me.sprPrintConsole_Sheet1.Cells.Get(10, 1).Value = "Depreciation Details"
        Me.sprPrintConsole_Sheet1.ColumnHeader.Visible = False
        CheckBoxCellType13.Picture.True = CType(resources.GetObject("resource.True"), System.Drawing.Image)
        Me.sprPrintConsole_Sheet1.Columns.Get(0).CellType = CheckBoxCellType13
        Me.sprPrintConsole_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPrintConsole_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Columns.Get(0).Width = 35.0!
        Me.sprPrintConsole_Sheet1.Columns.Get(1).Locked = True
        Me.sprPrintConsole_Sheet1.Columns.Get(1).Width = 193.0!
        Me.sprPrintConsole_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPrintConsole_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprPrintConsole_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Transparent)
        CType(Me.sprPrintConsole_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprPrintConsole_Sheet1.RowHeader.Visible = False
        Me.sprPrintConsole_Sheet1.Rows.Get(0).Height = 31.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Rows.Get(1).Height = 31.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Rows.Get(2).Height = 31.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Rows.Get(3).Height = 31.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Rows.Get(4).Height = 31.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Rows.Get(5).Height = 31.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPrintConsole_Sheet1.Rows.Get(6).Height = 31.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(7).Height = 31.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(8).Height = 31.0!
        Me.sprPrintConsole_Sheet1.Rows.Get(9).Height = 31.0!
        Me.sprPrintConsole_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Transparent)
        Me.sprPrintConsole_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'picSI
        '
        Me.picSI.BackgroundImage = My.Resources.Resources.TaxProAIR
        Me.picSI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSI.Location = New System.Drawing.Point(611, 490)
        Me.picSI.Margin = New System.Windows.Forms.Padding(4)
        Me.picSI.Name = "picSI"
        Me.picSI.Size = New System.Drawing.Size(30, 24)
        Me.picSI.TabIndex = 0
        Me.picSI.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSI, "Enter Enclosure details to show in statement of income")
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnPt7)
        Me.GroupBox3.Controls.Add(Me.btnITRU)
        Me.GroupBox3.Controls.Add(Me.btnTaxCredit)
        Me.GroupBox3.Controls.Add(Me.txtTaxCredit)
        Me.GroupBox3.Controls.Add(Me.lblTaxCredit)
        Me.GroupBox3.Controls.Add(Me.lblITR)
        Me.GroupBox3.Controls.Add(Me.btnPt6)
        Me.GroupBox3.Controls.Add(Me.btnAOPBOI)
        Me.GroupBox3.Controls.Add(Me.btnPt5)
        Me.GroupBox3.Controls.Add(Me.btnPt4)
        Me.GroupBox3.Controls.Add(Me.btnPt3)
        Me.GroupBox3.Controls.Add(Me.btnPt2)
        Me.GroupBox3.Controls.Add(Me.btnPt1)
        Me.GroupBox3.Controls.Add(Me.btnForm10E)
        Me.GroupBox3.Controls.Add(Me.btnForm16)
        Me.GroupBox3.Controls.Add(Me.btnChallan281)
        Me.GroupBox3.Controls.Add(Me.btnChallan280)
        Me.GroupBox3.Controls.Add(Me.btnReturnOfIncome)
        Me.GroupBox3.Controls.Add(Me.cboReturn)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox3.Location = New System.Drawing.Point(8, 23)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(212, 395)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Return / Challan "
        '
        'btnPt7
        '
        Me.btnPt7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPt7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPt7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPt7.ForeColor = System.Drawing.Color.Indigo
        Me.btnPt7.Location = New System.Drawing.Point(181, 280)
        Me.btnPt7.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPt7.Name = "btnPt7"
        Me.btnPt7.Size = New System.Drawing.Size(25, 28)
        Me.btnPt7.TabIndex = 96
        Me.btnPt7.Text = "7"
        Me.btnPt7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPt7.UseVisualStyleBackColor = True
        Me.btnPt7.Visible = False
        '
        'btnITRU
        '
        Me.btnITRU.BackColor = System.Drawing.SystemColors.Control
        Me.btnITRU.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnITRU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnITRU.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnITRU.ForeColor = System.Drawing.Color.Indigo
        Me.btnITRU.Location = New System.Drawing.Point(10, 166)
        Me.btnITRU.Margin = New System.Windows.Forms.Padding(4)
        Me.btnITRU.Name = "btnITRU"
        Me.btnITRU.Size = New System.Drawing.Size(165, 33)
        Me.btnITRU.TabIndex = 95
        Me.btnITRU.Text = "&ITR-U"
        Me.ToolTip1.SetToolTip(Me.btnITRU, "Click here to Fill ITR-U details after that select ITR-U from list and " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "click on Return of Incom" & _
        "e button to generate XML/Json to Submit DIT.")
        Me.btnITRU.UseVisualStyleBackColor = False
        '
        'btnTaxCredit
        '
        Me.btnTaxCredit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTaxCredit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTaxCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnTaxCredit.Location = New System.Drawing.Point(165, 358)
        Me.btnTaxCredit.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTaxCredit.Name = "btnTaxCredit"
        Me.btnTaxCredit.Size = New System.Drawing.Size(45, 28)
        Me.btnTaxCredit.TabIndex = 94
        Me.btnTaxCredit.Text = ">>"
        Me.ToolTip1.SetToolTip(Me.btnTaxCredit, "Tax Credit Details")
        Me.btnTaxCredit.UseVisualStyleBackColor = True
        '
        'txtTaxCredit
        '
        Me.txtTaxCredit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxCredit.Location = New System.Drawing.Point(15, 360)
        Me.txtTaxCredit.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaxCredit.Name = "txtTaxCredit"
        Me.txtTaxCredit.Size = New System.Drawing.Size(143, 23)
        Me.txtTaxCredit.TabIndex = 32
        Me.txtTaxCredit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTaxCredit
        '
        Me.lblTaxCredit.AutoSize = True
        Me.lblTaxCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxCredit.Location = New System.Drawing.Point(15, 331)
        Me.lblTaxCredit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTaxCredit.Name = "lblTaxCredit"
        Me.lblTaxCredit.Size = New System.Drawing.Size(162, 20)
        Me.lblTaxCredit.TabIndex = 5
        Me.lblTaxCredit.Text = "Tax Credit Allowable"
        '
        'lblITR
        '
        Me.lblITR.AutoSize = True
        Me.lblITR.Location = New System.Drawing.Point(116, 25)
        Me.lblITR.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblITR.Name = "lblITR"
        Me.lblITR.Size = New System.Drawing.Size(66, 17)
        Me.lblITR.TabIndex = 35
        Me.lblITR.Text = "Label49"
        Me.ToolTip1.SetToolTip(Me.lblITR, "ITR saved in Assessee Index.")
        '
        'btnPt6
        '
        Me.btnPt6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPt6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPt6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPt6.ForeColor = System.Drawing.Color.Indigo
        Me.btnPt6.Location = New System.Drawing.Point(179, 240)
        Me.btnPt6.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPt6.Name = "btnPt6"
        Me.btnPt6.Size = New System.Drawing.Size(25, 28)
        Me.btnPt6.TabIndex = 34
        Me.btnPt6.Text = "6"
        Me.btnPt6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPt6.UseVisualStyleBackColor = True
        Me.btnPt6.Visible = False
        '
        'btnAOPBOI
        '
        Me.btnAOPBOI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAOPBOI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAOPBOI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnAOPBOI.ForeColor = System.Drawing.Color.Indigo
        Me.btnAOPBOI.Location = New System.Drawing.Point(10, 276)
        Me.btnAOPBOI.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAOPBOI.Name = "btnAOPBOI"
        Me.btnAOPBOI.Size = New System.Drawing.Size(165, 33)
        Me.btnAOPBOI.TabIndex = 93
        Me.btnAOPBOI.Text = "&AOP / BOI "
        Me.ToolTip1.SetToolTip(Me.btnAOPBOI, "AOP / BOI Cofiguration")
        Me.btnAOPBOI.UseVisualStyleBackColor = True
        Me.btnAOPBOI.Visible = False
        '
        'btnPt5
        '
        Me.btnPt5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPt5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPt5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPt5.ForeColor = System.Drawing.Color.Indigo
        Me.btnPt5.Location = New System.Drawing.Point(179, 206)
        Me.btnPt5.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPt5.Name = "btnPt5"
        Me.btnPt5.Size = New System.Drawing.Size(25, 28)
        Me.btnPt5.TabIndex = 33
        Me.btnPt5.Text = "5"
        Me.btnPt5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPt5.UseVisualStyleBackColor = True
        Me.btnPt5.Visible = False
        '
        'btnPt4
        '
        Me.btnPt4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPt4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPt4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPt4.ForeColor = System.Drawing.Color.Indigo
        Me.btnPt4.Location = New System.Drawing.Point(179, 169)
        Me.btnPt4.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPt4.Name = "btnPt4"
        Me.btnPt4.Size = New System.Drawing.Size(25, 28)
        Me.btnPt4.TabIndex = 32
        Me.btnPt4.Text = "4"
        Me.btnPt4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPt4.UseVisualStyleBackColor = True
        Me.btnPt4.Visible = False
        '
        'btnPt3
        '
        Me.btnPt3.BackColor = System.Drawing.SystemColors.Control
        Me.btnPt3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPt3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPt3.ForeColor = System.Drawing.Color.Indigo
        Me.btnPt3.Location = New System.Drawing.Point(179, 132)
        Me.btnPt3.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPt3.Name = "btnPt3"
        Me.btnPt3.Size = New System.Drawing.Size(25, 28)
        Me.btnPt3.TabIndex = 31
        Me.btnPt3.Text = "3"
        Me.btnPt3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPt3.UseVisualStyleBackColor = False
        Me.btnPt3.Visible = False
        '
        'btnPt2
        '
        Me.btnPt2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPt2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPt2.ForeColor = System.Drawing.Color.Indigo
        Me.btnPt2.Location = New System.Drawing.Point(179, 95)
        Me.btnPt2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPt2.Name = "btnPt2"
        Me.btnPt2.Size = New System.Drawing.Size(25, 28)
        Me.btnPt2.TabIndex = 30
        Me.btnPt2.Text = "2"
        Me.btnPt2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPt2.UseVisualStyleBackColor = True
        Me.btnPt2.Visible = False
        '
        'btnPt1
        '
        Me.btnPt1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPt1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPt1.ForeColor = System.Drawing.Color.Indigo
        Me.btnPt1.Location = New System.Drawing.Point(179, 58)
        Me.btnPt1.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPt1.Name = "btnPt1"
        Me.btnPt1.Size = New System.Drawing.Size(25, 28)
        Me.btnPt1.TabIndex = 29
        Me.btnPt1.Text = "1"
        Me.btnPt1.UseVisualStyleBackColor = True
        Me.btnPt1.Visible = False
        '
        'btnForm10E
        '
        Me.btnForm10E.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnForm10E.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForm10E.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnForm10E.ForeColor = System.Drawing.Color.Indigo
        Me.btnForm10E.Location = New System.Drawing.Point(10, 239)
        Me.btnForm10E.Margin = New System.Windows.Forms.Padding(4)
        Me.btnForm10E.Name = "btnForm10E"
        Me.btnForm10E.Size = New System.Drawing.Size(165, 33)
        Me.btnForm10E.TabIndex = 12
        Me.btnForm10E.Text = "&Form 10E"
        Me.btnForm10E.UseVisualStyleBackColor = True
        Me.btnForm10E.Visible = False
        '
        'btnForm16
        '
        Me.btnForm16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnForm16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForm16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnForm16.ForeColor = System.Drawing.Color.Indigo
        Me.btnForm16.Location = New System.Drawing.Point(10, 202)
        Me.btnForm16.Margin = New System.Windows.Forms.Padding(4)
        Me.btnForm16.Name = "btnForm16"
        Me.btnForm16.Size = New System.Drawing.Size(165, 33)
        Me.btnForm16.TabIndex = 11
        Me.btnForm16.Text = "F&orm 16"
        Me.btnForm16.UseVisualStyleBackColor = True
        Me.btnForm16.Visible = False
        '
        'btnChallan281
        '
        Me.btnChallan281.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnChallan281.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChallan281.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChallan281.ForeColor = System.Drawing.Color.Indigo
        Me.btnChallan281.Location = New System.Drawing.Point(10, 129)
        Me.btnChallan281.Margin = New System.Windows.Forms.Padding(4)
        Me.btnChallan281.Name = "btnChallan281"
        Me.btnChallan281.Size = New System.Drawing.Size(165, 33)
        Me.btnChallan281.TabIndex = 10
        Me.btnChallan281.Text = "C&hallan 281"
        Me.btnChallan281.UseVisualStyleBackColor = True
        '
        'btnChallan280
        '
        Me.btnChallan280.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnChallan280.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChallan280.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChallan280.ForeColor = System.Drawing.Color.Indigo
        Me.btnChallan280.Location = New System.Drawing.Point(10, 92)
        Me.btnChallan280.Margin = New System.Windows.Forms.Padding(4)
        Me.btnChallan280.Name = "btnChallan280"
        Me.btnChallan280.Size = New System.Drawing.Size(165, 33)
        Me.btnChallan280.TabIndex = 9
        Me.btnChallan280.Text = "&Challan 280"
        Me.btnChallan280.UseVisualStyleBackColor = True
        '
        'btnReturnOfIncome
        '
        Me.btnReturnOfIncome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnReturnOfIncome.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReturnOfIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReturnOfIncome.ForeColor = System.Drawing.Color.Indigo
        Me.btnReturnOfIncome.Location = New System.Drawing.Point(10, 55)
        Me.btnReturnOfIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.btnReturnOfIncome.Name = "btnReturnOfIncome"
        Me.btnReturnOfIncome.Size = New System.Drawing.Size(165, 33)
        Me.btnReturnOfIncome.TabIndex = 8
        Me.btnReturnOfIncome.Text = "&Return of Income"
        Me.ToolTip1.SetToolTip(Me.btnReturnOfIncome, "Open Selected ITR Return")
        Me.btnReturnOfIncome.UseVisualStyleBackColor = True
        '
        'cboReturn
        '
        Me.cboReturn.FormattingEnabled = True
        Me.cboReturn.Location = New System.Drawing.Point(8, 21)
        Me.cboReturn.Margin = New System.Windows.Forms.Padding(4)
        Me.cboReturn.Name = "cboReturn"
        Me.cboReturn.Size = New System.Drawing.Size(101, 25)
        Me.cboReturn.TabIndex = 4
        '
        'picEmail
        '
        Me.picEmail.BackgroundImage = My.Resources.Resources.Mail
        Me.picEmail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picEmail.Location = New System.Drawing.Point(647, 490)
        Me.picEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.picEmail.Name = "picEmail"
        Me.picEmail.Size = New System.Drawing.Size(30, 24)
        Me.picEmail.TabIndex = 94
        Me.picEmail.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picEmail, "e-Mail Statement of Income")
        '
        'grbLTCG
        '
        Me.grbLTCG.Controls.Add(Me.Label40)
        Me.grbLTCG.Controls.Add(Me.Label22)
        Me.grbLTCG.Controls.Add(Me.sprLTCG)
        Me.grbLTCG.Location = New System.Drawing.Point(1278, 17)
        Me.grbLTCG.Margin = New System.Windows.Forms.Padding(4)
        Me.grbLTCG.Name = "grbLTCG"
        Me.grbLTCG.Padding = New System.Windows.Forms.Padding(4)
        Me.grbLTCG.Size = New System.Drawing.Size(258, 96)
        Me.grbLTCG.TabIndex = 10
        Me.grbLTCG.TabStop = False
        Me.grbLTCG.Text = "LTCG Tax Details "
        Me.grbLTCG.Visible = False
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Maroon
        Me.Label40.Location = New System.Drawing.Point(12, 304)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(627, 32)
        Me.Label40.TabIndex = 37
        Me.Label40.Text = "From AY 2025-26 On Sale of Listed Securities Taxable amount is after exemption of" & _
        " 1.25 Lakhs u/s 112A"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Maroon
        Me.Label22.Location = New System.Drawing.Point(12, 257)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(627, 32)
        Me.Label22.TabIndex = 36
        Me.Label22.Text = "From AY 2019-20 On Sale of Listed Securities Taxable amount is after exemption of" & _
        " 1 Lakhs u/s 112A"
        '
        'sprLTCG
        '
        Me.sprLTCG.About = "3.0.2004.2005"
        Me.sprLTCG.AccessibleDescription = "sprLTCG, Sheet1, Row 0, Column 0, On Sale of without indexation"
        Me.sprLTCG.BackColor = System.Drawing.Color.Transparent
        Me.sprLTCG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprLTCG.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprLTCG.Location = New System.Drawing.Point(15, 26)
        Me.sprLTCG.Margin = New System.Windows.Forms.Padding(4)
        Me.sprLTCG.Name = "sprLTCG"
        Me.sprLTCG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprLTCG.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprLTCG_Sheet1})
        Me.sprLTCG.Size = New System.Drawing.Size(595, 193)
        Me.sprLTCG.TabIndex = 8
        TipAppearance14.BackColor = System.Drawing.SystemColors.Info
        TipAppearance14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance14.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprLTCG.TextTipAppearance = TipAppearance14
        Me.sprLTCG.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprLTCG.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprLTCG_Sheet1
        '
        Me.sprLTCG_Sheet1.Reset()
        Me.sprLTCG_Sheet1.SheetName = "Sheet1"
        '   formula related properties
        Me.sprLTCG_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprLTCG_Sheet1.ColumnCount = 8
        Me.sprLTCG_Sheet1.RowCount = 6
        Me.sprLTCG_Sheet1.Cells.Get(0, 0).Value = "On Sale of without indexation"
        Me.sprLTCG_Sheet1.Cells.Get(0, 2).Formula = "RC[-1]*RC[1]/100"
        Me.sprLTCG_Sheet1.Cells.Get(0, 2).Value = 0.0R
        Me.sprLTCG_Sheet1.Cells.Get(0, 3).Value = 10
        Me.sprLTCG_Sheet1.Cells.Get(0, 5).Formula = "RC[-1]-RC[-4]"
        Me.sprLTCG_Sheet1.Cells.Get(0, 5).Value = 0.0R
        Me.sprLTCG_Sheet1.Cells.Get(0, 7).Formula = "(RC[-3]-RC[-1])*RC[-4]/100"
        Me.sprLTCG_Sheet1.Cells.Get(0, 7).Value = 0.0R
        Me.sprLTCG_Sheet1.Cells.Get(1, 0).Value = "On Sale of Other Assets"
        Me.sprLTCG_Sheet1.Cells.Get(1, 2).Formula = "RC[-1]*RC[1]/100"
        Me.sprLTCG_Sheet1.Cells.Get(1, 2).Value = 0.0R
        Me.sprLTCG_Sheet1.Cells.Get(1, 3).Value = 20
        Me.sprLTCG_Sheet1.Cells.Get(1, 5).Formula = "RC[-1]-RC[-4]"
        Me.sprLTCG_Sheet1.Cells.Get(1, 5).Value = 0.0R
        Me.sprLTCG_Sheet1.Cells.Get(1, 7).Formula = "(RC[-3]-RC[-1])*RC[-4]/100"
        Me.sprLTCG_Sheet1.Cells.Get(1, 7).Value = 0.0R
        Me.sprLTCG_Sheet1.Cells.Get(2, 0).Value = "On Sale of Listed Securities"
        Me.sprLTCG_Sheet1.Cells.Get(2, 2).Formula = "RC[-1]*RC[1]/100"
        Me.sprLTCG_Sheet1.Cells.Get(2, 2).Value = 0.0R
        Me.sprLTCG_Sheet1.Cells.Get(2, 3).Value = 10
        Me.sprLTCG_Sheet1.Cells.Get(2, 5).Formula = "RC[-1]-RC[-4]"
        Me.sprLTCG_Sheet1.Cells.Get(2, 5).Value = 0.0R
        Me.sprLTCG_Sheet1.Cells.Get(2, 7).Formula = "(RC[-3]-RC[-1])*RC[-4]/100"
        Me.sprLTCG_Sheet1.Cells.Get(2, 7).Value = 0.0R
        Me.sprLTCG_Sheet1.Cells.Get(3, 0).ColumnSpan = 4
        Me.sprLTCG_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprLTCG_Sheet1.Cells.Get(3, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprLTCG_Sheet1.Cells.Get(3, 0).Value = "From AY 2025-26 If date of transfer is after 23-07-2024 as applicable"
        Me.sprLTCG_Sheet1.Cells.Get(4, 0).Locked = False
        Me.sprLTCG_Sheet1.Cells.Get(4, 0).Value = "On Sale of Listed Securities"
        Me.sprLTCG_Sheet1.Cells.Get(4, 2).Value = 0.0R
        Me.sprLTCG_Sheet1.Cells.Get(4, 3).Value = 12.5R
        Me.sprLTCG_Sheet1.Cells.Get(4, 5).Formula = "RC[-1]-RC[-4]"
        Me.sprLTCG_Sheet1.Cells.Get(4, 5).Value = 0.0R
        Me.sprLTCG_Sheet1.Cells.Get(4, 7).Formula = "(RC[-3]-RC[-1])*RC[-4]/100"
        Me.sprLTCG_Sheet1.Cells.Get(4, 7).Value = 0.0R
        Me.sprLTCG_Sheet1.Cells.Get(5, 0).Locked = False
        Me.sprLTCG_Sheet1.Cells.Get(5, 0).Value = "Other Assets"
        Me.sprLTCG_Sheet1.Cells.Get(5, 2).Value = 0.0R
        Me.sprLTCG_Sheet1.Cells.Get(5, 3).Value = 12.5R
        Me.sprLTCG_Sheet1.Cells.Get(5, 5).Formula = "RC[-1]-RC[-4]"
        Me.sprLTCG_Sheet1.Cells.Get(5, 5).Value = 0.0R
        Me.sprLTCG_Sheet1.Cells.Get(5, 7).Formula = "(RC[-3]-RC[-1])*RC[-4]/100"
        Me.sprLTCG_Sheet1.Cells.Get(5, 7).Value = 0.0R
        Me.sprLTCG_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprLTCG_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Taxable LTCG"
        Me.sprLTCG_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Tax"
        Me.sprLTCG_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Rate(%)"
        Me.sprLTCG_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Actual Income"
        Me.sprLTCG_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Exemption limit utilized"
        Me.sprLTCG_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amt to Adj"
        Me.sprLTCG_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Tax to Adj"
        Me.sprLTCG_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprLTCG_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprLTCG_Sheet1.ColumnHeader.Rows.Get(0).Height = 31.0!
        Me.sprLTCG_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprLTCG_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprLTCG_Sheet1.Columns.Get(0).Label = " "
        Me.sprLTCG_Sheet1.Columns.Get(0).Locked = True
        Me.sprLTCG_Sheet1.Columns.Get(0).Width = 190.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        Me.sprLTCG_Sheet1.Columns.Get(1).CellType = NumberCellType2
        Me.sprLTCG_Sheet1.Columns.Get(1).Label = "Taxable LTCG"
        Me.sprLTCG_Sheet1.Columns.Get(1).Locked = True
        Me.sprLTCG_Sheet1.Columns.Get(1).Width = 76.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        Me.sprLTCG_Sheet1.Columns.Get(2).CellType = NumberCellType4
        Me.sprLTCG_Sheet1.Columns.Get(2).Label = "Tax"
        Me.sprLTCG_Sheet1.Columns.Get(2).Locked = True
        Me.sprLTCG_Sheet1.Columns.Get(2).Width = 75.0!
        Me.sprLTCG_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Transparent
        Me.sprLTCG_Sheet1.Columns.Get(3).Label = "Rate(%)"
        Me.sprLTCG_Sheet1.Columns.Get(3).Locked = True
        Me.sprLTCG_Sheet1.Columns.Get(3).Width = 85.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        Me.sprLTCG_Sheet1.Columns.Get(4).CellType = NumberCellType6
        Me.sprLTCG_Sheet1.Columns.Get(4).Label = "Actual Income"
        Me.sprLTCG_Sheet1.Columns.Get(4).Visible = False
        Me.sprLTCG_Sheet1.Columns.Get(4).Width = 164.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        Me.sprLTCG_Sheet1.Columns.Get(5).CellType = NumberCellType8
        Me.sprLTCG_Sheet1.Columns.Get(5).Label = "Exemption limit utilized"
        Me.sprLTCG_Sheet1.Columns.Get(5).Visible = False
        Me.sprLTCG_Sheet1.Columns.Get(5).Width = 178.0!
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -99999999999999.0R
        Me.sprLTCG_Sheet1.Columns.Get(6).CellType = NumberCellType10
        Me.sprLTCG_Sheet1.Columns.Get(6).Label = "Amt to Adj"
        Me.sprLTCG_Sheet1.Columns.Get(6).Visible = False
        Me.sprLTCG_Sheet1.Columns.Get(6).Width = 136.0!
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 999999999999.0R
        NumberCellType23.MinimumValue = -99999999999999.0R
        Me.sprLTCG_Sheet1.Columns.Get(7).CellType = NumberCellType23
        Me.sprLTCG_Sheet1.Columns.Get(7).Label = "Tax to Adj"
        Me.sprLTCG_Sheet1.Columns.Get(7).Visible = False
        Me.sprLTCG_Sheet1.Columns.Get(7).Width = 181.0!

    End Sub

End Class
