Partial Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapitalGain))
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim PercentCellType1 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ButtonCellType4 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        '
        'MaskCellType1
        '
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "##/##/####"
        Me.sprCapitalGain_Sheet1.Columns.Get(9).CellType = MaskCellType1
        Me.sprCapitalGain_Sheet1.Columns.Get(9).Label = "Sale / Transfer Date *"
        Me.sprCapitalGain_Sheet1.Columns.Get(9).Width = 79.0!
        '
        'NumberCellType1
        '
        NumberCellType1.DecimalPlaces = 4
        NumberCellType1.FixedPoint = False
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        NumberCellType1.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        NumberCellType1.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(10).CellType = NumberCellType1
        Me.sprCapitalGain_Sheet1.Columns.Get(10).Label = "Fair Market Value as on 31/01/2018"
        Me.sprCapitalGain_Sheet1.Columns.Get(10).Width = 94.0!
        '
        'NumberCellType2
        '
        NumberCellType2.DecimalPlaces = 4
        NumberCellType2.FixedPoint = False
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        NumberCellType2.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(11).CellType = NumberCellType2
        Me.sprCapitalGain_Sheet1.Columns.Get(11).Label = "COA Without indexation (higher of A or B)"
        Me.sprCapitalGain_Sheet1.Columns.Get(11).Width = 85.0!
        '
        'NumberCellType3
        '
        NumberCellType3.DecimalPlaces = 4
        NumberCellType3.FixedPoint = False
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        NumberCellType3.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        NumberCellType3.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(12).CellType = NumberCellType3
        Me.sprCapitalGain_Sheet1.Columns.Get(12).Label = "Acquisition Cost"
        Me.sprCapitalGain_Sheet1.Columns.Get(12).Width = 96.0!
        '
        'MaskCellType2
        '
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "##/##/####"
        Me.sprCapitalGain_Sheet1.Columns.Get(13).CellType = MaskCellType2
        Me.sprCapitalGain_Sheet1.Columns.Get(13).Label = "Acquisition Date *"
        Me.sprCapitalGain_Sheet1.Columns.Get(13).Width = 75.0!
        '
        'NumberCellType4
        '
        NumberCellType4.DecimalPlaces = 4
        NumberCellType4.FixedPoint = False
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = 0R
        NumberCellType4.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        NumberCellType4.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(14).CellType = NumberCellType4
        Me.sprCapitalGain_Sheet1.Columns.Get(14).Label = "If LTCG asset acquired before 01/02/2018, Lower of (Sale & FMV )      (B)"
        Me.sprCapitalGain_Sheet1.Columns.Get(14).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(14).Width = 115.0!
        '
        'NumberCellType5
        '
        NumberCellType5.DecimalPlaces = 4
        NumberCellType5.FixedPoint = False
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = 0R
        NumberCellType5.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        NumberCellType5.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(15).CellType = NumberCellType5
        Me.sprCapitalGain_Sheet1.Columns.Get(15).Label = "Expenses on Transfer"
        Me.sprCapitalGain_Sheet1.Columns.Get(15).Width = 86.0!
        '
        'NumberCellType6
        '
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.FixedPoint = False
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        NumberCellType6.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(16).CellType = NumberCellType6
        Me.sprCapitalGain_Sheet1.Columns.Get(16).Label = "Indexed Cost of Acquisition"
        Me.sprCapitalGain_Sheet1.Columns.Get(16).Locked = False
        Me.sprCapitalGain_Sheet1.Columns.Get(16).Width = 104.0!
        '
        'NumberCellType7
        '
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        NumberCellType7.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        Me.sprCapitalGain_Sheet1.Columns.Get(17).CellType = NumberCellType7
        Me.sprCapitalGain_Sheet1.Columns.Get(17).Label = "(Indexed) Cost of Improvement"
        Me.sprCapitalGain_Sheet1.Columns.Get(17).Width = 108.0!
        '
        'ButtonCellType2
        '
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.Text = "....."
        Me.sprCapitalGain_Sheet1.Columns.Get(18).CellType = ButtonCellType2
        Me.sprCapitalGain_Sheet1.Columns.Get(18).Label = "   "
        Me.sprCapitalGain_Sheet1.Columns.Get(18).Width = 34.0!
        '
        'NumberCellType8
        '
        NumberCellType8.DecimalPlaces = 4
        NumberCellType8.FixedPoint = False
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        NumberCellType8.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        NumberCellType8.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(19).CellType = NumberCellType8
        Me.sprCapitalGain_Sheet1.Columns.Get(19).Label = "Capital Gain"
        Me.sprCapitalGain_Sheet1.Columns.Get(19).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(19).Width = 96.0!
        '
        'PercentCellType1
        '
        PercentCellType1.DecimalPlaces = 2
        PercentCellType1.MaximumValue = 100.0R
        PercentCellType1.MinimumValue = 0R
        Me.sprCapitalGain_Sheet1.Columns.Get(20).CellType = PercentCellType1
        Me.sprCapitalGain_Sheet1.Columns.Get(20).Label = "Share in Asset (%)"
        Me.sprCapitalGain_Sheet1.Columns.Get(20).Width = 57.0!
        '
        'NumberCellType9
        '
        NumberCellType9.DecimalPlaces = 4
        NumberCellType9.FixedPoint = False
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999999.0R
        NumberCellType9.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        NumberCellType9.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(21).CellType = NumberCellType9
        Me.sprCapitalGain_Sheet1.Columns.Get(21).Label = "Capital Gain Share"
        Me.sprCapitalGain_Sheet1.Columns.Get(21).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(21).Width = 99.0!
        '
        'NumberCellType10
        '
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -99999999999999.0R
        NumberCellType10.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        NumberCellType10.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(22).CellType = NumberCellType10
        Me.sprCapitalGain_Sheet1.Columns.Get(22).Label = "Exemption on Investment"
        Me.sprCapitalGain_Sheet1.Columns.Get(22).Width = 98.0!
        '
        'ButtonCellType3
        '
        ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType3.Text = "....."
        Me.sprCapitalGain_Sheet1.Columns.Get(23).CellType = ButtonCellType3
        Me.sprCapitalGain_Sheet1.Columns.Get(23).Label = " "
        Me.sprCapitalGain_Sheet1.Columns.Get(23).Width = 40.0!
        '
        'NumberCellType11
        '
        NumberCellType11.DecimalPlaces = 3
        NumberCellType11.FixedPoint = False
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -99999999999999.0R
        NumberCellType11.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        NumberCellType11.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(24).CellType = NumberCellType11
        Me.sprCapitalGain_Sheet1.Columns.Get(24).Label = "Long Term Capital Gain"
        Me.sprCapitalGain_Sheet1.Columns.Get(24).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(24).Width = 119.0!
        '
        'NumberCellType12
        '
        NumberCellType12.DecimalPlaces = 3
        NumberCellType12.FixedPoint = False
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = -99999999999999.0R
        NumberCellType12.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        NumberCellType12.ShowSeparator = True
        Me.sprCapitalGain_Sheet1.Columns.Get(25).CellType = NumberCellType12
        Me.sprCapitalGain_Sheet1.Columns.Get(25).Label = "Short Term Capital Gain"
        Me.sprCapitalGain_Sheet1.Columns.Get(25).Locked = True
        Me.sprCapitalGain_Sheet1.Columns.Get(25).Width = 108.0!
        '
        'Column25
        '
        Me.sprCapitalGain_Sheet1.Columns.Get(26).AllowAutoFilter = True
        Me.sprCapitalGain_Sheet1.Columns.Get(26).CellType = TextCellType1
        Me.sprCapitalGain_Sheet1.Columns.Get(26).Label = "LTCG/STCG"
        Me.sprCapitalGain_Sheet1.Columns.Get(26).Width = 69.0!
        '
        'NumberCellType13
        '
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.FixedPoint = False
        NumberCellType13.MaximumValue = 10000000.0R
        NumberCellType13.MinimumValue = 0R
        Me.sprCapitalGain_Sheet1.Columns.Get(27).CellType = NumberCellType13
        Me.sprCapitalGain_Sheet1.Columns.Get(27).Label = "Tax Rate"
        Me.sprCapitalGain_Sheet1.Columns.Get(27).Visible = False
        Me.sprCapitalGain_Sheet1.Columns.Get(27).Width = 51.0!
        '
        'NumberCellType14
        '
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -99999999999999.0R
        NumberCellType14.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Minus
        Me.sprCapitalGain_Sheet1.Columns.Get(28).CellType = NumberCellType14
        Me.sprCapitalGain_Sheet1.Columns.Get(28).Label = "Not Taxable as per DTAA"
        Me.sprCapitalGain_Sheet1.Columns.Get(28).Width = 73.0!
        '
        'ButtonCellType4
        '
        ButtonCellType4.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType4.Text = "....."
        Me.sprCapitalGain_Sheet1.Columns.Get(29).CellType = ButtonCellType4
        Me.sprCapitalGain_Sheet1.Columns.Get(29).Label = " "
        Me.sprCapitalGain_Sheet1.Columns.Get(29).Width = 40.0!
        '
        'sprCapitalGain_Sheet1
        '
        Me.sprCapitalGain_Sheet1.DataAutoSizeColumns = False
        Me.sprCapitalGain_Sheet1.FrozenColumnCount = 2
        Me.sprCapitalGain_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprCapitalGain_Sheet1.RowHeader.Columns.Get(0).Width = 30.0!
        Me.sprCapitalGain_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCapitalGain_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprCapitalGain_Sheet1.Rows.Default.Height = 30.0!
        Me.sprCapitalGain_Sheet1.StartingColumnNumber = 0
        Me.sprCapitalGain_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.sprCapitalGain_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprCapitalGain.SetViewportLeftColumn(0, 0, 2)
        Me.sprCapitalGain.SetActiveViewport(0, 0, -1)
        '
        'ToolTip1
        '
        ToolTip1.IsBalloon = True
        '
        'frmCapitalGain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1650, 867)
        Me.Controls.Add(Me.pnlmain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmCapitalGain"
        Me.Text = "TaxPro - Capital Gain"
        Me.pnlmain.ResumeLayout(False)
        Me.pnlmain.PerformLayout()
        Me.grbImprovement.ResumeLayout(False)
        Me.grbImprovement.PerformLayout()
        CType(Me.sprImprovement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsAddDel.ResumeLayout(False)
        CType(Me.sprImprovement_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbInvestment.ResumeLayout(False)
        Me.grbInvestment.PerformLayout()
        CType(Me.sprInvestment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprInvestment_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbInvestmentDetails.ResumeLayout(False)
        Me.grbInvestmentDetails.PerformLayout()
        CType(Me.sprInvestmentDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprInvestmentDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbCGBuyer.ResumeLayout(False)
        CType(Me.sprBuyer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBuyer_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicImportJson, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbDeemedCapital.ResumeLayout(False)
        Me.grbDeemedCapital.PerformLayout()
        CType(Me.sprDeemedCapitalGain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDeemedCapitalGain_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbDTAA.ResumeLayout(False)
        Me.grbDTAA.PerformLayout()
        CType(Me.sprDTAA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDTAA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCapitalGainBreakUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCapitalGainBreakUp_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExportExcel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbNonResident.ResumeLayout(False)
        CType(Me.sprExchangeRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprExchangeRate_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPreviousData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprExcel_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbOthers.ResumeLayout(False)
        CType(Me.sprCGSetOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCGSetOff_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbCrtl.ResumeLayout(False)
        Me.grbCrtl.PerformLayout()
        Me.TStButom.ResumeLayout(False)
        Me.TStButom.PerformLayout()
        CType(Me.PicReferesh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCapitalGain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCapitalGain_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
