' Loads saved business figures for the current assessee and assessment year into spreadsheet grids
' on the form. The first routine fills a fixed column of the other-information sheet from one row
' of business data plus a list of allowable 43B amounts, then runs that sheet's change handler.
' The second copies quantity records for traded goods, raw materials and finished products into
' three grids, adding grid rows as needed. Both build their queries from the shared intAssesseeNo
' and strAY values through the shared strsql variable and read results with GetTable, so those
' values must be set before either routine runs.
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes only into column 4 of the other-information sheet, each value on a fixed row, so
    ''' these row numbers must match the sheet layout.
    ''' </summary>
    Private Sub FillScheduleOI()
        Dim rsData As New DataTable

        ' The year goes inside quotes with any single quote doubled, so a value like A'B stays
        ' inside the literal; the assessee number is numeric and goes in unquoted.
        strsql = "Select * From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        rsData = GetTable(strsql)
        ' Only the first matching row is read; when there is none, the sheet is left as it was.
        If rsData.Rows.Count > 0 Then
            sprOI_Sheet1.Cells(0, 4).Text = rsData.Rows(0)("MethodOfAccounting").ToString
            ' The flag is compared as text, so only a stored true value writes Yes; false or null
            ' leaves the cell unchanged rather than writing No.
            If rsData.Rows(0)("ChangeInMethodOfAccounting").ToString = "True" Then
                sprOI_Sheet1.Cells(1, 4).Text = "Yes"
            End If
            sprOI_Sheet1.Cells(2, 4).Text = rsData.Rows(0)("EffectOnPLFromAccountingStandard").ToString
            ' A null column becomes an empty string; any other value is shown as stored.
            sprOI_Sheet1.Cells(4, 4).Text = IIf(IsDBNull(rsData.Rows(0)("RawMaterial")), "", rsData.Rows(0)("RawMaterial"))
            sprOI_Sheet1.Cells(5, 4).Text = IIf(IsDBNull(rsData.Rows(0)("FinishedGoods")), "", rsData.Rows(0)("FinishedGoods"))
            If rsData.Rows(0)("ChangeInStockValuation").ToString = "True" Then
                sprOI_Sheet1.Cells(6, 4).Text = "Yes"
            End If
            sprOI_Sheet1.Cells(7, 4).Text = IIf(IsDBNull(rsData.Rows(0)("EffectOnPLFromValuation")), "", rsData.Rows(0)("EffectOnPLFromValuation"))
            sprOI_Sheet1.Cells(9, 4).Text = IIf(IsDBNull(rsData.Rows(0)("AmtSec28")), "", rsData.Rows(0)("AmtSec28"))
            sprOI_Sheet1.Cells(10, 4).Text = IIf(IsDBNull(rsData.Rows(0)("Credits")), "", rsData.Rows(0)("Credits"))
            sprOI_Sheet1.Cells(11, 4).Text = IIf(IsDBNull(rsData.Rows(0)("EscalationClaims")), "", rsData.Rows(0)("EscalationClaims"))
            sprOI_Sheet1.Cells(12, 4).Text = IIf(IsDBNull(rsData.Rows(0)("OtherItem")), "", rsData.Rows(0)("OtherItem"))
            sprOI_Sheet1.Cells(13, 4).Text = IIf(IsDBNull(rsData.Rows(0)("CapitalReceipt")), "", rsData.Rows(0)("CapitalReceipt"))
            ' The tax amounts go to rows 87 to 90, well below the first block, leaving the rows in
            ' between to the 43B amounts below.
            sprOI_Sheet1.Cells(87, 4).Text = IIf(IsDBNull(rsData.Rows(0)("ExciseDuty")), "", rsData.Rows(0)("ExciseDuty"))
            sprOI_Sheet1.Cells(88, 4).Text = IIf(IsDBNull(rsData.Rows(0)("ServiceTax")), "", rsData.Rows(0)("ServiceTax"))
            sprOI_Sheet1.Cells(89, 4).Text = IIf(IsDBNull(rsData.Rows(0)("VAT")), "", rsData.Rows(0)("VAT"))
            sprOI_Sheet1.Cells(90, 4).Text = IIf(IsDBNull(rsData.Rows(0)("OtherTax")), "", rsData.Rows(0)("OtherTax"))

            ' ToString shows a null value here as an empty cell, the same result as the IIf checks
            ' above.
            sprOI_Sheet1.Cells(97, 4).Text = rsData.Rows(0)("IncomePriorPeriod").ToString
        End If

        ' Only adjustment rows whose section name is exactly 43B Allowable are read, in whatever
        ' order the query returns them.
        strsql = "Select * From BussAdjDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "' And SectionName= '43B Allowable'"
        rsData = GetTable(strsql)
        If rsData.Rows.Count > 0 Then
            For intRow As Integer = 0 To rsData.Rows.Count - 1
                ' Each amount goes one row lower, starting at row 70, so three records fill rows
                ' 70, 71 and 72; Val turns blank or non-numeric text into 0.
                sprOI_Sheet1.Cells(intRow + 70, 4).Text = Val(rsData.Rows(intRow)("Amount").ToString)
            Next
        End If

        ' The change handler is called directly with no sender or event arguments so it reacts to
        ' the loaded values, so it must cope with both being Nothing.
        sprOI_Change(Nothing, Nothing)
    End Sub

    Private Sub FillScheduleQD()
        Dim rsData As New DataTable
        Dim intRowCount As Integer
        Dim strUOM As String
        'Goods Traded
        strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        rsData = GetTable(strsql)
        For intRowCount = 0 To rsData.Rows.Count - 1
            ' The grid grows by one row whenever the record index reaches its current row count;
            ' it never shrinks, so existing rows past the last record keep what they held.
            If intRowCount > sprGoodsTraded_Sheet1.RowCount - 1 Then
                sprGoodsTraded_Sheet1.RowCount += 1
            End If
            strUOM = ""
            ' Only the text after the first hyphen is kept as the unit: 12-KGS shows KGS, A-B-C
            ' shows B, and a value with no hyphen leaves the unit blank.
            If rsData.Rows(intRowCount)("UnitOfMeasure").ToString <> "" And rsData.Rows(intRowCount)("UnitOfMeasure").ToString.Contains("-") Then
                strUOM = rsData.Rows(intRowCount)("UnitOfMeasure").ToString.Split("-"c)(1)
            End If
            sprGoodsTraded_Sheet1.Cells(intRowCount, 0).Text = IIf(IsDBNull(rsData.Rows(intRowCount)("ItemName")), "", rsData.Rows(intRowCount)("ItemName"))
            sprGoodsTraded_Sheet1.Cells(intRowCount, 1).Text = strUOM
            sprGoodsTraded_Sheet1.Cells(intRowCount, 2).Text = IIf(IsDBNull(rsData.Rows(intRowCount)("OpeningStock")), "", rsData.Rows(intRowCount)("OpeningStock"))
            sprGoodsTraded_Sheet1.Cells(intRowCount, 3).Text = IIf(IsDBNull(rsData.Rows(intRowCount)("PurchasePreviousYr")), "", rsData.Rows(intRowCount)("PurchasePreviousYr"))
            sprGoodsTraded_Sheet1.Cells(intRowCount, 4).Text = IIf(IsDBNull(rsData.Rows(intRowCount)("SalesPreviousYr")), "", rsData.Rows(intRowCount)("SalesPreviousYr"))
            sprGoodsTraded_Sheet1.Cells(intRowCount, 5).Text = IIf(IsDBNull(rsData.Rows(intRowCount)("ClosingStock")), "", rsData.Rows(intRowCount)("ClosingStock"))
            sprGoodsTraded_Sheet1.Cells(intRowCount, 6).Text = IIf(IsDBNull(rsData.Rows(intRowCount)("ShortageOrExcess")), "", rsData.Rows(intRowCount)("ShortageOrExcess"))
        Next

        'Raw materials
        strsql = "Select * From Form3CDRawMaterials Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        rsData.Clear()
        rsData = GetTable(strsql)
        For intRowCount = 0 To rsData.Rows.Count - 1
            ' Raw materials grow their grid the same way as traded goods.
            If intRowCount > sprRawmaterial_Sheet1.RowCount - 1 Then
                sprRawmaterial_Sheet1.RowCount += 1
            End If
            strUOM = ""
            ' Units are cut down the same way as for traded goods.
            If rsData.Rows(intRowCount)("UnitOfMeasure").ToString <> "" And rsData.Rows(intRowCount)("UnitOfMeasure").ToString.Contains("-") Then
                strUOM = rsData.Rows(intRowCount)("UnitOfMeasure").ToString.Split("-"c)(1)
            End If
            sprRawmaterial_Sheet1.Cells(intRowCount, 0).Text = IIf(IsDBNull(rsData.Rows(intRowCount)("ItemName")), "", rsData.Rows(intRowCount)("ItemName"))
            sprRawmaterial_Sheet1.Cells(intRowCount, 1).Text = strUOM
            sprRawmaterial_Sheet1.Cells(intRowCount, 2).Text = IIf(IsDBNull(rsData.Rows(intRowCount)("OpeningStock")), "", rsData.Rows(intRowCount)("OpeningStock"))
            sprRawmaterial_Sheet1.Cells(intRowCount, 3).Text = IIf(IsDBNull(rsData.Rows(intRowCount)("PurchasePreviousYr")), "", rsData.Rows(intRowCount)("PurchasePreviousYr"))
            sprRawmaterial_Sheet1.Cells(intRowCount, 4).Text = IIf(IsDBNull(rsData.Rows(intRowCount)("ConsumptionPreviousYr")), "", rsData.Rows(intRowCount)("ConsumptionPreviousYr"))
            sprRawmaterial_Sheet1.Cells(intRowCount, 5).Text = IIf(IsDBNull(rsData.Rows(intRowCount)("SalesPreviousYr")), "", rsData.Rows(intRowCount)("SalesPreviousYr"))
            sprRawmaterial_Sheet1.Cells(intRowCount, 6).Text = IIf(IsDBNull(rsData.Rows(intRowCount)("ClosingStock")), "", rsData.Rows(intRowCount)("ClosingStock"))
            sprRawmaterial_Sheet1.Cells(intRowCount, 7).Text = IIf(IsDBNull(rsData.Rows(intRowCount)("FinishedProdYield")), "", rsData.Rows(intRowCount)("FinishedProdYield"))
            sprRawmaterial_Sheet1.Cells(intRowCount, 8).Text = IIf(IsDBNull(rsData.Rows(intRowCount)("PercentYield")), "", rsData.Rows(intRowCount)("PercentYield"))
            ' A positive yield is divided by 100, so 85 becomes 0.85; zero, negative or blank
            ' values stay as loaded. The test reads back the cell filled on the line above.
            If Val(sprRawmaterial_Sheet1.Cells(intRowCount, 8).Value) > 0 Then sprRawmaterial_Sheet1.Cells(intRowCount, 8).Text = Val(sprRawmaterial_Sheet1.Cells(intRowCount, 8).Value) / 100
            sprRawmaterial_Sheet1.Cells(intRowCount, 9).Text = IIf(IsDBNull(rsData.Rows(intRowCount)("ShortageOrExcess")), "", rsData.Rows(intRowCount)("ShortageOrExcess"))
        Next

        'FinishedProduct
        strsql = "Select * From Form3CDFinishedProducts Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        rsData.Clear()
        rsData = GetTable(strsql)
        For intRowCount = 0 To rsData.Rows.Count - 1
            ' Finished products grow their grid the same way as the other two.
            If intRowCount > sprFinishedProduct_Sheet1.RowCount - 1 Then
                sprFinishedProduct_Sheet1.RowCount += 1
            End If
            strUOM = ""
            If rsData.Rows(intRowCount)("UnitOfMeasure").ToString <> "" And rsData.Rows(intRowCount)("UnitOfMeasure").ToString.Contains("-") Then
                strUOM = rsData.Rows(intRowCount)("UnitOfMeasure").ToString.Split("-"c)(1)
            End If
            ' Unlike the other two grids, these columns go through ToString and Val, so a null
            ' name shows empty and null or non-numeric quantities show 0.
            sprFinishedProduct_Sheet1.Cells(intRowCount, 0).Text = rsData.Rows(intRowCount)("ItemName").ToString
            sprFinishedProduct_Sheet1.Cells(intRowCount, 1).Text = strUOM
            sprFinishedProduct_Sheet1.Cells(intRowCount, 2).Text = Val(rsData.Rows(intRowCount)("OpeningStock").ToString)
            sprFinishedProduct_Sheet1.Cells(intRowCount, 3).Text = Val(rsData.Rows(intRowCount)("PurchasePreviousYr").ToString)
            sprFinishedProduct_Sheet1.Cells(intRowCount, 4).Text = Val(rsData.Rows(intRowCount)("QuanMfgPreviousYr").ToString)
            sprFinishedProduct_Sheet1.Cells(intRowCount, 5).Text = Val(rsData.Rows(intRowCount)("SalesPreviousYr").ToString)
            sprFinishedProduct_Sheet1.Cells(intRowCount, 6).Text = Val(rsData.Rows(intRowCount)("ClosingStock").ToString)
            sprFinishedProduct_Sheet1.Cells(intRowCount, 7).Text = Val(rsData.Rows(intRowCount)("ShortageOrExcess").ToString)
        Next
    End Sub
End Class
