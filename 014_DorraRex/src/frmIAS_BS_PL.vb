Imports System.Data.OleDb

Imports S_Tally.String_Manipulation
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop
Imports BaseClass
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Printing
Imports ElvaTec


Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread


Partial Public Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Dim TextCellType31 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType32 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType33 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType34 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType35 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType36 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType37 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType38 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType39 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType40 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType41 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType42 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType43 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType44 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType45 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType46 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType47 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType48 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType49 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType50 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType51 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType52 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType53 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType54 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType55 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType56 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType57 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType58 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType1 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType4 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType5 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType6 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType7 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType8 As New FarPoint.Win.Spread.CellType.TextCellType

        TextCellType31.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(74, 2).CellType = TextCellType31
        Me.sprPLComp_19_Sheet1.Cells.Get(74, 2).ColumnSpan = 3
        Me.sprPLComp_19_Sheet1.Cells.Get(74, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(74, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(74, 2).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(74, 2).Value = "Cess"
        Me.sprPLComp_19_Sheet1.Cells.Get(74, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(74, 3).StyleName = "Static2378"
        Me.sprPLComp_19_Sheet1.Cells.Get(74, 4).StyleName = "Static2378"
        Me.sprPLComp_19_Sheet1.Cells.Get(74, 5).StyleName = "Button2696"
        Me.sprPLComp_19_Sheet1.Cells.Get(74, 5).Tag = "Cess-PL Account"
        Me.sprPLComp_19_Sheet1.Cells.Get(74, 6).StyleName = "Font2783"
        Me.sprPLComp_19_Sheet1.Cells.Get(75, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(75, 1).Value = "v"
        Me.sprPLComp_19_Sheet1.Cells.Get(75, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(75, 2).ColumnSpan = 3
        Me.sprPLComp_19_Sheet1.Cells.Get(75, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprPLComp_19_Sheet1.Cells.Get(75, 2).Value = "Central Goods & Service Tax (CGST) (from FY 2017-18)"
        Me.sprPLComp_19_Sheet1.Cells.Get(75, 5).StyleName = "Button2696"
        Me.sprPLComp_19_Sheet1.Cells.Get(75, 5).Tag = "CGST-PL Account"
        Me.sprPLComp_19_Sheet1.Cells.Get(76, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(76, 1).Value = "vi"
        Me.sprPLComp_19_Sheet1.Cells.Get(76, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(76, 2).ColumnSpan = 3
        Me.sprPLComp_19_Sheet1.Cells.Get(76, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprPLComp_19_Sheet1.Cells.Get(76, 2).Value = "State Goods & Services Tax (SGST) (from FY 2017-18)"
        Me.sprPLComp_19_Sheet1.Cells.Get(76, 5).StyleName = "Button2696"
        Me.sprPLComp_19_Sheet1.Cells.Get(76, 5).Tag = "SGST-PL Account"
        Me.sprPLComp_19_Sheet1.Cells.Get(77, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(77, 1).Value = "vii"
        Me.sprPLComp_19_Sheet1.Cells.Get(77, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(77, 2).ColumnSpan = 3
        Me.sprPLComp_19_Sheet1.Cells.Get(77, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprPLComp_19_Sheet1.Cells.Get(77, 2).Value = "Integrated Goods & Services Tax (IGST) (from FY 2017-18)"
        Me.sprPLComp_19_Sheet1.Cells.Get(77, 5).StyleName = "Button2696"
        Me.sprPLComp_19_Sheet1.Cells.Get(77, 5).Tag = "IGST-PL Account"
        Me.sprPLComp_19_Sheet1.Cells.Get(78, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(78, 1).Value = "viii"
        Me.sprPLComp_19_Sheet1.Cells.Get(78, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(78, 2).ColumnSpan = 3
        Me.sprPLComp_19_Sheet1.Cells.Get(78, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprPLComp_19_Sheet1.Cells.Get(78, 2).Value = "Union Territory Goods & Services Tax (UTGST) (from FY 2017-18)"
        Me.sprPLComp_19_Sheet1.Cells.Get(78, 5).StyleName = "Button2696"
        Me.sprPLComp_19_Sheet1.Cells.Get(78, 5).Tag = "UGST-PL Account"
        Me.sprPLComp_19_Sheet1.Cells.Get(79, 0).StyleName = "Static2378"
        Me.sprPLComp_19_Sheet1.Cells.Get(79, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(79, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(79, 1).Value = "ix"
        TextCellType32.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(79, 2).CellType = TextCellType32
        Me.sprPLComp_19_Sheet1.Cells.Get(79, 2).ColumnSpan = 3
        Me.sprPLComp_19_Sheet1.Cells.Get(79, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(79, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(79, 2).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(79, 2).Value = "Any other rate, tax, duty or cess incl. STT and CTT"
        Me.sprPLComp_19_Sheet1.Cells.Get(79, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(79, 3).StyleName = "Static2378"
        Me.sprPLComp_19_Sheet1.Cells.Get(79, 4).StyleName = "Static2378"
        Me.sprPLComp_19_Sheet1.Cells.Get(79, 5).StyleName = "Button2696"
        Me.sprPLComp_19_Sheet1.Cells.Get(79, 5).Tag = "Any other rate,tax,duty or cess-PL Account"
        Me.sprPLComp_19_Sheet1.Cells.Get(79, 6).StyleName = "Font2783"
        Me.sprPLComp_19_Sheet1.Cells.Get(80, 0).StyleName = "Static2378"
        Me.sprPLComp_19_Sheet1.Cells.Get(80, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(80, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(80, 1).Value = "x"
        TextCellType33.Multiline = True
        TextCellType33.Static = True
        TextCellType33.WordWrap = True
        Me.sprPLComp_19_Sheet1.Cells.Get(80, 2).CellType = TextCellType33
        Me.sprPLComp_19_Sheet1.Cells.Get(80, 2).ColumnSpan = 3
        Me.sprPLComp_19_Sheet1.Cells.Get(80, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(80, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(80, 2).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(80, 2).Value = "Total rates and taxes paid or payable (44i + 44ii + 44iii + 44iv + 44v + 44vi + 44vii + 44viii+ 44ix)"
        Me.sprPLComp_19_Sheet1.Cells.Get(80, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(80, 3).StyleName = "Static2378"
        Me.sprPLComp_19_Sheet1.Cells.Get(80, 4).StyleName = "Font329"
        Me.sprPLComp_19_Sheet1.Cells.Get(80, 5).StyleName = "Font329"
        Me.sprPLComp_19_Sheet1.Cells.Get(80, 5).Value = "44vi"
        Me.sprPLComp_19_Sheet1.Cells.Get(80, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprPLComp_19_Sheet1.Cells.Get(80, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprPLComp_19_Sheet1.Cells.Get(80, 6).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPLComp_19_Sheet1.Cells.Get(80, 6).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(80, 6).Value = 0
        Me.sprPLComp_19_Sheet1.Cells.Get(80, 7).Value = 0
        Me.sprPLComp_19_Sheet1.Cells.Get(81, 0).StyleName = "Static65"
        Me.sprPLComp_19_Sheet1.Cells.Get(81, 0).Value = "45"
        Me.sprPLComp_19_Sheet1.Cells.Get(81, 1).BackColor = System.Drawing.Color.Transparent
        TextCellType34.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(81, 1).CellType = TextCellType34
        Me.sprPLComp_19_Sheet1.Cells.Get(81, 1).ColumnSpan = 4
        Me.sprPLComp_19_Sheet1.Cells.Get(81, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(81, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPLComp_19_Sheet1.Cells.Get(81, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(81, 1).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(81, 1).Value = "Audit fee"
        Me.sprPLComp_19_Sheet1.Cells.Get(81, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(81, 2).StyleName = "Static843"
        Me.sprPLComp_19_Sheet1.Cells.Get(81, 3).StyleName = "Static843"
        Me.sprPLComp_19_Sheet1.Cells.Get(81, 4).StyleName = "Static843"
        Me.sprPLComp_19_Sheet1.Cells.Get(81, 5).StyleName = "Button2696"
        Me.sprPLComp_19_Sheet1.Cells.Get(81, 5).Tag = "Audit Fee-PL Account"
        Me.sprPLComp_19_Sheet1.Cells.Get(81, 6).StyleName = "Font2783"
        Me.sprPLComp_19_Sheet1.Cells.Get(82, 0).StyleName = "Static65"
        Me.sprPLComp_19_Sheet1.Cells.Get(82, 0).Value = "46"
        Me.sprPLComp_19_Sheet1.Cells.Get(82, 1).BackColor = System.Drawing.Color.Transparent
        TextCellType35.Static = True
        TextCellType35.WordWrap = True
        Me.sprPLComp_19_Sheet1.Cells.Get(82, 1).CellType = TextCellType35
        Me.sprPLComp_19_Sheet1.Cells.Get(82, 1).ColumnSpan = 4
        Me.sprPLComp_19_Sheet1.Cells.Get(82, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_19_Sheet1.Cells.Get(82, 1).ForeColor = System.Drawing.Color.Blue
        Me.sprPLComp_19_Sheet1.Cells.Get(82, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(82, 1).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(82, 1).Value = "Other expenses (specify nature and amount)"
        Me.sprPLComp_19_Sheet1.Cells.Get(82, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPLComp_19_Sheet1.Cells.Get(82, 2).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(82, 3).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(82, 4).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(82, 5).StyleName = "Button2696"
        Me.sprPLComp_19_Sheet1.Cells.Get(82, 5).Tag = "Other Expences-PL Account"
        Me.sprPLComp_19_Sheet1.Cells.Get(82, 6).StyleName = "Color674"
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 0).StyleName = "Static65"
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 0).Value = "47"
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 1).BackColor = System.Drawing.Color.Transparent
        TextCellType36.Static = True
        TextCellType36.WordWrap = True
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 1).CellType = TextCellType36
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 1).ForeColor = System.Drawing.Color.Blue
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 1).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 1).Value = "i"
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 2).BackColor = System.Drawing.Color.Transparent
        TextCellType37.Static = True
        TextCellType37.WordWrap = True
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 2).CellType = TextCellType37
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 2).ColumnSpan = 3
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 2).ForeColor = System.Drawing.Color.Blue
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 2).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 2).Value = "Bad debts (specify PAN and Amount)"
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 3).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 4).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 5).StyleName = "Button2696"
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 5).Tag = "Bad debts-PL Account"
        Me.sprPLComp_19_Sheet1.Cells.Get(83, 6).StyleName = "Color1768"
        Me.sprPLComp_19_Sheet1.Cells.Get(84, 0).RowSpan = 3
        Me.sprPLComp_19_Sheet1.Cells.Get(84, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(84, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(84, 1).Value = "ii"
        TextCellType38.WordWrap = True
        Me.sprPLComp_19_Sheet1.Cells.Get(84, 2).CellType = TextCellType38
        Me.sprPLComp_19_Sheet1.Cells.Get(84, 2).ColumnSpan = 3
        Me.sprPLComp_19_Sheet1.Cells.Get(84, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprPLComp_19_Sheet1.Cells.Get(84, 2).ForeColor = System.Drawing.Color.Blue
        Me.sprPLComp_19_Sheet1.Cells.Get(84, 2).Value = "Others (more than Rs. 1 lakh) where" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "PAN is not available"
        Me.sprPLComp_19_Sheet1.Cells.Get(84, 5).StyleName = "Button767"
        Me.sprPLComp_19_Sheet1.Cells.Get(84, 5).Tag = "Bad debts more than 1 lakh-PL Account"
        Me.sprPLComp_19_Sheet1.Cells.Get(85, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(85, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(85, 1).Value = "iii"
        Me.sprPLComp_19_Sheet1.Cells.Get(85, 2).ColumnSpan = 3
        Me.sprPLComp_19_Sheet1.Cells.Get(85, 2).StyleName = "Font2783"
        Me.sprPLComp_19_Sheet1.Cells.Get(85, 2).Value = "Others (amounts less than Rs. 1 lakh)"
        Me.sprPLComp_19_Sheet1.Cells.Get(85, 5).StyleName = "Button767"
        Me.sprPLComp_19_Sheet1.Cells.Get(85, 5).Tag = "Bad debts less than 1 lakh-PL Account"
        Me.sprPLComp_19_Sheet1.Cells.Get(86, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(86, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(86, 1).Value = "iv"
        Me.sprPLComp_19_Sheet1.Cells.Get(86, 2).ColumnSpan = 3
        Me.sprPLComp_19_Sheet1.Cells.Get(86, 2).StyleName = "Font2783"
        Me.sprPLComp_19_Sheet1.Cells.Get(86, 2).Value = "Total Bad Debt ( i + ii + iii)"
        Me.sprPLComp_19_Sheet1.Cells.Get(86, 5).StyleName = "Font2783"
        Me.sprPLComp_19_Sheet1.Cells.Get(86, 5).Value = "47iii"
        Me.sprPLComp_19_Sheet1.Cells.Get(86, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprPLComp_19_Sheet1.Cells.Get(86, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprPLComp_19_Sheet1.Cells.Get(86, 6).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPLComp_19_Sheet1.Cells.Get(86, 6).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(86, 6).Value = 0
        Me.sprPLComp_19_Sheet1.Cells.Get(86, 7).Value = 0
        TextCellType39.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(87, 0).CellType = TextCellType39
        Me.sprPLComp_19_Sheet1.Cells.Get(87, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(87, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(87, 0).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(87, 0).Value = "48"
        Me.sprPLComp_19_Sheet1.Cells.Get(87, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPLComp_19_Sheet1.Cells.Get(87, 1).BackColor = System.Drawing.Color.Transparent
        TextCellType40.Static = True
        TextCellType40.WordWrap = True
        Me.sprPLComp_19_Sheet1.Cells.Get(87, 1).CellType = TextCellType40
        Me.sprPLComp_19_Sheet1.Cells.Get(87, 1).ColumnSpan = 4
        Me.sprPLComp_19_Sheet1.Cells.Get(87, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(87, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPLComp_19_Sheet1.Cells.Get(87, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(87, 1).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(87, 1).Value = "Provision for bad and doubtful debts"
        Me.sprPLComp_19_Sheet1.Cells.Get(87, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(87, 2).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(87, 3).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(87, 4).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(87, 5).StyleName = "Button2696"
        Me.sprPLComp_19_Sheet1.Cells.Get(87, 5).Tag = "Provision for bad and doubtful debts-PL Account"
        Me.sprPLComp_19_Sheet1.Cells.Get(87, 6).StyleName = "Font2783"
        TextCellType41.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(88, 0).CellType = TextCellType41
        Me.sprPLComp_19_Sheet1.Cells.Get(88, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(88, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(88, 0).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(88, 0).Value = "49"
        Me.sprPLComp_19_Sheet1.Cells.Get(88, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPLComp_19_Sheet1.Cells.Get(88, 1).BackColor = System.Drawing.Color.Transparent
        TextCellType42.Static = True
        TextCellType42.WordWrap = True
        Me.sprPLComp_19_Sheet1.Cells.Get(88, 1).CellType = TextCellType42
        Me.sprPLComp_19_Sheet1.Cells.Get(88, 1).ColumnSpan = 4
        Me.sprPLComp_19_Sheet1.Cells.Get(88, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(88, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPLComp_19_Sheet1.Cells.Get(88, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(88, 1).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(88, 1).Value = "Other provisions"
        Me.sprPLComp_19_Sheet1.Cells.Get(88, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(88, 2).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(88, 3).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(88, 4).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(88, 5).StyleName = "Button2696"
        Me.sprPLComp_19_Sheet1.Cells.Get(88, 5).Tag = "Other provisions-PL Account"
        Me.sprPLComp_19_Sheet1.Cells.Get(88, 6).StyleName = "Font2783"
        TextCellType43.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(89, 0).CellType = TextCellType43
        Me.sprPLComp_19_Sheet1.Cells.Get(89, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(89, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(89, 0).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(89, 0).Value = "50"
        Me.sprPLComp_19_Sheet1.Cells.Get(89, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPLComp_19_Sheet1.Cells.Get(89, 1).BackColor = System.Drawing.Color.Transparent
        TextCellType44.Static = True
        TextCellType44.WordWrap = True
        Me.sprPLComp_19_Sheet1.Cells.Get(89, 1).CellType = TextCellType44
        Me.sprPLComp_19_Sheet1.Cells.Get(89, 1).ColumnSpan = 4
        Me.sprPLComp_19_Sheet1.Cells.Get(89, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(89, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPLComp_19_Sheet1.Cells.Get(89, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(89, 1).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(89, 1).Value = "Profit before interest, depreciation and taxes [15 – (16 to 21 + 22xi + 23v + 24 to 29 + 30iii + " & _
        "31iii + 32iii + 33 to 43 + 44x + 45 + 46+ 47iv + 48 + 49)]"
        Me.sprPLComp_19_Sheet1.Cells.Get(89, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(89, 2).StyleName = "Static843"
        Me.sprPLComp_19_Sheet1.Cells.Get(89, 3).StyleName = "Static843"
        Me.sprPLComp_19_Sheet1.Cells.Get(89, 4).StyleName = "Static843"
        Me.sprPLComp_19_Sheet1.Cells.Get(89, 5).StyleName = "Font329"
        Me.sprPLComp_19_Sheet1.Cells.Get(89, 5).Value = "50"
        Me.sprPLComp_19_Sheet1.Cells.Get(89, 6).StyleName = "Color295"
        TextCellType45.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(90, 0).CellType = TextCellType45
        Me.sprPLComp_19_Sheet1.Cells.Get(90, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(90, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(90, 0).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(90, 0).Value = "51"
        Me.sprPLComp_19_Sheet1.Cells.Get(90, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPLComp_19_Sheet1.Cells.Get(90, 1).BackColor = System.Drawing.Color.Transparent
        TextCellType46.Static = True
        TextCellType46.WordWrap = True
        Me.sprPLComp_19_Sheet1.Cells.Get(90, 1).CellType = TextCellType46
        Me.sprPLComp_19_Sheet1.Cells.Get(90, 1).ColumnSpan = 4
        Me.sprPLComp_19_Sheet1.Cells.Get(90, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(90, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPLComp_19_Sheet1.Cells.Get(90, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(90, 1).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(90, 1).Value = "Interest"
        Me.sprPLComp_19_Sheet1.Cells.Get(90, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(90, 2).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(90, 3).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(90, 4).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(90, 5).StyleName = "Static2735"
        Me.sprPLComp_19_Sheet1.Cells.Get(90, 5).Tag = "Interest-PL"
        Me.sprPLComp_19_Sheet1.Cells.Get(90, 6).StyleName = "Color295"
        Me.sprPLComp_19_Sheet1.Cells.Get(91, 0).RowSpan = 3
        Me.sprPLComp_19_Sheet1.Cells.Get(91, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(91, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(91, 1).Value = "i"
        TextCellType47.WordWrap = True
        Me.sprPLComp_19_Sheet1.Cells.Get(91, 2).CellType = TextCellType47
        Me.sprPLComp_19_Sheet1.Cells.Get(91, 2).ColumnSpan = 3
        Me.sprPLComp_19_Sheet1.Cells.Get(91, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(91, 2).Value = "Paid outside India, or paid in India to a non-resident other than a company or a fo" & _
        "reign company"
        Me.sprPLComp_19_Sheet1.Cells.Get(91, 5).StyleName = "Button767"
        Me.sprPLComp_19_Sheet1.Cells.Get(91, 5).Tag = "Interest to non resident-PL Account"
        Me.sprPLComp_19_Sheet1.Cells.Get(92, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(92, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(92, 1).Value = "ii"
        Me.sprPLComp_19_Sheet1.Cells.Get(92, 2).ColumnSpan = 3
        Me.sprPLComp_19_Sheet1.Cells.Get(92, 2).StyleName = "Font2783"
        Me.sprPLComp_19_Sheet1.Cells.Get(92, 2).Value = "To others"
        Me.sprPLComp_19_Sheet1.Cells.Get(92, 5).StyleName = "Button767"
        Me.sprPLComp_19_Sheet1.Cells.Get(92, 5).Tag = "Interest to others-PL Account"
        Me.sprPLComp_19_Sheet1.Cells.Get(93, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(93, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(93, 1).Value = "iii"
        Me.sprPLComp_19_Sheet1.Cells.Get(93, 2).ColumnSpan = 3
        Me.sprPLComp_19_Sheet1.Cells.Get(93, 2).StyleName = "Font2783"
        Me.sprPLComp_19_Sheet1.Cells.Get(93, 2).Value = "Total (i + ii)"
        Me.sprPLComp_19_Sheet1.Cells.Get(93, 5).Value = "51iii"
        Me.sprPLComp_19_Sheet1.Cells.Get(93, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprPLComp_19_Sheet1.Cells.Get(93, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprPLComp_19_Sheet1.Cells.Get(93, 6).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPLComp_19_Sheet1.Cells.Get(93, 6).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(93, 6).Value = 0
        Me.sprPLComp_19_Sheet1.Cells.Get(93, 7).Formula = "R92C8+R93C8"
        Me.sprPLComp_19_Sheet1.Cells.Get(93, 7).Value = 0.0R
        TextCellType48.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(94, 0).CellType = TextCellType48
        Me.sprPLComp_19_Sheet1.Cells.Get(94, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(94, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(94, 0).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(94, 0).Value = "52"
        Me.sprPLComp_19_Sheet1.Cells.Get(94, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPLComp_19_Sheet1.Cells.Get(94, 1).BackColor = System.Drawing.Color.Transparent
        TextCellType49.Static = True
        TextCellType49.WordWrap = True
        Me.sprPLComp_19_Sheet1.Cells.Get(94, 1).CellType = TextCellType49
        Me.sprPLComp_19_Sheet1.Cells.Get(94, 1).ColumnSpan = 4
        Me.sprPLComp_19_Sheet1.Cells.Get(94, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(94, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPLComp_19_Sheet1.Cells.Get(94, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(94, 1).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(94, 1).Value = "Depreciation and amortization"
        Me.sprPLComp_19_Sheet1.Cells.Get(94, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(94, 2).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(94, 3).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(94, 4).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(94, 5).StyleName = "Button2696"
        Me.sprPLComp_19_Sheet1.Cells.Get(94, 5).Tag = "Depreciation-PL Account"
        Me.sprPLComp_19_Sheet1.Cells.Get(94, 6).StyleName = "Font2783"
        TextCellType50.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(95, 0).CellType = TextCellType50
        Me.sprPLComp_19_Sheet1.Cells.Get(95, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(95, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(95, 0).Value = "53"
        Me.sprPLComp_19_Sheet1.Cells.Get(95, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(95, 1).BackColor = System.Drawing.Color.Transparent
        TextCellType51.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(95, 1).CellType = TextCellType51
        Me.sprPLComp_19_Sheet1.Cells.Get(95, 1).ColumnSpan = 4
        Me.sprPLComp_19_Sheet1.Cells.Get(95, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(95, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPLComp_19_Sheet1.Cells.Get(95, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(95, 1).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(95, 1).Value = "Net Profit before taxes (50 – 51iii – 52)"
        Me.sprPLComp_19_Sheet1.Cells.Get(95, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(95, 2).StyleName = "Static843"
        Me.sprPLComp_19_Sheet1.Cells.Get(95, 3).StyleName = "Static843"
        Me.sprPLComp_19_Sheet1.Cells.Get(95, 4).StyleName = "Static843"
        Me.sprPLComp_19_Sheet1.Cells.Get(95, 5).StyleName = "Font329"
        Me.sprPLComp_19_Sheet1.Cells.Get(95, 5).Value = "53"
        Me.sprPLComp_19_Sheet1.Cells.Get(95, 6).StyleName = "Color295"
        TextCellType52.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(96, 0).CellType = TextCellType52
        Me.sprPLComp_19_Sheet1.Cells.Get(96, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(96, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(96, 0).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(96, 0).Value = "54"
        Me.sprPLComp_19_Sheet1.Cells.Get(96, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPLComp_19_Sheet1.Cells.Get(96, 1).BackColor = System.Drawing.Color.Transparent
        TextCellType53.Static = True
        TextCellType53.WordWrap = True
        Me.sprPLComp_19_Sheet1.Cells.Get(96, 1).CellType = TextCellType53
        Me.sprPLComp_19_Sheet1.Cells.Get(96, 1).ColumnSpan = 4
        Me.sprPLComp_19_Sheet1.Cells.Get(96, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(96, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPLComp_19_Sheet1.Cells.Get(96, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(96, 1).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(96, 1).Value = "Provision for current tax"
        Me.sprPLComp_19_Sheet1.Cells.Get(96, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(96, 2).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(96, 3).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(96, 4).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(96, 5).StyleName = "Button2696"
        Me.sprPLComp_19_Sheet1.Cells.Get(96, 5).Tag = "Provision for current tax-PL Account"
        Me.sprPLComp_19_Sheet1.Cells.Get(96, 6).StyleName = "Font2783"
        TextCellType54.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(97, 0).CellType = TextCellType54
        Me.sprPLComp_19_Sheet1.Cells.Get(97, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(97, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(97, 0).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(97, 0).Value = "55"
        Me.sprPLComp_19_Sheet1.Cells.Get(97, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPLComp_19_Sheet1.Cells.Get(97, 1).BackColor = System.Drawing.Color.Transparent
        TextCellType55.Static = True
        TextCellType55.WordWrap = True
        Me.sprPLComp_19_Sheet1.Cells.Get(97, 1).CellType = TextCellType55
        Me.sprPLComp_19_Sheet1.Cells.Get(97, 1).ColumnSpan = 4
        Me.sprPLComp_19_Sheet1.Cells.Get(97, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(97, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPLComp_19_Sheet1.Cells.Get(97, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(97, 1).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(97, 1).Value = "Provision for Deferred Tax and deffered liability"
        Me.sprPLComp_19_Sheet1.Cells.Get(97, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(97, 2).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(97, 3).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(97, 4).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(97, 5).StyleName = "Button2696"
        Me.sprPLComp_19_Sheet1.Cells.Get(97, 5).Tag = "Provision for Deferrred Tax-PL Account"
        Me.sprPLComp_19_Sheet1.Cells.Get(97, 6).StyleName = "Font2783"
        TextCellType56.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(98, 0).CellType = TextCellType56
        Me.sprPLComp_19_Sheet1.Cells.Get(98, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(98, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(98, 0).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(98, 0).Value = "56"
        Me.sprPLComp_19_Sheet1.Cells.Get(98, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPLComp_19_Sheet1.Cells.Get(98, 1).BackColor = System.Drawing.Color.Transparent
        TextCellType57.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(98, 1).CellType = TextCellType57
        Me.sprPLComp_19_Sheet1.Cells.Get(98, 1).ColumnSpan = 4
        Me.sprPLComp_19_Sheet1.Cells.Get(98, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(98, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPLComp_19_Sheet1.Cells.Get(98, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(98, 1).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(98, 1).Value = "Profit after tax (53 – 54 – 55)"
        Me.sprPLComp_19_Sheet1.Cells.Get(98, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(98, 2).StyleName = "Static843"
        Me.sprPLComp_19_Sheet1.Cells.Get(98, 3).StyleName = "Text185"
        Me.sprPLComp_19_Sheet1.Cells.Get(98, 4).StyleName = "Static843"
        Me.sprPLComp_19_Sheet1.Cells.Get(98, 5).StyleName = "Font329"
        Me.sprPLComp_19_Sheet1.Cells.Get(98, 5).Value = "56"
        Me.sprPLComp_19_Sheet1.Cells.Get(98, 6).StyleName = "Color295"
        TextCellType58.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(99, 0).CellType = TextCellType58
        Me.sprPLComp_19_Sheet1.Cells.Get(99, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(99, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(99, 0).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(99, 0).Value = "57"
        Me.sprPLComp_19_Sheet1.Cells.Get(99, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPLComp_19_Sheet1.Cells.Get(99, 1).BackColor = System.Drawing.Color.Transparent
        TextCellType1.Static = True
        TextCellType1.WordWrap = True
        Me.sprPLComp_19_Sheet1.Cells.Get(99, 1).CellType = TextCellType1
        Me.sprPLComp_19_Sheet1.Cells.Get(99, 1).ColumnSpan = 4
        Me.sprPLComp_19_Sheet1.Cells.Get(99, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(99, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPLComp_19_Sheet1.Cells.Get(99, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(99, 1).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(99, 1).Value = "Balance brought forward from previous year"
        Me.sprPLComp_19_Sheet1.Cells.Get(99, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(99, 2).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(99, 3).StyleName = "Color892"
        Me.sprPLComp_19_Sheet1.Cells.Get(99, 4).StyleName = "Static1554"
        Me.sprPLComp_19_Sheet1.Cells.Get(99, 5).StyleName = "Button2696"
        Me.sprPLComp_19_Sheet1.Cells.Get(99, 5).Tag = "Balance from previous year-PL Account"
        Me.sprPLComp_19_Sheet1.Cells.Get(99, 6).StyleName = "Font2783"
        TextCellType2.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(100, 0).CellType = TextCellType2
        Me.sprPLComp_19_Sheet1.Cells.Get(100, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(100, 0).Value = "58"
        Me.sprPLComp_19_Sheet1.Cells.Get(100, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPLComp_19_Sheet1.Cells.Get(100, 1).BackColor = System.Drawing.Color.Transparent
        TextCellType3.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(100, 1).CellType = TextCellType3
        Me.sprPLComp_19_Sheet1.Cells.Get(100, 1).ColumnSpan = 4
        Me.sprPLComp_19_Sheet1.Cells.Get(100, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(100, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPLComp_19_Sheet1.Cells.Get(100, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(100, 1).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(100, 1).Value = "Amount available for appropriation (56 + 57)"
        Me.sprPLComp_19_Sheet1.Cells.Get(100, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(100, 2).StyleName = "Static843"
        Me.sprPLComp_19_Sheet1.Cells.Get(100, 3).StyleName = "Static843"
        Me.sprPLComp_19_Sheet1.Cells.Get(100, 4).StyleName = "Static843"
        Me.sprPLComp_19_Sheet1.Cells.Get(100, 5).StyleName = "Font329"
        Me.sprPLComp_19_Sheet1.Cells.Get(100, 5).Value = "58"
        Me.sprPLComp_19_Sheet1.Cells.Get(100, 6).StyleName = "Color295"
        Me.sprPLComp_19_Sheet1.Cells.Get(101, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(101, 0).Value = 59
        Me.sprPLComp_19_Sheet1.Cells.Get(101, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprPLComp_19_Sheet1.Cells.Get(101, 1).ColumnSpan = 4
        Me.sprPLComp_19_Sheet1.Cells.Get(101, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(101, 1).Value = "Appropriations"
        Me.sprPLComp_19_Sheet1.Cells.Get(101, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(101, 3).StyleName = "Font1469"
        Me.sprPLComp_19_Sheet1.Cells.Get(101, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprPLComp_19_Sheet1.Cells.Get(101, 6).Locked = True
        TextCellType4.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 0).CellType = TextCellType4
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 0).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 0).RowSpan = 6
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 1).Value = "i"
        TextCellType5.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 2).CellType = TextCellType5
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 2).ColumnSpan = 3
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 2).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 2).Value = "Transfer to reserves and surplus"
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 3).StyleName = "Static2378"
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 4).StyleName = "Static2378"
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 5).StyleName = "Button2696"
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 5).Tag = "Transfer to reserve and surplus-PL Account"
        Me.sprPLComp_19_Sheet1.Cells.Get(102, 6).StyleName = "Font2783"
        TextCellType6.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(103, 0).CellType = TextCellType6
        Me.sprPLComp_19_Sheet1.Cells.Get(103, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(103, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(103, 0).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(103, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPLComp_19_Sheet1.Cells.Get(103, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprPLComp_19_Sheet1.Cells.Get(103, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(103, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(103, 1).Value = "ii"
        TextCellType7.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(103, 2).CellType = TextCellType7
        Me.sprPLComp_19_Sheet1.Cells.Get(103, 2).ColumnSpan = 3
        Me.sprPLComp_19_Sheet1.Cells.Get(103, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(103, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPLComp_19_Sheet1.Cells.Get(103, 2).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(103, 2).Value = "Proposed dividend/ Interim dividend"
        Me.sprPLComp_19_Sheet1.Cells.Get(103, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(103, 3).StyleName = "Static2378"
        Me.sprPLComp_19_Sheet1.Cells.Get(103, 4).StyleName = "Static2378"
        Me.sprPLComp_19_Sheet1.Cells.Get(103, 5).StyleName = "Button2696"
        Me.sprPLComp_19_Sheet1.Cells.Get(103, 5).Tag = "Praposed divident-PL Account"
        Me.sprPLComp_19_Sheet1.Cells.Get(103, 6).StyleName = "Font2783"
        TextCellType8.Static = True
        Me.sprPLComp_19_Sheet1.Cells.Get(104, 0).CellType = TextCellType8
        Me.sprPLComp_19_Sheet1.Cells.Get(104, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(104, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPLComp_19_Sheet1.Cells.Get(104, 0).Locked = True
        Me.sprPLComp_19_Sheet1.Cells.Get(104, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPLComp_19_Sheet1.Cells.Get(104, 1).BackColor = System.Drawing.Color.Transparent
        Me.sprPLComp_19_Sheet1.Cells.Get(104, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprPLComp_19_Sheet1.Cells.Get(104, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center


    End Sub

End Class
