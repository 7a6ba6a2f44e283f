Partial Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart12()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUtilizationOfFund23))
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.SprScheduleR_Sheet1.Cells.Get(0, 0).Value = "Closing balance as on 31.03.2023 as per Schedule J"
        Me.SprScheduleR_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.SystemColors.Control
        Me.SprScheduleR_Sheet1.Cells.Get(1, 0).Locked = True
        Me.SprScheduleR_Sheet1.Cells.Get(1, 0).Value = "Reasons of difference (+/-) (Bi+Bii+Biii)"
        Me.SprScheduleR_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.SystemColors.Control
        Me.SprScheduleR_Sheet1.Cells.Get(1, 1).Formula = "SUM(R[1]C:R[3]C)"
        Me.SprScheduleR_Sheet1.Cells.Get(1, 1).Locked = True
        Me.SprScheduleR_Sheet1.Cells.Get(1, 1).Value = 0R
        Me.SprScheduleR_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.SystemColors.Control
        Me.SprScheduleR_Sheet1.Cells.Get(1, 2).Formula = "SUM(R[1]C:R[3]C)"
        Me.SprScheduleR_Sheet1.Cells.Get(1, 2).Locked = True
        Me.SprScheduleR_Sheet1.Cells.Get(1, 2).Value = 0R
        Me.SprScheduleR_Sheet1.Cells.Get(1, 3).BackColor = System.Drawing.SystemColors.Control
        Me.SprScheduleR_Sheet1.Cells.Get(1, 3).Formula = "SUM(R[1]C:R[3]C)"
        Me.SprScheduleR_Sheet1.Cells.Get(1, 3).Locked = True
        Me.SprScheduleR_Sheet1.Cells.Get(1, 3).Value = 0R
        Me.SprScheduleR_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.SystemColors.Control
        Me.SprScheduleR_Sheet1.Cells.Get(2, 0).Locked = True
        Me.SprScheduleR_Sheet1.Cells.Get(2, 0).Value = "Purchase of fixed asset"
        Me.SprScheduleR_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.SystemColors.Control
        Me.SprScheduleR_Sheet1.Cells.Get(3, 0).Locked = True
        Me.SprScheduleR_Sheet1.Cells.Get(3, 0).Value = "Depreciation"
        Me.SprScheduleR_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.SystemColors.Control
        Me.SprScheduleR_Sheet1.Cells.Get(4, 0).Locked = True
        Me.SprScheduleR_Sheet1.Cells.Get(4, 0).Value = "Any other reason (Please specify)"
        Me.SprScheduleR_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.SystemColors.Control
        TextCellType9.WordWrap = True
        Me.SprScheduleR_Sheet1.Cells.Get(5, 0).CellType = TextCellType9
        Me.SprScheduleR_Sheet1.Cells.Get(5, 0).Locked = True
        Me.SprScheduleR_Sheet1.Cells.Get(5, 0).Value = "C. Closing balance as on 31.03.2023 as per Balance sheet (A+B)"
        Me.SprScheduleR_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.SystemColors.Control
        Me.SprScheduleR_Sheet1.Cells.Get(5, 1).Formula = "R[-5]C+R[-4]C"
        Me.SprScheduleR_Sheet1.Cells.Get(5, 1).Value = 0R
        Me.SprScheduleR_Sheet1.Cells.Get(5, 2).BackColor = System.Drawing.SystemColors.Control
        Me.SprScheduleR_Sheet1.Cells.Get(5, 2).Formula = "R[-5]C+R[-4]C"
        Me.SprScheduleR_Sheet1.Cells.Get(5, 2).Value = 0R
        Me.SprScheduleR_Sheet1.Cells.Get(5, 3).BackColor = System.Drawing.SystemColors.Control
        Me.SprScheduleR_Sheet1.Cells.Get(5, 3).Formula = "R[-5]C+R[-4]C"
        Me.SprScheduleR_Sheet1.Cells.Get(5, 3).Value = 0R
        Me.SprScheduleR_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprScheduleR_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Perticulars"
        Me.SprScheduleR_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprScheduleR_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Corpus out of the donations received for renovation or repair of places notified u/" & _
    "s 80G(2)(b) on or after 01.04.2020"
        Me.SprScheduleR_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprScheduleR_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Other corpus received on or after 01.04.2021"
        Me.SprScheduleR_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprScheduleR_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Corpus other than (a) and (b)"
        Me.SprScheduleR_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = " "
        Me.SprScheduleR_Sheet1.ColumnHeader.Cells.Get(1, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprScheduleR_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "1"
        Me.SprScheduleR_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "2"
        Me.SprScheduleR_Sheet1.ColumnHeader.Cells.Get(1, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprScheduleR_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "3"
        Me.SprScheduleR_Sheet1.ColumnHeader.Rows.Get(0).Height = 96.0!
        Me.SprScheduleR_Sheet1.Columns.Get(0).CellType = TextCellType10
        Me.SprScheduleR_Sheet1.Columns.Get(0).Label = " "
        Me.SprScheduleR_Sheet1.Columns.Get(0).Locked = True
        Me.SprScheduleR_Sheet1.Columns.Get(0).Width = 350.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.FixedPoint = False
        NumberCellType4.MaximumValue = 9999999999999.0R
        NumberCellType4.MinimumValue = -99999999999.0R
        Me.SprScheduleR_Sheet1.Columns.Get(1).CellType = NumberCellType4
        Me.SprScheduleR_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.SprScheduleR_Sheet1.Columns.Get(1).Label = "1"
        Me.SprScheduleR_Sheet1.Columns.Get(1).Width = 236.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.FixedPoint = False
        NumberCellType5.MaximumValue = 9999999999999.0R
        NumberCellType5.MinimumValue = -99999999999.0R
        Me.SprScheduleR_Sheet1.Columns.Get(2).CellType = NumberCellType5
        Me.SprScheduleR_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.SprScheduleR_Sheet1.Columns.Get(2).Label = "2"
        Me.SprScheduleR_Sheet1.Columns.Get(2).Width = 156.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.FixedPoint = False
        NumberCellType6.MaximumValue = 9999999999999.0R
        NumberCellType6.MinimumValue = -99999999999.0R
        Me.SprScheduleR_Sheet1.Columns.Get(3).CellType = NumberCellType6
        Me.SprScheduleR_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.SprScheduleR_Sheet1.Columns.Get(3).Label = "3"
        Me.SprScheduleR_Sheet1.Columns.Get(3).Locked = False
        Me.SprScheduleR_Sheet1.Columns.Get(3).Width = 149.0!
        Me.SprScheduleR_Sheet1.RowHeader.Cells.Get(0, 0).Value = "A"
        Me.SprScheduleR_Sheet1.RowHeader.Cells.Get(1, 0).Value = "B"
        Me.SprScheduleR_Sheet1.RowHeader.Cells.Get(2, 0).Value = "i)"
        Me.SprScheduleR_Sheet1.RowHeader.Cells.Get(3, 0).Value = "ii)"
        Me.SprScheduleR_Sheet1.RowHeader.Cells.Get(4, 0).Value = "iii)"
        Me.SprScheduleR_Sheet1.RowHeader.Cells.Get(5, 0).Value = "C"
        Me.SprScheduleR_Sheet1.RowHeader.Columns.Default.Resizable = True
        TextCellType11.WordWrap = True
        Me.SprScheduleR_Sheet1.Rows.Get(0).CellType = TextCellType11
        Me.SprScheduleR_Sheet1.Rows.Get(0).Height = 41.0!
        Me.SprScheduleR_Sheet1.Rows.Get(0).Label = "A"
        Me.SprScheduleR_Sheet1.Rows.Get(5).Height = 64.0!
        Me.SprScheduleR_Sheet1.Rows.Get(5).Label = "C"
        Me.SprScheduleR_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Timer1
        '
        Me.Timer1.Interval = 400
        '
        'frmUtilizationOfFund23
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1821, 1055)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmUtilizationOfFund23"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT- Utilization Of Fund  (AOP-Trust)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.picAuditdetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.PartB3.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.pnlOtherDetails.ResumeLayout(False)
        Me.pnlOtherDetails.PerformLayout()
        CType(Me.sprOtherDetails1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprOtherDetails1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRegApprUnderOthITADtls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRegApprUnderOthITADtls_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRegApprUnderITADtls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRegApprUnderITADtls_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprProjectDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprProjectDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.sprSchLNamePY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchLNamePY_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointD_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchK_PointB_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.pnlUtilization.ResumeLayout(False)
        Me.pnlUtilization.PerformLayout()
        Me.pnlDetails.ResumeLayout(False)
        Me.pnlDetails.PerformLayout()
        CType(Me.sprAccumulated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAccumulated_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbER.ResumeLayout(False)
        CType(Me.sprERDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprERDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlD.ResumeLayout(False)
        Me.pnlD.PerformLayout()
        CType(Me.sprScheduleD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprScheduleD_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbEC19.ResumeLayout(False)
        Me.grbEC19.PerformLayout()
        Me.grbAI.ResumeLayout(False)
        Me.grbAI.PerformLayout()
        Me.pnlER.ResumeLayout(False)
        Me.pnlER.PerformLayout()
        CType(Me.sprER20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprER20_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprIncUS10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprIncUS10_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.pnlPartB3.ResumeLayout(False)
        Me.pnlPartB3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.pnlInvestment.ResumeLayout(False)
        Me.pnlInvestment.PerformLayout()
        CType(Me.sprSchKPartB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchKPartB_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchjA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchjA2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartD_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPartB_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchJB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchJB_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.sprVC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprVC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.sprSchduleIE4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchduleIE4_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchduleIE3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchduleIE3_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.pnl115TD.ResumeLayout(False)
        Me.pnl115TD.PerformLayout()
        CType(Me.sprET, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprET_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchLA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchLA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.spr115TD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr115TD_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr115TDDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr115TDDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        CType(Me.spr115BBI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr115BBI_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        CType(Me.sprBalanceSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBalanceSheet_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        CType(Me.SprScheduleR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprScheduleR_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
