Partial Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmITR1U_20))
        Dim TextCellType163 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType164 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NamedStyle17 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color421", "DataAreaDefault")
        Dim NamedStyle18 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text511", "DataAreaDefault")
        Dim TextCellType165 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle19 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color601")
        Dim NamedStyle20 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text673")
        Dim TextCellType166 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType167 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()

        Me.sprITRUTxPayment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprITRUTxPayment_Sheet1.ColumnCount = 4
        Me.sprITRUTxPayment_Sheet1.RowCount = 3
        Me.sprITRUTxPayment_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "BSR Code"
        Me.sprITRUTxPayment_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Payment Date"
        Me.sprITRUTxPayment_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Serial No. of Challan"
        Me.sprITRUTxPayment_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount"
        Me.sprITRUTxPayment_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUTxPayment_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprITRUTxPayment_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        TextCellType163.MaxLength = 7
        Me.sprITRUTxPayment_Sheet1.Columns.Get(0).CellType = TextCellType163
        Me.sprITRUTxPayment_Sheet1.Columns.Get(0).Label = "BSR Code"
        Me.sprITRUTxPayment_Sheet1.Columns.Get(0).Width = 110.0!
        MaskCellType7.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType7.Mask = "##/##/####"
        Me.sprITRUTxPayment_Sheet1.Columns.Get(1).CellType = MaskCellType7
        Me.sprITRUTxPayment_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprITRUTxPayment_Sheet1.Columns.Get(1).Label = "Payment Date"
        Me.sprITRUTxPayment_Sheet1.Columns.Get(1).Width = 99.0!
        TextCellType164.MaxLength = 5
        Me.sprITRUTxPayment_Sheet1.Columns.Get(2).CellType = TextCellType164
        Me.sprITRUTxPayment_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprITRUTxPayment_Sheet1.Columns.Get(2).Label = "Serial No. of Challan"
        Me.sprITRUTxPayment_Sheet1.Columns.Get(2).Width = 118.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = 0.0R
        Me.sprITRUTxPayment_Sheet1.Columns.Get(3).CellType = NumberCellType7
        Me.sprITRUTxPayment_Sheet1.Columns.Get(3).Label = "Amount"
        Me.sprITRUTxPayment_Sheet1.Columns.Get(3).Width = 139.0!
        Me.sprITRUTxPayment_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        CType(Me.sprITRUTxPayment_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprITRUTxPayment_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUTxPayment_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprITRUTxPayment_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprITRUTxPayment_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprITRUTxPayment_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.sprITRUTxPayment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1

        Me.txtITRU140B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtITRU140B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtITRU140B.Location = New System.Drawing.Point(745, 209)
        Me.txtITRU140B.Margin = New System.Windows.Forms.Padding(4)
        Me.txtITRU140B.Name = "txtITRU140B"
        Me.txtITRU140B.ReadOnly = True
        Me.txtITRU140B.Size = New System.Drawing.Size(201, 23)
        Me.txtITRU140B.TabIndex = 154
        Me.txtITRU140B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label173.Location = New System.Drawing.Point(35, 458)
        Me.Label173.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(640, 40)
        Me.Label173.TabIndex = 158
        Me.Label173.Text = "15.Relief u/s 89 which is not claimed in earlier return [relief for the same is not to be " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "allowed under section 140B(2)]"
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label174.Location = New System.Drawing.Point(35, 423)
        Me.Label174.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(498, 20)
        Me.Label174.TabIndex = 157
        Me.Label174.Text = "Credit for above is not to be allowed again under section 140B(2) "
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label175.Location = New System.Drawing.Point(29, 17)
        Me.Label175.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(377, 20)
        Me.Label175.TabIndex = 156
        Me.Label175.Text = "TAX PAYMENTS (ONLY as per Updated Return) "
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label176.Location = New System.Drawing.Point(31, 53)
        Me.Label176.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(412, 20)
        Me.Label176.TabIndex = 153
        Me.Label176.Text = "Details of payments of tax on updated return u/s 140B"
        '
        'Label177
        '
        Me.Label177.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label177.Location = New System.Drawing.Point(35, 245)
        Me.Label177.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(912, 50)
        Me.Label177.TabIndex = 152
        Me.Label177.Text = resources.GetString("Label177.Text")
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label125)
        Me.TabPage7.Controls.Add(Me.sprValidation)
        Me.TabPage7.Location = New System.Drawing.Point(124, 4)
        Me.TabPage7.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage7.Size = New System.Drawing.Size(1243, 655)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Validation Report"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label125
        '
        Me.Label125.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label125.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label125.Location = New System.Drawing.Point(9, 10)
        Me.Label125.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label125.Name = "Label125"
        Me.Label125.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label125.Size = New System.Drawing.Size(1152, 31)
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
        Me.sprValidation.Location = New System.Drawing.Point(8, 49)
        Me.sprValidation.Margin = New System.Windows.Forms.Padding(4)
        Me.sprValidation.Name = "sprValidation"
        NamedStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle17.Parent = "DataAreaDefault"
        TextCellType165.MaxLength = 60
        NamedStyle18.CellType = TextCellType165
        NamedStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle18.Parent = "DataAreaDefault"
        NamedStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        NamedStyle19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType166.MaxLength = 500
        TextCellType166.Multiline = True
        NamedStyle20.CellType = TextCellType166
        NamedStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        NamedStyle20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle20.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle20.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprValidation.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle17, NamedStyle18, NamedStyle19, NamedStyle20})
        Me.sprValidation.RetainSelectionBlock = False
        Me.sprValidation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprValidation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprValidation_Sheet1})
        Me.sprValidation.Size = New System.Drawing.Size(1161, 642)
        Me.sprValidation.TabIndex = 116
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprValidation.TextTipAppearance = TipAppearance5
        Me.sprValidation.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprValidation.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprValidation_Sheet1
        '
        Me.sprValidation_Sheet1.Reset()
        Me.sprValidation_Sheet1.SheetName = "Sheet1"
        Me.sprValidation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprValidation_Sheet1.ColumnCount = 1
        Me.sprValidation_Sheet1.RowCount = 50
        Me.sprValidation_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "  "
        TextCellType167.Multiline = True
        TextCellType167.WordWrap = True
        Me.sprValidation_Sheet1.Columns.Get(0).CellType = TextCellType167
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
        'frmITR1U_20
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1371, 750)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmITR1U_20"
        Me.Text = "Form-ITR1_U"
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
        CType(Me.sprOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuOption.ResumeLayout(False)
        CType(Me.sprOS_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSalAllowance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSalAllowance_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.sprExemptIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprExemptIncome_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchDI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSchDI_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDeduction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDeduction_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        CType(Me.spr80GGA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr80GGA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        CType(Me.sprITRUReturn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprITRUReturn_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprITRUReasons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprITRUReasons_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        CType(Me.sprITRUTxPayment2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprITRUTxPayment2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprITRUTxPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprITRUTxPayment_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        CType(Me.sprValidation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprValidation_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
