Partial Class frm10BBAY2023
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm10BBAY2023))
        Dim TextCellType33 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType23 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType24 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim ComboBoxCellType27 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType34 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType28 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType35 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType29 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType36 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType30 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()


        Me.SprBook14_Sheet1.Columns.Get(3).Label = "5"
        Me.SprBook14_Sheet1.Columns.Get(3).Width = 123.0!
        Me.SprBook14_Sheet1.Columns.Get(4).CellType = TextCellType33
        Me.SprBook14_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprBook14_Sheet1.Columns.Get(4).Label = "6"
        Me.SprBook14_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.SprBook14_Sheet1.Columns.Get(4).Width = 109.0!
        MaskCellType23.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType23.Mask = "##/##/####"
        Me.SprBook14_Sheet1.Columns.Get(5).CellType = MaskCellType23
        Me.SprBook14_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.SprBook14_Sheet1.Columns.Get(5).Label = "7"
        Me.SprBook14_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.SprBook14_Sheet1.Columns.Get(5).Width = 106.0!
        MaskCellType24.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType24.Mask = "##/##/####"
        Me.SprBook14_Sheet1.Columns.Get(6).CellType = MaskCellType24
        Me.SprBook14_Sheet1.Columns.Get(6).Label = "8"
        Me.SprBook14_Sheet1.Columns.Get(6).Width = 156.0!
        ComboBoxCellType27.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType27.Items = New String() {"Yes", "No"}
        Me.SprBook14_Sheet1.Columns.Get(7).CellType = ComboBoxCellType27
        Me.SprBook14_Sheet1.Columns.Get(7).Label = "9"
        Me.SprBook14_Sheet1.Columns.Get(7).Width = 140.0!
        Me.SprBook14_Sheet1.DefaultStyleName = "Text598"
        Me.SprBook14_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.SprBook14_Sheet1.PrintInfo.ColEnd = 0
        Me.SprBook14_Sheet1.PrintInfo.ColStart = 0
        Me.SprBook14_Sheet1.PrintInfo.PageEnd = 1
        Me.SprBook14_Sheet1.PrintInfo.PageStart = 1
        Me.SprBook14_Sheet1.PrintInfo.RowEnd = 0
        Me.SprBook14_Sheet1.PrintInfo.RowStart = 0
        Me.SprBook14_Sheet1.PrintInfo.ShowShadows = False
        Me.SprBook14_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.SprBook14_Sheet1.RowHeader.Columns.Get(0).Width = 34.0!
        Me.SprBook14_Sheet1.Rows.Get(0).Height = 28.0!
        Me.SprBook14_Sheet1.Rows.Get(1).Height = 27.0!
        Me.SprBook14_Sheet1.Rows.Get(2).Height = 27.0!
        Me.SprBook14_Sheet1.Rows.Get(3).Height = 31.0!
        Me.SprBook14_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'SprMang10a_Sheet1
        '
        Me.SprMang10a_Sheet1.Reset()
        Me.SprMang10a_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.SprMang10a_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprMang10a_Sheet1.ColumnCount = 8
        Me.SprMang10a_Sheet1.RowCount = 2
        Me.SprMang10a_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprMang10a_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of person"
        Me.SprMang10a_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Relation"
        Me.SprMang10a_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "% Of shareholding in case of shareholder"
        Me.SprMang10a_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Unique Identification Number"
        Me.SprMang10a_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "ID Code"
        Me.SprMang10a_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprMang10a_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Address"
        Me.SprMang10a_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprMang10a_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Whether there is any change in relation during previous year of audit Yes/No"
        Me.SprMang10a_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "If yes, specify the change"
        Me.SprMang10a_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SprMang10a_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.SprMang10a_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SprMang10a_Sheet1.ColumnHeader.Rows.Get(0).Height = 52.0!
        Me.SprMang10a_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        TextCellType34.MaxLength = 500
        TextCellType34.Multiline = True
        TextCellType34.WordWrap = True
        Me.SprMang10a_Sheet1.Columns.Get(0).CellType = TextCellType34
        Me.SprMang10a_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprMang10a_Sheet1.Columns.Get(0).Label = "Name of person"
        Me.SprMang10a_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.SprMang10a_Sheet1.Columns.Get(0).Width = 206.0!
        ComboBoxCellType28.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType28.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType28.ItemData = New String() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"}
        ComboBoxCellType28.Items = New String() {"Author", "Founder", "Settlor", "Trustee", "Members of society", "Members of the Governing Council", "Director", "Shareholders holding of 5% or more of shareholding", "Office Bearer s", "Others"}
        Me.SprMang10a_Sheet1.Columns.Get(1).CellType = ComboBoxCellType28
        Me.SprMang10a_Sheet1.Columns.Get(1).Label = "Relation"
        Me.SprMang10a_Sheet1.Columns.Get(1).Width = 143.0!
        NumberCellType9.DecimalPlaces = 2
        NumberCellType9.MaximumValue = 100.0R
        NumberCellType9.MinimumValue = 0.0R
        Me.SprMang10a_Sheet1.Columns.Get(2).CellType = NumberCellType9
        Me.SprMang10a_Sheet1.Columns.Get(2).Label = "% Of shareholding in case of shareholder"
        Me.SprMang10a_Sheet1.Columns.Get(2).Width = 171.0!
        Me.SprMang10a_Sheet1.Columns.Get(3).CellType = TextCellType35
        Me.SprMang10a_Sheet1.Columns.Get(3).Label = "Unique Identification Number"
        Me.SprMang10a_Sheet1.Columns.Get(3).Width = 171.0!
        ComboBoxCellType29.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType29.ItemData = New String() {"1", "2", "3", "4", "5", "6", "7"}
        ComboBoxCellType29.Items = New String() {"PAN", "Aadhar number", "Taxpayer identification Number of the country where the person resides", "Passport number", "Elector's photo identity number", "Driving License number", "Ration card number"}
        Me.SprMang10a_Sheet1.Columns.Get(4).CellType = ComboBoxCellType29
        Me.SprMang10a_Sheet1.Columns.Get(4).Label = "ID Code"
        Me.SprMang10a_Sheet1.Columns.Get(4).Width = 125.0!
        TextCellType36.MaxLength = 500
        TextCellType36.Multiline = True
        TextCellType36.WordWrap = True
        Me.SprMang10a_Sheet1.Columns.Get(5).CellType = TextCellType36
        Me.SprMang10a_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprMang10a_Sheet1.Columns.Get(5).Label = "Address"
        Me.SprMang10a_Sheet1.Columns.Get(5).Width = 167.0!
        ComboBoxCellType30.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType30.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType30.ItemData = New String() {"Y", "N"}
        ComboBoxCellType30.Items = New String() {"Yes", "No"}
        Me.SprMang10a_Sheet1.Columns.Get(6).CellType = ComboBoxCellType30
        Me.SprMang10a_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprMang10a_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprMang10a_Sheet1.Columns.Get(6).Label = "Whether there is any change in relation during previous year of audit Yes/No"
        Me.SprMang10a_Sheet1.Columns.Get(6).Width = 109.0!
        Me.SprMang10a_Sheet1.Columns.Get(7).CellType = TextCellType37
        Me.SprMang10a_Sheet1.Columns.Get(7).Label = "If yes, specify the change"
        Me.SprMang10a_Sheet1.Columns.Get(7).Width = 163.0!
        Me.SprMang10a_Sheet1.DefaultStyleName = "Text407"
        Me.SprMang10a_Sheet1.Protect = False
        Me.SprMang10a_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.SprMang10a_Sheet1.RowHeader.Columns.Get(0).Width = 21.0!
        Me.SprMang10a_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.SprMang10a_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.SprMang10a_Sheet1.Rows.Get(0).Height = 27.0!
        Me.SprMang10a_Sheet1.Rows.Get(1).Height = 25.0!
        Me.SprMang10a_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.SprMang10a_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.SprMang10a_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'SprReg13iv_Sheet1
        '
        Me.SprReg13iv_Sheet1.Reset()
        Me.SprReg13iv_Sheet1.SheetName = ""
        '
        'frm10BBAY2023
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1923, 1055)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frm10BBAY2023"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.sprManagement2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuSpread.ResumeLayout(False)
        CType(Me.sprManagement2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprManagement1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprManagement1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()

        CType(Me.sprSch40A3A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSch40A3A_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()

        CType(Me.sprSch40A3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSch40A3_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()



        CType(Me.sprSchTDSdisallowB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchTDSdisallowB_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()

        CType(Me.sprSchTDSdisallowA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchTDSdisallowA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()

        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage16.PerformLayout()
        CType(Me.SprSpecifyPers41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprSpecifyPers41_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()

        Me.TabPage17.ResumeLayout(False)
        Me.TabPage17.PerformLayout()

        CType(Me.sprSchInterestTDSTCS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchInterestTDSTCS_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprStateTDSTCS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprStateTDSTCS_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchTDSTCS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchTDSTCS_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()


        Me.TabPage7.ResumeLayout(False)

        CType(Me.sprError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprError_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()

        CType(Me.sprBusinesscode_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()

        CType(Me.SprBook14_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprMang10a_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprReg13iv_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()

        Me.ResumeLayout(False)

    End Sub


End Class
