Partial Class frmBalanceSheet_PL

    ' The last piece of the designer code, which this code lacks (InitializeComponent calls it): the gross
    ' block box with its grid and totals, the two panels on the form, the form itself and the end of the
    ' layout. Plain layout; the other pieces place everything else.
    Private Sub InitializeComponentPart15()
        '
        'grbGrossBlock
        '
        Me.grbGrossBlock.Controls.Add(Me.lblTemp)
        Me.grbGrossBlock.Controls.Add(Me.sprGrossBlock)
        Me.grbGrossBlock.Controls.Add(Me.Label14)
        Me.grbGrossBlock.Controls.Add(Me.txtOpeningWDV)
        Me.grbGrossBlock.Controls.Add(Me.txtLessDepr)
        Me.grbGrossBlock.Controls.Add(Me.txtClosingWDV)
        Me.grbGrossBlock.Controls.Add(Me.btnGrossSave)
        Me.grbGrossBlock.Controls.Add(Me.txtGorssExit)
        Me.grbGrossBlock.Location = New System.Drawing.Point(140, 151)
        Me.grbGrossBlock.Name = "grbGrossBlock"
        Me.grbGrossBlock.Size = New System.Drawing.Size(640, 287)
        Me.grbGrossBlock.TabStop = False
        Me.grbGrossBlock.Text = "Gross Block"
        Me.grbGrossBlock.Visible = False
        '
        'lblTemp
        '
        Me.lblTemp.AutoSize = True
        Me.lblTemp.Location = New System.Drawing.Point(10, 20)
        Me.lblTemp.Name = "lblTemp"
        '
        'sprGrossBlock
        '
        Me.sprGrossBlock.Location = New System.Drawing.Point(10, 42)
        Me.sprGrossBlock.Name = "sprGrossBlock"
        Me.sprGrossBlock.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprGrossBlock_Sheet1})
        Me.sprGrossBlock.Size = New System.Drawing.Size(620, 170)
        Me.sprGrossBlock.TabIndex = 0
        '
        'sprGrossBlock_Sheet1
        '
        Me.sprGrossBlock_Sheet1.ColumnCount = 4
        Me.sprGrossBlock_Sheet1.RowCount = 5
        Me.sprGrossBlock_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Block"
        Me.sprGrossBlock_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Opening WDV"
        Me.sprGrossBlock_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Less Depreciation"
        Me.sprGrossBlock_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Closing WDV"
        Me.sprGrossBlock_Sheet1.SheetName = "Sheet1"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 222)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Total"
        '
        'txtOpeningWDV, txtLessDepr, txtClosingWDV
        '
        Me.txtOpeningWDV.Location = New System.Drawing.Point(160, 219)
        Me.txtOpeningWDV.Name = "txtOpeningWDV"
        Me.txtOpeningWDV.ReadOnly = True
        Me.txtOpeningWDV.Size = New System.Drawing.Size(150, 22)
        Me.txtLessDepr.Location = New System.Drawing.Point(315, 219)
        Me.txtLessDepr.Name = "txtLessDepr"
        Me.txtLessDepr.ReadOnly = True
        Me.txtLessDepr.Size = New System.Drawing.Size(150, 22)
        Me.txtClosingWDV.Location = New System.Drawing.Point(470, 219)
        Me.txtClosingWDV.Name = "txtClosingWDV"
        Me.txtClosingWDV.ReadOnly = True
        Me.txtClosingWDV.Size = New System.Drawing.Size(150, 22)
        '
        'btnGrossSave
        '
        Me.btnGrossSave.Location = New System.Drawing.Point(420, 250)
        Me.btnGrossSave.Name = "btnGrossSave"
        Me.btnGrossSave.Size = New System.Drawing.Size(98, 30)
        Me.btnGrossSave.TabIndex = 1
        Me.btnGrossSave.Text = "&Save"
        '
        'txtGorssExit
        '
        Me.txtGorssExit.Location = New System.Drawing.Point(522, 250)
        Me.txtGorssExit.Name = "txtGorssExit"
        Me.txtGorssExit.Size = New System.Drawing.Size(98, 30)
        Me.txtGorssExit.TabIndex = 2
        Me.txtGorssExit.Text = "E&xit"
        '
        'frmBalanceSheet_PL
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1024, 700)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmBalanceSheet_PL"
        Me.Text = "Financial Desktop"
        CType(Me.sprGrossBlock_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprGrossBlock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbGrossBlock.ResumeLayout(False)
        Me.grbGrossBlock.PerformLayout()
        CType(Me.sprBSDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBSDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbBSDetail.ResumeLayout(False)
        Me.grbBSDetail.PerformLayout()
        ' The firm and company sheets, the individual P & L and the depreciation chart keep their rows, labels and
        ' formulas in the form's resources (Models), which this code lacks: each gets the rows and columns its code reads.
        Me.sprBSFirm_Sheet1.ColumnCount = 8
        Me.sprBSFirm_Sheet1.RowCount = 128
        Me.sprPLFirm_Sheet1.ColumnCount = 8
        Me.sprPLFirm_Sheet1.RowCount = 164
        Me.sprBSComp_Sheet1.ColumnCount = 8
        Me.sprBSComp_Sheet1.RowCount = 186
        Me.sprPLComp_Sheet1.ColumnCount = 8
        Me.sprPLComp_Sheet1.RowCount = 174
        Me.sprPLAccountInd_Sheet1.ColumnCount = 8
        Me.sprPLAccountInd_Sheet1.RowCount = 155
        Me.sprDepChart_Sheet1.ColumnCount = 27
        CType(Me.sprPLFirm_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPLFirm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPLComp_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPLComp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPLAccountInd_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPLAccountInd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddBussName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUpdateBussName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPL.ResumeLayout(False)
        Me.pnlPL.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.sprDepChart2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDepChart2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDepreciation2.ResumeLayout(False)
        Me.pnlDepreciation2.PerformLayout()
        CType(Me.sprDepChart_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip2.PerformLayout()
        CType(Me.sprDepChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDepreciation1.ResumeLayout(False)
        Me.pnlDepreciation1.PerformLayout()
        Me.pnlDepreciation.ResumeLayout(False)
        Me.pnlDepreciation.PerformLayout()
        CType(Me.sprBSFirm_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBSFirm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBSComp_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBSComp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBalSheetInd_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip1.PerformLayout()
        CType(Me.sprBalSheetInd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddBussNameBS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUpdateBussNameBS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBS.ResumeLayout(False)
        Me.pnlBS.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

End Class
