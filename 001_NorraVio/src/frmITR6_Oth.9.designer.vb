Partial Class frmITR6_Oth
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmITR6_Oth))
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color343", "DataAreaDefault")
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text407", "DataAreaDefault")
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text519")
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number591")
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.SheetView25.ColumnHeader.Cells.Get(0, 2).Value = "Date of acquisition"
        Me.SheetView25.ColumnHeader.Cells.Get(0, 3).Value = "Cost of acquisition Rs"
        Me.SheetView25.ColumnHeader.Cells.Get(0, 4).Value = "Purpose for which used"
        Me.SheetView25.ColumnHeader.Cells.Get(0, 5).Value = "Whether transferred on or before the end of the previous year"
        Me.SheetView25.ColumnHeader.Cells.Get(0, 6).Value = "If Yes date of transfer"
        CType(Me.SheetView25.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView25.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView25.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SheetView25.ColumnHeader.Rows.Get(0).Height = 27.0!
        CType(Me.SheetView25.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView25.Columns.Get(0).Label = "Address"
        Me.SheetView25.Columns.Get(0).Locked = False
        Me.SheetView25.Columns.Get(0).Width = 256.0!
        Me.SheetView25.Columns.Get(1).Label = "PIN"
        Me.SheetView25.Columns.Get(1).Width = 101.0!
        Me.SheetView25.Columns.Get(2).Label = "Date of acquisition"
        Me.SheetView25.Columns.Get(2).Width = 126.0!
        Me.SheetView25.Columns.Get(3).Label = "Cost of acquisition Rs"
        Me.SheetView25.Columns.Get(3).Width = 151.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "UUUUU####U"
        Me.SheetView25.Columns.Get(4).CellType = MaskCellType1
        Me.SheetView25.Columns.Get(4).Label = "Purpose for which used"
        Me.SheetView25.Columns.Get(4).Width = 196.0!
        Me.SheetView25.Columns.Get(5).Label = "Whether transferred on or before the end of the previous year"
        Me.SheetView25.Columns.Get(5).Width = 219.0!
        Me.SheetView25.Columns.Get(6).Label = "If Yes date of transfer"
        Me.SheetView25.Columns.Get(6).Width = 156.0!
        Me.SheetView25.DefaultStyleName = "Text407"
        Me.SheetView25.Protect = False
        CType(Me.SheetView25.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.SheetView25.RowHeader.Columns.Get(0).Width = 21.0!
        Me.SheetView25.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView25.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.SheetView25.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView25.SheetCornerStyle.Parent = "CornerDefault"
        Me.SheetView25.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(5, 27)
        Me.Label33.Name = "Label33"
        Me.Label33.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label33.Size = New System.Drawing.Size(918, 38)
        Me.Label33.TabIndex = 348
        Me.Label33.Text = resources.GetString("Label33.Text")
        '
        'FpSpread26
        '
        Me.FpSpread26.About = "3.0.2004.2005"
        Me.FpSpread26.AccessibleDescription = "FpSpread9, Sheet1, Row 0, Column 0, "
        Me.FpSpread26.BackColor = System.Drawing.Color.Transparent
        Me.FpSpread26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FpSpread26.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.FpSpread26.EditModeReplace = True
        Me.FpSpread26.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.FpSpread26.Location = New System.Drawing.Point(7, 298)
        Me.FpSpread26.Name = "FpSpread26"
        NamedStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle1.Parent = "DataAreaDefault"
        NamedStyle2.BackColor = System.Drawing.Color.White
        TextCellType1.MaxLength = 60
        NamedStyle2.CellType = TextCellType1
        NamedStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle2.Parent = "DataAreaDefault"
        TextCellType2.MaxLength = 60
        NamedStyle3.CellType = TextCellType2
        NamedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.DecimalSeparator = "."
        NumberCellType1.MaximumValue = 999999999999.0R
        NumberCellType1.MinimumValue = 0R
        NumberCellType1.Separator = ","
        NamedStyle4.CellType = NumberCellType1
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread26.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4})
        Me.FpSpread26.RetainSelectionBlock = False
        Me.FpSpread26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FpSpread26.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView26})
        Me.FpSpread26.Size = New System.Drawing.Size(884, 114)
        Me.FpSpread26.TabIndex = 347
        Me.FpSpread26.TabStripRatio = 0.6R
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpSpread26.TextTipAppearance = TipAppearance1
        Me.FpSpread26.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread26.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'SheetView26
        '
        Me.SheetView26.Reset()
        Me.SheetView26.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.SheetView26.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SheetView26.ColumnCount = 9
        Me.SheetView26.RowCount = 2
        Me.SheetView26.ColumnHeader.Cells.Get(0, 0).Value = "Name of the person"
        Me.SheetView26.ColumnHeader.Cells.Get(0, 1).Value = "PAN"
        Me.SheetView26.ColumnHeader.Cells.Get(0, 2).Value = "Date on which loans and advances has been made"
        Me.SheetView26.ColumnHeader.Cells.Get(0, 3).Value = "Amount of loans and advances"
        Me.SheetView26.ColumnHeader.Cells.Get(0, 4).Value = "Amount"
        Me.SheetView26.ColumnHeader.Cells.Get(0, 5).Value = "Whether loans and advances has been repaid"
        Me.SheetView26.ColumnHeader.Cells.Get(0, 6).Value = "If Yes date of such repayment"
        Me.SheetView26.ColumnHeader.Cells.Get(0, 7).Value = "Closing balance as at the end of the previous year, if any"
        Me.SheetView26.ColumnHeader.Cells.Get(0, 8).Value = "Rate of interest, if any"
        CType(Me.SheetView26.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView26.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView26.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SheetView26.ColumnHeader.Rows.Get(0).Height = 39.0!
        CType(Me.SheetView26.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView26.Columns.Get(0).Label = "Name of the person"
        Me.SheetView26.Columns.Get(0).Width = 145.0!
        Me.SheetView26.Columns.Get(2).Label = "Date on which loans and advances has been made"
        Me.SheetView26.Columns.Get(2).Width = 169.0!
        Me.SheetView26.Columns.Get(3).Label = "Amount of loans and advances"
        Me.SheetView26.Columns.Get(3).Width = 132.0!
        Me.SheetView26.Columns.Get(5).Label = "Whether loans and advances has been repaid"
        Me.SheetView26.Columns.Get(5).Width = 164.0!
        Me.SheetView26.Columns.Get(6).Label = "If Yes date of such repayment"
        Me.SheetView26.Columns.Get(6).Width = 129.0!
        Me.SheetView26.Columns.Get(7).Label = "Closing balance as at the end of the previous year, if any"
        Me.SheetView26.Columns.Get(7).Width = 205.0!
        Me.SheetView26.Columns.Get(8).Label = "Rate of interest, if any"
        Me.SheetView26.Columns.Get(8).Width = 86.0!
        Me.SheetView26.DefaultStyleName = "Text407"
        Me.SheetView26.Protect = False
        CType(Me.SheetView26.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.SheetView26.RowHeader.Columns.Get(0).Width = 21.0!
        Me.SheetView26.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView26.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.SheetView26.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.SheetView26.SheetCornerStyle.Parent = "CornerDefault"
        Me.SheetView26.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(5, 276)
        Me.Label34.Name = "Label34"
        Me.Label34.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label34.Size = New System.Drawing.Size(756, 19)
        Me.Label34.TabIndex = 346
        Me.Label34.Text = "C.  Details of  Loans & Advances made since incorporation (If lending of money is " &
    "not assessee’s substantial business)"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(6, 172)
        Me.Label35.Name = "Label35"
        Me.Label35.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label35.Size = New System.Drawing.Size(527, 19)
        Me.Label35.TabIndex = 344
        Me.Label35.Text = "B.   Details of land or building or both not being in the nature of residential ho" &
    "use"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(5, 6)
        Me.Label36.Name = "Label36"
        Me.Label36.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label36.Size = New System.Drawing.Size(598, 19)
        Me.Label36.TabIndex = 343
        Me.Label36.Text = "Schedule AL-2 :  Assets and liabilities as at the end of the year (applicable for " &
    "start-ups only)"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(3, 66)
        Me.Label37.Name = "Label37"
        Me.Label37.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label37.Size = New System.Drawing.Size(377, 19)
        Me.Label37.TabIndex = 341
        Me.Label37.Text = "A.   Details of shareholding at the end of the previous year"
        '
        'frmITR6_Oth
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 729)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmITR6_Oth"
        Me.Text = "Schedule SH and AL"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.sprSHDtlsAnyTimePrevYearUC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuOption.ResumeLayout(False)
        CType(Me.sprSHDtlsAnyTimePrevYearUC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsEquityShareEndPrvYr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsEquityShareEndPrvYr_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsSHEndPreviousYearUC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsSHEndPreviousYearUC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.sprSHDtlsAnyTimePrevYearSU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSHDtlsAnyTimePrevYearSU_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsShareAppMoneyAlltEndPrvYr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsSHEndPreviousYearSU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsSHEndPreviousYearSU_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.sprDtlsListedEquitySharesUC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsListedEquitySharesUC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsBldLandNotResHouseUC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsBldLandNotResHouseUC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsBldLandResHouseUC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsBldLandResHouseUC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsLiabilitiesUC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsLiabilitiesUC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsJewelleryArchCollectionsUC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsJewelleryArchCollectionsUC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsVehiclestransportUC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsVehiclestransportUC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsLoansAdvancesUC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsLoansAdvancesUC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsCapitalContributionOthEntityUC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsCapitalContributionOthEntityUC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsOtherSecuritiesUC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsOtherSecuritiesUC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsUnListedEquitySharesUC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsUnListedEquitySharesUC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.sprDtlsLiabilitiesSU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsLiabilitiesSU_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsJewelleryAcquiredSU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsJewelleryAcquiredSU_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsArchaeologicalCollctSU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsArchaeologicalCollctSU_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsVehiclestransportSU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsVehiclestransportSU_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsAcqustSharesSecuritiesSU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsAcqustSharesSecuritiesSU_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsCapitalContributionSU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsCapitalContributionSU_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsBldLandNotResHouseSU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsBldLandNotResHouseSU_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsBldLandResHouseSU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsBldLandResHouseSU_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsLoansAdvancesSU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDtlsLoansAdvancesSU_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView26, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
