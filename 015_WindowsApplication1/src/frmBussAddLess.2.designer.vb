Partial Class frmBussAddLess
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.txt44ADOthMode.Location = New System.Drawing.Point(479, 210)
        Me.txt44ADOthMode.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txt44ADOthMode, True)
        Me.txt44ADOthMode.Name = "txt44ADOthMode"
        Me.txt44ADOthMode.Size = New System.Drawing.Size(112, 26)
        Me.txt44ADOthMode.TabIndex = 313
        Me.txt44ADOthMode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txt44ADOthMode, "Text")
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label51, "")
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Red
        Me.Label51.Location = New System.Drawing.Point(99, 210)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label51, True)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(259, 23)
        Me.Label51.TabIndex = 312
        Me.Label51.Text = "Other Mode(From AY 2024-25)"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label51, "")
        Me.txt44ADCash.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txt44ADCash, "TextChanged")
        Me.txt44ADCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt44ADCash.Location = New System.Drawing.Point(479, 176)
        Me.txt44ADCash.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txt44ADCash, True)
        Me.txt44ADCash.Name = "txt44ADCash"
        Me.txt44ADCash.Size = New System.Drawing.Size(113, 26)
        Me.txt44ADCash.TabIndex = 311
        Me.txt44ADCash.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txt44ADCash, "Text")
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label49, "")
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Red
        Me.Label49.Location = New System.Drawing.Point(93, 171)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label49, True)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(369, 31)
        Me.Label49.TabIndex = 310
        Me.Label49.Text = " Receipts in Cash(From AY 2024-25)"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label49, "")
        Me.picTDS44AD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picTDS44AD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picTDS44AD, "")
        Me.picTDS44AD.Image = Global.WindowsApplication1.My.Resources.Resources.TDS
        Me.picTDS44AD.Location = New System.Drawing.Point(431, 26)
        Me.picTDS44AD.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picTDS44AD, True)
        Me.picTDS44AD.Name = "picTDS44AD"
        Me.picTDS44AD.Size = New System.Drawing.Size(41, 25)
        Me.picTDS44AD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTDS44AD.TabIndex = 298
        Me.picTDS44AD.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picTDS44AD, "Click here to fill Gross Turnover from TDS details ( Income head is Business / P" &
                "rofession and Section not 194J/194G/194H selected).")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picTDS44AD, "")
        Me.txt8Per.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txt8Per, "TextChanged")
        Me.txt8Per.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt8Per.Location = New System.Drawing.Point(596, 96)
        Me.txt8Per.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txt8Per, True)
        Me.txt8Per.Name = "txt8Per"
        Me.txt8Per.Size = New System.Drawing.Size(41, 26)
        Me.txt8Per.TabIndex = 22
        Me.txt8Per.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txt8Per, "Enter here percentage amount to calculate Net Profit")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txt8Per, "Text")
        Me.txt8PerAbove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txt8PerAbove, "TextChanged")
        Me.txt8PerAbove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt8PerAbove.Location = New System.Drawing.Point(640, 96)
        Me.txt8PerAbove.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txt8PerAbove, True)
        Me.txt8PerAbove.Name = "txt8PerAbove"
        Me.txt8PerAbove.Size = New System.Drawing.Size(113, 26)
        Me.txt8PerAbove.TabIndex = 21
        Me.txt8PerAbove.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txt8PerAbove, "Text")
        Me.txt6Per.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txt6Per, "TextChanged")
        Me.txt6Per.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6Per.Location = New System.Drawing.Point(596, 66)
        Me.txt6Per.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txt6Per, True)
        Me.txt6Per.Name = "txt6Per"
        Me.txt6Per.Size = New System.Drawing.Size(41, 26)
        Me.txt6Per.TabIndex = 20
        Me.txt6Per.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txt6Per, "Enter here percentage amount to calculate Net Profit")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txt6Per, "Text")
        Me.txt6PerAbove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txt6PerAbove, "TextChanged")
        Me.txt6PerAbove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6PerAbove.Location = New System.Drawing.Point(640, 66)
        Me.txt6PerAbove.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txt6PerAbove, True)
        Me.txt6PerAbove.Name = "txt6PerAbove"
        Me.txt6PerAbove.Size = New System.Drawing.Size(113, 26)
        Me.txt6PerAbove.TabIndex = 19
        Me.txt6PerAbove.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txt6PerAbove, "Text")
        Me.txtTotalDeemedProfit.BackColor = System.Drawing.SystemColors.Control
        Me.txtTotalDeemedProfit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotalDeemedProfit, "TextChanged")
        Me.txtTotalDeemedProfit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDeemedProfit.Location = New System.Drawing.Point(480, 127)
        Me.txtTotalDeemedProfit.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotalDeemedProfit, True)
        Me.txtTotalDeemedProfit.Name = "txtTotalDeemedProfit"
        Me.txtTotalDeemedProfit.ReadOnly = True
        Me.txtTotalDeemedProfit.Size = New System.Drawing.Size(113, 26)
        Me.txtTotalDeemedProfit.TabIndex = 14
        Me.txtTotalDeemedProfit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotalDeemedProfit, "Text")
        Me.Label3.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label3, "")
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 129)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label3, True)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(278, 20)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Deemed Profit on Turnover/ Receipt"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label3, "")
        Me.txtOtherReceipt.BackColor = System.Drawing.SystemColors.Control
        Me.txtOtherReceipt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtOtherReceipt, "TextChanged")
        Me.txtOtherReceipt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherReceipt.Location = New System.Drawing.Point(307, 97)
        Me.txtOtherReceipt.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtOtherReceipt, True)
        Me.txtOtherReceipt.Name = "txtOtherReceipt"
        Me.txtOtherReceipt.ReadOnly = True
        Me.txtOtherReceipt.Size = New System.Drawing.Size(113, 26)
        Me.txtOtherReceipt.TabIndex = 12
        Me.txtOtherReceipt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtOtherReceipt, "Text")
        Me.Label2.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label2, "")
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 103)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label2, True)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 20)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Other Receipt"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label2, "")
        Me.txt6perGTO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txt6perGTO, "TextChanged")
        Me.txt6perGTO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6perGTO.Location = New System.Drawing.Point(480, 66)
        Me.txt6perGTO.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txt6perGTO, True)
        Me.txt6perGTO.Name = "txt6perGTO"
        Me.txt6perGTO.ReadOnly = True
        Me.txt6perGTO.Size = New System.Drawing.Size(113, 26)
        Me.txt6perGTO.TabIndex = 10
        Me.txt6perGTO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txt6perGTO, "Text")
        Me.txtacGTO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtacGTO, "TextChanged")
        Me.txtacGTO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtacGTO.Location = New System.Drawing.Point(308, 65)
        Me.txtacGTO.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtacGTO, True)
        Me.txtacGTO.Name = "txtacGTO"
        Me.txtacGTO.Size = New System.Drawing.Size(113, 26)
        Me.txtacGTO.TabIndex = 9
        Me.txtacGTO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtacGTO, "Text")
        Me.lbl6perGTO.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lbl6perGTO, "")
        Me.lbl6perGTO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl6perGTO.Location = New System.Drawing.Point(423, 70)
        Me.lbl6perGTO.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lbl6perGTO, True)
        Me.lbl6perGTO.Name = "lbl6perGTO"
        Me.lbl6perGTO.Size = New System.Drawing.Size(50, 20)
        Me.lbl6perGTO.TabIndex = 8
        Me.lbl6perGTO.Text = "@6%"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lbl6perGTO, "")
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblacGTO, "")
        Me.lblacGTO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblacGTO.Location = New System.Drawing.Point(20, 59)
        Me.lblacGTO.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblacGTO, True)
        Me.lblacGTO.Name = "lblacGTO"
        Me.lblacGTO.Size = New System.Drawing.Size(292, 46)
        Me.lblacGTO.TabIndex = 6
        Me.lblacGTO.Text = "Gross Receipt through cheque /DD/ ECS or Other Electronic Mode."
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblacGTO, "")
        Me.txtPercentage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtPercentage, "TextChanged")
        Me.txtPercentage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercentage.Location = New System.Drawing.Point(596, 127)
        Me.txtPercentage.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtPercentage, True)
        Me.txtPercentage.Name = "txtPercentage"
        Me.txtPercentage.Size = New System.Drawing.Size(41, 26)
        Me.txtPercentage.TabIndex = 5
        Me.txtPercentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtPercentage, "Enter here percentage amount to calculate Net Profit")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtPercentage, "Text")
        Me.lblNerProfit.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblNerProfit, "")
        Me.lblNerProfit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNerProfit.Location = New System.Drawing.Point(759, 128)
        Me.lblNerProfit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblNerProfit, True)
        Me.lblNerProfit.Name = "lblNerProfit"
        Me.lblNerProfit.Size = New System.Drawing.Size(19, 20)
        Me.lblNerProfit.TabIndex = 4
        Me.lblNerProfit.Text = "T"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblNerProfit, "")
        Me.txtNetProfit44AD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtNetProfit44AD, "TextChanged")
        Me.txtNetProfit44AD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetProfit44AD.Location = New System.Drawing.Point(640, 127)
        Me.txtNetProfit44AD.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtNetProfit44AD, True)
        Me.txtNetProfit44AD.Name = "txtNetProfit44AD"
        Me.txtNetProfit44AD.ReadOnly = True
        Me.txtNetProfit44AD.Size = New System.Drawing.Size(113, 26)
        Me.txtNetProfit44AD.TabIndex = 3
        Me.txtNetProfit44AD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtNetProfit44AD, "Text")
        Me.txtDeemedProfit.BackColor = System.Drawing.SystemColors.Control
        Me.txtDeemedProfit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtDeemedProfit, "TextChanged")
        Me.txtDeemedProfit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeemedProfit.Location = New System.Drawing.Point(480, 96)
        Me.txtDeemedProfit.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtDeemedProfit, True)
        Me.txtDeemedProfit.Name = "txtDeemedProfit"
        Me.txtDeemedProfit.ReadOnly = True
        Me.txtDeemedProfit.Size = New System.Drawing.Size(113, 26)
        Me.txtDeemedProfit.TabIndex = 2
        Me.txtDeemedProfit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtDeemedProfit, "Text")
        Me.txtTotalTurnOver.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtTotalTurnOver, "TextChanged")
        Me.txtTotalTurnOver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalTurnOver.Location = New System.Drawing.Point(308, 25)
        Me.txtTotalTurnOver.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtTotalTurnOver, True)
        Me.txtTotalTurnOver.Name = "txtTotalTurnOver"
        Me.txtTotalTurnOver.Size = New System.Drawing.Size(113, 26)
        Me.txtTotalTurnOver.TabIndex = 1
        Me.txtTotalTurnOver.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtTotalTurnOver, "Text")
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label9, "")
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(601, 20)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label9, True)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(181, 43)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Net Profit to be shown on Turnover Receipt"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label9, "")
        Me.Label8.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label8, "")
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(423, 101)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label8, True)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 20)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "@8%"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label8, "")
        Me.Label1.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label1, "")
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 28)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label1, True)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(245, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Total Turnover  / Gross Receipt"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label1, "")
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grp44ADA, "")
        Me.grp44ADA.Controls.Add(Me.txtacGTO44ADA)
        Me.grp44ADA.Controls.Add(Me.Label53)
        Me.grp44ADA.Controls.Add(Me.PictureBox2)
        Me.grp44ADA.Controls.Add(Me.lbl44ADANote1)
        Me.grp44ADA.Controls.Add(Me.lblnote44ADA)
        Me.grp44ADA.Controls.Add(Me.txt44ADAOthMode)
        Me.grp44ADA.Controls.Add(Me.Label50)
        Me.grp44ADA.Controls.Add(Me.txt44ADACash)
        Me.grp44ADA.Controls.Add(Me.Label52)
        Me.grp44ADA.Controls.Add(Me.picTDS44ADA)
        Me.grp44ADA.Controls.Add(Me.txtNetProfit44ADA)
        Me.grp44ADA.Controls.Add(Me.txtDeemedProfit44ADA)
        Me.grp44ADA.Controls.Add(Me.txtGrossReceipt44ADA)
        Me.grp44ADA.Controls.Add(Me.Label10)
        Me.grp44ADA.Controls.Add(Me.Label12)
        Me.grp44ADA.Controls.Add(Me.Label13)
        Me.grp44ADA.Controls.Add(Me.Label15)
        Me.grp44ADA.Controls.Add(Me.Label16)
        Me.grp44ADA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp44ADA.Location = New System.Drawing.Point(371, 46)
        Me.grp44ADA.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grp44ADA, True)
        Me.grp44ADA.Name = "grp44ADA"
        Me.grp44ADA.Padding = New System.Windows.Forms.Padding(4)
        Me.grp44ADA.Size = New System.Drawing.Size(930, 295)
        Me.grp44ADA.TabIndex = 69
        Me.grp44ADA.TabStop = False
        Me.grp44ADA.Text = "44ADA Details"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grp44ADA, "")
        Me.grp44ADA.Visible = False
        Me.txtacGTO44ADA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtacGTO44ADA, "TextChanged")
        Me.txtacGTO44ADA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtacGTO44ADA.Location = New System.Drawing.Point(430, 167)
        Me.txtacGTO44ADA.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtacGTO44ADA, True)
        Me.txtacGTO44ADA.Name = "txtacGTO44ADA"
        Me.txtacGTO44ADA.Size = New System.Drawing.Size(113, 26)
        Me.txtacGTO44ADA.TabIndex = 323
        Me.txtacGTO44ADA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtacGTO44ADA, "Text")
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label53, "")
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Red
        Me.Label53.Location = New System.Drawing.Point(64, 159)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label53, True)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(358, 42)
        Me.Label53.TabIndex = 322
        Me.Label53.Text = "Gross Receipt through cheque /DD/ ECS or Other Electronic Mode."
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label53, "")
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.new2
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.PictureBox2, "")
        Me.PictureBox2.Location = New System.Drawing.Point(16, 170)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.PictureBox2, True)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(36, 23)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 321
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "New features in TaxPro IT.")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.PictureBox2, "")
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lbl44ADANote1, "")
        Me.lbl44ADANote1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl44ADANote1.ForeColor = System.Drawing.Color.Blue
        Me.lbl44ADANote1.Location = New System.Drawing.Point(13, 261)
        Me.lbl44ADANote1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lbl44ADANote1, True)
        Me.lbl44ADANote1.Name = "lbl44ADANote1"
        Me.lbl44ADANote1.Size = New System.Drawing.Size(767, 39)
        Me.lbl44ADANote1.TabIndex = 320
        Me.lbl44ADANote1.Text = "Gross Turnover or Gross Receipts is limited to Rs.50 Lakhs, however if Receipt in " &
    "cash is less than or equal to 5% of Turnover then the limit under Turnover is ex" &
    "tended to Rs.75 Lakhs."
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lbl44ADANote1, "")
        Me.lblnote44ADA.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblnote44ADA, "")
        Me.lblnote44ADA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnote44ADA.ForeColor = System.Drawing.Color.Red
        Me.lblnote44ADA.Location = New System.Drawing.Point(551, 203)
        Me.lblnote44ADA.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblnote44ADA, True)
        Me.lblnote44ADA.Name = "lblnote44ADA"
        Me.lblnote44ADA.Size = New System.Drawing.Size(41, 20)
        Me.lblnote44ADA.TabIndex = 319
        Me.lblnote44ADA.Text = "note"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblnote44ADA, "")
        Me.lblnote44ADA.Visible = False
        Me.txt44ADAOthMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txt44ADAOthMode, "TextChanged")
        Me.txt44ADAOthMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt44ADAOthMode.Location = New System.Drawing.Point(430, 231)
        Me.txt44ADAOthMode.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txt44ADAOthMode, True)
        Me.txt44ADAOthMode.Name = "txt44ADAOthMode"
        Me.txt44ADAOthMode.Size = New System.Drawing.Size(112, 26)
        Me.txt44ADAOthMode.TabIndex = 317
        Me.txt44ADAOthMode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txt44ADAOthMode, "Text")
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label50, "")
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Red
        Me.Label50.Location = New System.Drawing.Point(68, 236)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label50, True)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(259, 23)
        Me.Label50.TabIndex = 316
        Me.Label50.Text = "Other Mode(From AY 2024-25)"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label50, "")
        Me.txt44ADACash.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txt44ADACash, "TextChanged")
        Me.txt44ADACash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt44ADACash.Location = New System.Drawing.Point(430, 201)
        Me.txt44ADACash.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txt44ADACash, True)
        Me.txt44ADACash.Name = "txt44ADACash"
        Me.txt44ADACash.Size = New System.Drawing.Size(113, 26)
        Me.txt44ADACash.TabIndex = 315
        Me.txt44ADACash.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txt44ADACash, "Text")
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label52, "")
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Red
        Me.Label52.Location = New System.Drawing.Point(61, 205)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label52, True)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(345, 25)
        Me.Label52.TabIndex = 314
        Me.Label52.Text = " Receipts in Cash(From AY 2024-25)"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label52, "")
        Me.picTDS44ADA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picTDS44ADA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picTDS44ADA, "")
        Me.picTDS44ADA.Image = Global.WindowsApplication1.My.Resources.Resources.TDS
        Me.picTDS44ADA.Location = New System.Drawing.Point(416, 37)
        Me.picTDS44ADA.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picTDS44ADA, True)
        Me.picTDS44ADA.Name = "picTDS44ADA"
        Me.picTDS44ADA.Size = New System.Drawing.Size(41, 25)
        Me.picTDS44ADA.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTDS44ADA.TabIndex = 297
        Me.picTDS44ADA.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picTDS44ADA, "Click here to fill Gross Receipt from TDS details ( Income head is Business / Pr" &
                "ofession and Section 194J selected).")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picTDS44ADA, "")
        Me.txtNetProfit44ADA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtNetProfit44ADA, "TextChanged")
        Me.txtNetProfit44ADA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetProfit44ADA.Location = New System.Drawing.Point(272, 96)
        Me.txtNetProfit44ADA.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtNetProfit44ADA, True)
        Me.txtNetProfit44ADA.Name = "txtNetProfit44ADA"
        Me.txtNetProfit44ADA.Size = New System.Drawing.Size(135, 26)
        Me.txtNetProfit44ADA.TabIndex = 3
        Me.txtNetProfit44ADA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtNetProfit44ADA, "Text")
        Me.txtDeemedProfit44ADA.BackColor = System.Drawing.SystemColors.Control
        Me.txtDeemedProfit44ADA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtDeemedProfit44ADA, "TextChanged")
        Me.txtDeemedProfit44ADA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeemedProfit44ADA.Location = New System.Drawing.Point(272, 65)
        Me.txtDeemedProfit44ADA.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtDeemedProfit44ADA, True)
        Me.txtDeemedProfit44ADA.Name = "txtDeemedProfit44ADA"
        Me.txtDeemedProfit44ADA.ReadOnly = True
        Me.txtDeemedProfit44ADA.Size = New System.Drawing.Size(135, 26)
        Me.txtDeemedProfit44ADA.TabIndex = 2
        Me.txtDeemedProfit44ADA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtDeemedProfit44ADA, "Text")
        Me.txtGrossReceipt44ADA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtGrossReceipt44ADA, "TextChanged")
        Me.txtGrossReceipt44ADA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrossReceipt44ADA.Location = New System.Drawing.Point(272, 34)
        Me.txtGrossReceipt44ADA.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtGrossReceipt44ADA, True)
        Me.txtGrossReceipt44ADA.Name = "txtGrossReceipt44ADA"
        Me.txtGrossReceipt44ADA.Size = New System.Drawing.Size(135, 26)
        Me.txtGrossReceipt44ADA.TabIndex = 1
        Me.txtGrossReceipt44ADA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtGrossReceipt44ADA, "Text")
        Me.Label10.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label10, "")
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(13, 100)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label10, True)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(166, 20)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Net Profit to be show"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label10, "")
        Me.Label12.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label12, "")
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(15, 70)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label12, True)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(177, 20)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Deemed Profit @ 50%"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label12, "")
        Me.Label13.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label13, "")
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 96)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label13, True)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(143, 20)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Net Profit to show"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label13, "")
        Me.Label15.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label15, "")
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(13, 68)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label15, True)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(168, 20)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Deemed Profit @ 8%"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label15, "")
        Me.Label16.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label16, "")
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(12, 37)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label16, True)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(168, 20)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Total Gross Receipts"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label16, "")
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblOI, "")
        Me.lblOI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOI.DisabledLinkColor = System.Drawing.SystemColors.Control
        Me.lblOI.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOI.Location = New System.Drawing.Point(72, 13)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblOI, True)
        Me.lblOI.Name = "lblOI"
        Me.lblOI.Size = New System.Drawing.Size(1197, 29)
        Me.lblOI.TabIndex = 73
        Me.lblOI.TabStop = True
        Me.lblOI.Text = "In Case of Audit us 44AB-Amount mentioned in Tax Audit report Form 3CA-3CD/3CB-3C" &
    "D clause no.16 should be matched with Sch OI (Section 28 ) pt.No.5"
        Me.ToolTip1.SetToolTip(Me.lblOI, "Click here to open schedule OI to fill this info.")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblOI, "")
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grpICDS, "")
        Me.grpICDS.Controls.Add(Me.Label46)
        Me.grpICDS.Controls.Add(Me.txtSchICDSTotalN)
        Me.grpICDS.Controls.Add(Me.Label238)
        Me.grpICDS.Controls.Add(Me.txtSchICDSTotalP)
        Me.grpICDS.Controls.Add(Me.sprSchICDS)
        Me.grpICDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpICDS.Location = New System.Drawing.Point(1313, 315)
        Me.grpICDS.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grpICDS, True)
        Me.grpICDS.Name = "grpICDS"
        Me.grpICDS.Padding = New System.Windows.Forms.Padding(4)
        Me.grpICDS.Size = New System.Drawing.Size(354, 220)
        Me.grpICDS.TabIndex = 71
        Me.grpICDS.TabStop = False
        Me.grpICDS.Text = "SCHEDULE ICDS : Effect of Income Computation Disclosure Standards on Profit ."
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grpICDS, "")
        Me.grpICDS.Visible = False
        Me.Label46.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label46, "")
        Me.Label46.Location = New System.Drawing.Point(459, 164)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label46, True)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(183, 18)
        Me.Label46.TabIndex = 216
        Me.Label46.Text = "Total effect of Negative"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label46, "")
        Me.txtSchICDSTotalN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtSchICDSTotalN, "TextChanged")
        Me.txtSchICDSTotalN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchICDSTotalN.Location = New System.Drawing.Point(669, 160)
        Me.txtSchICDSTotalN.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtSchICDSTotalN, True)
        Me.txtSchICDSTotalN.Name = "txtSchICDSTotalN"
        Me.txtSchICDSTotalN.ReadOnly = True
        Me.txtSchICDSTotalN.Size = New System.Drawing.Size(163, 24)
        Me.txtSchICDSTotalN.TabIndex = 215
        Me.txtSchICDSTotalN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtSchICDSTotalN, "Text")
        Me.Label238.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label238, "")
        Me.Label238.Location = New System.Drawing.Point(16, 164)
        Me.Label238.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label238, True)
        Me.Label238.Name = "Label238"
        Me.Label238.Size = New System.Drawing.Size(178, 18)
        Me.Label238.TabIndex = 214
        Me.Label238.Text = "Total effect of Positive"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label238, "")
        Me.txtSchICDSTotalP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtSchICDSTotalP, "TextChanged")
        Me.txtSchICDSTotalP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchICDSTotalP.Location = New System.Drawing.Point(227, 160)
        Me.txtSchICDSTotalP.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtSchICDSTotalP, True)
        Me.txtSchICDSTotalP.Name = "txtSchICDSTotalP"
        Me.txtSchICDSTotalP.ReadOnly = True
        Me.txtSchICDSTotalP.Size = New System.Drawing.Size(163, 24)
        Me.txtSchICDSTotalP.TabIndex = 213
        Me.txtSchICDSTotalP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtSchICDSTotalP, "Text")
        Me.sprSchICDS.About = "3.0.2004.2005"
        Me.sprSchICDS.AccessibleDescription = "sprSchICDS, Sheet1, Row 0, Column 0, "
        Me.sprSchICDS.BackColor = System.Drawing.Color.Transparent
        Me.sprSchICDS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprSchICDS, "")
        Me.sprSchICDS.ContextMenuStrip = Me.mnuDelete
        Me.sprSchICDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprSchICDS.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchICDS.Location = New System.Drawing.Point(19, 25)
        Me.sprSchICDS.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprSchICDS, True)
        Me.sprSchICDS.Name = "sprSchICDS"
        Me.sprSchICDS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSchICDS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchICDS_Sheet1})
        Me.sprSchICDS.Size = New System.Drawing.Size(1048, 127)
        Me.sprSchICDS.TabIndex = 212
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSchICDS.TextTipAppearance = TipAppearance1
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprSchICDS, "")
        Me.sprSchICDS.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSchICDS.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.mnuDelete, "")
        Me.mnuDelete.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuDelete.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteRowToolStripMenuItem})
        Me.FormChangedComponent1.SetMonitorForChanges(Me.mnuDelete, True)
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(156, 28)
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.mnuDelete, "")
        Me.DeleteRowToolStripMenuItem.Name = "DeleteRowToolStripMenuItem"
        Me.DeleteRowToolStripMenuItem.Size = New System.Drawing.Size(155, 24)
        Me.DeleteRowToolStripMenuItem.Text = "Delete Row"
        Me.sprSchICDS_Sheet1.Reset()
        Me.sprSchICDS_Sheet1.SheetName = "Sheet1"
        Me.sprSchICDS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSchICDS_Sheet1.ColumnCount = 5
        Me.sprSchICDS_Sheet1.RowCount = 8
        Me.sprSchICDS_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "ICDS Description"
        Me.sprSchICDS_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprSchICDS_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Increase in Profit (+)"
        Me.sprSchICDS_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Decrease in Profit (-)"
        Me.sprSchICDS_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "NetEffect"
        Me.sprSchICDS_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchICDS_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSchICDS_Sheet1.ColumnHeader.Rows.Get(0).Height = 37.0!
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Items = New String() {"Accounting Policies", "Valuation of Inventories", "Construction Contracts", "Revenue Recognition", "Tangible Fixed Assets", "Changes in Foreign Exchange Rates", "Government Grants", "Securities", "Borrowing Costs", "Provisions, Contingent Liabilities and Contingent Assets"}
        ComboBoxCellType4.ListWidth = 0
        ComboBoxCellType4.MaxDrop = 11
        ComboBoxCellType4.MaxLength = 500
        Me.sprSchICDS_Sheet1.Columns.Get(0).CellType = ComboBoxCellType4
        Me.sprSchICDS_Sheet1.Columns.Get(0).Label = "ICDS Description"
        Me.sprSchICDS_Sheet1.Columns.Get(0).Width = 229.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.ShowSeparator = True
        Me.sprSchICDS_Sheet1.Columns.Get(1).CellType = NumberCellType4
        Me.sprSchICDS_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprSchICDS_Sheet1.Columns.Get(1).Width = 138.0!
        Me.sprSchICDS_Sheet1.Columns.Get(2).Label = "Increase in Profit (+)"
        Me.sprSchICDS_Sheet1.Columns.Get(2).Width = 142.0!
        Me.sprSchICDS_Sheet1.Columns.Get(3).Label = "Decrease in Profit (-)"
        Me.sprSchICDS_Sheet1.Columns.Get(3).Width = 150.0!
        Me.sprSchICDS_Sheet1.Columns.Get(4).Label = "NetEffect"
        Me.sprSchICDS_Sheet1.Columns.Get(4).Width = 89.0!
        Me.sprSchICDS_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprSchICDS_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprSchICDS_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchICDS_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSchICDS_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprSchICDS_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSchICDS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbGoodsCarriage, "")
        Me.grbGoodsCarriage.Controls.Add(Me.txtGoodsCarriageTotalAllowable)
        Me.grbGoodsCarriage.Controls.Add(Me.Label45)
        Me.grbGoodsCarriage.Controls.Add(Me.Label57)
        Me.grbGoodsCarriage.Controls.Add(Me.txtGoodsCarriageTotal)
        Me.grbGoodsCarriage.Controls.Add(Me.sprGoodsCarriage)
        Me.grbGoodsCarriage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbGoodsCarriage.Location = New System.Drawing.Point(1136, 55)
        Me.grbGoodsCarriage.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbGoodsCarriage, True)
        Me.grbGoodsCarriage.Name = "grbGoodsCarriage"
        Me.grbGoodsCarriage.Padding = New System.Windows.Forms.Padding(4)
        Me.grbGoodsCarriage.Size = New System.Drawing.Size(79, 266)
        Me.grbGoodsCarriage.TabIndex = 70
        Me.grbGoodsCarriage.TabStop = False
        Me.grbGoodsCarriage.Text = "Plying and Hiring of Goods Carriage (Sec. 44AE)"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbGoodsCarriage, "")
        Me.grbGoodsCarriage.Visible = False
        Me.txtGoodsCarriageTotalAllowable.BackColor = System.Drawing.SystemColors.Window
        Me.txtGoodsCarriageTotalAllowable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtGoodsCarriageTotalAllowable, "TextChanged")
        Me.txtGoodsCarriageTotalAllowable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGoodsCarriageTotalAllowable.Location = New System.Drawing.Point(595, 180)
        Me.txtGoodsCarriageTotalAllowable.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtGoodsCarriageTotalAllowable, True)
        Me.txtGoodsCarriageTotalAllowable.Name = "txtGoodsCarriageTotalAllowable"
        Me.txtGoodsCarriageTotalAllowable.ReadOnly = True
        Me.txtGoodsCarriageTotalAllowable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGoodsCarriageTotalAllowable.Size = New System.Drawing.Size(153, 26)
        Me.txtGoodsCarriageTotalAllowable.TabIndex = 89
        Me.txtGoodsCarriageTotalAllowable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtGoodsCarriageTotalAllowable, "Text")
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label45, "")
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Maroon
        Me.Label45.Location = New System.Drawing.Point(9, 418)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label45, True)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(991, 23)
        Me.Label45.TabIndex = 88
        Me.Label45.Text = "Please make the single entry for each vehicle for the correct population of incom" &
    "e per vehicle in ITR form ."
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label45, "")
        Me.Label57.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label57, "")
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(376, 182)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label57, True)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(46, 20)
        Me.Label57.TabIndex = 65
        Me.Label57.Text = "Total"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label57, "")
        Me.txtGoodsCarriageTotal.BackColor = System.Drawing.SystemColors.Window
        Me.txtGoodsCarriageTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtGoodsCarriageTotal, "TextChanged")
        Me.txtGoodsCarriageTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGoodsCarriageTotal.Location = New System.Drawing.Point(436, 180)
        Me.txtGoodsCarriageTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtGoodsCarriageTotal, True)
        Me.txtGoodsCarriageTotal.Name = "txtGoodsCarriageTotal"
        Me.txtGoodsCarriageTotal.ReadOnly = True
        Me.txtGoodsCarriageTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGoodsCarriageTotal.Size = New System.Drawing.Size(150, 26)
        Me.txtGoodsCarriageTotal.TabIndex = 25
        Me.txtGoodsCarriageTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtGoodsCarriageTotal, "Text")
        Me.sprGoodsCarriage.About = "3.0.2004.2005"
        Me.sprGoodsCarriage.AccessibleDescription = "sprGoodsCarriage, Sheet1, Row 0, Column 0, "
        Me.sprGoodsCarriage.BackColor = System.Drawing.Color.Transparent
        Me.sprGoodsCarriage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprGoodsCarriage, "")
        Me.sprGoodsCarriage.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprGoodsCarriage.ContextMenuStrip = Me.mnuDelete
        Me.sprGoodsCarriage.EditModeReplace = True
        Me.sprGoodsCarriage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprGoodsCarriage.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprGoodsCarriage.Location = New System.Drawing.Point(13, 28)
        Me.sprGoodsCarriage.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprGoodsCarriage, True)
        Me.sprGoodsCarriage.Name = "sprGoodsCarriage"
        Me.sprGoodsCarriage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprGoodsCarriage.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprGoodsCarriage_Sheet1})
        Me.sprGoodsCarriage.Size = New System.Drawing.Size(1159, 147)
        Me.sprGoodsCarriage.TabIndex = 0
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprGoodsCarriage.TextTipAppearance = TipAppearance2
        Me.sprGoodsCarriage.TextTipDelay = 1000
        Me.sprGoodsCarriage.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprGoodsCarriage, "")
        Me.sprGoodsCarriage.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprGoodsCarriage_Sheet1.Reset()
        Me.sprGoodsCarriage_Sheet1.SheetName = "Sheet1"
        Me.sprGoodsCarriage_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprGoodsCarriage_Sheet1.ColumnCount = 8
        Me.sprGoodsCarriage_Sheet1.RowCount = 5
        Me.sprGoodsCarriage_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Type of Vehical"
        Me.sprGoodsCarriage_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "No. of Vehicle"
        Me.sprGoodsCarriage_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Owned for Months"
        Me.sprGoodsCarriage_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Tonnage capacity of goods carriage  (in MT)"
        Me.sprGoodsCarriage_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Deemed Profit u/s 44AE"
        Me.sprGoodsCarriage_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount To be Shown"
        Me.sprGoodsCarriage_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Registration No. of goods carriage"
        Me.sprGoodsCarriage_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Vehicle on"
        Me.sprGoodsCarriage_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprGoodsCarriage_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprGoodsCarriage_Sheet1.ColumnHeader.Rows.Get(0).Height = 48.0!
    End Sub

End Class
