' Saves the "other sources" income of one assessee for the current assessment year from whichever
' return form is open into the OthIncome table. It also saves section 57 expenses for forms 2 and
' 3. Every branch first deletes the stored MinorNo 0 rows and then writes fresh ones, so each save
' fully replaces what was there. Forms 1 and 4 insert rows one at a time with parameterised
' commands on cnTPITMysql. Forms 2 and 3 build rows in a DataTable and pass it to UpdateDataSet,
' then write expenses through RunSql. All branches share the strsql and strAY fields with the rest
' of the class.
Option Strict Off
Option Explicit On

Imports MySql.Data.MySqlClient
Partial Public Class clsSaveMysqlData


    ''' <summary>
    ''' ITRName picks the form whose controls are read. lnAssNo keys the rows written, and strAY
    ''' supplies the year. An ITRName other than "1" to "4" matches no Case, so nothing is deleted
    ''' or written.
    ''' </summary>
    Private Sub SaveOS(ByVal ITRName As String, ByVal lnAssNo As Int64)

        ' Each Case reads a different form, but all follow the same order: delete, check for a
        ' zero total, build rows, write.
        Select Case ITRName
            Case "1"
                Dim dblSavingBank As Double
                ' Only rows with MinorNo 0 for this assessee and year are removed, so rows stored
                ' under other MinorNo values survive the save. The delete runs before the zero
                ' check below, so a blank total still clears earlier data.
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNo.ToString & "' " & _
                " and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)
                ' Val gives 0 for a blank or non-numeric box, so an empty total leaves the table
                ' with no MinorNo 0 rows and stops here.
                If Val(frmITR1.txtOtherIncome.Text) = 0 Then Exit Sub
                dblSavingBank = 0
                ' Scans only the non-empty deduction rows and takes the amount from the first row
                ' labelled "80TTA". If no row has that label, the amount stays 0.
                For i As Short = 0 To frmITR1.sprDeduction_Sheet1.NonEmptyRowCount - 1
                    If frmITR1.sprDeduction_Sheet1.Cells(i, 0).Text = "80TTA" Then
                        ' Column 1 holds the amount. Val turns an empty or non-numeric cell into
                        ' 0, and a 0 here means no savings row is written.
                        dblSavingBank = Val(frmITR1.sprDeduction_Sheet1.Cells(i, 1).Value)
                        Exit For
                    End If
                Next
                ' A separate savings-interest row is written only when the 80TTA amount is
                ' positive. In that case the remaining income row below is reduced by the same
                ' amount.
                If dblSavingBank > 0 Then
                    strsql = "Insert Into OthIncome(AssesseeNo,AY,MinorNo,strOthIncomeSource,OthIncome,OthIncTaxable)" & _
                    " values(@AssesseeNo,@AY,@MinorNo,@strOthIncomeSource,@OthIncome,@OthIncTaxable)"
                    ' Opens the shared connection only when it is not already open. The command
                    ' must have an open connection before ExecuteNonQuery is called.
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    Dim MysqlCommand As New MySqlCommand(strsql, cnTPITMysql)
                    MysqlCommand.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    MysqlCommand.Parameters.AddWithValue("AY", strAY)
                    MysqlCommand.Parameters.AddWithValue("MinorNo", 0)
                    MysqlCommand.Parameters.AddWithValue("strOthIncomeSource", "Bank Saving A/c Interest")
                    MysqlCommand.Parameters.AddWithValue("OthIncome", dblSavingBank)
                    MysqlCommand.Parameters.AddWithValue("OthIncTaxable", dblSavingBank)
                    MysqlCommand.ExecuteNonQuery()
                End If
                
                ' The "Other Income" row is always written once the total is non-zero. It holds
                ' the total less the savings amount. For example, a total of 15000 with an 80TTA
                ' row of 4000 stores 4000 as savings interest and 11000 as other income. A total
                ' of 4000 with 4000 in 80TTA stores a 0 row here.
                strsql = "Insert Into OthIncome(AssesseeNo,AY,MinorNo,strOthIncomeSource,OthIncome,OthIncTaxable)" & _
                " values(@AssesseeNo,@AY,@MinorNo,@strOthIncomeSource,@OthIncome,@OthIncTaxable)"
                If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                Dim MysqlCommand1 As New MySqlCommand(strsql, cnTPITMysql)
                MysqlCommand1.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                MysqlCommand1.Parameters.AddWithValue("AY", strAY)
                MysqlCommand1.Parameters.AddWithValue("MinorNo", 0)
                MysqlCommand1.Parameters.AddWithValue("strOthIncomeSource", "Other Income")
                ' The gross and taxable columns get the same value, so none of this income is
                ' treated as exempt.
                MysqlCommand1.Parameters.AddWithValue("OthIncome", Val(frmITR1.txtOtherIncome.Text) - dblSavingBank)
                MysqlCommand1.Parameters.AddWithValue("OthIncTaxable", Val(frmITR1.txtOtherIncome.Text) - dblSavingBank)
                MysqlCommand1.ExecuteNonQuery()

            ' Follows the same steps as form 1, but the total comes from frmITR4.txtOtherIncom and
            ' the deduction grid of frmITR4.
            Case "4"
                Dim dblSavingBank As Double
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNo.ToString & "' " & _
                " and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)
                ' As in form 1, an empty total ends the save right after the old rows are deleted.
                If Val(frmITR4.txtOtherIncom.Text) = 0 Then Exit Sub
                dblSavingBank = 0
                For i As Short = 0 To frmITR4.sprDeduction_Sheet1.NonEmptyRowCount - 1
                    If frmITR4.sprDeduction_Sheet1.Cells(i, 0).Text = "80TTA" Then
                        dblSavingBank = Val(frmITR4.sprDeduction_Sheet1.Cells(i, 1).Value)
                        Exit For
                    End If
                Next
                If dblSavingBank > 0 Then
                    strsql = "Insert Into OthIncome(AssesseeNo,AY,MinorNo,strOthIncomeSource,OthIncome,OthIncTaxable)" & _
                    " values(@AssesseeNo,@AY,@MinorNo,@strOthIncomeSource,@OthIncome,@OthIncTaxable)"
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    Dim MysqlCommand2 As New MySqlCommand(strsql, cnTPITMysql)
                    MysqlCommand2.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    MysqlCommand2.Parameters.AddWithValue("AY", strAY)
                    MysqlCommand2.Parameters.AddWithValue("MinorNo", 0)
                    MysqlCommand2.Parameters.AddWithValue("strOthIncomeSource", "Bank Saving A/c Interest")
                    MysqlCommand2.Parameters.AddWithValue("OthIncome", dblSavingBank)
                    MysqlCommand2.Parameters.AddWithValue("OthIncTaxable", dblSavingBank)
                    MysqlCommand2.ExecuteNonQuery()
                End If

                ' Stores the remainder after the savings interest, calculated the same way as in
                ' form 1 (for example, 15000 less 4000 gives 11000).
                strsql = "Insert Into OthIncome(AssesseeNo,AY,MinorNo,strOthIncomeSource,OthIncome,OthIncTaxable)" & _
                " values(@AssesseeNo,@AY,@MinorNo,@strOthIncomeSource,@OthIncome,@OthIncTaxable)"
                If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                Dim MysqlCommand3 As New MySqlCommand(strsql, cnTPITMysql)
                MysqlCommand3.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                MysqlCommand3.Parameters.AddWithValue("AY", strAY)
                MysqlCommand3.Parameters.AddWithValue("MinorNo", 0)
                MysqlCommand3.Parameters.AddWithValue("strOthIncomeSource", "Other Income")
                MysqlCommand3.Parameters.AddWithValue("OthIncome", Val(frmITR4.txtOtherIncom.Text) - dblSavingBank)
                MysqlCommand3.Parameters.AddWithValue("OthIncTaxable", Val(frmITR4.txtOtherIncom.Text) - dblSavingBank)
                MysqlCommand3.ExecuteNonQuery()


            ' Form 2 splits income into one row per non-zero source box and grid row instead of
            ' two fixed rows. It also saves section 57 expenses.
            Case "2"
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNo.ToString & "' " & _
                " and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)
                ' Exiting here skips the expense delete further down, so expense rows from an
                ' earlier save stay in place when the total is zero.
                If Val(frmITR2.txtIncomeFrmOthSrc.Text) = 0 Then Exit Sub
                ' The select runs just after the delete, so it returns no rows. It supplies the
                ' OthIncome column layout that the new rows are built on, and the same text is
                ' later passed to UpdateDataSet.
                strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNo.ToString & "' " & _
                " and AY='" & strAY.ToString & "' and MinorNo='0'"
                Dim dtOS As DataTable = GetTable(strsql)
                Dim dr As DataRow
                Dim dblOtherIncmFrmOthSrc As Double = 0
                ' Each source box below adds a row only when its value is non-zero. The gross and
                ' taxable columns are both set to the entered amount.
                If Val(frmITR2.txtDividendsIncome.Text) <> 0 Then
                    dr = dtOS.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    dr("MinorNo") = "0"
                    dr("strOthIncomeSource") = "Other Dividend"
                    dr("OthIncome") = Val(frmITR2.txtDividendsIncome.Text)
                    dr("OthIncTaxable") = Val(frmITR2.txtDividendsIncome.Text)
                    dtOS.Rows.Add(dr)
                End If

                If Val(frmITR2.txtOSbnksaving.Text) <> 0 Then
                    dr = dtOS.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    dr("MinorNo") = "0"
                    dr("strOthIncomeSource") = "Bank Saving A/c Interest"
                    dr("OthIncome") = Val(frmITR2.txtOSbnksaving.Text)
                    dr("OthIncTaxable") = Val(frmITR2.txtOSbnksaving.Text)
                    dtOS.Rows.Add(dr)
                End If

                If Val(frmITR2.txtOSTermDeposit.Text) <> 0 Then
                    dr = dtOS.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    dr("MinorNo") = "0"
                    dr("strOthIncomeSource") = "Bank FDR Interest"
                    dr("OthIncome") = Val(frmITR2.txtOSTermDeposit.Text)
                    dr("OthIncTaxable") = Val(frmITR2.txtOSTermDeposit.Text)
                    dtOS.Rows.Add(dr)
                End If

                If Val(frmITR2.txtOSTaxRefund.Text) <> 0 Then
                    dr = dtOS.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    dr("MinorNo") = "0"
                    dr("strOthIncomeSource") = "Interest on IT Refund"
                    dr("OthIncome") = Val(frmITR2.txtOSTaxRefund.Text)
                    dr("OthIncTaxable") = Val(frmITR2.txtOSTaxRefund.Text)
                    dtOS.Rows.Add(dr)
                End If
                If Val(frmITR2.txtOSotherinterest.Text) <> 0 Then
                    dr = dtOS.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    dr("MinorNo") = "0"
                    dr("strOthIncomeSource") = "Interest on IT Refund"
                    dr("OthIncome") = Val(frmITR2.txtOSotherinterest.Text)
                    dr("OthIncTaxable") = Val(frmITR2.txtOSotherinterest.Text)
                    dtOS.Rows.Add(dr)
                End If
                ' Rental income entered on this form is stored as an other-sources row under a
                ' fixed description.
                If Val(frmITR2.txtRentalIncome.Text) <> 0 Then
                    dr = dtOS.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    dr("MinorNo") = "0"
                    dr("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                    dr("OthIncome") = Val(frmITR2.txtRentalIncome.Text)
                    dr("OthIncTaxable") = Val(frmITR2.txtRentalIncome.Text)
                    dtOS.Rows.Add(dr)
                End If


                ' Each non-empty row of the other-sources grid becomes its own row. Column 0 holds
                ' the description and column 1 the amount.
                For i As Short = 0 To frmITR2.sprOSOther_Sheet1.NonEmptyRowCount - 1
                    ' Rows whose amount is blank or 0 are skipped, so a described line with no
                    ' amount is not saved.
                    If Val(frmITR2.sprOSOther_Sheet1.Cells(i, 1).Value) = 0 Then Continue For
                    dr = dtOS.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    dr("MinorNo") = "0"
                    ' Two grid descriptions are changed to the wording stored in OthIncome. Any
                    ' other description is stored exactly as typed.
                    Select Case frmITR2.sprOSOther_Sheet1.Cells(i, 0).Text
                        Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                            dr("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                        Case "115BBDA -Dividend income from domestic company"
                            dr("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                        Case Else
                            dr("strOthIncomeSource") = frmITR2.sprOSOther_Sheet1.Cells(i, 0).Text
                    End Select
                    dr("OthIncome") = Val(frmITR2.sprOSOther_Sheet1.Cells(i, 1).Value)
                    dr("OthIncTaxable") = Val(frmITR2.sprOSOther_Sheet1.Cells(i, 1).Value)
                    dtOS.Rows.Add(dr)
                Next
                ' The exempt rows that follow keep the entered amount in OthIncome, set
                ' OthIncTaxable to 0 and mark OthIncOthInfo as "Exempt". This lets them be told
                ' apart from taxable rows with the same description.
                If Val(frmITR2.txtInterestExmptIncome.Text) <> 0 Then
                    dr = dtOS.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    dr("MinorNo") = "0"
                    dr("strOthIncomeSource") = "Other Interest"
                    dr("OthIncome") = Val(frmITR2.txtInterestExmptIncome.Text)
                    dr("OthIncOthInfo") = "Exempt"
                    dr("OthIncTaxable") = 0
                    dtOS.Rows.Add(dr)
                End If

                If Val(frmITR2.txtDividendExmptIncome.Text) <> 0 Then
                    dr = dtOS.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    dr("MinorNo") = "0"
                    dr("strOthIncomeSource") = "Dividend"
                    dr("OthIncome") = Val(frmITR2.txtDividendExmptIncome.Text)
                    dr("OthIncOthInfo") = "Exempt"
                    dr("OthIncTaxable") = 0
                    dtOS.Rows.Add(dr)
                End If

                ' Unlike the grid above, this loop has no zero check, so every non-empty row is
                ' added even if its amount is 0. All rows get the fixed description "Other
                ' Income".
                For i As Short = 0 To frmITR2.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                    dr = dtOS.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    dr("MinorNo") = "0"
                    dr("strOthIncomeSource") = "Other Income"
                    dr("OthIncome") = Val(frmITR2.sprOtherExemptDetails_Sheet1.Cells(i, 0).Value)
                    dr("OthIncOthInfo") = "Exempt"
                    dr("OthIncTaxable") = 0
                    dtOS.Rows.Add(dr)
                Next
                ' Hands the select text and the table holding the new rows to UpdateDataSet. No
                ' OthIncome rows for form 2 are written before this call.
                UpdateDataSet(strsql, dtOS)


                ' The expense delete and select use intAssesseeNo, while the inserts below use
                ' lnAssNo. The delete has no MinorNo filter. The select text set just after is
                ' replaced before it is used.
                strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
            " and AY='" & strAY.ToString & "'" : RunSql(strsql)
                strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
              " and AY='" & strAY.ToString & "'"
                ' Each expense is inserted only when its box is non-zero. The amount comes from
                ' Val and is converted to text inside the SQL, so a blank box writes no row.
                If Val(frmITR2.txtExpensesSec57.Text) <> 0 Then
                    ' "Others" holds the general section 57 expenses, and the next insert stores
                    ' depreciation as its own row.
                    strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount)" _
                    & " values(" & lnAssNo.ToString & ",'" & strAY.ToString & "','Others'," & Val(frmITR2.txtExpensesSec57.Text).ToString & ")"
                    RunSql(strsql)
                End If
                If Val(frmITR2.txtDepreciationSec57.Text) <> 0 Then
                    strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount)" _
                    & " values(" & lnAssNo.ToString & ",'" & strAY.ToString & "','Depreciation'," & Val(frmITR2.txtDepreciationSec57.Text).ToString & ")"
                    RunSql(strsql)
                End If
            ' Follows the same steps as form 2, reading the matching controls on frmITR3.
            Case "3"
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNo.ToString & "' " & _
                " and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)
                ' A zero total ends the save after the delete, which leaves this form's expense
                ' rows untouched, as in form 2.
                If Val(frmITR3.txtIncomeFrmOthSrc.Text) = 0 Then Exit Sub
                strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNo.ToString & "' " & _
                " and AY='" & strAY.ToString & "' and MinorNo='0'"
                ' As in form 2, the table comes back empty after the delete and only provides the
                ' columns for the rows added below.
                Dim dtOS As DataTable = GetTable(strsql)
                Dim dr As DataRow
                Dim dblOtherIncmFrmOthSrc As Double = 0
                If Val(frmITR3.txtDividendsIncome.Text) <> 0 Then
                    dr = dtOS.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    dr("MinorNo") = "0"
                    dr("strOthIncomeSource") = "Other Dividend"
                    dr("OthIncome") = Val(frmITR3.txtDividendsIncome.Text)
                    dr("OthIncTaxable") = Val(frmITR3.txtDividendsIncome.Text)
                    dtOS.Rows.Add(dr)
                End If

                If Val(frmITR3.txtOSbnksaving.Text) <> 0 Then
                    dr = dtOS.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    dr("MinorNo") = "0"
                    dr("strOthIncomeSource") = "Bank Saving A/c Interest"
                    dr("OthIncome") = Val(frmITR3.txtOSbnksaving.Text)
                    dr("OthIncTaxable") = Val(frmITR3.txtOSbnksaving.Text)
                    dtOS.Rows.Add(dr)
                End If

                If Val(frmITR3.txtOSTermDeposit.Text) <> 0 Then
                    dr = dtOS.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    dr("MinorNo") = "0"
                    dr("strOthIncomeSource") = "Bank FDR Interest"
                    dr("OthIncome") = Val(frmITR3.txtOSTermDeposit.Text)
                    dr("OthIncTaxable") = Val(frmITR3.txtOSTermDeposit.Text)
                    dtOS.Rows.Add(dr)
                End If

                If Val(frmITR3.txtOSTaxRefund.Text) <> 0 Then
                    dr = dtOS.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    dr("MinorNo") = "0"
                    dr("strOthIncomeSource") = "Interest on IT Refund"
                    dr("OthIncome") = Val(frmITR3.txtOSTaxRefund.Text)
                    dr("OthIncTaxable") = Val(frmITR3.txtOSTaxRefund.Text)
                    dtOS.Rows.Add(dr)
                End If
                ' On this form the other-interest box is stored under the description "Interest
                ' Income".
                If Val(frmITR3.txtOSotherinterest.Text) <> 0 Then
                    dr = dtOS.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    dr("MinorNo") = "0"
                    dr("strOthIncomeSource") = "Interest Income"
                    dr("OthIncome") = Val(frmITR3.txtOSotherinterest.Text)
                    dr("OthIncTaxable") = Val(frmITR3.txtOSotherinterest.Text)
                    dtOS.Rows.Add(dr)
                End If
                If Val(frmITR3.txtRentalIncome.Text) <> 0 Then
                    dr = dtOS.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    dr("MinorNo") = "0"
                    dr("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                    dr("OthIncome") = Val(frmITR3.txtRentalIncome.Text)
                    dr("OthIncTaxable") = Val(frmITR3.txtRentalIncome.Text)
                    dtOS.Rows.Add(dr)
                End If


                ' Grid rows with an amount of 0 are skipped. The two 115BB-style descriptions are
                ' renamed the same way as in form 2.
                For i As Short = 0 To frmITR3.sprOSOther_Sheet1.NonEmptyRowCount - 1
                    If Val(frmITR3.sprOSOther_Sheet1.Cells(i, 1).Value) = 0 Then Continue For
                    dr = dtOS.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    dr("MinorNo") = "0"
                    Select Case frmITR3.sprOSOther_Sheet1.Cells(i, 0).Text
                        Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                            dr("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                        Case "115BBDA -Dividend income from domestic company"
                            dr("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                        Case Else
                            dr("strOthIncomeSource") = frmITR3.sprOSOther_Sheet1.Cells(i, 0).Text
                    End Select
                    dr("OthIncome") = Val(frmITR3.sprOSOther_Sheet1.Cells(i, 1).Value)
                    dr("OthIncTaxable") = Val(frmITR3.sprOSOther_Sheet1.Cells(i, 1).Value)
                    dtOS.Rows.Add(dr)
                Next
                ' Exempt interest keeps its gross amount and gets a taxable amount of 0, matching
                ' the form 2 handling.
                If Val(frmITR3.txtInterestExmptIncome.Text) <> 0 Then
                    dr = dtOS.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    dr("MinorNo") = "0"
                    dr("strOthIncomeSource") = "Other Interest"
                    dr("OthIncome") = Val(frmITR3.txtInterestExmptIncome.Text)
                    dr("OthIncOthInfo") = "Exempt"
                    dr("OthIncTaxable") = 0
                    dtOS.Rows.Add(dr)
                End If

                If Val(frmITR3.txtDividendExmptIncome.Text) <> 0 Then
                    dr = dtOS.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    dr("MinorNo") = "0"
                    dr("strOthIncomeSource") = "Dividend"
                    dr("OthIncome") = Val(frmITR3.txtDividendExmptIncome.Text)
                    dr("OthIncOthInfo") = "Exempt"
                    dr("OthIncTaxable") = 0
                    dtOS.Rows.Add(dr)
                End If

                ' Every non-empty exempt-detail row is added with its column 0 amount, with no
                ' zero check.
                For i As Short = 0 To frmITR3.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                    dr = dtOS.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    dr("MinorNo") = "0"
                    dr("strOthIncomeSource") = "Other Income"
                    dr("OthIncome") = Val(frmITR3.sprOtherExemptDetails_Sheet1.Cells(i, 0).Value)
                    dr("OthIncOthInfo") = "Exempt"
                    dr("OthIncTaxable") = 0
                    dtOS.Rows.Add(dr)
                Next
                ' Writes all the OthIncome rows collected for form 3 in one call, using the select
                ' text the table was built from.
                UpdateDataSet(strsql, dtOS)


                ' Removes the form 3 expense rows matching intAssesseeNo and the year before the
                ' two conditional inserts below.
                strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
            " and AY='" & strAY.ToString & "'" : RunSql(strsql)
                strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
              " and AY='" & strAY.ToString & "'"
                ' A non-zero expense box adds an "Others" row and a non-zero depreciation box adds
                ' a "Depreciation" row. For example, 2500 and 0 produce a single "Others" row of
                ' 2500.
                If Val(frmITR3.txtExpensesSec57.Text) <> 0 Then
                    strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount)" _
                    & " values(" & lnAssNo.ToString & ",'" & strAY.ToString & "','Others'," & Val(frmITR3.txtExpensesSec57.Text).ToString & ")"
                    RunSql(strsql)
                End If
                If Val(frmITR3.txtDepreciationSec57.Text) <> 0 Then
                    strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount)" _
                    & " values(" & lnAssNo.ToString & ",'" & strAY.ToString & "','Depreciation'," & Val(frmITR3.txtDepreciationSec57.Text).ToString & ")"
                    RunSql(strsql)
                End If

        End Select
    End Sub


End Class
