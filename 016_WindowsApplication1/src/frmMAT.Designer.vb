<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMAT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMAT))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtTotTax = New System.Windows.Forms.TextBox()
        Me.lblSec = New System.Windows.Forms.Label()
        Me.txtEducess = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSurcharge = New System.Windows.Forms.TextBox()
        Me.lblSurcharge = New System.Windows.Forms.Label()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.btnFillPL = New System.Windows.Forms.Button()
        Me.grpMATOther = New System.Windows.Forms.GroupBox()
        Me.chkMAT3 = New System.Windows.Forms.CheckBox()
        Me.chkMAT2 = New System.Windows.Forms.CheckBox()
        Me.chkMAT1 = New System.Windows.Forms.CheckBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.grb115JC = New System.Windows.Forms.GroupBox()
        Me.txtDed35AD = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDeductionChapVI = New System.Windows.Forms.TextBox()
        Me.txtDeduction10A = New System.Windows.Forms.TextBox()
        Me.txtTotalAdjustment = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtMAT = New System.Windows.Forms.TextBox()
        Me.lblMAT = New System.Windows.Forms.Label()
        Me.txtBookProfit = New System.Windows.Forms.TextBox()
        Me.lblBookProfit115JBAnd115JC = New System.Windows.Forms.Label()
        Me.txtLess = New System.Windows.Forms.TextBox()
        Me.txtAdd = New System.Windows.Forms.TextBox()
        Me.sprBookProfit = New FarPoint.Win.Spread.FpSpread()
        Me.sprBookProfit_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtProvisoAdjustment = New System.Windows.Forms.TextBox()
        Me.txtNetProfit = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblAdj115JB2 = New System.Windows.Forms.Label()
        Me.lblProfitAftTaxOrTotalIncome = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Panel1.SuspendLayout()
        Me.grpMATOther.SuspendLayout()
        Me.grb115JC.SuspendLayout()
        CType(Me.sprBookProfit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBookProfit_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LinkLabel2)
        Me.Panel1.Controls.Add(Me.txtTotTax)
        Me.Panel1.Controls.Add(Me.lblSec)
        Me.Panel1.Controls.Add(Me.txtEducess)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtSurcharge)
        Me.Panel1.Controls.Add(Me.lblSurcharge)
        Me.Panel1.Controls.Add(Me.lblFillFrom)
        Me.Panel1.Controls.Add(Me.btnFillPL)
        Me.Panel1.Controls.Add(Me.grpMATOther)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.grb115JC)
        Me.Panel1.Controls.Add(Me.txtMAT)
        Me.Panel1.Controls.Add(Me.lblMAT)
        Me.Panel1.Controls.Add(Me.txtBookProfit)
        Me.Panel1.Controls.Add(Me.lblBookProfit115JBAnd115JC)
        Me.Panel1.Controls.Add(Me.txtLess)
        Me.Panel1.Controls.Add(Me.txtAdd)
        Me.Panel1.Controls.Add(Me.sprBookProfit)
        Me.Panel1.Controls.Add(Me.txtProvisoAdjustment)
        Me.Panel1.Controls.Add(Me.txtNetProfit)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lblAdj115JB2)
        Me.Panel1.Controls.Add(Me.lblProfitAftTaxOrTotalIncome)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1211, 660)
        Me.Panel1.TabIndex = 0
        '
        'txtTotTax
        '
        Me.txtTotTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotTax.Location = New System.Drawing.Point(743, 418)
        Me.txtTotTax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotTax.Name = "txtTotTax"
        Me.txtTotTax.ReadOnly = True
        Me.txtTotTax.Size = New System.Drawing.Size(135, 24)
        Me.txtTotTax.TabIndex = 43
        Me.txtTotTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSec
        '
        Me.lblSec.AutoSize = True
        Me.lblSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblSec.Location = New System.Drawing.Point(428, 422)
        Me.lblSec.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSec.Name = "lblSec"
        Me.lblSec.Size = New System.Drawing.Size(223, 20)
        Me.lblSec.TabIndex = 42
        Me.lblSec.Text = "Total Tax Payable u/s 115JB"
        '
        'txtEducess
        '
        Me.txtEducess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEducess.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEducess.Location = New System.Drawing.Point(741, 385)
        Me.txtEducess.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEducess.Name = "txtEducess"
        Me.txtEducess.ReadOnly = True
        Me.txtEducess.Size = New System.Drawing.Size(135, 24)
        Me.txtEducess.TabIndex = 41
        Me.txtEducess.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(541, 391)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 20)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Educess Cess"
        '
        'txtSurcharge
        '
        Me.txtSurcharge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSurcharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSurcharge.Location = New System.Drawing.Point(741, 353)
        Me.txtSurcharge.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSurcharge.Name = "txtSurcharge"
        Me.txtSurcharge.ReadOnly = True
        Me.txtSurcharge.Size = New System.Drawing.Size(135, 24)
        Me.txtSurcharge.TabIndex = 39
        Me.txtSurcharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSurcharge
        '
        Me.lblSurcharge.AutoSize = True
        Me.lblSurcharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblSurcharge.Location = New System.Drawing.Point(552, 356)
        Me.lblSurcharge.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSurcharge.Name = "lblSurcharge"
        Me.lblSurcharge.Size = New System.Drawing.Size(108, 20)
        Me.lblSurcharge.TabIndex = 38
        Me.lblSurcharge.Text = "Surcharge @"
        '
        'lblFillFrom
        '
        Me.lblFillFrom.AutoSize = True
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFillFrom.ForeColor = System.Drawing.Color.Maroon
        Me.lblFillFrom.Location = New System.Drawing.Point(740, 7)
        Me.lblFillFrom.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(126, 18)
        Me.lblFillFrom.TabIndex = 37
        Me.lblFillFrom.Text = "Profit After Tax "
        '
        'btnFillPL
        '
        Me.btnFillPL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFillPL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFillPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFillPL.Location = New System.Drawing.Point(496, 2)
        Me.btnFillPL.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFillPL.Name = "btnFillPL"
        Me.btnFillPL.Size = New System.Drawing.Size(181, 31)
        Me.btnFillPL.TabIndex = 36
        Me.btnFillPL.Text = "&Fill From P&&L A/c"
        Me.ToolTip1.SetToolTip(Me.btnFillPL, "Fill data from Profit and Loss A/c details if entered in Financial DeskTop.")
        Me.btnFillPL.UseVisualStyleBackColor = True
        '
        'grpMATOther
        '
        Me.grpMATOther.Controls.Add(Me.chkMAT3)
        Me.grpMATOther.Controls.Add(Me.chkMAT2)
        Me.grpMATOther.Controls.Add(Me.chkMAT1)
        Me.grpMATOther.Location = New System.Drawing.Point(5, 454)
        Me.grpMATOther.Margin = New System.Windows.Forms.Padding(4)
        Me.grpMATOther.Name = "grpMATOther"
        Me.grpMATOther.Padding = New System.Windows.Forms.Padding(4)
        Me.grpMATOther.Size = New System.Drawing.Size(1191, 151)
        Me.grpMATOther.TabIndex = 34
        Me.grpMATOther.TabStop = False
        '
        'chkMAT3
        '
        Me.chkMAT3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMAT3.Location = New System.Drawing.Point(12, 78)
        Me.chkMAT3.Margin = New System.Windows.Forms.Padding(4)
        Me.chkMAT3.Name = "chkMAT3"
        Me.chkMAT3.Size = New System.Drawing.Size(1148, 66)
        Me.chkMAT3.TabIndex = 5
        Me.chkMAT3.Text = resources.GetString("chkMAT3.Text")
        Me.chkMAT3.UseVisualStyleBackColor = True
        '
        'chkMAT2
        '
        Me.chkMAT2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMAT2.Location = New System.Drawing.Point(15, 49)
        Me.chkMAT2.Margin = New System.Windows.Forms.Padding(4)
        Me.chkMAT2.Name = "chkMAT2"
        Me.chkMAT2.Size = New System.Drawing.Size(1145, 23)
        Me.chkMAT2.TabIndex = 4
        Me.chkMAT2.Text = "2. If 1 is no, whether Profit and Loss Account is prepared in accordance with the " & _
    "provisions of the Act governing such Company."
        Me.chkMAT2.UseVisualStyleBackColor = True
        '
        'chkMAT1
        '
        Me.chkMAT1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMAT1.Location = New System.Drawing.Point(12, 17)
        Me.chkMAT1.Margin = New System.Windows.Forms.Padding(4)
        Me.chkMAT1.Name = "chkMAT1"
        Me.chkMAT1.Size = New System.Drawing.Size(1148, 28)
        Me.chkMAT1.TabIndex = 3
        Me.chkMAT1.Text = "1. Whether the Profit and Loss Account is prepared in accordance with the provisio" & _
    "ns of Parts II of Schedule VI to the Companies Act, 2013."
        Me.chkMAT1.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(615, 613)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(85, 33)
        Me.btnClose.TabIndex = 33
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(517, 613)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(85, 33)
        Me.btnSave.TabIndex = 32
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'grb115JC
        '
        Me.grb115JC.Controls.Add(Me.txtDed35AD)
        Me.grb115JC.Controls.Add(Me.Label4)
        Me.grb115JC.Controls.Add(Me.txtDeductionChapVI)
        Me.grb115JC.Controls.Add(Me.txtDeduction10A)
        Me.grb115JC.Controls.Add(Me.txtTotalAdjustment)
        Me.grb115JC.Controls.Add(Me.Label8)
        Me.grb115JC.Controls.Add(Me.Label7)
        Me.grb115JC.Controls.Add(Me.Label6)
        Me.grb115JC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grb115JC.Location = New System.Drawing.Point(5, 92)
        Me.grb115JC.Margin = New System.Windows.Forms.Padding(4)
        Me.grb115JC.Name = "grb115JC"
        Me.grb115JC.Padding = New System.Windows.Forms.Padding(4)
        Me.grb115JC.Size = New System.Drawing.Size(883, 165)
        Me.grb115JC.TabIndex = 16
        Me.grb115JC.TabStop = False
        Me.grb115JC.Text = "Adjustment as per section 115JC(2)"
        Me.grb115JC.Visible = False
        '
        'txtDed35AD
        '
        Me.txtDed35AD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDed35AD.Location = New System.Drawing.Point(737, 126)
        Me.txtDed35AD.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDed35AD.Name = "txtDed35AD"
        Me.txtDed35AD.Size = New System.Drawing.Size(135, 23)
        Me.txtDed35AD.TabIndex = 10
        Me.txtDed35AD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label4.Location = New System.Drawing.Point(12, 116)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(661, 43)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "c) Deduction claimed u/s 35AD as reduced by the amount of depreciation on asset o" & _
    "n which such deduction is claimed"
        '
        'txtDeductionChapVI
        '
        Me.txtDeductionChapVI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeductionChapVI.Location = New System.Drawing.Point(737, 47)
        Me.txtDeductionChapVI.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDeductionChapVI.Name = "txtDeductionChapVI"
        Me.txtDeductionChapVI.ReadOnly = True
        Me.txtDeductionChapVI.Size = New System.Drawing.Size(135, 23)
        Me.txtDeductionChapVI.TabIndex = 8
        Me.txtDeductionChapVI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDeduction10A
        '
        Me.txtDeduction10A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeduction10A.Location = New System.Drawing.Point(737, 86)
        Me.txtDeduction10A.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDeduction10A.Name = "txtDeduction10A"
        Me.txtDeduction10A.ReadOnly = True
        Me.txtDeduction10A.Size = New System.Drawing.Size(135, 23)
        Me.txtDeduction10A.TabIndex = 7
        Me.txtDeduction10A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalAdjustment
        '
        Me.txtTotalAdjustment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalAdjustment.Location = New System.Drawing.Point(737, 165)
        Me.txtTotalAdjustment.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalAdjustment.Name = "txtTotalAdjustment"
        Me.txtTotalAdjustment.ReadOnly = True
        Me.txtTotalAdjustment.Size = New System.Drawing.Size(135, 23)
        Me.txtTotalAdjustment.TabIndex = 6
        Me.txtTotalAdjustment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label8.Location = New System.Drawing.Point(11, 167)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(200, 20)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "d) Total Adjustment (a+b)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label7.Location = New System.Drawing.Point(12, 85)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(244, 20)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "b) Deduction Claimed u/s 10AA"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label6.Location = New System.Drawing.Point(9, 31)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(711, 44)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "a ) Deduction Claimed under any section (other than Sec. 80P) included in Chapter" & _
    " VI-A " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "under the heading ""C - Deductions in respect of certain incomes"" (i.e. Se" & _
    "c. 80H to 80RRB)"
        '
        'txtMAT
        '
        Me.txtMAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMAT.Location = New System.Drawing.Point(743, 321)
        Me.txtMAT.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMAT.Name = "txtMAT"
        Me.txtMAT.ReadOnly = True
        Me.txtMAT.Size = New System.Drawing.Size(135, 24)
        Me.txtMAT.TabIndex = 13
        Me.txtMAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMAT
        '
        Me.lblMAT.AutoSize = True
        Me.lblMAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblMAT.Location = New System.Drawing.Point(389, 326)
        Me.lblMAT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMAT.Name = "lblMAT"
        Me.lblMAT.Size = New System.Drawing.Size(266, 20)
        Me.lblMAT.TabIndex = 12
        Me.lblMAT.Text = "Minimum Alternative Tax @ 18.5%"
        '
        'txtBookProfit
        '
        Me.txtBookProfit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBookProfit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBookProfit.Location = New System.Drawing.Point(743, 292)
        Me.txtBookProfit.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBookProfit.Name = "txtBookProfit"
        Me.txtBookProfit.ReadOnly = True
        Me.txtBookProfit.Size = New System.Drawing.Size(135, 24)
        Me.txtBookProfit.TabIndex = 11
        Me.txtBookProfit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBookProfit115JBAnd115JC
        '
        Me.lblBookProfit115JBAnd115JC.AutoSize = True
        Me.lblBookProfit115JBAnd115JC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblBookProfit115JBAnd115JC.Location = New System.Drawing.Point(427, 294)
        Me.lblBookProfit115JBAnd115JC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBookProfit115JBAnd115JC.Name = "lblBookProfit115JBAnd115JC"
        Me.lblBookProfit115JBAnd115JC.Size = New System.Drawing.Size(232, 20)
        Me.lblBookProfit115JBAnd115JC.TabIndex = 10
        Me.lblBookProfit115JBAnd115JC.Text = "Book profit as per sec 115 JB"
        Me.lblBookProfit115JBAnd115JC.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLess
        '
        Me.txtLess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLess.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLess.Location = New System.Drawing.Point(743, 262)
        Me.txtLess.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLess.Name = "txtLess"
        Me.txtLess.ReadOnly = True
        Me.txtLess.Size = New System.Drawing.Size(135, 24)
        Me.txtLess.TabIndex = 9
        Me.txtLess.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAdd
        '
        Me.txtAdd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdd.Location = New System.Drawing.Point(337, 262)
        Me.txtAdd.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAdd.Name = "txtAdd"
        Me.txtAdd.ReadOnly = True
        Me.txtAdd.Size = New System.Drawing.Size(137, 24)
        Me.txtAdd.TabIndex = 8
        Me.txtAdd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sprBookProfit
        '
        Me.sprBookProfit.About = "3.0.2004.2005"
        Me.sprBookProfit.AccessibleDescription = "sprBookProfit, Sheet1, Row 0, Column 0, "
        Me.sprBookProfit.BackColor = System.Drawing.Color.Transparent
        Me.sprBookProfit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprBookProfit.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprBookProfit.EditModeReplace = True
        Me.sprBookProfit.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBookProfit.Location = New System.Drawing.Point(5, 110)
        Me.sprBookProfit.Margin = New System.Windows.Forms.Padding(4)
        Me.sprBookProfit.Name = "sprBookProfit"
        Me.sprBookProfit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBookProfit.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBookProfit_Sheet1})
        Me.sprBookProfit.Size = New System.Drawing.Size(882, 150)
        Me.sprBookProfit.TabIndex = 7
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBookProfit.TextTipAppearance = TipAppearance1
        Me.sprBookProfit.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.sprBookProfit.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBookProfit.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprBookProfit_Sheet1
        '
        Me.sprBookProfit_Sheet1.Reset()
        Me.sprBookProfit_Sheet1.SheetName = "Sheet1"
        Me.sprBookProfit_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBookProfit_Sheet1.ColumnCount = 4
        Me.sprBookProfit_Sheet1.RowCount = 5
        Me.sprBookProfit_Sheet1.Cells.Get(0, 2).Value = ""
        Me.sprBookProfit_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Positive Adjustement"
        Me.sprBookProfit_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprBookProfit_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Negative Adjustement"
        Me.sprBookProfit_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount"
        Me.sprBookProfit_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBookProfit_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Editable = True
        ComboBoxCellType1.Items = New String() {"Income-tax paid or payable or its provision including the amount of deferred tax and " & _
        "the provision thereof", "Reserve (except reserve under section 33AC)", "Provisions for unascertained liability", "Provisions for losses of subsidiary companies", "Dividend paid or proposed", "Expenditure related to exempt income under sections 10, 11 or 12 [exempt incom" & _
        "e excludes income exempt under section 10(38)]", "Expenditure related to share in income of AOP/ BOI on which no income-tax is payable" & _
        " as per section 86", "Expenditure in case of foreign company referred to in clause (fb) of explanation 1" & _
        " to section 115JB", "Notional loss on transfer of certain capital assets or units referred to in clause" & _
        " (fc) of explanation 1 to section 115JB", "Expenditure relatable to income by way of royalty in respect of patent chargeable to tax" & _
        " u/s 115BBF", "Depreciation attributable to revaluation of assets", "Expenditure on interest, royalty, fees for technical services", "Gain on transfer of units referred to in clause (k) of explanation 1 to section " & _
        "115JB", "Long Term Capital Gain exempt u/s 10(38) to the extent not included in net profit", "Revaluation of Reserve", "Provision of Diminution of value of Asset", "Others (Specify)"}
        ComboBoxCellType1.ListWidth = 0
        ComboBoxCellType1.MaxDrop = 15
        ComboBoxCellType1.MaxLength = 1000
        Me.sprBookProfit_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprBookProfit_Sheet1.Columns.Get(0).Label = "Positive Adjustement"
        Me.sprBookProfit_Sheet1.Columns.Get(0).Width = 223.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        NumberCellType1.ShowSeparator = True
        Me.sprBookProfit_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.sprBookProfit_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprBookProfit_Sheet1.Columns.Get(1).Width = 100.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Editable = True
        ComboBoxCellType2.Items = New String() {"Amount withdrawn from reserve or provisions if credited to Profit and Loss account", "Amount withdrawn from revaluation reserve and credited to profit and loss account" & _
        " to the extent it does not exceed the amount of depreciation attributable to reva" & _
        "luation of asset", "Capital gains arising on transactions in securities", "Deferred Tax", "Depreciation attributable to revaluation of asset", "Gain on transfer of units", "Income exempt under sections 10, 11 or 12 [exempt income excludes income exempt u" & _
        "/s 10(38)]", "Income in case of foreign company referred to in clause (iid) of explanation 1 to sect" & _
        "ion 115JB", "Income by way" & Global.Microsoft.VisualBasic.ChrW(160) & " royalty" & Global.Microsoft.VisualBasic.ChrW(160) & " on Patent u/s 115BBF", "Loss on transfer of units", "Loss brought forward or unabsorbed depreciation whichever is less", "Loss on transfer of units referred to in clause (iif) of explanation 1 to section " & _
        "115JB", "Notional gain on transfer of certain capital assets or units referred to in clause (iie)" & _
        " of explanation 1 to section 115JB", "Notional gain from change carrying units", "Profit of sick industrial company till net worth is equal to or exceeds accumulated l" & _
        "osses", "Profit of sick industrial company till net worth is equal to or exceeds accumulated l" & _
        "osses", "Share in income of AOP/ BOI on which no income-tax is payable as per section 86 credit" & _
        "ed to Profit and Loss account", "Interest,royalty or technical fees chargeable to tax u/s 115A to 115BBE", "Income by way of royalty referred to in clause (iig) of explanation 1 to section " & _
        "115JB", "Others (Specify)"}
        ComboBoxCellType2.ListWidth = 0
        ComboBoxCellType2.MaxDrop = 15
        ComboBoxCellType2.MaxLength = 1000
        Me.sprBookProfit_Sheet1.Columns.Get(2).CellType = ComboBoxCellType2
        Me.sprBookProfit_Sheet1.Columns.Get(2).Label = "Negative Adjustement"
        Me.sprBookProfit_Sheet1.Columns.Get(2).Width = 192.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.ShowSeparator = True
        Me.sprBookProfit_Sheet1.Columns.Get(3).CellType = NumberCellType2
        Me.sprBookProfit_Sheet1.Columns.Get(3).Label = "Amount"
        Me.sprBookProfit_Sheet1.Columns.Get(3).Width = 100.0!
        Me.sprBookProfit_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprBookProfit_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprBookProfit_Sheet1.RowHeader.Columns.Get(0).Width = 24.0!
        Me.sprBookProfit_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBookProfit_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprBookProfit_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprBookProfit_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprBookProfit_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtProvisoAdjustment
        '
        Me.txtProvisoAdjustment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProvisoAdjustment.Location = New System.Drawing.Point(743, 63)
        Me.txtProvisoAdjustment.Margin = New System.Windows.Forms.Padding(4)
        Me.txtProvisoAdjustment.Name = "txtProvisoAdjustment"
        Me.txtProvisoAdjustment.Size = New System.Drawing.Size(135, 26)
        Me.txtProvisoAdjustment.TabIndex = 6
        Me.txtProvisoAdjustment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNetProfit
        '
        Me.txtNetProfit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetProfit.Location = New System.Drawing.Point(743, 32)
        Me.txtNetProfit.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNetProfit.Name = "txtNetProfit"
        Me.txtNetProfit.Size = New System.Drawing.Size(135, 26)
        Me.txtNetProfit.TabIndex = 5
        Me.txtNetProfit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(156, 89)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(391, 18)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "&Adjustments - vide Explanation to section 115JB(2)"
        '
        'lblAdj115JB2
        '
        Me.lblAdj115JB2.AutoSize = True
        Me.lblAdj115JB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdj115JB2.Location = New System.Drawing.Point(13, 63)
        Me.lblAdj115JB2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAdj115JB2.Name = "lblAdj115JB2"
        Me.lblAdj115JB2.Size = New System.Drawing.Size(473, 20)
        Me.lblAdj115JB2.TabIndex = 1
        Me.lblAdj115JB2.Text = "Adjustments vide first and second proviso to section 115JB(2)"
        '
        'lblProfitAftTaxOrTotalIncome
        '
        Me.lblProfitAftTaxOrTotalIncome.AutoSize = True
        Me.lblProfitAftTaxOrTotalIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfitAftTaxOrTotalIncome.Location = New System.Drawing.Point(17, 37)
        Me.lblProfitAftTaxOrTotalIncome.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblProfitAftTaxOrTotalIncome.Name = "lblProfitAftTaxOrTotalIncome"
        Me.lblProfitAftTaxOrTotalIncome.Size = New System.Drawing.Size(429, 20)
        Me.lblProfitAftTaxOrTotalIncome.TabIndex = 0
        Me.lblProfitAftTaxOrTotalIncome.Text = "Profit After Tax as shown in the Profit and Loss Account"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(318, 9)
        Me.LinkLabel2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(77, 17)
        Me.LinkLabel2.TabIndex = 430
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "MAT/AMT"
        Me.ToolTip1.SetToolTip(Me.LinkLabel2, "Click here for MAT/AMT info")
        '
        'frmMAT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1211, 660)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMAT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT - MAT / AMT"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpMATOther.ResumeLayout(False)
        Me.grb115JC.ResumeLayout(False)
        Me.grb115JC.PerformLayout()
        CType(Me.sprBookProfit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBookProfit_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblAdj115JB2 As System.Windows.Forms.Label
    Friend WithEvents lblProfitAftTaxOrTotalIncome As System.Windows.Forms.Label
    Friend WithEvents sprBookProfit As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBookProfit_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtProvisoAdjustment As System.Windows.Forms.TextBox
    Friend WithEvents txtNetProfit As System.Windows.Forms.TextBox
    Friend WithEvents txtLess As System.Windows.Forms.TextBox
    Friend WithEvents txtAdd As System.Windows.Forms.TextBox
    Friend WithEvents txtMAT As System.Windows.Forms.TextBox
    Friend WithEvents lblMAT As System.Windows.Forms.Label
    Friend WithEvents txtBookProfit As System.Windows.Forms.TextBox
    Friend WithEvents lblBookProfit115JBAnd115JC As System.Windows.Forms.Label
    Friend WithEvents grb115JC As System.Windows.Forms.GroupBox
    Friend WithEvents txtDeductionChapVI As System.Windows.Forms.TextBox
    Friend WithEvents txtDeduction10A As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalAdjustment As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents grpMATOther As System.Windows.Forms.GroupBox
    Friend WithEvents chkMAT1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMAT3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMAT2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnFillPL As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDed35AD As System.Windows.Forms.TextBox
    Friend WithEvents txtSurcharge As System.Windows.Forms.TextBox
    Friend WithEvents lblSurcharge As System.Windows.Forms.Label
    Friend WithEvents txtTotTax As System.Windows.Forms.TextBox
    Friend WithEvents lblSec As System.Windows.Forms.Label
    Friend WithEvents txtEducess As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
End Class
