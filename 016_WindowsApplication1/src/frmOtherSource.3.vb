' Computes the other-sources income totals shown on the form and keeps the accrued-interest-on-NSC
' rows. CalcTaxableIncome reads the sprOthIncome grid, routes each row's column-5 amount into
' shared accumulators by the label in column 0, and writes the results into text boxes. Closing
' the common-expenses panel and saving the AINSC panel both finish by calling it.
' CalcYrOfAccrualOfNSC and CalcAINSC derive accrual years and yearly interest, using the rate that
' CalcAINSCIntRate leaves in dblNSCIntRate. SaveAINSC then replaces the stored AINSC rows for the
' current assessee, strAY and MinorNo with the grid contents.
Imports System.Data
Imports MySql.Data.MySqlClient
Imports System.Math
Imports FarPoint.Win.Spread.DrawingSpace
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form

#Region "CalcTaxableIncome - To Calculate Taxable Income"
    ''' <summary>
    ''' Every total is rebuilt from scratch on each call, because the shared accumulators are zeroed
    ''' first, so it can run after any edit without double counting. Column 2 is summed as total
    ''' income, column 3 as expenses, and column 5 is the amount routed by label.
    ''' </summary>
    Private Sub CalcTaxableIncome()
        On Error GoTo PROC_ERR

        Dim i As Integer
        Dim str As String
        Dim dblTotalIncome As Double, dblTotExpenses As Double
        ' Holds an amount rather than a flag: the family pension difference that is later added to
        ' the new-regime figure.
        Dim blnIncFamilyPen As Double
        dblCasualIncome = 0
        dblRaceHorsesProfit = 0
        dblTotalOthIncome = 0
        dblDividendIncome = 0
        dblTax115BBE = 0
        dblTax115BBF = 0
        dbl115A1bA = 0
        dbl115EAIncome = 0
        dblTax115BBG = 0
        dblIncDTAA = 0
        dblDividendIncomeNonRes = 0

        txtIncOS.Text = 0
        txtRaceHorsesProfit.Text = 0
        txtWinningLot.Text = 0
        dbl115BBD = 0
        ' NonEmptyRowCount reaches the last filled row, and any blank rows before it add 0 because
        ' Val of empty text is 0.
        For i = 0 To sprOthIncome_Sheet1.NonEmptyRowCount - 1
            str = sprOthIncome_Sheet1.Cells(i, 0).Text

            ' A button cell carries its amount in its caption, so Val of the caption is used
            ' instead of the cell value.
            If TypeOf sprOthIncome.ActiveSheet.Cells(i, 2).CellType Is ButtonCellType Then
                Dim bbtnTotal As ButtonCellType = sprOthIncome.ActiveSheet.Cells(i, 2).CellType
                Dim dblTotal = Val(bbtnTotal.Text)
                dblTotalIncome += dblTotal
            Else
                dblTotalIncome += Val(sprOthIncome_Sheet1.Cells(i, 2).Value)
            End If

            ' Column 3 of race-horse rows is left out of total expenses.
            If str <> "Income from owning Race Horses" Then dblTotExpenses += Val(sprOthIncome_Sheet1.Cells(i, 3).Value)

            ' Labels must match exactly, and any other label falls to Case Else and counts as
            ' ordinary other income. Winnings and race-horse income go only to their own
            ' accumulators and stay out of dblTotalOthIncome, while every special-rate label is
            ' also added to that total.
            Select Case str
                Case "Winnings from Races including Horse Races", "Winnings from Lotteries, Card Games, Gambling, etc."
                    dblCasualIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Income from owning Race Horses"
                    dblRaceHorsesProfit += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Dividends in case of non-residents u/s 115A(1)(a)(i)"
                    dblDividendIncomeNonRes += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Dividend Income from Domestic Company u/s115BBDA"
                    ' strAY compares as text, which orders correctly for same-format year strings,
                    ' since "2022-23" >= "2021-22". From that year on, dblDividendIncome is set
                    ' back to 0 on each such row, but the amount still counts in
                    ' dblTotalOthIncome.
                    If strAY >= "2021-22" Then dblDividendIncome = 0 Else dblDividendIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Deemed Income u/s 115BBE"
                    dblTax115BBE += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Income from Royalty and Technical Services [u/s 115A(1)(b)(A)]", "Income from Royalty and Technical Services [u/s 115A(1)(b)(B)]"
                    dbl115A1bA += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Income from Patent u/s 115BBF"
                    dblTax115BBF += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Investment Income u/s 115E(a)"
                    dbl115EAIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Income from Transfer of Carbon Credits u/s 115BBG"
                    dblTax115BBG += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Income Chargeable to special rates in India as per DTAA"
                    dblIncDTAA += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Tax on Dividend of an Indian Company from specified foreign Company-115BBD"
                    dbl115BBD += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case Else
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
            End Select

            ' This assigns rather than adds, so only the last Family Pension row counts. For
            ' example, gross 20000 and net 5000 give 15000.
            If strAY >= "2021-22" And str = "Family Pension" Then
                blnIncFamilyPen = Val(sprOthIncome_Sheet1.Cells(i, 2).Value) - Val(sprOthIncome_Sheet1.Cells(i, 5).Value) 'Family Pension amt included in gross total 
            End If
        Next i

        txtIncOS.Text = dblTotalOthIncome

        txtRaceHorsesProfit.Text = dblRaceHorsesProfit

        txtWinningLot.Text = dblCasualIncome

        txtTotalIncome.Text = dblTotalIncome
        txtExpenses.Text = dblTotExpenses
        ' Other income, which excludes winnings and race horses, less the common-expenses total
        ' last written by btnCommonExpenses_Click. For example, 50000 - 2000 = 48000.
        txtOthIncTotalTaxableIncome.Text = dblTotalOthIncome - Val(txtOthIncomeCommonExpences.Text)
        ' This reads back the box just set, giving taxable income plus the family pension
        ' difference. For earlier years txtNewTaxRegime is left as it was.
        If strAY >= "2021-22" Then txtNewTaxRegime.Text = Val(txtOthIncTotalTaxableIncome.Text) + blnIncFamilyPen
PROC_EXIT:
        Exit Sub
' Any boxes written before the error keep their new values. The handler only logs and reports the
' error, then exits.
PROC_ERR:
        Dim ErrString As String
        ErrString = "frmOtherSource - CalcTaxableIncome()"
        LogError(ErrString)
        ReportErrors()
        Resume PROC_EXIT
    End Sub
#End Region 'CalcTaxableIncome - To Calculate Taxable Income

#Region "CalcAINSC - Accrued Interest on NSC"
    ''' <summary>
    ''' Returns how many whole years of the term end before the day preceding the start date built
    ''' from strAYLeft, capped at 11 for IX issue and 7 otherwise. It also sets the shared
    ''' dtAYBeginDate. Example: purchase 15/06/2015 against start 01/04/2018 tests 14/06/2016, then
    ''' 14/06/2017, then 14/06/2018. The third is the first on or after 31/03/2018, so it returns 2.
    ''' </summary>
    Private Function CalcYrOfAccrualOfNSC(ByVal dtNSCPurchaseDt As Date) As Byte
        dtAYBeginDate = DateValue("01/04/" & strAYLeft)
        Dim intYear As Short
        If rdoIXIssue.Checked Then
            For intYear = 1 To 11
                If DateAdd("yyyy", intYear, DateAdd("d", -1, dtNSCPurchaseDt)) >= DateAdd("d", -1, dtAYBeginDate) Then
                    Return CByte(intYear - 1)
                End If
            Next
            Return 11
        Else
            For intYear = 1 To 7
                If DateAdd("yyyy", intYear, DateAdd("d", -1, dtNSCPurchaseDt)) >= DateAdd("d", -1, dtAYBeginDate) Then
                    Return CByte(intYear - 1)
                End If
            Next
            Return 7
        End If
    End Function

    ''' <summary>
    ''' Interest for the year of accrual in column 2 on the amount in column 1 is the compound value
    ''' after N years minus the value after N-1 years. Example: 10000 at 8% in year 2 gives 1664 -
    ''' 800 = 864. A year above the limit, or a negative year, is reset to 0 in the grid, and the
    ''' function returns 0 because no Return runs. In the IX branch the same happens when column 0
    ''' is not a date.
    ''' </summary>
    Private Function CalcAINSC(ByVal Row As Long) As Long
        Dim dblAccruedInt As Double, dblIntTillYear As Double, dblIntTillPrevYear As Double
        If rdoIXIssue.Checked Then
            If Val(sprAINSC_Sheet1.Cells(Row, 2).Value) > 10 Then
                sprAINSC_Sheet1.Cells(Row, 2).Value = 0
            ElseIf Val(sprAINSC_Sheet1.Cells(Row, 2).Value) < 0 Then
                sprAINSC_Sheet1.Cells(Row, 2).Value = 0
            ElseIf IsDate(sprAINSC_Sheet1.Cells(Row, 0).Text) Then
                CalcAINSCIntRate(Row)
                sprAINSC_Sheet1.Cells(Row, 4).Value = dblNSCIntRate
                dblIntTillYear = Val(sprAINSC_Sheet1.Cells(Row, 1).Value) * (1 + dblNSCIntRate / 100) ^ Val(sprAINSC_Sheet1.Cells(Row, 2).Value) - Val(sprAINSC_Sheet1.Cells(Row, 1).Value)
                ' In year 1 the previous-year interest stays 0, so the whole first-year interest
                ' is returned. Year 0 gives zero interest.
                If Val(sprAINSC_Sheet1.Cells(Row, 2).Value) >= 2 Then
                    dblIntTillPrevYear = Val(sprAINSC_Sheet1.Cells(Row, 1).Value) * (1 + dblNSCIntRate / 100) ^ (Val(sprAINSC_Sheet1.Cells(Row, 2).Value) - 1) - Val(sprAINSC_Sheet1.Cells(Row, 1).Value)
                End If
                dblAccruedInt = dblIntTillYear - dblIntTillPrevYear
                ' A certificate bought before 1999 and in year 6 uses a fixed 22.4 per 100 of the
                ' amount instead of the compound difference.
                If CDate(sprAINSC_Sheet1.Cells(Row, 0).Text) < DateValue("01/01/1999") And Val(sprAINSC_Sheet1.Cells(Row, 2).Value) = 6 Then
                    dblAccruedInt = Val(sprAINSC_Sheet1.Cells(Row, 1).Value) / 100 * 22.4
                End If
                ' CLng rounds to the nearest whole number, with halves going to the even value.
                Return CLng(dblAccruedInt)
            End If
        Else
            If Val(sprAINSC_Sheet1.Cells(Row, 2).Value) > 5 Then
                sprAINSC_Sheet1.Cells(Row, 2).Value = 0
            ElseIf Val(sprAINSC_Sheet1.Cells(Row, 2).Value) < 0 Then
                sprAINSC_Sheet1.Cells(Row, 2).Value = 0
            Else
                CalcAINSCIntRate(Row)
                sprAINSC_Sheet1.Cells(Row, 4).Value = dblNSCIntRate
                dblIntTillYear = Val(sprAINSC_Sheet1.Cells(Row, 1).Value) * (1 + dblNSCIntRate / 100) ^ Val(sprAINSC_Sheet1.Cells(Row, 2).Value) - Val(sprAINSC_Sheet1.Cells(Row, 1).Value)
                If Val(sprAINSC_Sheet1.Cells(Row, 2).Value) >= 2 Then
                    dblIntTillPrevYear = Val(sprAINSC_Sheet1.Cells(Row, 1).Value) * (1 + dblNSCIntRate / 100) ^ (Val(sprAINSC_Sheet1.Cells(Row, 2).Value) - 1) - Val(sprAINSC_Sheet1.Cells(Row, 1).Value)
                End If
                dblAccruedInt = dblIntTillYear - dblIntTillPrevYear
                If CDate(sprAINSC_Sheet1.Cells(Row, 0).Text) < DateValue("01/01/1999") And Val(sprAINSC_Sheet1.Cells(Row, 2).Value) = 6 Then
                    dblAccruedInt = Val(sprAINSC_Sheet1.Cells(Row, 1).Value) / 100 * 22.4
                End If
                Return CLng(dblAccruedInt)
            End If
        End If
    End Function
