' Gathers the assessee's income from other sources for the selected assessment year and places it
' on the ITR-2 form. It also wires the form's text boxes and FarPoint grids so that editing one
' figure recalculates the totals that depend on it. FillScheduleOS reads the OthIncome and
' OthIncomeCommonExpenses tables through Connect.GetTable, using the class-level strsql,
' intAssesseeNo, strAY and dtTaxDetails. Many handlers write into controls whose own handlers then
' fire, so one edit can run through several steps. For example, editing arrears of rent updates
' house property income, and that in turn updates the HP income box and the current-year set-off
' grid.
Imports WebDriver
Imports WebDriver.Support
Imports SelriLia.CSCITR2
Imports SelriLia.ClsITR2
Imports SelriLia.CommFunctionsITR
Imports CrystalDecisions.CrystalReports.Engine
Imports Word = Microsoft.Office.Interop.Word
Imports System.Net.Sockets
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Sorts each other-income row into dividend, interest, rent, race-horse, winnings or "others"
    ''' buckets. It adds the matching expense amounts into DefaultIncome, which ends up as the
    ''' Section 57 expenses figure, then writes the totals into the Schedule OS controls.
    ''' </summary>
    Private Sub FillScheduleOS()
        ' On any runtime error, control jumps to L1, which logs and reports it and then leaves
        ' through L0. Controls already filled before the error keep their values.
        On Error GoTo L1
        Dim dtOIOS As New DataTable
        Dim OIFromDividend As Double = 0.0
        Dim OIFromInterest As Double = 0.0
        Dim OIFromOthers As Double = 0.0
        Dim OIOSOthers As Double = 0.0
        Dim RHFromWinnings As Double = 0.0
        Dim RHFromOwningHorse As Double = 0.0
        Dim DSCFromOwningHorse As Double = 0.0
        Dim DefaultIncome As Double = 0.0
        Dim OISource As String = ""
        Dim strOthInfo As String = ""
        Dim Depreciation As Double = 0.0


        ' Only rows with MinorNo '0' are read here, for this assessee and assessment year.
        strsql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
                    " and AY='" & strAY.ToString & "' and MinorNo='0'"

        dtOIOS = Connect.GetTable(strsql)

        If dtOIOS.Rows.Count > 0 Then
            For i = 0 To dtOIOS.Rows.Count - 1

                ' The source is upper-cased so the comparisons below ignore case. The order of the
                ' ElseIf chain decides which bucket a row falls into.
                OISource = UCase(dtOIOS.Rows(i).Item("strOthIncomeSource").ToString)
                ' A null other-info value becomes an empty string, so the EXEMPT tests below never
                ' see DBNull.
                strOthInfo = IIf(IsDBNull(dtOIOS.Rows(i).Item("OthIncOthInfo")), "", dtOIOS.Rows(i).Item("OthIncOthInfo").ToString)


                ' Dividend rows are matched before the EXEMPT test, so they are summed even when
                ' their other-info mentions exempt.
                If OISource = "OTHER DIVIDEND" Then
                    OIFromDividend += dtOIOS.Rows(i).Item("OthIncome")
                    DefaultIncome += dtOIOS.Rows(i).Item("OthIncExpenses")
                ElseIf OISource = "PPF INTEREST" Then
                    Continue For
                ElseIf OISource.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") Then
                    Continue For
                ElseIf UCase(strOthInfo).Contains("EXEMPT") Then
                ElseIf OISource.Contains("INTEREST") Then
                    OIFromInterest += Val(dtOIOS.Rows(i).Item("OthIncome").ToString)
                    DefaultIncome += Val(dtOIOS.Rows(i).Item("OthIncExpenses").ToString)
                ElseIf OISource.Contains("RENT") Then
                    ' Rent income is summed into OIFromOthers, which is later shown in
                    ' txtRentalIncome.
                    OIFromOthers += Val(dtOIOS.Rows(i).Item("OthIncome").ToString)
                    DefaultIncome += Val(dtOIOS.Rows(i).Item("OthIncExpenses").ToString)
                ElseIf OISource = "INCOME FROM OWNING RACE HORSES" Then
                    RHFromOwningHorse += dtOIOS.Rows(i).Item("OthIncome")
                    DSCFromOwningHorse += dtOIOS.Rows(i).Item("OthIncExpenses")
                ElseIf OISource.Contains("WINNINGS") Then
                    RHFromWinnings += dtOIOS.Rows(i).Item("OthIncome")
                ElseIf OISource = "FAMILY PENSION" Then
                    OIOSOthers += dtOIOS.Rows(i).Item("OthIncome")
                    ' For family pension, the part of the income that is not taxable counts as a
                    ' deduction. For example, income 30000 with taxable 15000 adds 15000 to
                    ' DefaultIncome.
                    DefaultIncome = DefaultIncome + Val(dtOIOS.Rows(i).Item("OthIncome").ToString) - Val(dtOIOS.Rows(i).Item("OthIncTaxable").ToString)
                Else

                    ' Remaining sources count as "others" only when their taxable amount is
                    ' non-zero.
                    If Val(dtOIOS.Rows(i).Item("OthIncTaxable").ToString) <> 0 And UCase(strOthInfo).Contains("EXEMPT") = False Then

                        OIOSOthers += dtOIOS.Rows(i).Item("OthIncome")
                        DefaultIncome += dtOIOS.Rows(i).Item("OthIncExpenses")
                    End If
                End If
            Next
        End If

        strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
                   " and AY='" & strAY.ToString & "'"

        dtOIOS = Connect.GetTable(strsql)
        If dtOIOS.Rows.Count > 0 Then
            For i = 0 To dtOIOS.Rows.Count - 1

                ' The match is case-sensitive. Only an exact "Depreciation" goes to the
                ' depreciation box; every other common expense is added to the Section 57
                ' expenses.
                OISource = dtOIOS.Rows(i).Item("ExpenseDescription")

                If OISource = "Depreciation" Then
                    Depreciation += dtOIOS.Rows(i).Item("Amount")

                Else
                    DefaultIncome += dtOIOS.Rows(i).Item("Amount")
                End If
            Next
        End If

        txtDividendsIncome.Text = OIFromDividend
        txtInterestIncome.Text = OIFromInterest
        txtRentalIncome.Text = OIFromOthers

        ' n1 is the next free row in the Others grid. Winnings land in row 1 when an Others amount
        ' was written, and in row 0 when it was not.
        Dim n1 As Int16 = 0

        ' Clubbing income from the first tax-details row is added to Others; a null value counts
        ' as 0.
        If dtTaxDetails.Rows.Count > 0 Then OIOSOthers = OIOSOthers + IIf(IsDBNull(dtTaxDetails.Rows(0).Item("ClubbingIncome")), 0, Val(dtTaxDetails.Rows(0).Item("ClubbingIncome").ToString))
        If OIOSOthers <> 0 Then
            sprOSOther_Sheet1.Cells(0, 0).Text = "Others"
            sprOSOther_Sheet1.Cells(0, 1).Value = OIOSOthers
            n1 += 1
        End If

        If RHFromWinnings <> 0 Then
            sprOSOther_Sheet1.Cells(n1, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)"
            sprOSOther_Sheet1.Cells(n1, 1).Value = RHFromWinnings
        End If

        txtExpensesSec57.Text = DefaultIncome
        txtDepreciationSec57.Text = Depreciation

        txtReceiptRaceHorse.Text = RHFromOwningHorse
        txtDeductionSec57RaceHorse.Text = DSCFromOwningHorse

        ' The grid's change handler is called directly with Nothing for both arguments, so its
        ' totals are recomputed from the cells just written. That handler must therefore cope with
        ' a null sender and null event args.
        sprOSOther_Change(Nothing, Nothing)

L0:     Exit Sub
L1:     ClsError.LogError("frmITR2 - FillScheduleOS")
        ClsError.ReportErrors()
        Resume L0

    End Sub

    Private Sub txtTaxPybleOnRebate_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPybleOnRebate.TextChanged
        ' Cess is 3% of tax plus surcharge, rounded. For example, tax 10000 and surcharge 500 give
        ' 315, and the gross liability becomes 10815. Setting txtEduCess fires its own handler,
        ' which works out the same gross total again.
        txtEduCess.Text = Math.Round(Val(Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text)) * 0.03)
        txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    Private Sub txtSurcharge_TextChanged(sender As Object, e As EventArgs) Handles txtSurcharge.TextChanged
        txtEduCess.Text = Math.Round(Val(Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text)) * 0.03)
        txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    ''' <summary>
    ''' Also runs when cess is typed in by hand, so gross liability always reflects the cess box as
    ''' it stands.
    ''' </summary>
    Private Sub txtEduCess_TextChanged(sender As Object, e As EventArgs) Handles txtEduCess.TextChanged
        txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    ''' <summary>
    ''' One handler serves all three boxes, so editing any of them re-totals income charged at
    ''' special rates.
    ''' </summary>
    Private Sub txtWinningFromLotteries_TextChanged(sender As Object, e As EventArgs) Handles txtWinningFromLotteries.TextChanged, txtDTAA.TextChanged, txtOthIncomeUndXIIA.TextChanged
        txtIncChrgAtSpecialRate.Text = Val(txtWinningFromLotteries.Text) + Val(txtOthIncomeUndXIIA.Text) + Val(txtDTAA.Text)
    End Sub


    Private Sub txtHousePropIncome_TextChanged(sender As Object, e As EventArgs) Handles txtHousePropIncome.TextChanged
        ' A negative house property figure is shown as 0 income, and its size goes into the
        ' current-year set-off grid as a loss. For example, -20000 shows 0 here and 20000 in row
        ' 0, column 2. A non-negative figure clears that cell.
        txtHPIncome.Text = IIf(Val(txtHousePropIncome.Text) < 0, 0, Val(txtHousePropIncome.Text))
        If Val(txtHousePropIncome.Text) < 0 Then sprCurrYearSetoff_Sheet1.Cells(0, 2).Text = Val(-Val(txtHousePropIncome.Text)) Else sprCurrYearSetoff_Sheet1.Cells(0, 2).Text = ""
    End Sub

    Private Sub txtSalaryIncome_TextChanged(sender As Object, e As EventArgs) Handles txtSalaryIncome.TextChanged


        ' Salary is clamped at zero both for the income box and for row 1, column 1 of the set-off
        ' grid.
        txtSalIncome.Text = IIf(Val(txtSalaryIncome.Text) < 0, 0, Val(txtSalaryIncome.Text))

        sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = IIf(Val(txtSalaryIncome.Text) < 0, 0, Val(txtSalaryIncome.Text))


    End Sub

    Private Sub sprCurrYearSetoff_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCurrYearSetoff.Change

        ' Rows 1 to 9, column 4 of the current-year set-off grid are copied one row up into column
        ' 1 of the brought-forward grid, as rows 0 to 8.
        For i = 1 To 9
            sprSetoffBfLosses_Sheet1.Cells(i - 1, 1).Text = Val(sprCurrYearSetoff_Sheet1.Cells(i, 4).Value) 'Reduce Loss to be Setoff
        Next

        ' Row 10 holds the grid's totals; its columns 2 and 3 together give the current-year
        ' losses.
        txtLossesOfCurrentYear.Text = Val(sprCurrYearSetoff_Sheet1.Cells(10, 2).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(10, 3).Value)
    End Sub

    Private Sub sprITR2SchdFSI_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITR2SchdFSI.Change
    End Sub

    Private Sub sprITR2SchdFSI_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdFSI.ComboCloseUp
        Dim str As String = ""

        ' A combo value of the form "A - B" is split: A goes to column 0 and B to column 1. Text
        ' after a second hyphen is dropped.
        If sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            str = sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(0))
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(1))
        End If
    End Sub


    ''' <summary>
    ''' The totals are reset and then rebuilt from every non-empty row. Column 5 (section 90 or 90A
    ''' versus 91) decides which DTAA box receives the column 4 amount. Column 3 totals the tax, and
    ''' column 4 is summed into the relief box for every row. For example, rows (tax 500, relief
    ''' 400, "90") and (tax 200, relief 100, "91") give tax 700, relief 500, applicable 400 and not
    ''' applicable 100.
    ''' </summary>
    Private Sub sprITR2SchdTR_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITR2SchdTR.Change
        txtTotTaxOnFSI.Text = 0
        txtTxReliefUS90A.Text = 0
        txtTotIncDTAAppl.Text = ""
        txtTotIncDTANotAppl.Text = ""

        For i = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1

            If sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "90" Or sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "90A" Then

                txtTotIncDTAAppl.Text = Val(txtTotIncDTAAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value)

            ElseIf sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "91" Then
                txtTotIncDTANotAppl.Text = Val(txtTotIncDTANotAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value)
            End If

            txtTotTaxOnFSI.Text = Val(txtTotTaxOnFSI.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 3).Value)
            txtTxReliefUS90A.Text = Val(txtTxReliefUS90A.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value)

        Next

    End Sub

    Private Sub txtTotalHousePropIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTotalHousePropIncome.TextChanged, txtRentEarlierYear.TextChanged, txtArrearsOfRent.TextChanged
        ' Changing this box fires txtHousePropIncome_TextChanged, which moves the result on to the
        ' HP income box and the set-off grid.
        txtHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Val(txtRentEarlierYear.Text) + Val(txtArrearsOfRent.Text)
    End Sub


    ''' <summary>
    ''' Each row's column 15 is set to column 6 plus columns 11, 12 and 13, minus column 14. For
    ''' example, 500000 + 20000 + 0 + 0 - 50000 gives 470000. Each partial sum written to
    ''' txtSalaryIncome fires its change handler again.
    ''' </summary>
    Private Sub sprSalary_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSalary.Change
        txtSalaryIncome.Text = 0

        For i = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
            sprSalary_Sheet1.Cells(i, 15).Value = Val(sprSalary_Sheet1.Cells(i, 6).Value) + Val(sprSalary_Sheet1.Cells(i, 11).Value) + _
                                                    Val(sprSalary_Sheet1.Cells(i, 12).Value) + Val(sprSalary_Sheet1.Cells(i, 13).Value) - _
                                                    Val(sprSalary_Sheet1.Cells(i, 14).Value)

            txtSalaryIncome.Text = Val(txtSalaryIncome.Text) + sprSalary_Sheet1.Cells(i, 15).Value
        Next
    End Sub

    Private Sub sprSTCG_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG.Change
        CalculateTotalCG()
    End Sub
    Private Sub sprLTCG_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprLTCG.Change
        CalculateTotalCG()
    End Sub

    Private Sub sprCGSetOffLOsses_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGSetOffLOsses.Change

        ' CGSetOff runs first so that column 8 holds fresh figures before rows 1 to 5 are copied
        ' into set-off grid rows 3 to 7 and into the rate text boxes.
        CGSetOff()

        sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)    'STCG 15
        sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)    'STCG 30
        sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)    'STCG at Spl Rate
        sprCurrYearSetoff_Sheet1.Cells(6, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)    'LTCG 10
        sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)    'LTCG 20

        txtSTCG15Per.Text = sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value
        txtSTCG30Per.Text = sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value
        txtSTCGAppRate.Text = sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value
        txtLTCG10Per.Text = sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value
        txtLTCG20Per.Text = sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value

    End Sub

    Private Sub sprSetoffBfLosses_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSetoffBfLosses.Change
        ' Row 9, column 2 holds the total of brought-forward losses set off.
        txtBfLossesSetOff.Text = Val(sprSetoffBfLosses_Sheet1.Cells(9, 2).Value)

        For i As Int16 = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' The row is found by its exact label. If that label changes, the 111A amount (row 2,
            ' column 3 of the brought-forward grid) is no longer copied.
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "111A (STCG on shares where STT paid)" Then
                sprIncChargebleIT3_Sheet1.Cells(i, 4).Text = Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value)
                Exit For
            End If
        Next
    End Sub

    Private Sub cboYesNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSch5A.SelectedIndexChanged
        ' Index -1 means no selection, for example after the combo is cleared, so nothing is
        ' changed.
        If cboSch5A.SelectedIndex = -1 Then Exit Sub
        If cboSch5A.Text = "Yes" Then
            sprITR2Sch5A.Enabled = True
            sprITR2Sch5A_Sheet1.SetActiveCell(0, 2)
        Else
            ' The user is asked only when row 0, column 2 has data. Answering No leaves the grid
            ' enabled and its data kept.
            If sprITR2Sch5A_Sheet1.Cells(0, 2).Text <> "" Then
                If MsgBox("Do you want to clear the details of Schedule 5A", MsgBoxStyle.YesNo) = vbYes Then
                    ' Clears data from column 2 onward in rows 0 to 1 and from row 3 down, leaving
                    ' row 2 and columns 0 to 1 untouched.
                    sprITR2Sch5A_Sheet1.ClearRange(0, 2, 2, sprITR2Sch5A_Sheet1.ColumnCount, True)
                    sprITR2Sch5A_Sheet1.ClearRange(3, 2, sprITR2Sch5A_Sheet1.RowCount - 2, sprITR2Sch5A_Sheet1.ColumnCount, True)
                    sprITR2Sch5A.Enabled = False
                End If
            Else
                sprITR2Sch5A_Sheet1.ClearRange(0, 2, 2, sprITR2Sch5A_Sheet1.ColumnCount, True)
                sprITR2Sch5A_Sheet1.ClearRange(3, 2, sprITR2Sch5A_Sheet1.RowCount - 2, sprITR2Sch5A_Sheet1.ColumnCount, True)
                sprITR2Sch5A.Enabled = False
            End If

        End If
    End Sub

    Private Sub sprSchITR2FAA_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSchITR2FAA.CellClick

    End Sub

    Private Sub sprSchITR2FAA_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchITR2FAA.ComboCloseUp
        Dim str As String = ""
        If sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            str = sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text
            sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(1))
        End If
        ' After the code and description are split, focus moves to column 2 of the same row for
        ' the next entry. The FAB, FAC, D and F grids below work the same way.
        sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2)
    End Sub


    Private Sub sprITR2SchFAB_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAB.ComboCloseUp
        Dim str As String = ""
        If sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            str = sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(1))
        End If
        sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    Private Sub sprITR2SchFAC_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAC.ComboCloseUp
        Dim str As String = ""
        If sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            str = sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(1))
        End If
        sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    Private Sub sprITR2SchFAD_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAD.ComboCloseUp
        Dim str As String = ""
        If sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            str = sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(1))
        End If
        sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    Private Sub sprITR2SchFAF_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAF.ComboCloseUp
        Dim str As String = ""
        If sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            str = sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(1))
        End If
        sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2)
    End Sub


    ''' <summary>
    ''' The same split is applied to the active row on every key press, so a combined value in
    ''' column 0 is split even when the combo closes without a ComboCloseUp.
    ''' </summary>
    Private Sub sprSchITR2FAA_KeyDown(sender As Object, e As KeyEventArgs) Handles sprSchITR2FAA.KeyDown
        Dim str As String = ""
        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            str = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(str, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(str, "-")(1))
        End If
    End Sub
End Class
