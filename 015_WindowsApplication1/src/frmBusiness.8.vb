' Works out an assessee's business income from the rows of the business sheet and writes the
' totals into the speculation, specified and ordinary business income boxes. Each row's book
' profit is adjusted by its own add and less entries from BussAddLess. A row with a button in
' column 5 also gets a second profit figure from a detail table picked by the button caption, and
' the two figures are reconciled. For firm assessees the result passes through row 0 of the firm
' salary/interest sheet, where a partner salary limit is derived and subtracted. After the loop,
' entries stored against serial 0 are applied, the set-off handler is re-run and a new-regime
' figure is derived.
Imports FarPoint.Win.Spread

Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both bounds default to -1, which means the whole sheet: row 0 to the last non-empty row.
    ''' Sheet rows are zero-based, while BussSrNo in the tables is row index + 1.
    ''' </summary>
    Public Sub CalculateBussIncome(Optional ByVal startindex As Integer = -1, Optional ByVal LastIndex As Integer = -1)
        ' blnMultiFirm is never changed, so the multi-business branch below depends only on
        ' chkFirmMultiBuss.
        Dim dblBusinessBookProfit As Double, dblBookProfit As Double, blnMultiFirm As Boolean = True
        Dim FirmIncome As Double, dblPartnerSalary As Double, dblFirmBookProfit As Double
        blnRecalculate = False

        ' The three boxes are built up as Val(current text) + value. Clearing them first keeps a
        ' repeated call from adding onto the last result, and Val("") gives 0 as the starting
        ' total.
        dblMultiBusinessFirmIncome = 0
        txtSpecifiedProfit.Text = "" : txtSpeculationProfit.Text = "" : txtBussIncome.Text = ""
        If startindex = -1 Then startindex = 0
        ' On an empty sheet NonEmptyRowCount is 0, so LastIndex becomes -1 and the loop body never
        ' runs.
        If LastIndex = -1 Then LastIndex = sprBusiness_Sheet1.NonEmptyRowCount - 1
        StrSql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' "
        ' All add/less rows for the assessee and year are loaded once and filtered in memory per
        ' row with Compute. That includes the serial-0 rows, which only the new-regime sum at the
        ' end reads from this table.
        Dim dbdtBussAddLess As DataTable = GetTable(StrSql)

        Dim SpeculationAddition As Double, SpeculationLess As Double, SpeculationBookProfit As Double
        Dim SpecifiedAddition As Double, SpecifiedLess As Double, SpecifiedBookProfit As Double, Addition As Double, Less As Double

        For i = startindex To LastIndex
            ' For non-firm assessees, speculation and specified rows skip the button and firm
            ' logic entirely. For firms they fall to the Else branch and are routed by name near
            ' the end of the loop.
            If sprBusiness_Sheet1.Cells(i, 1).Text = "Speculation Business" And Not UCase(strAssesseeStatus).EndsWith("FIRM") Then
                SpeculationAddition = 0 : SpeculationLess = 0
                ' Compute returns DBNull when no row matches; ToString turns it into "" and Val
                ' into 0. Example: book profit 100000, adds 5000, less 2000 adds 103000 to the
                ' speculation total.
                SpeculationAddition = Val(dbdtBussAddLess.Compute("SUM(AddLessAmt)", "AddLessType = 'Add' AND BussSrNo = " & (i + 1).ToString & "").ToString)
                SpeculationLess = Val(dbdtBussAddLess.Compute("SUM(AddLessAmt)", "AddLessType = 'Less' AND BussSrNo = " & (i + 1).ToString & "").ToString)
                SpeculationBookProfit = Val(sprBusiness_Sheet1.Cells(i, 4).Value)
                SpeculationBookProfit = SpeculationBookProfit + SpeculationAddition - SpeculationLess
                txtSpeculationProfit.Text = Val(txtSpeculationProfit.Text) + SpeculationBookProfit

            ElseIf sprBusiness_Sheet1.Cells(i, 1).Text = "Specified Business" And Not UCase(strAssesseeStatus).EndsWith("FIRM") Then
                SpecifiedAddition = Val(dbdtBussAddLess.Compute("SUM(AddLessAmt)", "AddLessType = 'Add' AND BussSrNo = " & (i + 1).ToString & "").ToString)
                SpecifiedLess = Val(dbdtBussAddLess.Compute("SUM(AddLessAmt)", "AddLessType = 'Less' AND BussSrNo = " & (i + 1).ToString & "").ToString)
                SpecifiedBookProfit = Val(sprBusiness_Sheet1.Cells(i, 4).Value)
                SpecifiedBookProfit = SpecifiedBookProfit + SpecifiedAddition - SpecifiedLess
                txtSpecifiedProfit.Text = Val(txtSpecifiedProfit.Text) + SpecifiedBookProfit
            Else

                ' Ordinary rows, and every row of a firm, start from column 4 plus the row's adds
                ' minus its less entries.
                dblBookProfit = Val(sprBusiness_Sheet1.Cells(i, 4).Value)
                Addition = Val(dbdtBussAddLess.Compute("SUM(AddLessAmt)", "AddLessType = 'Add' AND BussSrNo = " & (i + 1).ToString & "").ToString)
                Less = Val(dbdtBussAddLess.Compute("SUM(AddLessAmt)", "AddLessType = 'Less' AND BussSrNo = " & (i + 1).ToString & "").ToString)
                dblBookProfit = dblBookProfit + Addition - Less

                ' Column 5 is expected to hold a ButtonCellType when it has any cell type; another
                ' type would make the CType cast below fail.
                If sprBusiness_Sheet1.Cells(i, 5).CellType IsNot Nothing Then

                    Select Case CType(sprBusiness_Sheet1.Cells(i, 5).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text
                        Case "44AD Details"
                            ' Under 44AD the trimmed business name in column 1 picks the query.
                            ' Civil construction and the Else case run the same query.
                            Select Case sprBusiness_Sheet1.Cells(i, 1).Text.Trim
                                Case "Civil Construction (Contractor)"
                                    StrSql = "SELECT (DeemedProfit+Account6per) as DeemedProfit FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & (i + 1).ToString
                                    dblFirmBookProfit = Val(GetSqlvalue(StrSql, Nothing).ToString)

                                Case "LIC Agent"
                                    StrSql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & (i + 1).ToString
                                    dblFirmBookProfit = Val(GetSqlvalue(StrSql, Nothing).ToString)

                                Case "Agents of Govt. Bonds & Securities"
                                    StrSql = "SELECT GovtAgentIncome FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & (i + 1).ToString
                                    dblFirmBookProfit = Val(GetSqlvalue(StrSql, Nothing).ToString)

                                Case Else
                                    StrSql = "SELECT (DeemedProfit+Account6per) as DeemedProfit FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & (i + 1).ToString
                                    dblFirmBookProfit = Val(GetSqlvalue(StrSql, Nothing).ToString)
                            End Select

                        Case "44ADA Details"
                            StrSql = "SELECT DeemedProfit FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & (i + 1).ToString
                            dblFirmBookProfit = Val(GetSqlvalue(StrSql, Nothing).ToString)

                        Case "Comm. Details"
                            StrSql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & (i + 1).ToString
                            dblFirmBookProfit = Val(GetSqlvalue(StrSql, Nothing).ToString)

                        Case "44AE Details"
                            StrSql = "SELECT sum(Income44AE) FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & (i + 1).ToString
                            dblFirmBookProfit = Val(GetSqlvalue(StrSql, Nothing).ToString)

                        Case "Int. And Salary"
                            Select Case sprBusiness_Sheet1.Cells(i, 1).Text
                                Case "Income from AOP/BOI"
                                    StrSql = "SELECT AOPTotalIncome FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & (i + 1).ToString
                                    dblFirmBookProfit = Val(GetSqlvalue(StrSql, Nothing))
                                Case Else
                                    StrSql = "SELECT sum(TotalSalaryInterest) FROM BussIncomeFromFirm" &
                                        " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & (i + 1).ToString
                                    dblFirmBookProfit = Val(GetSqlvalue(StrSql, Nothing))
                            End Select
                            ' Only the interest-and-salary source has the row's adds and less
                            ' entries applied on top; the other fetched figures are used as
                            ' stored.
                            dblFirmBookProfit = dblFirmBookProfit + Addition - Less

                        Case Else
                            ' An unrecognised caption makes the second figure equal the adjusted
                            ' book profit, so the choice below returns the book profit.
                            dblFirmBookProfit = dblBookProfit
                    End Select

                End If

                ' With a nonzero second figure the larger one wins, except when book profit is
                ' exactly 0 and the second figure is negative. Example: book 0 and second -5000
                ' gives -5000, not 0. With a second figure of 0 the larger wins, so book -3000
                ' becomes 0.
                If dblFirmBookProfit <> 0 Then
                    If dblBookProfit > dblFirmBookProfit Then
                        If dblBookProfit = 0 And dblFirmBookProfit < 0 Then
                            dblBusinessBookProfit = dblFirmBookProfit
                        Else
                            dblBusinessBookProfit = dblBookProfit
                        End If
                    Else
                        dblBusinessBookProfit = dblFirmBookProfit
                    End If
                Else
                    If dblBookProfit > dblFirmBookProfit Then
                        dblBusinessBookProfit = dblBookProfit
                    Else
                        dblBusinessBookProfit = dblFirmBookProfit
                    End If
                End If

                ' Firm path. Column 4 of sheet row 0 receives the firm income and column 5 the
                ' partner salary, capped at column 3; the business profit then becomes column 4
                ' minus column 5.
                If UCase(strAssesseeStatus).EndsWith("FIRM") Then

                    Dim blnMultiFirmChecked As Boolean = chkFirmMultiBuss.Checked
                    ' Multi-business mode adds every row's profit into one running total and works
                    ' out income and salary only when the last row is reached.
                    If blnMultiFirm = blnMultiFirmChecked Then
                        dblMultiBusinessFirmIncome += dblBusinessBookProfit
                        If chkIsIncludeInPL.Checked Then
                            ' If chkIsIncludeInPL is unchecked, FirmIncome is not set here. On the
                            ' last row the comparison below then falls back to the running total.
                            FirmIncome = dblMultiBusinessFirmIncome + Val(sprFirmSalInt_Sheet1.Cells(0, 1).Value) + Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value)
                        End If
                        If i = LastIndex Then
                            FirmIncome = IIf(FirmIncome > dblMultiBusinessFirmIncome, FirmIncome, dblMultiBusinessFirmIncome)
                            ' With blnRecalBookProfit set, column 2 is subtracted and column 4 is
                            ' overwritten even when ChkEditBookProfit is checked. Otherwise column
                            ' 1 is subtracted, column 2 added, and column 4 is written only when
                            ' editing is off.
                            If blnRecalBookProfit Then
                                FirmIncome = FirmIncome - Val(sprFirmSalInt_Sheet1.Cells(0, 2).Value)
                                sprFirmSalInt_Sheet1.Cells(0, 4).Value = FirmIncome
                            Else
                                FirmIncome = FirmIncome - Val(sprFirmSalInt_Sheet1.Cells(0, 1).Value) + Val(sprFirmSalInt_Sheet1.Cells(0, 2).Value)
                            End If
                            If ChkEditBookProfit.Checked = False Then sprFirmSalInt_Sheet1.Cells(0, 4).Value = FirmIncome
                            ' strAY is compared as text against "2025-26". This follows year order
                            ' only while strAY keeps the same "YYYY-YY" form. A negative income
                            ' caps column 3 at 150000 before that year and at 300000 from it.
                            If FirmIncome < 0 Then
                                If strAY < "2025-26" Then
                                    dblPartnerSalary = IIf(Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value) > 150000, 150000, Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value))
                                Else
                                    dblPartnerSalary = IIf(Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value) > 300000, 300000, Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value))
                                End If
                            Else
                                If strAY >= "2025-26" Then
                                    ' 540000 is 0.9 × 600000, so the two bands meet at 600000.
                                    ' Example: income 800000 gives 540000 + 0.6 × 200000 = 660000,
                                    ' and income 200000 gives max(180000, 300000) = 300000. An
                                    ' income of exactly 0 leaves dblPartnerSalary as it was.
                                    If FirmIncome > 600000 Then
                                        dblPartnerSalary = 540000 + Math.Round((FirmIncome - 600000) * 0.6, 0)
                                    ElseIf FirmIncome <> 0 Then
                                        dblPartnerSalary = Math.Round(IIf(FirmIncome * 0.9 > 300000, (FirmIncome * 0.9), 300000), 0)
                                    End If
                                Else
                                    If FirmIncome > 300000 Then
                                        dblPartnerSalary = 270000 + Math.Round((FirmIncome - 300000) * 0.6, 0)
                                    ElseIf FirmIncome <> 0 Then
                                        dblPartnerSalary = Math.Round(IIf(FirmIncome * 0.9 > 150000, (FirmIncome * 0.9), 150000), 0)
                                    End If
                                End If
                            End If
                            ' Column 5 gets the smaller of the computed limit and column 3.
                            If ChkEditBookProfit.Checked = False Then sprFirmSalInt_Sheet1.Cells(0, 5).Value = IIf(Val(dblPartnerSalary) > Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value), Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value), dblPartnerSalary)
                            If blnRecalBookProfit Then sprFirmSalInt_Sheet1.Cells(0, 5).Value = IIf(Val(dblPartnerSalary) > Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value), Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value), dblPartnerSalary)
                            ' Speculation and specified rows keep their own profit. Any other last
                            ' row takes column 4 minus column 5, less any positive speculation
                            ' total. txtBussIncome is set to 0 so the routing below leaves only
                            ' this figure, not the sum of earlier rows. Example: 500000 - 450000 -
                            ' 20000 = 30000.
                            If sprBusiness_Sheet1.Cells(i, 1).Text = "Speculation Business" Or sprBusiness_Sheet1.Cells(i, 1).Text = "Specified Business" Then
                            Else
                                dblBusinessBookProfit = Val(sprFirmSalInt_Sheet1.Cells(0, 4).Value) - Val(sprFirmSalInt_Sheet1.Cells(0, 5).Value)
                                If Val(txtSpeculationProfit.Text) > 0 Then dblBusinessBookProfit -= Val(txtSpeculationProfit.Text)
                                txtBussIncome.Text = 0
                            End If
                        End If
                    Else
                        ' Single-business mode works out firm income and salary on every row. When
                        ' included in P&L it uses the running total and clears txtBussIncome so
                        ' only the latest result remains; otherwise it uses this row's adjusted
                        ' book profit.
                        If chkIsIncludeInPL.Checked Then
                            dblMultiBusinessFirmIncome += dblBusinessBookProfit
                            FirmIncome = dblMultiBusinessFirmIncome + Val(sprFirmSalInt_Sheet1.Cells(0, 1).Value) + Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value)
                            txtBussIncome.Text = ""
                        Else
                            FirmIncome = dblBookProfit + Val(sprFirmSalInt_Sheet1.Cells(0, 1).Value) + Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value)
                        End If

                        ' The income is never lower than this row's second profit figure.
                        FirmIncome = IIf(FirmIncome > dblFirmBookProfit, FirmIncome, dblFirmBookProfit)
                        If blnRecalBookProfit Then
                            FirmIncome = FirmIncome - Val(sprFirmSalInt_Sheet1.Cells(0, 2).Value)
                            sprFirmSalInt_Sheet1.Cells(0, 4).Value = FirmIncome
                        Else
                            FirmIncome = FirmIncome - Val(sprFirmSalInt_Sheet1.Cells(0, 1).Value) + Val(sprFirmSalInt_Sheet1.Cells(0, 2).Value)
                        End If
                        If ChkEditBookProfit.Checked = False Then sprFirmSalInt_Sheet1.Cells(0, 4).Value = FirmIncome
                        ' The salary bands repeat those of the multi-business path; a change to
                        ' the bands has to be made in both places.
                        If FirmIncome < 0 Then
                            If strAY < "2025-26" Then
                                dblPartnerSalary = IIf(Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value) > 150000, 150000, Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value))
                            Else
                                dblPartnerSalary = IIf(Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value) > 300000, 300000, Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value))
                            End If
                        Else
                            If strAY >= "2025-26" Then
                                If FirmIncome > 600000 Then
                                    dblPartnerSalary = 540000 + Math.Round((FirmIncome - 600000) * 0.6, 0)
                                ElseIf FirmIncome <> 0 Then
                                    dblPartnerSalary = Math.Round(IIf(FirmIncome * 0.9 > 300000, (FirmIncome * 0.9), 300000), 0)
                                End If
                            Else
                                If FirmIncome > 300000 Then
                                    dblPartnerSalary = 270000 + Math.Round((FirmIncome - 300000) * 0.6, 0)
                                ElseIf FirmIncome <> 0 Then
                                    dblPartnerSalary = Math.Round(IIf(FirmIncome * 0.9 > 150000, (FirmIncome * 0.9), 150000), 0)
                                End If
                            End If
                        End If
                        If ChkEditBookProfit.Checked = False Then sprFirmSalInt_Sheet1.Cells(0, 5).Value = IIf(Val(dblPartnerSalary) > Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value), Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value), dblPartnerSalary)
                        If blnRecalBookProfit Then sprFirmSalInt_Sheet1.Cells(0, 5).Value = IIf(Val(dblPartnerSalary) > Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value), Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value), dblPartnerSalary)
                        ' Unlike the multi-business path, every row here takes its profit from the
                        ' sheet, whatever its business name.
                        dblBusinessBookProfit = Val(sprFirmSalInt_Sheet1.Cells(0, 4).Value) - Val(sprFirmSalInt_Sheet1.Cells(0, 5).Value)
                    End If

                End If

                ' Routes the row's result to a box by business name. For non-firm assessees only
                ' ordinary rows reach this point, because the other two names were handled at the
                ' top of the loop.
                If sprBusiness_Sheet1.Cells(i, 1).Text = "Speculation Business" Then
                    txtSpeculationProfit.Text = Val(txtSpeculationProfit.Text) + dblBusinessBookProfit
                ElseIf sprBusiness_Sheet1.Cells(i, 1).Text = "Specified Business" Then
                    txtSpecifiedProfit.Text = Val(txtSpecifiedProfit.Text) + dblBusinessBookProfit
                Else
                    txtBussIncome.Text = Val(txtBussIncome.Text) + dblBusinessBookProfit
                End If

            End If

        Next

        ' Runs after the loop because it adds onto the finished txtBussIncome total.
        ReadCommonAddLess()

        ' Calls the set-off checkbox handler directly with Nothing for sender and event args, so
        ' anything it derives from the updated totals is refreshed. The handler has to accept
        ' Nothing for both.
        chkBPSetOff_CheckedChanged(Nothing, Nothing)

        If strAY >= "2021-22" Then
            Dim dblNewRegimeIncome As New clsNewRegimeInc
            Dim strBandAIDS As String = "'Deduction in accordance with section 35AD'," &
                "'Deduction u/s 35 in excess of amount debited to P & L A/c'," &
                "'Deduction allowable u/s 32AD'," &
                "'Tea/coffee/rubber development account u/s 33AB'"

            Dim decDeduction As Double
            ' Sums the 'Less' entries whose description is one of the four listed, across every
            ' serial including 0, and adds them back onto business income. Example: income 400000
            ' with 50000 of such entries gives 450000.
            decDeduction = Val(dbdtBussAddLess.Compute("SUM(AddLessAmt)", "AddLessType = 'Less' AND  AddLessDesc in(" & strBandAIDS & ")").ToString)
            txtNewTaxRegime.Text = Val(txtBussIncome.Text) + decDeduction
        End If
    End Sub

    ''' <summary>
    ''' Applies add and less entries stored with BussSrNo 0, which belong to no single sheet row,
    ''' and sets blnCommanAddLess when either sum is positive.
    ''' </summary>
    Private Sub ReadCommonAddLess()
        Dim dblAdditionCommon As Double, dblLessCommon As Double

        StrSql = "SELECT SUM(AddLessAmt) FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & _
        " AND AY = '" & strAY & "' AND AddLessType = 'Add' AND BussSrNo = 0"
        dblAdditionCommon = Val(GetSqlvalue(StrSql, Nothing).ToString)
        ' The flag is cleared before the check so it reflects only the current data.
        blnCommanAddLess = False
        StrSql = "SELECT SUM(AddLessAmt) FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & _
        " AND AY = '" & strAY & "' AND AddLessType = 'Less' AND BussSrNo = 0"
        dblLessCommon = Val(GetSqlvalue(StrSql, Nothing).ToString)

        If dblAdditionCommon > 0 Or dblLessCommon > 0 Then
            blnCommanAddLess = True
        End If
        ' Example: income 100000, common adds 10000 and common less 4000 gives 106000.
        txtBussIncome.Text = Val(txtBussIncome.Text) + dblAdditionCommon - dblLessCommon
    End Sub

End Class
