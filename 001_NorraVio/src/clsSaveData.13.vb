' Saves the "income from other sources" figures from the open ITR entry form into the OthIncome
' table, and for most forms also the two expense amounts into OthIncomeCommonExpenses. For each
' form the flow is the same. Existing OthIncome rows for the assessee, the year held in strAY and
' MinorNo 0 are deleted first. If the form's total box is non-zero, a matching select supplies an
' empty table whose columns are used for new rows. One row is added per non-zero text box or per
' grid line. The table is then handed back, with that same select text, to UpdateDataSet. The
' shared strsql field is overwritten step by step, so the order of assignments and calls matters.
Imports AxFDF
Imports System.Windows.Forms
Imports System.Data
Imports Word = Microsoft.Office.Interop.Word
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.IE
Imports OpenQA.Selenium.Support.UI
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports NorraVio.clsGenerateITRXML

Partial Public Class clsSaveData
    ''' <summary>
    ''' Replaces the assessee's other-source income rows for the year in strAY from whichever form
    ''' ITRName selects, and for every value except "1" and "4" also the expense rows. Nothing is
    ''' returned. Only the values "1" to "7" are handled, so any other ITRName leaves both tables
    ''' untouched. lnAssNoNew is written as its decimal text into AssesseeNo, and each row also
    ''' carries strAY and MinorNo 0.
    ''' </summary>
    Private Sub SaveOS2019(ITRName As String, lnAssNoNew As Int64)
        ' Each Case starts with an unconditional delete. A form whose total is zero therefore ends
        ' with no OthIncome rows for this assessee, year and MinorNo 0, rather than keeping the
        ' older ones.
        Select Case ITRName
            Case "1"

                ' The delete comes before any check of the form, so re-saving never leaves
                ' duplicates. Rows for other MinorNo values are outside this filter and survive.
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                Call RunSql(strsql)
                ' Val reads the leading number in the text and gives 0 for blank or non-numeric
                ' text. For example, Val("") and Val("abc") are 0 and skip all row building, while
                ' Val("12500") is 12500 and lets it run.
                If (Val(frmITR1_19.txtOtherIncome.Text) <> 0) Then
                    strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                    ' This select uses the same filter as the delete just above, so it is expected
                    ' to come back empty. Its table supplies the OthIncome column layout for
                    ' NewRow, and the same query text is later passed to UpdateDataSet with this
                    ' table.
                    Dim dtOIsave As DataTable = GetTable(strsql)
                    ' One DataRow variable is reused for every record. Each pass calls NewRow
                    ' before setting fields, so no earlier row is changed after it has been added.
                    Dim drOIsave As DataRow
                    Dim dedFamPension As Double = 0
                    ' The loop covers rows 0 to NonEmptyRowCount minus 1 of the other-sources
                    ' grid. Every row in that range becomes a record, including rows whose amount
                    ' is zero, because this form has no zero-amount filter. The Int16 counter
                    ' limits the loop to 32767 rows.
                    For i As Int16 = 0 To frmITR1_19.sprOS_Sheet1.NonEmptyRowCount - 1
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = 0
                        ' Reset on every row so that the deduction is subtracted only on a "FAP"
                        ' row. Without the reset, rows after a family-pension row would also lose
                        ' that amount from their taxable figure.
                        dedFamPension = 0
                        ' Column 0 holds a short code. The four known codes are stored as fixed
                        ' descriptive labels, and any other code falls to Case Else, which stores
                        ' the free text typed in column 1.
                        Select Case frmITR1_19.sprOS_Sheet1.Cells(i, 0).Value
                            Case "SAV"
                                drOIsave("strOthIncomeSource") = "Bank Saving A/c Interest"
                            Case "IFD"
                                drOIsave("strOthIncomeSource") = "Bank FDR Interest"
                            Case "TAX"
                                drOIsave("strOthIncomeSource") = "Interest on IT Refund"
                            Case "FAP"
                                drOIsave("strOthIncomeSource") = "Family Pension"
                                ' Only the family-pension row takes the deduction from
                                ' txtDed57iia. If the grid has two "FAP" rows, each of them
                                ' subtracts the full box value.
                                dedFamPension = Val(frmITR1_19.txtDed57iia.Text)
                            Case Else
                                ' Rows without a recognized code keep whatever description the
                                ' user entered, so this column can hold any text.
                                drOIsave("strOthIncomeSource") = frmITR1_19.sprOS_Sheet1.Cells(i, 1).Text
                        End Select
                        ' The gross amount comes from column 2. A blank or non-numeric cell
                        ' becomes 0 through Val.
                        drOIsave("OthIncome") = Val(frmITR1_19.sprOS_Sheet1.Cells(i, 2).Value)
                        ' For example, a FAP row of 60000 with txtDed57iia at 15000 stores
                        ' OthIncome 60000 and OthIncTaxable 45000. A SAV row of 8000 stores 8000
                        ' in both fields, because dedFamPension was reset to 0. A deduction larger
                        ' than the amount gives a negative taxable value, since nothing clamps it.
                        drOIsave("OthIncTaxable") = Val(frmITR1_19.sprOS_Sheet1.Cells(i, 2).Value) - dedFamPension
                        dtOIsave.Rows.Add(drOIsave)
                    Next

                    ' The exempt-income grid is appended to the same table, so taxable and exempt
                    ' rows for this assessee and year share one OthIncome table. They are told
                    ' apart only by the OthIncOthInfo tag set below.
                    For j As Int16 = 0 To frmITR1_19.sprExemptIncome_Sheet1.NonEmptyRowCount - 1
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = 0
                        ' "AGRI" maps to a fixed label. The comparison is an exact, case-sensitive
                        ' string match on the cell value.
                        If frmITR1_19.sprExemptIncome_Sheet1.Cells(j, 0).Value = "AGRI" Then
                            drOIsave("strOthIncomeSource") = "Agricultural Income"
                        Else
                            ' For code "OTH" the description typed in column 1 is stored. Any
                            ' other code stores column 0's own text. IIf evaluates both cell reads
                            ' before choosing.
                            drOIsave("strOthIncomeSource") = IIf(frmITR1_19.sprExemptIncome_Sheet1.Cells(j, 0).Value = "OTH", frmITR1_19.sprExemptIncome_Sheet1.Cells(j, 1).Text, frmITR1_19.sprExemptIncome_Sheet1.Cells(j, 0).Text)
                        End If
                        ' The exempt amount comes from column 2, as in the taxable grid.
                        ' OthIncTaxable is not assigned for these rows, so it keeps the column's
                        ' default.
                        drOIsave("OthIncome") = Val(frmITR1_19.sprExemptIncome_Sheet1.Cells(j, 2).Value)
                        ' This form writes the uppercase tag, while the forms handled by cases
                        ' "2", "3", "6" and "5" write "Exempt". Code that filters this column sees
                        ' both spellings.
                        drOIsave("OthIncOthInfo") = "EXEMPT"
                        dtOIsave.Rows.Add(drOIsave)
                    Next
                    ' strsql still holds the select text at this point, and UpdateDataSet receives
                    ' it together with a table that contains only newly added rows.
                    UpdateDataSet(strsql, dtOIsave)
                End If
            ' This case reads frmITR1_19, the same form and controls as case "1", and repeats its
            ' steps exactly. A change to either case has to be mirrored in the other to keep the
            ' two in step.
            Case "4"
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                Call RunSql(strsql)
                ' This uses the same total-income gate as case "1". A zero total on frmITR1_19
                ' leaves the OthIncome rows deleted and writes nothing.
                If (Val(frmITR1_19.txtOtherIncome.Text) <> 0) Then
                    strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                    Dim dtOIsave As DataTable = GetTable(strsql)
                    Dim drOIsave As DataRow
                    Dim dedFamPension As Double = 0
                    ' Each non-empty row of the other-sources grid becomes a record, and codes
                    ' SAV, IFD, TAX and FAP map to fixed labels, as in case "1".
                    For i As Int16 = 0 To frmITR1_19.sprOS_Sheet1.NonEmptyRowCount - 1
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = 0
                        ' This is cleared per row so the family-pension deduction from txtDed57iia
                        ' is taken only from FAP rows.
                        dedFamPension = 0
                        Select Case frmITR1_19.sprOS_Sheet1.Cells(i, 0).Value
                            Case "SAV"
                                drOIsave("strOthIncomeSource") = "Bank Saving A/c Interest"
                            Case "IFD"
                                drOIsave("strOthIncomeSource") = "Bank FDR Interest"
                            Case "TAX"
                                drOIsave("strOthIncomeSource") = "Interest on IT Refund"
                            Case "FAP"
                                drOIsave("strOthIncomeSource") = "Family Pension"
                                dedFamPension = Val(frmITR1_19.txtDed57iia.Text)
                            Case Else
                                drOIsave("strOthIncomeSource") = frmITR1_19.sprOS_Sheet1.Cells(i, 1).Text
                        End Select
                        drOIsave("OthIncome") = Val(frmITR1_19.sprOS_Sheet1.Cells(i, 2).Value)
                        ' The taxable value is the gross amount minus dedFamPension. For example,
                        ' an IFD row of 20000 stores 20000 taxable, and a FAP row of 50000 with a
                        ' 15000 deduction stores 35000.
                        drOIsave("OthIncTaxable") = Val(frmITR1_19.sprOS_Sheet1.Cells(i, 2).Value) - dedFamPension
                        dtOIsave.Rows.Add(drOIsave)
                    Next

                    ' The exempt grid rows are appended with the uppercase "EXEMPT" tag. As in
                    ' case "1", OthIncTaxable is left unset.
                    For j As Int16 = 0 To frmITR1_19.sprExemptIncome_Sheet1.NonEmptyRowCount - 1
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = 0
                        If frmITR1_19.sprExemptIncome_Sheet1.Cells(j, 0).Value = "AGRI" Then
                            drOIsave("strOthIncomeSource") = "Agricultural Income"
                        Else
                            drOIsave("strOthIncomeSource") = IIf(frmITR1_19.sprExemptIncome_Sheet1.Cells(j, 0).Value = "OTH", frmITR1_19.sprExemptIncome_Sheet1.Cells(j, 1).Text, frmITR1_19.sprExemptIncome_Sheet1.Cells(j, 0).Text)
                        End If
                        drOIsave("OthIncome") = Val(frmITR1_19.sprExemptIncome_Sheet1.Cells(j, 2).Value)
                        drOIsave("OthIncOthInfo") = "EXEMPT"
                        dtOIsave.Rows.Add(drOIsave)
                    Next
                    ' Saves the new rows using the select text still held in strsql. This form has
                    ' no expense-table step.
                    UpdateDataSet(strsql, dtOIsave)
                End If
            ' Forms 2, 3, 6, 5 and 7 share a different layout. Fixed text boxes each produce at
            ' most one row, and grids add further rows. In every form, the expense amounts are
            ' then replaced in OthIncomeCommonExpenses.
            Case "2"
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                Call RunSql(strsql)
                ' This gate reads txtIncomeFrmOthSrc. Everything inside, including the expense
                ' replacement further down, runs only when that total is non-zero.
                If (Val(frmITR2_19.txtIncomeFrmOthSrc.Text) <> 0) Then
                    strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"


                    ' This call is qualified with Connect, unlike cases "1" and "4". The select
                    ' text is the same, and it is expected to return an empty table after the
                    ' delete above.
                    Dim dtOIsave As DataTable = Connect.GetTable(strsql)
                    Dim drOIsave As DataRow
                    Dim dedFamPension As Double = 0
                    ' Each fixed box adds a row only when its Val is non-zero, and its full amount
                    ' is stored as taxable. For example, a dividend box of 4000 stores 4000 in
                    ' both OthIncome and OthIncTaxable.
                    If (Val(frmITR2_19.txtDividendsIncome.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Other Dividend"
                        drOIsave("OthIncome") = Val(frmITR2_19.txtDividendsIncome.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR2_19.txtDividendsIncome.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    ' The savings-interest, term-deposit, refund-interest and rental boxes follow
                    ' the same pattern. Each writes one row only when non-zero.
                    If (Val(frmITR2_19.txtOSbnksaving.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Bank Saving A/c Interest"
                        drOIsave("OthIncome") = Val(frmITR2_19.txtOSbnksaving.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR2_19.txtOSbnksaving.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR2_19.txtOSTermDeposit.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Bank FDR Interest"
                        drOIsave("OthIncome") = Val(frmITR2_19.txtOSTermDeposit.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR2_19.txtOSTermDeposit.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR2_19.txtOSTaxRefund.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Interest on IT Refund"
                        drOIsave("OthIncome") = Val(frmITR2_19.txtOSTaxRefund.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR2_19.txtOSTaxRefund.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    ' The other-interest box adds its own row when it is non-zero.
                    If (Val(frmITR2_19.txtOSotherinterest.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        ' On this form both the refund-interest box and this box are saved under
                        ' the "Interest on IT Refund" label. Forms 3, 6, 5 and 7 label this box
                        ' "Interest Income".
                        drOIsave("strOthIncomeSource") = "Interest on IT Refund"
                        drOIsave("OthIncome") = Val(frmITR2_19.txtOSotherinterest.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR2_19.txtOSotherinterest.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    ' Rental income from this box goes into OthIncome under a fixed label, with
                    ' its full amount taxable.
                    If (Val(frmITR2_19.txtRentalIncome.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                        drOIsave("OthIncome") = Val(frmITR2_19.txtRentalIncome.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR2_19.txtRentalIncome.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    ' The special-rate grid keeps its description in column 0 and its amount in
                    ' column 1.
                    For i As Int16 = 0 To frmITR2_19.sprOSOther_Sheet1.NonEmptyRowCount - 1
                        ' Rows whose amount is zero, blank or non-numeric are skipped. A grid with
                        ' three filled rows, one of them at 0, therefore adds two records.
                        If Val(frmITR2_19.sprOSOther_Sheet1.Cells(i, 1).Value) <> 0 Then
                            drOIsave = dtOIsave.NewRow()
                            drOIsave("AssesseeNo") = lnAssNoNew.ToString
                            drOIsave("AY") = strAY
                            drOIsave("MinorNo") = "0"
                            ' The match is on the exact display text of column 0. Any wording that
                            ' differs even slightly falls to Case Else and is stored exactly as
                            ' displayed.
                            Select Case frmITR2_19.sprOSOther_Sheet1.Cells(i, 0).Text
                                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                    drOIsave("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                                Case "115BBDA -Dividend income from domestic company"
                                    drOIsave("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                                Case Else
                                    drOIsave("strOthIncomeSource") = frmITR2_19.sprOSOther_Sheet1.Cells(i, 0).Text
                            End Select
                            ' OthIncome and OthIncTaxable both take the column 1 amount, so
                            ' special-rate income counts as fully taxable here.
                            drOIsave("OthIncome") = Val(frmITR2_19.sprOSOther_Sheet1.Cells(i, 1).Value)
                            drOIsave("OthIncTaxable") = Val(frmITR2_19.sprOSOther_Sheet1.Cells(i, 1).Value)
                            dtOIsave.Rows.Add(drOIsave)
                        End If
                    Next
                    ' The exempt boxes add rows tagged "Exempt" with OthIncTaxable set explicitly
                    ' to 0. An exempt interest of 3000 is stored as OthIncome 3000 and
                    ' OthIncTaxable 0.
                    If (Val(frmITR2_19.txtInterestExmptIncome.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Other Interest"
                        drOIsave("OthIncome") = Val(frmITR2_19.txtInterestExmptIncome.Text)
                        drOIsave("OthIncOthInfo") = "Exempt"
                        drOIsave("OthIncTaxable") = 0
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    ' Exempt dividends get their own row under the plain "Dividend" label, kept
                    ' apart from the taxable "Other Dividend" row by the Exempt tag and the zero
                    ' taxable value.
                    If (Val(frmITR2_19.txtDividendExmptIncome.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Dividend"
                        drOIsave("OthIncome") = Val(frmITR2_19.txtDividendExmptIncome.Text)
                        drOIsave("OthIncOthInfo") = "Exempt"
                        drOIsave("OthIncTaxable") = 0
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    ' Unlike the special-rate grid, this loop has no zero filter, so each
                    ' non-empty row is saved even if its amount is 0. On this form the amount is
                    ' read from column 0, and the label is always "Other Income".
                    For i As Int16 = 0 To frmITR2_19.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Other Income"
                        drOIsave("OthIncome") = Val(frmITR2_19.sprOtherExemptDetails_Sheet1.Cells(i, 0).Value)
                        drOIsave("OthIncOthInfo") = "Exempt"
                        drOIsave("OthIncTaxable") = 0
                        dtOIsave.Rows.Add(drOIsave)
                    Next
                    ' This pushes the built rows using the select text still in strsql. Only after
                    ' this call is strsql reused for the expense statements, so moving those lines
                    ' earlier would change what is passed here.
                    Connect.UpdateDataSet(strsql, dtOIsave)
                    ' The expense table is keyed on assessee and year only, with no MinorNo, so
                    ' this clears all expense rows for that pair before the two inserts.
                    strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "'"
                    Call RunSql(strsql)
                    strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "'"
                    ' The assignment above leaves strsql holding a select, and this Insert
                    ' replaces it. Each expense box is written only when its Val is non-zero.
                    If (Val(frmITR2_19.txtExpensesSec57.Text) <> 0) Then
                        ' AssesseeNo is inserted as an unquoted number and AY as a quoted string,
                        ' and the amount is written from the Double's ToString. For example, an
                        ' assessee 1024 with 2500 in the box produces
                        ' "values(1024,'<AY>','Others',2500)".
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Others'," & Val(frmITR2_19.txtExpensesSec57.Text).ToString & ")"
                        Call RunSql(strsql)
                    End If
                    ' Depreciation gets its own row under the fixed description "Depreciation".
                    ' With both boxes filled the table holds two rows for this assessee and year,
                    ' and with neither it holds none.
                    If (Val(frmITR2_19.txtDepreciationSec57.Text) <> 0) Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Depreciation'," & Val(frmITR2_19.txtDepreciationSec57.Text).ToString & ")"
                        Call RunSql(strsql)
                    End If
                End If
            ' This follows the same steps as case "2", reading frmITR3_19. The differences are the
            ' other-interest label and the column layout of the exempt-details grid.
            Case "3"
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                Call RunSql(strsql)
                ' A zero total skips the whole block, including the expense delete. Expense rows
                ' saved earlier for this assessee and year then stay in OthIncomeCommonExpenses.
                If (Val(frmITR3_19.txtIncomeFrmOthSrc.Text) <> 0) Then
                    strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"


                    Dim dtOIsave As DataTable = Connect.GetTable(strsql)
                    Dim drOIsave As DataRow
                    Dim dedFamPension As Double = 0
                    If (Val(frmITR3_19.txtDividendsIncome.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Other Dividend"
                        drOIsave("OthIncome") = Val(frmITR3_19.txtDividendsIncome.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR3_19.txtDividendsIncome.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR3_19.txtOSbnksaving.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Bank Saving A/c Interest"
                        drOIsave("OthIncome") = Val(frmITR3_19.txtOSbnksaving.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR3_19.txtOSbnksaving.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR3_19.txtOSTermDeposit.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Bank FDR Interest"
                        drOIsave("OthIncome") = Val(frmITR3_19.txtOSTermDeposit.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR3_19.txtOSTermDeposit.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR3_19.txtOSTaxRefund.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Interest on IT Refund"
                        drOIsave("OthIncome") = Val(frmITR3_19.txtOSTaxRefund.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR3_19.txtOSTaxRefund.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    ' The other-interest box is stored here as "Interest Income", separate from
                    ' the refund-interest row above.
                    If (Val(frmITR3_19.txtOSotherinterest.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Interest Income"
                        drOIsave("OthIncome") = Val(frmITR3_19.txtOSotherinterest.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR3_19.txtOSotherinterest.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR3_19.txtRentalIncome.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                        drOIsave("OthIncome") = Val(frmITR3_19.txtRentalIncome.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR3_19.txtRentalIncome.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    ' As in case "2", rows of the special-rate grid with a zero amount are
                    ' skipped, and the two known descriptions are mapped to fixed labels.
                    For i As Int16 = 0 To frmITR3_19.sprOSOther_Sheet1.NonEmptyRowCount - 1
                        If Val(frmITR3_19.sprOSOther_Sheet1.Cells(i, 1).Value) <> 0 Then
                            drOIsave = dtOIsave.NewRow()
                            drOIsave("AssesseeNo") = lnAssNoNew.ToString
                            drOIsave("AY") = strAY
                            drOIsave("MinorNo") = "0"
                            Select Case frmITR3_19.sprOSOther_Sheet1.Cells(i, 0).Text
                                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                    drOIsave("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                                Case "115BBDA -Dividend income from domestic company"
                                    drOIsave("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                                Case Else
                                    drOIsave("strOthIncomeSource") = frmITR3_19.sprOSOther_Sheet1.Cells(i, 0).Text
                            End Select
                            drOIsave("OthIncome") = Val(frmITR3_19.sprOSOther_Sheet1.Cells(i, 1).Value)
                            drOIsave("OthIncTaxable") = Val(frmITR3_19.sprOSOther_Sheet1.Cells(i, 1).Value)
                            dtOIsave.Rows.Add(drOIsave)
                        End If
                    Next
                    If (Val(frmITR3_19.txtInterestExmptIncome.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Other Interest"
                        drOIsave("OthIncome") = Val(frmITR3_19.txtInterestExmptIncome.Text)
                        drOIsave("OthIncOthInfo") = "Exempt"
                        drOIsave("OthIncTaxable") = 0
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR3_19.txtDividendExmptIncome.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Dividend"
                        drOIsave("OthIncome") = Val(frmITR3_19.txtDividendExmptIncome.Text)
                        drOIsave("OthIncOthInfo") = "Exempt"
                        drOIsave("OthIncTaxable") = 0
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    ' On this form the exempt-details grid supplies both the description and the
                    ' amount. No zero filter applies, so every non-empty row is written.
                    For i As Int16 = 0 To frmITR3_19.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        ' The description comes from column 2 as the cell's display text, so
                        ' whatever the grid shows there is stored as the source.
                        drOIsave("strOthIncomeSource") = frmITR3_19.sprOtherExemptDetails_Sheet1.Cells(i, 2).Text
                        ' The amount comes from column 1, whereas case "2" reads column 0 for the
                        ' same grid name. A row showing "PPF interest" and 12000 is stored with
                        ' that text, 12000 income and 0 taxable.
                        drOIsave("OthIncome") = Val(frmITR3_19.sprOtherExemptDetails_Sheet1.Cells(i, 1).Value)
                        drOIsave("OthIncOthInfo") = "Exempt"
                        drOIsave("OthIncTaxable") = 0
                        dtOIsave.Rows.Add(drOIsave)
                    Next
                    ' The select text in strsql is still intact here. The next assignment reuses
                    ' the field for the expense delete.
                    Connect.UpdateDataSet(strsql, dtOIsave)
                    ' This replaces both expense rows for the assessee and year. Unlike case "2",
                    ' no select is built first, and the inserts follow straight after the delete.
                    strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "'"
                    Call RunSql(strsql)
                    ' The "Others" expense is inserted only when non-zero, with its Val written
                    ' into the statement. A box holding "1800" becomes the number 1800.
                    If (Val(frmITR3_19.txtExpensesSec57.Text) <> 0) Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Others'," & Val(frmITR3_19.txtExpensesSec57.Text).ToString & ")"
                        Call RunSql(strsql)
                    End If
                    If (Val(frmITR3_19.txtDepreciationSec57.Text) <> 0) Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Depreciation'," & Val(frmITR3_19.txtDepreciationSec57.Text).ToString & ")"
                        Call RunSql(strsql)
                    End If
                End If
            ' This follows case "3"'s steps, reading frmITR6_19. Here the exempt-details rows get
            ' the fixed label "Other Income" and read their amount from column 1.
            Case "6"
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                Call RunSql(strsql)
                ' The same rule applies as in the other forms: a zero total clears OthIncome rows
                ' for MinorNo 0 but leaves the expense table untouched.
                If (Val(frmITR6_19.txtIncomeFrmOthSrc.Text) <> 0) Then
                    strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"


                    Dim dtOIsave As DataTable = Connect.GetTable(strsql)
                    Dim drOIsave As DataRow
                    Dim dedFamPension As Double = 0
                    If (Val(frmITR6_19.txtDividendsIncome.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Other Dividend"
                        drOIsave("OthIncome") = Val(frmITR6_19.txtDividendsIncome.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR6_19.txtDividendsIncome.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR6_19.txtOSbnksaving.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Bank Saving A/c Interest"
                        drOIsave("OthIncome") = Val(frmITR6_19.txtOSbnksaving.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR6_19.txtOSbnksaving.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR6_19.txtOSTermDeposit.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Bank FDR Interest"
                        drOIsave("OthIncome") = Val(frmITR6_19.txtOSTermDeposit.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR6_19.txtOSTermDeposit.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR6_19.txtOSTaxRefund.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Interest on IT Refund"
                        drOIsave("OthIncome") = Val(frmITR6_19.txtOSTaxRefund.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR6_19.txtOSTaxRefund.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    ' The other-interest box is stored as "Interest Income", which matches forms
                    ' 3, 5 and 7.
                    If (Val(frmITR6_19.txtOSotherinterest.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Interest Income"
                        drOIsave("OthIncome") = Val(frmITR6_19.txtOSotherinterest.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR6_19.txtOSotherinterest.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR6_19.txtRentalIncome.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                        drOIsave("OthIncome") = Val(frmITR6_19.txtRentalIncome.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR6_19.txtRentalIncome.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    ' Only non-zero special-rate lines are kept, and each stores the same amount
                    ' as both gross and taxable.
                    For i As Int16 = 0 To frmITR6_19.sprOSOther_Sheet1.NonEmptyRowCount - 1
                        If Val(frmITR6_19.sprOSOther_Sheet1.Cells(i, 1).Value) <> 0 Then
                            drOIsave = dtOIsave.NewRow()
                            drOIsave("AssesseeNo") = lnAssNoNew.ToString
                            drOIsave("AY") = strAY
                            drOIsave("MinorNo") = "0"
                            Select Case frmITR6_19.sprOSOther_Sheet1.Cells(i, 0).Text
                                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                    drOIsave("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                                Case "115BBDA -Dividend income from domestic company"
                                    drOIsave("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                                Case Else
                                    drOIsave("strOthIncomeSource") = frmITR6_19.sprOSOther_Sheet1.Cells(i, 0).Text
                            End Select
                            drOIsave("OthIncome") = Val(frmITR6_19.sprOSOther_Sheet1.Cells(i, 1).Value)
                            drOIsave("OthIncTaxable") = Val(frmITR6_19.sprOSOther_Sheet1.Cells(i, 1).Value)
                            dtOIsave.Rows.Add(drOIsave)
                        End If
                    Next
                    If (Val(frmITR6_19.txtInterestExmptIncome.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Other Interest"
                        drOIsave("OthIncome") = Val(frmITR6_19.txtInterestExmptIncome.Text)
                        drOIsave("OthIncOthInfo") = "Exempt"
                        drOIsave("OthIncTaxable") = 0
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR6_19.txtDividendExmptIncome.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Dividend"
                        drOIsave("OthIncome") = Val(frmITR6_19.txtDividendExmptIncome.Text)
                        drOIsave("OthIncOthInfo") = "Exempt"
                        drOIsave("OthIncTaxable") = 0
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    ' Every non-empty exempt-details row is saved with the fixed "Other Income"
                    ' label, even when its amount cell is blank and Val gives 0.
                    For i As Int16 = 0 To frmITR6_19.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Other Income"
                        ' The amount comes from column 1 on this form, the same as forms 3 and 5
                        ' and different from form 2.
                        drOIsave("OthIncome") = Val(frmITR6_19.sprOtherExemptDetails_Sheet1.Cells(i, 1).Value)
                        drOIsave("OthIncOthInfo") = "Exempt"
                        drOIsave("OthIncTaxable") = 0
                        dtOIsave.Rows.Add(drOIsave)
                    Next
                    ' Saves the rows, and then strsql is reused for the expense delete and
                    ' inserts, which run as separate statements.
                    Connect.UpdateDataSet(strsql, dtOIsave)
                    strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "'"
                    Call RunSql(strsql)
                    ' Both expense boxes are handled as in the other forms. A value of 0 writes
                    ' nothing for that description after the delete has cleared it.
                    If (Val(frmITR6_19.txtExpensesSec57.Text) <> 0) Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Others'," & Val(frmITR6_19.txtExpensesSec57.Text).ToString & ")"
                        Call RunSql(strsql)
                    End If
                    If (Val(frmITR6_19.txtDepreciationSec57.Text) <> 0) Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Depreciation'," & Val(frmITR6_19.txtDepreciationSec57.Text).ToString & ")"
                        Call RunSql(strsql)
                    End If
                End If
            ' The fifth form is read from frmITR5_20 instead of a form with the _19 suffix. Its
            ' steps match case "6": fixed boxes, filtered special-rate grid, exempt boxes, an
            ' exempt-details grid labelled "Other Income", then the expense rows.
            Case "5"
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                Call RunSql(strsql)
                ' Only a non-zero txtIncomeFrmOthSrc on frmITR5_20 leads to the select, the row
                ' building and the expense replacement.
                If (Val(frmITR5_20.txtIncomeFrmOthSrc.Text) <> 0) Then
                    strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"


                    Dim dtOIsave As DataTable = Connect.GetTable(strsql)
                    Dim drOIsave As DataRow
                    Dim dedFamPension As Double = 0
                    If (Val(frmITR5_20.txtDividendsIncome.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Other Dividend"
                        drOIsave("OthIncome") = Val(frmITR5_20.txtDividendsIncome.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR5_20.txtDividendsIncome.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR5_20.txtOSbnksaving.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Bank Saving A/c Interest"
                        drOIsave("OthIncome") = Val(frmITR5_20.txtOSbnksaving.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR5_20.txtOSbnksaving.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR5_20.txtOSTermDeposit.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Bank FDR Interest"
                        drOIsave("OthIncome") = Val(frmITR5_20.txtOSTermDeposit.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR5_20.txtOSTermDeposit.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR5_20.txtOSTaxRefund.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Interest on IT Refund"
                        drOIsave("OthIncome") = Val(frmITR5_20.txtOSTaxRefund.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR5_20.txtOSTaxRefund.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR5_20.txtOSotherinterest.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Interest Income"
                        drOIsave("OthIncome") = Val(frmITR5_20.txtOSotherinterest.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR5_20.txtOSotherinterest.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR5_20.txtRentalIncome.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                        drOIsave("OthIncome") = Val(frmITR5_20.txtRentalIncome.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR5_20.txtRentalIncome.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    ' Special-rate rows with a zero or blank amount in column 1 are skipped. Two
                    ' known descriptions are mapped to fixed labels, and all others are stored
                    ' verbatim.
                    For i As Int16 = 0 To frmITR5_20.sprOSOther_Sheet1.NonEmptyRowCount - 1
                        If Val(frmITR5_20.sprOSOther_Sheet1.Cells(i, 1).Value) <> 0 Then
                            drOIsave = dtOIsave.NewRow()
                            drOIsave("AssesseeNo") = lnAssNoNew.ToString
                            drOIsave("AY") = strAY
                            drOIsave("MinorNo") = "0"
                            Select Case frmITR5_20.sprOSOther_Sheet1.Cells(i, 0).Text
                                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                    drOIsave("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                                Case "115BBDA -Dividend income from domestic company"
                                    drOIsave("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                                Case Else
                                    drOIsave("strOthIncomeSource") = frmITR5_20.sprOSOther_Sheet1.Cells(i, 0).Text
                            End Select
                            drOIsave("OthIncome") = Val(frmITR5_20.sprOSOther_Sheet1.Cells(i, 1).Value)
                            drOIsave("OthIncTaxable") = Val(frmITR5_20.sprOSOther_Sheet1.Cells(i, 1).Value)
                            dtOIsave.Rows.Add(drOIsave)
                        End If
                    Next
                    ' The exempt interest and exempt dividend boxes add rows tagged "Exempt" with
                    ' a taxable value of 0.
                    If (Val(frmITR5_20.txtInterestExmptIncome.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Other Interest"
                        drOIsave("OthIncome") = Val(frmITR5_20.txtInterestExmptIncome.Text)
                        drOIsave("OthIncOthInfo") = "Exempt"
                        drOIsave("OthIncTaxable") = 0
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR5_20.txtDividendExmptIncome.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Dividend"
                        drOIsave("OthIncome") = Val(frmITR5_20.txtDividendExmptIncome.Text)
                        drOIsave("OthIncOthInfo") = "Exempt"
                        drOIsave("OthIncTaxable") = 0
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    ' Each non-empty exempt-details row is saved with the amount from column 1
                    ' under the label "Other Income", without a zero check.
                    For i As Int16 = 0 To frmITR5_20.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Other Income"
                        drOIsave("OthIncome") = Val(frmITR5_20.sprOtherExemptDetails_Sheet1.Cells(i, 1).Value)
                        drOIsave("OthIncOthInfo") = "Exempt"
                        drOIsave("OthIncTaxable") = 0
                        dtOIsave.Rows.Add(drOIsave)
                    Next
                    ' The table built above goes back through UpdateDataSet with the select text
                    ' still held in strsql.
                    Connect.UpdateDataSet(strsql, dtOIsave)
                    ' All expense rows for this assessee and year are removed before the two
                    ' conditional inserts, so the table ends with at most one "Others" row and one
                    ' "Depreciation" row.
                    strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "'"
                    Call RunSql(strsql)
                    If (Val(frmITR5_20.txtExpensesSec57.Text) <> 0) Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Others'," & Val(frmITR5_20.txtExpensesSec57.Text).ToString & ")"
                        Call RunSql(strsql)
                    End If
                    If (Val(frmITR5_20.txtDepreciationSec57.Text) <> 0) Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Depreciation'," & Val(frmITR5_20.txtDepreciationSec57.Text).ToString & ")"
                        Call RunSql(strsql)
                    End If
                End If
            ' The seventh form saves only taxable rows: the fixed boxes and the filtered
            ' special-rate grid. This branch has no exempt boxes or exempt-details grid, so no
            ' "Exempt" rows are written for it.
            Case "7"
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                Call RunSql(strsql)
                ' The gate reads frmITR7_19's total box. When it is zero, the OthIncome rows stay
                ' deleted and the expense rows stay unchanged.
                If (Val(frmITR7_19.txtIncomeFrmOthSrc.Text) <> 0) Then
                    strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"


                    Dim dtOIsave As DataTable = Connect.GetTable(strsql)
                    Dim drOIsave As DataRow
                    Dim dedFamPension As Double = 0
                    If (Val(frmITR7_19.txtDividendsIncome.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Other Dividend"
                        drOIsave("OthIncome") = Val(frmITR7_19.txtDividendsIncome.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR7_19.txtDividendsIncome.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR7_19.txtOSbnksaving.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Bank Saving A/c Interest"
                        drOIsave("OthIncome") = Val(frmITR7_19.txtOSbnksaving.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR7_19.txtOSbnksaving.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR7_19.txtOSTermDeposit.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Bank FDR Interest"
                        drOIsave("OthIncome") = Val(frmITR7_19.txtOSTermDeposit.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR7_19.txtOSTermDeposit.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR7_19.txtOSTaxRefund.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Interest on IT Refund"
                        drOIsave("OthIncome") = Val(frmITR7_19.txtOSTaxRefund.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR7_19.txtOSTaxRefund.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR7_19.txtOSotherinterest.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Interest Income"
                        drOIsave("OthIncome") = Val(frmITR7_19.txtOSotherinterest.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR7_19.txtOSotherinterest.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    If (Val(frmITR7_19.txtRentalIncome.Text) <> 0) Then
                        drOIsave = dtOIsave.NewRow()
                        drOIsave("AssesseeNo") = lnAssNoNew.ToString
                        drOIsave("AY") = strAY
                        drOIsave("MinorNo") = "0"
                        drOIsave("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                        drOIsave("OthIncome") = Val(frmITR7_19.txtRentalIncome.Text)
                        drOIsave("OthIncTaxable") = Val(frmITR7_19.txtRentalIncome.Text)
                        dtOIsave.Rows.Add(drOIsave)
                    End If
                    ' Special-rate lines with a non-zero amount each add one fully taxable row,
                    ' with the two known descriptions mapped to fixed labels.
                    For i As Int16 = 0 To frmITR7_19.sprOSOther_Sheet1.NonEmptyRowCount - 1
                        If Val(frmITR7_19.sprOSOther_Sheet1.Cells(i, 1).Value) <> 0 Then
                            drOIsave = dtOIsave.NewRow()
                            drOIsave("AssesseeNo") = lnAssNoNew.ToString
                            drOIsave("AY") = strAY
                            drOIsave("MinorNo") = "0"
                            Select Case frmITR7_19.sprOSOther_Sheet1.Cells(i, 0).Text
                                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                    drOIsave("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                                Case "115BBDA -Dividend income from domestic company"
                                    drOIsave("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                                Case Else
                                    drOIsave("strOthIncomeSource") = frmITR7_19.sprOSOther_Sheet1.Cells(i, 0).Text
                            End Select
                            drOIsave("OthIncome") = Val(frmITR7_19.sprOSOther_Sheet1.Cells(i, 1).Value)
                            drOIsave("OthIncTaxable") = Val(frmITR7_19.sprOSOther_Sheet1.Cells(i, 1).Value)
                            dtOIsave.Rows.Add(drOIsave)
                        End If
                    Next
                    ' This runs right after the special-rate loop, since this form has no exempt
                    ' rows to add first.
                    Connect.UpdateDataSet(strsql, dtOIsave)
                    ' This clears the expense rows for the assessee and year. The select assigned
                    ' next is replaced by whichever Insert runs, and when neither box is non-zero
                    ' it is simply left in strsql.
                    strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "'"
                    Call RunSql(strsql)
                    strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "'"
                    ' The "Others" expense is written as a numeric literal from Val. For example,
                    ' 3200 in the box inserts 3200 with the description "Others".
                    If (Val(frmITR7_19.txtExpensesSec57.Text) <> 0) Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Others'," & Val(frmITR7_19.txtExpensesSec57.Text).ToString & ")"
                        Call RunSql(strsql)
                    End If
                    ' The depreciation amount gets its own row only when non-zero. This is the
                    ' last write for this form and for the method.
                    If (Val(frmITR7_19.txtDepreciationSec57.Text) <> 0) Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Depreciation'," & Val(frmITR7_19.txtDepreciationSec57.Text).ToString & ")"
                        Call RunSql(strsql)
                    End If
                End If

        End Select
    End Sub
End Class
