' Fills the form's other-sources income fields for the current assessee and year. The only method
' reads the assessee's own OthIncome rows and sends each one, by its upper-cased source text, to a
' text box, to a row of sprOSOther_Sheet1, or to a running total. It then adds the common expenses
' and writes the special-rate totals into sprOSSI_Sheet1. Next it runs both sheets' change
' handlers. Last, it spreads the dividend and lottery amounts across the five date columns of
' sprOSAccruDtls_Sheet1. It uses the form-level strsql, intAssesseeNo, strAY, strFY, i and j, and
' most text boxes are added to from their current text, so they need to start empty or zero.
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    Private Sub FillScheduleOS()
        Dim dtTable As DataTable
        Dim strAmountType, strHeadDesc, strOSRelHead As String
        Dim dblOthInc As Double
        Dim dblDivInc, dblPatentInc, dblCarbonCreditInc As Double
        Dim dblExpense As Double
        Dim strExpCmnDesc As String
        ' Next free row in sprOSOther_Sheet1; it starts at 0 and moves up only when a row is
        ' written there.
        Dim lngSrNo As Short
        ' MinorNo='0' limits the rows to the assessee's own income, not a minor's.
        strsql = "select OthIncOthInfo,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable from OthIncome where AssesseeNo='" + intAssesseeNo.ToString + "' " _
            & " and AY='" + strAY.ToString + "' and MinorNo='0'"
        dtTable = Connect.GetTable(strsql)
        For i = 0 To dtTable.Rows.Count - 1
            strAmountType = UCase(dtTable.Rows(i)("strOthIncomeSource").ToString)
            strHeadDesc = dtTable.Rows(i)("OthIncOthInfo").ToString
            ' Adds a row when the next slot is at or past RowCount, so Cells(lngSrNo, …) exists;
            ' with RowCount 0 and lngSrNo 0 the sheet grows to 1 row.
            If sprOSOther_Sheet1.RowCount <= lngSrNo Then
                sprOSOther_Sheet1.RowCount += 1
            End If
            ' Cases compare against upper-case literals, so the stored source text's casing does
            ' not matter, but any other difference in wording sends the row to Case Else.
            Select Case strAmountType
                Case "OTHER DIVIDEND"
                    ' Val on both sides sums the amounts: text "100" plus OthIncome 50 gives
                    ' "150".
                    txtDividendsIncome.Text = Val(txtDividendsIncome.Text) + Val(dtTable.Rows(i)("OthIncome").ToString)
                    dblExpense += Val(dtTable.Rows(i)("OthIncExpenses").ToString)
                ' PPF interest rows are dropped: neither their income nor their expenses are
                ' counted.
                Case "PPF INTEREST"

                Case "INCOME FROM OWNING RACE HORSES"
                    txtReceiptRaceHorse.Text = Val(txtReceiptRaceHorse.Text) + Val(dtTable.Rows(i)("OthIncome").ToString)
                    txtDeductionSec57RaceHorse.Text = Val(txtDeductionSec57RaceHorse.Text) + Val(dtTable.Rows(i)("OthIncExpenses").ToString)
                ' This case takes OthIncTaxable rather than OthIncome and adds no expense; the
                ' total gets its own sprOSSI row later.
                Case "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA"
                    dblDivInc += Val(dtTable.Rows(i)("OthIncTaxable").ToString)
                ' Assigns rather than adds, so the last matching row wins; a race-horse
                ' description writes the same box as the section 58 case below.
                Case "DEEMED INCOME CHARGEABLE TO TAX U/S 59"
                    If strHeadDesc = "From Owning or Maintaining Race Horses" Then
                        txtOSDed58RaceHor.Text = Val(dtTable.Rows(i)("OthIncome").ToString)
                    Else
                        txtOSDed59.Text = Val(dtTable.Rows(i)("OthIncome").ToString)
                    End If
                Case "DEDUCTION NOT ALLOWABLE U/S 58"
                    If strHeadDesc = "From Owning or Maintaining Race Horses" Then
                        txtOSDed58RaceHor.Text = Val(dtTable.Rows(i)("OthIncome").ToString)
                    Else
                        txtOSDed58.Text = Val(dtTable.Rows(i)("OthIncome").ToString)
                    End If
                    dblExpense += Val(dtTable.Rows(i)("OthIncExpenses").ToString)
                Case "INCOME FROM PATENT U/S 115BBF"
                    dblPatentInc += Val(dtTable.Rows(i)("OthIncome").ToString)
                    dblExpense += Val(dtTable.Rows(i)("OthIncExpenses").ToString)
                ' Goes to the list sheet, and the gap between OthIncome and OthIncTaxable becomes
                ' expense: income 30000 and taxable 15000 add 15000.
                Case "FAMILY PENSION"
                    sprOSOther_Sheet1.Cells(lngSrNo, 0).Text = strAmountType
                    sprOSOther_Sheet1.Cells(lngSrNo, 1).Value = Val(dtTable.Rows(i)("OthIncome").ToString)
                    lngSrNo += 1
                    dblExpense = dblExpense + Val(dtTable.Rows(i)("OthIncome").ToString) - Val(dtTable.Rows(i)("OthIncTaxable").ToString)
                ' Only a positive amount runs the breakdown query, which sums Difference per
                ' AssetType for the assessee and year; each qualifying row repeats it and
                ' overwrites the same boxes.
                Case "IMMOVABLE PROPERTY RECEIVED FOR INADEQUATE CONSIDERATION", "MONEY OR PROPERTY RECEIVED FOR INADEQUATE / WITHOUT CONSIDERATION SEC.56(2)(X)"
                    If Val(dtTable.Rows(i)("OthIncome").ToString) > 0 Then
                        strsql = "Select AssetType,sum(Difference) as Difference from OthIncomeImmovable where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'group by AssetType"
                        Dim dtOSImmov As DataTable
                        dtOSImmov = Connect.GetTable(strsql)
                        Dim intRow As Int16
                        For intRow = 0 To dtOSImmov.Rows.Count - 1
                            Dim strOSImmovType As String
                            strOSImmovType = dtOSImmov.Rows(intRow)("AssetType").ToString
                            Select Case strOSImmovType
                                Case "Money"
                                    txtOSaggrtvaluewithoutcons562x.Text = Val(dtOSImmov.Rows(intRow)("Difference").ToString)
                                Case "ImmovableWithoutConsideration"
                                    txtimmovpropwithoutcons562x.Text = Val(dtOSImmov.Rows(intRow)("Difference").ToString)
                                Case "OthWithoutConsideration"
                                    txtanyotherpropwithoutcons562x.Text = Val(dtOSImmov.Rows(intRow)("Difference").ToString)
                                Case "OthInadequateConsideration"
                                    txtanyotherpropinadeqcons562x.Text = Val(dtOSImmov.Rows(intRow)("Difference").ToString)
                                ' Any AssetType not named above, blank included, lands in the
                                ' immovable-property-for-inadequate-consideration box.
                                Case Else
                                    txtimmovpropinadeqcons562x.Text = Val(dtOSImmov.Rows(intRow)("Difference").ToString)
                            End Select
                        Next
                    End If
                    dblExpense += Val(dtTable.Rows(i)("OthIncExpenses").ToString)
                ' This total and the carbon-credit and patent totals are written to sprOSSI only
                ' after the loop ends.
                Case "INVESTMENT INCOME U/S 115E(A)"
                    dblOthInc += Val(dtTable.Rows(i)("OthIncome").ToString)
                    dblExpense += Val(dtTable.Rows(i)("OthIncExpenses").ToString)
                ' Savings and post-office interest share one box.
                Case "BANK SAVING A/C INTEREST", "POST OFFICE INTEREST"
                    txtOSbnksaving.Text = Val(txtOSbnksaving.Text) + Val(dtTable.Rows(i)("OthIncome").ToString)
                    dblExpense += Val(dtTable.Rows(i)("OthIncExpenses").ToString)
                Case "INTEREST ON FIXED DEPOSITES", "INTEREST ON FIXED(TERM) DEPOSITES", "BANK FDR INTEREST"
                    txtOSTermDeposit.Text = Val(txtOSTermDeposit.Text) + Val(dtTable.Rows(i)("OthIncome").ToString)
                    dblExpense += Val(dtTable.Rows(i)("OthIncExpenses").ToString)
                Case "INTEREST ON IT REFUND"
                    txtOSTaxRefund.Text = Val(txtOSTaxRefund.Text) + Val(dtTable.Rows(i)("OthIncome").ToString)
                    dblExpense += Val(dtTable.Rows(i)("OthIncExpenses").ToString)
                Case "INCOME FROM TRANSFER OF CARBON CREDITS U/S 115BBG"
                    dblCarbonCreditInc += Val(dtTable.Rows(i)("OthIncome").ToString)
                    dblExpense += Val(dtTable.Rows(i)("OthIncExpenses").ToString)
                Case "DEEMED INCOME U/S 115BBE"
                    ' Exact, case-sensitive match on the head description; a description that
                    ' matches none of these places no amount, but its expense is still added
                    ' below.
                    Select Case strHeadDesc
                        Case "Cash credits u/s 68"
                            txtOS68.Text = Val(dtTable.Rows(i)("OthIncTaxable").ToString)
                        Case "Unexplained investments u/s 69"
                            txtOS69.Text = Val(dtTable.Rows(i)("OthIncTaxable").ToString)
                        Case "Unexplained money etc. u/s 69A"
                            txtOS69A.Text = Val(dtTable.Rows(i)("OthIncTaxable").ToString)
                        Case "Undisclosed investments etc. u/s 69B"
                            txtOS69B.Text = Val(dtTable.Rows(i)("OthIncTaxable").ToString)
                        Case "Unexplained expenditurte etc. u/s 69C"
                            txtOS69C.Text = Val(dtTable.Rows(i)("OthIncTaxable").ToString)
                        Case "Amount borrowed or repaid on hundi u/s 69D"
                            txtOS69D.Text = Val(dtTable.Rows(i)("OthIncTaxable").ToString)
                    End Select
                    dblExpense += Val(dtTable.Rows(i)("OthIncExpenses").ToString)
                ' Pass-through income adds no expense, and rows whose description contains EXEMPT
                ' are skipped.
                Case "PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES"
                    If Not UCase(strHeadDesc).Contains("EXEMPT") Then
                        txtOSPassInc.Text = Val(txtOSPassInc.Text) + Val(dtTable.Rows(i)("OthIncome").ToString)
                    End If
                Case Else
                    ' Order matters: Sukanya, MP allowance and exempt rows are dropped first, then
                    ' substring tests run, so a source containing both INTEREST and RENT counts as
                    ' interest.
                    If strAmountType.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") Then
                    ElseIf strAmountType.Contains("ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT") Then
                    ElseIf UCase(strHeadDesc).Contains("EXEMPT") Then
                    ElseIf strAmountType.Contains("INTEREST") Then
                        txtOSotherinterest.Text = Val(txtOSotherinterest.Text) + Val(dtTable.Rows(i)("OthIncome").ToString)
                        dblExpense += Val(dtTable.Rows(i)("OthIncExpenses").ToString)
                    ElseIf strAmountType.Contains("RENT") Then
                        txtRentalIncome.Text = Val(txtRentalIncome.Text) + dtTable.Rows(i)("OthIncome")
                        dblExpense += dtTable.Rows(i)("OthIncExpenses")
                    ElseIf strAmountType.Contains("WINNINGS") Then
                        txtWinningFromLotteries.Text = Val(txtWinningFromLotteries.Text) + dtTable.Rows(i)("OthIncome")
                        ' Keeps the description of the last winnings row, which later picks the
                        ' lottery's date column; winnings add no expense.
                        strOSRelHead = dtTable.Rows(i)("OthIncOthInfo").ToString
                    Else
                        ' Other sources are listed only when the taxable amount is non-zero.
                        If Val(dtTable.Rows(i)("OthIncTaxable").ToString) <> 0 And Not UCase(strHeadDesc).Contains("EXEMPT") Then
                            sprOSOther_Sheet1.Cells(lngSrNo, 0).Text = strAmountType
                            sprOSOther_Sheet1.Cells(lngSrNo, 1).Value = Val(dtTable.Rows(i)("OthIncome").ToString)
                            lngSrNo += 1
                            dblExpense += Val(dtTable.Rows(i)("OthIncExpenses").ToString)
                        End If
                    End If

            End Select

        Next
        ' Common expenses: Depreciation has its own box, and every other description adds to the
        ' section 57 expense total.
        strsql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" + intAssesseeNo.ToString + "' " _
            & " and AY='" + strAY.ToString + "'"
        dtTable = New DataTable
        dtTable = Connect.GetTable(strsql)
        For i = 0 To dtTable.Rows.Count - 1
            strExpCmnDesc = dtTable.Rows(i)("ExpenseDescription")
            Select Case strExpCmnDesc
                Case "Depreciation"
                    txtDepreciationSec57.Text = Val(txtDepreciationSec57.Text) + Val(dtTable.Rows(i)("Amount").ToString)
                Case Else
                    dblExpense += dtTable.Rows(i)("Amount")
            End Select
        Next
        ' j is the next free row in sprOSSI_Sheet1, reset so rows are packed from 0.
        j = 0
        If dblDivInc > 0 Then
            strsql = "select AnonymousDonation from OthIncOfRelative where AssesseeNo='" + intAssesseeNo.ToString + "' " _
            & " and AY='" + strAY.ToString + "'"
            ' The AnonymousDonation amount from OthIncOfRelative is added to the 115BBDA total
            ' before it is written and before it caps the dividend spread below.
            dblDivInc += Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
            ' Grows when j reaches the last row, so one blank row always follows the written ones:
            ' RowCount 1 and j 0 gives RowCount 2.
            If j >= sprOSSI_Sheet1.RowCount - 1 Then
                sprOSSI_Sheet1.RowCount += 1
            End If
            ' Only positive totals get a row, always in the order 5BBDA, 5Ea, 5BBG, 5BBF.
            sprOSSI_Sheet1.Cells(j, 0).Value = "5BBDA"
            sprOSSI_Sheet1.Cells(j, 1).Value = dblDivInc
            j += 1
        End If
        If dblOthInc > 0 Then
            If j >= sprOSSI_Sheet1.RowCount - 1 Then
                sprOSSI_Sheet1.RowCount += 1
            End If
            sprOSSI_Sheet1.Cells(j, 0).Value = "5Ea"
            sprOSSI_Sheet1.Cells(j, 1).Value = dblOthInc
            j += 1
        End If

        If dblCarbonCreditInc > 0 Then
            If j >= sprOSSI_Sheet1.RowCount - 1 Then
                sprOSSI_Sheet1.RowCount += 1
            End If
            sprOSSI_Sheet1.Cells(j, 0).Value = "5BBG"
            sprOSSI_Sheet1.Cells(j, 1).Value = dblCarbonCreditInc
            j += 1
        End If
        If dblPatentInc > 0 Then
            If j >= sprOSSI_Sheet1.RowCount - 1 Then
                sprOSSI_Sheet1.RowCount += 1
            End If
            sprOSSI_Sheet1.Cells(j, 0).Text = "5BBF"
            sprOSSI_Sheet1.Cells(j, 1).Value = dblPatentInc
            j += 1
        End If
        ' Set only after both loops, so it holds per-row expenses plus the non-depreciation common
        ' expenses.
        txtExpensesSec57.Text = dblExpense
        ' Called directly with Nothing so the sheets recompute after the fill; the handlers must
        ' accept a null sender and args.
        sprOSOther_Change(Nothing, Nothing)
        sprOSSI_Change(Nothing, Nothing)
        ' dblDivInc now includes the anonymous donation and acts as the cap for the quarterly
        ' spread.
        If dblDivInc > 0 Then

            strsql = "select * from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by RowNo"
            dtTable = New DataTable
            dtTable = Connect.GetTable(strsql)
            For i = 0 To dtTable.Rows.Count - 1
                Dim dtDate As Date

                If IsDate(dtTable.Rows(i)("DividentDate").ToString) Then
                    ' The round trip through a dd/MM/yyyy string drops any time part of the stored
                    ' date.
                    dtDate = DateValue(Format(Convert.ToDateTime(dtTable.Rows(i)("DividentDate").ToString), "dd/MM/yyyy"))
                End If

                ' Cases are tested in order, so a date falls into the first slice whose cutoff it
                ' precedes: with strFY "2023-24", 10/08/2023 misses 16/06/2023 but is before
                ' 16/09/2023, so it goes to column 2. Dates on or after 31/03 of the next year
                ' match no case.
                Select Case dtDate
                    Case Is < CDate("16/06/" & Microsoft.VisualBasic.Left(strFY, 4))
                        sprOSAccruDtls_Sheet1.Cells(0, 1).Text = Val(sprOSAccruDtls_Sheet1.Cells(0, 1).Value) + Val(dtTable.Rows(i)("DividentInc").ToString)
                    Case Is < CDate("16/09/" & Microsoft.VisualBasic.Left(strFY, 4))
                        sprOSAccruDtls_Sheet1.Cells(0, 2).Text = Val(sprOSAccruDtls_Sheet1.Cells(0, 2).Value) + Val(dtTable.Rows(i)("DividentInc").ToString)
                    Case Is < CDate("16/12/" & Microsoft.VisualBasic.Left(strFY, 4))
                        sprOSAccruDtls_Sheet1.Cells(0, 3).Text = Val(sprOSAccruDtls_Sheet1.Cells(0, 3).Value) + Val(dtTable.Rows(i)("DividentInc").ToString)
                    ' Left(strFY, 4) + 1 adds numerically, so "2023" becomes 2024 for the March
                    ' cutoffs.
                    Case Is < CDate("16/03/" & Val(Microsoft.VisualBasic.Left(strFY, 4) + 1).ToString)
                        sprOSAccruDtls_Sheet1.Cells(0, 4).Text = Val(sprOSAccruDtls_Sheet1.Cells(0, 4).Value) + Val(dtTable.Rows(i)("DividentInc").ToString)
                    Case Is < CDate("31/03/" & Val(Microsoft.VisualBasic.Left(strFY, 4) + 1).ToString)
                        sprOSAccruDtls_Sheet1.Cells(0, 5).Text = Val(sprOSAccruDtls_Sheet1.Cells(0, 5).Value) + Val(dtTable.Rows(i)("DividentInc").ToString)
                End Select
            Next
            ' Walks from the latest slice back, letting later columns use up the cap. Columns 1..5
            ' of 100, 200, 0, 300, 0 with a cap of 450 become 0, 150, 0, 300, 0. Once the cap
            ' reaches 0, every earlier column is zeroed.
            For i = 5 To 1 Step -1
                If Val(sprOSAccruDtls_Sheet1.Cells(0, i).Value) > 0 And dblDivInc > 0 Then
                    If dblDivInc > Val(sprOSAccruDtls_Sheet1.Cells(0, i).Value) Then
                        dblDivInc = dblDivInc - Val(sprOSAccruDtls_Sheet1.Cells(0, i).Value)
                    Else
                        sprOSAccruDtls_Sheet1.Cells(0, i).Value = dblDivInc
                        dblDivInc = 0
                    End If
                Else
                    sprOSAccruDtls_Sheet1.Cells(0, i).Value = 0
                End If
            Next
        End If
        ' The whole lottery total goes into one row-1 column, chosen by the last winnings row's
        ' description; an unmatched description places nothing.
        If Val(txtWinningFromLotteries.Text) > 0 Then
            Select Case strOSRelHead
                Case "Up to 15/6"
                    sprOSAccruDtls_Sheet1.Cells(1, 1).Text = Val(txtWinningFromLotteries.Text)
                Case "From 16/6 to 15/9"
                    sprOSAccruDtls_Sheet1.Cells(1, 2).Text = Val(txtWinningFromLotteries.Text)
                Case "From 16/9 to 15/12"
                    sprOSAccruDtls_Sheet1.Cells(1, 3).Text = Val(txtWinningFromLotteries.Text)
                Case "From 16/12 to 15/3"
                    sprOSAccruDtls_Sheet1.Cells(1, 4).Text = Val(txtWinningFromLotteries.Text)
                Case "From 16/3 to 31/3"
                    sprOSAccruDtls_Sheet1.Cells(1, 5).Text = Val(txtWinningFromLotteries.Text)
            End Select
        End If
    End Sub

End Class
