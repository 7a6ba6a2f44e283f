' Loads one assessee's saved figures for the selected assessment year into the spread grids of two
' schedules. FillScheduleOI copies one row of other business information into fixed cells of
' column 4 on the OI sheet. It then lists the 43B allowable adjustment amounts from row 69 down,
' and finally runs the sheet's change handler once. FillScheduleQD copies goods traded, raw
' materials and finished products into three grids, one database row per grid row, adding grid
' rows when the data outgrows them. Both depend on intAssesseeNo and strAY already naming the
' assessee and year, since every query is built from them.
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the OI sheet from two queries, BussOtherInfo and then BussAdjDetails, and then calls
    ''' sprOI_Change. The cell coordinates must match the sheet's row layout, because values are
    ''' placed by position rather than by label.
    ''' </summary>
    Private Sub FillScheduleOI()
        Dim dttable As New DataTable
        strsql = "Select * From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dttable = Connect.GetTable(strsql)
        ' Only the first matching row is used. When nothing matches, every cell in this block
        ' keeps whatever text it already had.
        If dttable.Rows.Count > 0 Then
            ' IIf evaluates both branches, which is harmless here because reading a DBNull field
            ' does not throw. A null shows as an empty cell instead of the text of DBNull.
            sprOI_Sheet1.Cells(0, 4).Text = IIf(IsDBNull(dttable.Rows(0)("MethodOfAccounting")), "", dttable.Rows(0)("MethodOfAccounting"))
            ' A boolean column converts to the string "True" when set. Any other value, including
            ' null, leaves the cell untouched rather than writing "No".
            If dttable.Rows(0)("ChangeInMethodOfAccounting").ToString = "True" Then
                sprOI_Sheet1.Cells(1, 4).Text = "Yes"
            End If
            sprOI_Sheet1.Cells(2, 4).Text = IIf(IsDBNull(dttable.Rows(0)("EffectOnPLFromAccountingStandard")), "", dttable.Rows(0)("EffectOnPLFromAccountingStandard"))
            sprOI_Sheet1.Cells(4, 4).Text = IIf(IsDBNull(dttable.Rows(0)("RawMaterial")), "", dttable.Rows(0)("RawMaterial"))
            sprOI_Sheet1.Cells(5, 4).Text = IIf(IsDBNull(dttable.Rows(0)("FinishedGoods")), "", dttable.Rows(0)("FinishedGoods"))
            ' Follows the same rule as the accounting-method flag: only a stored True writes
            ' "Yes".
            If dttable.Rows(0)("ChangeInStockValuation").ToString = "True" Then
                sprOI_Sheet1.Cells(6, 4).Text = "Yes"
            End If
            sprOI_Sheet1.Cells(7, 4).Text = IIf(IsDBNull(dttable.Rows(0)("EffectOnPLFromValuation")), "", dttable.Rows(0)("EffectOnPLFromValuation"))
            sprOI_Sheet1.Cells(9, 4).Text = IIf(IsDBNull(dttable.Rows(0)("AmtSec28")), "", dttable.Rows(0)("AmtSec28"))
            sprOI_Sheet1.Cells(10, 4).Text = IIf(IsDBNull(dttable.Rows(0)("Credits")), "", dttable.Rows(0)("Credits"))
            sprOI_Sheet1.Cells(11, 4).Text = IIf(IsDBNull(dttable.Rows(0)("EscalationClaims")), "", dttable.Rows(0)("EscalationClaims"))
            sprOI_Sheet1.Cells(12, 4).Text = IIf(IsDBNull(dttable.Rows(0)("OtherItem")), "", dttable.Rows(0)("OtherItem"))
            sprOI_Sheet1.Cells(13, 4).Text = IIf(IsDBNull(dttable.Rows(0)("CapitalReceipt")), "", dttable.Rows(0)("CapitalReceipt"))
            ' These fields go to rows 85 to 88 and row 92, well below the first block. The rows
            ' between them are filled by other means, such as the 43B list that starts at row 69.
            sprOI_Sheet1.Cells(85, 4).Text = IIf(IsDBNull(dttable.Rows(0)("ExciseDuty")), "", dttable.Rows(0)("ExciseDuty"))
            sprOI_Sheet1.Cells(86, 4).Text = IIf(IsDBNull(dttable.Rows(0)("ServiceTax")), "", dttable.Rows(0)("ServiceTax"))
            sprOI_Sheet1.Cells(87, 4).Text = IIf(IsDBNull(dttable.Rows(0)("VAT")), "", dttable.Rows(0)("VAT"))
            sprOI_Sheet1.Cells(88, 4).Text = IIf(IsDBNull(dttable.Rows(0)("OtherTax")), "", dttable.Rows(0)("OtherTax"))
            sprOI_Sheet1.Cells(92, 4).Text = IIf(IsDBNull(dttable.Rows(0)("IncomePriorPeriod")), "", dttable.Rows(0)("IncomePriorPeriod"))
            'Amount as per section 43B Expense Allowable as Deduction
        End If
        ' Every adjustment row whose SectionName is exactly '43B Allowable' is listed, in the
        ' order the table returns them.
        strsql = "Select * From BussAdjDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "' And SectionName= '43B Allowable'"
        dttable = Connect.GetTable(strsql)
        If dttable.Rows.Count > 0 Then
            For i As Integer = 0 To dttable.Rows.Count - 1
                ' The i-th matching row lands on sheet row 69 + i, so a third entry goes to row
                ' 71. Val turns a non-numeric or empty Amount into 0.
                sprOI_Sheet1.Cells(69 + i, 4).Text = Val(dttable.Rows(i)("Amount").ToString)
            Next
        End If
        ' Calls the sheet's change handler directly with no sender or event arguments, so its work
        ' runs once over the freshly loaded values. It is placed after both queries so that it
        ' sees the 43B amounts as well.
        sprOI_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Each of the three blocks queries one Form3CD table and writes row i of the result to grid
    ''' row i, starting at row 0. Grid rows past the end of the data are not touched.
    ''' </summary>
    Private Sub FillScheduleQD()
        Dim i As Integer
        Dim dttable As New DataTable
        Dim strUOM As String
        strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dttable = Connect.GetTable(strsql)
        For i = 0 To dttable.Rows.Count - 1
            ' The grid grows by exactly one row whenever the data index reaches its current
            ' RowCount, so it always has room for row i.
            If i > sprGoodsTraded_Sheet1.RowCount - 1 Then sprGoodsTraded_Sheet1.RowCount += 1
            ' Only the text after the first hyphen is kept, so "A-B" shows "B" and "A-B-C" also
            ' shows "B". A value without a hyphen gives an empty unit.
            strUOM = "" : If dttable.Rows(i)("UnitOfMeasure").ToString <> "" And dttable.Rows(i)("UnitOfMeasure").ToString.Contains("-") Then strUOM = dttable.Rows(i)("UnitOfMeasure").ToString.Split("-")(1)
            sprGoodsTraded_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dttable.Rows(i)("ItemName")), "", dttable.Rows(i)("ItemName"))
            sprGoodsTraded_Sheet1.Cells(i, 1).Text = strUOM
            sprGoodsTraded_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dttable.Rows(i)("OpeningStock")), "", dttable.Rows(i)("OpeningStock"))
            sprGoodsTraded_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dttable.Rows(i)("PurchasePreviousYr")), "", dttable.Rows(i)("PurchasePreviousYr"))
            sprGoodsTraded_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dttable.Rows(i)("SalesPreviousYr")), "", dttable.Rows(i)("SalesPreviousYr"))
            sprGoodsTraded_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dttable.Rows(i)("ClosingStock")), "", dttable.Rows(i)("ClosingStock"))
            sprGoodsTraded_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dttable.Rows(i)("ShortageOrExcess")), "", dttable.Rows(i)("ShortageOrExcess"))
        Next
        strsql = "Select * From Form3CDRawMaterials Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dttable.Clear()
        dttable = Connect.GetTable(strsql)
        For i = 0 To dttable.Rows.Count - 1
            If i > sprRawmaterial_Sheet1.RowCount - 1 Then sprRawmaterial_Sheet1.RowCount += 1
            strUOM = "" : If dttable.Rows(i)("UnitOfMeasure").ToString <> "" And dttable.Rows(i)("UnitOfMeasure").ToString.Contains("-") Then strUOM = dttable.Rows(i)("UnitOfMeasure").ToString.Split("-")(1)
            sprRawmaterial_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dttable.Rows(i)("ItemName")), "", dttable.Rows(i)("ItemName"))
            sprRawmaterial_Sheet1.Cells(i, 1).Text = strUOM
            sprRawmaterial_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dttable.Rows(i)("OpeningStock")), "", dttable.Rows(i)("OpeningStock"))
            sprRawmaterial_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dttable.Rows(i)("PurchasePreviousYr")), "", dttable.Rows(i)("PurchasePreviousYr"))
            sprRawmaterial_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dttable.Rows(i)("ConsumptionPreviousYr")), "", dttable.Rows(i)("ConsumptionPreviousYr"))
            sprRawmaterial_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dttable.Rows(i)("SalesPreviousYr")), "", dttable.Rows(i)("SalesPreviousYr"))
            sprRawmaterial_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dttable.Rows(i)("ClosingStock")), "", dttable.Rows(i)("ClosingStock"))
            sprRawmaterial_Sheet1.Cells(i, 7).Text = IIf(IsDBNull(dttable.Rows(i)("FinishedProdYield")), "", dttable.Rows(i)("FinishedProdYield"))
            sprRawmaterial_Sheet1.Cells(i, 8).Text = IIf(IsDBNull(dttable.Rows(i)("PercentYield")), "", dttable.Rows(i)("PercentYield"))
            ' A positive stored yield is divided by 100 before display, so 85 becomes 0.85. A
            ' zero, blank or non-numeric value is left as it was read.
            If Val(sprRawmaterial_Sheet1.Cells(i, 8).Value) > 0 Then sprRawmaterial_Sheet1.Cells(i, 8).Text = Val(sprRawmaterial_Sheet1.Cells(i, 8).Value) / 100
            sprRawmaterial_Sheet1.Cells(i, 9).Text = IIf(IsDBNull(dttable.Rows(i)("ShortageOrExcess")), "", dttable.Rows(i)("ShortageOrExcess"))
        Next
        strsql = "Select * From Form3CDFinishedProducts Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dttable.Clear()
        dttable = Connect.GetTable(strsql)
        For i = 0 To dttable.Rows.Count - 1
            If i > sprFinishedProduct_Sheet1.RowCount - 1 Then sprFinishedProduct_Sheet1.RowCount += 1
            ' Uses the same unit rule as the other two grids: the segment after the first hyphen,
            ' or empty when the value has no hyphen.
            strUOM = "" : If dttable.Rows(i)("UnitOfMeasure").ToString <> "" And dttable.Rows(i)("UnitOfMeasure").ToString.Contains("-") Then strUOM = dttable.Rows(i)("UnitOfMeasure").ToString.Split("-")(1)
            sprFinishedProduct_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dttable.Rows(i)("ItemName")), "", dttable.Rows(i)("ItemName"))
            sprFinishedProduct_Sheet1.Cells(i, 1).Text = strUOM
            sprFinishedProduct_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dttable.Rows(i)("OpeningStock")), "", dttable.Rows(i)("OpeningStock"))
            sprFinishedProduct_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dttable.Rows(i)("PurchasePreviousYr")), "", dttable.Rows(i)("PurchasePreviousYr"))
            sprFinishedProduct_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dttable.Rows(i)("QuanMfgPreviousYr")), "", dttable.Rows(i)("QuanMfgPreviousYr"))
            sprFinishedProduct_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dttable.Rows(i)("SalesPreviousYr")), "", dttable.Rows(i)("SalesPreviousYr"))
            sprFinishedProduct_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dttable.Rows(i)("ClosingStock")), "", dttable.Rows(i)("ClosingStock"))
            sprFinishedProduct_Sheet1.Cells(i, 7).Text = IIf(IsDBNull(dttable.Rows(i)("ShortageOrExcess")), "", dttable.Rows(i)("ShortageOrExcess"))
        Next
    End Sub
End Class
