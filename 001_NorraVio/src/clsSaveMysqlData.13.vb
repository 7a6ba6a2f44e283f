' Rebuilds the other-income rows of one assessee for the year in strAY from whichever form ITRName
' selects. The rows go to the MySQL table OthIncome and, on routes other than "1" and "4", to
' OthIncomeCommonExpenses as well. Every route first deletes the existing OthIncome rows with
' MinorNo 0, then stops if the form's total box reads as zero. Otherwise it loads an empty
' OthIncome table for its columns, adds one DataRow per nonzero text box or filled grid row, and
' passes the table to UpdateDataSet with the select that produced it. Taxable rows carry the
' amount in both OthIncome and OthIncTaxable, while exempt rows are tagged in OthIncOthInfo. The
' method reads the form controls directly and uses strsql and strAY from outside itself, so the
' chosen form must be filled and strAY set before the call.
Imports MySql.Data.MySqlClient
Imports System.Math
Partial Public Class clsSaveMysqlData
    ''' <summary>
    ''' ITRName is compared as text against "1" through "7" to pick the source form. lnAssNoNew is
    ''' written as text into every AssesseeNo filter and column, and unquoted into the expense
    ''' inserts.
    ''' </summary>
    Private Sub SaveOS2020(ByVal ITRName As String, ByVal lnAssNoNew As Long)
        ' dtOS is reloaded on each route from the OthIncome select, so it always has that table's
        ' columns. Every drOS is created from it by NewRow, and the rows are only kept once they
        ' are added to its Rows.
        Dim dtOS As DataTable
        Dim drOS As DataRow
        Dim dblOthDivExemptAmt As Double
        ' Both grid counters are Int16, so a grid whose NonEmptyRowCount passed 32767 would
        ' overflow the For counter. When the count is zero, the upper bound is -1 and the loop
        ' body never runs.
        Dim iIndex As Int16
        Dim iIndex1 As Int16
        ' Each Case is self-contained, with its own delete, exit check, load and save. A value
        ' outside "1"–"7" matches no Case, so nothing is deleted or written and the method simply
        ' returns.
        Select Case ITRName
            Case "1"
                ' The delete comes first, so a save replaces rather than appends. Saving the same
                ' form twice leaves one set of rows, not two. The filter keys on AssesseeNo, AY
                ' and MinorNo 0, so rows for other MinorNo values are left in place.
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "' " _
                    & " and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)

                ' Val reads only the leading numeric part of the text: "" gives 0, "2500.50" gives
                ' 2500.5 and "1,250" gives 1. When the total reads as 0, the route ends here with
                ' the old rows already deleted, so clearing the total clears the saved data.
                If Val(frmITR1_20.txtOtherIncome.Text) = 0 Then Exit Sub
                ' This select uses the same filter as the delete just run, so it normally returns
                ' no rows. Its real use is to give dtOS the OthIncome column layout. It is also
                ' the text UpdateDataSet later receives.
                strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "' " _
                    & " and AY='" & strAY.ToString & "' and MinorNo='0'"
                dtOS = GetTable(strsql)
                ' Declared inside this Case because each route declares its own copy. Only the FAP
                ' branch below ever gives it a value other than 0.
                Dim dblDed57iia As Double
                dblDed57iia = 0
                ' Walks the sprOS grid from the top by row index. Column 0 holds a short code,
                ' column 1 a free description and column 2 the amount. One OthIncome row is added
                ' per grid row, whatever its amount, including 0.
                For iIndex = 0 To frmITR1_20.sprOS_Sheet1.NonEmptyRowCount - 1
                    drOS = dtOS.NewRow
                    ' The three key columns repeat the delete filter, so a later save of this form
                    ' finds and removes exactly these rows.
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = 0
                    ' The deduction is reset for every row. Without this, a FAP row would carry
                    ' its deduction into every row after it and wrongly reduce their taxable
                    ' amounts.
                    dblDed57iia = 0
                    ' The code in column 0 is turned into a fixed description. The same
                    ' descriptions appear in the text-box branches of the other routes, so a
                    ' source reads the same in OthIncome whichever form saved it.
                    Select Case frmITR1_20.sprOS_Sheet1.Cells(iIndex, 0).Value
                        Case "SAV"
                            drOS("strOthIncomeSource") = "Bank Saving A/c Interest"
                        Case "IFD"
                            drOS("strOthIncomeSource") = "Bank FDR Interest"
                        Case "TAX"
                            drOS("strOthIncomeSource") = "Interest on IT Refund"
                        ' Only the FAP code takes the txtDed57iia box as a deduction. Every FAP
                        ' row subtracts the full box value, so two FAP rows would each be reduced
                        ' by the same amount.
                        Case "FAP"
                            drOS("strOthIncomeSource") = "Family Pension"
                            dblDed57iia = Val(frmITR1_20.txtDed57iia.Text)
                        ' Any code other than the four above, including an empty one, takes its
                        ' description from the text shown in column 1 of the same row.
                        Case Else
                            drOS("strOthIncomeSource") = frmITR1_20.sprOS_Sheet1.Cells(iIndex, 1).Text
                    End Select
                    ' OthIncome always keeps the full grid amount, even on a FAP row, so the
                    ' original figure survives next to the reduced taxable one.
                    drOS("OthIncome") = Val(frmITR1_20.sprOS_Sheet1.Cells(iIndex, 2).Value)
                    ' Taxable equals the amount minus the per-row deduction. Example: a FAP row of
                    ' 60000 with txtDed57iia holding 15000 stores OthIncome 60000 and
                    ' OthIncTaxable 45000. A SAV row of 8000 stores 8000 in both columns. A
                    ' deduction larger than the amount gives a negative taxable value, since
                    ' nothing here limits it.
                    drOS("OthIncTaxable") = Val(frmITR1_20.sprOS_Sheet1.Cells(iIndex, 2).Value) - dblDed57iia
                    ' NewRow only builds a detached row with the table's schema. Without Rows.Add
                    ' the row would never reach UpdateDataSet.
                    dtOS.Rows.Add(drOS)
                Next iIndex
                ' Exempt grid rows go into the same OthIncome table as the taxable ones. They are
                ' told apart only by the OthIncOthInfo marker set below.
                For iIndex1 = 0 To frmITR1_20.sprExemptIncome_Sheet1.NonEmptyRowCount - 1
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = 0
                    ' "AGRI" is the one code with a fixed description. The comparison is
                    ' case-sensitive text, so "agri" would fall to the branch below.
                    If frmITR1_20.sprExemptIncome_Sheet1.Cells(iIndex1, 0).Value = "AGRI" Then
                        drOS("strOthIncomeSource") = "Agricultural Income"
                    Else
                        ' For "OTH" the description comes from column 1. For any other code, the
                        ' code text in column 0 itself is stored as the description. IIf reads
                        ' both cells before choosing, which is harmless because both are plain
                        ' reads.
                        drOS("strOthIncomeSource") = IIf(frmITR1_20.sprExemptIncome_Sheet1.Cells(iIndex1, 0).Value = "OTH",
                            frmITR1_20.sprExemptIncome_Sheet1.Cells(iIndex1, 1).Text, frmITR1_20.sprExemptIncome_Sheet1.Cells(iIndex1, 0).Text)
                    End If
                    ' Exempt rows never set OthIncTaxable, so it keeps whatever default the
                    ' table's column has. This differs from the other routes, which write 0 there
                    ' explicitly.
                    drOS("OthIncome") = Val(frmITR1_20.sprExemptIncome_Sheet1.Cells(iIndex1, 2).Value)
                    ' On this route the marker is written in capitals as "EXEMPT", while routes
                    ' "2", "3", "5" and "6" write "Exempt". Any code that reads OthIncOthInfo sees
                    ' both spellings.
                    drOS("OthIncOthInfo") = "EXEMPT"
                    dtOS.Rows.Add(drOS)
                Next iIndex1
                ' strsql still holds the OthIncome select from above, because nothing in this
                ' branch reassigns it after GetTable. That select goes with the table to
                ' UpdateDataSet. Reusing strsql for another statement before this call would
                ' change what UpdateDataSet receives.
                UpdateDataSet(strsql, dtOS)
            ' Route "4" reads the same frmITR1_20 controls as route "1", so both store identical
            ' rows for the same form contents. It also writes no OthIncomeCommonExpenses rows.
            Case "4"
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "' " _
                    & " and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)

                ' The total box is read from frmITR1_20 here too. A zero total ends this route
                ' before any row is loaded, as on route "1".
                If Val(frmITR1_20.txtOtherIncome.Text) = 0 Then Exit Sub
                strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "' " _
                    & " and AY='" & strAY.ToString & "' and MinorNo='0'"
                dtOS = GetTable(strsql)
                Dim dblDed57iia As Double
                dblDed57iia = 0
                ' Same row mapping as route "1": the column 0 code picks the description, column 2
                ' gives the amount, and only FAP rows are reduced by txtDed57iia.
                For iIndex = 0 To frmITR1_20.sprOS_Sheet1.NonEmptyRowCount - 1
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = 0
                    dblDed57iia = 0
                    Select Case frmITR1_20.sprOS_Sheet1.Cells(iIndex, 0).Value
                        Case "SAV"
                            drOS("strOthIncomeSource") = "Bank Saving A/c Interest"
                        Case "IFD"
                            drOS("strOthIncomeSource") = "Bank FDR Interest"
                        Case "TAX"
                            drOS("strOthIncomeSource") = "Interest on IT Refund"
                        Case "FAP"
                            drOS("strOthIncomeSource") = "Family Pension"
                            dblDed57iia = Val(frmITR1_20.txtDed57iia.Text)
                        Case Else
                            drOS("strOthIncomeSource") = frmITR1_20.sprOS_Sheet1.Cells(iIndex, 1).Text
                    End Select
                    drOS("OthIncome") = Val(frmITR1_20.sprOS_Sheet1.Cells(iIndex, 2).Value)
                    ' Example: a row with code TAX and amount 1200 stores 1200 in both OthIncome
                    ' and OthIncTaxable, because the deduction was reset to 0 for this row.
                    drOS("OthIncTaxable") = Val(frmITR1_20.sprOS_Sheet1.Cells(iIndex, 2).Value) - dblDed57iia
                    dtOS.Rows.Add(drOS)
                Next iIndex
                ' Exempt grid rows are marked "EXEMPT", and as on route "1" their OthIncTaxable is
                ' left unset.
                For iIndex1 = 0 To frmITR1_20.sprExemptIncome_Sheet1.NonEmptyRowCount - 1
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = 0
                    If frmITR1_20.sprExemptIncome_Sheet1.Cells(iIndex1, 0).Value = "AGRI" Then
                        drOS("strOthIncomeSource") = "Agricultural Income"
                    Else
                        drOS("strOthIncomeSource") = IIf(frmITR1_20.sprExemptIncome_Sheet1.Cells(iIndex1, 0).Value = "OTH",
                            frmITR1_20.sprExemptIncome_Sheet1.Cells(iIndex1, 1).Text, frmITR1_20.sprExemptIncome_Sheet1.Cells(iIndex1, 0).Text)
                    End If
                    drOS("OthIncome") = Val(frmITR1_20.sprExemptIncome_Sheet1.Cells(iIndex1, 2).Value)
                    drOS("OthIncOthInfo") = "EXEMPT"
                    dtOS.Rows.Add(drOS)
                Next iIndex1
                ' Route "4" ends after this save. The common-expenses steps that follow on routes
                ' "2", "3", "5", "6" and "7" are absent here.
                UpdateDataSet(strsql, dtOS)
            ' Routes "2", "3", "5", "6" and "7" share one pattern. A fixed set of text boxes gives
            ' one row each when nonzero, then a grid of other sources, exempt entries (except on
            ' route "7") and two expense inserts. This route reads frmITR2_19.
            Case "2"
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "' " _
                    & " and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)
                ' The exit test reads txtIncomeFrmOthSrc, not the boxes below it. A nonzero total
                ' with every detail box at 0 still loads the table and saves zero rows.
                If Val(frmITR2_19.txtIncomeFrmOthSrc.Text) = 0 Then Exit Sub
                strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "' " _
                    & " and AY='" & strAY.ToString & "' and MinorNo='0'"
                dtOS = GetTable(strsql)
                ' On this route nothing changes the deduction from 0; every taxable row here
                ' stores its full amount as taxable.
                Dim dblDed57iia As Double
                dblDed57iia = 0

                ' Each box adds a row only when Val gives a nonzero result, so blank boxes and
                ' boxes starting with a non-digit add nothing. Negative values do pass this test.
                If Val(frmITR2_19.txtDividendsIncome.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    ' MinorNo is set to the string "0" here, where routes "1" and "4" assign the
                    ' number 0. Either way the column takes the value the delete and select filter
                    ' on.
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Other Dividend"
                    drOS("OthIncome") = Val(frmITR2_19.txtDividendsIncome.Text)
                    ' Ordinary dividends count as fully taxable here: both amount columns receive
                    ' the same parsed value.
                    drOS("OthIncTaxable") = Val(frmITR2_19.txtDividendsIncome.Text)
                    dtOS.Rows.Add(drOS)
                End If
                If Val(frmITR2_19.txtOSbnksaving.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    ' The same description text as the SAV code on routes "1" and "4", so savings
                    ' interest is stored alike whichever form saved it.
                    drOS("strOthIncomeSource") = "Bank Saving A/c Interest"
                    drOS("OthIncome") = Val(frmITR2_19.txtOSbnksaving.Text)
                    drOS("OthIncTaxable") = Val(frmITR2_19.txtOSbnksaving.Text)
                    dtOS.Rows.Add(drOS)
                End If
                If Val(frmITR2_19.txtOSTermDeposit.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Bank FDR Interest"
                    drOS("OthIncome") = Val(frmITR2_19.txtOSTermDeposit.Text)
                    drOS("OthIncTaxable") = Val(frmITR2_19.txtOSTermDeposit.Text)
                    dtOS.Rows.Add(drOS)
                End If
                If Val(frmITR2_19.txtOSTaxRefund.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Interest on IT Refund"
                    drOS("OthIncome") = Val(frmITR2_19.txtOSTaxRefund.Text)
                    drOS("OthIncTaxable") = Val(frmITR2_19.txtOSTaxRefund.Text)
                    dtOS.Rows.Add(drOS)
                End If
                If Val(frmITR2_19.txtOSotherinterest.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    ' Interest not covered by the savings, deposit or refund boxes is stored under
                    ' one generic description.
                    drOS("strOthIncomeSource") = "Interest Income"
                    drOS("OthIncome") = Val(frmITR2_19.txtOSotherinterest.Text)
                    drOS("OthIncTaxable") = Val(frmITR2_19.txtOSotherinterest.Text)
                    dtOS.Rows.Add(drOS)
                End If

                If Val(frmITR2_19.txtRentalIncome.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    ' Rental income entered on this form is stored among other-income rows, with
                    ' this fixed description and fully taxable.
                    drOS("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                    drOS("OthIncome") = Val(frmITR2_19.txtRentalIncome.Text)
                    drOS("OthIncTaxable") = Val(frmITR2_19.txtRentalIncome.Text)
                    dtOS.Rows.Add(drOS)
                End If

                ' The grid is read with column 0 holding the source text and column 1 the amount.
                ' A row is added only when its amount is nonzero, so a row with a description but
                ' no amount is skipped.
                For iIndex = 0 To frmITR2_19.sprOSOther_Sheet1.NonEmptyRowCount - 1
                    If Val(frmITR2_19.sprOSOther_Sheet1.Cells(iIndex, 1).Value) <> 0 Then
                        drOS = dtOS.NewRow
                        drOS("AssesseeNo") = lnAssNoNew.ToString
                        drOS("AY") = strAY
                        drOS("MinorNo") = "0"
                        ' The match uses the cell's displayed Text, which must equal one of the
                        ' two labels exactly, including spacing and punctuation, to be relabelled.
                        Select Case frmITR2_19.sprOSOther_Sheet1.Cells(iIndex, 0).Text
                            Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                drOS("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                            Case "115BBDA -Dividend income from domestic company"
                                drOS("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                            ' Any source not matched above is stored under the text shown in the
                            ' grid, unchanged.
                            Case Else
                                drOS("strOthIncomeSource") = frmITR2_19.sprOSOther_Sheet1.Cells(iIndex, 0).Text
                        End Select
                        drOS("OthIncome") = Val(frmITR2_19.sprOSOther_Sheet1.Cells(iIndex, 1).Value)
                        ' Grid amounts are stored as fully taxable. No deduction is taken on this
                        ' route.
                        drOS("OthIncTaxable") = Val(frmITR2_19.sprOSOther_Sheet1.Cells(iIndex, 1).Value)
                        dtOS.Rows.Add(drOS)
                    End If
                Next iIndex
                Dim iVar As Int16

                ' Exempt interest is stored with OthIncTaxable forced to 0 and the "Exempt"
                ' marker. Its full value stays in OthIncome only.
                If Val(frmITR2_19.txtInterestExmptIncome.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Other Interest"
                    drOS("OthIncome") = Val(frmITR2_19.txtInterestExmptIncome.Text)
                    drOS("OthIncOthInfo") = "Exempt"
                    drOS("OthIncTaxable") = 0
                    dtOS.Rows.Add(drOS)
                End If

                ' Exempt dividends follow the same layout as exempt interest above, under the
                ' description "Dividend". The taxable dividend row uses "Other Dividend" instead.
                If Val(frmITR2_19.txtDividendExmptIncome.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Dividend"
                    drOS("OthIncome") = Val(frmITR2_19.txtDividendExmptIncome.Text)
                    drOS("OthIncOthInfo") = "Exempt"
                    drOS("OthIncTaxable") = 0
                    dtOS.Rows.Add(drOS)
                End If

                ' Every non-empty row of this grid is added, even if its amount is 0, because
                ' unlike the other-sources grid there is no nonzero test. On this route the amount
                ' comes from column 0 and the description is the fixed text "Other Income".
                For iVar = 0 To frmITR2_19.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Other Income"
                    drOS("OthIncome") = Val(frmITR2_19.sprOtherExemptDetails_Sheet1.Cells(iVar, 0).Value)
                    drOS("OthIncOthInfo") = "Exempt"
                    drOS("OthIncTaxable") = 0
                    dtOS.Rows.Add(drOS)
                Next iVar

                ' strsql still holds the OthIncome select, because it is only reassigned for the
                ' expense statements after this call. That ordering lets UpdateDataSet receive the
                ' query that produced dtOS.
                UpdateDataSet(strsql, dtOS)

                ' The expense delete filters only on AssesseeNo and AY, with no MinorNo, so it
                ' clears every expense row of this assessee and year. It is reached only when the
                ' total box was nonzero; the early exit above skips it and leaves earlier expense
                ' rows in place.
                strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "' " _
                    & " and AY='" & strAY.ToString & "'"
                RunSql(strsql)
                strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "' " _
                    & " and AY='" & strAY.ToString & "'"

                ' Expenses are written by direct INSERT statements rather than through a
                ' DataTable. Each of the two boxes adds at most one row, so a save stores zero,
                ' one or two expense rows.
                If Val(frmITR2_19.txtExpensesSec57.Text) <> 0 Then
                    ' The amount is the Double from Val turned back into text. Example: a box
                    ' holding "4500" becomes the literal 4500 in the VALUES list, and AssesseeNo
                    ' is also placed unquoted as a number.
                    strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount)" _
                        & " values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Others'," _
                        & Val(frmITR2_19.txtExpensesSec57.Text).ToString & ")"
                    RunSql(strsql)
                End If

                ' A separate row with the description 'Depreciation' is inserted when that box is
                ' nonzero, next to any 'Others' row from the expenses box.
                If Val(frmITR2_19.txtDepreciationSec57.Text) <> 0 Then
                    strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount)" _
                        & " values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Depreciation'," _
                        & Val(frmITR2_19.txtDepreciationSec57.Text).ToString & ")"
                    RunSql(strsql)
                End If
            ' Route "3" reads frmITR3_19 and matches route "2" step for step, except for the
            ' exempt-details grid, which uses different columns.
            Case "3"
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "' " _
                    & " and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)

                ' When the total reads as zero, the route ends after the OthIncome delete, and
                ' neither expense step below runs.
                If Val(frmITR3_19.txtIncomeFrmOthSrc.Text) = 0 Then Exit Sub
                strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "' " _
                    & " and AY='" & strAY.ToString & "' and MinorNo='0'"
                dtOS = GetTable(strsql)
                Dim dblDed57iia As Double
                dblDed57iia = 0

                ' The dividend, savings, deposit, refund, interest and rental boxes map to the
                ' same descriptions as on route "2", each added only when nonzero.
                If Val(frmITR3_19.txtDividendsIncome.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Other Dividend"
                    drOS("OthIncome") = Val(frmITR3_19.txtDividendsIncome.Text)
                    drOS("OthIncTaxable") = Val(frmITR3_19.txtDividendsIncome.Text)
                    dtOS.Rows.Add(drOS)
                End If
                If Val(frmITR3_19.txtOSbnksaving.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Bank Saving A/c Interest"
                    drOS("OthIncome") = Val(frmITR3_19.txtOSbnksaving.Text)
                    drOS("OthIncTaxable") = Val(frmITR3_19.txtOSbnksaving.Text)
                    dtOS.Rows.Add(drOS)
                End If
                If Val(frmITR3_19.txtOSTermDeposit.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Bank FDR Interest"
                    drOS("OthIncome") = Val(frmITR3_19.txtOSTermDeposit.Text)
                    drOS("OthIncTaxable") = Val(frmITR3_19.txtOSTermDeposit.Text)
                    dtOS.Rows.Add(drOS)
                End If
                If Val(frmITR3_19.txtOSTaxRefund.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Interest on IT Refund"
                    drOS("OthIncome") = Val(frmITR3_19.txtOSTaxRefund.Text)
                    drOS("OthIncTaxable") = Val(frmITR3_19.txtOSTaxRefund.Text)
                    dtOS.Rows.Add(drOS)
                End If
                If Val(frmITR3_19.txtOSotherinterest.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Interest Income"
                    drOS("OthIncome") = Val(frmITR3_19.txtOSotherinterest.Text)
                    drOS("OthIncTaxable") = Val(frmITR3_19.txtOSotherinterest.Text)
                    dtOS.Rows.Add(drOS)
                End If

                If Val(frmITR3_19.txtRentalIncome.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                    drOS("OthIncome") = Val(frmITR3_19.txtRentalIncome.Text)
                    drOS("OthIncTaxable") = Val(frmITR3_19.txtRentalIncome.Text)
                    dtOS.Rows.Add(drOS)
                End If

                ' Only grid rows with a nonzero amount in column 1 are stored, relabelled by the
                ' same two exact matches as on route "2".
                For iIndex = 0 To frmITR3_19.sprOSOther_Sheet1.NonEmptyRowCount - 1
                    If Val(frmITR3_19.sprOSOther_Sheet1.Cells(iIndex, 1).Value) <> 0 Then
                        drOS = dtOS.NewRow
                        drOS("AssesseeNo") = lnAssNoNew.ToString
                        drOS("AY") = strAY
                        drOS("MinorNo") = "0"
                        Select Case frmITR3_19.sprOSOther_Sheet1.Cells(iIndex, 0).Text
                            Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                drOS("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                            Case "115BBDA -Dividend income from domestic company"
                                drOS("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                            Case Else
                                drOS("strOthIncomeSource") = frmITR3_19.sprOSOther_Sheet1.Cells(iIndex, 0).Text
                        End Select
                        drOS("OthIncome") = Val(frmITR3_19.sprOSOther_Sheet1.Cells(iIndex, 1).Value)
                        drOS("OthIncTaxable") = Val(frmITR3_19.sprOSOther_Sheet1.Cells(iIndex, 1).Value)
                        dtOS.Rows.Add(drOS)
                    End If
                Next iIndex
                Dim iVar As Int16

                ' Exempt interest and dividend boxes give rows with OthIncTaxable 0 and the
                ' "Exempt" marker.
                If Val(frmITR3_19.txtInterestExmptIncome.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Other Interest"
                    drOS("OthIncome") = Val(frmITR3_19.txtInterestExmptIncome.Text)
                    drOS("OthIncOthInfo") = "Exempt"
                    drOS("OthIncTaxable") = 0
                    dtOS.Rows.Add(drOS)
                End If

                If Val(frmITR3_19.txtDividendExmptIncome.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Dividend"
                    drOS("OthIncome") = Val(frmITR3_19.txtDividendExmptIncome.Text)
                    drOS("OthIncOthInfo") = "Exempt"
                    drOS("OthIncTaxable") = 0
                    dtOS.Rows.Add(drOS)
                End If

                ' On this route the exempt-details grid supplies its own description from column 2
                ' and its amount from column 1. The other routes use a fixed "Other Income" text.
                ' Rows are added even when the amount is 0.
                For iVar = 0 To frmITR3_19.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = frmITR3_19.sprOtherExemptDetails_Sheet1.Cells(iVar, 2).Text
                    drOS("OthIncome") = Val(frmITR3_19.sprOtherExemptDetails_Sheet1.Cells(iVar, 1).Value)
                    drOS("OthIncOthInfo") = "Exempt"
                    drOS("OthIncTaxable") = 0
                    dtOS.Rows.Add(drOS)
                Next iVar

                ' The OthIncome rows are saved before strsql is reused for the expense delete, so
                ' UpdateDataSet still receives the select that loaded dtOS.
                UpdateDataSet(strsql, dtOS)
                ' The expense table is cleared for the whole assessee and year and then refilled
                ' from the two boxes, so a box changed to 0 removes its earlier row.
                strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "' " _
                    & " and AY='" & strAY.ToString & "'"
                RunSql(strsql)

                ' 'Others' and 'Depreciation' are the only two descriptions this method writes to
                ' the expense table.
                If Val(frmITR3_19.txtExpensesSec57.Text) <> 0 Then
                    strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount)" _
                        & " values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Others'," _
                        & Val(frmITR3_19.txtExpensesSec57.Text).ToString & ")"
                    RunSql(strsql)
                End If

                If Val(frmITR3_19.txtDepreciationSec57.Text) <> 0 Then
                    strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount)" _
                        & " values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Depreciation'," _
                        & Val(frmITR3_19.txtDepreciationSec57.Text).ToString & ")"
                    RunSql(strsql)
                End If
            ' Route "6" reads frmITR6_19 with the same layout as route "2". The difference is that
            ' its exempt-details grid takes the amount from column 1.
            Case "6"
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "' " _
                    & " and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)

                ' As on every route, a zero total stops the route after the delete. Nothing is
                ' added, and the expense table is left untouched.
                If Val(frmITR6_19.txtIncomeFrmOthSrc.Text) = 0 Then Exit Sub
                strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "' " _
                    & " and AY='" & strAY.ToString & "' and MinorNo='0'"
                dtOS = GetTable(strsql)
                Dim dblDed57iia As Double
                dblDed57iia = 0

                If Val(frmITR6_19.txtDividendsIncome.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Other Dividend"
                    drOS("OthIncome") = Val(frmITR6_19.txtDividendsIncome.Text)
                    drOS("OthIncTaxable") = Val(frmITR6_19.txtDividendsIncome.Text)
                    dtOS.Rows.Add(drOS)
                End If
                If Val(frmITR6_19.txtOSbnksaving.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Bank Saving A/c Interest"
                    drOS("OthIncome") = Val(frmITR6_19.txtOSbnksaving.Text)
                    drOS("OthIncTaxable") = Val(frmITR6_19.txtOSbnksaving.Text)
                    dtOS.Rows.Add(drOS)
                End If
                If Val(frmITR6_19.txtOSTermDeposit.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Bank FDR Interest"
                    drOS("OthIncome") = Val(frmITR6_19.txtOSTermDeposit.Text)
                    drOS("OthIncTaxable") = Val(frmITR6_19.txtOSTermDeposit.Text)
                    dtOS.Rows.Add(drOS)
                End If
                If Val(frmITR6_19.txtOSTaxRefund.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Interest on IT Refund"
                    drOS("OthIncome") = Val(frmITR6_19.txtOSTaxRefund.Text)
                    drOS("OthIncTaxable") = Val(frmITR6_19.txtOSTaxRefund.Text)
                    dtOS.Rows.Add(drOS)
                End If
                If Val(frmITR6_19.txtOSotherinterest.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Interest Income"
                    drOS("OthIncome") = Val(frmITR6_19.txtOSotherinterest.Text)
                    drOS("OthIncTaxable") = Val(frmITR6_19.txtOSotherinterest.Text)
                    dtOS.Rows.Add(drOS)
                End If

                If Val(frmITR6_19.txtRentalIncome.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                    drOS("OthIncome") = Val(frmITR6_19.txtRentalIncome.Text)
                    drOS("OthIncTaxable") = Val(frmITR6_19.txtRentalIncome.Text)
                    dtOS.Rows.Add(drOS)
                End If

                ' Grid rows with a zero amount in column 1 are skipped; the rest are stored as
                ' fully taxable.
                For iIndex = 0 To frmITR6_19.sprOSOther_Sheet1.NonEmptyRowCount - 1
                    If Val(frmITR6_19.sprOSOther_Sheet1.Cells(iIndex, 1).Value) <> 0 Then
                        drOS = dtOS.NewRow
                        drOS("AssesseeNo") = lnAssNoNew.ToString
                        drOS("AY") = strAY
                        drOS("MinorNo") = "0"
                        Select Case frmITR6_19.sprOSOther_Sheet1.Cells(iIndex, 0).Text
                            Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                drOS("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                            Case "115BBDA -Dividend income from domestic company"
                                drOS("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                            Case Else
                                drOS("strOthIncomeSource") = frmITR6_19.sprOSOther_Sheet1.Cells(iIndex, 0).Text
                        End Select
                        drOS("OthIncome") = Val(frmITR6_19.sprOSOther_Sheet1.Cells(iIndex, 1).Value)
                        drOS("OthIncTaxable") = Val(frmITR6_19.sprOSOther_Sheet1.Cells(iIndex, 1).Value)
                        dtOS.Rows.Add(drOS)
                    End If
                Next iIndex
                Dim iVar As Int16

                If Val(frmITR6_19.txtInterestExmptIncome.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Other Interest"
                    drOS("OthIncome") = Val(frmITR6_19.txtInterestExmptIncome.Text)
                    drOS("OthIncOthInfo") = "Exempt"
                    drOS("OthIncTaxable") = 0
                    dtOS.Rows.Add(drOS)
                End If

                If Val(frmITR6_19.txtDividendExmptIncome.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Dividend"
                    drOS("OthIncome") = Val(frmITR6_19.txtDividendExmptIncome.Text)
                    drOS("OthIncOthInfo") = "Exempt"
                    drOS("OthIncTaxable") = 0
                    dtOS.Rows.Add(drOS)
                End If

                ' Exempt-details rows get the fixed description "Other Income" and the amount from
                ' column 1. Every non-empty row is added whatever its amount.
                For iVar = 0 To frmITR6_19.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Other Income"
                    drOS("OthIncome") = Val(frmITR6_19.sprOtherExemptDetails_Sheet1.Cells(iVar, 1).Value)
                    drOS("OthIncOthInfo") = "Exempt"
                    drOS("OthIncTaxable") = 0
                    dtOS.Rows.Add(drOS)
                Next iVar

                ' The save comes before the expense steps, so a failure in the expense statements
                ' happens after the OthIncome rows have been handed to UpdateDataSet.
                UpdateDataSet(strsql, dtOS)
                strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "' " _
                    & " and AY='" & strAY.ToString & "'"
                RunSql(strsql)

                ' Each nonzero box becomes one inserted expense row. Example: 3000 in the expenses
                ' box and 0 in the depreciation box leave a single 'Others' row of 3000.
                If Val(frmITR6_19.txtExpensesSec57.Text) <> 0 Then
                    strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount)" _
                        & " values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Others'," _
                        & Val(frmITR6_19.txtExpensesSec57.Text).ToString & ")"
                    RunSql(strsql)
                End If

                If Val(frmITR6_19.txtDepreciationSec57.Text) <> 0 Then
                    strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount)" _
                        & " values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Depreciation'," _
                        & Val(frmITR6_19.txtDepreciationSec57.Text).ToString & ")"
                    RunSql(strsql)
                End If

            ' Route "5" reads frmITR5_20 and follows route "6" in full, including the column 1
            ' amount for exempt-details rows.
            Case "5"
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "' " _
                    & " and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)

                ' The same early exit applies: a zero total ends the route after the OthIncome
                ' delete, before any expense step.
                If Val(frmITR5_20.txtIncomeFrmOthSrc.Text) = 0 Then Exit Sub
                strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "' " _
                    & " and AY='" & strAY.ToString & "' and MinorNo='0'"
                dtOS = GetTable(strsql)
                Dim dblDed57iia As Double
                dblDed57iia = 0

                If Val(frmITR5_20.txtDividendsIncome.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Other Dividend"
                    drOS("OthIncome") = Val(frmITR5_20.txtDividendsIncome.Text)
                    drOS("OthIncTaxable") = Val(frmITR5_20.txtDividendsIncome.Text)
                    dtOS.Rows.Add(drOS)
                End If
                If Val(frmITR5_20.txtOSbnksaving.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Bank Saving A/c Interest"
                    drOS("OthIncome") = Val(frmITR5_20.txtOSbnksaving.Text)
                    drOS("OthIncTaxable") = Val(frmITR5_20.txtOSbnksaving.Text)
                    dtOS.Rows.Add(drOS)
                End If
                If Val(frmITR5_20.txtOSTermDeposit.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Bank FDR Interest"
                    drOS("OthIncome") = Val(frmITR5_20.txtOSTermDeposit.Text)
                    drOS("OthIncTaxable") = Val(frmITR5_20.txtOSTermDeposit.Text)
                    dtOS.Rows.Add(drOS)
                End If
                If Val(frmITR5_20.txtOSTaxRefund.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Interest on IT Refund"
                    drOS("OthIncome") = Val(frmITR5_20.txtOSTaxRefund.Text)
                    drOS("OthIncTaxable") = Val(frmITR5_20.txtOSTaxRefund.Text)
                    dtOS.Rows.Add(drOS)
                End If
                If Val(frmITR5_20.txtOSotherinterest.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Interest Income"
                    drOS("OthIncome") = Val(frmITR5_20.txtOSotherinterest.Text)
                    drOS("OthIncTaxable") = Val(frmITR5_20.txtOSotherinterest.Text)
                    dtOS.Rows.Add(drOS)
                End If

                If Val(frmITR5_20.txtRentalIncome.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                    drOS("OthIncome") = Val(frmITR5_20.txtRentalIncome.Text)
                    drOS("OthIncTaxable") = Val(frmITR5_20.txtRentalIncome.Text)
                    dtOS.Rows.Add(drOS)
                End If

                ' Only grid rows with a nonzero amount in column 1 are added. The two exact label
                ' matches are relabelled and any other text is kept as shown.
                For iIndex = 0 To frmITR5_20.sprOSOther_Sheet1.NonEmptyRowCount - 1
                    If Val(frmITR5_20.sprOSOther_Sheet1.Cells(iIndex, 1).Value) <> 0 Then
                        drOS = dtOS.NewRow
                        drOS("AssesseeNo") = lnAssNoNew.ToString
                        drOS("AY") = strAY
                        drOS("MinorNo") = "0"
                        Select Case frmITR5_20.sprOSOther_Sheet1.Cells(iIndex, 0).Text
                            Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                drOS("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                            Case "115BBDA -Dividend income from domestic company"
                                drOS("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                            Case Else
                                drOS("strOthIncomeSource") = frmITR5_20.sprOSOther_Sheet1.Cells(iIndex, 0).Text
                        End Select
                        drOS("OthIncome") = Val(frmITR5_20.sprOSOther_Sheet1.Cells(iIndex, 1).Value)
                        drOS("OthIncTaxable") = Val(frmITR5_20.sprOSOther_Sheet1.Cells(iIndex, 1).Value)
                        dtOS.Rows.Add(drOS)
                    End If
                Next iIndex
                Dim iVar As Int16

                If Val(frmITR5_20.txtInterestExmptIncome.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Other Interest"
                    drOS("OthIncome") = Val(frmITR5_20.txtInterestExmptIncome.Text)
                    drOS("OthIncOthInfo") = "Exempt"
                    drOS("OthIncTaxable") = 0
                    dtOS.Rows.Add(drOS)
                End If

                If Val(frmITR5_20.txtDividendExmptIncome.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Dividend"
                    drOS("OthIncome") = Val(frmITR5_20.txtDividendExmptIncome.Text)
                    drOS("OthIncOthInfo") = "Exempt"
                    drOS("OthIncTaxable") = 0
                    dtOS.Rows.Add(drOS)
                End If

                ' Each non-empty exempt-details row is stored with the fixed "Other Income" text
                ' and the amount from column 1, with OthIncTaxable set to 0.
                For iVar = 0 To frmITR5_20.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Other Income"
                    drOS("OthIncome") = Val(frmITR5_20.sprOtherExemptDetails_Sheet1.Cells(iVar, 1).Value)
                    drOS("OthIncOthInfo") = "Exempt"
                    drOS("OthIncTaxable") = 0
                    dtOS.Rows.Add(drOS)
                Next iVar

                ' The expense delete and inserts follow only after this save, as on the other
                ' routes that handle expenses.
                UpdateDataSet(strsql, dtOS)

                strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "' " _
                    & " and AY='" & strAY.ToString & "'"
                RunSql(strsql)

                If Val(frmITR5_20.txtExpensesSec57.Text) <> 0 Then
                    strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount)" _
                        & " values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Others'," _
                        & Val(frmITR5_20.txtExpensesSec57.Text).ToString & ")"
                    RunSql(strsql)
                End If

                If Val(frmITR5_20.txtDepreciationSec57.Text) <> 0 Then
                    strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount)" _
                        & " values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Depreciation'," _
                        & Val(frmITR5_20.txtDepreciationSec57.Text).ToString & ")"
                    RunSql(strsql)
                End If

            ' Route "7" reads frmITR7_19. It stores the six text-box sources and the other-sources
            ' grid but no exempt rows, so any exempt amounts on that form are not saved by this
            ' method.
            Case "7"
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "' " _
                    & " and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)

                ' A zero total ends the route after the delete, and the expense rows saved earlier
                ' stay as they were.
                If Val(frmITR7_19.txtIncomeFrmOthSrc.Text) = 0 Then Exit Sub
                strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "' " _
                    & " and AY='" & strAY.ToString & "' and MinorNo='0'"
                dtOS = GetTable(strsql)
                Dim dblDed57iia As Double
                dblDed57iia = 0

                If Val(frmITR7_19.txtDividendsIncome.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Other Dividend"
                    drOS("OthIncome") = Val(frmITR7_19.txtDividendsIncome.Text)
                    drOS("OthIncTaxable") = Val(frmITR7_19.txtDividendsIncome.Text)
                    dtOS.Rows.Add(drOS)
                End If
                If Val(frmITR7_19.txtOSbnksaving.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Bank Saving A/c Interest"
                    drOS("OthIncome") = Val(frmITR7_19.txtOSbnksaving.Text)
                    drOS("OthIncTaxable") = Val(frmITR7_19.txtOSbnksaving.Text)
                    dtOS.Rows.Add(drOS)
                End If
                If Val(frmITR7_19.txtOSTermDeposit.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Bank FDR Interest"
                    drOS("OthIncome") = Val(frmITR7_19.txtOSTermDeposit.Text)
                    drOS("OthIncTaxable") = Val(frmITR7_19.txtOSTermDeposit.Text)
                    dtOS.Rows.Add(drOS)
                End If
                If Val(frmITR7_19.txtOSTaxRefund.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Interest on IT Refund"
                    drOS("OthIncome") = Val(frmITR7_19.txtOSTaxRefund.Text)
                    drOS("OthIncTaxable") = Val(frmITR7_19.txtOSTaxRefund.Text)
                    dtOS.Rows.Add(drOS)
                End If
                If Val(frmITR7_19.txtOSotherinterest.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Interest Income"
                    drOS("OthIncome") = Val(frmITR7_19.txtOSotherinterest.Text)
                    drOS("OthIncTaxable") = Val(frmITR7_19.txtOSotherinterest.Text)
                    dtOS.Rows.Add(drOS)
                End If

                If Val(frmITR7_19.txtRentalIncome.Text) <> 0 Then
                    drOS = dtOS.NewRow
                    drOS("AssesseeNo") = lnAssNoNew.ToString
                    drOS("AY") = strAY
                    drOS("MinorNo") = "0"
                    drOS("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                    drOS("OthIncome") = Val(frmITR7_19.txtRentalIncome.Text)
                    drOS("OthIncTaxable") = Val(frmITR7_19.txtRentalIncome.Text)
                    dtOS.Rows.Add(drOS)
                End If

                ' Rows with a nonzero amount in column 1 are stored as taxable, relabelled by the
                ' same two exact matches used on the other routes.
                For iIndex = 0 To frmITR7_19.sprOSOther_Sheet1.NonEmptyRowCount - 1
                    If Val(frmITR7_19.sprOSOther_Sheet1.Cells(iIndex, 1).Value) <> 0 Then
                        drOS = dtOS.NewRow
                        drOS("AssesseeNo") = lnAssNoNew.ToString
                        drOS("AY") = strAY
                        drOS("MinorNo") = "0"
                        Select Case frmITR7_19.sprOSOther_Sheet1.Cells(iIndex, 0).Text
                            Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                drOS("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                            Case "115BBDA -Dividend income from domestic company"
                                drOS("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                            Case Else
                                drOS("strOthIncomeSource") = frmITR7_19.sprOSOther_Sheet1.Cells(iIndex, 0).Text
                        End Select
                        drOS("OthIncome") = Val(frmITR7_19.sprOSOther_Sheet1.Cells(iIndex, 1).Value)
                        drOS("OthIncTaxable") = Val(frmITR7_19.sprOSOther_Sheet1.Cells(iIndex, 1).Value)
                        dtOS.Rows.Add(drOS)
                    End If
                Next iIndex
                ' The table holds only taxable rows on this route. strsql still carries the
                ' OthIncome select when it is passed here.
                UpdateDataSet(strsql, dtOS)

                ' Clears all expense rows of this assessee and year before the two conditional
                ' inserts refill them.
                strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "' " _
                    & " and AY='" & strAY.ToString & "'"
                RunSql(strsql)
                strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "' " _
                    & " and AY='" & strAY.ToString & "'"

                ' An expenses box of 0 adds no row. Because of the delete just above, an earlier
                ' 'Others' amount is then gone rather than kept.
                If Val(frmITR7_19.txtExpensesSec57.Text) <> 0 Then
                    strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount)" _
                        & " values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Others'," _
                        & Val(frmITR7_19.txtExpensesSec57.Text).ToString & ")"
                    RunSql(strsql)
                End If

                ' Depreciation becomes its own expense row when nonzero, using the same INSERT
                ' form as the 'Others' row above.
                If Val(frmITR7_19.txtDepreciationSec57.Text) <> 0 Then
                    strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount)" _
                        & " values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Depreciation'," _
                        & Val(frmITR7_19.txtDepreciationSec57.Text).ToString & ")"
                    RunSql(strsql)
                End If

        End Select
    End Sub
End Class
