' Fills the other-sources income schedule of the form from two database queries for the current
' assessee and assessment year. Each income row is sorted by its uppercased source description
' into text boxes, into per-section totals written to the sprOSSI sheet, or into rows of the
' sprOSOther sheet. Expense amounts from most branches and from the common-expense table are
' summed into one running total, which is shown once at the end. Both sheets' change handlers are
' called directly after their rows are written.
Imports System.Data.OleDb

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Next free row index in the sprOSSI sheet, kept at form level and reset to zero before the
    ''' special-rate rows are written.
    ''' </summary>
    Dim j As Integer


    ''' <summary>
    ''' Reads other-income rows, then common expenses, and writes the results into text boxes and
    ''' two spread sheets. Text boxes are added onto rather than cleared, so any value they already
    ''' hold is part of the result.
    ''' </summary>
    Private Sub FillScheduleOS()

        Dim dtQIS, dtdeduction As DataTable
        Dim strAssetType As String
        Dim dBankinterest, dHorseinterest, dDividend As Double
        Dim dRoyaltyTechSer, dPatentincome, dCarbonCredits, dDeemedIncome As Double
        ' iDeductionResem is the next free row in sprOSOther and starts at zero. Being Int16, the
        ' row counters stay within 32767.
        Dim iDeductionResem, iAssetRow As Int16
        Dim incIdentifier, incDescription, incExpenses As String

        ' Only rows with MinorNo '0' are read. Assessee number, year and the SQL text come from
        ' form-level members.
        strSQL = "select OthIncOthInfo,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
           " and AY='" & strAY.ToString & "' and MinorNo='0'"


        dtQIS = Connect.GetTable(strSQL)

        For i = 0 To dtQIS.Rows.Count - 1

            ' The description is uppercased so it matches the uppercase Case labels. The
            ' identifier keeps its case, so the comparisons made on it need exact case.
            incDescription = UCase(dtQIS.Rows(i)("strOthIncomeSource").ToString)
            incIdentifier = dtQIS.Rows(i)("OthIncOthInfo").ToString

            ' Grows sprOSOther by one row once the next row index reaches RowCount, so the write
            ' in the Else branch always has a row. For example, with RowCount 3 and
            ' iDeductionResem 3, RowCount becomes 4.
            If iDeductionResem >= sprOSOther_Sheet1.RowCount Then
                sprOSOther_Sheet1.RowCount += 1
            End If

            Select Case incDescription

                Case "INCOME FROM ROYALTY AND TECHNICAL SERVICES [U/S 115A(1)(B)(A)]", "INCOME FROM ROYALTY AND TECHNICAL SERVICES [U/S 115A(1)(B)(B)]"

                    dRoyaltyTechSer = dRoyaltyTechSer + Val(dtQIS.Rows(i)("OthIncome").ToString)

                Case "OTHER DIVIDEND"

                    ' Val turns empty or non-numeric text into 0, so blank fields add nothing.
                    ' Summing onto the box lets several matching rows accumulate.
                    txtDividendsIncome.Text = Val(txtDividendsIncome.Text) + Val(dtQIS.Rows(i)("OthIncome").ToString)
                    dBankinterest = dBankinterest + Val(dtQIS.Rows(i)("OthIncExpenses").ToString)

                ' PPF interest rows are matched here on purpose so they contribute nothing and do
                ' not fall into the substring tests under Case Else.
                Case "PPF INTEREST"

                Case "INCOME FROM OWNING RACE HORSES"
                    txtReceiptRaceHorse.Text = Val(txtReceiptRaceHorse.Text) + Val(dtQIS.Rows(i)("OthIncome").ToString)
                    txtDeductionSec57RaceHorse.Text = Val(txtDeductionSec57RaceHorse.Text) + Val(dtQIS.Rows(i)("OthIncExpenses").ToString)

                Case "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA"
                    dDividend = dDividend + Val(dtQIS.Rows(i)("OthIncTaxable").ToString)

                Case "TAX ON DIVIDEND OF AN INDIAN COMPANY FROM SPECIFIED FOREIGN COMPANY-115BBD"
                    dDeemedIncome = dDeemedIncome + Val(dtQIS.Rows(i)("OthIncTaxable").ToString)

                Case "DEEMED INCOME CHARGEABLE TO TAX U/S 59"

                    ' These boxes are assigned, not summed, so if several rows match, the last one
                    ' wins.
                    If incIdentifier = "From Owning or Maintaining Race Horses" Then
                        txtOSDed58RaceHor.Text = Val(dtQIS.Rows(i)("OthIncome").ToString)
                    Else
                        txtOSDed59.Text = Val(dtQIS.Rows(i)("OthIncome").ToString)
                    End If

                Case "DEDUCTION NOT ALLOWABLE U/S 58"
                    If incIdentifier = "From Owning or Maintaining Race Horses" Then
                        txtOSDed58RaceHor.Text = Val(dtQIS.Rows(i)("OthIncome").ToString)
                    Else
                        txtOSDed58.Text = Val(dtQIS.Rows(i)("OthIncome").ToString)
                    End If
                    ' Most branches add the row's expenses to dBankinterest, which becomes the
                    ' total shown in txtExpensesSec57.
                    dBankinterest = dBankinterest + Val(dtQIS.Rows(i)("OthIncExpenses").ToString)

                Case "INCOME FROM PATENT U/S 115BBF"

                    dPatentincome = dPatentincome + Val(dtQIS.Rows(i)("OthIncome").ToString)
                    dBankinterest = dBankinterest + Val(dtQIS.Rows(i)("OthIncExpenses").ToString)

                Case "IMMOVABLE PROPERTY RECEIVED FOR INADEQUATE CONSIDERATION", "MONEY OR PROPERTY RECEIVED FOR INADEQUATE / WITHOUT CONSIDERATION SEC.56(2)(X)"

                    ' The asset breakdown is fetched only when this row's income is positive. It
                    ' is not filtered by MinorNo and is grouped by AssetType. If both descriptions
                    ' appear, the boxes are simply assigned the same sums again.
                    If Val(dtQIS.Rows(i)("OthIncome").ToString) > 0 Then

                        strSQL = "Select AssetType,sum(Difference) as Difference from OthIncomeImmovable where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'group by AssetType"

                        dtdeduction = Connect.GetTable(strSQL)

                        For iAssetRow = 0 To dtdeduction.Rows.Count - 1

                            strAssetType = dtdeduction.Rows(iAssetRow)("AssetType").ToString

                            Select Case strAssetType

                                Case "Money"
                                    txtOSaggrtvaluewithoutcons562x.Text = Val(dtdeduction.Rows(iAssetRow)("Difference").ToString)

                                Case "ImmovableWithoutConsideration"
                                    txtimmovpropwithoutcons562x.Text = Val(dtdeduction.Rows(iAssetRow)("Difference").ToString)

                                Case "OthWithoutConsideration"
                                    txtanyotherpropwithoutcons562x.Text = Val(dtdeduction.Rows(iAssetRow)("Difference").ToString)

                                Case "OthInadequateConsideration"
                                    txtanyotherpropinadeqcons562x.Text = Val(dtdeduction.Rows(iAssetRow)("Difference").ToString)

                                ' Any AssetType not named above, including an empty one, goes to
                                ' the immovable-property inadequate-consideration box.
                                Case Else
                                    txtimmovpropinadeqcons562x.Text = Val(dtdeduction.Rows(iAssetRow)("Difference").ToString)
                            End Select
                        Next
                    End If
                    dBankinterest = dBankinterest + Val(dtQIS.Rows(i)("OthIncExpenses").ToString)

                Case "INVESTMENT INCOME U/S 115E(A)"

                    dHorseinterest = dHorseinterest + Val(dtQIS.Rows(i)("OthIncome").ToString)
                    dBankinterest = dBankinterest + Val(dtQIS.Rows(i)("OthIncExpenses").ToString)

                Case "BANK SAVING A/C INTEREST"
                    txtOSbnksaving.Text = Val(txtOSbnksaving.Text) + Val(dtQIS.Rows(i)("OthIncome").ToString)
                    dBankinterest = dBankinterest + Val(dtQIS.Rows(i)("OthIncExpenses").ToString)

                Case "POST OFFICE INTEREST"
                    ' OthIncOthInfo holding the text "True" sends post office interest to term
                    ' deposits; any other value sends it to savings.
                    If dtQIS.Rows(i)("OthIncOthInfo").ToString = "True" Then
                        txtOSTermDeposit.Text = Val(txtOSTermDeposit.Text) + Val(dtQIS.Rows(i)("OthIncome").ToString)
                        dBankinterest = dBankinterest + Val(dtQIS.Rows(i)("OthIncExpenses").ToString)
                    Else
                        txtOSbnksaving.Text = Val(txtOSbnksaving.Text) + Val(dtQIS.Rows(i)("OthIncome").ToString)
                        dBankinterest = dBankinterest + Val(dtQIS.Rows(i)("OthIncExpenses").ToString)
                    End If

                Case "INTEREST ON FIXED DEPOSITES", "INTEREST ON FIXED(TERM) DEPOSITES", "BANK FDR INTEREST", "INTEREST FROM COOPERATIVE SOCIETY"
                    txtOSTermDeposit.Text = Val(txtOSTermDeposit.Text) + Val(dtQIS.Rows(i)("OthIncome").ToString)
                    dBankinterest = dBankinterest + Val(dtQIS.Rows(i)("OthIncExpenses").ToString)
                Case "INTEREST ON IT REFUND"
                    txtOSTaxRefund.Text = Val(txtOSTaxRefund.Text) + Val(dtQIS.Rows(i)("OthIncome").ToString)
                    dBankinterest = dBankinterest + Val(dtQIS.Rows(i)("OthIncExpenses").ToString)

                Case "INCOME FROM TRANSFER OF CARBON CREDITS U/S 115BBG"

                    dCarbonCredits = dCarbonCredits + Val(dtQIS.Rows(i)("OthIncome").ToString)
                    dBankinterest = dBankinterest + Val(dtQIS.Rows(i)("OthIncExpenses").ToString)

                Case "DEEMED INCOME U/S 115BBE"

                    ' Only the six identifiers listed fill a box, and their text must match
                    ' exactly. Other identifiers still add their expenses below.
                    Select Case incIdentifier
                        Case "Cash credits u/s 68"
                            txtOS68.Text = Val(dtQIS.Rows(i)("OthIncTaxable").ToString)
                        Case "Unexplained investments u/s 69"
                            txtOS69.Text = Val(dtQIS.Rows(i)("OthIncTaxable").ToString)
                        Case "Unexplained money etc. u/s 69A"
                            txtOS69A.Text = Val(dtQIS.Rows(i)("OthIncTaxable").ToString)
                        Case "Undisclosed investments etc. u/s 69B"
                            txtOS69B.Text = Val(dtQIS.Rows(i)("OthIncTaxable").ToString)
                        Case "Unexplained expenditurte etc. u/s 69C"
                            txtOS69C.Text = Val(dtQIS.Rows(i)("OthIncTaxable").ToString)
                        Case "Amount borrowed or repaid on hundi u/s 69D"
                            txtOS69D.Text = Val(dtQIS.Rows(i)("OthIncTaxable").ToString)
                    End Select
                    dBankinterest = dBankinterest + Val(dtQIS.Rows(i)("OthIncExpenses").ToString)

                Case Else

                    ' The order of these tests decides the bucket. Exempt-type rows are skipped
                    ' first. After that, a description containing both INTEREST and RENT counts as
                    ' interest, because INTEREST is tested before RENT.
                    If incDescription.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") Then
                        Continue For

                    ElseIf incDescription.Contains("ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT") Then
                        Continue For

                    ElseIf UCase(incIdentifier).Contains("EXEMPT") Then
                        Continue For

                    ElseIf incDescription.Contains("INTEREST") Then
                        txtOSotherinterest.Text = Val(txtOSotherinterest.Text) + Val(dtQIS.Rows(i)("OthIncome").ToString)
                        dBankinterest = dBankinterest + Val(dtQIS.Rows(i)("OthIncExpenses").ToString)

                    ElseIf incDescription.Contains("RENT") Then
                        txtRentalIncome.Text = Val(txtRentalIncome.Text) + dtQIS.Rows(i)("OthIncome")
                        dBankinterest = dBankinterest + dtQIS.Rows(i)("OthIncExpenses")

                    ElseIf incDescription.Contains("WINNINGS") Then
                        txtWinningFromLotteries.Text = Val(txtWinningFromLotteries.Text) + dtQIS.Rows(i)("OthIncome")
                        incExpenses = dtQIS.Rows(i)("OthIncOthInfo").ToString

                    ElseIf Val(dtQIS.Rows(i)("OthIncTaxable").ToString) <> 0 And Not UCase(incIdentifier).Contains("EXEMPT") Then
                        sprOSOther_Sheet1.Cells(iDeductionResem, 0).Text = incDescription
                        sprOSOther_Sheet1.Cells(iDeductionResem, 1).Value = Val(dtQIS.Rows(i)("OthIncome").ToString)
                        iDeductionResem += 1
                        dBankinterest = dBankinterest + Val(dtQIS.Rows(i)("OthIncExpenses").ToString)

                    End If

            End Select

        Next


        ' The blocks below append one sprOSSI row per nonzero section total, in a fixed order,
        ' each tagged with a literal code in column 0.
        j = 0

        If dDeemedIncome <> 0 Then
            ' Grows the sheet when j reaches the last existing row, so one spare row always stays
            ' below the written rows. For example, with RowCount 2 and j 1, RowCount becomes 3 and
            ' the value is written at row 1.
            If j >= sprOSSI_Sheet1.RowCount - 1 Then
                sprOSSI_Sheet1.RowCount += 1
            End If

            sprOSSI_Sheet1.Cells(j, 0).Value = "5BBD"
            sprOSSI_Sheet1.Cells(j, 1).Value = dDeemedIncome
            j = j + 1
        End If

        If dRoyaltyTechSer <> 0 Then
            If j >= sprOSSI_Sheet1.RowCount - 1 Then
                sprOSSI_Sheet1.RowCount += 1
            End If

            sprOSSI_Sheet1.Cells(j, 0).Value = "5A1bA"
            sprOSSI_Sheet1.Cells(j, 1).Value = dRoyaltyTechSer
            j = j + 1
        End If

        ' This block and the two after it test > 0, so negative totals are left out. The two
        ' blocks above use <> 0 and would write a negative total.
        If dHorseinterest > 0 Then
            If j >= sprOSSI_Sheet1.RowCount - 1 Then
                sprOSSI_Sheet1.RowCount += 1
            End If

            sprOSSI_Sheet1.Cells(j, 0).Value = "5Ea"
            sprOSSI_Sheet1.Cells(j, 1).Value = dHorseinterest
            j = j + 1
        End If

        If dCarbonCredits > 0 Then
            If j >= sprOSSI_Sheet1.RowCount - 1 Then
                sprOSSI_Sheet1.RowCount += 1
            End If

            sprOSSI_Sheet1.Cells(j, 0).Value = "5BBG"
            sprOSSI_Sheet1.Cells(j, 1).Value = dCarbonCredits
            j = j + 1
        End If

        If dPatentincome > 0 Then
            If j >= sprOSSI_Sheet1.RowCount - 1 Then
                sprOSSI_Sheet1.RowCount += 1
            End If

            sprOSSI_Sheet1.Cells(j, 0).Text = "5BBF"
            sprOSSI_Sheet1.Cells(j, 1).Value = dPatentincome
            j = j + 1
        End If

        ' Calls the change handler directly so whatever it derives from the sheet reflects the
        ' rows just written. Because sender and e are Nothing, the handler must not depend on
        ' them.
        sprOSSI_Change(Nothing, Nothing)

        strSQL = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
                   " and AY='" & strAY.ToString & "'"

        dtQIS = New DataTable

        dtQIS = Connect.GetTable(strSQL)

        For i = 0 To dtQIS.Rows.Count - 1

            ' The comparison here is exact-case, unlike the first loop, so only the exact text
            ' "Depreciation" is routed to the depreciation box.
            incDescription = dtQIS.Rows(i)("ExpenseDescription")

            Select Case incDescription

                Case "Depreciation"
                    txtDepreciationSec57.Text = Val(txtDepreciationSec57.Text) + Val(dtQIS.Rows(i)("Amount").ToString)

                Case Else
                    ' Every common expense other than depreciation joins the running total. For
                    ' example, 200 in expenses on a savings-interest row plus a 300 common expense
                    ' gives 500.
                    dBankinterest = dBankinterest + dtQIS.Rows(i)("Amount")

            End Select
        Next

        ' The Double total is written as text. Depreciation is shown separately and is not part of
        ' this figure.
        txtExpensesSec57.Text = dBankinterest

        ' Called last so that handler sees every text box and the sprOSOther rows filled above.
        sprOSOther_Change(Nothing, Nothing)
    End Sub

End Class
