' Loads one assessee's stored balance sheet and profit and loss figures for a financial year into
' two spreadsheet grids, and keeps a summary text box per grid column in step with the grids.
' LoadData queries two tables and copies the first row's fields into fixed cells, then refreshes
' the summary boxes. The two Change handlers recompute the same boxes after each edit and raise
' the form's change flags. Summary values are read back from grid cells that this code never
' writes itself: balance sheet rows 18 and 39, and profit and loss row 27.
Imports System.Math
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmFinStateNCE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills both grids from the database and then sets the summary boxes. If a query returns no
    ''' rows, that grid and its boxes keep whatever they already showed.
    ''' </summary>
    Private Sub LoadData()
        Dim tblAssCat As DataTable
        ' The financial year has each apostrophe doubled so that it stays inside the quoted SQL
        ' literal. The assessee number goes in as it is.
        StrSql = "Select * from FinStatementNCEBS where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString.Replace("'", "''") & "'"
        ' The same DataTable variable is reused for the profit and loss query further down. The
        ' balance sheet values must therefore be copied out before that reassignment.
        tblAssCat = GetTable(StrSql)
        ' Only Rows(0) is read. Any extra rows for the same assessee and year are ignored.
        If tblAssCat.Rows.Count > 0 Then
            ' Each field goes through ToString and then Val, so a DBNull value becomes an empty
            ' string and lands as 0. Text such as "12.5abc" keeps only its leading number, 12.5.
            ' The Double result is turned back into text for the cell. Column 3 takes the plain
            ' field names, and rows 5, 6, 11, 12, 17 to 21, 30, 31 and 38 onward are not written.
            sprBalanceSheet_Sheet1.Cells(3, 3).Text = Val(tblAssCat.Rows(0).Item("OwnCapAcc").ToString())
            sprBalanceSheet_Sheet1.Cells(4, 3).Text = Val(tblAssCat.Rows(0).Item("ResAndSur").ToString())
            sprBalanceSheet_Sheet1.Cells(7, 3).Text = Val(tblAssCat.Rows(0).Item("LTborrow").ToString())
            sprBalanceSheet_Sheet1.Cells(8, 3).Text = Val(tblAssCat.Rows(0).Item("DefTaxLib").ToString())
            sprBalanceSheet_Sheet1.Cells(9, 3).Text = Val(tblAssCat.Rows(0).Item("OthLTlib").ToString())
            sprBalanceSheet_Sheet1.Cells(10, 3).Text = Val(tblAssCat.Rows(0).Item("LTProvision").ToString())
            sprBalanceSheet_Sheet1.Cells(13, 3).Text = Val(tblAssCat.Rows(0).Item("STborrow").ToString())
            sprBalanceSheet_Sheet1.Cells(14, 3).Text = Val(tblAssCat.Rows(0).Item("TradePay").ToString())
            sprBalanceSheet_Sheet1.Cells(15, 3).Text = Val(tblAssCat.Rows(0).Item("OtherCurLib").ToString())
            sprBalanceSheet_Sheet1.Cells(16, 3).Text = Val(tblAssCat.Rows(0).Item("STProvision").ToString())
            sprBalanceSheet_Sheet1.Cells(22, 3).Text = Val(tblAssCat.Rows(0).Item("PropPlantEquip").ToString())
            sprBalanceSheet_Sheet1.Cells(23, 3).Text = Val(tblAssCat.Rows(0).Item("IntanAsset").ToString())
            sprBalanceSheet_Sheet1.Cells(24, 3).Text = Val(tblAssCat.Rows(0).Item("Capitalwork").ToString())
            sprBalanceSheet_Sheet1.Cells(25, 3).Text = Val(tblAssCat.Rows(0).Item("IntTanDevlop").ToString())
            sprBalanceSheet_Sheet1.Cells(26, 3).Text = Val(tblAssCat.Rows(0).Item("NonCurInvest").ToString())
            sprBalanceSheet_Sheet1.Cells(27, 3).Text = Val(tblAssCat.Rows(0).Item("DepTaxAsset").ToString())
            sprBalanceSheet_Sheet1.Cells(28, 3).Text = Val(tblAssCat.Rows(0).Item("LTLoanAdv").ToString())
            sprBalanceSheet_Sheet1.Cells(29, 3).Text = Val(tblAssCat.Rows(0).Item("OthNoncurAsset").ToString())
            sprBalanceSheet_Sheet1.Cells(32, 3).Text = Val(tblAssCat.Rows(0).Item("CurInvet").ToString())
            sprBalanceSheet_Sheet1.Cells(33, 3).Text = Val(tblAssCat.Rows(0).Item("Inventories").ToString())
            sprBalanceSheet_Sheet1.Cells(34, 3).Text = Val(tblAssCat.Rows(0).Item("Traderecive").ToString())
            sprBalanceSheet_Sheet1.Cells(35, 3).Text = Val(tblAssCat.Rows(0).Item("CashBankBal").ToString())
            sprBalanceSheet_Sheet1.Cells(36, 3).Text = Val(tblAssCat.Rows(0).Item("STLoanAdv").ToString())
            sprBalanceSheet_Sheet1.Cells(37, 3).Text = Val(tblAssCat.Rows(0).Item("OthCurAsset").ToString())


            ' Column 4 repeats the same row layout as column 3, filled from the fields whose names
            ' end in "1". A new item needs both a column 3 line and a column 4 line here, plus a
            ' matching save.
            sprBalanceSheet_Sheet1.Cells(3, 4).Text = Val(tblAssCat.Rows(0).Item("OwnCapAcc1").ToString())
            sprBalanceSheet_Sheet1.Cells(4, 4).Text = Val(tblAssCat.Rows(0).Item("ResAndSur1").ToString())
            sprBalanceSheet_Sheet1.Cells(7, 4).Text = Val(tblAssCat.Rows(0).Item("LTborrow1").ToString())
            sprBalanceSheet_Sheet1.Cells(8, 4).Text = Val(tblAssCat.Rows(0).Item("DefTaxLib1").ToString())
            sprBalanceSheet_Sheet1.Cells(9, 4).Text = Val(tblAssCat.Rows(0).Item("OthLTlib1").ToString())
            sprBalanceSheet_Sheet1.Cells(10, 4).Text = Val(tblAssCat.Rows(0).Item("LTProvision1").ToString())
            sprBalanceSheet_Sheet1.Cells(13, 4).Text = Val(tblAssCat.Rows(0).Item("STborrow1").ToString())
            sprBalanceSheet_Sheet1.Cells(14, 4).Text = Val(tblAssCat.Rows(0).Item("TradePay1").ToString())
            sprBalanceSheet_Sheet1.Cells(15, 4).Text = Val(tblAssCat.Rows(0).Item("OtherCurLib1").ToString())
            sprBalanceSheet_Sheet1.Cells(16, 4).Text = Val(tblAssCat.Rows(0).Item("STProvision1").ToString())
            sprBalanceSheet_Sheet1.Cells(22, 4).Text = Val(tblAssCat.Rows(0).Item("PropPlantEquip1").ToString())
            sprBalanceSheet_Sheet1.Cells(23, 4).Text = Val(tblAssCat.Rows(0).Item("IntanAsset1").ToString())
            sprBalanceSheet_Sheet1.Cells(24, 4).Text = Val(tblAssCat.Rows(0).Item("Capitalwork1").ToString())
            sprBalanceSheet_Sheet1.Cells(25, 4).Text = Val(tblAssCat.Rows(0).Item("IntTanDevlop1").ToString())
            sprBalanceSheet_Sheet1.Cells(26, 4).Text = Val(tblAssCat.Rows(0).Item("NonCurInvest1").ToString())
            sprBalanceSheet_Sheet1.Cells(27, 4).Text = Val(tblAssCat.Rows(0).Item("DepTaxAsset1").ToString())
            sprBalanceSheet_Sheet1.Cells(28, 4).Text = Val(tblAssCat.Rows(0).Item("LTLoanAdv1").ToString())
            sprBalanceSheet_Sheet1.Cells(29, 4).Text = Val(tblAssCat.Rows(0).Item("OthNoncurAsset1").ToString())
            sprBalanceSheet_Sheet1.Cells(32, 4).Text = Val(tblAssCat.Rows(0).Item("CurInvet1").ToString())
            sprBalanceSheet_Sheet1.Cells(33, 4).Text = Val(tblAssCat.Rows(0).Item("Inventories1").ToString())
            sprBalanceSheet_Sheet1.Cells(34, 4).Text = Val(tblAssCat.Rows(0).Item("Traderecive1").ToString())
            sprBalanceSheet_Sheet1.Cells(35, 4).Text = Val(tblAssCat.Rows(0).Item("CashBankBal1").ToString())
            sprBalanceSheet_Sheet1.Cells(36, 4).Text = Val(tblAssCat.Rows(0).Item("STLoanAdv1").ToString())
            sprBalanceSheet_Sheet1.Cells(37, 4).Text = Val(tblAssCat.Rows(0).Item("OthCurAsset1").ToString())
            ' Each box shows row 18 minus row 39 of its column, using whatever those cells hold
            ' after the load. For example, 500 and 480 give 20, and an empty cell counts as 0. So
            ' the box reads 0 only when the two rows are equal.
            txtbscol1.Text = Val(sprBalanceSheet_Sheet1.Cells(18, 3).Text) - Val(sprBalanceSheet_Sheet1.Cells(39, 3).Text)
            txtbscol2.Text = Val(sprBalanceSheet_Sheet1.Cells(18, 4).Text) - Val(sprBalanceSheet_Sheet1.Cells(39, 4).Text)

        End If

        ' The profit and loss table is keyed the same way as the balance sheet table, by assessee
        ' number and year with the apostrophe-doubled year.
        StrSql = "Select * from FinStatementNCEPL where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString.Replace("'", "''") & "'"
        tblAssCat = GetTable(StrSql)
        ' This block is independent of the balance sheet block. One table can have a row for the
        ' year while the other does not.
        If tblAssCat.Rows.Count > 0 Then
            ' Profit and loss values use rows 1 to 25 of column 3, skipping rows 3, 4, 10, 11, 13,
            ' 15, 17, 18, 22 and 23.
            sprPL_Sheet1.Cells(1, 3).Text = Val(tblAssCat.Rows(0).Item("RevenueOpp").ToString())
            sprPL_Sheet1.Cells(2, 3).Text = Val(tblAssCat.Rows(0).Item("OthIncome").ToString())
            sprPL_Sheet1.Cells(5, 3).Text = Val(tblAssCat.Rows(0).Item("CostGold").ToString())
            sprPL_Sheet1.Cells(6, 3).Text = Val(tblAssCat.Rows(0).Item("EmpExp").ToString())
            sprPL_Sheet1.Cells(7, 3).Text = Val(tblAssCat.Rows(0).Item("FinCost").ToString())
            sprPL_Sheet1.Cells(8, 3).Text = Val(tblAssCat.Rows(0).Item("Depreciation").ToString())
            sprPL_Sheet1.Cells(9, 3).Text = Val(tblAssCat.Rows(0).Item("OthExp").ToString())
            sprPL_Sheet1.Cells(12, 3).Text = Val(tblAssCat.Rows(0).Item("ExcepItems").ToString())
            sprPL_Sheet1.Cells(14, 3).Text = Val(tblAssCat.Rows(0).Item("ExtraItems").ToString())
            sprPL_Sheet1.Cells(16, 3).Text = Val(tblAssCat.Rows(0).Item("PartnerRenum").ToString())
            sprPL_Sheet1.Cells(19, 3).Text = Val(tblAssCat.Rows(0).Item("CurTax").ToString())
            sprPL_Sheet1.Cells(20, 3).Text = Val(tblAssCat.Rows(0).Item("ExShortProv").ToString())
            sprPL_Sheet1.Cells(21, 3).Text = Val(tblAssCat.Rows(0).Item("DefTax").ToString())
            sprPL_Sheet1.Cells(24, 3).Text = Val(tblAssCat.Rows(0).Item("PLDisc").ToString())
            sprPL_Sheet1.Cells(25, 3).Text = Val(tblAssCat.Rows(0).Item("TaxExpn").ToString())

            ' Column 4 mirrors column 3 row for row, using the "1"-suffixed field names.
            sprPL_Sheet1.Cells(1, 4).Text = Val(tblAssCat.Rows(0).Item("RevenueOpp1").ToString())
            sprPL_Sheet1.Cells(2, 4).Text = Val(tblAssCat.Rows(0).Item("OthIncome1").ToString())
            sprPL_Sheet1.Cells(5, 4).Text = Val(tblAssCat.Rows(0).Item("CostGold1").ToString())
            sprPL_Sheet1.Cells(6, 4).Text = Val(tblAssCat.Rows(0).Item("EmpExp1").ToString())
            sprPL_Sheet1.Cells(7, 4).Text = Val(tblAssCat.Rows(0).Item("FinCost1").ToString())
            sprPL_Sheet1.Cells(8, 4).Text = Val(tblAssCat.Rows(0).Item("Depreciation1").ToString())
            sprPL_Sheet1.Cells(9, 4).Text = Val(tblAssCat.Rows(0).Item("OthExp1").ToString())
            sprPL_Sheet1.Cells(12, 4).Text = Val(tblAssCat.Rows(0).Item("ExcepItems1").ToString())
            sprPL_Sheet1.Cells(14, 4).Text = Val(tblAssCat.Rows(0).Item("ExtraItems1").ToString())
            sprPL_Sheet1.Cells(16, 4).Text = Val(tblAssCat.Rows(0).Item("PartnerRenum1").ToString())
            sprPL_Sheet1.Cells(19, 4).Text = Val(tblAssCat.Rows(0).Item("CurTax1").ToString())
            sprPL_Sheet1.Cells(20, 4).Text = Val(tblAssCat.Rows(0).Item("ExShortProv1").ToString())
            sprPL_Sheet1.Cells(21, 4).Text = Val(tblAssCat.Rows(0).Item("DefTax1").ToString())
            sprPL_Sheet1.Cells(24, 4).Text = Val(tblAssCat.Rows(0).Item("PLDisc1").ToString())
            sprPL_Sheet1.Cells(25, 4).Text = Val(tblAssCat.Rows(0).Item("TaxExpn1").ToString())

            ' The totals boxes copy row 27 of each column through Val, so an empty or non-numeric
            ' cell shows 0.
            txtPL1Total.Text = Val(sprPL_Sheet1.Cells(27, 3).Text)
            txtPL2Total.Text = Val(sprPL_Sheet1.Cells(27, 4).Text)

        End If

    End Sub

    ''' <summary>
    ''' Fires on each edit in the balance sheet grid. It marks the sheet as changed and recomputes
    ''' both difference boxes, not only the one for the edited column.
    ''' </summary>
    Private Sub sprBalanceSheet_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBalanceSheet.Change
        ' The flag is only set to True here. Nothing in these methods clears it, including
        ' LoadData.
        blnChangeBS = True
        ' This repeats the LoadData calculation, so the boxes follow the same row 18 minus row 39
        ' rule after each edit. A change to that rule must be made in both places.
        txtbscol1.Text = Val(sprBalanceSheet_Sheet1.Cells(18, 3).Text) - Val(sprBalanceSheet_Sheet1.Cells(39, 3).Text)
        txtbscol2.Text = Val(sprBalanceSheet_Sheet1.Cells(18, 4).Text) - Val(sprBalanceSheet_Sheet1.Cells(39, 4).Text)

    End Sub

    ''' <summary>
    ''' Fires on each edit in the profit and loss grid. It flags the change and refreshes both
    ''' totals boxes from row 27.
    ''' </summary>
    Private Sub sprPL_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPL.Change
        ' Like the balance sheet flag, this is only ever set to True in this code.
        blnChangePL = True
        ' This matches the copy made at the end of LoadData. Both places must change together if
        ' the totals row moves.
        txtPL1Total.Text = Val(sprPL_Sheet1.Cells(27, 3).Text)
        txtPL2Total.Text = Val(sprPL_Sheet1.Cells(27, 4).Text)

    End Sub

End Class
