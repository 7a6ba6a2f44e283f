Partial Class frmUtilizationOfFund
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.txtSchAIInterest.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIInterest.TabIndex = 46
        Me.txtSchAIInterest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSchAIDivident.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIDivident.Location = New System.Drawing.Point(456, 177)
        Me.txtSchAIDivident.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIDivident.Name = "txtSchAIDivident"
        Me.txtSchAIDivident.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIDivident.TabIndex = 45
        Me.txtSchAIDivident.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSchAIComm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIComm.Location = New System.Drawing.Point(456, 146)
        Me.txtSchAIComm.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIComm.Name = "txtSchAIComm"
        Me.txtSchAIComm.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIComm.TabIndex = 44
        Me.txtSchAIComm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSchAIRent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIRent.Location = New System.Drawing.Point(456, 116)
        Me.txtSchAIRent.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIRent.Name = "txtSchAIRent"
        Me.txtSchAIRent.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIRent.TabIndex = 43
        Me.txtSchAIRent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSchAIIncidental.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIIncidental.Location = New System.Drawing.Point(456, 84)
        Me.txtSchAIIncidental.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIIncidental.Name = "txtSchAIIncidental"
        Me.txtSchAIIncidental.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIIncidental.TabIndex = 42
        Me.txtSchAIIncidental.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSchAIRec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchAIRec.Location = New System.Drawing.Point(456, 52)
        Me.txtSchAIRec.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchAIRec.Name = "txtSchAIRec"
        Me.txtSchAIRec.Size = New System.Drawing.Size(133, 26)
        Me.txtSchAIRec.TabIndex = 41
        Me.txtSchAIRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(16, 343)
        Me.Label87.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(46, 20)
        Me.Label87.TabIndex = 40
        Me.Label87.Text = "Total"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(16, 238)
        Me.Label86.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(149, 20)
        Me.Label86.TabIndex = 39
        Me.Label86.Text = "Agriculture Income"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(16, 207)
        Me.Label85.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(124, 20)
        Me.Label85.TabIndex = 38
        Me.Label85.Text = "Interest Income"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(16, 145)
        Me.Label84.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(102, 20)
        Me.Label84.TabIndex = 37
        Me.Label84.Text = "Commission"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(16, 86)
        Me.Label83.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(240, 20)
        Me.Label83.TabIndex = 36
        Me.Label83.Text = "Receipts from incidental object"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(16, 180)
        Me.Label82.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(129, 20)
        Me.Label82.TabIndex = 35
        Me.Label82.Text = "Divident Income"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(16, 113)
        Me.Label80.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(44, 20)
        Me.Label80.TabIndex = 33
        Me.Label80.Text = "Rent"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(16, 54)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(214, 20)
        Me.Label35.TabIndex = 32
        Me.Label35.Text = "Receipts from main objects"
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(9, 4)
        Me.Label74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(1072, 54)
        Me.Label74.TabIndex = 30
        Me.Label74.Text = resources.GetString("Label74.Text")
        '
        'mskDate9A
        '
        Me.mskDate9A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskDate9A.Location = New System.Drawing.Point(880, 327)
        Me.mskDate9A.Margin = New System.Windows.Forms.Padding(4)
        Me.mskDate9A.Mask = "##/##/####"
        Me.mskDate9A.Name = "mskDate9A"
        Me.mskDate9A.Size = New System.Drawing.Size(133, 26)
        Me.mskDate9A.TabIndex = 322
        '
        'Label640
        '
        Me.Label640.AutoSize = True
        Me.Label640.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label640.Location = New System.Drawing.Point(269, 330)
        Me.Label640.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label640.Name = "Label640"
        Me.Label640.Size = New System.Drawing.Size(443, 20)
        Me.Label640.TabIndex = 321
        Me.Label640.Text = "(b)   If yes, date of furnishing Form No. 9A (DD/MM/YYYY)"
        '
        'grbEC
        '
        Me.grbEC.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grbEC.Controls.Add(Me.btnECClose)
        Me.grbEC.Controls.Add(Me.txtSchECTotal2)
        Me.grbEC.Controls.Add(Me.txtSchECConsi2)
        Me.grbEC.Controls.Add(Me.txtSchECExempt2)
        Me.grbEC.Controls.Add(Me.txtNetTrasferCapAsst2)
        Me.grbEC.Controls.Add(Me.txtCapTotal2)
        Me.grbEC.Controls.Add(Me.txtSchECCapAsset2)
        Me.grbEC.Controls.Add(Me.txtSchECCapitalWork2)
        Me.grbEC.Controls.Add(Me.Label699)
        Me.grbEC.Controls.Add(Me.Label698)
        Me.grbEC.Controls.Add(Me.btnECExpenses)
        Me.grbEC.Controls.Add(Me.txtSchECTotal)
        Me.grbEC.Controls.Add(Me.txtSchECDesc)
        Me.grbEC.Controls.Add(Me.txtSchECConsi)
        Me.grbEC.Controls.Add(Me.txtSchECExempt)
        Me.grbEC.Controls.Add(Me.txtNetTrasferCapAsst)
        Me.grbEC.Controls.Add(Me.txtCapTotal)
        Me.grbEC.Controls.Add(Me.txtSchECCapAsset)
        Me.grbEC.Controls.Add(Me.txtSchECCapitalWork)
        Me.grbEC.Controls.Add(Me.Label73)
        Me.grbEC.Controls.Add(Me.Label71)
        Me.grbEC.Controls.Add(Me.Label70)
        Me.grbEC.Controls.Add(Me.Label69)
        Me.grbEC.Controls.Add(Me.Label68)
        Me.grbEC.Controls.Add(Me.Label66)
        Me.grbEC.Controls.Add(Me.Label49)
        Me.grbEC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbEC.Location = New System.Drawing.Point(1201, 172)
        Me.grbEC.Margin = New System.Windows.Forms.Padding(4)
        Me.grbEC.Name = "grbEC"
        Me.grbEC.Padding = New System.Windows.Forms.Padding(4)
        Me.grbEC.Size = New System.Drawing.Size(80, 41)
        Me.grbEC.TabIndex = 26
        Me.grbEC.TabStop = False
        Me.grbEC.Text = "Schedule EC - Amount applied to charitable or religious purposes in India during " &
    "the previous year–Capital Account [excluding application from borrowed funds an" &
    "d amount exempt u/s 11(1A)]"
        Me.grbEC.Visible = False
        '
        'btnECClose
        '
        Me.btnECClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnECClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnECClose.Location = New System.Drawing.Point(468, 430)
        Me.btnECClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnECClose.Name = "btnECClose"
        Me.btnECClose.Size = New System.Drawing.Size(155, 31)
        Me.btnECClose.TabIndex = 34
        Me.btnECClose.Text = "&Close"
        Me.btnECClose.UseVisualStyleBackColor = True
        '
        'txtSchECTotal2
        '
        Me.txtSchECTotal2.Location = New System.Drawing.Point(980, 372)
        Me.txtSchECTotal2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchECTotal2.Name = "txtSchECTotal2"
        Me.txtSchECTotal2.ReadOnly = True
        Me.txtSchECTotal2.Size = New System.Drawing.Size(132, 24)
        Me.txtSchECTotal2.TabIndex = 33
        Me.txtSchECTotal2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchECConsi2
        '
        Me.txtSchECConsi2.Location = New System.Drawing.Point(987, 282)
        Me.txtSchECConsi2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchECConsi2.Name = "txtSchECConsi2"
        Me.txtSchECConsi2.ReadOnly = True
        Me.txtSchECConsi2.Size = New System.Drawing.Size(132, 24)
        Me.txtSchECConsi2.TabIndex = 32
        Me.txtSchECConsi2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchECExempt2
        '
        Me.txtSchECExempt2.Location = New System.Drawing.Point(987, 247)
        Me.txtSchECExempt2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchECExempt2.Name = "txtSchECExempt2"
        Me.txtSchECExempt2.Size = New System.Drawing.Size(132, 24)
        Me.txtSchECExempt2.TabIndex = 31
        Me.txtSchECExempt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNetTrasferCapAsst2
        '
        Me.txtNetTrasferCapAsst2.Location = New System.Drawing.Point(987, 214)
        Me.txtNetTrasferCapAsst2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNetTrasferCapAsst2.Name = "txtNetTrasferCapAsst2"
        Me.txtNetTrasferCapAsst2.Size = New System.Drawing.Size(132, 24)
        Me.txtNetTrasferCapAsst2.TabIndex = 30
        Me.txtNetTrasferCapAsst2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCapTotal2
        '
        Me.txtCapTotal2.Location = New System.Drawing.Point(987, 150)
        Me.txtCapTotal2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCapTotal2.Name = "txtCapTotal2"
        Me.txtCapTotal2.ReadOnly = True
        Me.txtCapTotal2.Size = New System.Drawing.Size(132, 24)
        Me.txtCapTotal2.TabIndex = 29
        Me.txtCapTotal2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchECCapAsset2
        '
        Me.txtSchECCapAsset2.Location = New System.Drawing.Point(987, 117)
        Me.txtSchECCapAsset2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchECCapAsset2.Name = "txtSchECCapAsset2"
        Me.txtSchECCapAsset2.Size = New System.Drawing.Size(132, 24)
        Me.txtSchECCapAsset2.TabIndex = 28
        Me.txtSchECCapAsset2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchECCapitalWork2
        '
        Me.txtSchECCapitalWork2.Location = New System.Drawing.Point(987, 85)
        Me.txtSchECCapitalWork2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchECCapitalWork2.Name = "txtSchECCapitalWork2"
        Me.txtSchECCapitalWork2.Size = New System.Drawing.Size(132, 24)
        Me.txtSchECCapitalWork2.TabIndex = 27
        Me.txtSchECCapitalWork2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label699
        '
        Me.Label699.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label699.Location = New System.Drawing.Point(927, 26)
        Me.Label699.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label699.Name = "Label699"
        Me.Label699.Size = New System.Drawing.Size(304, 48)
        Me.Label699.TabIndex = 21
        Me.Label699.Text = "Utilisation of surplus accumulated during earlier years (B)"
        '
        'Label698
        '
        Me.Label698.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label698.Location = New System.Drawing.Point(660, 27)
        Me.Label698.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label698.Name = "Label698"
        Me.Label698.Size = New System.Drawing.Size(257, 42)
        Me.Label698.TabIndex = 20
        Me.Label698.Text = "Out of income derived during the previous year(A)"
        '
        'btnECExpenses
        '
        Me.btnECExpenses.Location = New System.Drawing.Point(13, 327)
        Me.btnECExpenses.Margin = New System.Windows.Forms.Padding(4)
        Me.btnECExpenses.Name = "btnECExpenses"
        Me.btnECExpenses.Size = New System.Drawing.Size(499, 32)
        Me.btnECExpenses.TabIndex = 16
        Me.btnECExpenses.Text = "7. Other capital expenses (Click here to enter details)" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.btnECExpenses.UseVisualStyleBackColor = True
        '
        'txtSchECTotal
        '
        Me.txtSchECTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchECTotal.Location = New System.Drawing.Point(740, 374)
        Me.txtSchECTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchECTotal.Name = "txtSchECTotal"
        Me.txtSchECTotal.ReadOnly = True
        Me.txtSchECTotal.Size = New System.Drawing.Size(133, 24)
        Me.txtSchECTotal.TabIndex = 15
        Me.txtSchECTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchECDesc
        '
        Me.txtSchECDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchECDesc.Location = New System.Drawing.Point(740, 342)
        Me.txtSchECDesc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchECDesc.Name = "txtSchECDesc"
        Me.txtSchECDesc.ReadOnly = True
        Me.txtSchECDesc.Size = New System.Drawing.Size(133, 24)
        Me.txtSchECDesc.TabIndex = 14
        Me.txtSchECDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchECConsi
        '
        Me.txtSchECConsi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchECConsi.Location = New System.Drawing.Point(740, 282)
        Me.txtSchECConsi.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchECConsi.Name = "txtSchECConsi"
        Me.txtSchECConsi.ReadOnly = True
        Me.txtSchECConsi.Size = New System.Drawing.Size(133, 24)
        Me.txtSchECConsi.TabIndex = 13
        Me.txtSchECConsi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchECExempt
        '
        Me.txtSchECExempt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchECExempt.Location = New System.Drawing.Point(740, 251)
        Me.txtSchECExempt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchECExempt.Name = "txtSchECExempt"
        Me.txtSchECExempt.Size = New System.Drawing.Size(133, 24)
        Me.txtSchECExempt.TabIndex = 12
        Me.txtSchECExempt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNetTrasferCapAsst
        '
        Me.txtNetTrasferCapAsst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetTrasferCapAsst.Location = New System.Drawing.Point(740, 219)
        Me.txtNetTrasferCapAsst.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNetTrasferCapAsst.Name = "txtNetTrasferCapAsst"
        Me.txtNetTrasferCapAsst.Size = New System.Drawing.Size(133, 24)
        Me.txtNetTrasferCapAsst.TabIndex = 11
        Me.txtNetTrasferCapAsst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCapTotal
        '
        Me.txtCapTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCapTotal.Location = New System.Drawing.Point(740, 155)
        Me.txtCapTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCapTotal.Name = "txtCapTotal"
        Me.txtCapTotal.ReadOnly = True
        Me.txtCapTotal.Size = New System.Drawing.Size(133, 24)
        Me.txtCapTotal.TabIndex = 10
        Me.txtCapTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchECCapAsset
        '
        Me.txtSchECCapAsset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchECCapAsset.Location = New System.Drawing.Point(740, 118)
        Me.txtSchECCapAsset.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchECCapAsset.Name = "txtSchECCapAsset"
        Me.txtSchECCapAsset.Size = New System.Drawing.Size(133, 24)
        Me.txtSchECCapAsset.TabIndex = 9
        Me.txtSchECCapAsset.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSchECCapitalWork
        '
        Me.txtSchECCapitalWork.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchECCapitalWork.Location = New System.Drawing.Point(740, 87)
        Me.txtSchECCapitalWork.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSchECCapitalWork.Name = "txtSchECCapitalWork"
        Me.txtSchECCapitalWork.Size = New System.Drawing.Size(133, 24)
        Me.txtSchECCapitalWork.TabIndex = 8
        Me.txtSchECCapitalWork.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(8, 369)
        Me.Label73.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(138, 20)
        Me.Label73.TabIndex = 7
        Me.Label73.Text = "8.Total (3 – 6 + 7)"
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(8, 274)
        Me.Label71.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(559, 41)
        Me.Label71.TabIndex = 5
        Me.Label71.Text = "6. Net consideration on transfer of capital asset excluding amount exempt u/s 11(" &
    "1A) (4 - 5) (take 6 as nil, if negative)"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(8, 245)
        Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(188, 20)
        Me.Label70.TabIndex = 4
        Me.Label70.Text = "5. Exemption u/s 11(1A)"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(4, 215)
        Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(363, 20)
        Me.Label69.TabIndex = 3
        Me.Label69.Text = "4. Net consideration on transfer of capital asset"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(8, 172)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(119, 20)
        Me.Label68.TabIndex = 2
        Me.Label68.Text = "3. Total (1 + 2)"
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(4, 119)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(629, 49)
        Me.Label66.TabIndex = 1
        Me.Label66.Text = "2. Acquisition of capital asset (not claimed earlier as application of income and" &
    " for which exemption u/s 11(1A) has not been claimed)"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(4, 90)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(705, 20)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "1. Addition to Capital work in progress (for which exemption u/s 11(1A) has not b" &
    "een claimed)"
        '
        'txtVolContribution
        '
        Me.txtVolContribution.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVolContribution.Location = New System.Drawing.Point(1039, 1062)
        Me.txtVolContribution.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVolContribution.Name = "txtVolContribution"
        Me.txtVolContribution.Size = New System.Drawing.Size(133, 26)
        Me.txtVolContribution.TabIndex = 320
        Me.txtVolContribution.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(21, 1065)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(551, 20)
        Me.Label31.TabIndex = 319
        Me.Label31.Text = "8. Voluntary contribution forming part of corpus[(Ai + Bi) of schedule VC]"
        '
        'txtIncChargeableUs11_1
        '
        Me.txtIncChargeableUs11_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncChargeableUs11_1.Location = New System.Drawing.Point(1039, 1141)
        Me.txtIncChargeableUs11_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncChargeableUs11_1.Name = "txtIncChargeableUs11_1"
        Me.txtIncChargeableUs11_1.Size = New System.Drawing.Size(133, 26)
        Me.txtIncChargeableUs11_1.TabIndex = 318
        Me.txtIncChargeableUs11_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(17, 1141)
        Me.Label89.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(962, 20)
        Me.Label89.TabIndex = 317
        Me.Label89.Text = "10. Corpus donation to other trust or institution chargeable as per Explanation 2" &
    " to section 11(1) [item No. B1(i) of Schedule ER]"
        '
        'txtAmtDsllwblUs111RWS40AIA
        '
        Me.txtAmtDsllwblUs111RWS40AIA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtDsllwblUs111RWS40AIA.Location = New System.Drawing.Point(1039, 1098)
        Me.txtAmtDsllwblUs111RWS40AIA.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtDsllwblUs111RWS40AIA.Name = "txtAmtDsllwblUs111RWS40AIA"
        Me.txtAmtDsllwblUs111RWS40AIA.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtDsllwblUs111RWS40AIA.TabIndex = 316
        Me.txtAmtDsllwblUs111RWS40AIA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(17, 1105)
        Me.Label72.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(638, 20)
        Me.Label72.TabIndex = 315
        Me.Label72.Text = "9. Amount disallowable under section 11(1) r.w.s 40(a)(ia) or 10(23C) r.w.s  40(a" &
    ")(ia)"
        '
        'txtVoluntryCorpus
        '
        Me.txtVoluntryCorpus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVoluntryCorpus.Location = New System.Drawing.Point(1039, 1030)
        Me.txtVoluntryCorpus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVoluntryCorpus.Name = "txtVoluntryCorpus"
        Me.txtVoluntryCorpus.Size = New System.Drawing.Size(133, 26)
        Me.txtVoluntryCorpus.TabIndex = 312
        Me.txtVoluntryCorpus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 1033)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(585, 20)
        Me.Label1.TabIndex = 311
        Me.Label1.Text = "7. Voluntary Contributions other than Corpus fund ((Aiie+Bii) of Schedule VC)"
        '
        'btnAI
        '
        Me.btnAI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAI.ForeColor = System.Drawing.Color.Maroon
        Me.btnAI.Location = New System.Drawing.Point(1176, 959)
        Me.btnAI.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAI.Name = "btnAI"
        Me.btnAI.Size = New System.Drawing.Size(96, 28)
        Me.btnAI.TabIndex = 83
        Me.btnAI.Text = "Details"
        Me.btnAI.UseVisualStyleBackColor = True
        '
        'btnSchI
        '
        Me.btnSchI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSchI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSchI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSchI.ForeColor = System.Drawing.Color.Maroon
        Me.btnSchI.Location = New System.Drawing.Point(1173, 425)
        Me.btnSchI.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSchI.Name = "btnSchI"
        Me.btnSchI.Size = New System.Drawing.Size(96, 28)
        Me.btnSchI.TabIndex = 82
        Me.btnSchI.Text = "Details"
        Me.btnSchI.UseVisualStyleBackColor = True
        '
        'btnEC
        '
        Me.btnEC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEC.ForeColor = System.Drawing.Color.Maroon
        Me.btnEC.Location = New System.Drawing.Point(1172, 110)
        Me.btnEC.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEC.Name = "btnEC"
        Me.btnEC.Size = New System.Drawing.Size(96, 28)
        Me.btnEC.TabIndex = 81
        Me.btnEC.Text = "Details"
        Me.btnEC.UseVisualStyleBackColor = True
        '
        'btnER
        '
        Me.btnER.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnER.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnER.ForeColor = System.Drawing.Color.Maroon
        Me.btnER.Location = New System.Drawing.Point(1172, 34)
        Me.btnER.Margin = New System.Windows.Forms.Padding(4)
        Me.btnER.Name = "btnER"
        Me.btnER.Size = New System.Drawing.Size(96, 28)
        Me.btnER.TabIndex = 80
        Me.btnER.Text = "Details"
        Me.btnER.UseVisualStyleBackColor = True
        '
        'txtAmtExemption11D2017
        '
        Me.txtAmtExemption11D2017.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtExemption11D2017.Location = New System.Drawing.Point(1039, 997)
        Me.txtAmtExemption11D2017.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtExemption11D2017.Name = "txtAmtExemption11D2017"
        Me.txtAmtExemption11D2017.ReadOnly = True
        Me.txtAmtExemption11D2017.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtExemption11D2017.TabIndex = 16
        Me.txtAmtExemption11D2017.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(19, 999)
        Me.Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(698, 20)
        Me.Label79.TabIndex = 79
        Me.Label79.Text = "6. Voluntary Contributions other than corpus(C – (Ai+Bi) of schedule VC) [ From AY" &
    " 2017-18]"
        '
        'txtPreYrAggrIncome
        '
        Me.txtPreYrAggrIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPreYrAggrIncome.Location = New System.Drawing.Point(1039, 959)
        Me.txtPreYrAggrIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPreYrAggrIncome.Name = "txtPreYrAggrIncome"
        Me.txtPreYrAggrIncome.ReadOnly = True
        Me.txtPreYrAggrIncome.Size = New System.Drawing.Size(133, 26)
        Me.txtPreYrAggrIncome.TabIndex = 15
        Me.txtPreYrAggrIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label78
        '
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.Blue
        Me.Label78.Location = New System.Drawing.Point(21, 958)
        Me.Label78.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(940, 37)
        Me.Label78.TabIndex = 76
        Me.Label78.Text = "5. Aggregate of income referred to in section 11 and 12 derived during the previo" &
    "us year excluding Voluntary contribution.                             (9 of Schedul" &
    "e AI)"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(432, 708)
        Me.Label77.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(95, 20)
        Me.Label77.TabIndex = 75
        Me.Label77.Text = "Section13B"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(184, 706)
        Me.Label76.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(94, 20)
        Me.Label76.TabIndex = 74
        Me.Label76.Text = "Section13A"
        '
        'txtExempt13B
        '
        Me.txtExempt13B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExempt13B.Location = New System.Drawing.Point(535, 704)
        Me.txtExempt13B.Margin = New System.Windows.Forms.Padding(4)
        Me.txtExempt13B.Name = "txtExempt13B"
        Me.txtExempt13B.Size = New System.Drawing.Size(133, 26)
        Me.txtExempt13B.TabIndex = 73
        Me.txtExempt13B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtExempt13A
        '
        Me.txtExempt13A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExempt13A.Location = New System.Drawing.Point(291, 703)
        Me.txtExempt13A.Margin = New System.Windows.Forms.Padding(4)
        Me.txtExempt13A.Name = "txtExempt13A"
        Me.txtExempt13A.Size = New System.Drawing.Size(133, 26)
        Me.txtExempt13A.TabIndex = 72
        Me.txtExempt13A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(17, 2)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1151, 25)
        Me.Label3.TabIndex = 71
        Me.Label3.Text = "Deduction from Income  ( If registered u/s 12A/12AA )"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(1000, 677)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(27, 20)
        Me.Label65.TabIndex = 70
        Me.Label65.Text = "11"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(1004, 558)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(27, 20)
        Me.Label55.TabIndex = 69
        Me.Label55.Text = "10"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(1009, 512)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(18, 20)
        Me.Label52.TabIndex = 68
        Me.Label52.Text = "9"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(1009, 468)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(18, 20)
        Me.Label51.TabIndex = 67
        Me.Label51.Text = "8"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(1011, 430)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(18, 20)
        Me.Label50.TabIndex = 66
        Me.Label50.Text = "7"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(1005, 277)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(18, 20)
        Me.Label48.TabIndex = 64
        Me.Label48.Text = "5"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(1007, 226)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(18, 20)
        Me.Label47.TabIndex = 63
        Me.Label47.Text = "4"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(1004, 172)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(18, 20)
        Me.Label46.TabIndex = 62
        Me.Label46.Text = "3"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(1009, 116)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(18, 20)
        Me.Label45.TabIndex = 61
        Me.Label45.Text = "2"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(1007, 38)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(22, 20)
        Me.Label44.TabIndex = 60
        Me.Label44.Text = "1."
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.SystemColors.Control
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(23, 752)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(1151, 25)
        Me.Label43.TabIndex = 59
        Me.Label43.Text = "Addition To Income"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(16, 1183)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(222, 20)
        Me.Label40.TabIndex = 7
        Me.Label40.Text = "7. Total (1+2+3a+3b+4+5+6)"
        '
        'txtTotalAddition
        '
        Me.txtTotalAddition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalAddition.Location = New System.Drawing.Point(1039, 1179)
        Me.txtTotalAddition.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalAddition.Name = "txtTotalAddition"
        Me.txtTotalAddition.ReadOnly = True
        Me.txtTotalAddition.Size = New System.Drawing.Size(133, 26)
        Me.txtTotalAddition.TabIndex = 17
        Me.txtTotalAddition.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(36, 900)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(186, 20)
        Me.Label39.TabIndex = 5
        Me.Label39.Text = "b. Other than (a) above "
        '
        'txtTotal
        '
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.Location = New System.Drawing.Point(1037, 711)
        Me.txtTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(133, 26)
        Me.txtTotal.TabIndex = 14
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(36, 870)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(724, 20)
        Me.Label38.TabIndex = 4
        Me.Label38.Text = "a. Being anonymous donation at Diii of schedule VC to the extent applied for chari" &
    "table purpose "
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(805, 714)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(179, 20)
        Me.Label37.TabIndex = 57
        Me.Label37.Text = "12. Total  Deduction"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(19, 929)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(318, 20)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "4. Income chargeable under section 12(2)"
        '
        'txtOtherIncomeExemptionUs11
        '
        Me.txtOtherIncomeExemptionUs11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOtherIncomeExemptionUs11.Location = New System.Drawing.Point(1039, 900)
        Me.txtOtherIncomeExemptionUs11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherIncomeExemptionUs11.Name = "txtOtherIncomeExemptionUs11"
        Me.txtOtherIncomeExemptionUs11.Size = New System.Drawing.Size(133, 26)
        Me.txtOtherIncomeExemptionUs11.TabIndex = 13
        Me.txtOtherIncomeExemptionUs11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(19, 843)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(747, 20)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "3. Income in respect of which exemption u/s 11 is not available by reason of prov" &
    "ision of Section 13"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(19, 812)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(323, 20)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "2. Income chargeable under section 11(3) "
        '
        'mskApprovalDate
        '
        Me.mskApprovalDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskApprovalDate.Location = New System.Drawing.Point(880, 466)
        Me.mskApprovalDate.Margin = New System.Windows.Forms.Padding(4)
        Me.mskApprovalDate.Mask = "00/00/0000"
        Me.mskApprovalDate.Name = "mskApprovalDate"
        Me.mskApprovalDate.Size = New System.Drawing.Size(113, 26)
        Me.mskApprovalDate.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(19, 782)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(335, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "1. Income chargeable under section 11(1B) "
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(728, 470)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(134, 20)
        Me.Label36.TabIndex = 55
        Me.Label36.Text = "Date of Approval"
        '
        'txtIncomeChargeableUs12
        '
        Me.txtIncomeChargeableUs12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeChargeableUs12.Location = New System.Drawing.Point(1039, 929)
        Me.txtIncomeChargeableUs12.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeChargeableUs12.Name = "txtIncomeChargeableUs12"
        Me.txtIncomeChargeableUs12.Size = New System.Drawing.Size(133, 26)
        Me.txtIncomeChargeableUs12.TabIndex = 14
        Me.txtIncomeChargeableUs12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtApprovalNo
        '
        Me.txtApprovalNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtApprovalNo.Location = New System.Drawing.Point(564, 468)
        Me.txtApprovalNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtApprovalNo.Name = "txtApprovalNo"
        Me.txtApprovalNo.Size = New System.Drawing.Size(158, 26)
        Me.txtApprovalNo.TabIndex = 5
        '
        'txtIncomeExemptionUs11
        '
        Me.txtIncomeExemptionUs11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeExemptionUs11.Location = New System.Drawing.Point(1039, 869)
        Me.txtIncomeExemptionUs11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeExemptionUs11.Name = "txtIncomeExemptionUs11"
        Me.txtIncomeExemptionUs11.Size = New System.Drawing.Size(133, 26)
        Me.txtIncomeExemptionUs11.TabIndex = 12
        Me.txtIncomeExemptionUs11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIncomeChargeable113
        '
        Me.txtIncomeChargeable113.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeChargeable113.Location = New System.Drawing.Point(1039, 812)
        Me.txtIncomeChargeable113.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeChargeable113.Name = "txtIncomeChargeable113"
        Me.txtIncomeChargeable113.Size = New System.Drawing.Size(133, 26)
        Me.txtIncomeChargeable113.TabIndex = 11
        Me.txtIncomeChargeable113.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtAccumulated112
        '
        Me.txtAmtAccumulated112.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtAccumulated112.Location = New System.Drawing.Point(1036, 426)
        Me.txtAmtAccumulated112.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtAccumulated112.Name = "txtAmtAccumulated112"
        Me.txtAmtAccumulated112.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtAccumulated112.TabIndex = 6
        Me.txtAmtAccumulated112.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIncomeChargeable11B
        '
        Me.txtIncomeChargeable11B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeChargeable11B.Location = New System.Drawing.Point(1039, 782)
        Me.txtIncomeChargeable11B.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeChargeable11B.Name = "txtIncomeChargeable11B"
        Me.txtIncomeChargeable11B.Size = New System.Drawing.Size(133, 26)
        Me.txtIncomeChargeable11B.TabIndex = 10
        Me.txtIncomeChargeable11B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Blue
        Me.Label34.Location = New System.Drawing.Point(19, 421)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(975, 42)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = resources.GetString("Label34.Text")
        '
        'cboYesno
        '
        Me.cboYesno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYesno.FormattingEnabled = True
        Me.cboYesno.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboYesno.Location = New System.Drawing.Point(1068, 300)
        Me.cboYesno.Margin = New System.Windows.Forms.Padding(4)
        Me.cboYesno.Name = "cboYesno"
        Me.cboYesno.Size = New System.Drawing.Size(99, 28)
        Me.cboYesno.TabIndex = 4
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(269, 304)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(763, 20)
        Me.Label33.TabIndex = 49
        Me.Label33.Text = "(a)    If above applicable, whether option Form No. 9A  has been  furnished to the " &
    "Assessing Officer   "
        '
        'txtAmtAppliedRepayment
        '
        Me.txtAmtAppliedRepayment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtAppliedRepayment.Location = New System.Drawing.Point(1035, 224)
        Me.txtAmtAppliedRepayment.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtAppliedRepayment.Name = "txtAmtAppliedRepayment"
        Me.txtAmtAppliedRepayment.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtAppliedRepayment.TabIndex = 2
        Me.txtAmtAppliedRepayment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(19, 226)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(905, 42)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "4. Amount applied to charitable or religious purposes in India during the previou" &
    "s year  - Capital Account         (Repayment of Loan) "
        '
        'txtAmtApplied111A
        '
        Me.txtAmtApplied111A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtApplied111A.Location = New System.Drawing.Point(1035, 111)
        Me.txtAmtApplied111A.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtApplied111A.Name = "txtAmtApplied111A"
        Me.txtAmtApplied111A.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtApplied111A.TabIndex = 1
        Me.txtAmtApplied111A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblEC
        '
        Me.lblEC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEC.ForeColor = System.Drawing.Color.Blue
        Me.lblEC.Location = New System.Drawing.Point(19, 112)
        Me.lblEC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEC.Name = "lblEC"
        Me.lblEC.Size = New System.Drawing.Size(975, 42)
        Me.lblEC.TabIndex = 45
        Me.lblEC.Text = resources.GetString("lblEC.Text")
        '
        'sprIncUS10
        '
        Me.sprIncUS10.About = "3.0.2004.2005"
        Me.sprIncUS10.AccessibleDescription = "sprIncUS10, Sheet1, Row 0, Column 0, "
        Me.sprIncUS10.BackColor = System.Drawing.Color.Transparent
        Me.sprIncUS10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprIncUS10.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprIncUS10.EditModeReplace = True
        Me.sprIncUS10.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprIncUS10.Location = New System.Drawing.Point(396, 543)
        Me.sprIncUS10.Margin = New System.Windows.Forms.Padding(4)
        Me.sprIncUS10.Name = "sprIncUS10"
        Me.sprIncUS10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprIncUS10.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIncUS10_Sheet1})
        Me.sprIncUS10.Size = New System.Drawing.Size(594, 82)
        Me.sprIncUS10.TabIndex = 5
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprIncUS10.TextTipAppearance = TipAppearance1
        Me.sprIncUS10.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprIncUS10_Sheet1
        '
        Me.sprIncUS10_Sheet1.Reset()
        Me.sprIncUS10_Sheet1.SheetName = "Sheet1"
        Me.sprIncUS10_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprIncUS10_Sheet1.ColumnCount = 2
        Me.sprIncUS10_Sheet1.RowCount = 2
        Me.sprIncUS10_Sheet1.Cells.Get(0, 0).Value = ""
        Me.sprIncUS10_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Description"
        Me.sprIncUS10_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprIncUS10_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprIncUS10_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprIncUS10_Sheet1.ColumnHeader.Rows.Get(0).Height = 17.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Editable = True
        Me.sprIncUS10_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprIncUS10_Sheet1.Columns.Get(0).Label = "Description"
        Me.sprIncUS10_Sheet1.Columns.Get(0).Width = 276.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = 0R
        Me.sprIncUS10_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.sprIncUS10_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprIncUS10_Sheet1.Columns.Get(1).Width = 115.0!
        Me.sprIncUS10_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprIncUS10_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprIncUS10_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprIncUS10_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprIncUS10_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprIncUS10_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprIncUS10_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtBusinessTrustIncome
        '
        Me.txtBusinessTrustIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBusinessTrustIncome.Location = New System.Drawing.Point(1039, 1218)
        Me.txtBusinessTrustIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBusinessTrustIncome.Name = "txtBusinessTrustIncome"
        Me.txtBusinessTrustIncome.Size = New System.Drawing.Size(133, 26)
        Me.txtBusinessTrustIncome.TabIndex = 18
        Me.txtBusinessTrustIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(20, 1227)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(639, 18)
        Me.Label14.TabIndex = 44
        Me.Label14.Text = "Add Income from profit && gain of business or profession chargeable to Tax u/s 11" &
    "[4]"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(959, 379)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 20)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "X 15%"
        '
        'txtIncomeHeldUnderTrust
        '
        Me.txtIncomeHeldUnderTrust.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeHeldUnderTrust.Location = New System.Drawing.Point(815, 375)
        Me.txtIncomeHeldUnderTrust.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeHeldUnderTrust.Name = "txtIncomeHeldUnderTrust"
        Me.txtIncomeHeldUnderTrust.Size = New System.Drawing.Size(135, 26)
        Me.txtIncomeHeldUnderTrust.TabIndex = 2
        Me.txtIncomeHeldUnderTrust.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkAutoPupulateIncomeHeldUnderTrust
        '
        Me.chkAutoPupulateIncomeHeldUnderTrust.AutoSize = True
        Me.chkAutoPupulateIncomeHeldUnderTrust.Location = New System.Drawing.Point(663, 395)
        Me.chkAutoPupulateIncomeHeldUnderTrust.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAutoPupulateIncomeHeldUnderTrust.Name = "chkAutoPupulateIncomeHeldUnderTrust"
        Me.chkAutoPupulateIncomeHeldUnderTrust.Size = New System.Drawing.Size(133, 24)
        Me.chkAutoPupulateIncomeHeldUnderTrust.TabIndex = 40
        Me.chkAutoPupulateIncomeHeldUnderTrust.Text = "Auto populate"
        Me.chkAutoPupulateIncomeHeldUnderTrust.UseVisualStyleBackColor = True
        Me.chkAutoPupulateIncomeHeldUnderTrust.Visible = False
        '
        'txtIncomeClaimed
        '
        Me.txtIncomeClaimed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeClaimed.Location = New System.Drawing.Point(1037, 672)
        Me.txtIncomeClaimed.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIncomeClaimed.Name = "txtIncomeClaimed"
        Me.txtIncomeClaimed.Size = New System.Drawing.Size(133, 26)
        Me.txtIncomeClaimed.TabIndex = 13
        Me.txtIncomeClaimed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAmtAccumulatedAmtTotal
        '
        Me.txtAmtAccumulatedAmtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmtAccumulatedAmtTotal.Location = New System.Drawing.Point(1036, 375)
        Me.txtAmtAccumulatedAmtTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAmtAccumulatedAmtTotal.Name = "txtAmtAccumulatedAmtTotal"
        Me.txtAmtAccumulatedAmtTotal.Size = New System.Drawing.Size(133, 26)
        Me.txtAmtAccumulatedAmtTotal.TabIndex = 5
        Me.txtAmtAccumulatedAmtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUs10ExemptAmtTotal
        '
        Me.txtUs10ExemptAmtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUs10ExemptAmtTotal.Location = New System.Drawing.Point(1037, 554)
        Me.txtUs10ExemptAmtTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUs10ExemptAmtTotal.Name = "txtUs10ExemptAmtTotal"
        Me.txtUs10ExemptAmtTotal.ReadOnly = True
        Me.txtUs10ExemptAmtTotal.Size = New System.Drawing.Size(133, 26)
        Me.txtUs10ExemptAmtTotal.TabIndex = 9
    End Sub
End Class
