' Handles events on the business add/less form. It fills the depreciation add-back row from stored
' depreciation and profit-and-loss figures, and keeps the presumptive-income boxes for the 44AD,
' 44ADA and 44AE schemes in step as the user types. It also totals several spreadsheet grids. Most
' text-box handlers write into other text boxes, so one edit cascades through chained TextChanged
' handlers: account-payee turnover feeds other receipts, then the 8% deemed profit, then the total
' deemed profit. Grid handlers set the shared activeSpread on mouse down, which the row-delete
' menu uses to pick its grid and the totals to refresh.
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Partial Public Class frmBussAddLess
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts depreciation charged in the P&amp;L beside depreciation allowable in the first row of
    ''' the add/less grid, then reruns the totals.
    ''' </summary>
    Private Sub btnFillPL_Click(sender As Object, e As EventArgs) Handles btnFillPL.Click
        Dim lngPLAmt As Long = 0, dblDeprBook As Double = 0
        ' An aggregate query without GROUP BY returns one row even when nothing matches. Its null
        ' sums become empty strings, and Val reads them as 0.
        StrSql = "select sum(NetDepreciation) as NetDepreciation,sum(PropAggDep) as PropAggDep from FinDepreciationSheet where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFinancialYear & "' and Sheet='DepreciationSheet1'"
        Dim dt As DataTable = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            ' A positive PropAggDep is preferred over NetDepreciation. For example, PropAggDep 0
            ' with NetDepreciation 42000 gives a book figure of 42000.
            If Val(dt.Rows(0).Item("PropAggDep").ToString) > 0 Then
                dblDeprBook = Val(dt.Rows(0).Item("PropAggDep").ToString)
            Else
                dblDeprBook = Val(dt.Rows(0).Item("NetDepreciation").ToString)
            End If
        End If
        dt.Dispose()
        ' The P&L depreciation comes from a different table depending on status: individuals and
        ' HUFs, the three company kinds, and every other status read from the firm table. The firm
        ' table names its column Depreciation rather than DepreciationAmount.
        Select Case strAssesseeStatus
            Case "Individual", "HUF"
                StrSql = "select sum(DepreciationAmount+manu_Depreciation) from FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFinancialYear & "'"
                ' lngPLAmt is a Long, so the summed Double is rounded to a whole number when it is
                ' assigned.
                lngPLAmt = Val(GetSqlvalue(StrSql, Nothing).ToString)
                ' When both amounts are zero, row 0 is left as it was and no pair of zeros is
                ' written over it.
                If lngPLAmt = 0 And dblDeprBook = 0 Then
                Else
                    ' Columns 0 and 1 hold the add-back description and amount; columns 3 and 4
                    ' hold the deduction side.
                    sprAddLess_Sheet1.Cells(0, 0).Text = "Depreciation debited to P & L A/c"
                    sprAddLess_Sheet1.Cells(0, 1).Value = lngPLAmt
                    sprAddLess_Sheet1.Cells(0, 3).Text = "Depreciation allowable as per Income Tax act"
                    sprAddLess_Sheet1.Cells(0, 4).Value = dblDeprBook
                End If
            Case "Private Company", "Public Company", "Foreign Company"
                StrSql = "select sum(DepreciationAmount+manu_Depreciation) from FinPLCompany where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFinancialYear & "'"
                lngPLAmt = Val(GetSqlvalue(StrSql, Nothing).ToString)
                If lngPLAmt = 0 And dblDeprBook = 0 Then
                Else
                    sprAddLess_Sheet1.Cells(0, 0).Text = "Depreciation debited to P & L A/c"
                    sprAddLess_Sheet1.Cells(0, 1).Value = lngPLAmt
                    sprAddLess_Sheet1.Cells(0, 3).Text = "Depreciation allowable as per Income Tax act"
                    sprAddLess_Sheet1.Cells(0, 4).Value = dblDeprBook
                End If
            Case Else
                StrSql = "select sum(Depreciation+manu_Depreciation) from FinPLFirm where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFinancialYear & "'"
                lngPLAmt = Val(GetSqlvalue(StrSql, Nothing).ToString)
                If lngPLAmt = 0 And dblDeprBook = 0 Then
                Else
                    sprAddLess_Sheet1.Cells(0, 0).Text = "Depreciation debited to P & L A/c"
                    sprAddLess_Sheet1.Cells(0, 1).Value = lngPLAmt
                    sprAddLess_Sheet1.Cells(0, 3).Text = "Depreciation allowable as per Income Tax act"
                    sprAddLess_Sheet1.Cells(0, 4).Value = dblDeprBook
                End If
        End Select
        ' Runs after the cells are written so the totals include them. It also runs when nothing
        ' was written.
        TotalAddLessAmount() ' Call Calculation routine
    End Sub
    ''' <summary>
    ''' From AY 2024-25, gross receipts are split into account-payee, cash and other modes, and the
    ''' cash share is reported. Earlier years only get the 50% deemed profit.
    ''' </summary>
    Private Sub txtGrossReceipt44ADA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGrossReceipt44ADA.TextChanged, txt44ADACash.TextChanged, txtacGTO44ADA.TextChanged
        ' Year strings share the "YYYY-YY" form, so comparing them as text orders them by year.
        If strAY >= "2024-25" Then
            ' Other mode is the remainder. For example, receipts 1,000,000 less 700,000
            ' account-payee and 100,000 cash leaves 200,000.
            txt44ADAOthMode.Text = Val(txtGrossReceipt44ADA.Text) - Val(txtacGTO44ADA.Text) - Val(txt44ADACash.Text)
            ' Deemed profit is half of gross receipts, rounded to a whole number. For example,
            ' 1,000,000 gives 500,000.
            txtDeemedProfit44ADA.Text = Math.Round(Val(txtGrossReceipt44ADA.Text) * 0.5)
            ' The note is only set when cash is positive. For example, cash 100,000 out of
            ' 1,000,000 reads 10%.
            If Val(txt44ADACash.Text) > 0 Then
                lblnote44ADA.Visible = True
                lblnote44ADA.Text = "Receipt in cash Rs. " & Val(txt44ADACash.Text).ToString & " is " & Math.Round(Val(txt44ADACash.Text) * 100 / Val(txtGrossReceipt44ADA.Text), 2).ToString & "% of the Turnover"
            End If
        Else
            txtDeemedProfit44ADA.Text = Math.Round(Val(txtGrossReceipt44ADA.Text) * 0.5)
        End If
        ' When the books-not-maintained group is showing, its gross receipts copy this figure.
        ' That copy in turn fires txtGrossReceipts_TextChanged.
        If grpBooksNotMaintained.Visible = True Then txtGrossReceipts.Text = Val(txtGrossReceipt44ADA.Text)
    End Sub
    ''' <summary>
    ''' Supplies column tooltips for the commission grid. Columns other than 1 to 4 get ShowTip set
    ''' but keep whatever tip text the event arrived with.
    ''' </summary>
    Private Sub sprLICAgent_TextTipFetch(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles sprLICAgent.TextTipFetch
        e.ShowTip = True
        e.WrapText = True
        If e.Column = 1 Then
            e.TipText = "where saparate figures of First Year and Renewal Comission is not available, ad hoc deduction @ 33.33%"
        ElseIf e.Column = 2 Then
            e.TipText = "ad hoc deduction allowed @ 50%"
        ElseIf e.Column = 3 Then
            e.TipText = "ad hoc deduction allowed @ 15%"
        ElseIf e.Column = 4 Then
            e.TipText = "No ad hoc decution will be allowed from Bonus"
        End If
    End Sub
    Private Sub txtNetProfit44AD_TextChanged(sender As Object, e As EventArgs) Handles txtNetProfit44AD.TextChanged
        ' Shows net profit as a share of total turnover to two decimals. For example, 90,000 on
        ' 1,000,000 shows 9%.
        lblNerProfit.Text = "Net Profit Rs. " & Val(txtNetProfit44AD.Text).ToString & " is " & Math.Round(Val(txtNetProfit44AD.Text) * 100 / Val(txtTotalTurnOver.Text), 2).ToString & "% of the Turnover"
    End Sub
    Private Sub txtPercentage_TextChanged(sender As Object, e As EventArgs) Handles txtPercentage.TextChanged
        ' Recomputes net profit from the typed percentage. Writing txtNetProfit44AD then refreshes
        ' the percentage label through its own handler. For example, turnover 1,000,000 at 8 gives
        ' 80,000.
        txtNetProfit44AD.Text = Math.Round(Val(txtTotalTurnOver.Text) * Val(txtPercentage.Text) / 100)
    End Sub
    Private Sub txtacGTO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtacGTO.TextChanged
        ' Clearing the box clears the 6% figure. Other non-numeric text leaves the 6% figure
        ' unchanged.
        If txtacGTO.Text = "" Then txt6perGTO.Text = ""
        ' Takes 6% of account-payee turnover and rounds it up. For example, 123,457 × 0.06 =
        ' 7407.42, which becomes 7408.
        If IsNumeric(txtacGTO.Text) Then txt6perGTO.Text = Decimal.Ceiling(CDec(Val(txtacGTO.Text) * 0.06))
        ' Other receipts are whatever part of total turnover is not account-payee. Writing the box
        ' fires txtOtherReceipt_TextChanged, which recomputes the 8% deemed profit.
        txtOtherReceipt.Text = Val(txtTotalTurnOver.Text) - Val(txtacGTO.Text)
    End Sub
    Private Sub txt6perGTO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt6perGTO.TextChanged, txtDeemedProfit.TextChanged
        ' Runs when either part changes, so the total always reflects the latest 6% and 8%
        ' figures.
        txtTotalDeemedProfit.Text = Val(txt6perGTO.Text) + Val(txtDeemedProfit.Text)
    End Sub
    Private Sub txtOtherReceipt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherReceipt.TextChanged, txt44ADCash.TextChanged
        ' Same empty and non-numeric rules as the 6% box. For example, 50,001 × 0.08 = 4000.08,
        ' rounded up to 4001.
        If txtOtherReceipt.Text = "" Then txtDeemedProfit.Text = ""
        If IsNumeric(txtOtherReceipt.Text) Then txtDeemedProfit.Text = Decimal.Ceiling(CDec(Val(txtOtherReceipt.Text) * 0.08))
        ' From 2024-25, other receipts are split again into cash and other mode. This handler also
        ' fires when the cash box changes, so the split follows either edit.
        If strAY >= "2024-25" Then
            txt44ADOthMode.Text = Val(txtOtherReceipt.Text) - Val(txt44ADCash.Text)
        End If
    End Sub
    Private Sub txtCivilacGTO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCivilacGTO.TextChanged
        ' Rounds 6% of civil account-payee turnover up. Empty text gives 0 here through Val rather
        ' than blanking the result.
        txt6perCivil.Text = Decimal.Ceiling(CDec(Val(txtCivilacGTO.Text) * 0.06))
    End Sub
    Private Sub txt8PerAbove_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt6PerAbove.TextChanged, txt8PerAbove.TextChanged
        ' Net profit becomes the sum of the two above-minimum figures. Writing it also refreshes
        ' the percentage label.
        txtNetProfit44AD.Text = Val(txt6PerAbove.Text) + Val(txt8PerAbove.Text)
    End Sub
    Private Sub txt6Per_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt6Per.TextChanged
        ' Applies the user's rate to account-payee turnover without rounding. For example, 250,000
        ' at 7 gives 17500.
        txt6PerAbove.Text = Val(txtacGTO.Text) * Val(txt6Per.Text) / 100
    End Sub
    Private Sub txt8Per_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt8Per.TextChanged
        ' Applies the user's rate to other receipts, the same way as the 6% side.
        txt8PerAbove.Text = Val(txtOtherReceipt.Text) * Val(txt8Per.Text) / 100
    End Sub
    Private Sub txt6perCivilAbove_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt8perCivilAbove.TextChanged, txt6perCivilAbove.TextChanged
        ' Writes only when either part is positive, so zeroing both leaves the earlier combined
        ' figure in place.
        If Val(txt6perCivilAbove.Text) > 0 Or Val(txt8perCivilAbove.Text) > 0 Then txt44ADCivilAbove.Text = Val(txt6perCivilAbove.Text) + Val(txt8perCivilAbove.Text)
    End Sub
    Private Sub txt6perCivil_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt6perCivil.TextChanged, txtContractorProfit.TextChanged
        ' Adds the civil 6% figure and contractor profit; the sum is refreshed when either
        ' changes.
        txt44ADCivil.Text = Val(txt6perCivil.Text) + Val(txtContractorProfit.Text)
    End Sub
    Private Sub sprBooksNotMaintained_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBooksNotMaintained.ComboCloseUp
        ' After a combo selection, focus moves on to the next cell.
        SendKeys.Send("{Tab}")
    End Sub
    Private Sub sprGoodsCarriage_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprGoodsCarriage.Advance
        ' Moving forward past the last cell appends a row so entry can continue.
        If e.AdvanceNext Then sprGoodsCarriage_Sheet1.RowCount += 1
    End Sub
    Private Sub sprGoodsCarriage_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprGoodsCarriage.Change
        ChangeGoodsCarriageDetails(e.Row, e.Column)
    End Sub
    Private Sub sprGoodsCarriage_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprGoodsCarriage.MouseDown
        ' Records this grid as the target for the row-delete menu.
        activeSpread = sprGoodsCarriage
    End Sub
    Private Sub sprGoodsCarriage_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprGoodsCarriage.EditChange
        If e.Column = 1 Then
            ' Column 1 is the vehicle count, which multiplies the row's income. A count above 1
            ' only raises a warning; the value is kept.
            If Val(sprGoodsCarriage_Sheet1.Cells(e.Row, e.Column).Value) > 1 Then ShowErrorMessage("Please make the single entry for each vehicle for the correct population of income per vehicle in ITR form.")
        End If
    End Sub
    Private Sub sprGoodsCarriage_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprGoodsCarriage.KeyDown
        ' In columns 0, 2 and 7 any key press sends F4, which drops down the list of a combo cell.
        Select Case sprGoodsCarriage_Sheet1.ActiveColumnIndex
            Case 0, 2, 7
                SendKeys.Send("{F4}")
        End Select
    End Sub
    ''' <summary>
    ''' Computes presumptive income into column 4 for one edited row, then re-totals columns 4 and 5
    ''' over the non-empty rows. Column 0 is the vehicle type, 1 the count, 2 the months and 3 the
    ''' tonnage.
    ''' </summary>
    Private Sub ChangeGoodsCarriageDetails(Optional ByVal Row As Integer = -1, Optional ByVal Col As Integer = -1)
        ' The -1 defaults skip the row calculation and only re-total.
        If Row >= 0 And Col >= 0 Then
            'Heavy goods vehicle calculation from AY 2019-20
            If sprGoodsCarriage_Sheet1.Cells(Row, 0).Text = "Heavy Goods Vehicle" And strAY >= "2019-20" And Val(sprGoodsCarriage_Sheet1.Cells(Row, 3).Value) > 12 Then
                ' From 2019-20, above 12 tons the income is tonnage × months × count × 1000. For
                ' example, 16 tons for 12 months with 1 vehicle gives 192,000.
                sprGoodsCarriage_Sheet1.Cells(Row, 4).Value = Val(sprGoodsCarriage_Sheet1.Cells(Row, 3).Value) * Val(sprGoodsCarriage_Sheet1.Cells(Row, 2).Value) * (Val(sprGoodsCarriage_Sheet1.Cells(Row, 1).Value) * 1000)
            ElseIf Val(sprGoodsCarriage_Sheet1.Cells(Row, 3).Value) > 12 And strAY >= "2019-20" Then
                ' Any vehicle type over 12 tons from 2019-20 gets the same per-ton formula.
                sprGoodsCarriage_Sheet1.Cells(Row, 4).Value = Val(sprGoodsCarriage_Sheet1.Cells(Row, 3).Value) * Val(sprGoodsCarriage_Sheet1.Cells(Row, 2).Value) * (Val(sprGoodsCarriage_Sheet1.Cells(Row, 1).Value) * 1000)
            Else
                ' Otherwise the income is 7500 per vehicle per month. For example, 2 vehicles for
                ' 10 months gives 150,000.
                sprGoodsCarriage_Sheet1.Cells(Row, 4).Value = Val(sprGoodsCarriage_Sheet1.Cells(Row, 2).Value) * (Val(sprGoodsCarriage_Sheet1.Cells(Row, 1).Value) * 7500)
            End If
        End If
        ' Both totals start empty, which Val reads as 0, and are rebuilt from every row. Column 5
        ' is summed here but is not computed here.
        txtGoodsCarriageTotal.Text = ""
        txtGoodsCarriageTotalAllowable.Text = ""
        For I As Integer = 0 To sprGoodsCarriage_Sheet1.NonEmptyRowCount - 1
            txtGoodsCarriageTotal.Text = Val(txtGoodsCarriageTotal.Text) + Val(sprGoodsCarriage_Sheet1.Cells(I, 4).Value)
            txtGoodsCarriageTotalAllowable.Text = Val(txtGoodsCarriageTotalAllowable.Text) + Val(sprGoodsCarriage_Sheet1.Cells(I, 5).Value)
        Next
    End Sub
    Private Sub sprGoodsCarriage_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprGoodsCarriage.ComboCloseUp
        ' Choosing a vehicle type sets the count to 1 and computes the row. Two Tabs then move
        ' focus two cells on.
        sprGoodsCarriage_Sheet1.Cells(e.Row, 1).Value = 1
        ChangeGoodsCarriageDetails(e.Row, e.Column)
        SendKeys.Send("{Tab}")
        SendKeys.Send("{Tab}")
    End Sub
    Private Sub sprBooksNotMaintained_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprBooksNotMaintained.MouseDown
        activeSpread = sprBooksNotMaintained
    End Sub
    Private Sub sprBooksNotMaintained_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBooksNotMaintained.Change
        ' Liabilities (column 1) and assets (column 3) are re-summed from zero on every change.
        txtLiaTot.Text = 0
        txtAssetTot.Text = 0
        For i As Int16 = 0 To sprBooksNotMaintained_Sheet1.NonEmptyRowCount - 1
            txtLiaTot.Text = Val(txtLiaTot.Text) + Val(sprBooksNotMaintained_Sheet1.Cells(i, 1).Value)
            txtAssetTot.Text = Val(txtAssetTot.Text) + Val(sprBooksNotMaintained_Sheet1.Cells(i, 3).Value)
        Next
    End Sub
    Private Sub DeleteRowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteRowToolStripMenuItem.Click
        ' Deletes rows in the grid last clicked, then refreshes the totals for grids that keep
        ' them. ICDS is passed Nothing because its handler does not read its arguments. Goods
        ' carriage is passed (0, 1), so row 0's income is recomputed before the re-total.
        DeleteRows(activeSpread)
        Select Case activeSpread.Name
            Case "sprSchICDS"
                sprSchICDS_Change(Nothing, Nothing)
            Case "sprGoodsCarriage"
                ChangeGoodsCarriageDetails(0, 1)
        End Select
    End Sub
    Private Sub sprSchICDS_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchICDS.Advance
        If e.AdvanceNext Then sprSchICDS_Sheet1.RowCount += 1
    End Sub
    Private Sub sprSchICDS_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchICDS.Change
        ' From 2024-25, each row's column 4 is column 2 minus column 3, and columns 2 and 3 are
        ' totalled separately. Before that year, column 1 holds one signed amount per row, and
        ' only the net is kept.
        txtSchICDSTotalP.Text = 0 : txtSchICDSTotalN.Text = 0 : Dim dblTot As Double = 0
        For i As Int16 = 0 To sprSchICDS_Sheet1.NonEmptyRowCount - 1
            If strAY >= "2024-25" Then
                sprSchICDS_Sheet1.Cells(i, 4).Value = Val(sprSchICDS_Sheet1.Cells(i, 2).Value) - Val(sprSchICDS_Sheet1.Cells(i, 3).Value)
                txtSchICDSTotalP.Text = Val(txtSchICDSTotalP.Text) + Val(sprSchICDS_Sheet1.Cells(i, 2).Value)
                txtSchICDSTotalN.Text = Val(txtSchICDSTotalN.Text) + Val(sprSchICDS_Sheet1.Cells(i, 3).Value)
            Else
                dblTot += Val(sprSchICDS_Sheet1.Cells(i, 1).Value)
            End If
        Next
        ' The sign of the net picks the box. For example, a net of -5000 shows 5000 in the
        ' negative box, and the positive box stays 0.
        If strAY < "2024-25" Then
            If dblTot < 0 Then
                txtSchICDSTotalN.Text = dblTot * -1
            Else
                txtSchICDSTotalP.Text = dblTot
            End If
        End If
    End Sub
    Private Sub sprSchICDS_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchICDS.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub
    Private Sub sprSchICDS_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchICDS.MouseDown
        activeSpread = sprSchICDS
    End Sub
    ''' <summary>
    ''' Supplies wide wrapped tooltips explaining the per-ton and per-month rules. Only columns 0
    ''' and 3 show a tip.
    ''' </summary>
    Private Sub sprGoodsCarriage_TextTipFetch(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles sprGoodsCarriage.TextTipFetch
        If e.Column = 0 Then
            e.ShowTip = True
            e.WrapText = True
            e.TipWidth = 400
            e.TipText = "From AY 2019-20, in the case of heavy goods vehicle (more than 12MT (12,000 KG) gross vehicle weight), the profit and gains shall be an amount equal to Rs.1,000 per ton of gross vehicle weight or unladen weight, as the case may be, per month or part of a month for each goods vehicle or the amount claimed to be actually earned by the assessee, whichever is higher. "
        ElseIf e.Column = 3 Then
            e.ShowTip = True
            e.WrapText = True
            e.TipWidth = 400
            e.TipText = "From A.Y. 2019-20 Presumptive income u/s 44AE for the goods carriage (Computed @ Rs.1000 per ton per month " & _
                        "in case tonnage exceeds 12MT, or else @ Rs.7500 per month) or the amount claimed to have been actually earned, whichever is higher."
        End If
    End Sub
    ''' <summary>
    ''' Shows the previous assessment year's summed book figures for this assessee in a message. The
    ''' same query runs on SQL Server or MySQL, chosen by blnIsMySql.
    ''' </summary>
    Private Sub picPreviousData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPreviousData.Click
        StrSql = "SELECT sum(GrossReceipts) as GrossReceipts,sum(GrossProfit) as GrossProfit ,sum(Expences) as Expences," & _
                "sum(NetProfitBooksNotMaintained) as NetProfitBooksNotMaintained FROM BookAccountDetails WHERE AssesseeNo = " & _
                intAssesseeNo.ToString & " And AY = @AY"
        If Not blnIsMySql Then
            ' The shared connection is opened only when it is not already open, and it is left
            ' open afterwards.
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            Dim cmdPI As New SqlCommand(StrSql, cnTPIT)
            cmdPI.Parameters.AddWithValue("@AY", strPrevAY)
            Dim drd As SqlDataReader = cmdPI.ExecuteReader
            Dim strMgs As String = ""
            ' Because the query aggregates, a row comes back even with no data. Its nulls read as
            ' 0 through Val, so the message then shows zeros rather than being skipped.
            If drd.HasRows Then
                drd.Read()
                strMgs = "Gross Reciept Rs. " & Val(drd("GrossReceipts").ToString).ToString
                strMgs &= vbCrLf & "Gross Profit Rs. " & Val(drd("GrossProfit").ToString).ToString
                strMgs &= vbCrLf & "Expenses Rs. " & Val(drd("Expences").ToString).ToString
                strMgs &= vbCrLf & "Net Profit Rs. " & Val(drd("NetProfitBooksNotMaintained").ToString).ToString
            End If
            drd.Close()
            If strMgs <> "" Then
                ShowMessage(strMgs)
            End If
        Else
            ' This branch mirrors the SQL Server one with the MySQL client classes, using the same
            ' @AY parameter name.
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            Dim cmdPI As New MySqlCommand(StrSql, cnTPITMysql)
            cmdPI.Parameters.AddWithValue("@AY", strPrevAY)
            Dim drd As MySqlDataReader = cmdPI.ExecuteReader
            Dim strMgs As String = ""
            If drd.HasRows Then
                drd.Read()
                strMgs = "Gross Reciept Rs. " & Val(drd("GrossReceipts").ToString).ToString
                strMgs &= vbCrLf & "Gross Profit Rs. " & Val(drd("GrossProfit").ToString).ToString
                strMgs &= vbCrLf & "Expenses Rs. " & Val(drd("Expences").ToString).ToString
                strMgs &= vbCrLf & "Net Profit Rs. " & Val(drd("NetProfitBooksNotMaintained").ToString).ToString
            End If
            drd.Close()
            If strMgs <> "" Then
                ShowMessage(strMgs)
            End If
        End If
    End Sub
    Private Sub txtGrossReceipts_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGrossReceipts.TextChanged, txtacPayee.TextChanged
        ' Any-other-mode receipts are gross receipts less account-payee receipts, refreshed when
        ' either box changes.
        txtAnyOthMode.Text = Val(txtGrossReceipts.Text) - Val(txtacPayee.Text)
    End Sub

    Private Sub picFin_Click(sender As Object, e As EventArgs) Handles picTDS44ADA.Click
        ' Sums TDS amounts for this assessee and AY where the section starts with 194J and the
        ' description is business or profession. The total goes into 44ADA gross receipts, which
        ' cascades into the deemed-profit handlers.
        StrSql = "select sum(AmountPaid) as AmountPaid from TDSDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Section like '194J%' and Description= 'from Business / Profession'"
        txtGrossReceipt44ADA.Text = Val(GetSqlvalue(StrSql, Nothing).ToString)
    End Sub

    Private Sub picTDS44AD_Click(sender As Object, e As EventArgs) Handles picTDS44AD.Click
        ' Takes business or profession TDS for this AY, leaving out the listed section codes.
        StrSql = "select sum(AmountPaid) as AmountPaid from TDSDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Section not in('194J','194G','194H') and Description= 'from Business / Profession'"
        Dim dblTDSAmount As Double = Val(GetSqlvalue(StrSql, Nothing).ToString)
        ' Stops with a message, before any box is changed, when the total is zero or missing.
        If dblTDSAmount <= 0 Then
            ShowMessage("Data not found in TDS/TCS Details") : Exit Sub
        End If
        ' Existing turnover is overwritten only after the user confirms. Setting txtacGTO first
        ' fires its handler, which computes other receipts from the total turnover as it stood at
        ' that moment.
        If Val(txtTotalTurnOver.Text) > 0 Then
            If ShowDialogMSG("This will clear the existing data.Do you want to continue.") = Windows.Forms.DialogResult.Yes Then
                txtacGTO.Text = dblTDSAmount : txtTotalTurnOver.Text = Val(txtacGTO.Text)
            End If
        Else
            txtacGTO.Text = dblTDSAmount : txtTotalTurnOver.Text = Val(txtacGTO.Text)
        End If
    End Sub
End Class
