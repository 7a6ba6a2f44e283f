' Loads saved schedule data for one assessee and assessment year into the form's spreadsheet grids
' and text boxes. FillScheduleQD copies goods-traded, raw-material and finished-product rows into
' their three quantity grids. FillExemptIncome sorts other-income rows into dividend and interest
' totals or listed exempt items, and adds capital-gain exemptions. It also refills the
' partner-firm grid and appends profit-share rows. Both read the shared strsql, intAssesseeNo and
' strAY, and each ends by re-running grid change handlers so derived totals match the new data.
Imports ITR2017
Imports ITR4ITR217
Imports ITR5ITR2017
Imports FarPoint.Win.Spread
Imports System.Data.OleDb

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

#Region "FormLoad"

    Private Sub FillScheduleQD()
        Dim I As Integer
        Dim dt As New DataTable
        Dim strUnit As String

        ' Goods traded come first; grid columns 0 to 6 take item, unit, opening stock, purchases,
        ' sales, closing stock and shortage or excess in that order.
        strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)
        For I = 0 To dt.Rows.Count - 1
            ' Grows the grid one row at a time only when the data runs past the rows it already
            ' has.
            If I > sprGoodsTraded_Sheet1.RowCount - 1 Then sprGoodsTraded_Sheet1.RowCount += 1
            strUnit = ""
            ' Keeps only the text between the first and second hyphen of the stored unit, so "A-B"
            ' gives "B"; a unit with no hyphen leaves the column blank.
            If Not dt.Rows(I).Item("UnitOfMeasure").ToString = "" And dt.Rows(I).Item("UnitOfMeasure").ToString.Contains("-") Then strUnit = dt.Rows(I).Item("UnitOfMeasure").ToString.Split("-")(1)

            ' DBNull becomes an empty cell here rather than zero, so missing figures show blank in
            ' this grid.
            sprGoodsTraded_Sheet1.Cells(I, 0).Text = IIf(IsDBNull(dt.Rows(I).Item("ItemName")), "", dt.Rows(I).Item("ItemName"))
            sprGoodsTraded_Sheet1.Cells(I, 1).Text = strUnit
            sprGoodsTraded_Sheet1.Cells(I, 2).Text = IIf(IsDBNull(dt.Rows(I).Item("OpeningStock")), "", dt.Rows(I).Item("OpeningStock"))
            sprGoodsTraded_Sheet1.Cells(I, 3).Text = IIf(IsDBNull(dt.Rows(I).Item("PurchasePreviousYr")), "", dt.Rows(I).Item("PurchasePreviousYr"))
            sprGoodsTraded_Sheet1.Cells(I, 4).Text = IIf(IsDBNull(dt.Rows(I).Item("SalesPreviousYr")), "", dt.Rows(I).Item("SalesPreviousYr"))
            sprGoodsTraded_Sheet1.Cells(I, 5).Text = IIf(IsDBNull(dt.Rows(I).Item("ClosingStock")), "", dt.Rows(I).Item("ClosingStock"))
            sprGoodsTraded_Sheet1.Cells(I, 6).Text = IIf(IsDBNull(dt.Rows(I).Item("ShortageOrExcess")), "", dt.Rows(I).Item("ShortageOrExcess"))
        Next

        ' Raw materials use ten columns, adding consumption, finished-product yield and percent
        ' yield to the goods-traded layout.
        strsql = "Select * From Form3CDRawMaterials Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt.Clear()
        dt = Connect.GetTable(strsql)
        For I = 0 To dt.Rows.Count - 1
            If I > sprRawmaterial_Sheet1.RowCount - 1 Then sprRawmaterial_Sheet1.RowCount += 1
            strUnit = ""
            If Not dt.Rows(I).Item("UnitOfMeasure").ToString = "" And dt.Rows(I).Item("UnitOfMeasure").ToString.Contains("-") Then strUnit = dt.Rows(I).Item("UnitOfMeasure").ToString.Split("-")(1)

            sprRawmaterial_Sheet1.Cells(I, 0).Text = IIf(IsDBNull(dt.Rows(I).Item("ItemName")), "", dt.Rows(I).Item("ItemName"))
            sprRawmaterial_Sheet1.Cells(I, 1).Text = strUnit
            sprRawmaterial_Sheet1.Cells(I, 2).Text = IIf(IsDBNull(dt.Rows(I).Item("OpeningStock")), "", dt.Rows(I).Item("OpeningStock"))
            sprRawmaterial_Sheet1.Cells(I, 3).Text = IIf(IsDBNull(dt.Rows(I).Item("PurchasePreviousYr")), "", dt.Rows(I).Item("PurchasePreviousYr"))
            sprRawmaterial_Sheet1.Cells(I, 4).Text = IIf(IsDBNull(dt.Rows(I).Item("ConsumptionPreviousYr")), "", dt.Rows(I).Item("ConsumptionPreviousYr"))
            sprRawmaterial_Sheet1.Cells(I, 5).Text = IIf(IsDBNull(dt.Rows(I).Item("SalesPreviousYr")), "", dt.Rows(I).Item("SalesPreviousYr"))
            sprRawmaterial_Sheet1.Cells(I, 6).Text = IIf(IsDBNull(dt.Rows(I).Item("ClosingStock")), "", dt.Rows(I).Item("ClosingStock"))
            sprRawmaterial_Sheet1.Cells(I, 7).Text = IIf(IsDBNull(dt.Rows(I).Item("FinishedProdYield")), "", dt.Rows(I).Item("FinishedProdYield"))
            sprRawmaterial_Sheet1.Cells(I, 8).Text = IIf(IsDBNull(dt.Rows(I).Item("PercentYield")), "", dt.Rows(I).Item("PercentYield"))
            ' Percent yield is stored as a whole number and shown as a fraction, so 85 becomes
            ' 0.85; zero, blank or non-numeric values are left as read.
            If Val(sprRawmaterial_Sheet1.Cells(I, 8).Value) > 0 Then sprRawmaterial_Sheet1.Cells(I, 8).Text = Val(sprRawmaterial_Sheet1.Cells(I, 8).Value) / 100
            sprRawmaterial_Sheet1.Cells(I, 9).Text = IIf(IsDBNull(dt.Rows(I).Item("ShortageOrExcess")), "", dt.Rows(I).Item("ShortageOrExcess"))
        Next

        ' Finished products add the quantity manufactured column.
        strsql = "Select * From Form3CDFinishedProducts Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt.Clear()
        dt = Connect.GetTable(strsql)
        For I = 0 To dt.Rows.Count - 1
            If I > sprFinishedProduct_Sheet1.RowCount - 1 Then sprFinishedProduct_Sheet1.RowCount += 1
            strUnit = ""
            If Not dt.Rows(I).Item("UnitOfMeasure").ToString = "" And dt.Rows(I).Item("UnitOfMeasure").ToString.Contains("-") Then strUnit = dt.Rows(I).Item("UnitOfMeasure").ToString.Split("-")(1)
            sprFinishedProduct_Sheet1.Cells(I, 0).Text = dt.Rows(I).Item("ItemName").ToString
            sprFinishedProduct_Sheet1.Cells(I, 1).Text = strUnit
            ' Unlike the other two grids, numbers here pass through Val, so a null or blank field
            ' shows as 0 instead of an empty cell.
            sprFinishedProduct_Sheet1.Cells(I, 2).Text = Val(dt.Rows(I).Item("OpeningStock").ToString)
            sprFinishedProduct_Sheet1.Cells(I, 3).Text = Val(dt.Rows(I).Item("PurchasePreviousYr").ToString)
            sprFinishedProduct_Sheet1.Cells(I, 4).Text = Val(dt.Rows(I).Item("QuanMfgPreviousYr").ToString)
            sprFinishedProduct_Sheet1.Cells(I, 5).Text = Val(dt.Rows(I).Item("SalesPreviousYr").ToString)
            sprFinishedProduct_Sheet1.Cells(I, 6).Text = Val(dt.Rows(I).Item("ClosingStock").ToString)
            sprFinishedProduct_Sheet1.Cells(I, 7).Text = Val(dt.Rows(I).Item("ShortageOrExcess").ToString)
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Sorts other-income rows into exempt interest and dividend totals or itemised exempt lines.
    ''' It then adds capital-gain based exempt items, reloads the partner-firm grid and appends
    ''' profit-share lines. intNewRow tracks the next free row of the exempt-details grid
    ''' throughout.
    ''' </summary>
    Private Function FillExemptIncome() As Double
        Dim strOtherInfo As String
        Dim dblExemptInt, dblExemptProfit, dblExemptDiv As Double
        ' Only rows with MinorNo '0' are read, so income recorded against a minor is not included
        ' here.
        strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " &
                " and AY='" & strAY.ToString & "' and MinorNo='0'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        Dim intNewRow As Short
        intNewRow = 0
        For intM = 0 To dt1.Rows.Count - 1
            ' Keeps intNewRow inside the grid; a row is added whenever the grid is full, even if
            ' this income row is later summed into a total rather than listed.
            If intNewRow >= sprOtherExemptDetails_Sheet1.RowCount Then sprOtherExemptDetails_Sheet1.RowCount += 1
            If DicExemptItemList.ContainsKey(dt1.Rows(intM).Item("strOthIncomeSource").ToString) Then
                ' DicExemptItemList maps an income source name to a code, and the code decides
                ' where the amount goes.
                Select Case DicExemptItemList.Item(dt1.Rows(intM).Item("strOthIncomeSource").ToString).ToString
                    Case "10(34)" ' Dividend
                        dblExemptDiv += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    Case "115BBDA" ' Dividend
                        ' Each 115BBDA row counts at most 1,000,000, so an entry of 1,500,000 adds
                        ' 1,000,000 to the dividend total.
                        dblExemptDiv += If(Val(dt1.Rows(intM).Item("OthIncome").ToString) > 1000000, 1000000, Val(dt1.Rows(intM).Item("OthIncome").ToString))
                    Case "Int", "10(11)"
                        dblExemptInt += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    Case Else
                        sprOtherExemptDetails_Sheet1.Cells(intNewRow, 0).Text = dt1.Rows(intM).Item("strOthIncomeSource").ToString
                        sprOtherExemptDetails_Sheet1.Cells(intNewRow, 1).Text = Val(dt1.Rows(intM).Item("OthIncome").ToString)
                        intNewRow += 1
                End Select
            Else
                ' Sources not in the dictionary are treated as exempt only when their other-info
                ' text contains "EXEMPT" in any letter case.
                strOtherInfo = dt1.Rows(intM).Item("OthIncOthInfo").ToString
                If UCase(strOtherInfo).Contains("EXEMPT") And UCase(dt1.Rows(intM).Item("strOthIncomeSource").ToString).Contains("INTEREST") Then
                    dblExemptInt += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                ElseIf UCase(strOtherInfo).Contains("EXEMPT") And UCase(dt1.Rows(intM).Item("strOthIncomeSource").ToString).Contains("PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES") Then
                    ' Pass-through amounts are added to whatever the text box already holds rather
                    ' than replacing it.
                    txtExemptPass.Text = Val(txtExemptPass.Text) + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                ElseIf UCase(strOtherInfo).Contains("EXEMPT") Then
                    sprOtherExemptDetails_Sheet1.Cells(intNewRow, 1).Value = Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    sprOtherExemptDetails_Sheet1.Cells(intNewRow, 0).Text = dt1.Rows(intM).Item("strOthIncomeSource").ToString
                    intNewRow += 1
                End If
            End If
        Next

        ' Only the first CGOther row is used; agriculture and land-acquired amounts become listed
        ' exempt lines when positive.
        strsql = "Select us947111A,us947Not111A,LTCG10,ExemptAgriculture,LandAcquired From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        Dim str As String
        If dt1.Rows.Count > 0 Then
            dblExemptProfit += Val(dt1.Rows(0).Item("LTCG10").ToString)
            If Val(dt1.Rows(0).Item("ExemptAgriculture").ToString) > 0 Then
                sprOtherExemptDetails_Sheet1.RowCount += 1
                sprOtherExemptDetails_Sheet1.Cells(intNewRow, 0).Text = "Agriculture"
                sprOtherExemptDetails_Sheet1.Cells(intNewRow, 1).Value = Val(dt1.Rows(0).Item("ExemptAgriculture").ToString)
                intNewRow += 1
            End If
            If Val(dt1.Rows(0).Item("LandAcquired").ToString) > 0 Then
                sprOtherExemptDetails_Sheet1.RowCount += 1
                sprOtherExemptDetails_Sheet1.Cells(intNewRow, 0).Text = "Land Acquired"
                sprOtherExemptDetails_Sheet1.Cells(intNewRow, 1).Value = Val(dt1.Rows(0).Item("LandAcquired").ToString)
                intNewRow += 1
            End If
            ' These two values are written into fixed cells of the short-term gains grid, so the
            ' grid's row layout must keep those positions.
            sprSTCG_Sheet1.Cells(12, 4).Value = Val(dt1.Rows(0).Item("us947111A").ToString)
            sprSTCG_Sheet1.Cells(45, 4).Value = Val(dt1.Rows(0).Item("us947Not111A").ToString)
        End If
        str = ""
        ' Matches long-term gains taxed at rate 0 on listed shares, securities or fund units; the
        ' same asset type appears twice in the condition.
        str = "(AssetType='Listed Securities/Units' or AssetType='Listed Shares and Securities' or " &
                         "AssetType='Units of UTI or Equity Oriented Mutual Fund' or AssetType='Units of Debts Oriented Mutual Fund' or " &
                         "AssetType='Listed Securities/Units') and CGType='LTCG' and TaxRate=0"
        strsql = "Select sum(CapitalGain) as CGTotal from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and " & str & ""
        ' Val turns a non-numeric result into 0, so an empty sum adds nothing.
        dblExemptProfit += Val(Connect.Getsqlvalue(strsql, Nothing).ToString)

        txtInterestExmptIncome.Text = dblExemptInt
        txtDividendExmptIncome.Text = dblExemptDiv
        ' Resets the accumulator so the profit-share line built below counts only shares from the
        ' firm grid.
        dblExemptProfit = 0
        strsql = "SELECT * FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        Dim dt As DataTable = Connect.GetTable(strsql)


        ' Clears the partner grid before refilling so rows from an earlier load do not remain.
        sprSchIFPartenerDetail_Sheet1.ClearRange(0, 0, sprSchIFPartenerDetail_Sheet1.RowCount - 1, sprSchIFPartenerDetail_Sheet1.ColumnCount - 1, True)

        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                If i >= sprSchIFPartenerDetail_Sheet1.RowCount Then
                    sprSchIFPartenerDetail_Sheet1.RowCount += 1
                End If
                sprSchIFPartenerDetail_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("FirmName").ToString
                sprSchIFPartenerDetail_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("FirmPAN").ToString
                ' Only the first character of each flag is kept, so "Yes" is shown as "Y".
                If dt.Rows(i).Item("FirmAudited").ToString <> "" Then sprSchIFPartenerDetail_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("FirmAudited").ToString.Substring(0, 1)
                If dt.Rows(i).Item("Sec92EFlag").ToString <> "" Then sprSchIFPartenerDetail_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("Sec92EFlag").ToString.Substring(0, 1)
                ' Profit percent is stored as a whole number and shown as a fraction, so 25
                ' becomes 0.25.
                sprSchIFPartenerDetail_Sheet1.Cells(i, 4).Value = Val(dt.Rows(i).Item("ProfitPercent").ToString) / 100
                sprSchIFPartenerDetail_Sheet1.Cells(i, 5).Value = dt.Rows(i).Item("ProfitShare").ToString
                ' Totals the profit share as read back from the cell, so non-numeric text counts
                ' as 0.
                dblExemptProfit += Val(sprSchIFPartenerDetail_Sheet1.Cells(i, 5).Value)
                sprSchIFPartenerDetail_Sheet1.Cells(i, 6).Value = dt.Rows(i).Item("CapitalBalanceOn31stMarch").ToString
            Next
            txtNumberOfFirms.Text = Val(dt.Rows.Count)
        End If

        ' Runs the grid's change handler directly so values it derives from the grid reflect the
        ' new rows; it receives Nothing for both arguments.
        sprSchIFPartenerDetail_Change(Nothing, Nothing)


        ' A "Profit Share" exempt line is added only when the firm shares total more than zero.
        If dblExemptProfit > 0 Then
            sprOtherExemptDetails_Sheet1.RowCount += 1
            sprOtherExemptDetails_Sheet1.Cells(intNewRow, 0).Text = "Profit Share"
            sprOtherExemptDetails_Sheet1.Cells(intNewRow, 1).Value = dblExemptProfit
            intNewRow += 1
        End If
        dblExemptProfit = 0
        strsql = "SELECT sum(AOPProfitShare) FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        ' The AOP profit-share sum becomes a second "Profit Share" line, separate from the firm
        ' total above.
        dblExemptProfit = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)

        If dblExemptProfit > 0 Then
            sprOtherExemptDetails_Sheet1.RowCount += 1
            sprOtherExemptDetails_Sheet1.Cells(intNewRow, 0).Text = "Profit Share"
            sprOtherExemptDetails_Sheet1.Cells(intNewRow, 1).Value = dblExemptProfit
        End If


        ' Re-runs the exempt grid's change handler so its totals include every line added above.
        sprExempt_Change(Nothing, Nothing)
    End Function

End Class
