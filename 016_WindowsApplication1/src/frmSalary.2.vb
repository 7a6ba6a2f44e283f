Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.IO
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocToPDFConverter
Imports Syncfusion.Pdf


Partial Public Class frmSalary
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim PercentCellType1 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim PercentCellType2 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim PercentCellType3 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim PercentCellType4 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim PercentCellType5 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim PercentCellType6 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim ComboBoxCellType10 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        'sprCompensation_Sheet1
        '
        Me.sprCompensation_Sheet1.Cells.Get(5, 2).Formula = "IF(R[-2]C-R[-1]C>0,R[-2]C-R[-1]C,0)"
        Me.sprCompensation_Sheet1.Cells.Get(5, 2).Value = 0.0R
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        NumberCellType3.ShowSeparator = True
        Me.sprCompensation_Sheet1.Cells.Get(5, 3).CellType = NumberCellType3
        Me.sprCompensation_Sheet1.Cells.Get(5, 3).Formula = "IF(R[-2]C-R[-1]C>0,R[-2]C-R[-1]C,0)"
        Me.sprCompensation_Sheet1.Cells.Get(5, 3).Value = 0.0R
        Me.sprCompensation_Sheet1.Cells.Get(6, 0).Value = "Add: Surcharge"
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        NumberCellType4.ShowSeparator = True
        Me.sprCompensation_Sheet1.Cells.Get(6, 1).CellType = NumberCellType4
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        NumberCellType5.ShowSeparator = True
        Me.sprCompensation_Sheet1.Cells.Get(6, 2).CellType = NumberCellType5
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        NumberCellType6.ShowSeparator = True
        Me.sprCompensation_Sheet1.Cells.Get(6, 3).CellType = NumberCellType6
        Me.sprCompensation_Sheet1.Cells.Get(7, 0).Value = "Education Cess"
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        NumberCellType7.ShowSeparator = True
        Me.sprCompensation_Sheet1.Cells.Get(7, 1).CellType = NumberCellType7
        Me.sprCompensation_Sheet1.Cells.Get(7, 1).Formula = "(R[-2]C+R[-1]C)*0.03"
        Me.sprCompensation_Sheet1.Cells.Get(7, 1).Value = 0.0R
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        NumberCellType8.ShowSeparator = True
        Me.sprCompensation_Sheet1.Cells.Get(7, 2).CellType = NumberCellType8
        Me.sprCompensation_Sheet1.Cells.Get(7, 2).Formula = "(R[-2]C+R[-1]C)*0.03"
        Me.sprCompensation_Sheet1.Cells.Get(7, 2).Value = 0.0R
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999999.0R
        NumberCellType9.ShowSeparator = True
        Me.sprCompensation_Sheet1.Cells.Get(7, 3).CellType = NumberCellType9
        Me.sprCompensation_Sheet1.Cells.Get(7, 3).Formula = "(R[-2]C+R[-1]C)*0.03"
        Me.sprCompensation_Sheet1.Cells.Get(7, 3).Value = 0.0R
        Me.sprCompensation_Sheet1.Cells.Get(8, 0).Value = "Tax Payable"
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -99999999999999.0R
        NumberCellType10.ShowSeparator = True
        Me.sprCompensation_Sheet1.Cells.Get(8, 1).CellType = NumberCellType10
        Me.sprCompensation_Sheet1.Cells.Get(8, 1).Formula = "R[-3]C+R[-2]C+R[-1]C"
        Me.sprCompensation_Sheet1.Cells.Get(8, 1).Value = 0.0R
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -99999999999999.0R
        NumberCellType11.ShowSeparator = True
        Me.sprCompensation_Sheet1.Cells.Get(8, 2).CellType = NumberCellType11
        Me.sprCompensation_Sheet1.Cells.Get(8, 2).Formula = "R[-3]C+R[-2]C+R[-1]C"
        Me.sprCompensation_Sheet1.Cells.Get(8, 2).Value = 0.0R
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = -99999999999999.0R
        NumberCellType12.ShowSeparator = True
        Me.sprCompensation_Sheet1.Cells.Get(8, 3).CellType = NumberCellType12
        Me.sprCompensation_Sheet1.Cells.Get(8, 3).Formula = "R[-3]C+R[-2]C+R[-1]C"
        Me.sprCompensation_Sheet1.Cells.Get(8, 3).Value = 0.0R
        Me.sprCompensation_Sheet1.Cells.Get(9, 0).Value = "Average Rate of Tax %"
        PercentCellType1.DecimalPlaces = 2
        Me.sprCompensation_Sheet1.Cells.Get(9, 1).CellType = PercentCellType1
        Me.sprCompensation_Sheet1.Cells.Get(9, 1).Formula = "IF(R[-7]C=0,0,R[-1]C/R[-7]C)"
        Me.sprCompensation_Sheet1.Cells.Get(9, 1).Value = 0.0R
        PercentCellType2.DecimalPlaces = 2
        Me.sprCompensation_Sheet1.Cells.Get(9, 2).CellType = PercentCellType2
        Me.sprCompensation_Sheet1.Cells.Get(9, 2).Formula = "IF(R[-7]C=0,0,R[-1]C/R[-7]C)"
        Me.sprCompensation_Sheet1.Cells.Get(9, 2).Value = 0.0R
        PercentCellType3.DecimalPlaces = 2
        Me.sprCompensation_Sheet1.Cells.Get(9, 3).CellType = PercentCellType3
        Me.sprCompensation_Sheet1.Cells.Get(9, 3).Formula = "IF(R[-7]C=0,0,R[-1]C/R[-7]C)"
        Me.sprCompensation_Sheet1.Cells.Get(9, 3).Value = 0.0R
        Me.sprCompensation_Sheet1.Cells.Get(10, 0).Value = "Average of the average Rate of Tax"
        PercentCellType4.DecimalPlaces = 2
        PercentCellType4.MaximumValue = 999999999.99R
        Me.sprCompensation_Sheet1.Cells.Get(10, 1).CellType = PercentCellType4
        PercentCellType5.DecimalPlaces = 2
        Me.sprCompensation_Sheet1.Cells.Get(10, 2).CellType = PercentCellType5
        Me.sprCompensation_Sheet1.Cells.Get(10, 2).Formula = "(R[-1]C[-1]+R[-1]C+R[-1]C[1])/3"
        Me.sprCompensation_Sheet1.Cells.Get(10, 2).Value = 0.0R
        PercentCellType6.DecimalPlaces = 2
        PercentCellType6.MaximumValue = 999999999.99R
        Me.sprCompensation_Sheet1.Cells.Get(10, 3).CellType = PercentCellType6
        Me.sprCompensation_Sheet1.Cells.Get(11, 0).Value = "Tax on Taxable compensation / Gratuity by applying average Rate of Tax"
        NumberCellType13.DecimalPlaces = 2
        NumberCellType13.MaximumValue = 99999999999.99R
        NumberCellType13.MinimumValue = -9999999999.9R
        Me.sprCompensation_Sheet1.Cells.Get(11, 1).CellType = NumberCellType13
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 9999999999.0R
        NumberCellType14.MinimumValue = -9999999999999.0R
        Me.sprCompensation_Sheet1.Cells.Get(11, 2).CellType = NumberCellType14
        Me.sprCompensation_Sheet1.Cells.Get(11, 2).Formula = "(R[-10]C[-1]+R[-10]C+R[-10]C[1])*R[-1]C"
        Me.sprCompensation_Sheet1.Cells.Get(11, 2).Value = 0.0R
        NumberCellType15.DecimalPlaces = 2
        NumberCellType15.MaximumValue = 99999999999.99R
        NumberCellType15.MinimumValue = -9999999999.9R
        Me.sprCompensation_Sheet1.Cells.Get(11, 3).CellType = NumberCellType15
        '
        'sprCompensation_Sheet1
        '
        Me.sprCompensation_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 3
        Me.sprCompensation_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Assessment Year"
        Me.sprCompensation_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = " "
        Me.sprCompensation_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = " "
        Me.sprCompensation_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = " "
        Me.sprCompensation_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = " "
        Me.sprCompensation_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCompensation_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprCompensation_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        TextCellType2.MaxLength = 600000
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprCompensation_Sheet1.Columns.Get(0).CellType = TextCellType2
        Me.sprCompensation_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCompensation_Sheet1.Columns.Get(0).Label = " "
        Me.sprCompensation_Sheet1.Columns.Get(0).Width = 319.0!
        Me.sprCompensation_Sheet1.Columns.Get(1).Label = " "
        Me.sprCompensation_Sheet1.Columns.Get(1).Width = 89.0!
        Me.sprCompensation_Sheet1.Columns.Get(2).Label = " "
        Me.sprCompensation_Sheet1.Columns.Get(2).Width = 84.0!
        Me.sprCompensation_Sheet1.Columns.Get(3).Label = " "
        Me.sprCompensation_Sheet1.Columns.Get(3).Width = 93.0!
        Me.sprCompensation_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprCompensation_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprCompensation_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCompensation_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprCompensation_Sheet1.Rows.Get(0).Height = 22.0!
        Me.sprCompensation_Sheet1.Rows.Get(1).Height = 22.0!
        Me.sprCompensation_Sheet1.Rows.Get(2).Height = 22.0!
        Me.sprCompensation_Sheet1.Rows.Get(3).Height = 22.0!
        Me.sprCompensation_Sheet1.Rows.Get(4).Height = 22.0!
        Me.sprCompensation_Sheet1.Rows.Get(5).Height = 22.0!
        Me.sprCompensation_Sheet1.Rows.Get(6).Height = 22.0!
        Me.sprCompensation_Sheet1.Rows.Get(7).Height = 22.0!
        Me.sprCompensation_Sheet1.Rows.Get(8).Height = 22.0!
        Me.sprCompensation_Sheet1.Rows.Get(9).Height = 22.0!
        Me.sprCompensation_Sheet1.Rows.Get(10).Height = 22.0!
        Me.sprCompensation_Sheet1.Rows.Get(11).Height = 37.0!
        Me.sprCompensation_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCompensation_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprCompensation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnLoadPYTaxableIncome
        '
        Me.btnLoadPYTaxableIncome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLoadPYTaxableIncome.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLoadPYTaxableIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoadPYTaxableIncome.Location = New System.Drawing.Point(344, 11)
        Me.btnLoadPYTaxableIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.btnLoadPYTaxableIncome.Name = "btnLoadPYTaxableIncome"
        Me.btnLoadPYTaxableIncome.Size = New System.Drawing.Size(291, 31)
        Me.btnLoadPYTaxableIncome.TabIndex = 1
        Me.btnLoadPYTaxableIncome.Text = "Load Taxable Income from P.Y."
        Me.btnLoadPYTaxableIncome.UseVisualStyleBackColor = True
        '
        'picNew
        '
        Me.picNew.BackColor = System.Drawing.Color.Transparent
        Me.picNew.BackgroundImage = My.Resources.Resources.new2
        Me.picNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picNew.Location = New System.Drawing.Point(614, 7)
        Me.picNew.Margin = New System.Windows.Forms.Padding(4)
        Me.picNew.Name = "picNew"
        Me.picNew.Size = New System.Drawing.Size(36, 23)
        Me.picNew.TabIndex = 299
        Me.picNew.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picNew, "New features in TaxPro IT.")
        '
        'Label79
        '
        Me.Label79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label79.Location = New System.Drawing.Point(611, 7)
        Me.Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(2, 24)
        Me.Label79.TabIndex = 298
        '
        'picForm16
        '
        Me.picForm16.BackgroundImage = My.Resources.Resources.PreviousYear
        Me.picForm16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picForm16.Location = New System.Drawing.Point(567, 7)
        Me.picForm16.Margin = New System.Windows.Forms.Padding(4)
        Me.picForm16.Name = "picForm16"
        Me.picForm16.Size = New System.Drawing.Size(35, 25)
        Me.picForm16.TabIndex = 297
        Me.picForm16.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picForm16, "Click here to Import Form 16 Part-B pdf file only.")
        Me.picForm16.Visible = False
        '
        'pnlAllowance
        '
        Me.pnlAllowance.BackColor = System.Drawing.Color.Transparent
        Me.pnlAllowance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAllowance.Controls.Add(Me.grbPension)
        Me.pnlAllowance.Controls.Add(Me.grbNonTaxableSal)
        Me.pnlAllowance.Controls.Add(Me.txtMonthlyTotal)
        Me.pnlAllowance.Controls.Add(Me.txtTotalExempt)
        Me.pnlAllowance.Controls.Add(Me.txtBasic)
        Me.pnlAllowance.Controls.Add(Me.txtProfTax)
        Me.pnlAllowance.Controls.Add(Me.Label62)
        Me.pnlAllowance.Controls.Add(Me.txtTotalSalary)
        Me.pnlAllowance.Controls.Add(Me.lblBasic)
        Me.pnlAllowance.Controls.Add(Me.grbHRA)
        Me.pnlAllowance.Controls.Add(Me.sprAllowance)
        Me.pnlAllowance.Location = New System.Drawing.Point(32, 317)
        Me.pnlAllowance.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlAllowance.Name = "pnlAllowance"
        Me.pnlAllowance.Size = New System.Drawing.Size(158, 77)
        Me.pnlAllowance.TabIndex = 11
        Me.pnlAllowance.Visible = False
        '
        'grbPension
        '
        Me.grbPension.Controls.Add(Me.txtPenCommutedGovt)
        Me.grbPension.Controls.Add(Me.chkGovt)
        Me.grbPension.Controls.Add(Me.txtPenCommutedNGovtExempt)
        Me.grbPension.Controls.Add(Me.txtPenGratuityExempt)
        Me.grbPension.Controls.Add(Me.txtPenExempt)
        Me.grbPension.Controls.Add(Me.Label63)
        Me.grbPension.Controls.Add(Me.txtPenCommutedNGovt)
        Me.grbPension.Controls.Add(Me.Label59)
        Me.grbPension.Controls.Add(Me.Label8)
        Me.grbPension.Controls.Add(Me.txtPenTotal)
        Me.grbPension.Controls.Add(Me.Label12)
        Me.grbPension.Controls.Add(Me.txtPenGratuity)
        Me.grbPension.Controls.Add(Me.txtPenUncommuted)
        Me.grbPension.Controls.Add(Me.Label11)
        Me.grbPension.Controls.Add(Me.Label9)
        Me.grbPension.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbPension.Location = New System.Drawing.Point(13, 214)
        Me.grbPension.Margin = New System.Windows.Forms.Padding(4)
        Me.grbPension.Name = "grbPension"
        Me.grbPension.Padding = New System.Windows.Forms.Padding(4)
        Me.grbPension.Size = New System.Drawing.Size(1140, 128)
        Me.grbPension.TabIndex = 1
        Me.grbPension.TabStop = False
        Me.grbPension.Text = "Pension Details (Sec 17(1)(ii))"
        '
        'txtPenCommutedGovt
        '
        Me.txtPenCommutedGovt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPenCommutedGovt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenCommutedGovt.Location = New System.Drawing.Point(437, 27)
        Me.txtPenCommutedGovt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPenCommutedGovt.Name = "txtPenCommutedGovt"
        Me.txtPenCommutedGovt.Size = New System.Drawing.Size(121, 24)
        Me.txtPenCommutedGovt.TabIndex = 4
        Me.txtPenCommutedGovt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtPenCommutedGovt, " Wholly exempt u/s 10(10A)")
        '
        'chkGovt
        '
        Me.chkGovt.AutoSize = True
        Me.chkGovt.Location = New System.Drawing.Point(415, 0)
        Me.chkGovt.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGovt.Name = "chkGovt"
        Me.chkGovt.Size = New System.Drawing.Size(145, 22)
        Me.chkGovt.TabIndex = 15
        Me.chkGovt.Text = "Govt Employee"
        Me.ToolTip1.SetToolTip(Me.chkGovt, "Tick for Govt employee")
        Me.chkGovt.UseVisualStyleBackColor = True
        '
        'txtPenCommutedNGovtExempt
        '
        Me.txtPenCommutedNGovtExempt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPenCommutedNGovtExempt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenCommutedNGovtExempt.Location = New System.Drawing.Point(1037, 27)
        Me.txtPenCommutedNGovtExempt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPenCommutedNGovtExempt.Name = "txtPenCommutedNGovtExempt"
        Me.txtPenCommutedNGovtExempt.ReadOnly = True
        Me.txtPenCommutedNGovtExempt.Size = New System.Drawing.Size(79, 24)
        Me.txtPenCommutedNGovtExempt.TabIndex = 14
        Me.txtPenCommutedNGovtExempt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtPenCommutedNGovtExempt, "Exempt upto 50 % u/s 10(10A)")
        '
        'txtPenGratuityExempt
        '
        Me.txtPenGratuityExempt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPenGratuityExempt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenGratuityExempt.Location = New System.Drawing.Point(1036, 64)
        Me.txtPenGratuityExempt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPenGratuityExempt.Name = "txtPenGratuityExempt"
        Me.txtPenGratuityExempt.ReadOnly = True
        Me.txtPenGratuityExempt.Size = New System.Drawing.Size(81, 24)
        Me.txtPenGratuityExempt.TabIndex = 13
        Me.txtPenGratuityExempt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtPenGratuityExempt, "Applicable to Non Govt Employee only (Exempt 1/3 of the Commuted Pension since Em" &
        "ployee receives Gratuity)")
        '
        'txtPenExempt
        '
        Me.txtPenExempt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPenExempt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenExempt.Location = New System.Drawing.Point(437, 95)
        Me.txtPenExempt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPenExempt.Name = "txtPenExempt"
        Me.txtPenExempt.Size = New System.Drawing.Size(121, 24)
        Me.txtPenExempt.TabIndex = 12
        Me.txtPenExempt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtPenExempt, "He / She has been awarded 'Param Vir Chakra' or Mahavir Chakra' or 'Vir Chakra' o" &
        "r such other notified gallantry awards.")
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(828, 98)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(111, 20)
        Me.Label63.TabIndex = 11
        Me.Label63.Text = "Total Pension"
        '
        'txtPenCommutedNGovt
        '
        Me.txtPenCommutedNGovt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPenCommutedNGovt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenCommutedNGovt.Location = New System.Drawing.Point(955, 27)
        Me.txtPenCommutedNGovt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPenCommutedNGovt.Name = "txtPenCommutedNGovt"
        Me.txtPenCommutedNGovt.Size = New System.Drawing.Size(79, 24)
        Me.txtPenCommutedNGovt.TabIndex = 10
        Me.txtPenCommutedNGovt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtPenCommutedNGovt, "Exempt upto 50 % u/s 10(10A)")
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(585, 27)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(357, 26)
        Me.Label59.TabIndex = 9
        Me.Label59.Text = "Commuted pension to Non-Govt. Employee"
        Me.ToolTip1.SetToolTip(Me.Label59, "Exempt upto 50 % u/s 10(10A)")
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 27)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(436, 26)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Commuted Pension(Govt. Employee  Wholly exempt)"
        Me.ToolTip1.SetToolTip(Me.Label8, " Wholly exempt u/s 10(10A)")
        '
        'txtPenTotal
        '
        Me.txtPenTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPenTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenTotal.Location = New System.Drawing.Point(955, 95)
        Me.txtPenTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPenTotal.Name = "txtPenTotal"
        Me.txtPenTotal.ReadOnly = True
        Me.txtPenTotal.Size = New System.Drawing.Size(162, 24)
        Me.txtPenTotal.TabIndex = 7
        Me.txtPenTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 92)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(328, 20)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Exempt u/s 10(18) (Param Vir Chakra etc.)"
        Me.ToolTip1.SetToolTip(Me.Label12, "Pension received by employee who has been awarded ""Param Vir Chakra"", ""Maha Vir " &
        "Chakra"", ""Vir Chakra"", etc")
        '
        'txtPenGratuity
        '
        Me.txtPenGratuity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPenGratuity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenGratuity.Location = New System.Drawing.Point(955, 64)
        Me.txtPenGratuity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPenGratuity.Name = "txtPenGratuity"
        Me.txtPenGratuity.Size = New System.Drawing.Size(79, 24)
        Me.txtPenGratuity.TabIndex = 5
        Me.txtPenGratuity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtPenGratuity, "Applicable to Non Govt Employee only (Exempt 1/3 of the Commuted Pension since Em" &
        "ployee receives Gratuity)")
        '
        'txtPenUncommuted
        '
        Me.txtPenUncommuted.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPenUncommuted.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenUncommuted.Location = New System.Drawing.Point(437, 57)
        Me.txtPenUncommuted.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPenUncommuted.Name = "txtPenUncommuted"
        Me.txtPenUncommuted.Size = New System.Drawing.Size(121, 24)
        Me.txtPenUncommuted.TabIndex = 3
        Me.txtPenUncommuted.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtPenUncommuted, " Wholly Taxable")
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(585, 50)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(364, 44)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Commuted Pension since Employee receives Gratuity (Non-Govt)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(4, 54)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(246, 20)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Uncommuted / Monthly Pension"
        '
        'grbNonTaxableSal
        '
        Me.grbNonTaxableSal.Controls.Add(Me.txtNonTaxableSalary)
        Me.grbNonTaxableSal.Controls.Add(Me.txtNonTaxableSalaryDesc)
        Me.grbNonTaxableSal.Controls.Add(Me.Label15)
        Me.grbNonTaxableSal.Controls.Add(Me.Label16)
        Me.grbNonTaxableSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbNonTaxableSal.Location = New System.Drawing.Point(23, 217)
        Me.grbNonTaxableSal.Margin = New System.Windows.Forms.Padding(4)
        Me.grbNonTaxableSal.Name = "grbNonTaxableSal"
        Me.grbNonTaxableSal.Padding = New System.Windows.Forms.Padding(4)
        Me.grbNonTaxableSal.Size = New System.Drawing.Size(1113, 126)
        Me.grbNonTaxableSal.TabIndex = 2
        Me.grbNonTaxableSal.TabStop = False
        Me.grbNonTaxableSal.Text = "Non-Taxable Salary u/s 10(6)"
        Me.grbNonTaxableSal.Visible = False
        '
        'txtNonTaxableSalary
        '
        Me.txtNonTaxableSalary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNonTaxableSalary.Location = New System.Drawing.Point(641, 23)
        Me.txtNonTaxableSalary.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNonTaxableSalary.Name = "txtNonTaxableSalary"
        Me.txtNonTaxableSalary.Size = New System.Drawing.Size(162, 24)
        Me.txtNonTaxableSalary.TabIndex = 4
        Me.txtNonTaxableSalary.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNonTaxableSalaryDesc
        '
        Me.txtNonTaxableSalaryDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNonTaxableSalaryDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNonTaxableSalaryDesc.Location = New System.Drawing.Point(204, 25)
        Me.txtNonTaxableSalaryDesc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNonTaxableSalaryDesc.Name = "txtNonTaxableSalaryDesc"
        Me.txtNonTaxableSalaryDesc.Size = New System.Drawing.Size(347, 24)
        Me.txtNonTaxableSalaryDesc.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(560, 23)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(73, 25)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Amount"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(24, 27)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(147, 20)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Salary Description"
        '
        'txtMonthlyTotal
        '
        Me.txtMonthlyTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMonthlyTotal.Location = New System.Drawing.Point(537, 183)
        Me.txtMonthlyTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMonthlyTotal.Name = "txtMonthlyTotal"
        Me.txtMonthlyTotal.ReadOnly = True
        Me.txtMonthlyTotal.Size = New System.Drawing.Size(126, 22)
        Me.txtMonthlyTotal.TabIndex = 11
        Me.txtMonthlyTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalExempt
        '
        Me.txtTotalExempt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalExempt.Location = New System.Drawing.Point(815, 183)
        Me.txtTotalExempt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalExempt.Name = "txtTotalExempt"
        Me.txtTotalExempt.ReadOnly = True
        Me.txtTotalExempt.Size = New System.Drawing.Size(143, 22)
        Me.txtTotalExempt.TabIndex = 10
        Me.txtTotalExempt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBasic
        '
        Me.txtBasic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBasic.Location = New System.Drawing.Point(668, 183)
        Me.txtBasic.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBasic.Name = "txtBasic"
        Me.txtBasic.ReadOnly = True
        Me.txtBasic.Size = New System.Drawing.Size(143, 22)
        Me.txtBasic.TabIndex = 9
        Me.txtBasic.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtProfTax
        '
        Me.txtProfTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProfTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfTax.Location = New System.Drawing.Point(164, 183)
        Me.txtProfTax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtProfTax.Name = "txtProfTax"
        Me.txtProfTax.Size = New System.Drawing.Size(69, 24)
        Me.txtProfTax.TabIndex = 3
        Me.txtProfTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(12, 186)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(134, 20)
        Me.Label62.TabIndex = 0
        Me.Label62.Text = "Professional Tax"
        '
        'txtTotalSalary
        '
        Me.txtTotalSalary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalSalary.Location = New System.Drawing.Point(963, 183)
        Me.txtTotalSalary.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotalSalary.Name = "txtTotalSalary"
        Me.txtTotalSalary.ReadOnly = True
        Me.txtTotalSalary.Size = New System.Drawing.Size(143, 22)
        Me.txtTotalSalary.TabIndex = 8
        Me.txtTotalSalary.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBasic
        '
        Me.lblBasic.AutoSize = True
        Me.lblBasic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBasic.Location = New System.Drawing.Point(12, 6)
        Me.lblBasic.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBasic.Name = "lblBasic"
        Me.lblBasic.Size = New System.Drawing.Size(156, 18)
        Me.lblBasic.TabIndex = 5
        Me.lblBasic.Text = "Basic && Allowances"
        '
        'grbHRA
        '
        Me.grbHRA.Controls.Add(Me.sprHRA)
        Me.grbHRA.Enabled = False
        Me.grbHRA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbHRA.Location = New System.Drawing.Point(15, 346)
        Me.grbHRA.Margin = New System.Windows.Forms.Padding(4)
        Me.grbHRA.Name = "grbHRA"
        Me.grbHRA.Padding = New System.Windows.Forms.Padding(4)
        Me.grbHRA.Size = New System.Drawing.Size(1139, 143)
        Me.grbHRA.TabIndex = 4
        Me.grbHRA.TabStop = False
        Me.grbHRA.Text = "Enter the rent breakup for HRA Calculation"
        '
        'sprHRA
        '
        Me.sprHRA.About = "3.0.2004.2005"
        Me.sprHRA.AccessibleDescription = "sprHRA, Sheet1, Row 0, Column 0, "
        Me.sprHRA.BackColor = System.Drawing.Color.Transparent
        Me.sprHRA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprHRA.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprHRA.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprHRA.EditModeReplace = True
        Me.sprHRA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprHRA.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprHRA.Location = New System.Drawing.Point(4, 23)
        Me.sprHRA.Margin = New System.Windows.Forms.Padding(4)
        Me.sprHRA.Name = "sprHRA"
        Me.sprHRA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprHRA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHRA_Sheet1})
        Me.sprHRA.Size = New System.Drawing.Size(1129, 112)
        Me.sprHRA.TabIndex = 3
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprHRA.TextTipAppearance = TipAppearance2
        Me.sprHRA.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprHRA.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprHRA_Sheet1
        '
        Me.sprHRA_Sheet1.Reset()
        Me.sprHRA_Sheet1.SheetName = "Sheet1"
        Me.sprHRA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprHRA_Sheet1.ColumnCount = 8
        Me.sprHRA_Sheet1.RowCount = 3
        Me.sprHRA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "No. Month"
        Me.sprHRA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Total HRA Received for the Period"
        Me.sprHRA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Salary for HRA (per month)"
        Me.sprHRA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Rent Paid Per Month"
        Me.sprHRA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "HRA per Month"
        Me.sprHRA_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "40 % of Salary"
        Me.sprHRA_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Excess of Rent Paid over 10% of Salary"
        Me.sprHRA_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "HRA Exemption"
        Me.sprHRA_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprHRA_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprHRA_Sheet1.ColumnHeader.Rows.Get(0).Height = 45.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"}
        Me.sprHRA_Sheet1.Columns.Get(0).CellType = ComboBoxCellType2
        Me.sprHRA_Sheet1.Columns.Get(0).Label = "No. Month"
        Me.sprHRA_Sheet1.Columns.Get(0).Width = 72.0!
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = -99999999999999.0R
        NumberCellType16.ShowSeparator = True
        Me.sprHRA_Sheet1.Columns.Get(1).CellType = NumberCellType16
        Me.sprHRA_Sheet1.Columns.Get(1).Label = "Total HRA Received for the Period"
        Me.sprHRA_Sheet1.Columns.Get(1).Width = 133.0!
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = -99999999999999.0R
        NumberCellType17.ShowSeparator = True
        Me.sprHRA_Sheet1.Columns.Get(2).CellType = NumberCellType17
        Me.sprHRA_Sheet1.Columns.Get(2).Label = "Salary for HRA (per month)"
        Me.sprHRA_Sheet1.Columns.Get(2).Width = 115.0!
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = -99999999999999.0R
        NumberCellType18.ShowSeparator = True
        Me.sprHRA_Sheet1.Columns.Get(3).CellType = NumberCellType18
        Me.sprHRA_Sheet1.Columns.Get(3).Label = "Rent Paid Per Month"
        Me.sprHRA_Sheet1.Columns.Get(3).Width = 96.0!
        Me.sprHRA_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.Transparent
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = -99999999999999.0R
        NumberCellType19.ShowSeparator = True
        Me.sprHRA_Sheet1.Columns.Get(4).CellType = NumberCellType19
        Me.sprHRA_Sheet1.Columns.Get(4).Label = "HRA per Month"
        Me.sprHRA_Sheet1.Columns.Get(4).Width = 88.0!
        Me.sprHRA_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Transparent
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = -99999999999999.0R
        NumberCellType20.ShowSeparator = True
        Me.sprHRA_Sheet1.Columns.Get(5).CellType = NumberCellType20
        Me.sprHRA_Sheet1.Columns.Get(5).Label = "40 % of Salary"
        Me.sprHRA_Sheet1.Columns.Get(5).Locked = True
        Me.sprHRA_Sheet1.Columns.Get(5).Width = 81.0!
        Me.sprHRA_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.Transparent
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = -99999999999999.0R
        NumberCellType21.ShowSeparator = True
        Me.sprHRA_Sheet1.Columns.Get(6).CellType = NumberCellType21
        Me.sprHRA_Sheet1.Columns.Get(6).Label = "Excess of Rent Paid over 10% of Salary"
        Me.sprHRA_Sheet1.Columns.Get(6).Locked = True
        Me.sprHRA_Sheet1.Columns.Get(6).Tag = "Col4-(Col3*10%)"
        Me.sprHRA_Sheet1.Columns.Get(6).Width = 111.0!
        Me.sprHRA_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.Transparent
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = -99999999999999.0R
        NumberCellType22.ShowSeparator = True
        Me.sprHRA_Sheet1.Columns.Get(7).CellType = NumberCellType22
        Me.sprHRA_Sheet1.Columns.Get(7).Label = "HRA Exemption"
        Me.sprHRA_Sheet1.Columns.Get(7).Locked = True
        Me.sprHRA_Sheet1.Columns.Get(7).Width = 94.0!
        Me.sprHRA_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprHRA_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprHRA_Sheet1.RowHeader.Columns.Get(0).Width = 26.0!
        Me.sprHRA_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprHRA_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprHRA_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprHRA_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprHRA_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprAllowance
        '
        Me.sprAllowance.About = "3.0.2004.2005"
        Me.sprAllowance.AccessibleDescription = "sprAllowance, Sheet1, Row 0, Column 0, "
        Me.sprAllowance.BackColor = System.Drawing.Color.Transparent
        Me.sprAllowance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAllowance.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprAllowance.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAllowance.EditModeReplace = True
        Me.sprAllowance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAllowance.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAllowance.Location = New System.Drawing.Point(11, 28)
        Me.sprAllowance.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAllowance.Name = "sprAllowance"
        Me.sprAllowance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAllowance.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAllowance_Sheet1})
        Me.sprAllowance.Size = New System.Drawing.Size(1281, 152)
        Me.sprAllowance.TabIndex = 0
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAllowance.TextTipAppearance = TipAppearance3
        Me.sprAllowance.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAllowance.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprAllowance_Sheet1
        '
        Me.sprAllowance_Sheet1.Reset()
        Me.sprAllowance_Sheet1.SheetName = "Sheet1"
        Me.sprAllowance_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAllowance_Sheet1.ColumnCount = 7
        Me.sprAllowance_Sheet1.RowCount = 50
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        ComboBoxCellType3.ListWidth = 0
        ComboBoxCellType3.MaxDrop = 15
        ComboBoxCellType3.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(0, 0).CellType = ComboBoxCellType3
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        ComboBoxCellType4.ListWidth = 0
        ComboBoxCellType4.MaxDrop = 15
        ComboBoxCellType4.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(1, 0).CellType = ComboBoxCellType4
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        ComboBoxCellType5.ListWidth = 0
        ComboBoxCellType5.MaxDrop = 15
        ComboBoxCellType5.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(2, 0).CellType = ComboBoxCellType5
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        ComboBoxCellType6.ListWidth = 0
        ComboBoxCellType6.MaxDrop = 15
        ComboBoxCellType6.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(3, 0).CellType = ComboBoxCellType6
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        ComboBoxCellType7.ListWidth = 0
        ComboBoxCellType7.MaxDrop = 15
        ComboBoxCellType7.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(4, 0).CellType = ComboBoxCellType7
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        ComboBoxCellType8.ListWidth = 0
        ComboBoxCellType8.MaxDrop = 15
        ComboBoxCellType8.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(5, 0).CellType = ComboBoxCellType8
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType9.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        ComboBoxCellType9.ListWidth = 0
        ComboBoxCellType9.MaxDrop = 15
        ComboBoxCellType9.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(6, 0).CellType = ComboBoxCellType9
        ComboBoxCellType10.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType10.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        ComboBoxCellType10.ListWidth = 0
        ComboBoxCellType10.MaxDrop = 15
        ComboBoxCellType10.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(7, 0).CellType = ComboBoxCellType10
    End Sub

#End Region

End Class
