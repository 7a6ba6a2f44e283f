Partial Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapitalGain25))
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim LineBorder2 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, False, True)
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 1).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 2).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 3).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 4).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 5).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 6).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 7).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 8).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 8).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 9).Formula = "RC[-8]-RC[-7]-RC[-6]-RC[-5]-RC[-4]-RC[-3]-RC[-2]-RC[-1]"
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 9).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(7, 9).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 0).ColumnSpan = 2
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 0).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 0).Value = "Total Loss set off "
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 1).Locked = False
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 2).Formula = "SUM(R[-7]C:R[-1]C)"
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 2).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 2).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 3).Formula = "SUM(R[-7]C:R[-1]C)"
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 3).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 3).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 4).Formula = "SUM(R[-7]C:R[-1]C)"
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 4).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 4).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 5).Formula = "SUM(R[-7]C:R[-1]C)"
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 5).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 5).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 6).Formula = "SUM(R[-7]C:R[-1]C)"
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 6).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 6).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 7).Formula = "SUM(R[-7]C:R[-1]C)"
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 7).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 7).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 8).Formula = "SUM(R[-7]C:R[-1]C)"
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 8).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 8).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(8, 9).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 0).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 0).Value = "Loss remaining after set off "
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 1).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 2).Formula = "R[-9]C-R[-1]C"
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 2).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 2).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 3).Formula = "R[-9]C-R[-1]C"
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 3).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 3).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 4).Formula = "R[-9]C-R[-1]C"
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 4).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 4).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 5).Formula = "R[-9]C-R[-1]C"
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 5).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 5).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 6).Formula = "R[-9]C-R[-1]C"
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 6).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 6).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 7).Formula = "R[-9]C-R[-1]C"
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 7).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 7).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 8).Formula = "R[-9]C-R[-1]C"
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 8).Locked = True
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 8).Value = 0.0R
        Me.sprCGSetOff_Sheet1.Cells.Get(9, 9).Locked = True
        Me.sprCGSetOff_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Type of Capital Gain"
        Me.sprCGSetOff_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Capital Gain"
        Me.sprCGSetOff_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "STCG Loss @ 15%"
        Me.sprCGSetOff_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "STCG Loss @30%"
        Me.sprCGSetOff_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "STCG App."
        Me.sprCGSetOff_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "LTCG Loss@10%"
        Me.sprCGSetOff_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "LTCG Loss@20%"
        Me.sprCGSetOff_Sheet1.ColumnHeader.Cells.Get(0, 7).ForeColor = System.Drawing.Color.Maroon
        Me.sprCGSetOff_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "STCG Loss@20%"
        Me.sprCGSetOff_Sheet1.ColumnHeader.Cells.Get(0, 8).ForeColor = System.Drawing.Color.Maroon
        Me.sprCGSetOff_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "LTCG Loss@12.5%"
        Me.sprCGSetOff_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Capital Gains after Set off"
        Me.sprCGSetOff_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprCGSetOff_Sheet1.ColumnHeader.Rows.Get(0).Height = 31.0!
        Me.sprCGSetOff_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Columns.Get(0).Label = "Type of Capital Gain"
        Me.sprCGSetOff_Sheet1.Columns.Get(0).Locked = False
        Me.sprCGSetOff_Sheet1.Columns.Get(0).Width = 202.0!
        Me.sprCGSetOff_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.White
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = -99999999999999.0R
        Me.sprCGSetOff_Sheet1.Columns.Get(1).CellType = NumberCellType13
        Me.sprCGSetOff_Sheet1.Columns.Get(1).Label = "Capital Gain"
        Me.sprCGSetOff_Sheet1.Columns.Get(1).Width = 106.0!
        Me.sprCGSetOff_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.White
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -99999999999999.0R
        Me.sprCGSetOff_Sheet1.Columns.Get(2).CellType = NumberCellType14
        Me.sprCGSetOff_Sheet1.Columns.Get(2).Label = "STCG Loss @ 15%"
        Me.sprCGSetOff_Sheet1.Columns.Get(2).Width = 109.0!
        Me.sprCGSetOff_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.White
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -99999999999999.0R
        Me.sprCGSetOff_Sheet1.Columns.Get(3).CellType = NumberCellType15
        Me.sprCGSetOff_Sheet1.Columns.Get(3).Label = "STCG Loss @30%"
        Me.sprCGSetOff_Sheet1.Columns.Get(3).Width = 109.0!
        Me.sprCGSetOff_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.White
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = -99999999999999.0R
        Me.sprCGSetOff_Sheet1.Columns.Get(4).CellType = NumberCellType16
        Me.sprCGSetOff_Sheet1.Columns.Get(4).Label = "STCG App."
        Me.sprCGSetOff_Sheet1.Columns.Get(4).Width = 84.0!
        Me.sprCGSetOff_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.White
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = -99999999999999.0R
        Me.sprCGSetOff_Sheet1.Columns.Get(5).CellType = NumberCellType17
        Me.sprCGSetOff_Sheet1.Columns.Get(5).Label = "LTCG Loss@10%"
        Me.sprCGSetOff_Sheet1.Columns.Get(5).Width = 93.0!
        Me.sprCGSetOff_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.White
        Me.sprCGSetOff_Sheet1.Columns.Get(6).Label = "LTCG Loss@20%"
        Me.sprCGSetOff_Sheet1.Columns.Get(6).Width = 93.0!
        Me.sprCGSetOff_Sheet1.Columns.Get(7).Label = "STCG Loss@20%"
        Me.sprCGSetOff_Sheet1.Columns.Get(7).Width = 89.0!
        Me.sprCGSetOff_Sheet1.Columns.Get(8).Label = "LTCG Loss@12.5%"
        Me.sprCGSetOff_Sheet1.Columns.Get(8).Width = 143.0!
        Me.sprCGSetOff_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.Transparent
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = -99999999999999.0R
        Me.sprCGSetOff_Sheet1.Columns.Get(9).CellType = NumberCellType18
        Me.sprCGSetOff_Sheet1.Columns.Get(9).Label = "Capital Gains after Set off"
        Me.sprCGSetOff_Sheet1.Columns.Get(9).Width = 105.0!
        Me.sprCGSetOff_Sheet1.FrozenColumnCount = 1
        Me.sprCGSetOff_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprCGSetOff_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprCGSetOff_Sheet1.RowHeader.Visible = False
        Me.sprCGSetOff_Sheet1.Rows.Get(0).Border = LineBorder2
        Me.sprCGSetOff_Sheet1.Rows.Get(0).Height = 25.0!
        Me.sprCGSetOff_Sheet1.Rows.Get(0).Locked = True
        Me.sprCGSetOff_Sheet1.Rows.Get(1).Height = 23.0!
        Me.sprCGSetOff_Sheet1.Rows.Get(1).Locked = True
        Me.sprCGSetOff_Sheet1.Rows.Get(2).Height = 23.0!
        Me.sprCGSetOff_Sheet1.Rows.Get(2).Locked = True
        Me.sprCGSetOff_Sheet1.Rows.Get(3).Height = 23.0!
        Me.sprCGSetOff_Sheet1.Rows.Get(3).Locked = True
        Me.sprCGSetOff_Sheet1.Rows.Get(4).Height = 23.0!
        Me.sprCGSetOff_Sheet1.Rows.Get(4).Locked = True
        Me.sprCGSetOff_Sheet1.Rows.Get(5).Height = 23.0!
        Me.sprCGSetOff_Sheet1.Rows.Get(5).Locked = True
        Me.sprCGSetOff_Sheet1.Rows.Get(8).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Rows.Get(8).Height = 23.0!
        Me.sprCGSetOff_Sheet1.Rows.Get(9).BackColor = System.Drawing.Color.Transparent
        Me.sprCGSetOff_Sheet1.Rows.Get(9).Height = 27.0!
        Me.sprCGSetOff_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprCGSetOff.SetViewportLeftColumn(0, 0, 1)
        Me.sprCGSetOff.SetActiveViewport(0, 0, -1)
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Panel2, "")
        Me.Panel2.Controls.Add(Me.picNext)
        Me.Panel2.Controls.Add(Me.grbCrtl)
        Me.Panel2.Controls.Add(Me.btnCGOthers)
        Me.Panel2.Controls.Add(Me.TStButom)
        Me.Panel2.Controls.Add(Me.btnDeemedCapital)
        Me.Panel2.Controls.Add(Me.txtSTCGTotal)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtLTCGTotal)
        Me.Panel2.Controls.Add(Me.PicReferesh)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 815)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Panel2, True)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1924, 52)
        Me.Panel2.TabIndex = 30
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Panel2, "")
        '
        'picNext
        '
        Me.picNext.BackgroundImage = CType(resources.GetObject("picNext.BackgroundImage"), System.Drawing.Image)
        Me.picNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picNext, "")
        Me.picNext.Location = New System.Drawing.Point(4, 4)
        Me.picNext.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picNext, True)
        Me.picNext.Name = "picNext"
        Me.picNext.Size = New System.Drawing.Size(44, 37)
        Me.picNext.TabIndex = 67
        Me.picNext.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picNext, "Click here for Income head menu")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picNext, "")
        '
        'grbCrtl
        '
        Me.grbCrtl.BackColor = System.Drawing.Color.Transparent
        Me.grbCrtl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbCrtl, "")
        Me.grbCrtl.Controls.Add(Me.Label35)
        Me.grbCrtl.Controls.Add(Me.Label34)
        Me.grbCrtl.Controls.Add(Me.Label33)
        Me.grbCrtl.Controls.Add(Me.Label32)
        Me.grbCrtl.Controls.Add(Me.Label31)
        Me.grbCrtl.Controls.Add(Me.Label30)
        Me.grbCrtl.Controls.Add(Me.Label28)
        Me.grbCrtl.Controls.Add(Me.btnSalary)
        Me.grbCrtl.Controls.Add(Me.btnHP)
        Me.grbCrtl.Controls.Add(Me.btnBusiness)
        Me.grbCrtl.Controls.Add(Me.btnCG)
        Me.grbCrtl.Controls.Add(Me.btnTaxDetails)
        Me.grbCrtl.Controls.Add(Me.btnDeduction)
        Me.grbCrtl.Controls.Add(Me.btnOS)
        Me.grbCrtl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCrtl.Location = New System.Drawing.Point(55, -5)
        Me.grbCrtl.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbCrtl, True)
        Me.grbCrtl.Name = "grbCrtl"
        Me.grbCrtl.Padding = New System.Windows.Forms.Padding(4)
        Me.grbCrtl.Size = New System.Drawing.Size(13, 57)
        Me.grbCrtl.TabIndex = 50
        Me.grbCrtl.TabStop = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbCrtl, "")
        Me.grbCrtl.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label35, "")
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(596, 23)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label35, True)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(100, 18)
        Me.Label35.TabIndex = 315
        Me.Label35.Text = "Capital Gain"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label35, "")
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label34, "")
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(955, 25)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label34, True)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(84, 18)
        Me.Label34.TabIndex = 314
        Me.Label34.Text = "Deduction"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label34, "")
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label33, "")
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(772, 23)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label33, True)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(109, 18)
        Me.Label33.TabIndex = 313
        Me.Label33.Text = "Other Source"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label33, "")
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label32, "")
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(1116, 25)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label32, True)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 18)
        Me.Label32.TabIndex = 312
        Me.Label32.Text = "Tax Detail"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label32, "")
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label31, "")
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(389, 23)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label31, True)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(137, 18)
        Me.Label31.TabIndex = 311
        Me.Label31.Text = "Business Income"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label31, "")
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label30, "")
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(193, 23)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label30, True)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(126, 18)
        Me.Label30.TabIndex = 310
        Me.Label30.Text = "House Property"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label30, "")
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label28, "")
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(75, 23)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label28, True)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(55, 18)
        Me.Label28.TabIndex = 309
        Me.Label28.Text = "Salary"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label28, "")
        '
        'btnSalary
        '
        Me.btnSalary.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnSalary, "")
        Me.btnSalary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalary.Location = New System.Drawing.Point(24, 18)
        Me.btnSalary.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnSalary, True)
        Me.btnSalary.Name = "btnSalary"
        Me.btnSalary.Size = New System.Drawing.Size(47, 27)
        Me.btnSalary.TabIndex = 32
        Me.btnSalary.Text = "F6"
        Me.btnSalary.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnSalary, "")
        '
        'btnHP
        '
        Me.btnHP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnHP, "")
        Me.btnHP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHP.Location = New System.Drawing.Point(144, 18)
        Me.btnHP.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnHP, True)
        Me.btnHP.Name = "btnHP"
        Me.btnHP.Size = New System.Drawing.Size(47, 27)
        Me.btnHP.TabIndex = 31
        Me.btnHP.Text = "F7"
        Me.btnHP.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnHP, "")
        '
        'btnBusiness
        '
        Me.btnBusiness.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnBusiness, "")
        Me.btnBusiness.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusiness.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBusiness.Location = New System.Drawing.Point(337, 18)
        Me.btnBusiness.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnBusiness, True)
        Me.btnBusiness.Name = "btnBusiness"
        Me.btnBusiness.Size = New System.Drawing.Size(47, 27)
        Me.btnBusiness.TabIndex = 30
        Me.btnBusiness.Text = "F8"
        Me.btnBusiness.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnBusiness, "")
        '
        'btnCG
        '
        Me.btnCG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnCG, "")
        Me.btnCG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCG.Location = New System.Drawing.Point(548, 18)
        Me.btnCG.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnCG, True)
        Me.btnCG.Name = "btnCG"
        Me.btnCG.Size = New System.Drawing.Size(47, 27)
        Me.btnCG.TabIndex = 29
        Me.btnCG.Text = "F9"
        Me.btnCG.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnCG, "")
        '
        'btnTaxDetails
        '
        Me.btnTaxDetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnTaxDetails, "")
        Me.btnTaxDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTaxDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTaxDetails.Location = New System.Drawing.Point(1056, 18)
        Me.btnTaxDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnTaxDetails, True)
        Me.btnTaxDetails.Name = "btnTaxDetails"
        Me.btnTaxDetails.Size = New System.Drawing.Size(55, 30)
        Me.btnTaxDetails.TabIndex = 28
        Me.btnTaxDetails.Text = "F12"
        Me.btnTaxDetails.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnTaxDetails, "")
        '
        'btnDeduction
        '
        Me.btnDeduction.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnDeduction, "")
        Me.btnDeduction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeduction.Location = New System.Drawing.Point(897, 18)
        Me.btnDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnDeduction, True)
        Me.btnDeduction.Name = "btnDeduction"
        Me.btnDeduction.Size = New System.Drawing.Size(53, 27)
        Me.btnDeduction.TabIndex = 27
        Me.btnDeduction.Text = "F11"
        Me.btnDeduction.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnDeduction, "")
        '
        'btnOS
        '
        Me.btnOS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnOS, "")
        Me.btnOS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOS.Location = New System.Drawing.Point(716, 18)
        Me.btnOS.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnOS, True)
        Me.btnOS.Name = "btnOS"
        Me.btnOS.Size = New System.Drawing.Size(47, 27)
        Me.btnOS.TabIndex = 26
        Me.btnOS.Text = "F10"
        Me.btnOS.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnOS, "")
        '
        'btnCGOthers
        '
        Me.btnCGOthers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnCGOthers, "")
        Me.btnCGOthers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCGOthers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCGOthers.Location = New System.Drawing.Point(697, 10)
        Me.btnCGOthers.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnCGOthers, True)
        Me.btnCGOthers.Name = "btnCGOthers"
        Me.btnCGOthers.Size = New System.Drawing.Size(153, 31)
        Me.btnCGOthers.TabIndex = 47
        Me.btnCGOthers.Text = "&Intra Head Setoff"
        Me.btnCGOthers.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnCGOthers, "")
        '
        'TStButom
        '
        Me.TStButom.AutoSize = False
        Me.TStButom.BackColor = System.Drawing.Color.Transparent
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.TStButom, "")
        Me.TStButom.Dock = System.Windows.Forms.DockStyle.None
        Me.TStButom.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TStButom.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TStButom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsbTDS, Me.TsbComputation, Me.TsbBack, Me.TsbReturn, Me.TsbNext, Me.TsbHome})
        Me.TStButom.Location = New System.Drawing.Point(967, 5)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.TStButom, True)
        Me.TStButom.Name = "TStButom"
        Me.TStButom.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TStButom.Size = New System.Drawing.Size(320, 43)
        Me.TStButom.TabIndex = 46
        Me.TStButom.Text = "ToolStrip1"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.TStButom, "")
        '
        'TsbTDS
        '
        Me.TsbTDS.AutoSize = False
        Me.TsbTDS.BackgroundImage = CType(resources.GetObject("TsbTDS.BackgroundImage"), System.Drawing.Image)
        Me.TsbTDS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbTDS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbTDS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbTDS.Name = "TsbTDS"
        Me.TsbTDS.Size = New System.Drawing.Size(37, 32)
        Me.TsbTDS.Text = "&Print"
        Me.TsbTDS.ToolTipText = "TDS/TCS Details"
        '
        'TsbComputation
        '
        Me.TsbComputation.AutoSize = False
        Me.TsbComputation.BackgroundImage = CType(resources.GetObject("TsbComputation.BackgroundImage"), System.Drawing.Image)
        Me.TsbComputation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbComputation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbComputation.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbComputation.Name = "TsbComputation"
        Me.TsbComputation.Size = New System.Drawing.Size(37, 32)
        Me.TsbComputation.Text = "&Computation"
        Me.TsbComputation.ToolTipText = "Statement of Income"
        '
        'TsbBack
        '
        Me.TsbBack.AutoSize = False
        Me.TsbBack.BackgroundImage = CType(resources.GetObject("TsbBack.BackgroundImage"), System.Drawing.Image)
        Me.TsbBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbBack.Name = "TsbBack"
        Me.TsbBack.Size = New System.Drawing.Size(37, 32)
        Me.TsbBack.ToolTipText = "Back - Income Head Selected  (Alt + <--)"
        '
        'TsbReturn
        '
        Me.TsbReturn.AutoSize = False
        Me.TsbReturn.BackgroundImage = CType(resources.GetObject("TsbReturn.BackgroundImage"), System.Drawing.Image)
        Me.TsbReturn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbReturn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbReturn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbReturn.Name = "TsbReturn"
        Me.TsbReturn.Size = New System.Drawing.Size(37, 32)
        Me.TsbReturn.Text = "&Return"
        Me.TsbReturn.ToolTipText = "ITR- Return"
        '
        'TsbNext
        '
        Me.TsbNext.AutoSize = False
        Me.TsbNext.BackgroundImage = CType(resources.GetObject("TsbNext.BackgroundImage"), System.Drawing.Image)
        Me.TsbNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbNext.Name = "TsbNext"
        Me.TsbNext.Size = New System.Drawing.Size(37, 32)
        Me.TsbNext.Text = "&Next"
        Me.TsbNext.ToolTipText = "Next- Income Head Selected Or Deductions Details  (Alt + -->)"
        '
        'TsbHome
        '
        Me.TsbHome.AutoSize = False
        Me.TsbHome.BackgroundImage = CType(resources.GetObject("TsbHome.BackgroundImage"), System.Drawing.Image)
        Me.TsbHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbHome.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbHome.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbHome.Name = "TsbHome"
        Me.TsbHome.Size = New System.Drawing.Size(37, 32)
        Me.TsbHome.ToolTipText = "Home (F5)"
        '
        'btnDeemedCapital
        '
        Me.btnDeemedCapital.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnDeemedCapital, "")
        Me.btnDeemedCapital.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeemedCapital.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeemedCapital.Location = New System.Drawing.Point(519, 10)
        Me.btnDeemedCapital.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnDeemedCapital, True)
        Me.btnDeemedCapital.Name = "btnDeemedCapital"
        Me.btnDeemedCapital.Size = New System.Drawing.Size(173, 31)
        Me.btnDeemedCapital.TabIndex = 45
        Me.btnDeemedCapital.Text = "&Deemed Capital Gain"
        Me.btnDeemedCapital.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnDeemedCapital, "")
        '
        'txtSTCGTotal
        '
        Me.txtSTCGTotal.BackColor = System.Drawing.Color.White
        Me.txtSTCGTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtSTCGTotal, "TextChanged")
        Me.txtSTCGTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSTCGTotal.Location = New System.Drawing.Point(327, 14)
        Me.txtSTCGTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtSTCGTotal, True)
        Me.txtSTCGTotal.Name = "txtSTCGTotal"
        Me.txtSTCGTotal.ReadOnly = True
        Me.txtSTCGTotal.Size = New System.Drawing.Size(123, 23)
        Me.txtSTCGTotal.TabIndex = 34
        Me.txtSTCGTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtSTCGTotal, "Text")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label3, "")
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(267, 16)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label3, True)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 18)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "STCG"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label3, "")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label2, "")
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(73, 16)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label2, True)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 18)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "LTCG"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label2, "")
        '
        'txtLTCGTotal
        '
        Me.txtLTCGTotal.BackColor = System.Drawing.Color.White
        Me.txtLTCGTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtLTCGTotal, "TextChanged")
        Me.txtLTCGTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLTCGTotal.Location = New System.Drawing.Point(133, 14)
        Me.txtLTCGTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtLTCGTotal, True)
        Me.txtLTCGTotal.Name = "txtLTCGTotal"
        Me.txtLTCGTotal.ReadOnly = True
        Me.txtLTCGTotal.Size = New System.Drawing.Size(127, 23)
        Me.txtLTCGTotal.TabIndex = 29
        Me.txtLTCGTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtLTCGTotal, "Text")
        '
        'PicReferesh
        '
        Me.PicReferesh.BackgroundImage = My.Resources.Resources.refresh
        Me.PicReferesh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicReferesh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.PicReferesh, "")
        Me.PicReferesh.Location = New System.Drawing.Point(455, 14)
        Me.PicReferesh.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.PicReferesh, True)
        Me.PicReferesh.Name = "PicReferesh"
        Me.PicReferesh.Size = New System.Drawing.Size(34, 24)
        Me.PicReferesh.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicReferesh.TabIndex = 295
        Me.PicReferesh.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicReferesh, "Refresh Total")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.PicReferesh, "")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label1, "")
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(11, 6)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label1, True)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(187, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Capital Gain Worksheet"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label1, "")
        '
        'sprCapitalGain
        '
        Me.sprCapitalGain.About = "3.0.2004.2005"
        Me.sprCapitalGain.AccessibleDescription = "sprCapitalGain, Sheet1, Row 0, Column 0, "
        Me.sprCapitalGain.BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprCapitalGain, "")
        Me.sprCapitalGain.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprCapitalGain.ContextMenuStrip = Me.cmsAddDel
        Me.sprCapitalGain.EditModeReplace = True
        Me.sprCapitalGain.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGain.Location = New System.Drawing.Point(9, 100)
        Me.sprCapitalGain.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprCapitalGain, True)
        Me.sprCapitalGain.Name = "sprCapitalGain"
        Me.sprCapitalGain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprCapitalGain.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCapitalGain_Sheet1})
        Me.sprCapitalGain.Size = New System.Drawing.Size(1425, 394)
        Me.sprCapitalGain.TabIndex = 0
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprCapitalGain.TextTipAppearance = TipAppearance2
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprCapitalGain, "")
        Me.sprCapitalGain.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprCapitalGain_Sheet1
        '
        Me.sprCapitalGain_Sheet1.Reset()
        Me.sprCapitalGain_Sheet1.SheetName = "Sheet1"
        Me.sprCapitalGain_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCapitalGain_Sheet1.ColumnCount = 37
        Me.sprCapitalGain_Sheet1.ColumnHeader.RowCount = 3
        Me.sprCapitalGain_Sheet1.RowCount = 2
        Me.sprCapitalGain_Sheet1.Cells.Get(0, 1).Value = ""
        Me.sprCapitalGain_Sheet1.Cells.Get(0, 30).Note = "For sale of land and building after 23rd July, 2024, taxpayer has either 20% or 12." &
    "5% to opt (However, this option is restricted for purchase made on or before 22n" &
    "d July, 2024)"
        Me.sprCapitalGain_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Type of Asset *"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Asset Description / Name of the Share/Unit"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 2
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "   "
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 3).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "ISIN CODE ( in case Share/Unit) / Buyer Details"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 4).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "No. of Shares/Units ( in case Share/Unit)"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 5).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Sale-Price per Share/Unit ( in case Share/Unit)"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 6).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Fair Market Value per Share as on 31/01/2018"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 7).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Sale / Transfer Price *"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 8).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Value by Stamp Valuation Authority"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 9).RowSpan = 2
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Sale / Transfer Date *"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 10).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Fair Market Value as on 31/01/2018"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 11).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "COA Without indexation (higher of A or B)"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 12).RowSpan = 2
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Acquisition Cost"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Acquisition Date *"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 14).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "If LTCG asset acquired before 01/02/2018, Lower of (Sale & FMV )      (B)"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 15).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "Expenses on Transfer"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 16).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "Indexed Cost of Acquisition"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 17).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "(Indexed) Cost of Improvement"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 18).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "   "
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 19).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "Capital Gain"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 20).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "Share in Asset (%)"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 21).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = "Capital Gain Share"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 22).RowSpan = 2
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 22).Value = "Exemption on Investment"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 23).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 23).Value = " "
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 24).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 24).Value = "Long Term Capital Gain"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 25).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 25).Value = "Short Term Capital Gain"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 26).Value = "LTCG/STCG"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 27).Value = "Tax Rate"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 28).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 28).Value = "Not Taxable as per DTAA"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 29).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 29).Value = " "
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 30).ColumnSpan = 4
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 30).Value = resources.GetString("resource.Value")
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 31).ForeColor = System.Drawing.Color.Maroon
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 31).Value = "LTCG Tax@20%   (A)"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 32).Value = "LTCG @ 12.5%  without indexation(For Land/Building or both)"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 33).ForeColor = System.Drawing.Color.Maroon
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 33).Value = " LTCG Tax@12.5% (B)"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 34).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 34).ForeColor = System.Drawing.Color.Red
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 34).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 34).Value = "LTCG Excess tax ignore (Tax  B-A)"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 35).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 35).Value = "Index Cost of acquisition"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 36).RowSpan = 3
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 36).Value = "Total Cost of Improvement with Indexation"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(1, 30).ColumnSpan = 2
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(1, 30).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(1, 30).ForeColor = System.Drawing.Color.Red
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(1, 30).Value = "(A)LTCG@20%(With Indexation)"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(1, 32).ColumnSpan = 2
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(1, 32).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(1, 32).ForeColor = System.Drawing.Color.Red
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(1, 32).Value = "(B))LTCG@12.5%(No Indexation)"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(2, 0).Value = " "
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(2, 1).Value = " "
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(2, 2).Value = "*"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(2, 9).Value = " "
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(2, 12).Value = " (A)"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(2, 13).Value = "  "
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(2, 22).Value = "*"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(2, 30).Value = "Income"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(2, 31).Value = "Tax"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(2, 32).Value = "Income"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(2, 33).Value = "Tax"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(2, 35).Value = "Index Cost of acquisition"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Cells.Get(2, 36).Value = "Total Cost of Improvement with Indexation"
        Me.sprCapitalGain_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprCapitalGain_Sheet1.ColumnHeader.Rows.Get(0).Height = 81.0!
        Me.sprCapitalGain_Sheet1.ColumnHeader.Rows.Get(1).Height = 29.0!
        Me.sprCapitalGain_Sheet1.ColumnHeader.Rows.Get(2).Height = 40.0!
        Me.sprCapitalGain_Sheet1.Columns.Get(0).AllowAutoFilter = True
    End Sub
End Class
