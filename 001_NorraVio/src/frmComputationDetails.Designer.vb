<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmComputationDetails
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim NamedStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color379", "DataAreaDefault")
        Dim NamedStyle10 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text575", "DataAreaDefault")
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle11 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text699")
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle12 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Mask750")
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim NamedStyle13 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ComboEx796")
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NamedStyle14 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Percent883")
        Dim PercentCellType1 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType()
        Dim NamedStyle15 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Number955")
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.sprComputationReport = New FarPoint.Win.Spread.FpSpread()
        Me.sprComputationReport_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblName = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblOthMsg = New System.Windows.Forms.Label()
        CType(Me.sprComputationReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprComputationReport_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'sprComputationReport
        '
        Me.sprComputationReport.About = "3.0.2004.2005"
        Me.sprComputationReport.AccessibleDescription = "sprComputationReport, Sheet1, Row 0, Column 0, Income From Salary"
        Me.sprComputationReport.BackColor = System.Drawing.Color.Transparent
        Me.sprComputationReport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprComputationReport.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprComputationReport.EditModeReplace = True
        Me.sprComputationReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComputationReport.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprComputationReport.Location = New System.Drawing.Point(3, 3)
        Me.sprComputationReport.Name = "sprComputationReport"
        NamedStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle9.Parent = "DataAreaDefault"
        TextCellType4.MaxLength = 60
        NamedStyle10.CellType = TextCellType4
        NamedStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        NamedStyle10.Parent = "DataAreaDefault"
        TextCellType5.MaxLength = 75
        NamedStyle11.CellType = TextCellType5
        NamedStyle11.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle11.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "UUUUU####U"
        NamedStyle12.CellType = MaskCellType1
        NamedStyle12.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle12.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ComboBoxCellType1.AutoSearch = FarPoint.Win.AutoSearch.MultipleCharacter
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"Y", "N"}
        ComboBoxCellType1.MaxDrop = 6
        ComboBoxCellType1.MaxLength = 150
        NamedStyle13.CellType = ComboBoxCellType1
        NamedStyle13.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle13.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        PercentCellType1.DecimalPlaces = 2
        PercentCellType1.DecimalSeparator = "."
        PercentCellType1.FixedPoint = True
        PercentCellType1.MaximumValue = 9999.99R
        PercentCellType1.MinimumValue = -9999.99R
        NamedStyle14.CellType = PercentCellType1
        NamedStyle14.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle14.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.DecimalSeparator = "."
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999.0R
        NumberCellType1.Separator = ","
        NumberCellType1.ShowSeparator = True
        NamedStyle15.CellType = NumberCellType1
        NamedStyle15.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle15.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprComputationReport.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle9, NamedStyle10, NamedStyle11, NamedStyle12, NamedStyle13, NamedStyle14, NamedStyle15})
        Me.sprComputationReport.RetainSelectionBlock = False
        Me.sprComputationReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprComputationReport.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprComputationReport_Sheet1})
        Me.sprComputationReport.Size = New System.Drawing.Size(587, 576)
        Me.sprComputationReport.TabIndex = 118
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprComputationReport.TextTipAppearance = TipAppearance2
        Me.sprComputationReport.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprComputationReport.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprComputationReport_Sheet1
        '
        Me.sprComputationReport_Sheet1.Reset()
        Me.sprComputationReport_Sheet1.SheetName = "Sheet1"
        Me.sprComputationReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprComputationReport_Sheet1.ColumnCount = 3
        Me.sprComputationReport_Sheet1.RowCount = 29
        Me.sprComputationReport_Sheet1.Cells.Get(0, 0).Value = "Income From Salary"
        Me.sprComputationReport_Sheet1.Cells.Get(1, 0).Value = "Income From House Property"
        TextCellType6.MaxLength = 500
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprComputationReport_Sheet1.Cells.Get(2, 0).CellType = TextCellType6
        Me.sprComputationReport_Sheet1.Cells.Get(2, 0).Value = "Profit and Gains From Business "
        Me.sprComputationReport_Sheet1.Cells.Get(3, 0).Value = "Profit and Gains From Speculative Business            "
        Me.sprComputationReport_Sheet1.Cells.Get(4, 0).Value = "Profit and Gains From Specified Business              "
        Me.sprComputationReport_Sheet1.Cells.Get(5, 0).Value = "STCG @ 15%"
        Me.sprComputationReport_Sheet1.Cells.Get(6, 0).Value = "STCG @ 30%"
        Me.sprComputationReport_Sheet1.Cells.Get(7, 0).Value = "STCG @ Applicable Rate"
        Me.sprComputationReport_Sheet1.Cells.Get(8, 0).Value = "LTCG @ 10%"
        Me.sprComputationReport_Sheet1.Cells.Get(9, 0).Value = "LTCG @ 20%"
        Me.sprComputationReport_Sheet1.Cells.Get(10, 0).Value = "From Sources Other than From Owning Race Horses "
        Me.sprComputationReport_Sheet1.Cells.Get(11, 0).Value = "Income Chargable at Special Rate "
        Me.sprComputationReport_Sheet1.Cells.Get(12, 0).Value = "From Owning and Maintaining Race Horses "
        Me.sprComputationReport_Sheet1.Cells.Get(13, 0).Value = "Loss of Current Year Adjusted"
        Me.sprComputationReport_Sheet1.Cells.Get(14, 0).Value = "Gross Total Income "
        Me.sprComputationReport_Sheet1.Cells.Get(15, 0).Value = "Income Chargeable to Tax at Special Rates"
        Me.sprComputationReport_Sheet1.Cells.Get(16, 0).Value = "Total Deduction Under Chapter VIA"
        Me.sprComputationReport_Sheet1.Cells.Get(17, 0).Value = "Total Income after Deductions"
        Me.sprComputationReport_Sheet1.Cells.Get(18, 0).Value = "Agricultural Income"
        Me.sprComputationReport_Sheet1.Cells.Get(19, 0).Value = "Aggregate Income"
        Me.sprComputationReport_Sheet1.Cells.Get(20, 0).Value = "Losses in Current Year to be Carried Forward"
        Me.sprComputationReport_Sheet1.Cells.Get(21, 0).Value = "Aggregate Income Tax Liability"
        Me.sprComputationReport_Sheet1.Cells.Get(22, 0).Value = "Total TDS"
        Me.sprComputationReport_Sheet1.Cells.Get(23, 0).Value = "Total TCS"
        Me.sprComputationReport_Sheet1.Cells.Get(24, 0).Value = "Advance Tax"
        Me.sprComputationReport_Sheet1.Cells.Get(25, 0).Value = "Self Assessment Tax"
        Me.sprComputationReport_Sheet1.Cells.Get(26, 0).Value = "Total Tax Paid"
        Me.sprComputationReport_Sheet1.Cells.Get(26, 1).Formula = "R[-4]C+R[-3]C+R[-2]C+R[-1]C"
        Me.sprComputationReport_Sheet1.Cells.Get(26, 1).Value = 0
        Me.sprComputationReport_Sheet1.Cells.Get(27, 0).Value = "Tax Payable"
        Me.sprComputationReport_Sheet1.Cells.Get(28, 0).Value = "Refund"
        Me.sprComputationReport_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComputationReport_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Reporting Head"
        Me.sprComputationReport_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComputationReport_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "As Per Computation"
        Me.sprComputationReport_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComputationReport_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "As Per ITR"
        Me.sprComputationReport_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprComputationReport_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprComputationReport_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprComputationReport_Sheet1.ColumnHeader.Rows.Get(0).Height = 26.0!
        Me.sprComputationReport_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprComputationReport_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprComputationReport_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprComputationReport_Sheet1.Columns.Get(0).Label = "Reporting Head"
        Me.sprComputationReport_Sheet1.Columns.Get(0).Locked = False
        Me.sprComputationReport_Sheet1.Columns.Get(0).Width = 299.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        NumberCellType2.ShowSeparator = True
        Me.sprComputationReport_Sheet1.Columns.Get(1).CellType = NumberCellType2
        Me.sprComputationReport_Sheet1.Columns.Get(1).Label = "As Per Computation"
        Me.sprComputationReport_Sheet1.Columns.Get(1).Locked = True
        Me.sprComputationReport_Sheet1.Columns.Get(1).Width = 127.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        NumberCellType3.ShowSeparator = True
        Me.sprComputationReport_Sheet1.Columns.Get(2).CellType = NumberCellType3
        Me.sprComputationReport_Sheet1.Columns.Get(2).Label = "As Per ITR"
        Me.sprComputationReport_Sheet1.Columns.Get(2).Locked = True
        Me.sprComputationReport_Sheet1.Columns.Get(2).Width = 127.0!
        Me.sprComputationReport_Sheet1.DefaultStyleName = "Text575"
        Me.sprComputationReport_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprComputationReport_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprComputationReport_Sheet1.RowHeader.Columns.Get(0).Width = 26.0!
        Me.sprComputationReport_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprComputationReport_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprComputationReport_Sheet1.Rows.Default.Height = 18.0!
        Me.sprComputationReport_Sheet1.Rows.Get(0).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(1).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(2).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(3).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(4).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(5).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(6).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(7).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(8).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(9).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(10).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(11).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(12).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(13).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(13).Visible = False
        Me.sprComputationReport_Sheet1.Rows.Get(14).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(14).Visible = False
        Me.sprComputationReport_Sheet1.Rows.Get(15).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(15).Visible = False
        Me.sprComputationReport_Sheet1.Rows.Get(16).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(17).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(18).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(19).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(20).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(21).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(22).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(23).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(24).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(25).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(26).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(27).Height = 21.0!
        Me.sprComputationReport_Sheet1.Rows.Get(28).Height = 21.0!
        Me.sprComputationReport_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprComputationReport_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprComputationReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(415, 586)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(39, 13)
        Me.lblName.TabIndex = 122
        Me.lblName.Text = "Label1"
        Me.lblName.Visible = False
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(308, 581)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 123
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreview.Location = New System.Drawing.Point(228, 581)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(75, 23)
        Me.btnPreview.TabIndex = 124
        Me.btnPreview.Text = "&Print"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblOthMsg)
        Me.Panel1.Controls.Add(Me.btnPreview)
        Me.Panel1.Controls.Add(Me.sprComputationReport)
        Me.Panel1.Controls.Add(Me.lblName)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(894, 614)
        Me.Panel1.TabIndex = 125
        '
        'lblOthMsg
        '
        Me.lblOthMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOthMsg.ForeColor = System.Drawing.Color.Maroon
        Me.lblOthMsg.Location = New System.Drawing.Point(596, 25)
        Me.lblOthMsg.Name = "lblOthMsg"
        Me.lblOthMsg.Size = New System.Drawing.Size(286, 554)
        Me.lblOthMsg.TabIndex = 125
        '
        'frmComputationDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(894, 614)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmComputationDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Computation Details"
        CType(Me.sprComputationReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprComputationReport_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sprComputationReport As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprComputationReport_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblOthMsg As System.Windows.Forms.Label
End Class
