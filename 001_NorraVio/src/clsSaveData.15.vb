' Saves the other-sources income entered on one of four return forms into the OthIncome table, and
' for forms 2 and 3 also the related expenses into OthIncomeCommonExpenses. SaveOS picks the form
' by the ITRName string, clears the stored rows for the assessee, the assessment year strAY and
' MinorNo 0, and then writes fresh rows built from that form's text boxes and spreadsheet grids.
' Forms 1 and 4 insert through parameterised commands on the shared connection cnTPIT. Forms 2 and
' 3 fill a DataTable loaded with GetTable, hand it to UpdateDataSet, and run plain statements
' through RunSql. Each save replaces the stored rows instead of merging with them, so the delete
' has to run before any insert.
Imports System.Data.SqlClient

Partial Public Class clsSaveData

    ''' <summary>
    ''' Replaces the stored other-sources rows for one assessee and year with what the chosen form
    ''' currently shows. ITRName is compared as text, so only "1", "2", "3" and "4" do anything; any
    ''' other value falls through with nothing deleted or written.
    ''' </summary>
    Private Sub SaveOS(ByVal ITRName As String, ByVal lnAssNo As Long)
        Select Case ITRName
            Case "1"
                'To save Other Sources Income
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNo.ToString & "' " & _
                                               " and AY='" & strAY.ToString & "' and MinorNo='0'"
                ' The delete runs before the zero check below, so clearing the income box and
                ' saving leaves no OthIncome rows with MinorNo 0 for this assessee and year. Rows
                ' with any other MinorNo are left in place.
                RunSql(strsql)

                ' Val reads the leading number of the text and gives 0 for blank or non-numeric
                ' input, so an empty box ends the save here. Val stops at the first character it
                ' cannot read, so text such as 1,200 counts as 1.
                If Val(frmITR1.txtOtherIncome.Text) = 0 Then Exit Sub
                Dim dblSavaIntAmt As Double
                Dim sprint As SqlClient.SqlCommand
                ' The savings-interest amount stays 0 unless an 80TTA row is found, and in that
                ' case the Other Income row below carries the full total.
                dblSavaIntAmt = 0
                ' Looks through the filled rows of the deduction grid for the 80TTA entry. With no
                ' filled rows the range is 0 to -1 and the loop body never runs. Only the first
                ' 80TTA row is used, because the loop exits as soon as it finds one.
                For intCnt As Short = 0 To CShort(frmITR1.sprDeduction_Sheet1.NonEmptyRowCount - 1)
                    If frmITR1.sprDeduction_Sheet1.Cells(intCnt, 0).Text = "80TTA" Then
                        ' The amount in column 1 of that row is treated as the savings-account
                        ' interest part of the total other income.
                        dblSavaIntAmt = Val(frmITR1.sprDeduction_Sheet1.Cells(intCnt, 1).Value)
                        Exit For
                    End If
                Next

                ' A separate savings-interest row is written only when an 80TTA amount above zero
                ' was found.
                If dblSavaIntAmt > 0 Then
                    strsql = "Insert Into OthIncome(AssesseeNo,AY,MinorNo,strOthIncomeSource,OthIncome,OthIncTaxable) values(@AssesseeNo,@AY,@MinorNo,@strOthIncomeSource,@OthIncome,@OthIncTaxable)"
                    ' Opens the shared connection only if it is not already open; it stays open
                    ' afterwards for later commands.
                    If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                    ' Both inserts write MinorNo 0, matching the rows the delete removed, so a
                    ' second save replaces these rows instead of adding to them.
                    sprint = New SqlClient.SqlCommand(strsql, cnTPIT)
                    sprint.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    sprint.Parameters.AddWithValue("AY", strAY)
                    sprint.Parameters.AddWithValue("MinorNo", 0)
                    sprint.Parameters.AddWithValue("strOthIncomeSource", "Bank Saving A/c Interest")
                    sprint.Parameters.AddWithValue("OthIncome", dblSavaIntAmt)
                    sprint.Parameters.AddWithValue("OthIncTaxable", dblSavaIntAmt)
                    sprint.ExecuteNonQuery()
                End If

                ' The rest of the total goes into an Other Income row, so the two rows add back up
                ' to the box value. Example: a total of 10000 with an 80TTA amount of 3000 stores
                ' 3000 as savings interest and 7000 as Other Income. With no 80TTA row the whole
                ' 10000 goes here. If the 80TTA amount exceeds the total, say 3000 against 2000,
                ' this row holds -1000.
                strsql = "Insert Into OthIncome(AssesseeNo,AY,MinorNo,strOthIncomeSource,OthIncome,OthIncTaxable) values(@AssesseeNo,@AY,@MinorNo,@strOthIncomeSource,@OthIncome,@OthIncTaxable)"
                If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                sprint = New SqlClient.SqlCommand(strsql, cnTPIT)
                sprint.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                sprint.Parameters.AddWithValue("AY", strAY)
                sprint.Parameters.AddWithValue("MinorNo", 0)
                sprint.Parameters.AddWithValue("strOthIncomeSource", "Other Income")
                sprint.Parameters.AddWithValue("OthIncome", Val(frmITR1.txtOtherIncome.Text) - dblSavaIntAmt)
                sprint.Parameters.AddWithValue("OthIncTaxable", Val(frmITR1.txtOtherIncome.Text) - dblSavaIntAmt)
                sprint.ExecuteNonQuery()

            ' Form 4 follows the same steps as form 1, reading its total from txtOtherIncom and
            ' its 80TTA amount from its own deduction grid.
            Case "4"
                'To save Other Sources Income
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNo.ToString & "' " & _
                                               " and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)

                ' As with form 1, a zero or unreadable total ends the save after the delete, with
                ' nothing inserted.
                If Val(frmITR4.txtOtherIncom.Text) = 0 Then Exit Sub
                Dim dblSavaIntAmt As Double
                Dim sprint As SqlClient.SqlCommand
                dblSavaIntAmt = 0
                ' Only the first row whose column 0 text is exactly 80TTA supplies the
                ' savings-interest figure.
                For intCnt As Short = 0 To CShort(frmITR4.sprDeduction_Sheet1.NonEmptyRowCount - 1)
                    If frmITR4.sprDeduction_Sheet1.Cells(intCnt, 0).Text = "80TTA" Then
                        dblSavaIntAmt = Val(frmITR4.sprDeduction_Sheet1.Cells(intCnt, 1).Value)
                        Exit For
                    End If
                Next

                ' The savings-interest row is inserted first and only for a positive amount, as in
                ' form 1.
                If dblSavaIntAmt > 0 Then
                    strsql = "Insert Into OthIncome(AssesseeNo,AY,MinorNo,strOthIncomeSource,OthIncome,OthIncTaxable) values(@AssesseeNo,@AY,@MinorNo,@strOthIncomeSource,@OthIncome,@OthIncTaxable)"
                    If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                    sprint = New SqlClient.SqlCommand(strsql, cnTPIT)
                    sprint.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    sprint.Parameters.AddWithValue("AY", strAY)
                    sprint.Parameters.AddWithValue("MinorNo", 0)
                    sprint.Parameters.AddWithValue("strOthIncomeSource", "Bank Saving A/c Interest")
                    sprint.Parameters.AddWithValue("OthIncome", dblSavaIntAmt)
                    sprint.Parameters.AddWithValue("OthIncTaxable", dblSavaIntAmt)
                    sprint.ExecuteNonQuery()
                End If

                ' Other Income gets the total minus the savings interest, the same split as for
                ' form 1.
                strsql = "Insert Into OthIncome(AssesseeNo,AY,MinorNo,strOthIncomeSource,OthIncome,OthIncTaxable) values(@AssesseeNo,@AY,@MinorNo,@strOthIncomeSource,@OthIncome,@OthIncTaxable)"
                If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                sprint = New SqlClient.SqlCommand(strsql, cnTPIT)
                sprint.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                sprint.Parameters.AddWithValue("AY", strAY)
                sprint.Parameters.AddWithValue("MinorNo", 0)
                sprint.Parameters.AddWithValue("strOthIncomeSource", "Other Income")
                sprint.Parameters.AddWithValue("OthIncome", Val(frmITR4.txtOtherIncom.Text) - dblSavaIntAmt)
                sprint.Parameters.AddWithValue("OthIncTaxable", Val(frmITR4.txtOtherIncom.Text) - dblSavaIntAmt)
                sprint.ExecuteNonQuery()

            ' Form 2 stores one row per non-zero income box and grid row, each with its own source
            ' label, instead of splitting a single total.
            Case "2"
                'To save Other Sources Income
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNo.ToString & "' " & _
                                               " and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)

                ' The total box only decides whether to continue. When it is zero nothing below
                ' runs, including the expense section, so stored expenses for this assessee and
                ' year stay as they were.
                If Val(frmITR2.txtIncomeFrmOthSrc.Text) = 0 Then Exit Sub
                strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNo.ToString & "' " & _
                                    " and AY='" & strAY.ToString & "' and MinorNo='0'"
                ' The table is loaded with the same filter right after the delete, so it arrives
                ' with the OthIncome columns and no rows for this assessee and year. It serves as
                ' the template for NewRow and as the batch later passed to UpdateDataSet.
                Dim dtIncSource As DataTable = GetTable(strsql)
                Dim drIncSource As DataRow
                Dim dblvalForTaxRefund As Double

                dblvalForTaxRefund = 0

                ' Each taxable box becomes a row with OthIncome and OthIncTaxable both set to the
                ' box value; a box that reads as 0 adds nothing.
                If Val(frmITR2.txtDividendsIncome.Text) <> 0 Then
                    drIncSource = dtIncSource.NewRow
                    drIncSource("AssesseeNo") = lnAssNo.ToString
                    drIncSource("AY") = strAY
                    drIncSource("MinorNo") = "0"
                    drIncSource("strOthIncomeSource") = "Other Dividend"
                    drIncSource("OthIncome") = Val(frmITR2.txtDividendsIncome.Text)
                    drIncSource("OthIncTaxable") = Val(frmITR2.txtDividendsIncome.Text)
                    dtIncSource.Rows.Add(drIncSource)
                End If

                ' Savings interest, fixed-deposit interest, refund interest and other interest
                ' each get their own row under a fixed description.
                If Val(frmITR2.txtOSbnksaving.Text) <> 0 Then
                    drIncSource = dtIncSource.NewRow
                    drIncSource("AssesseeNo") = lnAssNo.ToString
                    drIncSource("AY") = strAY
                    drIncSource("MinorNo") = "0"
                    drIncSource("strOthIncomeSource") = "Bank Saving A/c Interest"
                    drIncSource("OthIncome") = Val(frmITR2.txtOSbnksaving.Text)
                    drIncSource("OthIncTaxable") = Val(frmITR2.txtOSbnksaving.Text)
                    dtIncSource.Rows.Add(drIncSource)
                End If
                If Val(frmITR2.txtOSTermDeposit.Text) <> 0 Then
                    drIncSource = dtIncSource.NewRow
                    drIncSource("AssesseeNo") = lnAssNo.ToString
                    drIncSource("AY") = strAY
                    drIncSource("MinorNo") = "0"
                    drIncSource("strOthIncomeSource") = "Bank FDR Interest"
                    drIncSource("OthIncome") = Val(frmITR2.txtOSTermDeposit.Text)
                    drIncSource("OthIncTaxable") = Val(frmITR2.txtOSTermDeposit.Text)
                    dtIncSource.Rows.Add(drIncSource)
                End If
                If Val(frmITR2.txtOSTaxRefund.Text) <> 0 Then
                    drIncSource = dtIncSource.NewRow
                    drIncSource("AssesseeNo") = lnAssNo.ToString
                    drIncSource("AY") = strAY
                    drIncSource("MinorNo") = "0"
                    drIncSource("strOthIncomeSource") = "Interest on IT Refund"
                    drIncSource("OthIncome") = Val(frmITR2.txtOSTaxRefund.Text)
                    drIncSource("OthIncTaxable") = Val(frmITR2.txtOSTaxRefund.Text)
                    dtIncSource.Rows.Add(drIncSource)
                End If
                If Val(frmITR2.txtOSotherinterest.Text) <> 0 Then
                    drIncSource = dtIncSource.NewRow
                    drIncSource("AssesseeNo") = lnAssNo.ToString
                    drIncSource("AY") = strAY
                    drIncSource("MinorNo") = "0"
                    drIncSource("strOthIncomeSource") = "Interest on IT Refund"
                    drIncSource("OthIncome") = Val(frmITR2.txtOSotherinterest.Text)
                    drIncSource("OthIncTaxable") = Val(frmITR2.txtOSotherinterest.Text)
                    dtIncSource.Rows.Add(drIncSource)
                End If

                ' Rent income is stored as another other-sources row under its own description,
                ' fully taxable.
                If Val(frmITR2.txtRentalIncome.Text) <> 0 Then
                    drIncSource = dtIncSource.NewRow
                    drIncSource("AssesseeNo") = lnAssNo.ToString
                    drIncSource("AY") = strAY
                    drIncSource("MinorNo") = "0"
                    drIncSource("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                    drIncSource("OthIncome") = Val(frmITR2.txtRentalIncome.Text)
                    drIncSource("OthIncTaxable") = Val(frmITR2.txtRentalIncome.Text)
                    dtIncSource.Rows.Add(drIncSource)
                End If


                ' Each row of the other-sources grid with a non-zero amount in column 1 becomes a
                ' taxable row; rows whose amount reads as 0 are skipped.
                For intCnt As Short = 0 To CShort(frmITR2.sprOSOther_Sheet1.NonEmptyRowCount - 1)
                    If Val(frmITR2.sprOSOther_Sheet1.Cells(intCnt, 1).Value) <> 0 Then
                        drIncSource = dtIncSource.NewRow
                        drIncSource("AssesseeNo") = lnAssNo.ToString
                        drIncSource("AY") = strAY
                        drIncSource("MinorNo") = "0"
                        ' Two grid descriptions are mapped to the labels stored in OthIncome; any
                        ' other description is stored exactly as typed in column 0.
                        Select Case frmITR2.sprOSOther_Sheet1.Cells(intCnt, 0).Text
                            Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                drIncSource("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                            Case "115BBDA -Dividend income from domestic company"
                                drIncSource("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                            Case Else
                                drIncSource("strOthIncomeSource") = frmITR2.sprOSOther_Sheet1.Cells(intCnt, 0).Text
                        End Select
                        ' Column 1 supplies both the income and the taxable amount for these rows.
                        drIncSource("OthIncome") = Val(frmITR2.sprOSOther_Sheet1.Cells(intCnt, 1).Value)
                        drIncSource("OthIncTaxable") = Val(frmITR2.sprOSOther_Sheet1.Cells(intCnt, 1).Value)
                        dtIncSource.Rows.Add(drIncSource)
                    End If
                Next

                ' Exempt amounts are stored with the full amount in OthIncome, OthIncOthInfo set
                ' to Exempt and OthIncTaxable set to 0. They are recorded without adding to the
                ' taxable figure.
                If Val(frmITR2.txtInterestExmptIncome.Text) <> 0 Then
                    drIncSource = dtIncSource.NewRow
                    drIncSource("AssesseeNo") = lnAssNo.ToString
                    drIncSource("AY") = strAY
                    drIncSource("MinorNo") = "0"
                    drIncSource("strOthIncomeSource") = "Other Interest"
                    drIncSource("OthIncome") = Val(frmITR2.txtInterestExmptIncome.Text)
                    drIncSource("OthIncOthInfo") = "Exempt"
                    drIncSource("OthIncTaxable") = 0
                    dtIncSource.Rows.Add(drIncSource)
                End If
                If Val(frmITR2.txtDividendExmptIncome.Text) <> 0 Then
                    drIncSource = dtIncSource.NewRow
                    drIncSource("AssesseeNo") = lnAssNo.ToString
                    drIncSource("AY") = strAY
                    drIncSource("MinorNo") = "0"
                    drIncSource("strOthIncomeSource") = "Dividend"
                    drIncSource("OthIncome") = Val(frmITR2.txtDividendExmptIncome.Text)
                    drIncSource("OthIncOthInfo") = "Exempt"
                    drIncSource("OthIncTaxable") = 0
                    dtIncSource.Rows.Add(drIncSource)
                End If

                ' Unlike the grid above, every filled row of the exempt-details grid is added,
                ' even one whose column 0 amount reads as 0. Each is stored as exempt Other
                ' Income.
                For intCnt As Short = 0 To CShort(frmITR2.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1)
                    drIncSource = dtIncSource.NewRow
                    drIncSource("AssesseeNo") = lnAssNo.ToString
                    drIncSource("AY") = strAY
                    drIncSource("MinorNo") = "0"
                    drIncSource("strOthIncomeSource") = "Other Income"
                    drIncSource("OthIncome") = Val(frmITR2.sprOtherExemptDetails_Sheet1.Cells(intCnt, 0).Value)
                    drIncSource("OthIncOthInfo") = "Exempt"
                    drIncSource("OthIncTaxable") = 0
                    dtIncSource.Rows.Add(drIncSource)
                Next
                ' All rows built above are handed over together with the select that loaded the
                ' table. strsql must still hold that select at this point, because it is
                ' reassigned for the expense statements that follow.
                UpdateDataSet(strsql, dtIncSource)

                ''Save Deduction from Other Source
                strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
                                      " and AY='" & strAY.ToString & "'"
                ' Expense rows are replaced the same way as income rows: the delete for the year
                ' runs first, then only the non-zero amounts are inserted.
                RunSql(strsql)

                strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
                                    " and AY='" & strAY.ToString & "'"
                ' Each non-zero expense box becomes one row. The amount is written into the SQL
                ' text from Val, so a box holding 2500 gives the literal 2500 in the statement.
                If Val(frmITR2.txtExpensesSec57.Text) <> 0 Then
                    strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNo.ToString & _
                                            ",'" & strAY.ToString & "','Others'," & Val(frmITR2.txtExpensesSec57.Text).ToString & ")"
                    RunSql(strsql)
                End If
                ' Depreciation gets its own row under the description Depreciation, separate from
                ' the Others row.
                If Val(frmITR2.txtDepreciationSec57.Text) <> 0 Then
                    strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNo.ToString & _
                                            ",'" & strAY.ToString & "','Depreciation'," & Val(frmITR2.txtDepreciationSec57.Text).ToString & ")"
                    RunSql(strsql)
                End If
            ' Form 3 repeats the form 2 steps against frmITR3's boxes and grids, including the
            ' same exempt handling and expense rows.
            Case "3"
                'To save Other Sources Income
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNo.ToString & "' " & _
                                               " and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)
                ' A zero total ends the save after the delete, skipping both the income rows and
                ' the expense section.
                If Val(frmITR3.txtIncomeFrmOthSrc.Text) = 0 Then Exit Sub
                strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNo.ToString & "' " & _
                                    " and AY='" & strAY.ToString & "' and MinorNo='0'"
                ' As in form 2, the freshly queried table supplies the columns for new rows and is
                ' the batch passed to UpdateDataSet.
                Dim dtIncSource As DataTable = GetTable(strsql)
                Dim drIncSource As DataRow
                Dim dblvalForTaxRefund As Double

                dblvalForTaxRefund = 0
                ' Each non-zero box becomes a fully taxable row with OthIncome and OthIncTaxable
                ' equal to the box value.
                If Val(frmITR3.txtDividendsIncome.Text) <> 0 Then
                    drIncSource = dtIncSource.NewRow
                    drIncSource("AssesseeNo") = lnAssNo.ToString
                    drIncSource("AY") = strAY
                    drIncSource("MinorNo") = "0"
                    drIncSource("strOthIncomeSource") = "Other Dividend"
                    drIncSource("OthIncome") = Val(frmITR3.txtDividendsIncome.Text)
                    drIncSource("OthIncTaxable") = Val(frmITR3.txtDividendsIncome.Text)
                    dtIncSource.Rows.Add(drIncSource)
                End If
                If Val(frmITR3.txtOSbnksaving.Text) <> 0 Then
                    drIncSource = dtIncSource.NewRow
                    drIncSource("AssesseeNo") = lnAssNo.ToString
                    drIncSource("AY") = strAY
                    drIncSource("MinorNo") = "0"
                    drIncSource("strOthIncomeSource") = "Bank Saving A/c Interest"
                    drIncSource("OthIncome") = Val(frmITR3.txtOSbnksaving.Text)
                    drIncSource("OthIncTaxable") = Val(frmITR3.txtOSbnksaving.Text)
                    dtIncSource.Rows.Add(drIncSource)
                End If
                If Val(frmITR3.txtOSTermDeposit.Text) <> 0 Then
                    drIncSource = dtIncSource.NewRow
                    drIncSource("AssesseeNo") = lnAssNo.ToString
                    drIncSource("AY") = strAY
                    drIncSource("MinorNo") = "0"
                    drIncSource("strOthIncomeSource") = "Bank FDR Interest"
                    drIncSource("OthIncome") = Val(frmITR3.txtOSTermDeposit.Text)
                    drIncSource("OthIncTaxable") = Val(frmITR3.txtOSTermDeposit.Text)
                    dtIncSource.Rows.Add(drIncSource)
                End If
                If Val(frmITR3.txtOSTaxRefund.Text) <> 0 Then
                    drIncSource = dtIncSource.NewRow
                    drIncSource("AssesseeNo") = lnAssNo.ToString
                    drIncSource("AY") = strAY
                    drIncSource("MinorNo") = "0"
                    drIncSource("strOthIncomeSource") = "Interest on IT Refund"
                    drIncSource("OthIncome") = Val(frmITR3.txtOSTaxRefund.Text)
                    drIncSource("OthIncTaxable") = Val(frmITR3.txtOSTaxRefund.Text)
                    dtIncSource.Rows.Add(drIncSource)
                End If
                ' In this form the other-interest box is stored under the label Interest Income.
                If Val(frmITR3.txtOSotherinterest.Text) <> 0 Then
                    drIncSource = dtIncSource.NewRow
                    drIncSource("AssesseeNo") = lnAssNo.ToString
                    drIncSource("AY") = strAY
                    drIncSource("MinorNo") = "0"
                    drIncSource("strOthIncomeSource") = "Interest Income"
                    drIncSource("OthIncome") = Val(frmITR3.txtOSotherinterest.Text)
                    drIncSource("OthIncTaxable") = Val(frmITR3.txtOSotherinterest.Text)
                    dtIncSource.Rows.Add(drIncSource)
                End If
                If Val(frmITR3.txtRentalIncome.Text) <> 0 Then
                    drIncSource = dtIncSource.NewRow
                    drIncSource("AssesseeNo") = lnAssNo.ToString
                    drIncSource("AY") = strAY
                    drIncSource("MinorNo") = "0"
                    drIncSource("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                    drIncSource("OthIncome") = Val(frmITR3.txtRentalIncome.Text)
                    drIncSource("OthIncTaxable") = Val(frmITR3.txtRentalIncome.Text)
                    dtIncSource.Rows.Add(drIncSource)
                End If

                ' Grid rows with a zero or unreadable amount in column 1 are skipped; the rest
                ' become taxable rows.
                For intCnt As Short = 0 To CShort(frmITR3.sprOSOther_Sheet1.NonEmptyRowCount - 1)
                    If Val(frmITR3.sprOSOther_Sheet1.Cells(intCnt, 1).Value) <> 0 Then
                        drIncSource = dtIncSource.NewRow
                        drIncSource("AssesseeNo") = lnAssNo.ToString
                        drIncSource("AY") = strAY
                        drIncSource("MinorNo") = "0"
                        ' The same two descriptions are mapped as in form 2; others are kept as
                        ' typed.
                        Select Case frmITR3.sprOSOther_Sheet1.Cells(intCnt, 0).Text
                            Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                drIncSource("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                            Case "115BBDA -Dividend income from domestic company"
                                drIncSource("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                            Case Else
                                drIncSource("strOthIncomeSource") = frmITR3.sprOSOther_Sheet1.Cells(intCnt, 0).Text
                        End Select
                        drIncSource("OthIncome") = Val(frmITR3.sprOSOther_Sheet1.Cells(intCnt, 1).Value)
                        drIncSource("OthIncTaxable") = Val(frmITR3.sprOSOther_Sheet1.Cells(intCnt, 1).Value)
                        dtIncSource.Rows.Add(drIncSource)
                    End If
                Next

                ' Exempt interest and dividends keep their amount in OthIncome but carry 0 as the
                ' taxable figure and Exempt in OthIncOthInfo.
                If Val(frmITR3.txtInterestExmptIncome.Text) <> 0 Then
                    drIncSource = dtIncSource.NewRow
                    drIncSource("AssesseeNo") = lnAssNo.ToString
                    drIncSource("AY") = strAY
                    drIncSource("MinorNo") = "0"
                    drIncSource("strOthIncomeSource") = "Other Interest"
                    drIncSource("OthIncome") = Val(frmITR3.txtInterestExmptIncome.Text)
                    drIncSource("OthIncOthInfo") = "Exempt"
                    drIncSource("OthIncTaxable") = 0
                    dtIncSource.Rows.Add(drIncSource)
                End If
                If Val(frmITR3.txtDividendExmptIncome.Text) <> 0 Then
                    drIncSource = dtIncSource.NewRow
                    drIncSource("AssesseeNo") = lnAssNo.ToString
                    drIncSource("AY") = strAY
                    drIncSource("MinorNo") = "0"
                    drIncSource("strOthIncomeSource") = "Dividend"
                    drIncSource("OthIncome") = Val(frmITR3.txtDividendExmptIncome.Text)
                    drIncSource("OthIncOthInfo") = "Exempt"
                    drIncSource("OthIncTaxable") = 0
                    dtIncSource.Rows.Add(drIncSource)
                End If


                ' Every filled exempt-details row is added regardless of its amount.
                For intCnt As Short = 0 To CShort(frmITR3.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1)
                    drIncSource = dtIncSource.NewRow
                    drIncSource("AssesseeNo") = lnAssNo.ToString
                    drIncSource("AY") = strAY
                    drIncSource("MinorNo") = "0"
                    drIncSource("strOthIncomeSource") = "Other Income"
                    drIncSource("OthIncome") = Val(frmITR3.sprOtherExemptDetails_Sheet1.Cells(intCnt, 0).Value)
                    drIncSource("OthIncOthInfo") = "Exempt"
                    drIncSource("OthIncTaxable") = 0
                    dtIncSource.Rows.Add(drIncSource)
                Next

                ' strsql still holds the OthIncome select here, which is why the expense
                ' statements come after this call.
                UpdateDataSet(strsql, dtIncSource)

                ''Save Deduction from Other Source
                strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
                                      " and AY='" & strAY.ToString & "'"
                ' The stored expenses for the year are cleared before the non-zero expense boxes
                ' are written back.
                RunSql(strsql)

                strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
                                    " and AY='" & strAY.ToString & "'"
                ' The Others and Depreciation amounts each become a row only when non-zero, so a
                ' zero box leaves no expense row after the delete above.
                If Val(frmITR3.txtExpensesSec57.Text) <> 0 Then
                    strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNo.ToString & _
                                            ",'" & strAY.ToString & "','Others'," & Val(frmITR3.txtExpensesSec57.Text).ToString & ")"
                    RunSql(strsql)
                End If
                If Val(frmITR3.txtDepreciationSec57.Text) <> 0 Then
                    strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNo.ToString & _
                                            ",'" & strAY.ToString & "','Depreciation'," & Val(frmITR3.txtDepreciationSec57.Text).ToString & ")"
                    RunSql(strsql)
                End If
        End Select
    End Sub

End Class
