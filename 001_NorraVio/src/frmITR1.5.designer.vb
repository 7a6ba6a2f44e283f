Partial Class frmITR1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color421", "DataAreaDefault")
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text511", "DataAreaDefault")
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color601")
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text673")
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr80GA.TextTipAppearance = TipAppearance1
        Me.spr80GA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr80GA.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr80GA_Sheet1.Reset()
        Me.spr80GA_Sheet1.SheetName = "Sheet1"
        Me.spr80GA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr80GA_Sheet1.ColumnCount = 8
        Me.spr80GA_Sheet1.RowCount = 3
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Donee"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Address"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "City/Town/District"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "State"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Pincode"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PAN of Donee"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount of donation"
        Me.spr80GA_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Eligible Amount of donation"
        Me.spr80GA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GA_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spr80GA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.spr80GA_Sheet1.ColumnHeader.Rows.Get(0).Height = 31.0!
        Me.spr80GA_Sheet1.Columns.Get(0).Label = "Name of Donee"
        Me.spr80GA_Sheet1.Columns.Get(0).Width = 142.0!
        Me.spr80GA_Sheet1.Columns.Get(1).Label = "Address"
        Me.spr80GA_Sheet1.Columns.Get(1).Width = 134.0!
        Me.spr80GA_Sheet1.Columns.Get(2).Label = "City/Town/District"
        Me.spr80GA_Sheet1.Columns.Get(2).Width = 101.0!
        Me.spr80GA_Sheet1.Columns.Get(3).Label = "State"
        Me.spr80GA_Sheet1.Columns.Get(3).Width = 113.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "######"
        Me.spr80GA_Sheet1.Columns.Get(4).CellType = MaskCellType1
        Me.spr80GA_Sheet1.Columns.Get(4).Label = "Pincode"
        Me.spr80GA_Sheet1.Columns.Get(4).Width = 54.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "UUUUU####U"
        Me.spr80GA_Sheet1.Columns.Get(5).CellType = MaskCellType2
        Me.spr80GA_Sheet1.Columns.Get(5).Label = "PAN of Donee"
        Me.spr80GA_Sheet1.Columns.Get(5).Width = 83.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = 0.0R
        Me.spr80GA_Sheet1.Columns.Get(6).CellType = NumberCellType3
        Me.spr80GA_Sheet1.Columns.Get(6).Label = "Amount of donation"
        Me.spr80GA_Sheet1.Columns.Get(6).Width = 95.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = 0.0R
        Me.spr80GA_Sheet1.Columns.Get(7).CellType = NumberCellType4
        Me.spr80GA_Sheet1.Columns.Get(7).Label = "Eligible Amount of donation"
        Me.spr80GA_Sheet1.Columns.Get(7).Width = 95.0!
        Me.spr80GA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.spr80GA_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.spr80GA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.spr80GA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.spr80GA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.spr80GA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(150, 543)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(161, 15)
        Me.Label84.TabIndex = 9
        Me.Label84.Text = "E.Total donations[A+B+C+D]"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(4, 420)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(350, 15)
        Me.Label83.TabIndex = 8
        Me.Label83.Text = "D.Donation entitled for 50% deduction subject to qualifying limit"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(4, 282)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(362, 15)
        Me.Label82.TabIndex = 7
        Me.Label82.Text = "C.Donations entitled for 100% deduction subject to qualifying limit"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(4, 142)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(336, 15)
        Me.Label81.TabIndex = 6
        Me.Label81.Text = "B.Donation entitled for 50% deduction without qualifying limit"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(10, 18)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(348, 15)
        Me.Label80.TabIndex = 5
        Me.Label80.Text = "A.Donations entitled for 100% deduction without qualifying limit"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label125)
        Me.TabPage7.Controls.Add(Me.sprValidation)
        Me.TabPage7.Location = New System.Drawing.Point(124, 4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(888, 634)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Validation Report"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label125
        '
        Me.Label125.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label125.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label125.Location = New System.Drawing.Point(7, 8)
        Me.Label125.Name = "Label125"
        Me.Label125.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label125.Size = New System.Drawing.Size(864, 25)
        Me.Label125.TabIndex = 117
        Me.Label125.Text = "Validation"
        '
        'sprValidation
        '
        Me.sprValidation.About = "3.0.2004.2005"
        Me.sprValidation.AccessibleDescription = "sprValidation, Sheet1, Row 0, Column 0, "
        Me.sprValidation.BackColor = System.Drawing.Color.Transparent
        Me.sprValidation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprValidation.EditModeReplace = True
        Me.sprValidation.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprValidation.Location = New System.Drawing.Point(6, 40)
        Me.sprValidation.Name = "sprValidation"
        NamedStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle1.Parent = "DataAreaDefault"
        TextCellType1.MaxLength = 60
        NamedStyle2.CellType = TextCellType1
        NamedStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle2.Parent = "DataAreaDefault"
        NamedStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        NamedStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType2.MaxLength = 500
        TextCellType2.Multiline = True
        NamedStyle4.CellType = TextCellType2
        NamedStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        NamedStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprValidation.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4})
        Me.sprValidation.RetainSelectionBlock = False
        Me.sprValidation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprValidation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprValidation_Sheet1})
        Me.sprValidation.Size = New System.Drawing.Size(871, 522)
        Me.sprValidation.TabIndex = 116
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprValidation.TextTipAppearance = TipAppearance2
        Me.sprValidation.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprValidation.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprValidation_Sheet1
        '
        Me.sprValidation_Sheet1.Reset()
        Me.sprValidation_Sheet1.SheetName = "Sheet1"
        Me.sprValidation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprValidation_Sheet1.ColumnCount = 1
        Me.sprValidation_Sheet1.RowCount = 50
        Me.sprValidation_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "  "
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprValidation_Sheet1.Columns.Get(0).CellType = TextCellType3
        Me.sprValidation_Sheet1.Columns.Get(0).Label = "  "
        Me.sprValidation_Sheet1.Columns.Get(0).Width = 814.0!
        CType(Me.sprValidation_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprValidation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.LemonChiffon
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.OwnerDraw = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'frmITR1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1016, 713)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "frmITR1"
        Me.Text = "Form-ITR1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PicDSC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picValidateXML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicFillFrmComputation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicNonEReturnAckno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicValidateData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicUploadReturn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicImportXML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicGenerateXML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ITRTab.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.sprDeduction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuOption.ResumeLayout(False)
        CType(Me.sprDeduction_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.sprExemptIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprExemptIncome_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.sprSchBA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchBA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.sprTDS26QC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTDS26QC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTCS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTCS_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTxPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTxPayment_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTDS16A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTDS16A_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTDS16AB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTDS16AB_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.sprPreviewTDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPreviewTDS_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.spr80GD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80GD_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80GC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80GC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80GB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80GB_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80GA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80GA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        CType(Me.sprValidation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprValidation_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
