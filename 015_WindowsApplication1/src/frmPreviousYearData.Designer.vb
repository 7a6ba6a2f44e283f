<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreviousYearData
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
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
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
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPreviousYearData))
        Me.sprPreviousYearData = New FarPoint.Win.Spread.FpSpread
        Me.sprPreviousYearData_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.btnOk = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        CType(Me.sprPreviousYearData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPreviousYearData_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'sprPreviousYearData
        '
        Me.sprPreviousYearData.About = "3.0.2004.2005"
        Me.sprPreviousYearData.AccessibleDescription = "sprPreviousYearData, Sheet1, Row 0, Column 0, Salary"
        Me.sprPreviousYearData.BackColor = System.Drawing.Color.Transparent
        Me.sprPreviousYearData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprPreviousYearData.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprPreviousYearData.EditModeReplace = True
        Me.sprPreviousYearData.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPreviousYearData.Location = New System.Drawing.Point(3, 0)
        Me.sprPreviousYearData.Name = "sprPreviousYearData"
        Me.sprPreviousYearData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPreviousYearData.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPreviousYearData_Sheet1})
        Me.sprPreviousYearData.Size = New System.Drawing.Size(801, 515)
        Me.sprPreviousYearData.TabIndex = 5
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPreviousYearData.TextTipAppearance = TipAppearance1
        Me.sprPreviousYearData.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPreviousYearData.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPreviousYearData_Sheet1
        '
        Me.sprPreviousYearData_Sheet1.Reset()
        Me.sprPreviousYearData_Sheet1.SheetName = "Sheet1"
        Me.sprPreviousYearData_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPreviousYearData_Sheet1.ColumnCount = 5
        Me.sprPreviousYearData_Sheet1.RowCount = 24
        Me.sprPreviousYearData_Sheet1.Cells.Get(0, 0).CellType = TextCellType1
        Me.sprPreviousYearData_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprPreviousYearData_Sheet1.Cells.Get(0, 0).Value = "Salary"
        Me.sprPreviousYearData_Sheet1.Cells.Get(1, 0).CellType = TextCellType2
        Me.sprPreviousYearData_Sheet1.Cells.Get(1, 0).Value = "House Property"
        Me.sprPreviousYearData_Sheet1.Cells.Get(2, 0).CellType = TextCellType3
        Me.sprPreviousYearData_Sheet1.Cells.Get(2, 0).Value = "Business"
        Me.sprPreviousYearData_Sheet1.Cells.Get(3, 0).CellType = TextCellType4
        Me.sprPreviousYearData_Sheet1.Cells.Get(3, 0).Value = "STCG"
        Me.sprPreviousYearData_Sheet1.Cells.Get(4, 0).CellType = TextCellType5
        Me.sprPreviousYearData_Sheet1.Cells.Get(4, 0).Value = "Other Source"
        Me.sprPreviousYearData_Sheet1.Cells.Get(5, 0).CellType = TextCellType6
        Me.sprPreviousYearData_Sheet1.Cells.Get(5, 0).Value = "Speculation Income"
        Me.sprPreviousYearData_Sheet1.Cells.Get(6, 0).CellType = TextCellType7
        Me.sprPreviousYearData_Sheet1.Cells.Get(6, 0).Value = "Casual Income"
        Me.sprPreviousYearData_Sheet1.Cells.Get(7, 0).CellType = TextCellType8
        Me.sprPreviousYearData_Sheet1.Cells.Get(7, 0).Value = "Owning Race hourses"
        Me.sprPreviousYearData_Sheet1.Cells.Get(8, 0).CellType = TextCellType9
        Me.sprPreviousYearData_Sheet1.Cells.Get(8, 0).Value = "Clubbing Income"
        Me.sprPreviousYearData_Sheet1.Cells.Get(9, 0).CellType = TextCellType10
        Me.sprPreviousYearData_Sheet1.Cells.Get(9, 0).Value = "Deductions"
        Me.sprPreviousYearData_Sheet1.Cells.Get(10, 0).CellType = TextCellType11
        Me.sprPreviousYearData_Sheet1.Cells.Get(10, 0).Value = "Income After Set off"
        Me.sprPreviousYearData_Sheet1.Cells.Get(11, 0).CellType = TextCellType12
        Me.sprPreviousYearData_Sheet1.Cells.Get(11, 0).Value = "LTCG After Set off"
        Me.sprPreviousYearData_Sheet1.Cells.Get(12, 0).CellType = TextCellType13
        Me.sprPreviousYearData_Sheet1.Cells.Get(12, 0).Value = "Agriculture Income"
        Me.sprPreviousYearData_Sheet1.Cells.Get(13, 0).CellType = TextCellType14
        Me.sprPreviousYearData_Sheet1.Cells.Get(13, 0).Value = "Tax On Total Income"
        Me.sprPreviousYearData_Sheet1.Cells.Get(14, 0).CellType = TextCellType15
        Me.sprPreviousYearData_Sheet1.Cells.Get(14, 0).Value = "Tax on LTCG"
        Me.sprPreviousYearData_Sheet1.Cells.Get(15, 0).CellType = TextCellType16
        Me.sprPreviousYearData_Sheet1.Cells.Get(15, 0).Value = "Rebate under 88E"
        Me.sprPreviousYearData_Sheet1.Cells.Get(16, 0).CellType = TextCellType17
        Me.sprPreviousYearData_Sheet1.Cells.Get(16, 0).Value = "Tax After Rebate"
        Me.sprPreviousYearData_Sheet1.Cells.Get(17, 0).CellType = TextCellType18
        Me.sprPreviousYearData_Sheet1.Cells.Get(17, 0).Value = "Tax Plus Education Cess"
        Me.sprPreviousYearData_Sheet1.Cells.Get(18, 0).CellType = TextCellType19
        Me.sprPreviousYearData_Sheet1.Cells.Get(18, 0).Value = "TDS/TCS"
        Me.sprPreviousYearData_Sheet1.Cells.Get(19, 0).CellType = TextCellType20
        Me.sprPreviousYearData_Sheet1.Cells.Get(19, 0).Value = "Tax After TDS/TCS"
        Me.sprPreviousYearData_Sheet1.Cells.Get(20, 0).CellType = TextCellType21
        Me.sprPreviousYearData_Sheet1.Cells.Get(20, 0).Value = "Advance Tax"
        Me.sprPreviousYearData_Sheet1.Cells.Get(21, 0).CellType = TextCellType22
        Me.sprPreviousYearData_Sheet1.Cells.Get(21, 0).Value = "Net Tax Payable"
        Me.sprPreviousYearData_Sheet1.Cells.Get(22, 0).CellType = TextCellType23
        Me.sprPreviousYearData_Sheet1.Cells.Get(22, 0).Value = "S A Tax Payable"
        Me.sprPreviousYearData_Sheet1.Cells.Get(23, 0).CellType = TextCellType24
        Me.sprPreviousYearData_Sheet1.Cells.Get(23, 0).Value = "Balance Tax Paid"
        Me.sprPreviousYearData_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Income Head"
        Me.sprPreviousYearData_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = " "
        Me.sprPreviousYearData_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = " "
        Me.sprPreviousYearData_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = " "
        Me.sprPreviousYearData_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = " "
        Me.sprPreviousYearData_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPreviousYearData_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPreviousYearData_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        Me.sprPreviousYearData_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        Me.sprPreviousYearData_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPreviousYearData_Sheet1.Columns.Get(0).Label = "Income Head"
        Me.sprPreviousYearData_Sheet1.Columns.Get(0).Locked = True
        Me.sprPreviousYearData_Sheet1.Columns.Get(0).Width = 168.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 9.9999999999999E+13
        NumberCellType1.MinimumValue = -9.9999999999999E+13
        Me.sprPreviousYearData_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.sprPreviousYearData_Sheet1.Columns.Get(1).Label = " "
        Me.sprPreviousYearData_Sheet1.Columns.Get(1).Width = 90.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 9.9999999999999E+13
        NumberCellType2.MinimumValue = -9.9999999999999E+13
        Me.sprPreviousYearData_Sheet1.Columns.Get(2).CellType = NumberCellType2
        Me.sprPreviousYearData_Sheet1.Columns.Get(2).Label = " "
        Me.sprPreviousYearData_Sheet1.Columns.Get(2).Width = 90.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 9.9999999999999E+13
        NumberCellType3.MinimumValue = -9.9999999999999E+13
        Me.sprPreviousYearData_Sheet1.Columns.Get(3).CellType = NumberCellType3
        Me.sprPreviousYearData_Sheet1.Columns.Get(3).Label = " "
        Me.sprPreviousYearData_Sheet1.Columns.Get(3).Width = 90.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 9.9999999999999E+13
        NumberCellType4.MinimumValue = -9.9999999999999E+13
        Me.sprPreviousYearData_Sheet1.Columns.Get(4).CellType = NumberCellType4
        Me.sprPreviousYearData_Sheet1.Columns.Get(4).Label = " "
        Me.sprPreviousYearData_Sheet1.Columns.Get(4).Width = 90.0!
        Me.sprPreviousYearData_Sheet1.FrozenColumnCount = 1
        Me.sprPreviousYearData_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprPreviousYearData_Sheet1.LockBackColor = System.Drawing.Color.Transparent
        Me.sprPreviousYearData_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprPreviousYearData_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPreviousYearData_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 9.9999999999E+10
        NumberCellType5.MinimumValue = -9.999999999999E+10
        NumberCellType5.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(0).CellType = NumberCellType5
        Me.sprPreviousYearData_Sheet1.Rows.Get(0).Height = 19.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 9.9999999999E+10
        NumberCellType6.MinimumValue = -9.999999999999E+10
        NumberCellType6.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(1).CellType = NumberCellType6
        Me.sprPreviousYearData_Sheet1.Rows.Get(1).Height = 19.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 9.9999999999E+10
        NumberCellType7.MinimumValue = -9.999999999999E+10
        NumberCellType7.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(2).CellType = NumberCellType7
        Me.sprPreviousYearData_Sheet1.Rows.Get(2).Height = 19.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 9.9999999999E+10
        NumberCellType8.MinimumValue = -9.999999999999E+10
        NumberCellType8.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(3).CellType = NumberCellType8
        Me.sprPreviousYearData_Sheet1.Rows.Get(3).Height = 19.0!
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 9.9999999999E+10
        NumberCellType9.MinimumValue = -9.999999999999E+10
        NumberCellType9.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(4).CellType = NumberCellType9
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 9.9999999999E+10
        NumberCellType10.MinimumValue = -9.999999999999E+10
        NumberCellType10.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(5).CellType = NumberCellType10
        Me.sprPreviousYearData_Sheet1.Rows.Get(5).Height = 19.0!
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 9.9999999999E+10
        NumberCellType11.MinimumValue = -9.999999999999E+10
        NumberCellType11.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(6).CellType = NumberCellType11
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 9.9999999999E+10
        NumberCellType12.MinimumValue = -9.999999999999E+10
        NumberCellType12.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(7).CellType = NumberCellType12
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 9.9999999999E+10
        NumberCellType13.MinimumValue = -9.999999999999E+10
        NumberCellType13.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(8).CellType = NumberCellType13
        Me.sprPreviousYearData_Sheet1.Rows.Get(8).Height = 19.0!
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 9.9999999999E+10
        NumberCellType14.MinimumValue = -9.999999999999E+10
        NumberCellType14.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(9).CellType = NumberCellType14
        Me.sprPreviousYearData_Sheet1.Rows.Get(9).Height = 19.0!
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 9.9999999999E+10
        NumberCellType15.MinimumValue = -9.999999999999E+10
        NumberCellType15.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(10).CellType = NumberCellType15
        Me.sprPreviousYearData_Sheet1.Rows.Get(10).Height = 19.0!
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 9.9999999999E+10
        NumberCellType16.MinimumValue = -9.999999999999E+10
        NumberCellType16.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(11).CellType = NumberCellType16
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 9.9999999999E+10
        NumberCellType17.MinimumValue = -9.999999999999E+10
        NumberCellType17.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(12).CellType = NumberCellType17
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 9.9999999999E+10
        NumberCellType18.MinimumValue = -9.999999999999E+10
        NumberCellType18.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(13).CellType = NumberCellType18
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 9.9999999999E+10
        NumberCellType19.MinimumValue = -9.999999999999E+10
        NumberCellType19.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(14).CellType = NumberCellType19
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.MaximumValue = 9.9999999999E+10
        NumberCellType20.MinimumValue = -9.999999999999E+10
        NumberCellType20.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(15).CellType = NumberCellType20
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 9.9999999999E+10
        NumberCellType21.MinimumValue = -9.999999999999E+10
        NumberCellType21.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(16).CellType = NumberCellType21
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 9.9999999999E+10
        NumberCellType22.MinimumValue = -9.999999999999E+10
        NumberCellType22.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(17).CellType = NumberCellType22
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 9.9999999999E+10
        NumberCellType23.MinimumValue = -9.999999999999E+10
        NumberCellType23.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(18).CellType = NumberCellType23
        NumberCellType24.DecimalPlaces = 0
        NumberCellType24.MaximumValue = 9.9999999999E+10
        NumberCellType24.MinimumValue = -9.999999999999E+10
        NumberCellType24.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(19).CellType = NumberCellType24
        NumberCellType25.DecimalPlaces = 0
        NumberCellType25.MaximumValue = 9.9999999999E+10
        NumberCellType25.MinimumValue = -9.999999999999E+10
        NumberCellType25.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(20).CellType = NumberCellType25
        NumberCellType26.DecimalPlaces = 0
        NumberCellType26.MaximumValue = 9.9999999999E+10
        NumberCellType26.MinimumValue = -9.999999999999E+10
        NumberCellType26.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(21).CellType = NumberCellType26
        NumberCellType27.DecimalPlaces = 0
        NumberCellType27.MaximumValue = 9.9999999999E+10
        NumberCellType27.MinimumValue = -9.999999999999E+10
        NumberCellType27.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(22).CellType = NumberCellType27
        NumberCellType28.DecimalPlaces = 0
        NumberCellType28.MaximumValue = 9.9999999999E+10
        NumberCellType28.MinimumValue = -9.999999999999E+10
        NumberCellType28.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        Me.sprPreviousYearData_Sheet1.Rows.Get(23).CellType = NumberCellType28
        Me.sprPreviousYearData_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprPreviousYearData_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPreviousYearData_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprPreviousYearData.SetViewportLeftColumn(0, 0, 1)
        Me.sprPreviousYearData.SetActiveViewport(0, 0, -1)
        '
        'btnOk
        '
        Me.btnOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Location = New System.Drawing.Point(302, 520)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = "&Close"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.sprPreviousYearData)
        Me.Panel1.Controls.Add(Me.btnOk)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(807, 549)
        Me.Panel1.TabIndex = 7
        '
        'frmPreviousYearData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(807, 549)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmPreviousYearData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TaxPro IT - Previous Year Data"
        CType(Me.sprPreviousYearData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPreviousYearData_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sprPreviousYearData As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPreviousYearData_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
