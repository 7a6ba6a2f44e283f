Partial Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color490", "DataAreaDefault")
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text572", "DataAreaDefault")
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ComboEx790")
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number889")
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapitalGain))
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        NamedStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle1.Parent = "DataAreaDefault"
        TextCellType1.MaxLength = 60
        NamedStyle2.CellType = TextCellType1
        NamedStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle2.Parent = "DataAreaDefault"
        ComboBoxCellType1.AutoSearch = FarPoint.Win.AutoSearch.None
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType1.Items = New String() {"80C", "80CCC", "80CCD(1)", "80CCD(2)", "80CCG", "80D", "80DD", "80DDB", "80E", "80G", "80GG", "80GGA", "80GGC", "80QQB", "80RRB", "80TTA", "80U"}
        ComboBoxCellType1.MaxDrop = 6
        ComboBoxCellType1.MaxLength = 150
        NamedStyle3.CellType = ComboBoxCellType1
        NamedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.DecimalSeparator = "."
        NumberCellType1.MaximumValue = 999999999999.0R
        NumberCellType1.MinimumValue = -99999999.0R
        NumberCellType1.Separator = ","
        NumberCellType1.ShowSeparator = True
        NamedStyle4.CellType = NumberCellType1
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBuyer.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4})
        Me.sprBuyer.RetainSelectionBlock = False
        Me.sprBuyer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBuyer.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBuyer_Sheet1})
        Me.sprBuyer.Size = New System.Drawing.Size(1263, 250)
        Me.sprBuyer.TabIndex = 140
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBuyer.TextTipAppearance = TipAppearance5
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprBuyer, "")
        Me.sprBuyer.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBuyer.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprBuyer_Sheet1.Reset()
        Me.sprBuyer_Sheet1.SheetName = "Sheet1"
        Me.sprBuyer_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBuyer_Sheet1.ColumnCount = 8
        Me.sprBuyer_Sheet1.RowCount = 2
        Me.sprBuyer_Sheet1.Cells.Get(0, 3).Value = ""
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Buyer(s)"
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN of Buyer(s)"
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Aadhar of Buyer(s)"
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "% share"
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount"
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address of property"
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Pin code"
        Me.sprBuyer_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "State Code"
        Me.sprBuyer_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprBuyer_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBuyer_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprBuyer_Sheet1.ColumnHeader.Rows.Get(0).Height = 38.0!
        Me.sprBuyer_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprBuyer_Sheet1.Columns.Get(0).CellType = TextCellType2
        Me.sprBuyer_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBuyer_Sheet1.Columns.Get(0).Label = "Name of Buyer(s)"
        Me.sprBuyer_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBuyer_Sheet1.Columns.Get(0).Width = 176.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "UUUUU####U"
        Me.sprBuyer_Sheet1.Columns.Get(1).CellType = MaskCellType2
        Me.sprBuyer_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprBuyer_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBuyer_Sheet1.Columns.Get(1).Label = "PAN of Buyer(s)"
        Me.sprBuyer_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprBuyer_Sheet1.Columns.Get(1).Width = 98.0!
        TextCellType3.MaxLength = 12
        Me.sprBuyer_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.sprBuyer_Sheet1.Columns.Get(2).Label = "Aadhar of Buyer(s)"
        Me.sprBuyer_Sheet1.Columns.Get(2).Width = 115.0!
        NumberCellType2.DecimalPlaces = 2
        NumberCellType2.MaximumValue = 100.0R
        NumberCellType2.MinimumValue = 0.0R
        Me.sprBuyer_Sheet1.Columns.Get(3).CellType = NumberCellType2
        Me.sprBuyer_Sheet1.Columns.Get(3).Label = "% share"
        Me.sprBuyer_Sheet1.Columns.Get(3).Width = 53.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = 0.0R
        Me.sprBuyer_Sheet1.Columns.Get(4).CellType = NumberCellType3
        Me.sprBuyer_Sheet1.Columns.Get(4).Label = "Amount"
        Me.sprBuyer_Sheet1.Columns.Get(4).Width = 102.0!
        TextCellType4.WordWrap = True
        Me.sprBuyer_Sheet1.Columns.Get(5).CellType = TextCellType4
        Me.sprBuyer_Sheet1.Columns.Get(5).Label = "Address of property"
        Me.sprBuyer_Sheet1.Columns.Get(5).Width = 214.0!
        TextCellType5.MaxLength = 6
        TextCellType5.WordWrap = True
        Me.sprBuyer_Sheet1.Columns.Get(6).CellType = TextCellType5
        Me.sprBuyer_Sheet1.Columns.Get(6).Label = "Pin code"
        Me.sprBuyer_Sheet1.Columns.Get(6).Width = 84.0!
        Me.sprBuyer_Sheet1.Columns.Get(7).Label = "State Code"
        Me.sprBuyer_Sheet1.Columns.Get(7).Width = 104.0!
        Me.sprBuyer_Sheet1.DefaultStyleName = "Text572"
        Me.sprBuyer_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprBuyer_Sheet1.PrintInfo.ColEnd = 0
        Me.sprBuyer_Sheet1.PrintInfo.ColStart = 0
        Me.sprBuyer_Sheet1.PrintInfo.PageEnd = 1
        Me.sprBuyer_Sheet1.PrintInfo.PageStart = 1
        Me.sprBuyer_Sheet1.PrintInfo.RowEnd = 0
        Me.sprBuyer_Sheet1.PrintInfo.RowStart = 0
        Me.sprBuyer_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprBuyer_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBuyer_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprBuyer_Sheet1.Rows.Default.Height = 17.0!
        Me.sprBuyer_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label18, "")
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(551, 7)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label18, True)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 17)
        Me.Label18.TabIndex = 319
        Me.Label18.Text = "AIS"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label18, "")
        '
        'picExcel
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picExcel, "")
        Me.picExcel.Image = My.Resources.Resources.Excel
        Me.picExcel.Location = New System.Drawing.Point(626, 4)
        Me.picExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picExcel, True)
        Me.picExcel.Name = "picExcel"
        Me.picExcel.Size = New System.Drawing.Size(29, 25)
        Me.picExcel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picExcel.TabIndex = 318
        Me.picExcel.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picExcel, "Click here to Import AIS CSV/Excel. Downloaded from Income Tax Portal.")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picExcel, "")
        '
        'PicImportJson
        '
        Me.PicImportJson.BackColor = System.Drawing.SystemColors.Highlight
        Me.PicImportJson.BackgroundImage = CType(resources.GetObject("PicImportJson.BackgroundImage"), System.Drawing.Image)
        Me.PicImportJson.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicImportJson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.PicImportJson, "")
        Me.PicImportJson.Location = New System.Drawing.Point(590, 4)
        Me.PicImportJson.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.PicImportJson, True)
        Me.PicImportJson.Name = "PicImportJson"
        Me.PicImportJson.Size = New System.Drawing.Size(33, 24)
        Me.PicImportJson.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicImportJson.TabIndex = 317
        Me.PicImportJson.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicImportJson, "Click here to Import AIS Json file. Downloaded from Income Tax Portal.")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.PicImportJson, "")
        '
        'btn111ANotapp
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btn111ANotapp, "")
        Me.btn111ANotapp.Location = New System.Drawing.Point(1377, 613)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btn111ANotapp, True)
        Me.btn111ANotapp.Name = "btn111ANotapp"
        Me.btn111ANotapp.Size = New System.Drawing.Size(43, 27)
        Me.btn111ANotapp.TabIndex = 314
        Me.btn111ANotapp.Text = "...."
        Me.ToolTip1.SetToolTip(Me.btn111ANotapp, "Click here to provide details of loss if any to be ignored u/s 94(7) or 94(8) in c" &
        "ase 111A not applicable")
        Me.btn111ANotapp.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btn111ANotapp, "")
        Me.btn111ANotapp.Visible = False
        '
        'btn111Aapp
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btn111Aapp, "")
        Me.btn111Aapp.Location = New System.Drawing.Point(1377, 548)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btn111Aapp, True)
        Me.btn111Aapp.Name = "btn111Aapp"
        Me.btn111Aapp.Size = New System.Drawing.Size(43, 27)
        Me.btn111Aapp.TabIndex = 313
        Me.btn111Aapp.Text = "...."
        Me.ToolTip1.SetToolTip(Me.btn111Aapp, "Click here to provide details of loss if any to be ignored u/s 94(7) or 94(8) in c" &
        "ase 111A applicable")
        Me.btn111Aapp.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btn111Aapp, "")
        Me.btn111Aapp.Visible = False
        '
        'Label17
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label17, "")
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(1473, 500)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label17, True)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(595, 278)
        Me.Label17.TabIndex = 312
        Me.Label17.Text = resources.GetString("Label17.Text")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label17, "")
        '
        'grbDeemedCapital
        '
        Me.grbDeemedCapital.AutoScroll = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbDeemedCapital, "")
        Me.grbDeemedCapital.Controls.Add(Me.Label16)
        Me.grbDeemedCapital.Controls.Add(Me.Label4)
        Me.grbDeemedCapital.Controls.Add(Me.btnDeemedCancel)
        Me.grbDeemedCapital.Controls.Add(Me.btnDeemedOK)
        Me.grbDeemedCapital.Controls.Add(Me.Label6)
        Me.grbDeemedCapital.Controls.Add(Me.sprDeemedCapitalGain)
        Me.grbDeemedCapital.Controls.Add(Me.txtDeemedLTCG)
        Me.grbDeemedCapital.Controls.Add(Me.txtDeemedTotal)
        Me.grbDeemedCapital.Controls.Add(Me.txtDeemedSTCG)
        Me.grbDeemedCapital.Controls.Add(Me.Label5)
        Me.grbDeemedCapital.Location = New System.Drawing.Point(1601, 185)
        Me.grbDeemedCapital.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbDeemedCapital, True)
        Me.grbDeemedCapital.Name = "grbDeemedCapital"
        Me.grbDeemedCapital.Size = New System.Drawing.Size(144, 55)
        Me.grbDeemedCapital.TabIndex = 311
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbDeemedCapital, "")
        Me.grbDeemedCapital.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label16, "")
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(7, 6)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label16, True)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(224, 18)
        Me.Label16.TabIndex = 46
        Me.Label16.Text = "Deemed Capital Gain Details"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label16, "")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label4, "")
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(456, 254)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label4, True)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 18)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "STCG"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label4, "")
        '
        'btnDeemedCancel
        '
        Me.btnDeemedCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnDeemedCancel, "")
        Me.btnDeemedCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeemedCancel.Location = New System.Drawing.Point(711, 293)
        Me.btnDeemedCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnDeemedCancel, True)
        Me.btnDeemedCancel.Name = "btnDeemedCancel"
        Me.btnDeemedCancel.Size = New System.Drawing.Size(100, 31)
        Me.btnDeemedCancel.TabIndex = 45
        Me.btnDeemedCancel.Text = "&Cancel"
        Me.btnDeemedCancel.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnDeemedCancel, "")
        '
        'btnDeemedOK
        '
        Me.btnDeemedOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnDeemedOK, "")
        Me.btnDeemedOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeemedOK.Location = New System.Drawing.Point(608, 293)
        Me.btnDeemedOK.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnDeemedOK, True)
        Me.btnDeemedOK.Name = "btnDeemedOK"
        Me.btnDeemedOK.Size = New System.Drawing.Size(100, 31)
        Me.btnDeemedOK.TabIndex = 44
        Me.btnDeemedOK.Text = "&OK"
        Me.btnDeemedOK.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnDeemedOK, "")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label6, "")
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(849, 254)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label6, True)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 18)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "Total"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label6, "")
        '
        'sprDeemedCapitalGain
        '
        Me.sprDeemedCapitalGain.About = "3.0.2004.2005"
        Me.sprDeemedCapitalGain.AccessibleDescription = "sprDeemedCapitalGain, Sheet1, Row 0, Column 0, "
        Me.sprDeemedCapitalGain.BackColor = System.Drawing.Color.Transparent
        Me.sprDeemedCapitalGain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprDeemedCapitalGain, "")
        Me.sprDeemedCapitalGain.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDeemedCapitalGain.ContextMenuStrip = Me.cmsAddDel
        Me.sprDeemedCapitalGain.EditModeReplace = True
        Me.sprDeemedCapitalGain.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprDeemedCapitalGain.Location = New System.Drawing.Point(4, 28)
        Me.sprDeemedCapitalGain.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprDeemedCapitalGain, True)
        Me.sprDeemedCapitalGain.Name = "sprDeemedCapitalGain"
        Me.sprDeemedCapitalGain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDeemedCapitalGain.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDeemedCapitalGain_Sheet1})
        Me.sprDeemedCapitalGain.Size = New System.Drawing.Size(1507, 196)
        Me.sprDeemedCapitalGain.TabIndex = 33
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDeemedCapitalGain.TextTipAppearance = TipAppearance6
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprDeemedCapitalGain, "")
        Me.sprDeemedCapitalGain.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDeemedCapitalGain.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprDeemedCapitalGain_Sheet1.Reset()
        Me.sprDeemedCapitalGain_Sheet1.SheetName = "Sheet1"
        Me.sprDeemedCapitalGain_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDeemedCapitalGain_Sheet1.ColumnCount = 9
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.RowCount = 2
        Me.sprDeemedCapitalGain_Sheet1.RowCount = 2
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Asset"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Deduction claimed u/s"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Claimed for"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "F.Y. in which asset transferred"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "New Asset Acquired / Constructed   (F.Y.)"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount Invested"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount Utilised"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Deemed CG (Amount not used for new asset or remained unutilized)"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Amount utilised between 01.04.2020 to 30.09.2020 out of Col 7"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDeemedCapitalGain_Sheet1.ColumnHeader.Rows.Get(0).Height = 47.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType2.Editable = True
        ComboBoxCellType2.Items = New String() {"Agricultural Land", "Agriculture Land Situated Beyond the Muncipal Corporation Limit  u/s 2(14)", "Asset under proviso to section 112(1)(Without Indexation)", "Bonus Issue", "Depriciable Asset", "Foreign Exchange Assets", "Goodwill", "Industrial Undertaking Compulsary Acquired", "Industrial Undertaking Shifted from Urban Areas", "Jewellery", "Listed Securities/Units", "Land", "Other Securities", "Plot", "Right Entitlement", "Residential Property", "Rights or Permits", "Shop", "Slump Sale", "Trade mark or Brand Name", "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation", "Other (Specify)"}
        ComboBoxCellType2.ListWidth = 0
        ComboBoxCellType2.MaxDrop = 10
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(0).CellType = ComboBoxCellType2
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(0).Width = 188.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType3.Items = New String() {"54", "54B", "54D", "54EC", "54F", "54G", "54GA", "54GB", "115F"}
        ComboBoxCellType3.ListWidth = 0
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(1).CellType = ComboBoxCellType3
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(1).Width = 83.0!
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType4.Items = New String() {"LTCG", "STCG"}
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(2).CellType = ComboBoxCellType4
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(2).Width = 66.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "####-##"
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(3).CellType = MaskCellType1
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(3).Width = 87.0!
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "####-##"
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(4).CellType = MaskCellType3
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(4).Width = 134.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.ShowSeparator = True
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(5).CellType = NumberCellType4
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(5).Width = 77.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        NumberCellType5.ShowSeparator = True
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(6).CellType = NumberCellType5
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(6).Width = 88.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        NumberCellType6.ShowSeparator = True
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(7).CellType = NumberCellType6
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(7).Width = 178.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = 0.0R
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(8).CellType = NumberCellType7
        Me.sprDeemedCapitalGain_Sheet1.Columns.Get(8).Width = 173.0!
        Me.sprDeemedCapitalGain_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDeemedCapitalGain_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprDeemedCapitalGain_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeemedCapitalGain_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDeemedCapitalGain_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDeemedCapitalGain_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDeemedCapitalGain_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtDeemedLTCG
        '
        Me.txtDeemedLTCG.BackColor = System.Drawing.Color.White
        Me.txtDeemedLTCG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtDeemedLTCG, "TextChanged")
        Me.txtDeemedLTCG.Location = New System.Drawing.Point(716, 252)
        Me.txtDeemedLTCG.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtDeemedLTCG, True)
        Me.txtDeemedLTCG.Name = "txtDeemedLTCG"
        Me.txtDeemedLTCG.ReadOnly = True
        Me.txtDeemedLTCG.Size = New System.Drawing.Size(127, 22)
        Me.txtDeemedLTCG.TabIndex = 40
        Me.txtDeemedLTCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtDeemedLTCG, "Text")
        '
        'txtDeemedTotal
        '
        Me.txtDeemedTotal.BackColor = System.Drawing.Color.White
        Me.txtDeemedTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtDeemedTotal, "TextChanged")
        Me.txtDeemedTotal.Location = New System.Drawing.Point(905, 252)
        Me.txtDeemedTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtDeemedTotal, True)
        Me.txtDeemedTotal.Name = "txtDeemedTotal"
        Me.txtDeemedTotal.ReadOnly = True
        Me.txtDeemedTotal.Size = New System.Drawing.Size(127, 22)
        Me.txtDeemedTotal.TabIndex = 36
        Me.txtDeemedTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtDeemedTotal, "Text")
        '
        'txtDeemedSTCG
        '
        Me.txtDeemedSTCG.BackColor = System.Drawing.Color.White
        Me.txtDeemedSTCG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtDeemedSTCG, "TextChanged")
        Me.txtDeemedSTCG.Location = New System.Drawing.Point(521, 252)
        Me.txtDeemedSTCG.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtDeemedSTCG, True)
        Me.txtDeemedSTCG.Name = "txtDeemedSTCG"
        Me.txtDeemedSTCG.ReadOnly = True
        Me.txtDeemedSTCG.Size = New System.Drawing.Size(127, 22)
        Me.txtDeemedSTCG.TabIndex = 37
        Me.txtDeemedSTCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtDeemedSTCG, "Text")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label5, "")
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(655, 254)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label5, True)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 18)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "LTCG"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label5, "")
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.LinkLabel2, "")
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel2.Location = New System.Drawing.Point(1135, 11)
        Me.LinkLabel2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.LinkLabel2, True)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(136, 17)
        Me.LinkLabel2.TabIndex = 310
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Default ISIN Code"
        Me.ToolTip1.SetToolTip(Me.LinkLabel2, "Click here to fill default ISIN Code 'INNOTREQUIRD' in below sheet if ISIN in blan" &
        "k and Types of Asset is 'Listed Shares and Securities' .")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.LinkLabel2, "")
        '
        'grbDTAA
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbDTAA, "")
        Me.grbDTAA.Controls.Add(Me.Label15)
        Me.grbDTAA.Controls.Add(Me.btnDTAAOk)
        Me.grbDTAA.Controls.Add(Me.sprDTAA)
        Me.grbDTAA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbDTAA.Location = New System.Drawing.Point(1452, 364)
        Me.grbDTAA.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbDTAA, True)
        Me.grbDTAA.Name = "grbDTAA"
        Me.grbDTAA.Padding = New System.Windows.Forms.Padding(4)
        Me.grbDTAA.Size = New System.Drawing.Size(152, 37)
        Me.grbDTAA.TabIndex = 293
        Me.grbDTAA.TabStop = False
        Me.grbDTAA.Text = "Not Taxable as per DTAA"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbDTAA, "")
        Me.grbDTAA.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label15, "")
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(731, 158)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label15, True)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(603, 18)
        Me.Label15.TabIndex = 303
        Me.Label15.Text = "If Tax Residency Certificate obtained 'Yes' then it deducted from above income."
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label15, "")
        '
        'btnDTAAOk
        '
        Me.btnDTAAOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnDTAAOk, "")
        Me.btnDTAAOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDTAAOk.Location = New System.Drawing.Point(616, 153)
        Me.btnDTAAOk.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnDTAAOk, True)
        Me.btnDTAAOk.Name = "btnDTAAOk"
        Me.btnDTAAOk.Size = New System.Drawing.Size(100, 31)
        Me.btnDTAAOk.TabIndex = 45
        Me.btnDTAAOk.Text = "&OK"
        Me.btnDTAAOk.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnDTAAOk, "")
        '
        'sprDTAA
        '
        Me.sprDTAA.About = "3.0.2004.2005"
        Me.sprDTAA.AccessibleDescription = "sprDTAA, Sheet1, Row 0, Column 0, "
        Me.sprDTAA.BackColor = System.Drawing.Color.Transparent
        Me.sprDTAA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprDTAA, "")
        Me.sprDTAA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprDTAA.ContextMenuStrip = Me.cmsAddDel
        Me.sprDTAA.EditModeReplace = True
        Me.sprDTAA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprDTAA.Location = New System.Drawing.Point(8, 23)
        Me.sprDTAA.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprDTAA, True)
        Me.sprDTAA.Name = "sprDTAA"
        Me.sprDTAA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDTAA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDTAA_Sheet1})
        Me.sprDTAA.Size = New System.Drawing.Size(1474, 121)
        Me.sprDTAA.TabIndex = 33
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDTAA.TextTipAppearance = TipAppearance7
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprDTAA, "")
        Me.sprDTAA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDTAA.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprDTAA_Sheet1.Reset()
        Me.sprDTAA_Sheet1.SheetName = "Sheet1"
        Me.sprDTAA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDTAA_Sheet1.ColumnCount = 9
        Me.sprDTAA_Sheet1.RowCount = 1
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Country Name"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Country Code"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Article of DTAA"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Tax Residency Certificate obtained"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount "
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Rate as per Treaty (A)"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Section of I.T. Act"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Rate as per I.T. Act (B)"
        Me.sprDTAA_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Applicable rate [lower of (A) or (B)] "
        Me.sprDTAA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDTAA_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDTAA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDTAA_Sheet1.ColumnHeader.Rows.Get(0).Height = 34.0!
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType5.Editable = True
        ComboBoxCellType5.Items = New String() {"Agricultural Land", "Agriculture Land Situated Beyond the Muncipal Corporation Limit  u/s 2(14)", "Asset under proviso to section 112(1)(Without Indexation)", "Bonus Issue", "Depriciable Asset", "Foreign Exchange Assets", "Goodwill", "Industrial Undertaking Compulsary Acquired", "Industrial Undertaking Shifted from Urban Areas", "Jewellery", "Listed Securities/Units", "Land", "Other Securities", "Plot", "Right Entitlement", "Residential Property", "Rights or Permits", "Shop", "Slump Sale", "Trade mark or Brand Name", "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation", "Other (Specify)"}
        ComboBoxCellType5.ListWidth = 0
        ComboBoxCellType5.MaxDrop = 10
        Me.sprDTAA_Sheet1.Columns.Get(0).CellType = ComboBoxCellType5
        Me.sprDTAA_Sheet1.Columns.Get(0).Label = "Country Name"
        Me.sprDTAA_Sheet1.Columns.Get(0).Width = 143.0!
        TextCellType6.MaxLength = 500
        TextCellType6.WordWrap = True
        Me.sprDTAA_Sheet1.Columns.Get(1).CellType = TextCellType6
        Me.sprDTAA_Sheet1.Columns.Get(1).Label = "Country Code"
        Me.sprDTAA_Sheet1.Columns.Get(1).Width = 76.0!
        TextCellType7.MaxLength = 500
        TextCellType7.WordWrap = True
        Me.sprDTAA_Sheet1.Columns.Get(2).CellType = TextCellType7
        Me.sprDTAA_Sheet1.Columns.Get(2).Label = "Article of DTAA"
        Me.sprDTAA_Sheet1.Columns.Get(2).Width = 153.0!
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        ComboBoxCellType6.Items = New String() {"Yes", "No"}
        ComboBoxCellType6.ListWidth = 0
        Me.sprDTAA_Sheet1.Columns.Get(3).CellType = ComboBoxCellType6
        Me.sprDTAA_Sheet1.Columns.Get(3).Label = "Tax Residency Certificate obtained"
        Me.sprDTAA_Sheet1.Columns.Get(3).Width = 145.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        NumberCellType8.ShowSeparator = True
        Me.sprDTAA_Sheet1.Columns.Get(4).CellType = NumberCellType8
        Me.sprDTAA_Sheet1.Columns.Get(4).Label = "Amount "
        Me.sprDTAA_Sheet1.Columns.Get(4).Width = 97.0!
        NumberCellType9.DecimalPlaces = 2
        NumberCellType9.MaximumValue = 100.0R
        NumberCellType9.MinimumValue = 0.0R
        Me.sprDTAA_Sheet1.Columns.Get(5).CellType = NumberCellType9
        Me.sprDTAA_Sheet1.Columns.Get(5).Label = "Rate as per Treaty (A)"
        Me.sprDTAA_Sheet1.Columns.Get(5).Width = 87.0!
        TextCellType8.MaxLength = 50
        Me.sprDTAA_Sheet1.Columns.Get(6).CellType = TextCellType8
        Me.sprDTAA_Sheet1.Columns.Get(6).Label = "Section of I.T. Act"
        Me.sprDTAA_Sheet1.Columns.Get(6).Width = 88.0!
        NumberCellType10.DecimalPlaces = 2
        NumberCellType10.MaximumValue = 100.0R
        NumberCellType10.MinimumValue = 0.0R
        Me.sprDTAA_Sheet1.Columns.Get(7).CellType = NumberCellType10
        Me.sprDTAA_Sheet1.Columns.Get(7).Label = "Rate as per I.T. Act (B)"
        Me.sprDTAA_Sheet1.Columns.Get(7).Width = 88.0!
        NumberCellType11.DecimalPlaces = 2
        NumberCellType11.MaximumValue = 100.0R
        NumberCellType11.MinimumValue = 0.0R
        Me.sprDTAA_Sheet1.Columns.Get(8).CellType = NumberCellType11
        Me.sprDTAA_Sheet1.Columns.Get(8).Label = "Applicable rate [lower of (A) or (B)] "
        Me.sprDTAA_Sheet1.Columns.Get(8).Locked = True
        Me.sprDTAA_Sheet1.Columns.Get(8).Width = 135.0!
        Me.sprDTAA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDTAA_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprDTAA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDTAA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDTAA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDTAA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDTAA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'chkAutoSalePrice
        '
        Me.chkAutoSalePrice.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.chkAutoSalePrice, "CheckedChanged")
        Me.chkAutoSalePrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoSalePrice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutoSalePrice.Location = New System.Drawing.Point(727, 7)
        Me.chkAutoSalePrice.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.chkAutoSalePrice, True)
        Me.chkAutoSalePrice.Name = "chkAutoSalePrice"
        Me.chkAutoSalePrice.Size = New System.Drawing.Size(188, 22)
        Me.chkAutoSalePrice.TabIndex = 308
        Me.chkAutoSalePrice.Text = "Auto Sale Price Per Unit"
        Me.ToolTip1.SetToolTip(Me.chkAutoSalePrice, "Calculate Sale Price per share on (No. of Shares and Sale/Transfer Price entered)")
        Me.chkAutoSalePrice.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.chkAutoSalePrice, "Checked")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label11, "")
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(11, 490)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label11, True)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(215, 18)
        Me.Label11.TabIndex = 307
        Me.Label11.Text = "Capital Gain Breakup Sheet"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label11, "")
        '
        'sprCapitalGainBreakUp
        '
        Me.sprCapitalGainBreakUp.About = "3.0.2004.2005"
        Me.sprCapitalGainBreakUp.AccessibleDescription = "sprCapitalGainBreakUp, Sheet1, Row 0, Column 0, Description"
        Me.sprCapitalGainBreakUp.BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGainBreakUp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprCapitalGainBreakUp, "")
        Me.sprCapitalGainBreakUp.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprCapitalGainBreakUp.EditModeReplace = True
        Me.sprCapitalGainBreakUp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprCapitalGainBreakUp.Location = New System.Drawing.Point(4, 513)
        Me.sprCapitalGainBreakUp.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprCapitalGainBreakUp, True)
        Me.sprCapitalGainBreakUp.Name = "sprCapitalGainBreakUp"
        Me.sprCapitalGainBreakUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprCapitalGainBreakUp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCapitalGainBreakUp_Sheet1})
        Me.sprCapitalGainBreakUp.Size = New System.Drawing.Size(1117, 228)
        Me.sprCapitalGainBreakUp.TabIndex = 0
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprCapitalGainBreakUp.TextTipAppearance = TipAppearance8
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprCapitalGainBreakUp, "")
        Me.sprCapitalGainBreakUp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprCapitalGainBreakUp.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.sprCapitalGainBreakUp_Sheet1.Reset()
        Me.sprCapitalGainBreakUp_Sheet1.SheetName = "Sheet1"
        Me.sprCapitalGainBreakUp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCapitalGainBreakUp_Sheet1.ColumnCount = 8
        Me.sprCapitalGainBreakUp_Sheet1.RowCount = 7
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 0).Value = "Description"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 7).Formula = "RC[-6]+RC[-5]+RC[-4]+RC[-3]+RC[-2]+RC[-1]"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(0, 7).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 0).Value = "Upto 15/6"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 7).Formula = "RC[-6]+RC[-5]+RC[-4]+RC[-3]+RC[-2]+RC[-1]"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(1, 7).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 0).Value = "16/6 to15/9"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 7).Formula = "RC[-6]+RC[-5]+RC[-4]+RC[-3]+RC[-2]+RC[-1]"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(2, 7).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 0).Value = "16/9 to 15/12"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 7).Formula = "RC[-6]+RC[-5]+RC[-4]+RC[-3]+RC[-2]+RC[-1]"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(3, 7).Value = 0.0R
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 0).Value = "16/12 to 15/3"
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprCapitalGainBreakUp_Sheet1.Cells.Get(4, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
