Partial Class frmUtilizationOfFund
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim ComboBoxCellType21 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType44 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType22 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType23 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MaskCellType45 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType24 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType25 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType45 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType46 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType26 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType47 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType46 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType48 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType27 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType49 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType47 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType50 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType51 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType28 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType29 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TipAppearance39 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType52 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType48 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType53 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType54 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance40 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType30 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType55 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType49 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType56 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle34 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle35 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType57 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle36 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType58 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle37 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance41 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType59 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance42 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType31 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType32 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType33 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim MaskCellType50 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType34 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType35 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType60 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance43 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType36 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType36 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.sprDtl_Sheet1.Cells.Get(14, 1).Value = "i) Is there any change in the objects/activities during the Year on the basis of whi" & _
            "ch approval/registration was granted?"
        ComboBoxCellType21.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType21.Items = New String() {"Yes", "No"}
        Me.sprDtl_Sheet1.Cells.Get(14, 2).CellType = ComboBoxCellType21
        Me.sprDtl_Sheet1.Cells.Get(15, 1).Value = "ii (a). If yes, date of such change (DD/MM/YYYY)"
        MaskCellType44.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType44.Mask = "##/##/####"
        Me.sprDtl_Sheet1.Cells.Get(15, 2).CellType = MaskCellType44
        TextCellType44.Multiline = True
        TextCellType44.WordWrap = True
        Me.sprDtl_Sheet1.Cells.Get(16, 1).CellType = TextCellType44
        Me.sprDtl_Sheet1.Cells.Get(16, 1).Value = "ii (b). whether an application for fresh registration has been made in the prescribed form" & _
            " and manner within the stipulated period of thirty days as per Clause (ab) of sub" & _
            "-section (1) of section 12A"
        ComboBoxCellType22.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType22.Items = New String() {"Yes", "No"}
        Me.sprDtl_Sheet1.Cells.Get(16, 2).CellType = ComboBoxCellType22
        Me.sprDtl_Sheet1.Cells.Get(17, 1).Value = "ii(c). whether fresh registration has been granted under section 12AA"
        ComboBoxCellType23.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType23.Items = New String() {"Yes", "No"}
        Me.sprDtl_Sheet1.Cells.Get(17, 2).CellType = ComboBoxCellType23
        Me.sprDtl_Sheet1.Cells.Get(18, 1).Value = "ii(d). Date of such fresh registration (DD/MM/YYYY)"
        MaskCellType45.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType45.Mask = "##/##/####"
        Me.sprDtl_Sheet1.Cells.Get(18, 2).CellType = MaskCellType45
        Me.sprDtl_Sheet1.Cells.Get(19, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprDtl_Sheet1.Cells.Get(19, 0).Value = "G"
        Me.sprDtl_Sheet1.Cells.Get(19, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprDtl_Sheet1.Cells.Get(19, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(19, 1).Value = "i)  Whether a political party as per section 13A? (if yes, please fill schedule LA)"
        ComboBoxCellType24.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType24.Items = New String() {"Yes", "No"}
        Me.sprDtl_Sheet1.Cells.Get(19, 2).CellType = ComboBoxCellType24
        Me.sprDtl_Sheet1.Cells.Get(20, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(20, 1).Value = "ii)  If yes, then whether registered?"
        ComboBoxCellType25.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType25.Items = New String() {"Yes", "No"}
        Me.sprDtl_Sheet1.Cells.Get(20, 2).CellType = ComboBoxCellType25
        TextCellType45.WordWrap = True
        Me.sprDtl_Sheet1.Cells.Get(21, 1).CellType = TextCellType45
        Me.sprDtl_Sheet1.Cells.Get(21, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(21, 1).Value = "iii)  If yes, then registration Nounder (25 Character)"
        TextCellType46.Multiline = True
        TextCellType46.WordWrap = True
        Me.sprDtl_Sheet1.Cells.Get(21, 2).CellType = TextCellType46
        Me.sprDtl_Sheet1.Cells.Get(22, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprDtl_Sheet1.Cells.Get(22, 0).Value = "H"
        Me.sprDtl_Sheet1.Cells.Get(22, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprDtl_Sheet1.Cells.Get(22, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(22, 1).Value = "i)  Whether an Electoral Trust? (if yes, please fill schedule ET)"
        ComboBoxCellType26.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType26.Items = New String() {"Yes", "No"}
        Me.sprDtl_Sheet1.Cells.Get(22, 2).CellType = ComboBoxCellType26
        Me.sprDtl_Sheet1.Cells.Get(23, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(23, 1).Value = "ii)  If yes, then enter approval number? (25 Character)"
        TextCellType47.Multiline = True
        TextCellType47.WordWrap = True
        Me.sprDtl_Sheet1.Cells.Get(23, 2).CellType = TextCellType47
        Me.sprDtl_Sheet1.Cells.Get(24, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(24, 1).Value = "iii)  Date of Approval (DD/MM/YYYY)"
        MaskCellType46.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType46.Mask = "##/##/####"
        Me.sprDtl_Sheet1.Cells.Get(24, 2).CellType = MaskCellType46
        Me.sprDtl_Sheet1.Cells.Get(25, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprDtl_Sheet1.Cells.Get(25, 0).Value = "I"
        TextCellType48.WordWrap = True
        Me.sprDtl_Sheet1.Cells.Get(25, 1).CellType = TextCellType48
        Me.sprDtl_Sheet1.Cells.Get(25, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprDtl_Sheet1.Cells.Get(25, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(25, 1).Value = "i)  Whether registered under Foreign Contribution (Regulation) Act, 1976 (FCRA)?"
        ComboBoxCellType27.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType27.Items = New String() {"Yes", "No"}
        Me.sprDtl_Sheet1.Cells.Get(25, 2).CellType = ComboBoxCellType27
        Me.sprDtl_Sheet1.Cells.Get(26, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(26, 1).Value = "ii)  If yes, then enter Registration No. (25 Character)"
        TextCellType49.Multiline = True
        TextCellType49.WordWrap = True
        Me.sprDtl_Sheet1.Cells.Get(26, 2).CellType = TextCellType49
        Me.sprDtl_Sheet1.Cells.Get(27, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(27, 1).Value = "iii)  Date of Registration (DD/MM/YYYY)"
        MaskCellType47.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType47.Mask = "##/##/####"
        Me.sprDtl_Sheet1.Cells.Get(27, 2).CellType = MaskCellType47
        Me.sprDtl_Sheet1.Cells.Get(28, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(28, 1).Value = "iv) (a)  Total amount of contribution received from outside India during the year, if an" & _
            "y"
        TextCellType50.Multiline = True
        TextCellType50.WordWrap = True
        Me.sprDtl_Sheet1.Cells.Get(28, 2).CellType = TextCellType50
        Me.sprDtl_Sheet1.Cells.Get(29, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(29, 1).Value = "      (b)  Specify the purpose for which the above contribution is received"
        TextCellType51.Multiline = True
        TextCellType51.WordWrap = True
        Me.sprDtl_Sheet1.Cells.Get(29, 2).CellType = TextCellType51
        Me.sprDtl_Sheet1.Cells.Get(30, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprDtl_Sheet1.Cells.Get(30, 0).Value = "J"
        Me.sprDtl_Sheet1.Cells.Get(30, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprDtl_Sheet1.Cells.Get(30, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(30, 1).Value = "Whether liable to tax at maximum marginal rate under section 164?"
        ComboBoxCellType28.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType28.Items = New String() {"Yes", "No"}
        Me.sprDtl_Sheet1.Cells.Get(30, 2).CellType = ComboBoxCellType28
        Me.sprDtl_Sheet1.Cells.Get(31, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprDtl_Sheet1.Cells.Get(31, 0).Value = "K"
        Me.sprDtl_Sheet1.Cells.Get(31, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprDtl_Sheet1.Cells.Get(31, 1).Locked = True
        Me.sprDtl_Sheet1.Cells.Get(31, 1).Value = "Is this your First Return?"
        ComboBoxCellType29.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType29.Items = New String() {"Yes", "No"}
        Me.sprDtl_Sheet1.Cells.Get(31, 2).CellType = ComboBoxCellType29
        Me.sprDtl_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtl_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDtl_Sheet1.ColumnHeader.Rows.Get(0).Height = 42.0!
        Me.sprDtl_Sheet1.ColumnHeader.Visible = False
        Me.sprDtl_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprDtl_Sheet1.Columns.Get(0).Width = 23.0!
        Me.sprDtl_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Transparent
        Me.sprDtl_Sheet1.Columns.Get(1).Width = 601.0!
        Me.sprDtl_Sheet1.Columns.Get(2).Width = 257.0!
        Me.sprDtl_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprDtl_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprDtl_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtl_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDtl_Sheet1.RowHeader.Visible = False
        Me.sprDtl_Sheet1.Rows.Get(14).Height = 30.0!
        Me.sprDtl_Sheet1.Rows.Get(16).Height = 37.0!
        Me.sprDtl_Sheet1.Rows.Get(21).Height = 26.0!
        Me.sprDtl_Sheet1.Rows.Get(25).Height = 27.0!
        Me.sprDtl_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprDtl_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDtl_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprRegApprUnderOthITADtls
        '
        Me.sprRegApprUnderOthITADtls.About = "3.0.2004.2005"
        Me.sprRegApprUnderOthITADtls.AccessibleDescription = "FpSpread2, Sheet1, Row 0, Column 0, "
        Me.sprRegApprUnderOthITADtls.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderOthITADtls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprRegApprUnderOthITADtls.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprRegApprUnderOthITADtls.EditModeReplace = True
        Me.sprRegApprUnderOthITADtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRegApprUnderOthITADtls.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprRegApprUnderOthITADtls.Location = New System.Drawing.Point(20, 1093)
        Me.sprRegApprUnderOthITADtls.Margin = New System.Windows.Forms.Padding(4)
        Me.sprRegApprUnderOthITADtls.Name = "sprRegApprUnderOthITADtls"
        Me.sprRegApprUnderOthITADtls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprRegApprUnderOthITADtls.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRegApprUnderOthITADtls_Sheet1})
        Me.sprRegApprUnderOthITADtls.Size = New System.Drawing.Size(1262, 99)
        Me.sprRegApprUnderOthITADtls.TabIndex = 386
        TipAppearance39.BackColor = System.Drawing.SystemColors.Info
        TipAppearance39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance39.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprRegApprUnderOthITADtls.TextTipAppearance = TipAppearance39
        Me.sprRegApprUnderOthITADtls.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprRegApprUnderOthITADtls.Visible = False
        Me.sprRegApprUnderOthITADtls.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprRegApprUnderOthITADtls_Sheet1
        '
        Me.sprRegApprUnderOthITADtls_Sheet1.Reset()
        Me.sprRegApprUnderOthITADtls_Sheet1.SheetName = "Sheet1"
        Me.sprRegApprUnderOthITADtls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnCount = 4
        Me.sprRegApprUnderOthITADtls_Sheet1.RowCount = 2
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Law under which registered"
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Date of registration or approval"
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Approval/ Notification/ Registration No."
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Approving/ registering Authority"
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprRegApprUnderOthITADtls_Sheet1.ColumnHeader.Rows.Get(0).Height = 28.0!
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(0).CellType = TextCellType52
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(0).Label = "Law under which registered"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(0).Width = 167.0!
        MaskCellType48.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType48.Mask = "##/##/####"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(1).CellType = MaskCellType48
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(1).Label = "Date of registration or approval"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(1).Width = 176.0!
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(2).CellType = TextCellType53
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(2).Label = "Approval/ Notification/ Registration No."
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(2).Width = 230.0!
        TextCellType54.MaxLength = 25
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(3).CellType = TextCellType54
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(3).Label = "Approving/ registering Authority"
        Me.sprRegApprUnderOthITADtls_Sheet1.Columns.Get(3).Width = 201.0!
        Me.sprRegApprUnderOthITADtls_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderOthITADtls_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprRegApprUnderOthITADtls_Sheet1.RowHeader.Columns.Get(0).Width = 34.0!
        Me.sprRegApprUnderOthITADtls_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderOthITADtls_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprRegApprUnderOthITADtls_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderOthITADtls_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprRegApprUnderOthITADtls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lblRegApprUnderOthITADtls
        '
        Me.lblRegApprUnderOthITADtls.AutoSize = True
        Me.lblRegApprUnderOthITADtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegApprUnderOthITADtls.ForeColor = System.Drawing.Color.Red
        Me.lblRegApprUnderOthITADtls.Location = New System.Drawing.Point(16, 1063)
        Me.lblRegApprUnderOthITADtls.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRegApprUnderOthITADtls.Name = "lblRegApprUnderOthITADtls"
        Me.lblRegApprUnderOthITADtls.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblRegApprUnderOthITADtls.Size = New System.Drawing.Size(564, 23)
        Me.lblRegApprUnderOthITADtls.TabIndex = 385
        Me.lblRegApprUnderOthITADtls.Text = "Details of registration or approval under any law other than income tax act"
        Me.lblRegApprUnderOthITADtls.Visible = False
        '
        'lblRegApprUnderITADtls
        '
        Me.lblRegApprUnderITADtls.AutoSize = True
        Me.lblRegApprUnderITADtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegApprUnderITADtls.ForeColor = System.Drawing.Color.Red
        Me.lblRegApprUnderITADtls.Location = New System.Drawing.Point(20, 1205)
        Me.lblRegApprUnderITADtls.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRegApprUnderITADtls.Name = "lblRegApprUnderITADtls"
        Me.lblRegApprUnderITADtls.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblRegApprUnderITADtls.Size = New System.Drawing.Size(727, 23)
        Me.lblRegApprUnderITADtls.TabIndex = 384
        Me.lblRegApprUnderITADtls.Text = "Details of registration or approval under Income Tax Act (Mandatory if required " & _
            "to be registered)"
        Me.lblRegApprUnderITADtls.Visible = False
        '
        'sprRegApprUnderITADtls
        '
        Me.sprRegApprUnderITADtls.About = "3.0.2004.2005"
        Me.sprRegApprUnderITADtls.AccessibleDescription = "sprRegApprUnderITADtls, Sheet1, Row 0, Column 0, "
        Me.sprRegApprUnderITADtls.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderITADtls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprRegApprUnderITADtls.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprRegApprUnderITADtls.EditModeReplace = True
        Me.sprRegApprUnderITADtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRegApprUnderITADtls.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprRegApprUnderITADtls.Location = New System.Drawing.Point(20, 1232)
        Me.sprRegApprUnderITADtls.Margin = New System.Windows.Forms.Padding(4)
        Me.sprRegApprUnderITADtls.Name = "sprRegApprUnderITADtls"
        Me.sprRegApprUnderITADtls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprRegApprUnderITADtls.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRegApprUnderITADtls_Sheet1})
        Me.sprRegApprUnderITADtls.Size = New System.Drawing.Size(1262, 99)
        Me.sprRegApprUnderITADtls.TabIndex = 383
        TipAppearance40.BackColor = System.Drawing.SystemColors.Info
        TipAppearance40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance40.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprRegApprUnderITADtls.TextTipAppearance = TipAppearance40
        Me.sprRegApprUnderITADtls.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprRegApprUnderITADtls.Visible = False
        Me.sprRegApprUnderITADtls.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprRegApprUnderITADtls_Sheet1
        '
        Me.sprRegApprUnderITADtls_Sheet1.Reset()
        Me.sprRegApprUnderITADtls_Sheet1.SheetName = "Sheet1"
        Me.sprRegApprUnderITADtls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprRegApprUnderITADtls_Sheet1.ColumnCount = 5
        Me.sprRegApprUnderITADtls_Sheet1.RowCount = 2
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Section under which " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "registered or approved"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Other section (if Other selected)"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Date of registration or approval"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Approval/Notification/Registration No. Max 25 Character"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Approving/Registering Authority"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprRegApprUnderITADtls_Sheet1.ColumnHeader.Rows.Get(0).Height = 34.0!
        ComboBoxCellType30.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType30.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType30.ItemData = New String() {"I", "II", "III", "IV", "V", "VI", "VII", "VIII"}
        ComboBoxCellType30.Items = New String() {"10(23AAA)", "10(23C)(iv)", "10(23C)(v)", "10(23C)(vi)", "10(23C)(via)", "12A/12AA", "13A", "13B"}
        ComboBoxCellType30.ListWidth = 0
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(0).CellType = ComboBoxCellType30
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(0).Label = "Section under which " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "registered or approved"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(0).Width = 167.0!
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(1).CellType = TextCellType55
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(1).Label = "Other section (if Other selected)"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(1).Visible = False
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(1).Width = 208.0!
        MaskCellType49.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType49.Mask = "##/##/####"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(2).CellType = MaskCellType49
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(2).Label = "Date of registration or approval"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(2).Width = 131.0!
        TextCellType56.MaxLength = 25
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(3).CellType = TextCellType56
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(3).Label = "Approval/Notification/Registration No. Max 25 Character"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(3).Width = 221.0!
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(4).Label = "Approving/Registering Authority"
        Me.sprRegApprUnderITADtls_Sheet1.Columns.Get(4).Width = 172.0!
        Me.sprRegApprUnderITADtls_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderITADtls_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprRegApprUnderITADtls_Sheet1.RowHeader.Columns.Get(0).Width = 34.0!
        Me.sprRegApprUnderITADtls_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderITADtls_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprRegApprUnderITADtls_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprRegApprUnderITADtls_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprRegApprUnderITADtls_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label623
        '
        Me.Label623.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label623.Location = New System.Drawing.Point(352, 203)
        Me.Label623.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label623.Name = "Label623"
        Me.Label623.Size = New System.Drawing.Size(412, 25)
        Me.Label623.TabIndex = 263
        Me.Label623.Text = "If yes, then percentage of receipt from such activity"
        '
        'txtPercntAnyTrade
        '
        Me.txtPercntAnyTrade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPercntAnyTrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercntAnyTrade.Location = New System.Drawing.Point(768, 203)
        Me.txtPercntAnyTrade.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPercntAnyTrade.Name = "txtPercntAnyTrade"
        Me.txtPercntAnyTrade.Size = New System.Drawing.Size(89, 23)
        Me.txtPercntAnyTrade.TabIndex = 262
        Me.txtPercntAnyTrade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label216
        '
        Me.Label216.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label216.Location = New System.Drawing.Point(352, 142)
        Me.Label216.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(412, 25)
        Me.Label216.TabIndex = 261
        Me.Label216.Text = "If yes, then percentage of receipt from such activity"
        '
        'txtPercntNatOfTrade
        '
        Me.txtPercntNatOfTrade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPercntNatOfTrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercntNatOfTrade.Location = New System.Drawing.Point(768, 142)
        Me.txtPercntNatOfTrade.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPercntNatOfTrade.Name = "txtPercntNatOfTrade"
        Me.txtPercntNatOfTrade.Size = New System.Drawing.Size(89, 23)
        Me.txtPercntNatOfTrade.TabIndex = 0
        Me.txtPercntNatOfTrade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(28, 242)
        Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(767, 20)
        Me.Label67.TabIndex = 249
        Me.Label67.Text = "iii.    If ‘a’ or ‘b’ is YES, the aggregate annual receipts from such activities" & _
            " in respect of that institution "
        '
        'sprOtherDetails1
        '
        Me.sprOtherDetails1.About = "3.0.2004.2005"
        Me.sprOtherDetails1.AccessibleDescription = "sprOtherDetails1, Sheet1, Row 0, Column 0, "
        Me.sprOtherDetails1.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherDetails1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprOtherDetails1.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprOtherDetails1.EditModeReplace = True
        Me.sprOtherDetails1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprOtherDetails1.Location = New System.Drawing.Point(32, 271)
        Me.sprOtherDetails1.Margin = New System.Windows.Forms.Padding(4)
        Me.sprOtherDetails1.Name = "sprOtherDetails1"
        NamedStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle34.Parent = "DataAreaDefault"
        TextCellType57.MaxLength = 60
        NamedStyle35.CellType = TextCellType57
        NamedStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle35.Parent = "DataAreaDefault"
        TextCellType58.MaxLength = 60
        NamedStyle36.CellType = TextCellType58
        NamedStyle36.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle36.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType34.DecimalPlaces = 0
        NumberCellType34.DecimalSeparator = "."
        NumberCellType34.MaximumValue = 999999999999.0R
        NumberCellType34.MinimumValue = 0.0R
        NumberCellType34.Separator = ","
        NamedStyle37.CellType = NumberCellType34
        NamedStyle37.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle37.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprOtherDetails1.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle34, NamedStyle35, NamedStyle36, NamedStyle37})
        Me.sprOtherDetails1.RetainSelectionBlock = False
        Me.sprOtherDetails1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprOtherDetails1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOtherDetails1_Sheet1})
        Me.sprOtherDetails1.Size = New System.Drawing.Size(978, 93)
        Me.sprOtherDetails1.TabIndex = 248
        Me.sprOtherDetails1.TabStripRatio = 0.6R
        TipAppearance41.BackColor = System.Drawing.SystemColors.Info
        TipAppearance41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance41.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprOtherDetails1.TextTipAppearance = TipAppearance41
        Me.sprOtherDetails1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprOtherDetails1.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprOtherDetails1_Sheet1
        '
        Me.sprOtherDetails1_Sheet1.Reset()
        Me.sprOtherDetails1_Sheet1.SheetName = "Sheet1"
        Me.sprOtherDetails1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprOtherDetails1_Sheet1.ColumnCount = 2
        Me.sprOtherDetails1_Sheet1.RowCount = 2
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the Project/Institution (50 Character)"
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount of aggregate annual receipts from such activities"
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprOtherDetails1_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherDetails1_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprOtherDetails1_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.sprOtherDetails1_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        TextCellType59.MaxLength = 50
        Me.sprOtherDetails1_Sheet1.Columns.Get(0).CellType = TextCellType59
        Me.sprOtherDetails1_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprOtherDetails1_Sheet1.Columns.Get(0).Label = "Name of the Project/Institution (50 Character)"
        Me.sprOtherDetails1_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprOtherDetails1_Sheet1.Columns.Get(0).Width = 452.0!
        Me.sprOtherDetails1_Sheet1.Columns.Get(1).Label = "Amount of aggregate annual receipts from such activities"
        Me.sprOtherDetails1_Sheet1.Columns.Get(1).StyleName = "Number591"
        Me.sprOtherDetails1_Sheet1.Columns.Get(1).Width = 223.0!
        Me.sprOtherDetails1_Sheet1.DefaultStyleName = "Text407"
        Me.sprOtherDetails1_Sheet1.Protect = False
        Me.sprOtherDetails1_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprOtherDetails1_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherDetails1_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprOtherDetails1_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherDetails1_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprOtherDetails1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Red
        Me.Label28.Location = New System.Drawing.Point(13, 377)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(1170, 17)
        Me.Label28.TabIndex = 247
        Me.Label28.Text = "B.   ( Not Applicable from AY 2018-19)  University/ Educational Institution/ Ho" & _
            "spital/ Other Institution eligible for exemption u/s 10(23C)(iiiad) and 10(23C)(" & _
            "iiiae) "
        '
        'btnImportXML
        '
        Me.btnImportXML.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImportXML.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportXML.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnImportXML.Location = New System.Drawing.Point(880, 7)
        Me.btnImportXML.Margin = New System.Windows.Forms.Padding(4)
        Me.btnImportXML.Name = "btnImportXML"
        Me.btnImportXML.Size = New System.Drawing.Size(227, 31)
        Me.btnImportXML.TabIndex = 236
        Me.btnImportXML.Text = "Copy Previous Year Data"
        Me.btnImportXML.UseVisualStyleBackColor = True
        '
        'cboReturnFurnished
        '
        Me.cboReturnFurnished.DropDownWidth = 100
        Me.cboReturnFurnished.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReturnFurnished.FormattingEnabled = True
        Me.cboReturnFurnished.Items.AddRange(New Object() {"139-4A", "139-4B", "139-4C", "139-4D", "139-4E", "139-4F", "OTH"})
        Me.cboReturnFurnished.Location = New System.Drawing.Point(343, 10)
        Me.cboReturnFurnished.Margin = New System.Windows.Forms.Padding(4)
        Me.cboReturnFurnished.Name = "cboReturnFurnished"
        Me.cboReturnFurnished.Size = New System.Drawing.Size(261, 25)
        Me.cboReturnFurnished.TabIndex = 235
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(31, 12)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(161, 17)
        Me.Label42.TabIndex = 234
        Me.Label42.Text = "Return Furnished u/s"
        '
        'sprProjectDetails
        '
        Me.sprProjectDetails.About = "3.0.2004.2005"
        Me.sprProjectDetails.AccessibleDescription = "sprProjectDetails, Sheet1, Row 0, Column 0, "
        Me.sprProjectDetails.BackColor = System.Drawing.Color.Transparent
        Me.sprProjectDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprProjectDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprProjectDetails.Location = New System.Drawing.Point(24, 1385)
        Me.sprProjectDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.sprProjectDetails.Name = "sprProjectDetails"
        Me.sprProjectDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprProjectDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprProjectDetails_Sheet1})
        Me.sprProjectDetails.Size = New System.Drawing.Size(1365, 212)
        Me.sprProjectDetails.TabIndex = 62
        TipAppearance42.BackColor = System.Drawing.SystemColors.Info
        TipAppearance42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance42.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprProjectDetails.TextTipAppearance = TipAppearance42
        Me.sprProjectDetails.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprProjectDetails_Sheet1
        '
        Me.sprProjectDetails_Sheet1.Reset()
        Me.sprProjectDetails_Sheet1.SheetName = "Sheet1"
        Me.sprProjectDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprProjectDetails_Sheet1.ColumnCount = 12
        Me.sprProjectDetails_Sheet1.RowCount = 3
        Me.sprProjectDetails_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of the project / institution"
        Me.sprProjectDetails_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Nature of activity"
        Me.sprProjectDetails_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Classification"
        Me.sprProjectDetails_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Approval / Notification / Registration No. "
        Me.sprProjectDetails_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Approving / registering Authority"
        Me.sprProjectDetails_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Section under which exemption claimed if any "
        Me.sprProjectDetails_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "if Other Sec"
        Me.sprProjectDetails_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Aggregate annual receipts"
        Me.sprProjectDetails_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Date of registration or approval"
        Me.sprProjectDetails_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Section under which registered or approved"
        Me.sprProjectDetails_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "If Other Sec"
        Me.sprProjectDetails_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Address"
        Me.sprProjectDetails_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprProjectDetails_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprProjectDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 55.0!
        Me.sprProjectDetails_Sheet1.Columns.Get(0).Label = "Name of the project / institution"
        Me.sprProjectDetails_Sheet1.Columns.Get(0).Width = 209.0!
        ComboBoxCellType31.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType31.Items = New String() {"CHARITABLE", "RELIGIOUS", "RESEARCH", "NEWSAGENCY", "PROFESSIONALBODIES", "TRADEUNION", "POLITICAL", "ELECTORALTRUST", "OTHERS"}
        ComboBoxCellType31.ListWidth = 0
        ComboBoxCellType31.MaxDrop = 15
        Me.sprProjectDetails_Sheet1.Columns.Get(1).CellType = ComboBoxCellType31
        Me.sprProjectDetails_Sheet1.Columns.Get(1).Label = "Nature of activity"
        Me.sprProjectDetails_Sheet1.Columns.Get(1).Width = 113.0!
        Me.sprProjectDetails_Sheet1.Columns.Get(2).Label = "Classification"
        Me.sprProjectDetails_Sheet1.Columns.Get(2).Width = 150.0!
        Me.sprProjectDetails_Sheet1.Columns.Get(3).Label = "Approval / Notification / Registration No. "
        Me.sprProjectDetails_Sheet1.Columns.Get(3).Width = 114.0!
        Me.sprProjectDetails_Sheet1.Columns.Get(4).Label = "Approving / registering Authority"
        Me.sprProjectDetails_Sheet1.Columns.Get(4).Width = 109.0!
        ComboBoxCellType32.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType32.Items = New String() {"Section 10(21) read with section 35", "Section 10(22B)", "Section 10(23A)", "Section 10(23B)", "Section 10(23C)(iiiad)", "Section 10(23C)(iiiae)", "Section 10(23C)(iv)", "Section 10(23C)(v)", "Section 10(23C)(vi)", "Section 10(23C)(via)", "Section 10(23D)", "Section 10(23DA)", "Section 10(23FB)", "Section 10(24)", "Section 10(46)", "Section 10(47)", "Section 11", "Section 13A", "Section 13B", "Section 10(23C)(iiiab)", "Section 10(23C)(iiiac)"}
        ComboBoxCellType32.ListWidth = 0
        ComboBoxCellType32.MaxDrop = 10
        ComboBoxCellType32.MaxLength = 500
        Me.sprProjectDetails_Sheet1.Columns.Get(5).CellType = ComboBoxCellType32
        Me.sprProjectDetails_Sheet1.Columns.Get(5).Label = "Section under which exemption claimed if any "
        Me.sprProjectDetails_Sheet1.Columns.Get(5).Width = 141.0!
        ComboBoxCellType33.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType33.Items = New String() {"Section 10(20)", "Section 10(23AA)", "Section 10(23AAB)", "Section 10(23BB)", "Section 10(23BBA)", "Section 10(23BBC)", "Section 10(23BBE)", "Section 10(23BBG)", "Section 10(23BBH)", "Section 10(23C)(i)", "Section 10(23C)(ii)", "Section 10(23C)(iii)", "Section 10(23C)(iiia)", "Section 10(23C)(iiiaa)", "Section 10(23C)(iiiaaa)", "Section 10(25)(i)", "Section 10(25)(ii)", "Section 10(25)(iii)", "Section 10(25)(iv)", "Section 10(25)(v)", "Section 10(25A)", "Section 10(26AAB)", "Section 10(26B)", "Section 10(26BB)", "Section 10(26BBB)", "Section 10(44)"}
        Me.sprProjectDetails_Sheet1.Columns.Get(6).CellType = ComboBoxCellType33
        Me.sprProjectDetails_Sheet1.Columns.Get(6).Label = "if Other Sec"
        Me.sprProjectDetails_Sheet1.Columns.Get(6).Width = 73.0!
        NumberCellType35.DecimalPlaces = 0
        NumberCellType35.MaximumValue = 99999999999999.0R
        NumberCellType35.MinimumValue = -99999999999999.0R
        Me.sprProjectDetails_Sheet1.Columns.Get(7).CellType = NumberCellType35
        Me.sprProjectDetails_Sheet1.Columns.Get(7).Label = "Aggregate annual receipts"
        Me.sprProjectDetails_Sheet1.Columns.Get(7).Width = 106.0!
        MaskCellType50.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType50.Mask = "##/##/####"
        Me.sprProjectDetails_Sheet1.Columns.Get(8).CellType = MaskCellType50
        Me.sprProjectDetails_Sheet1.Columns.Get(8).Label = "Date of registration or approval"
        Me.sprProjectDetails_Sheet1.Columns.Get(8).Width = 93.0!
        ComboBoxCellType34.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType34.Items = New String() {"10(23C)(iv)", "10(23C)(v)", "10(23C)(vi)", "10(23C)(via)", "12A/12AA", "13A", "13B", "Others"}
        Me.sprProjectDetails_Sheet1.Columns.Get(9).CellType = ComboBoxCellType34
        Me.sprProjectDetails_Sheet1.Columns.Get(9).Label = "Section under which registered or approved"
        Me.sprProjectDetails_Sheet1.Columns.Get(9).Width = 119.0!
        ComboBoxCellType35.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType35.Items = New String() {"Section 10(20)", "Section 10(23AA)", "Section 10(23AAB)", "Section 10(23BB)", "Section 10(23BBA)", "Section 10(23BBC)", "Section 10(23BBE)", "Section 10(23BBG)", "Section 10(23BBH)", "Section 10(23C)(i)", "Section 10(23C)(ii)", "Section 10(23C)(iii)", "Section 10(23C)(iiia)", "Section 10(23C)(iiiaa)", "Section 10(23C)(iiiaaa)", "Section 10(25)(i)", "Section 10(25)(ii)", "Section 10(25)(iii)", "Section 10(25)(iv)", "Section 10(25)(v)", "Section 10(25A)", "Section 10(26AAB)", "Section 10(26B)", "Section 10(26BB)", "Section 10(26BBB)", "Section 10(44)", "Section 10(23AAA)", "Section 10(23C)(iiiaaaa)"}
        ComboBoxCellType35.ListWidth = 0
        ComboBoxCellType35.MaxDrop = 12
        Me.sprProjectDetails_Sheet1.Columns.Get(10).CellType = ComboBoxCellType35
        Me.sprProjectDetails_Sheet1.Columns.Get(10).Label = "If Other Sec"
        Me.sprProjectDetails_Sheet1.Columns.Get(10).Width = 84.0!
        Me.sprProjectDetails_Sheet1.Columns.Get(11).CellType = TextCellType60
        Me.sprProjectDetails_Sheet1.Columns.Get(11).Label = "Address"
        Me.sprProjectDetails_Sheet1.Columns.Get(11).Width = 127.0!
        Me.sprProjectDetails_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprProjectDetails_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprProjectDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprProjectDetails_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprProjectDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprProjectDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprProjectDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(20, 1366)
        Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(344, 17)
        Me.Label61.TabIndex = 61
        Me.Label61.Text = "Details of the projects / institutions run by you"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(636, 1194)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(13, 20)
        Me.Label53.TabIndex = 37
        Me.Label53.Text = "."
        '
        'sprOtherDetails2
        '
        Me.sprOtherDetails2.About = "3.0.2004.2005"
        Me.sprOtherDetails2.AccessibleDescription = "sprOtherDetails2, Sheet1, Row 0, Column 0, "
        Me.sprOtherDetails2.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherDetails2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprOtherDetails2.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprOtherDetails2.EditModeReplace = True
        Me.sprOtherDetails2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprOtherDetails2.Location = New System.Drawing.Point(29, 404)
        Me.sprOtherDetails2.Margin = New System.Windows.Forms.Padding(4)
        Me.sprOtherDetails2.Name = "sprOtherDetails2"
        Me.sprOtherDetails2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprOtherDetails2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOtherDetails2_Sheet1})
        Me.sprOtherDetails2.Size = New System.Drawing.Size(853, 120)
        Me.sprOtherDetails2.TabIndex = 11
        TipAppearance43.BackColor = System.Drawing.SystemColors.Info
        TipAppearance43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance43.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprOtherDetails2.TextTipAppearance = TipAppearance43
        Me.sprOtherDetails2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprOtherDetails2.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprOtherDetails2_Sheet1
        '
        Me.sprOtherDetails2_Sheet1.Reset()
        Me.sprOtherDetails2_Sheet1.SheetName = "Sheet1"
        Me.sprOtherDetails2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprOtherDetails2_Sheet1.ColumnCount = 3
        Me.sprOtherDetails2_Sheet1.RowCount = 3
        Me.sprOtherDetails2_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Section"
        Me.sprOtherDetails2_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name of the University/Educational Institution/Hospital/Other Institution"
        Me.sprOtherDetails2_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Aggregate annual receipts(Rs.)"
        Me.sprOtherDetails2_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherDetails2_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprOtherDetails2_Sheet1.ColumnHeader.Rows.Get(0).Height = 32.0!
        ComboBoxCellType36.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType36.Items = New String() {"10(23C)(iiiab)", "10(23C)(iiiac)", "10(23C)(iiiad)", "10(23C)(iiiae)"}
        Me.sprOtherDetails2_Sheet1.Columns.Get(0).CellType = ComboBoxCellType36
        Me.sprOtherDetails2_Sheet1.Columns.Get(0).Label = "Section"
        Me.sprOtherDetails2_Sheet1.Columns.Get(0).Width = 121.0!
        Me.sprOtherDetails2_Sheet1.Columns.Get(1).Label = "Name of the University/Educational Institution/Hospital/Other Institution"
        Me.sprOtherDetails2_Sheet1.Columns.Get(1).Width = 295.0!
        NumberCellType36.DecimalPlaces = 0
        NumberCellType36.MaximumValue = 99999999999999.0R
        NumberCellType36.MinimumValue = -99999999999999.0R
        Me.sprOtherDetails2_Sheet1.Columns.Get(2).CellType = NumberCellType36
        Me.sprOtherDetails2_Sheet1.Columns.Get(2).Label = "Aggregate annual receipts(Rs.)"
        Me.sprOtherDetails2_Sheet1.Columns.Get(2).Width = 162.0!
        Me.sprOtherDetails2_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprOtherDetails2_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprOtherDetails2_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherDetails2_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprOtherDetails2_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprOtherDetails2_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprOtherDetails2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cboClaimUs10
        '
        Me.cboClaimUs10.FormattingEnabled = True
        Me.cboClaimUs10.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboClaimUs10.Location = New System.Drawing.Point(903, 407)
        Me.cboClaimUs10.Margin = New System.Windows.Forms.Padding(4)
        Me.cboClaimUs10.Name = "cboClaimUs10"
        Me.cboClaimUs10.Size = New System.Drawing.Size(117, 28)
        Me.cboClaimUs10.TabIndex = 9
        '
        'cboAggregate
        '
        Me.cboAggregate.FormattingEnabled = True
        Me.cboAggregate.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboAggregate.Location = New System.Drawing.Point(768, 169)
        Me.cboAggregate.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAggregate.Name = "cboAggregate"
        Me.cboAggregate.Size = New System.Drawing.Size(88, 28)
        Me.cboAggregate.TabIndex = 2
        '
        'cboCommercialUs215
        '
        Me.cboCommercialUs215.FormattingEnabled = True
        Me.cboCommercialUs215.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboCommercialUs215.Location = New System.Drawing.Point(768, 111)
        Me.cboCommercialUs215.Margin = New System.Windows.Forms.Padding(4)
        Me.cboCommercialUs215.Name = "cboCommercialUs215"
        Me.cboCommercialUs215.Size = New System.Drawing.Size(88, 28)
        Me.cboCommercialUs215.TabIndex = 1
    End Sub

End Class
