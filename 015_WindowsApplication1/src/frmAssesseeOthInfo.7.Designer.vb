Partial Class frmAssesseeOthInfo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssesseeOthInfo))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        '
        'txtRecgnNumAllottedByDPIIT
        '
        Me.txtRecgnNumAllottedByDPIIT.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRecgnNumAllottedByDPIIT.MaxLength = 15
        Me.txtRecgnNumAllottedByDPIIT.Name = "txtRecgnNumAllottedByDPIIT"
        Me.txtRecgnNumAllottedByDPIIT.Size = New System.Drawing.Size(211, 23)
        Me.txtRecgnNumAllottedByDPIIT.TabIndex = 512
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Maroon
        Me.Label29.Location = New System.Drawing.Point(673, 643)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(337, 20)
        Me.Label29.TabIndex = 511
        Me.Label29.Text = "Start up recognition No allotted by the DPIIT"
        '
        'cboStartUpDPIITFlag
        '
        Me.cboStartUpDPIITFlag.DropDownWidth = 58
        Me.cboStartUpDPIITFlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStartUpDPIITFlag.FormattingEnabled = True
        Me.cboStartUpDPIITFlag.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboStartUpDPIITFlag.Location = New System.Drawing.Point(1168, 595)
        Me.cboStartUpDPIITFlag.Margin = New System.Windows.Forms.Padding(4)
        Me.cboStartUpDPIITFlag.Name = "cboStartUpDPIITFlag"
        Me.cboStartUpDPIITFlag.Size = New System.Drawing.Size(76, 25)
        Me.cboStartUpDPIITFlag.TabIndex = 510
        '
        'Label420
        '
        Me.Label420.AutoSize = True
        Me.Label420.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label420.ForeColor = System.Drawing.Color.Maroon
        Me.Label420.Location = New System.Drawing.Point(673, 595)
        Me.Label420.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label420.Name = "Label420"
        Me.Label420.Size = New System.Drawing.Size(373, 20)
        Me.Label420.TabIndex = 509
        Me.Label420.Text = "Whether you are recognized as start up by DPIIT"
        '
        'cboSec115UB
        '
        Me.cboSec115UB.DropDownWidth = 58
        Me.cboSec115UB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSec115UB.FormattingEnabled = True
        Me.cboSec115UB.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboSec115UB.Location = New System.Drawing.Point(551, 599)
        Me.cboSec115UB.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSec115UB.Name = "cboSec115UB"
        Me.cboSec115UB.Size = New System.Drawing.Size(71, 25)
        Me.cboSec115UB.TabIndex = 508
        '
        'Label419
        '
        Me.Label419.AutoSize = True
        Me.Label419.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label419.ForeColor = System.Drawing.Color.Maroon
        Me.Label419.Location = New System.Drawing.Point(29, 600)
        Me.Label419.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label419.Name = "Label419"
        Me.Label419.Size = New System.Drawing.Size(494, 20)
        Me.Label419.TabIndex = 507
        Me.Label419.Text = "Whether you are a investment fund referred to in section 115UB?" & Global.Microsoft.VisualBasic.ChrW(9)
        '
        'cboNRIPE
        '
        Me.cboNRIPE.DropDownWidth = 85
        Me.cboNRIPE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNRIPE.FormattingEnabled = True
        Me.cboNRIPE.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboNRIPE.Location = New System.Drawing.Point(1168, 556)
        Me.cboNRIPE.Margin = New System.Windows.Forms.Padding(4)
        Me.cboNRIPE.Name = "cboNRIPE"
        Me.cboNRIPE.Size = New System.Drawing.Size(76, 25)
        Me.cboNRIPE.TabIndex = 506
        '
        'cboForeignExchangeFlag
        '
        Me.cboForeignExchangeFlag.DropDownWidth = 58
        Me.cboForeignExchangeFlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboForeignExchangeFlag.FormattingEnabled = True
        Me.cboForeignExchangeFlag.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboForeignExchangeFlag.Location = New System.Drawing.Point(1168, 516)
        Me.cboForeignExchangeFlag.Margin = New System.Windows.Forms.Padding(4)
        Me.cboForeignExchangeFlag.Name = "cboForeignExchangeFlag"
        Me.cboForeignExchangeFlag.Size = New System.Drawing.Size(76, 25)
        Me.cboForeignExchangeFlag.TabIndex = 505
        '
        'cboBusinessTrustFlag
        '
        Me.cboBusinessTrustFlag.DropDownWidth = 58
        Me.cboBusinessTrustFlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBusinessTrustFlag.FormattingEnabled = True
        Me.cboBusinessTrustFlag.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboBusinessTrustFlag.Location = New System.Drawing.Point(551, 647)
        Me.cboBusinessTrustFlag.Margin = New System.Windows.Forms.Padding(4)
        Me.cboBusinessTrustFlag.Name = "cboBusinessTrustFlag"
        Me.cboBusinessTrustFlag.Size = New System.Drawing.Size(71, 25)
        Me.cboBusinessTrustFlag.TabIndex = 504
        '
        'Label418
        '
        Me.Label418.AutoSize = True
        Me.Label418.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label418.ForeColor = System.Drawing.Color.Maroon
        Me.Label418.Location = New System.Drawing.Point(29, 647)
        Me.Label418.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label418.Name = "Label418"
        Me.Label418.Size = New System.Drawing.Size(266, 20)
        Me.Label418.TabIndex = 503
        Me.Label418.Text = "Whether you are a business trust?"
        '
        'Label204
        '
        Me.Label204.AutoSize = True
        Me.Label204.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label204.Location = New System.Drawing.Point(29, 564)
        Me.Label204.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(548, 20)
        Me.Label204.TabIndex = 502
        Me.Label204.Text = "In case of non-resident,is there a permanent establishment (PE)in India?"
        '
        'Label231
        '
        Me.Label231.AutoSize = True
        Me.Label231.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label231.ForeColor = System.Drawing.Color.Maroon
        Me.Label231.Location = New System.Drawing.Point(29, 522)
        Me.Label231.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label231.Name = "Label231"
        Me.Label231.Size = New System.Drawing.Size(1003, 20)
        Me.Label231.TabIndex = 501
        Me.Label231.Text = "Whether assessee is located in an International Financial Services Centre and derive" & _
    "s income solely in convertible foreign exchange?"
        '
        'cboPvtDiscTrustBusProfFlg
        '
        Me.cboPvtDiscTrustBusProfFlg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPvtDiscTrustBusProfFlg.FormattingEnabled = True
        Me.cboPvtDiscTrustBusProfFlg.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboPvtDiscTrustBusProfFlg.Location = New System.Drawing.Point(1168, 467)
        Me.cboPvtDiscTrustBusProfFlg.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPvtDiscTrustBusProfFlg.Name = "cboPvtDiscTrustBusProfFlg"
        Me.cboPvtDiscTrustBusProfFlg.Size = New System.Drawing.Size(76, 25)
        Me.cboPvtDiscTrustBusProfFlg.TabIndex = 500
        '
        'cboPvtDiscTrustRelativesFlg
        '
        Me.cboPvtDiscTrustRelativesFlg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPvtDiscTrustRelativesFlg.FormattingEnabled = True
        Me.cboPvtDiscTrustRelativesFlg.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboPvtDiscTrustRelativesFlg.Location = New System.Drawing.Point(1168, 402)
        Me.cboPvtDiscTrustRelativesFlg.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPvtDiscTrustRelativesFlg.Name = "cboPvtDiscTrustRelativesFlg"
        Me.cboPvtDiscTrustRelativesFlg.Size = New System.Drawing.Size(76, 25)
        Me.cboPvtDiscTrustRelativesFlg.TabIndex = 499
        '
        'cboPvtDiscTrustReceivableFlg
        '
        Me.cboPvtDiscTrustReceivableFlg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPvtDiscTrustReceivableFlg.FormattingEnabled = True
        Me.cboPvtDiscTrustReceivableFlg.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboPvtDiscTrustReceivableFlg.Location = New System.Drawing.Point(1168, 351)
        Me.cboPvtDiscTrustReceivableFlg.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPvtDiscTrustReceivableFlg.Name = "cboPvtDiscTrustReceivableFlg"
        Me.cboPvtDiscTrustReceivableFlg.Size = New System.Drawing.Size(76, 25)
        Me.cboPvtDiscTrustReceivableFlg.TabIndex = 498
        '
        'cboPvtDiscTrustBasicFlg
        '
        Me.cboPvtDiscTrustBasicFlg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPvtDiscTrustBasicFlg.FormattingEnabled = True
        Me.cboPvtDiscTrustBasicFlg.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboPvtDiscTrustBasicFlg.Location = New System.Drawing.Point(1168, 308)
        Me.cboPvtDiscTrustBasicFlg.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPvtDiscTrustBasicFlg.Name = "cboPvtDiscTrustBasicFlg"
        Me.cboPvtDiscTrustBasicFlg.Size = New System.Drawing.Size(76, 25)
        Me.cboPvtDiscTrustBasicFlg.TabIndex = 497
        '
        'cboPvtDiscTrustWillFlg
        '
        Me.cboPvtDiscTrustWillFlg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPvtDiscTrustWillFlg.FormattingEnabled = True
        Me.cboPvtDiscTrustWillFlg.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboPvtDiscTrustWillFlg.Location = New System.Drawing.Point(1168, 216)
        Me.cboPvtDiscTrustWillFlg.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPvtDiscTrustWillFlg.Name = "cboPvtDiscTrustWillFlg"
        Me.cboPvtDiscTrustWillFlg.Size = New System.Drawing.Size(76, 25)
        Me.cboPvtDiscTrustWillFlg.TabIndex = 496
        '
        'cboPvtDiscTrustBusIncFlg
        '
        Me.cboPvtDiscTrustBusIncFlg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPvtDiscTrustBusIncFlg.FormattingEnabled = True
        Me.cboPvtDiscTrustBusIncFlg.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboPvtDiscTrustBusIncFlg.Location = New System.Drawing.Point(1168, 175)
        Me.cboPvtDiscTrustBusIncFlg.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPvtDiscTrustBusIncFlg.Name = "cboPvtDiscTrustBusIncFlg"
        Me.cboPvtDiscTrustBusIncFlg.Size = New System.Drawing.Size(76, 25)
        Me.cboPvtDiscTrustBusIncFlg.TabIndex = 495
        '
        'cboPvtDiscTrustShareFlg
        '
        Me.cboPvtDiscTrustShareFlg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPvtDiscTrustShareFlg.FormattingEnabled = True
        Me.cboPvtDiscTrustShareFlg.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboPvtDiscTrustShareFlg.Location = New System.Drawing.Point(1168, 138)
        Me.cboPvtDiscTrustShareFlg.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPvtDiscTrustShareFlg.Name = "cboPvtDiscTrustShareFlg"
        Me.cboPvtDiscTrustShareFlg.Size = New System.Drawing.Size(76, 25)
        Me.cboPvtDiscTrustShareFlg.TabIndex = 494
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(120, 314)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(553, 20)
        Me.Label30.TabIndex = 493
        Me.Label30.Text = "(i) Whether all the beneficiaries has income below basic exemption limit?"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(88, 181)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(572, 20)
        Me.Label31.TabIndex = 492
        Me.Label31.Text = "2.  Whether the person referred in section 160(1)(iv) has Business Income?"
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(88, 217)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(1080, 44)
        Me.Label33.TabIndex = 491
        Me.Label33.Text = resources.GetString("Label33.Text")
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(88, 275)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(643, 20)
        Me.Label34.TabIndex = 490
        Me.Label34.Text = "4.  If both the responses to 1 and 2 above are No, please furnish the following de" & _
    "tails:"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(120, 349)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(991, 53)
        Me.Label35.TabIndex = 489
        Me.Label35.Text = "(ii) Whether the relevant income or any part thereof is receivable under a trust d" & _
    "eclared by any person by  will and such trust is the only trust so declared by h" & _
    "im?"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(88, 145)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(487, 20)
        Me.Label36.TabIndex = 488
        Me.Label36.Text = "1.  Whether shares of the beneficiary are determinate or known?"
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(120, 398)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(1001, 49)
        Me.Label37.TabIndex = 487
        Me.Label37.Text = "(iii) Whether the trust is non-testamentary trust created before 01/03/1970 for th" & _
    "e exclusive benefit of relatives/member of HUF of the settlor mainly dependent o" & _
    "n him/Family?"
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(120, 450)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(1017, 52)
        Me.Label38.TabIndex = 486
        Me.Label38.Text = resources.GetString("Label38.Text")
        '
        'Label355
        '
        Me.Label355.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label355.ForeColor = System.Drawing.Color.Red
        Me.Label355.Location = New System.Drawing.Point(29, 53)
        Me.Label355.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label355.Name = "Label355"
        Me.Label355.Size = New System.Drawing.Size(1177, 81)
        Me.Label355.TabIndex = 485
        Me.Label355.Text = resources.GetString("Label355.Text")
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.PictureBox5)
        Me.TabPage8.Controls.Add(Me.btnSave115TD)
        Me.TabPage8.Controls.Add(Me.txt115TD_12)
        Me.TabPage8.Controls.Add(Me.txt115TD_11)
        Me.TabPage8.Controls.Add(Me.txt115TD_10)
        Me.TabPage8.Controls.Add(Me.txt115TD_9)
        Me.TabPage8.Controls.Add(Me.Label535)
        Me.TabPage8.Controls.Add(Me.Label536)
        Me.TabPage8.Controls.Add(Me.Label537)
        Me.TabPage8.Controls.Add(Me.Label538)
        Me.TabPage8.Controls.Add(Me.txt115TD_8)
        Me.TabPage8.Controls.Add(Me.txt115TD_7)
        Me.TabPage8.Controls.Add(Me.txt115TD_6)
        Me.TabPage8.Controls.Add(Me.txt115TD_5)
        Me.TabPage8.Controls.Add(Me.Label531)
        Me.TabPage8.Controls.Add(Me.Label532)
        Me.TabPage8.Controls.Add(Me.Label533)
        Me.TabPage8.Controls.Add(Me.Label534)
        Me.TabPage8.Controls.Add(Me.Label522)
        Me.TabPage8.Controls.Add(Me.spr115TDPaymentDetails)
        Me.TabPage8.Controls.Add(Me.Label523)
        Me.TabPage8.Controls.Add(Me.txt115TD_4iv)
        Me.TabPage8.Controls.Add(Me.txt115TD_4iii)
        Me.TabPage8.Controls.Add(Me.txt115TD_4ii)
        Me.TabPage8.Controls.Add(Me.txt115TD_4i)
        Me.TabPage8.Controls.Add(Me.txt115TD_3)
        Me.TabPage8.Controls.Add(Me.txt115TD_2)
        Me.TabPage8.Controls.Add(Me.Label524)
        Me.TabPage8.Controls.Add(Me.Label525)
        Me.TabPage8.Controls.Add(Me.Label526)
        Me.TabPage8.Controls.Add(Me.Label527)
        Me.TabPage8.Controls.Add(Me.Label528)
        Me.TabPage8.Controls.Add(Me.Label529)
        Me.TabPage8.Controls.Add(Me.txt115TD_1)
        Me.TabPage8.Controls.Add(Me.Label530)
        Me.TabPage8.Location = New System.Drawing.Point(4, 27)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1321, 827)
        Me.TabPage8.TabIndex = 8
        Me.TabPage8.Text = "Schedule 115TD"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.blink
        Me.PictureBox5.Location = New System.Drawing.Point(42, 35)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(31, 18)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 312
        Me.PictureBox5.TabStop = False
        '
        'btnSave115TD
        '
        Me.btnSave115TD.BackColor = System.Drawing.Color.Transparent
        Me.btnSave115TD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave115TD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave115TD.Location = New System.Drawing.Point(941, 20)
        Me.btnSave115TD.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave115TD.Name = "btnSave115TD"
        Me.btnSave115TD.Size = New System.Drawing.Size(104, 33)
        Me.btnSave115TD.TabIndex = 304
        Me.btnSave115TD.Text = "&Save"
        Me.btnSave115TD.UseVisualStyleBackColor = False
        '
        'txt115TD_12
        '
        Me.txt115TD_12.BackColor = System.Drawing.SystemColors.Control
        Me.txt115TD_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt115TD_12.Location = New System.Drawing.Point(810, 654)
        Me.txt115TD_12.Margin = New System.Windows.Forms.Padding(4)
        Me.txt115TD_12.Name = "txt115TD_12"
        Me.txt115TD_12.Size = New System.Drawing.Size(132, 24)
        Me.txt115TD_12.TabIndex = 303
        Me.txt115TD_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt115TD_11
        '
        Me.txt115TD_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt115TD_11.Location = New System.Drawing.Point(809, 619)
        Me.txt115TD_11.Margin = New System.Windows.Forms.Padding(4)
        Me.txt115TD_11.Name = "txt115TD_11"
        Me.txt115TD_11.Size = New System.Drawing.Size(132, 24)
        Me.txt115TD_11.TabIndex = 302
        Me.txt115TD_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt115TD_10
        '
        Me.txt115TD_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt115TD_10.Location = New System.Drawing.Point(809, 580)
        Me.txt115TD_10.Margin = New System.Windows.Forms.Padding(4)
        Me.txt115TD_10.Name = "txt115TD_10"
        Me.txt115TD_10.Size = New System.Drawing.Size(132, 24)
        Me.txt115TD_10.TabIndex = 301
        Me.txt115TD_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt115TD_9
        '
        Me.txt115TD_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt115TD_9.Location = New System.Drawing.Point(809, 543)
        Me.txt115TD_9.Margin = New System.Windows.Forms.Padding(4)
        Me.txt115TD_9.Name = "txt115TD_9"
        Me.txt115TD_9.Size = New System.Drawing.Size(132, 24)
        Me.txt115TD_9.TabIndex = 300
        Me.txt115TD_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label535
        '
        Me.Label535.AutoSize = True
        Me.Label535.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label535.Location = New System.Drawing.Point(84, 654)
        Me.Label535.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label535.Name = "Label535"
        Me.Label535.Size = New System.Drawing.Size(345, 18)
        Me.Label535.TabIndex = 299
        Me.Label535.Text = "12. Net payable (10 - 11) (Enter 0 if negative)"
        '
        'Label536
        '
        Me.Label536.AutoSize = True
        Me.Label536.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label536.Location = New System.Drawing.Point(84, 543)
        Me.Label536.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label536.Name = "Label536"
        Me.Label536.Size = New System.Drawing.Size(188, 18)
        Me.Label536.TabIndex = 298
        Me.Label536.Text = "9. Specified date u/s 115TD"
        '
        'Label537
        '
        Me.Label537.AutoSize = True
        Me.Label537.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label537.Location = New System.Drawing.Point(81, 580)
        Me.Label537.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label537.Name = "Label537"
        Me.Label537.Size = New System.Drawing.Size(306, 18)
        Me.Label537.TabIndex = 297
        Me.Label537.Text = "10. Additional income-tax and interest payable"
        '
        'Label538
        '
        Me.Label538.AutoSize = True
        Me.Label538.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label538.Location = New System.Drawing.Point(84, 619)
        Me.Label538.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label538.Name = "Label538"
        Me.Label538.Size = New System.Drawing.Size(167, 18)
        Me.Label538.TabIndex = 296
        Me.Label538.Text = "11. Tax and interest paid"
        '
        'txt115TD_8
        '
        Me.txt115TD_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt115TD_8.Location = New System.Drawing.Point(809, 501)
        Me.txt115TD_8.Margin = New System.Windows.Forms.Padding(4)
        Me.txt115TD_8.Name = "txt115TD_8"
        Me.txt115TD_8.Size = New System.Drawing.Size(132, 24)
        Me.txt115TD_8.TabIndex = 295
        Me.txt115TD_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt115TD_7
        '
        Me.txt115TD_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt115TD_7.Location = New System.Drawing.Point(808, 466)
        Me.txt115TD_7.Margin = New System.Windows.Forms.Padding(4)
        Me.txt115TD_7.Name = "txt115TD_7"
        Me.txt115TD_7.Size = New System.Drawing.Size(132, 24)
        Me.txt115TD_7.TabIndex = 294
        Me.txt115TD_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt115TD_6
        '
        Me.txt115TD_6.BackColor = System.Drawing.SystemColors.Control
        Me.txt115TD_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt115TD_6.Location = New System.Drawing.Point(808, 427)
        Me.txt115TD_6.Margin = New System.Windows.Forms.Padding(4)
        Me.txt115TD_6.Name = "txt115TD_6"
        Me.txt115TD_6.Size = New System.Drawing.Size(132, 24)
        Me.txt115TD_6.TabIndex = 293
        Me.txt115TD_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt115TD_5
        '
        Me.txt115TD_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt115TD_5.Location = New System.Drawing.Point(808, 390)
        Me.txt115TD_5.Margin = New System.Windows.Forms.Padding(4)
        Me.txt115TD_5.Name = "txt115TD_5"
        Me.txt115TD_5.Size = New System.Drawing.Size(132, 24)
        Me.txt115TD_5.TabIndex = 292
        Me.txt115TD_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label531
        '
        Me.Label531.AutoSize = True
        Me.Label531.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label531.Location = New System.Drawing.Point(83, 501)
        Me.Label531.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label531.Name = "Label531"
        Me.Label531.Size = New System.Drawing.Size(197, 18)
        Me.Label531.TabIndex = 291
        Me.Label531.Text = "8. Interest payable u/s 115TE"
        '
        'Label532
        '
        Me.Label532.AutoSize = True
        Me.Label532.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label532.Location = New System.Drawing.Point(82, 396)
        Me.Label532.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label532.Name = "Label532"
        Me.Label532.Size = New System.Drawing.Size(276, 18)
        Me.Label532.TabIndex = 290
        Me.Label532.Text = "5. Liability in respect of assets at 4 above"
        '
        'Label533
        '
        Me.Label533.AutoSize = True
        Me.Label533.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label533.Location = New System.Drawing.Point(82, 433)
        Me.Label533.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label533.Name = "Label533"
        Me.Label533.Size = New System.Drawing.Size(415, 18)
        Me.Label533.TabIndex = 289
        Me.Label533.Text = "6. Accreted income as per section 115TD [3 – (4iv – 5)]"
        '
        'Label534
        '
        Me.Label534.AutoSize = True
        Me.Label534.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label534.Location = New System.Drawing.Point(82, 469)
        Me.Label534.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label534.Name = "Label534"
        Me.Label534.Size = New System.Drawing.Size(464, 18)
        Me.Label534.TabIndex = 288
        Me.Label534.Text = "7. Additional income-tax payable u/s 115TD at maximum marginal rate"
        '
        'Label522
        '
        Me.Label522.AutoSize = True
        Me.Label522.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label522.ForeColor = System.Drawing.Color.Maroon
        Me.Label522.Location = New System.Drawing.Point(80, 34)
        Me.Label522.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label522.Name = "Label522"
        Me.Label522.Size = New System.Drawing.Size(763, 20)
        Me.Label522.TabIndex = 287
        Me.Label522.Text = "Schedule 115TD - Accreted income under section 115TD(From AY 2024-25 and Onwards)"
        '
        'spr115TDPaymentDetails
        '
        Me.spr115TDPaymentDetails.About = "3.0.2004.2005"
        Me.spr115TDPaymentDetails.AccessibleDescription = "spr115TDPaymentDetails, Sheet1, Row 0, Column 0, "
        Me.spr115TDPaymentDetails.BackColor = System.Drawing.Color.Transparent
        Me.spr115TDPaymentDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr115TDPaymentDetails.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.spr115TDPaymentDetails.ContextMenuStrip = Me.ContextMenuStrip1
        Me.spr115TDPaymentDetails.EditModeReplace = True
        Me.spr115TDPaymentDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr115TDPaymentDetails.Location = New System.Drawing.Point(92, 723)
        Me.spr115TDPaymentDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.spr115TDPaymentDetails.Name = "spr115TDPaymentDetails"
        Me.spr115TDPaymentDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spr115TDPaymentDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr115TDPaymentDetails_Sheet1})
        Me.spr115TDPaymentDetails.Size = New System.Drawing.Size(838, 116)
        Me.spr115TDPaymentDetails.TabIndex = 286
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr115TDPaymentDetails.TextTipAppearance = TipAppearance2
        '
        'spr115TDPaymentDetails_Sheet1
        '
        Me.spr115TDPaymentDetails_Sheet1.Reset()
        Me.spr115TDPaymentDetails_Sheet1.SheetName = "Sheet1"
        Me.spr115TDPaymentDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'spr115TDPaymentDetails_Sheet1
        '
        Me.spr115TDPaymentDetails_Sheet1.ColumnCount = 5
        Me.spr115TDPaymentDetails_Sheet1.RowCount = 6
        Me.spr115TDPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.spr115TDPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "BSR Code"
        Me.spr115TDPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name of Bank / Branch"
        Me.spr115TDPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.spr115TDPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date of Deposit"
        Me.spr115TDPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.spr115TDPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).ForeColor = System.Drawing.SystemColors.ControlText
        Me.spr115TDPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Serial No. of challan"
        Me.spr115TDPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.spr115TDPaymentDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount"
        Me.spr115TDPaymentDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr115TDPaymentDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr115TDPaymentDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 29.0!
        TextCellType13.MaxLength = 7
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(0).CellType = TextCellType13
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(0).Label = "BSR Code"
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(0).Locked = False
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(0).Width = 85.0!
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(1).Label = "Name of Bank / Branch"
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(1).Width = 163.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "##/##/####"
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(2).CellType = MaskCellType3
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(2).Label = "Date of Deposit"
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(2).Width = 101.0!
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -99999999999999.0R
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(3).CellType = NumberCellType11
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(3).Label = "Serial No. of challan"
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(3).Width = 123.0!
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = -99999999999999.0R
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(4).CellType = NumberCellType12
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(4).Label = "Amount"
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(4).Locked = False
        Me.spr115TDPaymentDetails_Sheet1.Columns.Get(4).Width = 97.0!
        Me.spr115TDPaymentDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.spr115TDPaymentDetails_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.spr115TDPaymentDetails_Sheet1.RowHeader.Columns.Get(0).Width = 31.0!
        Me.spr115TDPaymentDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr115TDPaymentDetails_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr115TDPaymentDetails_Sheet1.Rows.Default.Height = 18.0!
        Me.spr115TDPaymentDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr115TDPaymentDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr115TDPaymentDetails_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr115TDPaymentDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label523
        '
        Me.Label523.AutoSize = True
        Me.Label523.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label523.Location = New System.Drawing.Point(90, 688)
        Me.Label523.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label523.Name = "Label523"
        Me.Label523.Size = New System.Drawing.Size(168, 18)
        Me.Label523.TabIndex = 285
        Me.Label523.Text = "Details of Taxes Paid"
        '
        'txt115TD_4iv
        '
        Me.txt115TD_4iv.BackColor = System.Drawing.SystemColors.Control
        Me.txt115TD_4iv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt115TD_4iv.Location = New System.Drawing.Point(808, 338)
        Me.txt115TD_4iv.Margin = New System.Windows.Forms.Padding(4)
        Me.txt115TD_4iv.Name = "txt115TD_4iv"
        Me.txt115TD_4iv.Size = New System.Drawing.Size(132, 24)
        Me.txt115TD_4iv.TabIndex = 284
        Me.txt115TD_4iv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt115TD_4iii
        '
        Me.txt115TD_4iii.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt115TD_4iii.Location = New System.Drawing.Point(808, 294)
        Me.txt115TD_4iii.Margin = New System.Windows.Forms.Padding(4)
        Me.txt115TD_4iii.Name = "txt115TD_4iii"
        Me.txt115TD_4iii.Size = New System.Drawing.Size(132, 24)
        Me.txt115TD_4iii.TabIndex = 283
        Me.txt115TD_4iii.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt115TD_4ii
        '
        Me.txt115TD_4ii.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt115TD_4ii.Location = New System.Drawing.Point(808, 229)
        Me.txt115TD_4ii.Margin = New System.Windows.Forms.Padding(4)
        Me.txt115TD_4ii.Name = "txt115TD_4ii"
        Me.txt115TD_4ii.Size = New System.Drawing.Size(132, 24)
        Me.txt115TD_4ii.TabIndex = 282
        Me.txt115TD_4ii.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt115TD_4i
        '
        Me.txt115TD_4i.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt115TD_4i.Location = New System.Drawing.Point(808, 186)
        Me.txt115TD_4i.Margin = New System.Windows.Forms.Padding(4)
        Me.txt115TD_4i.Name = "txt115TD_4i"
        Me.txt115TD_4i.Size = New System.Drawing.Size(132, 24)
        Me.txt115TD_4i.TabIndex = 281
        Me.txt115TD_4i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt115TD_3
        '
        Me.txt115TD_3.BackColor = System.Drawing.SystemColors.Control
        Me.txt115TD_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt115TD_3.Location = New System.Drawing.Point(808, 135)
        Me.txt115TD_3.Margin = New System.Windows.Forms.Padding(4)
        Me.txt115TD_3.Name = "txt115TD_3"
        Me.txt115TD_3.Size = New System.Drawing.Size(132, 24)
        Me.txt115TD_3.TabIndex = 280
        Me.txt115TD_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt115TD_2
        '
        Me.txt115TD_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt115TD_2.Location = New System.Drawing.Point(808, 103)
        Me.txt115TD_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txt115TD_2.Name = "txt115TD_2"
        Me.txt115TD_2.Size = New System.Drawing.Size(132, 24)
        Me.txt115TD_2.TabIndex = 279
        Me.txt115TD_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label524
        '
        Me.Label524.AutoSize = True
        Me.Label524.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label524.Location = New System.Drawing.Point(82, 338)
        Me.Label524.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label524.Name = "Label524"
        Me.Label524.Size = New System.Drawing.Size(197, 18)
        Me.Label524.TabIndex = 278
        Me.Label524.Text = "4 (iv) Total (4i + 4ii + 4iii)"
        '
        'Label525
        '
        Me.Label525.AutoSize = True
        Me.Label525.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label525.Location = New System.Drawing.Point(83, 138)
        Me.Label525.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label525.Name = "Label525"
        Me.Label525.Size = New System.Drawing.Size(217, 18)
        Me.Label525.TabIndex = 277
        Me.Label525.Text = "3.Net value of assets (1 – 2)"
        '
        'Label526
        '
        Me.Label526.AutoSize = True
        Me.Label526.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label526.Location = New System.Drawing.Point(82, 186)
        Me.Label526.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label526.Name = "Label526"
        Me.Label526.Size = New System.Drawing.Size(515, 18)
        Me.Label526.TabIndex = 276
        Me.Label526.Text = "4 (i) FMV of assets directly acquired out of income referred to in section 10(1)"
        '
        'Label527
        '
        Me.Label527.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label527.Location = New System.Drawing.Point(82, 223)
        Me.Label527.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label527.Name = "Label527"
        Me.Label527.Size = New System.Drawing.Size(700, 64)
        Me.Label527.TabIndex = 275
        Me.Label527.Text = resources.GetString("Label527.Text")
        '
        'Label528
        '
        Me.Label528.AutoSize = True
        Me.Label528.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label528.Location = New System.Drawing.Point(82, 298)
        Me.Label528.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label528.Name = "Label528"
        Me.Label528.Size = New System.Drawing.Size(565, 18)
        Me.Label528.TabIndex = 274
        Me.Label528.Text = "4 (iii) FMV of assets transferred in accordance wi th third proviso to section 11" & _
    "5TD(2)"
        '
        'Label529
        '
        Me.Label529.AutoSize = True
        Me.Label529.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label529.Location = New System.Drawing.Point(83, 103)
        Me.Label529.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label529.Name = "Label529"
        Me.Label529.Size = New System.Drawing.Size(268, 18)
        Me.Label529.TabIndex = 273
        Me.Label529.Text = "2.Less: Total liability of specified person"
        '
        'txt115TD_1
        '
        Me.txt115TD_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt115TD_1.Location = New System.Drawing.Point(808, 71)
        Me.txt115TD_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txt115TD_1.Name = "txt115TD_1"
        Me.txt115TD_1.Size = New System.Drawing.Size(132, 24)
        Me.txt115TD_1.TabIndex = 272
        Me.txt115TD_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label530
        '
        Me.Label530.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label530.Location = New System.Drawing.Point(83, 71)
        Me.Label530.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label530.Name = "Label530"
        Me.Label530.Size = New System.Drawing.Size(546, 24)
        Me.Label530.TabIndex = 271
        Me.Label530.Text = "1. Aggregate Fair Market Value (FMV) of total assets of specified person"
        '
        'FileSystemWatcher1
        '
        Me.FileSystemWatcher1.EnableRaisingEvents = True
        Me.FileSystemWatcher1.SynchronizingObject = Me
        '
        'frmAssesseeOthInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1329, 858)
        Me.Controls.Add(Me.TabOthSrc)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmAssesseeOthInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT - Other Details"
        Me.TabOthSrc.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picFSITRPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTR_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFSI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFSI_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.sprFAA4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprFAA4_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFAA3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFAA3_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFAA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFAA2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFG_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFB_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFF_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFE_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFD_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PicPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAOPDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAOPDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprImmovableAsset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprImmovableAsset_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchAL17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchAL17_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchAL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchAL_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.sprPortuguese, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPortuguese_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPTI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPTI_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchICDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchICDS_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.sprUnlisted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprUnlisted_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDirector, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDirector_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.sprTPSAPaymentDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTPSAPaymentDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr115TDPaymentDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr115TDPaymentDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
