' Saves one assessee's "other sources" income for the current assessment year (strAY) from
' whichever return form ITRName selects into the OthIncome table, and for forms 2, 3, 5, 6 and 7
' the expense and depreciation figures into OthIncomeCommonExpenses. Each branch first deletes the
' assessee's OthIncome rows for MinorNo 0. Only when the form's total box is nonzero does it
' rebuild them: GetTable supplies a table, one DataRow is appended per qualifying box or grid row,
' and UpdateDataSet hands the table back. The shared strsql field carries every statement in turn,
' so it must still hold the select text at the moment UpdateDataSet is called.
Option Explicit On

Imports System.Math
Imports clsCalculation
Imports System.Globalization.CultureInfo
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports Microsoft.Office
Imports Microsoft.Office.Core


Partial Public Class clsSaveData

    ''' <summary>
    ''' Takes the form number as text and the assessee number, and reads every figure straight from
    ''' the form instances (frmITR1_20, frmITR2_20 and so on). What gets saved is therefore whatever
    ''' those instances hold when the call is made. ITRName is matched against the exact strings "1"
    ''' to "7". Any other value, such as "01" or " 2", matches no Case, so nothing is deleted or
    ''' written.
    ''' </summary>
    Private Sub SaveOS2020(ITRName As String, lnAssNoNew As Long)
        ' ####### OS    ######
        Select Case ITRName
            ' Form 1 reads the text box and two grids of frmITR1_20. Its rows carry a short source
            ' code in column 0, free text in column 1 and the amount in column 2.
            Case "1"
                ' The delete is limited to AssesseeNo, AY and MinorNo '0', so rows stored under
                ' any other MinorNo for the same assessee and year are left alone. It runs before
                ' the total check, so a zero total still clears the MinorNo 0 rows and writes none
                ' back.
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)

                ' Everything below is gated on the total box alone. Val reads the leading number
                ' and stops at the first character it cannot use: an empty box gives 0, and
                ' "1,20,000" gives 1. With an empty total nothing is written, even if the grids
                ' below hold rows.
                If Val(frmITR1_20.txtOtherIncome.Text) <> 0 Then
                    ' This select runs right after the matching delete, so it normally returns no
                    ' rows. Its job is to give dtOS the OthIncome columns. The same text stays in
                    ' strsql until UpdateDataSet uses it, so no other statement may be assigned to
                    ' strsql in between.
                    strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                    Dim cmdOS As SqlCommand
                    ' dtOS collects every new row for this save, taxable and exempt alike, so a
                    ' single UpdateDataSet call at the end stores them together.
                    Dim dtOS As DataTable = GetTable(strsql)
                    Dim dr As DataRow
                    Dim dblOSFamPen As Double = 0
                    ' The loop runs over rows 0 to NonEmptyRowCount - 1, so an empty sheet gives 0
                    ' To -1 and no iterations. There is no zero check here: each row in that range
                    ' becomes a database row, even one whose amount is blank or 0.
                    For i As Int16 = 0 To frmITR1_20.sprOS_Sheet1.NonEmptyRowCount - 1
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = (0)
                        ' The deduction is reset for every row, so only a row coded FAP has
                        ' anything taken off its taxable amount. A SAV row after a FAP row is
                        ' stored in full.
                        dblOSFamPen = 0
                        ' The codes are compared against the cell's Value, not its displayed Text.
                        ' The four known codes get fixed source labels, and anything else falls
                        ' through to Case Else.
                        Select Case (frmITR1_20.sprOS_Sheet1.Cells(i, 0).Value)
                            Case "SAV"
                                dr.Item("strOthIncomeSource") = "Bank Saving A/c Interest"
                            Case "IFD"
                                dr.Item("strOthIncomeSource") = "Bank FDR Interest"
                            Case "TAX"
                                dr.Item("strOthIncomeSource") = "Interest on IT Refund"
                            Case "FAP"
                                dr.Item("strOthIncomeSource") = "Family Pension"
                                ' Worked case: a FAP row of 60000 with 15000 in txtDed57iia stores
                                ' OthIncome 60000 and OthIncTaxable 45000. The whole box value is
                                ' taken off each FAP row, so two FAP rows both lose 15000. No
                                ' floor is applied: 10000 less 15000 is stored as -5000.
                                dblOSFamPen = Val(frmITR1_20.txtDed57iia.Text)
                            Case Else
                                ' For an unrecognised code, including an empty one, the label
                                ' comes from the description text in column 1 rather than from the
                                ' code itself.
                                dr.Item("strOthIncomeSource") = frmITR1_20.sprOS_Sheet1.Cells(i, 1).Text
                        End Select
                        ' The amount comes from column 2 through Val, so text such as "5000.50" is
                        ' stored as 5000.5. A negative entry is stored as it is.
                        dr.Item("OthIncome") = Val(frmITR1_20.sprOS_Sheet1.Cells(i, 2).Value)
                        ' Taxable equals the gross amount for every row except FAP, where
                        ' dblOSFamPen is nonzero.
                        dr.Item("OthIncTaxable") = Val(frmITR1_20.sprOS_Sheet1.Cells(i, 2).Value) - dblOSFamPen
                        dtOS.Rows.Add(dr)
                    Next
                    ' The exempt grid uses the same three-column layout. Its rows go into the same
                    ' dtOS, so they are saved in the same UpdateDataSet call as the taxable rows
                    ' above.
                    For i As Int16 = 0 To frmITR1_20.sprExemptIncome_Sheet1.NonEmptyRowCount - 1
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = (0)
                        ' The code is again read from the cell's Value. Only the exact code AGRI
                        ' gets the fixed agricultural label.
                        If frmITR1_20.sprExemptIncome_Sheet1.Cells(i, 0).Value = "AGRI" Then
                            dr.Item("strOthIncomeSource") = "Agricultural Income"
                        Else
                            ' IIf evaluates both of its arguments before choosing. Code OTH takes
                            ' the typed description from column 1, and any other code is stored as
                            ' the column 0 text itself.
                            dr.Item("strOthIncomeSource") = IIf(frmITR1_20.sprExemptIncome_Sheet1.Cells(i, 0).Value = "OTH", frmITR1_20.sprExemptIncome_Sheet1.Cells(i, 1).Text, frmITR1_20.sprExemptIncome_Sheet1.Cells(i, 0).Text)
                        End If
                        ' As in the taxable loop, there is no zero check, so an exempt row with a
                        ' blank amount is still written, with OthIncome 0.
                        dr.Item("OthIncome") = Val(frmITR1_20.sprExemptIncome_Sheet1.Cells(i, 2).Value)
                        ' Exempt rows in forms 1 and 4 are marked with upper-case "EXEMPT", while
                        ' the other forms write "Exempt". OthIncTaxable is not assigned here, so
                        ' it keeps whatever value a new row of this table starts with.
                        dr.Item("OthIncOthInfo") = "EXEMPT"
                        dtOS.Rows.Add(dr)
                    Next
                    ' This is the only write-back of the new rows, and it is handed the select
                    ' text that built dtOS. Forms 1 and 4 write no OthIncomeCommonExpenses rows.
                    UpdateDataSet(strsql, dtOS)
                End If
            ' The form 4 branch also reads frmITR1_20 and repeats the form 1 steps line for line.
            ' A change to either branch has to be copied to the other, or the two form numbers
            ' will save differently.
            Case "4"
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)
                ' Like form 1, the gate is txtOtherIncome on frmITR1_20. An empty total therefore
                ' leaves the MinorNo 0 rows deleted and writes nothing.
                If Val(frmITR1_20.txtOtherIncome.Text) <> 0 Then
                    strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                    Dim cmdOS As SqlCommand
                    Dim dtOS As DataTable = GetTable(strsql)
                    Dim dr As DataRow
                    Dim dblOSFamPen As Double = 0
                    For i As Int16 = 0 To frmITR1_20.sprOS_Sheet1.NonEmptyRowCount - 1
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = (0)
                        dblOSFamPen = 0
                        Select Case (frmITR1_20.sprOS_Sheet1.Cells(i, 0).Value)
                            Case "SAV"
                                dr.Item("strOthIncomeSource") = "Bank Saving A/c Interest"
                            Case "IFD"
                                dr.Item("strOthIncomeSource") = "Bank FDR Interest"
                            Case "TAX"
                                dr.Item("strOthIncomeSource") = "Interest on IT Refund"
                            Case "FAP"
                                dr.Item("strOthIncomeSource") = "Family Pension"
                                ' The same family pension rule applies: each FAP row's taxable
                                ' amount is its grid amount less the whole txtDed57iia value.
                                dblOSFamPen = Val(frmITR1_20.txtDed57iia.Text)
                            Case Else
                                dr.Item("strOthIncomeSource") = frmITR1_20.sprOS_Sheet1.Cells(i, 1).Text
                        End Select
                        dr.Item("OthIncome") = Val(frmITR1_20.sprOS_Sheet1.Cells(i, 2).Value)
                        dr.Item("OthIncTaxable") = Val(frmITR1_20.sprOS_Sheet1.Cells(i, 2).Value) - dblOSFamPen
                        dtOS.Rows.Add(dr)
                    Next
                    For i As Int16 = 0 To frmITR1_20.sprExemptIncome_Sheet1.NonEmptyRowCount - 1
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = (0)
                        If frmITR1_20.sprExemptIncome_Sheet1.Cells(i, 0).Value = "AGRI" Then
                            dr.Item("strOthIncomeSource") = "Agricultural Income"
                        Else
                            ' An OTH code takes its label from column 1, and any other non-AGRI
                            ' code is stored as the column 0 text.
                            dr.Item("strOthIncomeSource") = IIf(frmITR1_20.sprExemptIncome_Sheet1.Cells(i, 0).Value = "OTH", frmITR1_20.sprExemptIncome_Sheet1.Cells(i, 1).Text, frmITR1_20.sprExemptIncome_Sheet1.Cells(i, 0).Text)
                        End If
                        dr.Item("OthIncome") = Val(frmITR1_20.sprExemptIncome_Sheet1.Cells(i, 2).Value)
                        dr.Item("OthIncOthInfo") = "EXEMPT"
                        dtOS.Rows.Add(dr)
                    Next
                    ' This saves the taxable and exempt rows built from frmITR1_20 in one call.
                    ' strsql still holds the select issued just before.
                    UpdateDataSet(strsql, dtOS)
                End If
            ' Form 2 has a different layout from forms 1 and 4. Six fixed boxes each become at
            ' most one row, then come a grid of special-rate incomes, two exempt boxes and an
            ' exempt-details grid. The expense rows in OthIncomeCommonExpenses are rewritten last.
            Case "2"
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)
                ' The gate is txtIncomeFrmOthSrc. Because the OthIncomeCommonExpenses delete and
                ' inserts sit inside this If, a zero total leaves that table's rows for the
                ' assessee and year as they were.
                If Val(frmITR2_20.txtIncomeFrmOthSrc.Text) <> 0 Then
                    strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                    Dim dtOS As DataTable = GetTable(strsql)
                    Dim dr As DataRow
                    Dim dblOSDed57iia As Double = 0
                    ' Each fixed box adds a row only when Val of its text is nonzero, so a
                    ' negative entry such as "-500" is saved too. For these boxes OthIncTaxable is
                    ' always set equal to OthIncome.
                    If Val(frmITR2_20.txtDividendsIncome.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        ' The stored labels are fixed strings, and the same wording is written by
                        ' the form 3, 5, 6 and 7 branches. Renaming one means renaming it in each
                        ' branch.
                        dr.Item("strOthIncomeSource") = "Other Dividend"
                        dr.Item("OthIncome") = Val(frmITR2_20.txtDividendsIncome.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR2_20.txtDividendsIncome.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    ' The savings-interest row uses the same label as the SAV code in forms 1 and
                    ' 4, so those rows share one strOthIncomeSource text whichever form saved
                    ' them.
                    If Val(frmITR2_20.txtOSbnksaving.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Bank Saving A/c Interest"
                        dr.Item("OthIncome") = Val(frmITR2_20.txtOSbnksaving.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR2_20.txtOSbnksaving.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    If Val(frmITR2_20.txtOSTermDeposit.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Bank FDR Interest"
                        dr.Item("OthIncome") = Val(frmITR2_20.txtOSTermDeposit.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR2_20.txtOSTermDeposit.Text)
                        dtOS.Rows.Add(dr)
                    End If

                    If Val(frmITR2_20.txtOSTaxRefund.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Interest on IT Refund"
                        dr.Item("OthIncome") = Val(frmITR2_20.txtOSTaxRefund.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR2_20.txtOSTaxRefund.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    ' This box is stored under the general label "Interest Income", which is kept
                    ' apart from the savings, deposit and refund labels above.
                    If Val(frmITR2_20.txtOSotherinterest.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Interest Income"
                        dr.Item("OthIncome") = Val(frmITR2_20.txtOSotherinterest.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR2_20.txtOSotherinterest.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    ' The rental box becomes a row of its own under a fixed long label, and its
                    ' whole amount counts as taxable.
                    If (Val(frmITR2_20.txtRentalIncome.Text)) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                        dr.Item("OthIncome") = Val(frmITR2_20.txtRentalIncome.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR2_20.txtRentalIncome.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    ' In this grid, column 0 holds the description text and column 1 the amount.
                    ' Rows whose amount reads as 0 are skipped, unlike the exempt-details loop
                    ' further down.
                    For i As Int16 = 0 To frmITR2_20.sprOSOther_Sheet1.NonEmptyRowCount - 1
                        If Val(frmITR2_20.sprOSOther_Sheet1.Cells(i, 1).Value) <> 0 Then
                            dr = dtOS.NewRow
                            dr.Item("AssesseeNo") = lnAssNoNew.ToString
                            dr.Item("AY") = strAY
                            dr.Item("MinorNo") = ("0")
                            ' The match is on the exact displayed text. Two dropdown entries are
                            ' turned into shorter stored labels, and any other text, including a
                            ' slightly reworded entry, is stored exactly as shown.
                            Select Case (frmITR2_20.sprOSOther_Sheet1.Cells(i, 0).Text)
                                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                    dr.Item("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                                Case "115BBDA -Dividend income from domestic company"
                                    dr.Item("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                                Case Else
                                    dr.Item("strOthIncomeSource") = frmITR2_20.sprOSOther_Sheet1.Cells(i, 0).Text
                            End Select
                            ' Both the gross and the taxable column receive the same Val of column
                            ' 1, so these special-rate rows carry no deduction.
                            dr.Item("OthIncome") = Val(frmITR2_20.sprOSOther_Sheet1.Cells(i, 1).Value)
                            dr.Item("OthIncTaxable") = Val(frmITR2_20.sprOSOther_Sheet1.Cells(i, 1).Value)
                            dtOS.Rows.Add(dr)
                        End If
                    Next
                    ' Exempt boxes still produce OthIncome rows. They are set apart by
                    ' OthIncOthInfo "Exempt" and an explicit OthIncTaxable of 0.
                    If Val(frmITR2_20.txtInterestExmptIncome.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Other Interest"
                        dr.Item("OthIncome") = Val(frmITR2_20.txtInterestExmptIncome.Text)
                        dr.Item("OthIncOthInfo") = "Exempt"
                        dr.Item("OthIncTaxable") = 0
                        dtOS.Rows.Add(dr)
                    End If
                    ' The exempt dividend box is stored under the plain label "Dividend", which
                    ' differs from the taxable "Other Dividend" row, so the two can be told apart
                    ' by label as well as by the exempt marker.
                    If Val(frmITR2_20.txtDividendExmptIncome.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Dividend"
                        dr.Item("OthIncome") = Val(frmITR2_20.txtDividendExmptIncome.Text)
                        dr.Item("OthIncOthInfo") = "Exempt"
                        dr.Item("OthIncTaxable") = 0
                        dtOS.Rows.Add(dr)
                    End If
                    ' In form 2 this grid's amount is read from column 0, and every row gets the
                    ' fixed label "Other Income". There is no zero check, so each row up to
                    ' NonEmptyRowCount is written.
                    For i As Int16 = 0 To frmITR2_20.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Other Income"
                        dr.Item("OthIncome") = Val(frmITR2_20.sprOtherExemptDetails_Sheet1.Cells(i, 0).Value)
                        dr.Item("OthIncOthInfo") = "Exempt"
                        dr.Item("OthIncTaxable") = 0
                        dtOS.Rows.Add(dr)
                    Next
                    ' All OthIncome rows for form 2 are saved here, before strsql is reused for
                    ' the expense statements below.
                    UpdateDataSet(strsql, dtOS)
                    ' The expense rows are keyed only by AssesseeNo and AY, with no MinorNo. This
                    ' delete therefore clears every expense row for the assessee and year before
                    ' the two inserts.
                    strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "'"
                    RunSql(strsql)
                    strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "'"
                    If Val(frmITR2_20.txtExpensesSec57.Text) <> 0 Then
                        ' AssesseeNo is inserted unquoted and AY quoted. The amount is Val of the
                        ' box formatted with Double.ToString, which follows the current culture's
                        ' number format. Worked case: "2500" gives ...,'Others',2500). Each insert
                        ' runs only when its box is nonzero.
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Others'," & Val(frmITR2_20.txtExpensesSec57.Text).ToString & ")"
                        RunSql(strsql)
                    End If
                    If Val(frmITR2_20.txtDepreciationSec57.Text) <> 0 Then
                        ' Depreciation is stored as a second row with the description
                        ' 'Depreciation', so at most two expense rows exist per assessee and year.
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Depreciation'," & Val(frmITR2_20.txtDepreciationSec57.Text).ToString & ")"
                        RunSql(strsql)
                    End If
                End If

            ' Form 3 follows the form 2 steps against frmITR3_20, except that its exempt-details
            ' grid supplies its own description.
            Case "3"
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)
                ' The total box gates both the OthIncome rebuild and the expense rewrite. When it
                ' is zero, only the OthIncome delete above has run.
                If Val(frmITR3_20.txtIncomeFrmOthSrc.Text) <> 0 Then
                    strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                    ' dtOS is filled from the select that strsql holds right after the delete, and
                    ' UpdateDataSet is later handed that same text.
                    Dim dtOS As DataTable = GetTable(strsql)
                    Dim dr As DataRow
                    Dim dblOSDed57iia As Double = 0
                    If Val(frmITR3_20.txtDividendsIncome.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Other Dividend"
                        dr.Item("OthIncome") = Val(frmITR3_20.txtDividendsIncome.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR3_20.txtDividendsIncome.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    If Val(frmITR3_20.txtOSbnksaving.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Bank Saving A/c Interest"
                        dr.Item("OthIncome") = Val(frmITR3_20.txtOSbnksaving.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR3_20.txtOSbnksaving.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    If Val(frmITR3_20.txtOSTermDeposit.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Bank FDR Interest"
                        dr.Item("OthIncome") = Val(frmITR3_20.txtOSTermDeposit.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR3_20.txtOSTermDeposit.Text)
                        dtOS.Rows.Add(dr)
                    End If

                    If Val(frmITR3_20.txtOSTaxRefund.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Interest on IT Refund"
                        dr.Item("OthIncome") = Val(frmITR3_20.txtOSTaxRefund.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR3_20.txtOSTaxRefund.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    If Val(frmITR3_20.txtOSotherinterest.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Interest Income"
                        dr.Item("OthIncome") = Val(frmITR3_20.txtOSotherinterest.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR3_20.txtOSotherinterest.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    If (Val(frmITR3_20.txtRentalIncome.Text)) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                        dr.Item("OthIncome") = Val(frmITR3_20.txtRentalIncome.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR3_20.txtRentalIncome.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    ' Rows with a zero amount in column 1 are skipped, and the two dropdown texts
                    ' are relabelled exactly as in form 2.
                    For i As Int16 = 0 To frmITR3_20.sprOSOther_Sheet1.NonEmptyRowCount - 1
                        If Val(frmITR3_20.sprOSOther_Sheet1.Cells(i, 1).Value) <> 0 Then
                            dr = dtOS.NewRow
                            dr.Item("AssesseeNo") = lnAssNoNew.ToString
                            dr.Item("AY") = strAY
                            dr.Item("MinorNo") = ("0")
                            Select Case (frmITR3_20.sprOSOther_Sheet1.Cells(i, 0).Text)
                                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                    dr.Item("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                                Case "115BBDA -Dividend income from domestic company"
                                    dr.Item("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                                Case Else
                                    dr.Item("strOthIncomeSource") = frmITR3_20.sprOSOther_Sheet1.Cells(i, 0).Text
                            End Select
                            dr.Item("OthIncome") = Val(frmITR3_20.sprOSOther_Sheet1.Cells(i, 1).Value)
                            dr.Item("OthIncTaxable") = Val(frmITR3_20.sprOSOther_Sheet1.Cells(i, 1).Value)
                            dtOS.Rows.Add(dr)
                        End If
                    Next
                    ' The exempt interest and dividend boxes behave as in form 2: a row only when
                    ' nonzero, taxable 0, and the "Exempt" marker.
                    If Val(frmITR3_20.txtInterestExmptIncome.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Other Interest"
                        dr.Item("OthIncome") = Val(frmITR3_20.txtInterestExmptIncome.Text)
                        dr.Item("OthIncOthInfo") = "Exempt"
                        dr.Item("OthIncTaxable") = 0
                        dtOS.Rows.Add(dr)
                    End If
                    If Val(frmITR3_20.txtDividendExmptIncome.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Dividend"
                        dr.Item("OthIncome") = Val(frmITR3_20.txtDividendExmptIncome.Text)
                        dr.Item("OthIncOthInfo") = "Exempt"
                        dr.Item("OthIncTaxable") = 0
                        dtOS.Rows.Add(dr)
                    End If
                    ' For form 3 the description is read from column 2 and the amount from column
                    ' 1, so this grid's layout differs from the form 2 one.
                    For i As Int16 = 0 To frmITR3_20.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        ' The description text is stored as typed. An empty cell gives an empty
                        ' source label, because no fallback label is applied here.
                        dr.Item("strOthIncomeSource") = (frmITR3_20.sprOtherExemptDetails_Sheet1.Cells(i, 2).Text)
                        dr.Item("OthIncome") = Val(frmITR3_20.sprOtherExemptDetails_Sheet1.Cells(i, 1).Value)
                        dr.Item("OthIncOthInfo") = "Exempt"
                        dr.Item("OthIncTaxable") = 0
                        dtOS.Rows.Add(dr)
                    Next
                    ' The taxable and exempt rows for form 3 are saved together here, before
                    ' strsql is reassigned.
                    UpdateDataSet(strsql, dtOS)
                    ' This delete runs only inside the total gate. It removes every expense row
                    ' for the assessee and year, whatever the description.
                    strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "'"
                    RunSql(strsql)
                    If Val(frmITR3_20.txtExpensesSec57.Text) <> 0 Then
                        ' The 'Others' row is written only when the expense box is nonzero. Its
                        ' amount is formatted by Double.ToString just as in the form 2 branch.
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Others'," & Val(frmITR3_20.txtExpensesSec57.Text).ToString & ")"
                        RunSql(strsql)
                    End If
                    If Val(frmITR3_20.txtDepreciationSec57.Text) <> 0 Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Depreciation'," & Val(frmITR3_20.txtDepreciationSec57.Text).ToString & ")"
                        RunSql(strsql)
                    End If
                End If
            ' Form 6 mirrors form 2 against frmITR6_20, except that its exempt-details grid takes
            ' the amount from column 1.
            Case "6"
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)
                ' With a zero total nothing after the OthIncome delete runs, so the
                ' OthIncomeCommonExpenses rows are kept from the previous save.
                If Val(frmITR6_20.txtIncomeFrmOthSrc.Text) <> 0 Then
                    strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                    Dim dtOS As DataTable = GetTable(strsql)
                    Dim dr As DataRow
                    Dim dblOSDed57iia As Double = 0
                    If Val(frmITR6_20.txtDividendsIncome.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Other Dividend"
                        dr.Item("OthIncome") = Val(frmITR6_20.txtDividendsIncome.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR6_20.txtDividendsIncome.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    If Val(frmITR6_20.txtOSbnksaving.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Bank Saving A/c Interest"
                        dr.Item("OthIncome") = Val(frmITR6_20.txtOSbnksaving.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR6_20.txtOSbnksaving.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    If Val(frmITR6_20.txtOSTermDeposit.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Bank FDR Interest"
                        dr.Item("OthIncome") = Val(frmITR6_20.txtOSTermDeposit.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR6_20.txtOSTermDeposit.Text)
                        dtOS.Rows.Add(dr)
                    End If

                    If Val(frmITR6_20.txtOSTaxRefund.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Interest on IT Refund"
                        dr.Item("OthIncome") = Val(frmITR6_20.txtOSTaxRefund.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR6_20.txtOSTaxRefund.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    If Val(frmITR6_20.txtOSotherinterest.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Interest Income"
                        dr.Item("OthIncome") = Val(frmITR6_20.txtOSotherinterest.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR6_20.txtOSotherinterest.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    If (Val(frmITR6_20.txtRentalIncome.Text)) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                        dr.Item("OthIncome") = Val(frmITR6_20.txtRentalIncome.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR6_20.txtRentalIncome.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    ' Special-rate rows come from column 0 text and column 1 amount. Zero amounts
                    ' are dropped, and the two known texts are relabelled.
                    For i As Int16 = 0 To frmITR6_20.sprOSOther_Sheet1.NonEmptyRowCount - 1
                        If Val(frmITR6_20.sprOSOther_Sheet1.Cells(i, 1).Value) <> 0 Then
                            dr = dtOS.NewRow
                            dr.Item("AssesseeNo") = lnAssNoNew.ToString
                            dr.Item("AY") = strAY
                            dr.Item("MinorNo") = ("0")
                            Select Case (frmITR6_20.sprOSOther_Sheet1.Cells(i, 0).Text)
                                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                    dr.Item("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                                Case "115BBDA -Dividend income from domestic company"
                                    dr.Item("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                                Case Else
                                    dr.Item("strOthIncomeSource") = frmITR6_20.sprOSOther_Sheet1.Cells(i, 0).Text
                            End Select
                            dr.Item("OthIncome") = Val(frmITR6_20.sprOSOther_Sheet1.Cells(i, 1).Value)
                            dr.Item("OthIncTaxable") = Val(frmITR6_20.sprOSOther_Sheet1.Cells(i, 1).Value)
                            dtOS.Rows.Add(dr)
                        End If
                    Next
                    ' The exempt interest box adds a row only when nonzero, with OthIncTaxable
                    ' forced to 0.
                    If Val(frmITR6_20.txtInterestExmptIncome.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Other Interest"
                        dr.Item("OthIncome") = Val(frmITR6_20.txtInterestExmptIncome.Text)
                        dr.Item("OthIncOthInfo") = "Exempt"
                        dr.Item("OthIncTaxable") = 0
                        dtOS.Rows.Add(dr)
                    End If
                    If Val(frmITR6_20.txtDividendExmptIncome.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Dividend"
                        dr.Item("OthIncome") = Val(frmITR6_20.txtDividendExmptIncome.Text)
                        dr.Item("OthIncOthInfo") = "Exempt"
                        dr.Item("OthIncTaxable") = 0
                        dtOS.Rows.Add(dr)
                    End If
                    ' Every row up to NonEmptyRowCount is saved under "Other Income" with its
                    ' column 1 amount, including rows whose amount is 0.
                    For i As Int16 = 0 To frmITR6_20.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Other Income"
                        dr.Item("OthIncome") = Val(frmITR6_20.sprOtherExemptDetails_Sheet1.Cells(i, 1).Value)
                        dr.Item("OthIncOthInfo") = "Exempt"
                        dr.Item("OthIncTaxable") = 0
                        dtOS.Rows.Add(dr)
                    Next
                    ' This saves form 6's OthIncome rows using the select still held in strsql.
                    UpdateDataSet(strsql, dtOS)
                    ' The expense delete and inserts below repeat the form 2 pattern for
                    ' frmITR6_20.
                    strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "'"
                    RunSql(strsql)
                    If Val(frmITR6_20.txtExpensesSec57.Text) <> 0 Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Others'," & Val(frmITR6_20.txtExpensesSec57.Text).ToString & ")"
                        RunSql(strsql)
                    End If
                    If Val(frmITR6_20.txtDepreciationSec57.Text) <> 0 Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Depreciation'," & Val(frmITR6_20.txtDepreciationSec57.Text).ToString & ")"
                        RunSql(strsql)
                    End If
                End If

            ' Form 5 is line for line the form 6 logic, reading frmITR5_20. The exempt-details
            ' grid takes its amount from column 1 and uses the fixed "Other Income" label.
            Case "5"
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)
                ' The total box on frmITR5_20 gates everything after the OthIncome delete,
                ' including the expense rewrite.
                If Val(frmITR5_20.txtIncomeFrmOthSrc.Text) <> 0 Then
                    strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                    Dim dtOS As DataTable = GetTable(strsql)
                    Dim dr As DataRow
                    Dim dblOSDed57iia As Double = 0
                    If Val(frmITR5_20.txtDividendsIncome.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Other Dividend"
                        dr.Item("OthIncome") = Val(frmITR5_20.txtDividendsIncome.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR5_20.txtDividendsIncome.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    If Val(frmITR5_20.txtOSbnksaving.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Bank Saving A/c Interest"
                        dr.Item("OthIncome") = Val(frmITR5_20.txtOSbnksaving.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR5_20.txtOSbnksaving.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    If Val(frmITR5_20.txtOSTermDeposit.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Bank FDR Interest"
                        dr.Item("OthIncome") = Val(frmITR5_20.txtOSTermDeposit.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR5_20.txtOSTermDeposit.Text)
                        dtOS.Rows.Add(dr)
                    End If

                    If Val(frmITR5_20.txtOSTaxRefund.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Interest on IT Refund"
                        dr.Item("OthIncome") = Val(frmITR5_20.txtOSTaxRefund.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR5_20.txtOSTaxRefund.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    If Val(frmITR5_20.txtOSotherinterest.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Interest Income"
                        dr.Item("OthIncome") = Val(frmITR5_20.txtOSotherinterest.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR5_20.txtOSotherinterest.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    If (Val(frmITR5_20.txtRentalIncome.Text)) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                        dr.Item("OthIncome") = Val(frmITR5_20.txtRentalIncome.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR5_20.txtRentalIncome.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    ' Grid rows with a zero amount are skipped. The two recognised dropdown texts
                    ' are relabelled, and any other text is stored unchanged.
                    For i As Int16 = 0 To frmITR5_20.sprOSOther_Sheet1.NonEmptyRowCount - 1
                        If Val(frmITR5_20.sprOSOther_Sheet1.Cells(i, 1).Value) <> 0 Then
                            dr = dtOS.NewRow
                            dr.Item("AssesseeNo") = lnAssNoNew.ToString
                            dr.Item("AY") = strAY
                            dr.Item("MinorNo") = ("0")
                            Select Case (frmITR5_20.sprOSOther_Sheet1.Cells(i, 0).Text)
                                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                    dr.Item("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                                Case "115BBDA -Dividend income from domestic company"
                                    dr.Item("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                                Case Else
                                    dr.Item("strOthIncomeSource") = frmITR5_20.sprOSOther_Sheet1.Cells(i, 0).Text
                            End Select
                            dr.Item("OthIncome") = Val(frmITR5_20.sprOSOther_Sheet1.Cells(i, 1).Value)
                            dr.Item("OthIncTaxable") = Val(frmITR5_20.sprOSOther_Sheet1.Cells(i, 1).Value)
                            dtOS.Rows.Add(dr)
                        End If
                    Next
                    If Val(frmITR5_20.txtInterestExmptIncome.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Other Interest"
                        dr.Item("OthIncome") = Val(frmITR5_20.txtInterestExmptIncome.Text)
                        dr.Item("OthIncOthInfo") = "Exempt"
                        dr.Item("OthIncTaxable") = 0
                        dtOS.Rows.Add(dr)
                    End If
                    If Val(frmITR5_20.txtDividendExmptIncome.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Dividend"
                        dr.Item("OthIncome") = Val(frmITR5_20.txtDividendExmptIncome.Text)
                        dr.Item("OthIncOthInfo") = "Exempt"
                        dr.Item("OthIncTaxable") = 0
                        dtOS.Rows.Add(dr)
                    End If
                    ' There is no zero check in this loop, so each listed row is written with
                    ' taxable 0 and the "Exempt" marker.
                    For i As Int16 = 0 To frmITR5_20.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Other Income"
                        dr.Item("OthIncome") = Val(frmITR5_20.sprOtherExemptDetails_Sheet1.Cells(i, 1).Value)
                        dr.Item("OthIncOthInfo") = "Exempt"
                        dr.Item("OthIncTaxable") = 0
                        dtOS.Rows.Add(dr)
                    Next
                    ' Form 5's rows are written back here with the same select text that built
                    ' dtOS.
                    UpdateDataSet(strsql, dtOS)
                    ' The expense table is cleared for the assessee and year, then refilled with
                    ' at most the 'Others' and 'Depreciation' rows.
                    strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "'"
                    RunSql(strsql)
                    If Val(frmITR5_20.txtExpensesSec57.Text) <> 0 Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Others'," & Val(frmITR5_20.txtExpensesSec57.Text).ToString & ")"
                        RunSql(strsql)
                    End If
                    If Val(frmITR5_20.txtDepreciationSec57.Text) <> 0 Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Depreciation'," & Val(frmITR5_20.txtDepreciationSec57.Text).ToString & ")"
                        RunSql(strsql)
                    End If
                End If
            ' Form 7 writes only the six fixed boxes and the special-rate grid. It has no exempt
            ' boxes or exempt grid, so it stores no rows marked "Exempt".
            Case "7"
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)
                ' As in the other branches, a zero total on frmITR7_20 leaves OthIncome cleared
                ' for MinorNo 0 and leaves the expense rows untouched.
                If Val(frmITR7_20.txtIncomeFrmOthSrc.Text) <> 0 Then
                    strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                    Dim dtOS As DataTable = GetTable(strsql)
                    Dim dr As DataRow
                    Dim dblOSDed57iia As Double = 0
                    If Val(frmITR7_20.txtDividendsIncome.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Other Dividend"
                        dr.Item("OthIncome") = Val(frmITR7_20.txtDividendsIncome.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR7_20.txtDividendsIncome.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    If Val(frmITR7_20.txtOSbnksaving.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Bank Saving A/c Interest"
                        dr.Item("OthIncome") = Val(frmITR7_20.txtOSbnksaving.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR7_20.txtOSbnksaving.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    If Val(frmITR7_20.txtOSTermDeposit.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Bank FDR Interest"
                        dr.Item("OthIncome") = Val(frmITR7_20.txtOSTermDeposit.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR7_20.txtOSTermDeposit.Text)
                        dtOS.Rows.Add(dr)
                    End If

                    If Val(frmITR7_20.txtOSTaxRefund.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Interest on IT Refund"
                        dr.Item("OthIncome") = Val(frmITR7_20.txtOSTaxRefund.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR7_20.txtOSTaxRefund.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    If Val(frmITR7_20.txtOSotherinterest.Text) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Interest Income"
                        dr.Item("OthIncome") = Val(frmITR7_20.txtOSotherinterest.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR7_20.txtOSotherinterest.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    If (Val(frmITR7_20.txtRentalIncome.Text)) <> 0 Then
                        dr = dtOS.NewRow
                        dr.Item("AssesseeNo") = lnAssNoNew.ToString
                        dr.Item("AY") = strAY
                        dr.Item("MinorNo") = ("0")
                        dr.Item("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                        dr.Item("OthIncome") = Val(frmITR7_20.txtRentalIncome.Text)
                        dr.Item("OthIncTaxable") = Val(frmITR7_20.txtRentalIncome.Text)
                        dtOS.Rows.Add(dr)
                    End If
                    ' The grid uses column 0 for the description and column 1 for the amount. Zero
                    ' amounts are skipped, and each kept row is fully taxable.
                    For i As Int16 = 0 To frmITR7_20.sprOSOther_Sheet1.NonEmptyRowCount - 1
                        If Val(frmITR7_20.sprOSOther_Sheet1.Cells(i, 1).Value) <> 0 Then
                            dr = dtOS.NewRow
                            dr.Item("AssesseeNo") = lnAssNoNew.ToString
                            dr.Item("AY") = strAY
                            dr.Item("MinorNo") = ("0")
                            Select Case (frmITR7_20.sprOSOther_Sheet1.Cells(i, 0).Text)
                                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                    dr.Item("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                                Case "115BBDA -Dividend income from domestic company"
                                    dr.Item("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                                Case Else
                                    dr.Item("strOthIncomeSource") = frmITR7_20.sprOSOther_Sheet1.Cells(i, 0).Text
                            End Select
                            dr.Item("OthIncome") = Val(frmITR7_20.sprOSOther_Sheet1.Cells(i, 1).Value)
                            dr.Item("OthIncTaxable") = Val(frmITR7_20.sprOSOther_Sheet1.Cells(i, 1).Value)
                            dtOS.Rows.Add(dr)
                        End If
                    Next
                    ' All of form 7's OthIncome rows are saved in this single call, before strsql
                    ' is reused.
                    UpdateDataSet(strsql, dtOS)
                    ' The expense rows for the assessee and year are deleted whatever their
                    ' description, then rebuilt from the two boxes below.
                    strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "'"
                    RunSql(strsql)
                    strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "'"
                    If Val(frmITR7_20.txtExpensesSec57.Text) <> 0 Then
                        ' Worked case: an expense box holding "1200.75" inserts a row with
                        ' description 'Others' and amount 1200.75, written through
                        ' Double.ToString.
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Others'," & Val(frmITR7_20.txtExpensesSec57.Text).ToString & ")"
                        RunSql(strsql)
                    End If
                    If Val(frmITR7_20.txtDepreciationSec57.Text) <> 0 Then
                        ' The depreciation box adds its own row only when Val of its text is
                        ' nonzero. A blank box adds nothing.
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Depreciation'," & Val(frmITR7_20.txtDepreciationSec57.Text).ToString & ")"
                        RunSql(strsql)
                    End If
                End If

        End Select

    End Sub
End Class