#End Region 'CalcAINSC - Accrued Interest on NSC

#Region "Common Expenses - To Calculate common expenses of all categories of income"
    ''' <summary>
    ''' The button caption is the only open/closed state. "&gt;&gt;" opens the panel, while
    ''' "&lt;&lt;" closes it, totals column 1 into txtOthIncomeCommonExpences and recalculates, so
    ''' taxable income reflects the new expenses.
    ''' </summary>
    Private Sub btnCommonExpenses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommonExpenses.Click
        If btnCommonExpenses.Text = ">>" Then
            btnCommonExpenses.Text = "<<"
            grbExpenses.Size = New Point(553, 200)
            grbExpenses.Location = New Point(494, 262)
            grbExpenses.Visible = True
            grbExpenses.BringToFront()
            sprOthIncomeCommonExpences.Focus()
            ' Row NonEmptyRowCount is the first row after the last filled one, which puts the
            ' cursor ready for a new entry.
            sprOthIncomeCommonExpences_Sheet1.SetActiveCell(sprOthIncomeCommonExpences_Sheet1.NonEmptyRowCount, 0)
            If strAY >= "2019-20" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then grbExpenses.Text = "Expenses Details (Not available in ITR-1 and ITR-4)"
        Else
            btnCommonExpenses.Text = ">>"
            grbExpenses.Visible = False
            Dim i As Integer
            txtOthIncomeCommonExpences.Text = 0
            For i = 0 To sprOthIncomeCommonExpences_Sheet1.NonEmptyRowCount - 1
                ' The text box serves as the running total and is parsed again with Val at each
                ' step.
                txtOthIncomeCommonExpences.Text = Val(txtOthIncomeCommonExpences.Text) + Val(sprOthIncomeCommonExpences_Sheet1.Cells(i, 1).Value)
            Next
            CalcTaxableIncome()
        End If
    End Sub
#End Region ''Common Expenses - To Calculate common expenses of all categories of income

#Region "btnAINSCSave_Click - AINSC"
    ''' <summary>
    ''' Puts the accrued interest into the row chosen by intRowNo, in both the gross (column 2) and
    ''' net (column 5) cells. It then recalculates before saving, so the totals include it.
    ''' </summary>
    Private Sub btnAINSCSave_Click(sender As System.Object, e As System.EventArgs) Handles btnAINSCSave.Click
        grbAINSC.Visible = False
        sprOthIncome_Sheet1.Cells(intRowNo, 2).Text = Val(txtNSCAccruedInt.Text)
        sprOthIncome_Sheet1.Cells(intRowNo, 5).Value = Val(txtNSCAccruedInt.Text)
        CalcTaxableIncome()
        SaveAINSC()
    End Sub

    Private Sub SaveAINSC()
        On Error GoTo PROC_ERR

        Dim I As Integer
        Dim dsAINSC As New DataTable
        Dim newrowAINSC As DataRow

        ' Deleting first turns the save into a full replace: rows removed from the grid are gone,
        ' and repeat saves add no duplicates. The filter uses intMinorNo, while new rows take 1 or
        ' 0 from blnMinor.
        StrSql = "Delete from AINSC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and MinorNo='" & intMinorNo.ToString & "'"
        RunSql(StrSql)

        ' Right after the delete this returns an empty table that only supplies the schema for
        ' NewRow. UpdateDataSet then writes the added rows using the same query.
        StrSql = "Select * from AINSC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'and MinorNo='" & intMinorNo.ToString & "'"
        dsAINSC = GetTable(StrSql)

        For I = 0 To sprAINSC_Sheet1.NonEmptyRowCount - 1
            newrowAINSC = dsAINSC.NewRow
            newrowAINSC("AssesseeNo") = intAssesseeNo.ToString
            newrowAINSC("AY") = strAY.ToString
            If blnMinor = True Then newrowAINSC("MinorNo") = "1" Else newrowAINSC("MinorNo") = "0"
            newrowAINSC("NSCPurchaseDate") = sprAINSC_Sheet1.Cells(I, 0).Text
            newrowAINSC("NSCPurchaseAmt") = Val(sprAINSC_Sheet1.Cells(I, 1).Value)
            newrowAINSC("YearOfAccrual") = Val(sprAINSC_Sheet1.Cells(I, 2).Value)
            newrowAINSC("NSCAccruedInt") = Val(sprAINSC_Sheet1.Cells(I, 3).Value)
            newrowAINSC("NSCRate") = Val(sprAINSC_Sheet1.Cells(I, 4).Value)
            ' Every row gets the issue that rdoIXIssue shows at save time, 9 for IX issue and 8
            ' otherwise.
            newrowAINSC("NSCIssue") = If(rdoIXIssue.Checked, 9, 8)
            dsAINSC.Rows.Add(newrowAINSC)
        Next
        UpdateDataSet(StrSql, dsAINSC)

PROC_EXIT:
        Exit Sub

' An error after the delete leaves the deleted rows unrestored. The handler only logs and reports
' it.
PROC_ERR:
        Dim ErrString As String
        ErrString = "frmOtherSource - SaveAINSC()"

        LogError(ErrString)
        ReportErrors()
        Resume PROC_EXIT
    End Sub
#End Region '' btnAINSCSave_Click - AINSC

End Class
