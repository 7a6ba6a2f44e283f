Partial Class frm10BBAY2023
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm10BBAY2023))
        Dim TextCellType41 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType16 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType42 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType17 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType18 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NamedStyle15 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle16 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType43 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle17 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle18 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance14 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType45 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType19 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType20 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType21 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType46 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType22 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType47 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType23 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType24 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Me.sprManagement2_Sheet1.Columns.Get(3).CellType = TextCellType41
        Me.sprManagement2_Sheet1.Columns.Get(3).Label = "Unique Identification Number"
        Me.sprManagement2_Sheet1.Columns.Get(3).Width = 99.0!
        Me.sprManagement2_Sheet1.Columns.Get(4).Label = "Non-individual person [as mentioned in row no 9(a)] in which beneficial ownership " &
    "held *"
        Me.sprManagement2_Sheet1.Columns.Get(4).Width = 137.0!
        Me.sprManagement2_Sheet1.Columns.Get(5).Label = "Percentage of beneficial ownership *"
        Me.sprManagement2_Sheet1.Columns.Get(5).Width = 114.0!
        ComboBoxCellType16.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType16.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType16.ItemData = New String() {"Y", "N"}
        ComboBoxCellType16.Items = New String() {"Yes", "No"}
        Me.sprManagement2_Sheet1.Columns.Get(6).CellType = ComboBoxCellType16
        Me.sprManagement2_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprManagement2_Sheet1.Columns.Get(6).Label = "Whether there is any change during previous year of audit "
        Me.sprManagement2_Sheet1.Columns.Get(6).Width = 190.0!
        Me.sprManagement2_Sheet1.Columns.Get(7).CellType = TextCellType42
        Me.sprManagement2_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprManagement2_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprManagement2_Sheet1.Columns.Get(7).Label = "If yes, specify the change"
        Me.sprManagement2_Sheet1.Columns.Get(7).Width = 136.0!
        ComboBoxCellType17.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprManagement2_Sheet1.Columns.Get(8).CellType = ComboBoxCellType17
        Me.sprManagement2_Sheet1.Columns.Get(8).Label = "Country *"
        Me.sprManagement2_Sheet1.Columns.Get(8).Width = 92.0!
        Me.sprManagement2_Sheet1.Columns.Get(9).Label = "Flat / Door / Building *"
        Me.sprManagement2_Sheet1.Columns.Get(9).Width = 118.0!
        Me.sprManagement2_Sheet1.Columns.Get(10).Label = "Road / Street / Block / Sector"
        Me.sprManagement2_Sheet1.Columns.Get(10).Width = 124.0!
        Me.sprManagement2_Sheet1.Columns.Get(11).Label = "PIN/ZIP Code"
        Me.sprManagement2_Sheet1.Columns.Get(11).Width = 102.0!
        Me.sprManagement2_Sheet1.Columns.Get(12).Label = "Post Office *"
        Me.sprManagement2_Sheet1.Columns.Get(12).Width = 113.0!
        Me.sprManagement2_Sheet1.Columns.Get(13).Label = "Area/ Locality *"
        Me.sprManagement2_Sheet1.Columns.Get(13).Width = 118.0!
        Me.sprManagement2_Sheet1.Columns.Get(14).Label = "District *"
        Me.sprManagement2_Sheet1.Columns.Get(14).Width = 104.0!
        ComboBoxCellType18.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprManagement2_Sheet1.Columns.Get(15).CellType = ComboBoxCellType18
        Me.sprManagement2_Sheet1.Columns.Get(15).Label = "State *"
        Me.sprManagement2_Sheet1.Columns.Get(15).Width = 163.0!
        Me.sprManagement2_Sheet1.DefaultStyleName = "Text407"
        Me.sprManagement2_Sheet1.Protect = False
        Me.sprManagement2_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprManagement2_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprManagement2_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprManagement2_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprManagement2_Sheet1.Rows.Get(0).Height = 27.0!
        Me.sprManagement2_Sheet1.Rows.Get(1).Height = 25.0!
        Me.sprManagement2_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprManagement2_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprManagement2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprManagement1
        '
        Me.sprManagement1.About = "3.0.2004.2005"
        Me.sprManagement1.AccessibleDescription = "sprManagement1, Sheet1, Row 0, Column 0, "
        Me.sprManagement1.BackColor = System.Drawing.Color.Transparent
        Me.sprManagement1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprManagement1.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprManagement1.ContextMenuStrip = Me.mnuSpread
        Me.sprManagement1.EditModeReplace = True
        Me.sprManagement1.Location = New System.Drawing.Point(75, 143)
        Me.sprManagement1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.sprManagement1.Name = "sprManagement1"
        NamedStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle15.Parent = "DataAreaDefault"
        NamedStyle16.BackColor = System.Drawing.Color.White
        TextCellType43.MaxLength = 60
        NamedStyle16.CellType = TextCellType43
        NamedStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle16.Parent = "DataAreaDefault"
        TextCellType44.MaxLength = 60
        NamedStyle17.CellType = TextCellType44
        NamedStyle17.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle17.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.DecimalSeparator = "."
        NumberCellType14.MaximumValue = 999999999999.0R
        NumberCellType14.MinimumValue = 0.0R
        NumberCellType14.Separator = ","
        NamedStyle18.CellType = NumberCellType14
        NamedStyle18.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle18.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprManagement1.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle15, NamedStyle16, NamedStyle17, NamedStyle18})
        Me.sprManagement1.RetainSelectionBlock = False
        Me.sprManagement1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprManagement1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprManagement1_Sheet1})
        Me.sprManagement1.Size = New System.Drawing.Size(1452, 186)
        Me.sprManagement1.TabIndex = 263
        Me.sprManagement1.TabStripRatio = 0.6R
        TipAppearance14.BackColor = System.Drawing.SystemColors.Info
        TipAppearance14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance14.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprManagement1.TextTipAppearance = TipAppearance14
        Me.sprManagement1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprManagement1.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprManagement1_Sheet1
        '
        Me.sprManagement1_Sheet1.Reset()
        Me.sprManagement1_Sheet1.SheetName = "Sheet1"
        Me.sprManagement1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprManagement1_Sheet1.ColumnCount = 17
        Me.sprManagement1_Sheet1.RowCount = 2
        Me.sprManagement1_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprManagement1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name"
        Me.sprManagement1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Relation"
        Me.sprManagement1_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Other"
        Me.sprManagement1_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Percentage Of shareholding in case of shareholder"
        Me.sprManagement1_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Whether PAN or Aadhar number is available?"
        Me.sprManagement1_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "ID Code"
        Me.sprManagement1_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Unique Identification Number"
        Me.sprManagement1_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprManagement1_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Whether there is any change in relation during previous year of audit *"
        Me.sprManagement1_Sheet1.ColumnHeader.Cells.Get(0, 8).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprManagement1_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "If yes, specify the change"
        Me.sprManagement1_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Country *"
        Me.sprManagement1_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Flat / Door / Building *"
        Me.sprManagement1_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Road / Street / Block / Sector"
        Me.sprManagement1_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "PIN/ZIP Code"
        Me.sprManagement1_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Post Office *"
        Me.sprManagement1_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "Area/ Locality *"
        Me.sprManagement1_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "District *"
        Me.sprManagement1_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "State *"
        Me.sprManagement1_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprManagement1_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprManagement1_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprManagement1_Sheet1.ColumnHeader.Rows.Get(0).Height = 47.0!
        Me.sprManagement1_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        TextCellType45.MaxLength = 500
        TextCellType45.Multiline = True
        TextCellType45.WordWrap = True
        Me.sprManagement1_Sheet1.Columns.Get(0).CellType = TextCellType45
        Me.sprManagement1_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprManagement1_Sheet1.Columns.Get(0).Label = "Name"
        Me.sprManagement1_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprManagement1_Sheet1.Columns.Get(0).Width = 220.0!
        ComboBoxCellType19.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType19.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType19.ItemData = New String() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"}
        ComboBoxCellType19.Items = New String() {"Author", "Founder", "Settlor", "Trustee", "Members of society", "Members of the Governing Council", "Director", "Shareholders holding 5% or more of shareholding ", "Office Bearer(s)", "Others"}
        Me.sprManagement1_Sheet1.Columns.Get(1).CellType = ComboBoxCellType19
        Me.sprManagement1_Sheet1.Columns.Get(1).Label = "Relation"
        Me.sprManagement1_Sheet1.Columns.Get(1).Width = 181.0!
        Me.sprManagement1_Sheet1.Columns.Get(2).Label = "Other"
        Me.sprManagement1_Sheet1.Columns.Get(2).Width = 108.0!
        NumberCellType15.DecimalPlaces = 2
        NumberCellType15.MaximumValue = 100.0R
        NumberCellType15.MinimumValue = 0.0R
        Me.sprManagement1_Sheet1.Columns.Get(3).CellType = NumberCellType15
        Me.sprManagement1_Sheet1.Columns.Get(3).Label = "Percentage Of shareholding in case of shareholder"
        Me.sprManagement1_Sheet1.Columns.Get(3).Width = 154.0!
        ComboBoxCellType20.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType20.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType20.ItemData = New String() {"Y", "N"}
        ComboBoxCellType20.Items = New String() {"Yes", "No"}
        Me.sprManagement1_Sheet1.Columns.Get(4).CellType = ComboBoxCellType20
        Me.sprManagement1_Sheet1.Columns.Get(4).Label = "Whether PAN or Aadhar number is available?"
        Me.sprManagement1_Sheet1.Columns.Get(4).Width = 135.0!
        ComboBoxCellType21.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType21.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType21.ItemData = New String() {"1", "2", "3", "4", "5", "6", "7"}
        ComboBoxCellType21.Items = New String() {"PAN", "Aadhar Number", "Taxpayer Identification Number of the country where the person resides ", "Passport number", "Elector's photo identity number", "Driving License number", "Ration card number"}
        Me.sprManagement1_Sheet1.Columns.Get(5).CellType = ComboBoxCellType21
        Me.sprManagement1_Sheet1.Columns.Get(5).Label = "ID Code"
        Me.sprManagement1_Sheet1.Columns.Get(5).Width = 153.0!
        Me.sprManagement1_Sheet1.Columns.Get(6).CellType = TextCellType46
        Me.sprManagement1_Sheet1.Columns.Get(6).Label = "Unique Identification Number"
        Me.sprManagement1_Sheet1.Columns.Get(6).Width = 153.0!
        ComboBoxCellType22.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType22.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType22.ItemData = New String() {"Y", "N"}
        ComboBoxCellType22.Items = New String() {"Yes", "No"}
        Me.sprManagement1_Sheet1.Columns.Get(7).CellType = ComboBoxCellType22
        Me.sprManagement1_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprManagement1_Sheet1.Columns.Get(7).Label = "Whether there is any change in relation during previous year of audit *"
        Me.sprManagement1_Sheet1.Columns.Get(7).Width = 190.0!
        Me.sprManagement1_Sheet1.Columns.Get(8).CellType = TextCellType47
        Me.sprManagement1_Sheet1.Columns.Get(8).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprManagement1_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprManagement1_Sheet1.Columns.Get(8).Label = "If yes, specify the change"
        Me.sprManagement1_Sheet1.Columns.Get(8).Width = 136.0!
        ComboBoxCellType23.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprManagement1_Sheet1.Columns.Get(9).CellType = ComboBoxCellType23
        Me.sprManagement1_Sheet1.Columns.Get(9).Label = "Country *"
        Me.sprManagement1_Sheet1.Columns.Get(9).Width = 92.0!
        Me.sprManagement1_Sheet1.Columns.Get(10).Label = "Flat / Door / Building *"
        Me.sprManagement1_Sheet1.Columns.Get(10).Width = 118.0!
        Me.sprManagement1_Sheet1.Columns.Get(11).Label = "Road / Street / Block / Sector"
        Me.sprManagement1_Sheet1.Columns.Get(11).Width = 124.0!
        Me.sprManagement1_Sheet1.Columns.Get(12).Label = "PIN/ZIP Code"
        Me.sprManagement1_Sheet1.Columns.Get(12).Width = 102.0!
        Me.sprManagement1_Sheet1.Columns.Get(13).Label = "Post Office *"
        Me.sprManagement1_Sheet1.Columns.Get(13).Width = 113.0!
        Me.sprManagement1_Sheet1.Columns.Get(14).Label = "Area/ Locality *"
        Me.sprManagement1_Sheet1.Columns.Get(14).Width = 118.0!
        Me.sprManagement1_Sheet1.Columns.Get(15).Label = "District *"
        Me.sprManagement1_Sheet1.Columns.Get(15).Width = 104.0!
        ComboBoxCellType24.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.sprManagement1_Sheet1.Columns.Get(16).CellType = ComboBoxCellType24
        Me.sprManagement1_Sheet1.Columns.Get(16).Label = "State *"
        Me.sprManagement1_Sheet1.Columns.Get(16).Width = 163.0!
        Me.sprManagement1_Sheet1.DefaultStyleName = "Text407"
        Me.sprManagement1_Sheet1.Protect = False
        Me.sprManagement1_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprManagement1_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.sprManagement1_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprManagement1_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprManagement1_Sheet1.Rows.Get(0).Height = 27.0!
        Me.sprManagement1_Sheet1.Rows.Get(1).Height = 25.0!
        Me.sprManagement1_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprManagement1_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprManagement1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(72, 66)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(1452, 36)
        Me.Label86.TabIndex = 261
        Me.Label86.Text = resources.GetString("Label86.Text")
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.Blue
        Me.Label88.Location = New System.Drawing.Point(72, 22)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(126, 19)
        Me.Label88.TabIndex = 259
        Me.Label88.Text = "MANAGEMENT"
        '
        'TabPage9
        '
        Me.TabPage9.AutoScroll = True
        Me.TabPage9.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage9.Controls.Add(Me.cbodatebookc)
        Me.TabPage9.Controls.Add(Me.Label55)
        Me.TabPage9.Controls.Add(Me.Label54)
        Me.TabPage9.Controls.Add(Me.txtbookstate)
        Me.TabPage9.Controls.Add(Me.cbobookdistrict)
        Me.TabPage9.Controls.Add(Me.cbobooklocality)
        Me.TabPage9.Controls.Add(Me.cbobookPost)
        Me.TabPage9.Controls.Add(Me.mskdatebookc)
        Me.TabPage9.Controls.Add(Me.mskdatabookb)
        Me.TabPage9.Controls.Add(Me.Label303)
        Me.TabPage9.Controls.Add(Me.Label100)
        Me.TabPage9.Controls.Add(Me.cbobookState)
        Me.TabPage9.Controls.Add(Me.cbobookcountry)
        Me.TabPage9.Controls.Add(Me.Label89)
        Me.TabPage9.Controls.Add(Me.txtbookDistrict)
        Me.TabPage9.Controls.Add(Me.Label91)
        Me.TabPage9.Controls.Add(Me.txtbookArea)
        Me.TabPage9.Controls.Add(Me.Label92)
        Me.TabPage9.Controls.Add(Me.txtbookPost)
        Me.TabPage9.Controls.Add(Me.Label93)
        Me.TabPage9.Controls.Add(Me.txtbookPin)
        Me.TabPage9.Controls.Add(Me.Label94)
        Me.TabPage9.Controls.Add(Me.txtbookroad)
        Me.TabPage9.Controls.Add(Me.Label95)
        Me.TabPage9.Controls.Add(Me.txtbookflat)
        Me.TabPage9.Controls.Add(Me.Label98)
        Me.TabPage9.Controls.Add(Me.Label99)
        Me.TabPage9.Controls.Add(Me.Label87)
        Me.TabPage9.Controls.Add(Me.cbobook11ii)
        Me.TabPage9.Controls.Add(Me.Label28)
        Me.TabPage9.Controls.Add(Me.cbobook11i)
        Me.TabPage9.Controls.Add(Me.Label27)
        Me.TabPage9.Controls.Add(Me.mskdate10iv)
        Me.TabPage9.Controls.Add(Me.Label96)
        Me.TabPage9.Controls.Add(Me.cbocom10iii)
        Me.TabPage9.Controls.Add(Me.Label97)
        Me.TabPage9.Controls.Add(Me.mskDate10ii)
        Me.TabPage9.Controls.Add(Me.Label7)
        Me.TabPage9.Controls.Add(Me.cbocom10i)
        Me.TabPage9.Controls.Add(Me.Label10)
        Me.TabPage9.Controls.Add(Me.Label25)
        Me.TabPage9.Location = New System.Drawing.Point(204, 4)
        Me.TabPage9.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabPage9.Size = New System.Drawing.Size(1841, 955)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Commencement of activities and Details of Place where books of accounts and other " &
    "documents have been maintained"
        '
        'cbodatebookc
        '
        Me.cbodatebookc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbodatebookc.FormattingEnabled = True
        Me.cbodatebookc.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbodatebookc.Location = New System.Drawing.Point(975, 755)
        Me.cbodatebookc.Margin = New System.Windows.Forms.Padding(2)
        Me.cbodatebookc.Name = "cbodatebookc"
        Me.cbodatebookc.Size = New System.Drawing.Size(93, 24)
        Me.cbodatebookc.TabIndex = 366
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Red
        Me.Label55.Location = New System.Drawing.Point(83, 761)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(862, 18)
        Me.Label55.TabIndex = 365
        Me.Label55.Text = "c) Whether intimated to Assessing Officer that accounts are kept at such place un" &
    "der proviso to sub-rule (3) of rule 17AA?"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Red
        Me.Label54.Location = New System.Drawing.Point(786, 549)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(185, 18)
        Me.Label54.TabIndex = 364
        Me.Label54.Text = "For foreign fill below info"
        '
        'txtbookstate
        '
        Me.txtbookstate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbookstate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbookstate.Location = New System.Drawing.Point(789, 665)
        Me.txtbookstate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtbookstate.MaxLength = 500
        Me.txtbookstate.Multiline = True
        Me.txtbookstate.Name = "txtbookstate"
        Me.txtbookstate.Size = New System.Drawing.Size(213, 22)
        Me.txtbookstate.TabIndex = 363
        '
        'cbobookdistrict
        '
        Me.cbobookdistrict.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbobookdistrict.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbobookdistrict.FormattingEnabled = True
        Me.cbobookdistrict.Location = New System.Drawing.Point(471, 636)
        Me.cbobookdistrict.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbobookdistrict.Name = "cbobookdistrict"
        Me.cbobookdistrict.Size = New System.Drawing.Size(214, 24)
        Me.cbobookdistrict.TabIndex = 362
        '
        'cbobooklocality
        '
        Me.cbobooklocality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbobooklocality.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbobooklocality.FormattingEnabled = True
        Me.cbobooklocality.Location = New System.Drawing.Point(471, 607)
        Me.cbobooklocality.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbobooklocality.Name = "cbobooklocality"
        Me.cbobooklocality.Size = New System.Drawing.Size(214, 24)
        Me.cbobooklocality.TabIndex = 361
        '
        'cbobookPost
        '
        Me.cbobookPost.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbobookPost.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbobookPost.FormattingEnabled = True
        Me.cbobookPost.Location = New System.Drawing.Point(471, 575)
        Me.cbobookPost.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbobookPost.Name = "cbobookPost"
        Me.cbobookPost.Size = New System.Drawing.Size(214, 24)
        Me.cbobookPost.TabIndex = 360
        '
        'mskdatebookc
        '
        Me.mskdatebookc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskdatebookc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskdatebookc.Location = New System.Drawing.Point(953, 797)
        Me.mskdatebookc.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.mskdatebookc.Mask = "00/00/0000"
        Me.mskdatebookc.Name = "mskdatebookc"
        Me.mskdatebookc.Size = New System.Drawing.Size(114, 23)
        Me.mskdatebookc.TabIndex = 359
        '
        'mskdatabookb
        '
        Me.mskdatabookb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskdatabookb.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskdatabookb.Location = New System.Drawing.Point(666, 714)
        Me.mskdatabookb.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.mskdatabookb.Mask = "00/00/0000"
        Me.mskdatabookb.Name = "mskdatabookb"
        Me.mskdatabookb.Size = New System.Drawing.Size(114, 23)
        Me.mskdatabookb.TabIndex = 358
        '
        'Label303
        '
        Me.Label303.AutoSize = True
        Me.Label303.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label303.Location = New System.Drawing.Point(611, 798)
        Me.Label303.Name = "Label303"
        Me.Label303.Size = New System.Drawing.Size(278, 18)
        Me.Label303.TabIndex = 357
        Me.Label303.Text = "Date of intimation to Assessing Officer"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(83, 716)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(479, 18)
        Me.Label100.TabIndex = 356
        Me.Label100.Text = "b) Date of decision by management to keep account at such place *"
        '
        'cbobookState
        '
        Me.cbobookState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbobookState.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbobookState.FormattingEnabled = True
        Me.cbobookState.Location = New System.Drawing.Point(471, 665)
        Me.cbobookState.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbobookState.Name = "cbobookState"
        Me.cbobookState.Size = New System.Drawing.Size(214, 24)
        Me.cbobookState.TabIndex = 355
        '
        'cbobookcountry
        '
        Me.cbobookcountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbobookcountry.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbobookcountry.FormattingEnabled = True
        Me.cbobookcountry.Location = New System.Drawing.Point(471, 453)
        Me.cbobookcountry.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbobookcountry.Name = "cbobookcountry"
        Me.cbobookcountry.Size = New System.Drawing.Size(214, 24)
        Me.cbobookcountry.TabIndex = 354
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(129, 666)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(55, 18)
        Me.Label89.TabIndex = 353
        Me.Label89.Text = "State *"
        '
        'txtbookDistrict
        '
        Me.txtbookDistrict.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbookDistrict.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbookDistrict.Location = New System.Drawing.Point(789, 638)
        Me.txtbookDistrict.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtbookDistrict.MaxLength = 500
        Me.txtbookDistrict.Multiline = True
        Me.txtbookDistrict.Name = "txtbookDistrict"
        Me.txtbookDistrict.Size = New System.Drawing.Size(213, 22)
        Me.txtbookDistrict.TabIndex = 352
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(128, 637)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(69, 18)
        Me.Label91.TabIndex = 351
        Me.Label91.Text = "District *"
        '
        'txtbookArea
        '
        Me.txtbookArea.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbookArea.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbookArea.Location = New System.Drawing.Point(789, 607)
        Me.txtbookArea.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtbookArea.MaxLength = 500
        Me.txtbookArea.Multiline = True
        Me.txtbookArea.Name = "txtbookArea"
        Me.txtbookArea.Size = New System.Drawing.Size(215, 22)
        Me.txtbookArea.TabIndex = 350
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(128, 606)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(116, 18)
        Me.Label92.TabIndex = 349
        Me.Label92.Text = "Area / Locality *"
        '
        'txtbookPost
        '
        Me.txtbookPost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbookPost.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbookPost.Location = New System.Drawing.Point(790, 577)
        Me.txtbookPost.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtbookPost.MaxLength = 500
        Me.txtbookPost.Multiline = True
        Me.txtbookPost.Name = "txtbookPost"
        Me.txtbookPost.Size = New System.Drawing.Size(212, 22)
        Me.txtbookPost.TabIndex = 348
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(129, 576)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(97, 18)
        Me.Label93.TabIndex = 347
        Me.Label93.Text = "Post Office *"
        '
        'txtbookPin
        '
        Me.txtbookPin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbookPin.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbookPin.Location = New System.Drawing.Point(471, 545)
        Me.txtbookPin.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtbookPin.MaxLength = 8
        Me.txtbookPin.Multiline = True
        Me.txtbookPin.Name = "txtbookPin"
        Me.txtbookPin.Size = New System.Drawing.Size(213, 22)
        Me.txtbookPin.TabIndex = 346
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(128, 547)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(151, 18)
        Me.Label94.TabIndex = 345
        Me.Label94.Text = "Pin Code/ZIP Code *"
        '
        'txtbookroad
        '
        Me.txtbookroad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbookroad.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbookroad.Location = New System.Drawing.Point(472, 515)
        Me.txtbookroad.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtbookroad.MaxLength = 500
        Me.txtbookroad.Multiline = True
        Me.txtbookroad.Name = "txtbookroad"
        Me.txtbookroad.Size = New System.Drawing.Size(530, 22)
        Me.txtbookroad.TabIndex = 344
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(128, 516)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(212, 18)
        Me.Label95.TabIndex = 343
        Me.Label95.Text = "Road / Street / Block / Sector"
        '
        'txtbookflat
        '
        Me.txtbookflat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbookflat.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbookflat.Location = New System.Drawing.Point(472, 485)
        Me.txtbookflat.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtbookflat.MaxLength = 500
        Me.txtbookflat.Multiline = True
        Me.txtbookflat.Name = "txtbookflat"
        Me.txtbookflat.Size = New System.Drawing.Size(530, 22)
        Me.txtbookflat.TabIndex = 342
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(128, 486)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(162, 18)
        Me.Label98.TabIndex = 341
        Me.Label98.Text = "Flat / Door / Building *"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(128, 456)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(74, 18)
        Me.Label99.TabIndex = 340
        Me.Label99.Text = "Country *"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.Black
        Me.Label87.Location = New System.Drawing.Point(53, 387)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(1037, 48)
        Me.Label87.TabIndex = 339
        Me.Label87.Text = resources.GetString("Label87.Text")
        '
        'cbobook11ii
        '
        Me.cbobook11ii.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbobook11ii.FormattingEnabled = True
        Me.cbobook11ii.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbobook11ii.Location = New System.Drawing.Point(758, 343)
        Me.cbobook11ii.Margin = New System.Windows.Forms.Padding(2)
        Me.cbobook11ii.Name = "cbobook11ii"
        Me.cbobook11ii.Size = New System.Drawing.Size(90, 24)
        Me.cbobook11ii.TabIndex = 338
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(53, 343)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(603, 16)
        Me.Label28.TabIndex = 337
        Me.Label28.Text = "(ii) If Yes in (i) above, whether books of account are maintained at registered o" &
    "ffice? "
        '
        'cbobook11i
        '
        Me.cbobook11i.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbobook11i.FormattingEnabled = True
        Me.cbobook11i.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbobook11i.Location = New System.Drawing.Point(758, 296)
        Me.cbobook11i.Margin = New System.Windows.Forms.Padding(2)
        Me.cbobook11i.Name = "cbobook11i"
        Me.cbobook11i.Size = New System.Drawing.Size(90, 24)
        Me.cbobook11i.TabIndex = 336
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(34, 284)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(650, 42)
        Me.Label27.TabIndex = 335
        Me.Label27.Text = "11.(i) Whether the books of account and other documents have been kept and mainta" &
    "ined in the form and manner and at such place as prescribed under rule 17AA by t" &
    "he auditee"
        '
        'mskdate10iv
        '
        Me.mskdate10iv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskdate10iv.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskdate10iv.Location = New System.Drawing.Point(629, 236)
        Me.mskdate10iv.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.mskdate10iv.Mask = "00/00/0000"
        Me.mskdate10iv.Name = "mskdate10iv"
        Me.mskdate10iv.Size = New System.Drawing.Size(114, 23)
        Me.mskdate10iv.TabIndex = 334
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.Black
        Me.Label96.Location = New System.Drawing.Point(34, 243)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(539, 16)
        Me.Label96.TabIndex = 333
        Me.Label96.Text = "(iv) If yes in 10(iii) above, the date of application for registration or approval" &
    ""
        '
        'cbocom10iii
        '
        Me.cbocom10iii.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbocom10iii.FormattingEnabled = True
        Me.cbocom10iii.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbocom10iii.Location = New System.Drawing.Point(758, 168)
        Me.cbocom10iii.Margin = New System.Windows.Forms.Padding(2)
        Me.cbocom10iii.Name = "cbocom10iii"
        Me.cbocom10iii.Size = New System.Drawing.Size(90, 24)
        Me.cbocom10iii.TabIndex = 332
        '
        'Label97
        '
        Me.Label97.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.ForeColor = System.Drawing.Color.Black
        Me.Label97.Location = New System.Drawing.Point(34, 168)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(642, 48)
        Me.Label97.TabIndex = 331
        Me.Label97.Text = resources.GetString("Label97.Text")
        '
        'mskDate10ii
        '
        Me.mskDate10ii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskDate10ii.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDate10ii.Location = New System.Drawing.Point(515, 125)
        Me.mskDate10ii.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.mskDate10ii.Mask = "00/00/0000"
        Me.mskDate10ii.Name = "mskDate10ii"
        Me.mskDate10ii.Size = New System.Drawing.Size(114, 23)
        Me.mskDate10ii.TabIndex = 285
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(33, 125)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(379, 18)
        Me.Label7.TabIndex = 284
        Me.Label7.Text = "ii) If yes in 10 (i) , date of commencement of activities"
        '
        'cbocom10i
        '
        Me.cbocom10i.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbocom10i.FormattingEnabled = True
        Me.cbocom10i.Items.AddRange(New Object() {"Yes", "No"})
        Me.cbocom10i.Location = New System.Drawing.Point(757, 89)
        Me.cbocom10i.Margin = New System.Windows.Forms.Padding(2)
        Me.cbocom10i.Name = "cbocom10i"
        Me.cbocom10i.Size = New System.Drawing.Size(90, 24)
        Me.cbocom10i.TabIndex = 283
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(33, 59)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(687, 54)
        Me.Label10.TabIndex = 282
        Me.Label10.Text = "10." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(i) Where the auditee has been granted provisional registration or provisional ap" &
    "proval, whether" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "activities have commenced during the previous year"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(33, 29)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(939, 19)
        Me.Label25.TabIndex = 281
        Me.Label25.Text = "Commencement of activities and Details of Place where books of accounts and other" &
    " documents have been maintained"
        '
        'TabPage4
        '
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.Controls.Add(Me.txtTotaVC22)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Controls.Add(Me.txtVC21)
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.txtTotalVC20)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.txtVC19)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.txtVC18)
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.txtVC17)
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Controls.Add(Me.txtVC16)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.txtVC14)
        Me.TabPage4.Controls.Add(Me.txtTotalVC15)
        Me.TabPage4.Controls.Add(Me.Label39)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.txtVC13)
        Me.TabPage4.Controls.Add(Me.Label83)
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.TabPage4.Controls.Add(Me.cboVC12)
        Me.TabPage4.Controls.Add(Me.Label8)
        Me.TabPage4.Location = New System.Drawing.Point(204, 4)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1841, 955)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Voluntary and Other Contributions"
        '
        'txtTotaVC22
        '
        Me.txtTotaVC22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotaVC22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotaVC22.Location = New System.Drawing.Point(1018, 579)
        Me.txtTotaVC22.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTotaVC22.Name = "txtTotaVC22"
        Me.txtTotaVC22.ReadOnly = True
        Me.txtTotaVC22.Size = New System.Drawing.Size(139, 23)
        Me.txtTotaVC22.TabIndex = 406
        Me.txtTotaVC22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(39, 577)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(854, 25)
        Me.Label19.TabIndex = 405
        Me.Label19.Text = "22. Income required to be applied in India by the auditee during the previous year" &
    " [20+21]"
        '
        'txtVC21
        '
        Me.txtVC21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVC21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVC21.Location = New System.Drawing.Point(1018, 496)
        Me.txtVC21.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtVC21.Name = "txtVC21"
        Me.txtVC21.Size = New System.Drawing.Size(139, 23)
        Me.txtVC21.TabIndex = 404
        Me.txtVC21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(39, 494)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(854, 61)
        Me.Label17.TabIndex = 403
        Me.Label17.Text = resources.GetString("Label17.Text")
        '
        'txtTotalVC20
        '
        Me.txtTotalVC20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalVC20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalVC20.Location = New System.Drawing.Point(1018, 444)
        Me.txtTotalVC20.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTotalVC20.Name = "txtTotalVC20"
        Me.txtTotalVC20.ReadOnly = True
        Me.txtTotalVC20.Size = New System.Drawing.Size(139, 23)
        Me.txtTotalVC20.TabIndex = 402
        Me.txtTotalVC20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(39, 442)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(854, 25)
        Me.Label15.TabIndex = 401
        Me.Label15.Text = "20. Voluntary Contributions required to be applied by the auditee during the prev" &
    "ious year [15-(17+18+19)]"
        '
        'txtVC19
        '
        Me.txtVC19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVC19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVC19.Location = New System.Drawing.Point(1018, 395)
        Me.txtVC19.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtVC19.Name = "txtVC19"
        Me.txtVC19.Size = New System.Drawing.Size(139, 23)
        Me.txtVC19.TabIndex = 400
        Me.txtVC19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(39, 393)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(854, 25)
        Me.Label14.TabIndex = 399
        Me.Label14.Text = "19. Application outside India for which approval as per proviso to clause (c) of s" &
    "ub-section (1) of section 11 has been obtained "
        '
        'txtVC18
        '
        Me.txtVC18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVC18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVC18.Location = New System.Drawing.Point(1018, 343)
        Me.txtVC18.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtVC18.Name = "txtVC18"
        Me.txtVC18.Size = New System.Drawing.Size(139, 23)
        Me.txtVC18.TabIndex = 398
        Me.txtVC18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(39, 341)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(507, 25)
        Me.Label13.TabIndex = 397
        Me.Label13.Text = "18. Anonymous donations taxable @30% under section 115BBC"
        '
        'txtVC17
        '
        Me.txtVC17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVC17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVC17.Location = New System.Drawing.Point(1018, 294)
        Me.txtVC17.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtVC17.Name = "txtVC17"
        Me.txtVC17.Size = New System.Drawing.Size(139, 23)
        Me.txtVC17.TabIndex = 396
        Me.txtVC17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(39, 292)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(818, 25)
        Me.Label12.TabIndex = 395
        Me.Label12.Text = "17. Voluntary Contribution forming part of Corpus (which are included in 15)"
        '
        'txtVC16
        '
        Me.txtVC16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVC16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVC16.Location = New System.Drawing.Point(1018, 247)
        Me.txtVC16.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtVC16.Name = "txtVC16"
        Me.txtVC16.Size = New System.Drawing.Size(139, 23)
        Me.txtVC16.TabIndex = 394
        Me.txtVC16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(39, 245)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(638, 25)
        Me.Label6.TabIndex = 393
        Me.Label6.Text = "16. Total Foreign Contribution out of the total voluntary contributions stated in" &
    " 15 "
        '
        'txtVC14
        '
        Me.txtVC14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVC14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVC14.Location = New System.Drawing.Point(1018, 152)
        Me.txtVC14.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtVC14.Name = "txtVC14"
        Me.txtVC14.Size = New System.Drawing.Size(139, 23)
        Me.txtVC14.TabIndex = 392
        Me.txtVC14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalVC15
        '
        Me.txtTotalVC15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalVC15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalVC15.Location = New System.Drawing.Point(1018, 193)
        Me.txtTotalVC15.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTotalVC15.Name = "txtTotalVC15"
        Me.txtTotalVC15.ReadOnly = True
        Me.txtTotalVC15.Size = New System.Drawing.Size(139, 23)
        Me.txtTotalVC15.TabIndex = 371
        Me.txtTotalVC15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(39, 191)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(693, 25)
        Me.Label39.TabIndex = 369
        Me.Label39.Text = "15. Total voluntary contributions received by the auditee during the previous yea" &
    "r [13+14]"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(39, 153)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(680, 25)
        Me.Label11.TabIndex = 332
        Me.Label11.Text = "14. Donations not reported in Form No 10BD /Not required to fill Form No. 10BD"
        '
        'txtVC13
        '
        Me.txtVC13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVC13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVC13.Location = New System.Drawing.Point(1018, 110)
        Me.txtVC13.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtVC13.Name = "txtVC13"
        Me.txtVC13.Size = New System.Drawing.Size(139, 23)
        Me.txtVC13.TabIndex = 328
        Me.txtVC13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label83
        '
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(39, 108)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(941, 25)
        Me.Label83.TabIndex = 327
        Me.Label83.Text = "13. Total Sum of donations reported in Form No. 10BD furnished by the auditee for " &
    "the previous year"
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Blue
        Me.Label36.Location = New System.Drawing.Point(24, 23)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(426, 25)
        Me.Label36.TabIndex = 326
        Me.Label36.Text = "Voluntary and Other Contributions"
        '
        'cboVC12
        '
        Me.cboVC12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVC12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVC12.FormattingEnabled = True
        Me.cboVC12.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboVC12.Location = New System.Drawing.Point(1059, 61)
        Me.cboVC12.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboVC12.Name = "cboVC12"
        Me.cboVC12.Size = New System.Drawing.Size(95, 25)

    End Sub

End Class
