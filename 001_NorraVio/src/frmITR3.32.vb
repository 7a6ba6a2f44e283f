' Loads the assessee's income from other sources for the year in strAY and spreads it over the
' form's text boxes and Spread grids. FillScheduleOS runs several GetTable queries built in the
' shared strsql field, each filtered by intAssesseeNo and strAY. The first loop sorts each income
' row by its source name into running totals, grid cells or text boxes. Later passes add common
' expenses, minors' and relatives' income and clubbing income from dtTaxDetails; only then are the
' totals written out and the grids' change handlers called.
#Region "Imports"
Imports System.Data.SqlClient
Imports System.Drawing.Color
Imports System.Math
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Windows.Forms.Control
#End Region
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

#Region "Fill this year details"
#End Region
#Region "Fill Other Sources Income details"
    ''' <summary>
    ''' Reads the OthIncome, OthIncomeCommonExpenses, OthPersonIncome and OthIncOfRelative rows for
    ''' the assessee and fills the other-sources boxes and grids. Totals are built in local
    ''' variables and written once at the end, so the order of the passes decides what each box
    ''' holds.
    ''' </summary>
    Private Sub FillScheduleOS()
        Dim dtTemp As DataTable
        ' Next free row in sprMinorIncome. The minors loop and then the relatives block both write
        ' at this index and move it on.
        Dim intMinor As Int16 = 0

        'To fill the Dividend,Interest,Rent,Winnings,other income and deductions
        strsql = "select OthIncOthInfo,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
        Dim dtSource As DataTable = GetTable(strsql)
        Dim strSourceOfIncome As String
        Dim strDescription As String
        ' Running totals for the classification loop below. Each starts at zero and is written to
        ' its box or grid row after every pass has finished.
        Dim decTotalDividendsIncome As Double = 0
        Dim decTotalPatentIncome As Double = 0
        Dim decTotalTransferCrCr As Double = 0
        Dim decTotalInvestmentIncome As Double = 0
        Dim decTotalDividendsIncomeDS As Double = 0
        Dim decTotalRaceHorseDeduction As Double = 0
        Dim decTotalExpenses As Double = 0
        Dim decTotalDeprec As Double = 0
        Dim decTotalOtherIntrst As Double = 0
        Dim decTotalRaceHorseIncome As Double = 0
        Dim decTotalWinnings As Double = 0
        Dim decTotalRentalIncome As Double = 0
        Dim decTotalOtherInc As Double = 0
        For i As Int16 = 0 To dtSource.Rows.Count - 1
            ' The source name is upper-cased, so the database may store any casing. Description
            ' comparisons below are exact and case-sensitive.
            strSourceOfIncome = UCase(dtSource.Rows(i)("strOthIncomeSource").ToString)

            strDescription = dtSource.Rows(i)("OthIncOthInfo").ToString

            Select Case strSourceOfIncome
                Case "OTHER DIVIDEND"
                    ' Val turns a blank or non-numeric field into 0, so rows with a missing amount
                    ' add nothing.
                    decTotalDividendsIncome = decTotalDividendsIncome + Val(dtSource.Rows(i)("OthIncome").ToString)
                    decTotalExpenses = decTotalExpenses + Val(dtSource.Rows(i)("OthIncExpenses").ToString)
                ' This case has no body, so PPF interest rows add to no total.
                Case "PPF INTEREST"
                Case "INCOME FROM OWNING RACE HORSES"
                    decTotalRaceHorseIncome = decTotalRaceHorseIncome + Val(dtSource.Rows(i)("OthIncome").ToString)
                    decTotalRaceHorseDeduction = decTotalRaceHorseDeduction + Val(dtSource.Rows(i)("OthIncExpenses").ToString)
                Case "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA"
                    ' Sums the taxable column, not OthIncome as most branches do.
                    decTotalDividendsIncomeDS = decTotalDividendsIncomeDS + Val(dtSource.Rows(i)("OthIncTaxable").ToString)
                Case "DEEMED INCOME CHARGEABLE TO TAX U/S 59"

                    ' Both the u/s 59 and u/s 58 cases send the race-horse description to
                    ' txtOSDed58RaceHor. The box is assigned, not added to, so the last matching
                    ' row wins.
                    If strDescription = "From Owning or Maintaining Race Horses" Then
                        txtOSDed58RaceHor.Text = Val(dtSource.Rows(i)("OthIncome").ToString)
                    Else
                        txtOSDed59.Text = Val(dtSource.Rows(i)("OthIncome").ToString)
                    End If
                    decTotalExpenses = decTotalExpenses + Val(dtSource.Rows(i)("OthIncExpenses").ToString)
                Case "DEDUCTION NOT ALLOWABLE U/S 58"
                    If strDescription = "From Owning or Maintaining Race Horses" Then
                        txtOSDed58RaceHor.Text = Val(dtSource.Rows(i)("OthIncome").ToString)
                    Else
                        txtOSDed58.Text = Val(dtSource.Rows(i)("OthIncome").ToString)
                    End If
                    decTotalExpenses = decTotalExpenses + Val(dtSource.Rows(i)("OthIncExpenses").ToString)
                Case "DEEMED INCOME U/S 115BBE"
                    ' Each listed description has its own fixed row in column 1 of sprOtherGross,
                    ' rows 0 to 5. A description that matches none of them writes no cell but
                    ' still adds its expenses.
                    If strDescription = "Cash credits u/s 68" Then
                        sprOtherGross_Sheet1.Cells(0, 1).Text = Val(dtSource.Rows(i)("OthIncTaxable").ToString)
                    ElseIf strDescription = "Unexplained investments u/s 69" Then
                        sprOtherGross_Sheet1.Cells(1, 1).Text = Val(dtSource.Rows(i)("OthIncTaxable").ToString)
                    ElseIf strDescription = "Unexplained money etc. u/s 69A" Then
                        sprOtherGross_Sheet1.Cells(2, 1).Text = Val(dtSource.Rows(i)("OthIncTaxable").ToString)
                    ElseIf strDescription = "Undisclosed investments etc. u/s 69B" Then
                        sprOtherGross_Sheet1.Cells(3, 1).Text = Val(dtSource.Rows(i)("OthIncTaxable").ToString)
                    ElseIf strDescription = "Unexplained expenditurte etc. u/s 69C" Then
                        sprOtherGross_Sheet1.Cells(4, 1).Text = Val(dtSource.Rows(i)("OthIncTaxable").ToString)
                    ElseIf strDescription = "Amount borrowed or repaid on hundi u/s 69D" Then
                        sprOtherGross_Sheet1.Cells(5, 1).Text = Val(dtSource.Rows(i)("OthIncTaxable").ToString)
                    End If
                    decTotalExpenses = decTotalExpenses + Val(dtSource.Rows(i)("OthIncExpenses").ToString)
                    ' Called as a method with Nothing for both arguments right after a cell is
                    ' written, so its handling runs on the value just loaded.
                    sprOtherGross_Change(Nothing, Nothing)
                Case "INCOME FROM PATENT U/S 115BBF"
                    decTotalPatentIncome = decTotalPatentIncome + Val(dtSource.Rows(i)("OthIncome").ToString)
                    decTotalExpenses = decTotalExpenses + Val(dtSource.Rows(i)("OthIncExpenses").ToString)
                Case "INVESTMENT INCOME U/S 115E(A)"
                    decTotalInvestmentIncome = decTotalInvestmentIncome + Val(dtSource.Rows(i)("OthIncome").ToString)
                    decTotalExpenses = decTotalExpenses + Val(dtSource.Rows(i)("OthIncExpenses").ToString)
                Case "INCOME FROM TRANSFER OF CARBON CREDITS U/S 115BBG"
                    decTotalTransferCrCr = decTotalTransferCrCr + Val(dtSource.Rows(i)("OthIncome").ToString)
                    decTotalExpenses = decTotalExpenses + Val(dtSource.Rows(i)("OthIncExpenses").ToString)
                Case "FAMILY PENSION"
                    decTotalOtherInc = decTotalOtherInc + Val(dtSource.Rows(i)("OthIncome").ToString)
                    ' Adds the whole pension to other income and books the untaxed part as an
                    ' expense. Example: OthIncome 100000 and OthIncTaxable 85000 give +100000 to
                    ' other income and +15000 to expenses.
                    decTotalExpenses = decTotalExpenses + Val(dtSource.Rows(i)("OthIncome").ToString) - Val(dtSource.Rows(i)("OthIncTaxable").ToString)
                Case "IMMOVABLE PROPERTY RECEIVED FOR INADEQUATE CONSIDERATION", "MONEY OR PROPERTY RECEIVED FOR INADEQUATE / WITHOUT CONSIDERATION SEC.56(2)(X)"
                    ' The per-asset detail is read only when the summary row has a positive
                    ' amount. Asset types go to fixed rows 8, 9, 11 and 12, and any other type
                    ' goes to row 10.
                    If Val(dtSource.Rows(i)("OthIncome").ToString) > 0 Then
                        ' Groups OthIncomeImmovable by AssetType, so each asset type has one
                        ' summed Difference. The cells are set, not added to, so several matching
                        ' summary rows write the same values again.
                        strsql = "Select AssetType,sum(Difference) as Difference from OthIncomeImmovable where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" + strAY + "'group by AssetType"
                        Dim dtImm As DataTable = GetTable(strsql)
                        For q As Int16 = 0 To dtImm.Rows.Count - 1
                            Select Case dtImm.Rows(q)("AssetType").ToString
                                Case "Money"
                                    sprOtherGross_Sheet1.Cells(8, 1).Text = Val(dtImm.Rows(q)("Difference").ToString)
                                Case "ImmovableWithoutConsideration"
                                    sprOtherGross_Sheet1.Cells(9, 1).Text = Val(dtImm.Rows(q)("Difference").ToString)
                                Case "OthWithoutConsideration"
                                    sprOtherGross_Sheet1.Cells(11, 1).Text = Val(dtImm.Rows(q)("Difference").ToString)
                                Case "OthInadequateConsideration"
                                    sprOtherGross_Sheet1.Cells(12, 1).Text = Val(dtImm.Rows(q)("Difference").ToString)
                                Case Else
                                    sprOtherGross_Sheet1.Cells(10, 1).Text = Val(dtImm.Rows(q)("Difference").ToString)
                            End Select
                        Next
                    End If

                    decTotalExpenses = decTotalExpenses + Val(dtSource.Rows(i)("OthIncExpenses").ToString)
                Case "BANK SAVING A/C INTEREST", "POST OFFICE INTEREST"
                    ' Adds to the box's current text, not to a local total. Whatever the box held
                    ' before this method ran stays in the sum.
                    txtOSbnksaving.Text = Val(txtOSbnksaving.Text) + Val(dtSource.Rows(i)("OthIncome").ToString)
                    decTotalExpenses = decTotalExpenses + Val(dtSource.Rows(i)("OthIncExpenses").ToString)
                Case "INTEREST ON FIXED DEPOSITES", "INTEREST ON FIXED(TERM) DEPOSITES", "BANK FDR INTEREST"
                    txtOSTermDeposit.Text = Val(txtOSTermDeposit.Text) + Val(dtSource.Rows(i)("OthIncome").ToString)
                    decTotalExpenses = decTotalExpenses + Val(dtSource.Rows(i)("OthIncExpenses").ToString)
                Case "INTEREST ON IT REFUND"
                    txtOSTaxRefund.Text = Val(txtOSTaxRefund.Text) + Val(dtSource.Rows(i)("OthIncome").ToString)
                    decTotalExpenses = decTotalExpenses + Val(dtSource.Rows(i)("OthIncExpenses").ToString)
                ' The checks run in order, so earlier ones win. "ACCRUED INTEREST ON SUKANYA
                ' SAMRIDHI ACCOUNT" contains INTEREST, but the first branch catches it and it adds
                ' nothing. An exempt description is also skipped before the keyword tests.
                Case Else
                    If strSourceOfIncome.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") Then

                    ElseIf strSourceOfIncome.Contains("ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT") Then

                    ElseIf UCase(strDescription).Contains("EXEMPT") Then

                    ElseIf strSourceOfIncome.Contains("INTEREST") Then
                        decTotalOtherIntrst = decTotalOtherIntrst + Val(dtSource.Rows(i)("OthIncome").ToString)
                        decTotalExpenses = decTotalExpenses + Val(dtSource.Rows(i)("OthIncExpenses").ToString)
                    ElseIf strSourceOfIncome.Contains("RENT") Then
                        ' Unlike the other branches, these use the raw field values, not Val of
                        ' the text, and add them straight to the totals.
                        decTotalRentalIncome += dtSource.Rows(i)("OthIncome")
                        decTotalExpenses += dtSource.Rows(i)("OthIncExpenses")
                    ElseIf strSourceOfIncome.Contains("WINNINGS") Then
                        ' Winnings add no expenses.
                        decTotalWinnings += dtSource.Rows(i)("OthIncome")
                    Else
                        ' A row that reaches this branch counts only if its taxable amount is
                        ' nonzero. Its full OthIncome, not the taxable figure, goes to other
                        ' income.
                        If Val(dtSource.Rows(i)("OthIncTaxable").ToString) <> 0 And UCase(strDescription).Contains("EXEMPT") = False Then
                            decTotalOtherInc = decTotalOtherInc + Val(dtSource.Rows(i)("OthIncome").ToString)
                            decTotalExpenses = decTotalExpenses + Val(dtSource.Rows(i)("OthIncExpenses").ToString)
                        End If

                    End If

            End Select
        Next


        ' To fill the other income common expenses 
        strsql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dtTemp = New DataTable
        dtTemp = GetTable(strsql)

        If dtTemp.Rows.Count > 0 Then
            For i As Int16 = 0 To dtTemp.Rows.Count - 1
                ' Only the exact text "Depreciation" goes to the depreciation total. Every other
                ' description, including other casings, counts as an expense.
                strSourceOfIncome = dtTemp.Rows(i)("ExpenseDescription")
                If strSourceOfIncome = "Depreciation" Then
                    decTotalDeprec += dtTemp.Rows(i)("Amount")
                Else
                    decTotalExpenses += dtTemp.Rows(i)("Amount")
                End If
            Next
        End If

        'To fetch the Exempt details of OS
        strsql = "Select * From OthPersonIncome Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.ToString & "'"
        Dim dtOSExp As New DataTable 'To fill the exemption details
        dtOSExp = GetTable(strsql)

        Dim intNoEx As Int16
        ' Exemption rows are appended after the ones already in the grid, not written from row 0.
        intNoEx = sprOtherExemptDetails_Sheet1.NonEmptyRowCount
        Dim decBankInt As Double = 0
        For i As Int16 = 0 To dtOSExp.Rows.Count - 1
            ' The exempt grid and the minor grid grow one row at a time, just before a write would
            ' fall past their last row.
            If intNoEx >= sprOtherExemptDetails_Sheet1.RowCount Then
                sprOtherExemptDetails_Sheet1.RowCount += 1
            End If
            If intMinor >= sprMinorIncome_Sheet1.RowCount Then
                sprMinorIncome_Sheet1.RowCount += 1
            End If

            sprMinorIncome_Sheet1.Cells(intMinor, 0).Text = dtOSExp.Rows(i)("MinorName").ToString
            sprMinorIncome_Sheet1.Cells(intMinor, 1).Text = dtOSExp.Rows(i)("MinorPAN").ToString
            sprMinorIncome_Sheet1.Cells(intMinor, 2).Text = dtOSExp.Rows(i)("Relation").ToString
            sprMinorIncome_Sheet1.Cells(intMinor, 3).Text = dtOSExp.Rows(i)("NatureOfIncome").ToString
            sprMinorIncome_Sheet1.Cells(intMinor, 4).Value = Val(dtOSExp.Rows(i)("Income").ToString)
            ' Each minor's income above 1500 stays in the minor grid and 1500 goes to the exempt
            ' grid. Example: income 4000 shows 2500 with an exempt row of 1500, while income 1200
            ' shows 0 with an exempt row of 1200.
            If Val(sprMinorIncome_Sheet1.Cells(intMinor, 4).Value) > 1500 Then
                sprMinorIncome_Sheet1.Cells(intMinor, 4).Value = Val(sprMinorIncome_Sheet1.Cells(intMinor, 4).Value) - 1500
                ' Bank interest is collected only for minors whose income is above 1500. It is
                ' later moved from clubbing income to the bank-saving box.
                decBankInt += Val(dtOSExp.Rows(i)("BankSavingInt80TTA").ToString)
                sprOtherExemptDetails_Sheet1.Cells(intNoEx, 0).Text = "Minor Income Exempt u/s 10(32)"
                sprOtherExemptDetails_Sheet1.Cells(intNoEx, 1).Text = 1500
                intNoEx += 1
            Else
                sprMinorIncome_Sheet1.Cells(intMinor, 4).Value = 0
                sprOtherExemptDetails_Sheet1.Cells(intNoEx, 0).Text = "Minor Income Exempt u/s 10(32)"
                sprOtherExemptDetails_Sheet1.Cells(intNoEx, 1).Text = Val(dtOSExp.Rows(i)("Income").ToString)
                intNoEx += 1
            End If
            ' The minor row advances on every record, so each record in OthPersonIncome takes one
            ' row.
            intMinor += 1
        Next i


        'To fetch the income of spouce income
        strsql = "select * from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dtTemp = New DataTable
        dtTemp = GetTable(strsql)
        ' Only the first OthIncOfRelative row is read. Each nonzero amount goes in column 4 of the
        ' next minor-grid row, leaving the name, PAN and relation columns blank.
        If dtTemp.Rows.Count > 0 Then
            ' The grid gets a spare row before each of the three amounts, even when that amount is
            ' zero and is not written.
            If intMinor >= sprMinorIncome_Sheet1.RowCount Then
                sprMinorIncome_Sheet1.RowCount += 1
            End If
            If Val(dtTemp.Rows(0)("SpouceIncome").ToString) <> 0 Then 'To reflext spouce income
                sprMinorIncome_Sheet1.Cells(intMinor, 4).Value = Val(dtTemp.Rows(0)("SpouceIncome").ToString)
                intMinor = intMinor + 1
            End If
            If intMinor >= sprMinorIncome_Sheet1.RowCount Then
                sprMinorIncome_Sheet1.RowCount += 1
            End If
            If Val(dtTemp.Rows(0)("AssetToSpouce").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(intMinor, 4).Value = Val(dtTemp.Rows(0)("AssetToSpouce").ToString)
                intMinor = intMinor + 1
            End If

            If intMinor >= sprMinorIncome_Sheet1.RowCount Then
                sprMinorIncome_Sheet1.RowCount += 1
            End If
            If Val(dtTemp.Rows(0)("AssetToSunsWife").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(intMinor, 4).Value = Val(dtTemp.Rows(0)("AssetToSunsWife").ToString)
                intMinor = intMinor + 1
            End If
        End If

        ' Dividends, other interest and rent replace the box contents. Bank-saving and
        ' term-deposit interest were added into their boxes during the loop.
        txtDividendsIncome.Text = decTotalDividendsIncome

        txtOSotherinterest.Text = decTotalOtherIntrst
        txtRentalIncome.Text = decTotalRentalIncome

        Dim iOSIndex As Int16 = 0
        ' Runs only when dtTaxDetails has a row. Example: ClubbingIncome 20000 with decBankInt
        ' 3000 adds 3000 to the bank-saving box and 17000 to other income, so the minors' bank
        ' interest is not counted twice.
        If dtTaxDetails.Rows.Count > 0 Then
            txtOSbnksaving.Text = Val(txtOSbnksaving.Text) + decBankInt
            decTotalOtherInc = decTotalOtherInc + Val(dtTaxDetails.Rows(0)("ClubbingIncome").ToString) - decBankInt
        End If

        'Filling the other sources income other than mentioned above
        If decTotalOtherInc <> 0 Then
            sprOSOther_Sheet1.Cells(0, 0).Text = "Others"
            sprOSOther_Sheet1.Cells(0, 2).Text = "Others"
            sprOSOther_Sheet1.Cells(0, 1).Value = decTotalOtherInc
            iOSIndex += 1
        End If

        'Filling the other sources income details
        If decTotalTransferCrCr <> 0 Then
            ' Grows the grid when the write index reaches its last row, so one empty row always
            ' follows the last entry.
            If iOSIndex >= sprOSOther_Sheet1.RowCount - 1 Then
                sprOSOther_Sheet1.RowCount = sprOSOther_Sheet1.RowCount + 1
            End If
            sprOSOther_Sheet1.Cells(iOSIndex, 0).Text = "115BBG -Tax on income from transfer of carbon credits"
            sprOSOther_Sheet1.Cells(iOSIndex, 1).Value = decTotalTransferCrCr
            iOSIndex = iOSIndex + 1
        End If

        ' Investment, 115BBDA dividend and patent income are listed only when positive, while
        ' carbon-credit and winnings totals are listed when nonzero.
        If decTotalInvestmentIncome > 0 Then
            If iOSIndex >= sprOSOther_Sheet1.RowCount - 1 Then
                sprOSOther_Sheet1.RowCount = sprOSOther_Sheet1.RowCount + 1
            End If
            sprOSOther_Sheet1.Cells(iOSIndex, 0).Text = "115E(a) -Investment income"
            sprOSOther_Sheet1.Cells(iOSIndex, 1).Value = decTotalInvestmentIncome
            iOSIndex = iOSIndex + 1
        End If

        If decTotalDividendsIncomeDS > 0 Then
            If iOSIndex >= sprOSOther_Sheet1.RowCount - 1 Then
                sprOSOther_Sheet1.RowCount = sprOSOther_Sheet1.RowCount + 1
            End If
            sprOSOther_Sheet1.Cells(iOSIndex, 0).Text = "115BBDA -Dividend income from domestic company"
            sprOSOther_Sheet1.Cells(iOSIndex, 1).Value = decTotalDividendsIncomeDS
            iOSIndex = iOSIndex + 1
        End If

        If decTotalPatentIncome > 0 Then
            If iOSIndex >= sprOSOther_Sheet1.RowCount - 1 Then
                sprOSOther_Sheet1.RowCount = sprOSOther_Sheet1.RowCount + 1
            End If
            sprOSOther_Sheet1.Cells(iOSIndex, 0).Text = "115BBF -Tax on income from patent"
            sprOSOther_Sheet1.Cells(iOSIndex, 1).Value = decTotalPatentIncome
            iOSIndex = iOSIndex + 1
        End If
        If decTotalWinnings <> 0 Then
            If iOSIndex >= sprOSOther_Sheet1.RowCount - 1 Then
                sprOSOther_Sheet1.RowCount = sprOSOther_Sheet1.RowCount + 1
            End If
            ' Entries follow a fixed order: others, carbon credits, investment, 115BBDA dividends,
            ' patent, winnings. A total that is skipped leaves no gap.
            sprOSOther_Sheet1.Cells(iOSIndex, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)"
            sprOSOther_Sheet1.Cells(iOSIndex, 1).Value = decTotalWinnings
            iOSIndex = iOSIndex + 1
        End If

        ' These boxes are assigned, not added to. Section 57 expenses hold every expense collected
        ' above, apart from depreciation and the race-horse deduction.
        txtExpensesSec57.Text = decTotalExpenses
        txtDepreciationSec57.Text = decTotalDeprec
        txtReceiptRaceHorse.Text = decTotalRaceHorseIncome
        txtDeductionSec57RaceHorse.Text = decTotalRaceHorseDeduction

        ' Both handlers are called after all cells and boxes are filled, so their handling sees
        ' the complete set of loaded values.
        sprOtherGross_Change(Nothing, Nothing)
        sprOSOther_Change(Nothing, Nothing)

    End Sub
#End Region

End Class
