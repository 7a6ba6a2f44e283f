' Fills the Other Sources schedule of the form from stored data for the current assessee and
' assessment year. FillScheduleOS reads the assessee's own other-income rows, sorts each into a
' category by its upper-cased source name, and adds up amounts and expenses. It then reads shared
' expense rows, keeping depreciation apart from other expenses. The totals go into text boxes and
' into two grids, sprOtherGross and sprOSOther, and each grid's change handler is called so
' dependent figures are recomputed. It relies on form-level state: intAssesseeNo, strAY, strsql,
' Connect and dtTaxDetails.
Option Strict Off
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.OfficeChart
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.FileIO
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub FillScheduleOS()
        Dim dblOtherDividend As Double = 0
        Dim dblroyalty As Double = 0
        Dim dblOS115BBDtax As Double = 0
        Dim dblOS115BBGtax As Double = 0
        Dim dbl56 As Double = 0
        Dim dbldepreciation As Double = 0
        Dim dblracehorse57 As Double = 0
        Dim dblExpenseos As Double = 0
        Dim dblInterestOnLoan As Double = 0
        Dim dblOtherIncome As Double = 0
        Dim dblOSRental As Double = 0
        Dim dblOSRaceHorse As Double = 0
        Dim dblWinnings As Double = 0
        Dim strOthIncomeSource As String
        Dim strOthIncOthInfo As String

        ' The query values are joined into the SQL text, and MinorNo 0 limits the rows to the
        ' assessee's own income, leaving out income recorded under a minor.
        strsql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
        Dim dtOthIncome As DataTable = Connect.GetTable(strsql)
        ' Branch order decides the category because the first match wins, so exact names are
        ' checked before the broad Contains tests. PPF interest, Sukanya Samridhi interest and any
        ' row whose other-info mentions EXEMPT fall into empty branches and are dropped. Dividends
        ' are tested before the exempt check, so they are counted even when marked exempt.
        For introw As Int16 = 0 To dtOthIncome.Rows.Count - 1

            strOthIncomeSource = UCase(dtOthIncome.Rows(introw)("strOthIncomeSource").ToString)
            strOthIncOthInfo = dtOthIncome.Rows(introw)("OthIncOthInfo").ToString
            If strOthIncomeSource = "OTHER DIVIDENT" Then
                dblOtherDividend = dblOtherDividend + dtOthIncome.Rows(introw)("OthIncome")
                dblExpenseos = dblExpenseos + Val(dtOthIncome.Rows(introw)("OthIncExpenses").ToString)
            ElseIf strOthIncomeSource = "PPF INTEREST" Then
            ElseIf strOthIncomeSource.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") = True Then
            ElseIf UCase(strOthIncOthInfo).Contains("EXEMPT") Then
            ElseIf strOthIncomeSource = "FAMILY PENSION" Then
                ' Family pension adds the taxable column, not the gross OthIncome, to the Others
                ' total.
                dblOtherIncome = dblOtherIncome + dtOthIncome.Rows(introw)("OthIncTaxable")
                dblExpenseos = dblExpenseos + dtOthIncome.Rows(introw)("OthIncExpenses")
            ElseIf strOthIncomeSource.Contains("RENT") = True Then
                ' Any source containing RENT lands here before the INTEREST test, so a name with
                ' CURRENT in it is counted as rental.
                dblOSRental = dblOSRental + dtOthIncome.Rows(introw)("OthIncome")
                dblExpenseos = dblExpenseos + dtOthIncome.Rows(introw)("OthIncExpenses")
            ElseIf strOthIncomeSource = "INCOME FROM OWNING RACE HORSES" Then
                dblOSRaceHorse = dblOSRaceHorse + dtOthIncome.Rows(introw)("OthIncome")
                ' Race-horse expenses go to their own deduction total instead of the general
                ' expense sum.
                dblracehorse57 = dblracehorse57 + dtOthIncome.Rows(introw)("OthIncExpenses")
            ElseIf strOthIncomeSource = "INCOME FROM TRANSFER OF CARBON CREDITS U/S 115BBG" Then
                dblOS115BBGtax = dblOS115BBGtax + Val(dtOthIncome.Rows(introw)("OthIncome").ToString)
                dblExpenseos = dblExpenseos + Val(dtOthIncome.Rows(introw)("OthIncExpenses").ToString)
            ElseIf strOthIncomeSource.Contains("WINNINGS") = True Then
                dblWinnings = dblWinnings + dtOthIncome.Rows(introw)("OthIncome")
                dblExpenseos = dblExpenseos + Val(dtOthIncome.Rows(introw)("OthIncExpenses").ToString)
            ElseIf strOthIncomeSource.Contains("TAX ON DIVIDEND OF AN INDIAN COMPANY FROM SPECIFIED FOREIGN COMPANY-115BBD") = True Then
                dblOS115BBDtax = dblOS115BBDtax + Val(dtOthIncome.Rows(introw)("OthIncome").ToString)
                dblExpenseos = dblExpenseos + Val(dtOthIncome.Rows(introw)("OthIncExpenses").ToString)
            ElseIf strOthIncomeSource = "Income from Royalty and Technical Services [u/s 115A(1)(b)(A)]" Then
                dblroyalty = dblroyalty + Val(dtOthIncome.Rows(introw)("OthIncome").ToString)
                dblExpenseos = dblExpenseos + Val(dtOthIncome.Rows(introw)("OthIncExpenses").ToString)
            ElseIf strOthIncomeSource = "INCOME FROM ROYALTY AND TECHNICAL SERVICES [U/S 115A(1)(B)(A)]" Then
                ' The upper-case royalty name is added to dbl56, and no expense is added for it.
                dbl56 = dbl56 + Val(dtOthIncome.Rows(introw)("OthIncome").ToString)

            ElseIf strOthIncomeSource = "INTEREST ON FIXED DEPOSITES" Or strOthIncomeSource = "INTEREST ON FIXED(TERM) DEPOSITES" Or strOthIncomeSource = "BANK FDR INTEREST" Then
                ' Term-deposit and refund interest are added to the text already in the box, so
                ' any value present before this call is kept in the sum; Val reads an empty box as
                ' 0.
                txtOSTermDeposit.Text = Val(txtOSTermDeposit.Text) + Val(dtOthIncome.Rows(introw)("OthIncome").ToString)
                dblExpenseos = dblExpenseos + Val(dtOthIncome.Rows(introw)("OthIncExpenses").ToString)
            ElseIf strOthIncomeSource = "INTEREST ON IT REFUND" Then
                txtOSTaxRefund.Text = Val(txtOSTaxRefund.Text) + Val(dtOthIncome.Rows(introw)("OthIncome").ToString)
                dblExpenseos = dblExpenseos + Val(dtOthIncome.Rows(introw)("OthIncExpenses").ToString)
            ElseIf strOthIncomeSource.Contains("INTEREST") = True Then
                ' Any other source containing INTEREST reaches this general bucket only after the
                ' three deposit names and the refund name above have failed to match.
                dblInterestOnLoan = dblInterestOnLoan + Val(dtOthIncome.Rows(introw)("OthIncome").ToString)
                dblExpenseos = dblExpenseos + Val(dtOthIncome.Rows(introw)("OthIncExpenses").ToString)
            ElseIf strOthIncomeSource = "DEEMED INCOME U/S 115BBE" Then
                Select Case strOthIncOthInfo
                    Case "Cash credits u/s 68"
                        ' Each deemed-income clause maps to a fixed row, 1 to 6, of column 1. The
                        ' value is assigned, not added, so a later row with the same clause
                        ' replaces an earlier one. A clause that is not listed sets no cell, but
                        ' its expenses still count.
                        sprOtherGross_Sheet1.Cells(1, 1).Text = Val(dtOthIncome.Rows(introw)("OthIncTaxable").ToString)
                    Case "Unexplained investments u/s 69"
                        sprOtherGross_Sheet1.Cells(2, 1).Text = Val(dtOthIncome.Rows(introw)("OthIncTaxable").ToString)
                    Case "Unexplained money etc. u/s 69A"
                        sprOtherGross_Sheet1.Cells(3, 1).Text = Val(dtOthIncome.Rows(introw)("OthIncTaxable").ToString)
                    Case "Undisclosed investments etc. u/s 69B"
                        sprOtherGross_Sheet1.Cells(4, 1).Text = Val(dtOthIncome.Rows(introw)("OthIncTaxable").ToString)
                    Case "Unexplained expenditurte etc. u/s 69C"
                        sprOtherGross_Sheet1.Cells(5, 1).Text = Val(dtOthIncome.Rows(introw)("OthIncTaxable").ToString)
                    Case "Amount borrowed or repaid on hundi u/s 69D"
                        sprOtherGross_Sheet1.Cells(6, 1).Text = Val(dtOthIncome.Rows(introw)("OthIncTaxable").ToString)
                End Select
                dblExpenseos = dblExpenseos + Val(dtOthIncome.Rows(introw)("OthIncExpenses").ToString)
                ' The gross grid's handler runs after each such row, so its totals reflect the
                ' cell just set.
                sprOtherGross_Change(Nothing, Nothing)

            ElseIf Val(dtOthIncome.Rows(introw)("OthIncTaxable").ToString) <> 0 And UCase(strOthIncOthInfo).Contains("EXEMPT") = False Then
                dblOtherIncome = dblOtherIncome + dtOthIncome.Rows(introw)("OthIncome")
                dblExpenseos = dblExpenseos + dtOthIncome.Rows(introw)("OthIncExpenses")
            End If
        Next

        strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Dim dtOthSch As DataTable = Connect.GetTable(strsql)
        For introw As Int32 = 0 To dtOthSch.Rows.Count - 1
            ' Shared expenses are not filtered by minor number. Only the exact description
            ' Depreciation is kept apart; every other line joins the section 57 expense total.
            strOthIncomeSource = dtOthSch.Rows(introw)("ExpenseDescription")
            If strOthIncomeSource = "Depreciation" Then
                dbldepreciation = dbldepreciation + dtOthSch.Rows(introw)("Amount")
            Else
                dblExpenseos = dblExpenseos + dtOthSch.Rows(introw)("Amount")
            End If
        Next

        txtDividendsIncome.Text = dblOtherDividend
        txtOSotherinterest.Text = dblInterestOnLoan
        txtRentalIncome.Text = dblOSRental

        Dim intOSRow As Int16 = 0
        If dtTaxDetails.Rows.Count > 0 Then
            ' Clubbed income from the first row of the form-level dtTaxDetails table is added to
            ' Others. When the table has no row, nothing is added.
            dblOtherIncome = dblOtherIncome + Val(dtTaxDetails.Rows(0)("ClubbingIncome").ToString)
        End If
        If dblOtherIncome <> 0 Then
            ' The grid grows by one row whenever the target row is its last row or beyond, which
            ' keeps a spare row below. For example, with RowCount 1 and intOSRow 0, RowCount
            ' becomes 2.
            If intOSRow >= sprOSOther_Sheet1.RowCount - 1 Then
                sprOSOther_Sheet1.RowCount = sprOSOther_Sheet1.RowCount + 1
            End If
            sprOSOther_Sheet1.Cells(0, 0).Text = "Others"
            sprOSOther_Sheet1.Cells(0, 1).Value = dblOtherIncome
            intOSRow = intOSRow + 1
        End If
        ' Winnings fill row 0 of the gross grid, above the deemed-income rows, and are written
        ' even when zero.
        sprOtherGross_Sheet1.Cells(0, 1).Text = dblWinnings
        ' The special-rate rows below write at intOSRow, which only the Others block advances.
        If dblOS115BBDtax <> 0 Then
            If intOSRow >= sprOSOther_Sheet1.RowCount - 1 Then
                sprOSOther_Sheet1.RowCount = sprOSOther_Sheet1.RowCount + 1
            End If
            sprOSOther_Sheet1.Cells(intOSRow, 0).Text = "115BBD-Tax on Dividend of an Indian Company from specified foreign Company"
            sprOSOther_Sheet1.Cells(intOSRow, 1).Value = dblOS115BBDtax
        End If
        If dblroyalty <> 0 Then
            If intOSRow >= sprOSOther_Sheet1.RowCount - 1 Then
                sprOSOther_Sheet1.RowCount = sprOSOther_Sheet1.RowCount + 1
            End If
            sprOSOther_Sheet1.Cells(intOSRow, 0).Text = "115A(1)(b)(A)- Income from royalty and technical services"
            sprOSOther_Sheet1.Cells(intOSRow, 1).Value = dblroyalty
        End If
        If dbl56 <> 0 Then
            If intOSRow >= sprOSOther_Sheet1.RowCount - 1 Then
                sprOSOther_Sheet1.RowCount = sprOSOther_Sheet1.RowCount + 1
            End If
            sprOSOther_Sheet1.Cells(intOSRow, 0).Text = "115A(1)(b)(A)- Income from royalty and technical services"
            sprOSOther_Sheet1.Cells(intOSRow, 1).Value = dbl56
        End If

        If dblOS115BBGtax <> 0 Then
            If intOSRow >= sprOSOther_Sheet1.RowCount - 1 Then
                sprOSOther_Sheet1.RowCount = sprOSOther_Sheet1.RowCount + 1
            End If
            sprOSOther_Sheet1.Cells(intOSRow, 0).Text = "115BBG -Tax on income from transfer of carbon credits"
            sprOSOther_Sheet1.Cells(intOSRow, 1).Value = dblOS115BBGtax
        End If
        ' Expense and race-horse totals are written only after every income row and shared expense
        ' has been summed.
        txtExpensesSec57.Text = dblExpenseos
        txtDepreciationSec57.Text = dbldepreciation
        txtReceiptRaceHorse.Text = dblOSRaceHorse
        txtDeductionSec57RaceHorse.Text = dblracehorse57

        ' The other-sources grid's handler runs last, so its totals include every row written
        ' above.
        sprOSOther_Change(Nothing, Nothing)
    End Sub
End Class
