' Saves one assessee's "income from other sources" schedule for the year in strAY. It copies
' values from the return form that matches ITRName into the OthIncome table and, for most forms,
' into OthIncomeCommonExpenses. Each branch first deletes the assessee's existing rows. Only if
' the form's total box is non-zero does it load a table with a select whose filter matches that
' delete, append one DataRow per non-zero box or filled grid row, and pass the table to
' UpdateDataSet with the same select text. All branches share the class-level strsql and strAY, so
' strsql must still hold that select when UpdateDataSet runs. Expense lines are written afterwards
' by single insert statements.
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread

Partial Public Class clsSaveMysqlData

    ''' <summary>
    ''' Rewrites the other-income rows for assessee lnAssNoNew from the form picked by ITRName.
    ''' ITRName is matched as text against "1" to "7". A value that matches no Case, such as an
    ''' empty string, does nothing at all, not even the delete. The "1" and "4" branches both read
    ''' the frmITR1_19 screen. The others read frmITR2_19, frmITR3_19, frmITR5_20, frmITR6_19 or
    ''' frmITR7_19.
    ''' </summary>
    Private Sub SaveOS2019(ByVal ITRName As String, ByVal lnAssNoNew As Long)

        Select Case ITRName

            ' This branch is driven by two coded grids rather than fixed boxes. The delete runs
            ' before the total check, so clearing the total box to zero also clears the saved
            ' rows: a zero total deletes and writes nothing.
            Case "1"


                ' The delete only covers MinorNo '0', so rows kept under any other MinorNo for the
                ' same assessee and year stay in place. The select below repeats this where clause
                ' word for word, so it can only return rows that this method is about to rebuild.
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)
                ' Val reads the leading number in the text and gives 0 for blank or non-numeric
                ' text, so an empty total box skips the whole save. Val stops at a comma, so
                ' "1,500" reads as 1, which is still non-zero and lets the save go ahead.
                If Val(frmITR1_19.txtOtherIncome.Text) <> 0 Then
                    ' The select stays in strsql because UpdateDataSet at the end of this block
                    ' receives the same text. Assigning anything else to strsql between here and
                    ' that call would hand it a different statement.
                    strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"

                    Dim cmdOI As MySqlCommand

                    Dim DtaTblOI As DataTable
                    Dim DtaRowOI As DataRow
                    Dim rw As Short

                    ' GetTable returns a table with the OthIncome column layout, which lets NewRow
                    ' address columns by name below. Because the delete above used the same
                    ' filter, the table should hold no existing rows for this assessee and year,
                    ' so only the rows appended here remain.
                    DtaTblOI = GetTable(strsql)

                    ' FamilyPension holds the deduction for the current grid row only. It is reset
                    ' to zero at the start of each pass, so a deduction never carries over to a
                    ' later row.
                    Dim FamilyPension As Double = 0
                    ''--Other Income--''
                    For rw = 0 To (frmITR1_19.sprOS_Sheet1.NonEmptyRowCount - 1)

                        ' Each row of the taxable grid from 0 to NonEmptyRowCount - 1 becomes one
                        ' new DataRow. With an empty grid the upper bound is -1 and the loop body
                        ' never runs. Column 0 holds a short code, column 1 the description used
                        ' when the code is not recognised, and column 2 the amount. rw is a Short,
                        ' so the row count has to fit in that range.
                        DtaRowOI = DtaTblOI.NewRow
                        ' The key columns repeat the delete filter, so the rows written now are
                        ' the exact set the next save will remove again.
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        ' MinorNo is stored as 0, matching the '0' used by the delete and select
                        ' filters.
                        DtaRowOI("MinorNo") = 0

                        ' Cleared before the code is examined, so only a family pension row can
                        ' end up with a non-zero deduction.
                        FamilyPension = 0

                        ' The cell value is compared with fixed codes. Any other code, including a
                        ' blank one, falls to Case Else, and the row takes its source label from
                        ' the text in column 1.
                        Select Case frmITR1_19.sprOS_Sheet1.Cells(rw, 0).Value
                            Case "SAV"
                                DtaRowOI("strOthIncomeSource") = "Bank Saving A/c Interest"
                            Case "IFD"
                                DtaRowOI("strOthIncomeSource") = "Bank FDR Interest"
                            Case "TAX"
                                DtaRowOI("strOthIncomeSource") = "Interest on IT Refund"
                            ' For the family pension code, the full deduction typed into
                            ' txtDed57iia is taken off this row's taxable amount. If more than one
                            ' row carries this code, the same deduction is taken from each of
                            ' them.
                            Case "FAP"
                                DtaRowOI("strOthIncomeSource") = "Family Pension"
                                FamilyPension = Val(frmITR1_19.txtDed57iia.Text)
                            Case Else
                                DtaRowOI("strOthIncomeSource") = frmITR1_19.sprOS_Sheet1.Cells(rw, 1).Text
                        End Select
                        ' OthIncome records the gross amount from column 2. Val turns a blank cell
                        ' into 0, so a listed row with no amount is still written, with zero.
                        DtaRowOI("OthIncome") = Val(frmITR1_19.sprOS_Sheet1.Cells(rw, 2).Value)
                        ' The taxable amount is the gross minus FamilyPension. Example: a family
                        ' pension row of 120000 with 15000 in txtDed57iia stores OthIncome 120000
                        ' and OthIncTaxable 105000. A savings interest row of 8000 stores 8000 in
                        ' both columns, because FamilyPension was reset to 0 for it.
                        DtaRowOI("OthIncTaxable") = Val(frmITR1_19.sprOS_Sheet1.Cells(rw, 2).Value) - FamilyPension

                        ' NewRow only creates a detached row shaped like the table. The row joins
                        ' the table, and becomes visible to UpdateDataSet, only through Rows.Add.
                        DtaTblOI.Rows.Add(DtaRowOI)
                    Next


                    ' The exempt income grid goes into the same table. Its rows differ from
                    ' taxable ones only by the EXEMPT marker in OthIncOthInfo. The same 0 to
                    ' NonEmptyRowCount - 1 range applies, so an empty grid adds nothing.
                    For rw = 0 To (frmITR1_19.sprExemptIncome_Sheet1.NonEmptyRowCount - 1)
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = 0

                        ' The code AGRI gets a fixed stored label instead of any typed
                        ' description.
                        If frmITR1_19.sprExemptIncome_Sheet1.Cells(rw, 0).Value = "AGRI" Then
                            DtaRowOI("strOthIncomeSource") = "Agricultural Income"
                        Else
                            ' IIf evaluates both the column 1 text and the column 0 text before
                            ' choosing, so both cells are read whichever is used. Code OTH stores
                            ' the user's description from column 1. Any other code stores its own
                            ' column 0 text, so a row coded DIV is saved with the label DIV.
                            DtaRowOI("strOthIncomeSource") = IIf(frmITR1_19.sprExemptIncome_Sheet1.Cells(rw, 0).Value = "OTH", frmITR1_19.sprExemptIncome_Sheet1.Cells(rw, 1).Text, frmITR1_19.sprExemptIncome_Sheet1.Cells(rw, 0).Text)
                        End If

                        ' The exempt amount comes from column 2, the same position as in the
                        ' taxable grid. A blank amount is saved as 0.
                        DtaRowOI("OthIncome") = Val(frmITR1_19.sprExemptIncome_Sheet1.Cells(rw, 2).Value)
                        ' OthIncTaxable is not assigned for exempt rows, so it keeps the column's
                        ' DefaultValue, which ADO.NET leaves as DBNull unless the schema sets one.
                        ' The marker here is upper-case EXEMPT, while the other branches write
                        ' Exempt, so a case-sensitive reader of the column sees two spellings.
                        DtaRowOI("OthIncOthInfo") = "EXEMPT"
                        DtaTblOI.Rows.Add(DtaRowOI)
                    Next

                    ' Apart from the delete, nothing in this branch has touched the database
                    ' before this call; everything above only built DataRows in memory. strsql
                    ' must still hold the select from the start of the block at this point.
                    UpdateDataSet(strsql, DtaTblOI)
                End If

            ' This branch repeats the form 1 branch step for step and reads the same frmITR1_19
            ' text boxes and grids. A change to one of the two branches has to be made in the
            ' other as well, or the two forms will save differently.
            Case "4"
                ' Same delete scope as form 1: only MinorNo '0' rows for this assessee and year
                ' are removed, and this happens even when nothing is written afterwards.
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)

                ' A blank or zero total on the form 1 screen ends the branch right after the
                ' delete, leaving no rows at all for this assessee, year and MinorNo.
                If Val(frmITR1_19.txtOtherIncome.Text) <> 0 Then

                    ' Kept in strsql until UpdateDataSet at the end of this block, which receives
                    ' this same text together with the filled table.
                    strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"

                    Dim cmdOI As MySqlCommand

                    Dim DtaTblOI As DataTable
                    Dim DtaRowOI As DataRow
                    Dim rw As Short

                    ' Loaded with the filter that was just deleted, so the table starts with the
                    ' OthIncome layout and should hold no rows for these keys.
                    DtaTblOI = GetTable(strsql)
                    ' Holds the deduction for one grid row and is reset for each row, so it cannot
                    ' leak from a family pension row into the next one.
                    Dim FamilyPension As Double = 0

                    ''--Other Income--''
                    For rw = 0 To (frmITR1_19.sprOS_Sheet1.NonEmptyRowCount - 1)

                        ' Each row copies the key values used in the delete filter, so the next
                        ' save of this form removes exactly these rows.
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = 0

                        FamilyPension = 0

                        ' Codes are matched exactly. A code that is not listed, or a blank code,
                        ' stores the column 1 description as the source.
                        Select Case frmITR1_19.sprOS_Sheet1.Cells(rw, 0).Value
                            Case "SAV"
                                DtaRowOI("strOthIncomeSource") = "Bank Saving A/c Interest"

                            Case "IFD"
                                DtaRowOI("strOthIncomeSource") = "Bank FDR Interest"

                            Case "TAX"
                                DtaRowOI("strOthIncomeSource") = "Interest on IT Refund"

                            ' Only this code subtracts the txtDed57iia deduction. Every other
                            ' row's taxable amount equals its gross amount.
                            Case "FAP"
                                DtaRowOI("strOthIncomeSource") = "Family Pension"
                                FamilyPension = Val(frmITR1_19.txtDed57iia.Text)
                            Case Else
                                DtaRowOI("strOthIncomeSource") = frmITR1_19.sprOS_Sheet1.Cells(rw, 1).Text
                        End Select
                        ' Example: gross 60000 in column 2 under the family pension code, with
                        ' 15000 in txtDed57iia, gives OthIncome 60000 and OthIncTaxable 45000.
                        DtaRowOI("OthIncome") = Val(frmITR1_19.sprOS_Sheet1.Cells(rw, 2).Value)
                        DtaRowOI("OthIncTaxable") = Val(frmITR1_19.sprOS_Sheet1.Cells(rw, 2).Value) - FamilyPension


                        ' Rows.Add is what makes the row part of the table handed to
                        ' UpdateDataSet.
                        DtaTblOI.Rows.Add(DtaRowOI)
                    Next


                    ' Exempt grid rows are appended to the same table after all taxable rows. An
                    ' empty grid adds none.
                    For rw = 0 To (frmITR1_19.sprExemptIncome_Sheet1.NonEmptyRowCount - 1)
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = 0

                        If frmITR1_19.sprExemptIncome_Sheet1.Cells(rw, 0).Value = "AGRI" Then
                            DtaRowOI("strOthIncomeSource") = "Agricultural Income"
                        Else
                            ' Both cell texts are read by IIf before the choice is made. OTH keeps
                            ' the user's description, and other codes are stored as their own code
                            ' text.
                            DtaRowOI("strOthIncomeSource") = IIf(frmITR1_19.sprExemptIncome_Sheet1.Cells(rw, 0).Value = "OTH", frmITR1_19.sprExemptIncome_Sheet1.Cells(rw, 1).Text, frmITR1_19.sprExemptIncome_Sheet1.Cells(rw, 0).Text)
                        End If
                        DtaRowOI("OthIncome") = Val(frmITR1_19.sprExemptIncome_Sheet1.Cells(rw, 2).Value)
                        ' OthIncTaxable is left unset here, as in form 1, so it holds the column
                        ' default rather than 0.
                        DtaRowOI("OthIncOthInfo") = "EXEMPT"
                        DtaTblOI.Rows.Add(DtaRowOI)
                    Next
                    ' This is the only point where this branch's new OthIncome rows are handed
                    ' over for saving. The select in strsql describes the same key set the rows
                    ' carry.
                    UpdateDataSet(strsql, DtaTblOI)
                End If


            ' This branch mostly reads fixed text boxes on frmITR2_19. Each box that reads
            ' non-zero adds exactly one row with a fixed label, and a blank box adds none. Two
            ' grids then add the specially taxed items and the exempt details.
            Case "2"
                ' The delete runs whatever the total, so a zero total clears the saved
                ' other-income rows for MinorNo '0'.
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)
                ' The total box gates everything below, including the expense section. Because the
                ' OthIncomeCommonExpenses delete sits inside this block, a zero total leaves
                ' earlier expense rows untouched.
                If Val(frmITR2_19.txtIncomeFrmOthSrc.Text) <> 0 Then

                    ' Must stay in strsql until UpdateDataSet. The expense statements below reuse
                    ' strsql only after that call.
                    strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                    Dim DtaTblOI As DataTable
                    Dim DtaRowOI As DataRow
                    Dim TotExp As Double = 0

                    ' The filter matches the delete just run, so the table starts with the
                    ' OthIncome columns and no rows for these keys.
                    DtaTblOI = GetTable(strsql)

                    ''--Other Income--''
                    If Val(frmITR2_19.txtDividendsIncome.Text) <> 0 Then
                        ' For every fixed text box in this part, the taxable amount equals the
                        ' gross amount, so both columns take the same Val result. A box holding
                        ' 4500 stores 4500 in OthIncome and in OthIncTaxable.
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        ' MinorNo is assigned the string "0". ADO.NET converts the value to the
                        ' column's data type on assignment, so it matches the '0' in the delete
                        ' filter.
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Other Dividend"
                        DtaRowOI("OthIncome") = Val(frmITR2_19.txtDividendsIncome.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR2_19.txtDividendsIncome.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If


                    ' Savings interest is added only when its box reads non-zero. A value such as
                    ' "abc" reads as 0 and adds no row.
                    If Val(frmITR2_19.txtOSbnksaving.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Bank Saving A/c Interest"
                        DtaRowOI("OthIncome") = Val(frmITR2_19.txtOSbnksaving.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR2_19.txtOSbnksaving.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If


                    ' Term deposit interest follows the same one-box, one-row rule under its own
                    ' fixed label.
                    If Val(frmITR2_19.txtOSTermDeposit.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Bank FDR Interest"
                        DtaRowOI("OthIncome") = Val(frmITR2_19.txtOSTermDeposit.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR2_19.txtOSTermDeposit.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If

                    ' The tax refund interest box produces its own row. The amount is stored as
                    ' gross and taxable with no deduction.
                    If Val(frmITR2_19.txtOSTaxRefund.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Interest on IT Refund"
                        DtaRowOI("OthIncome") = Val(frmITR2_19.txtOSTaxRefund.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR2_19.txtOSTaxRefund.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If

                    If Val(frmITR2_19.txtOSotherinterest.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Interest on IT Refund"
                        DtaRowOI("OthIncome") = Val(frmITR2_19.txtOSotherinterest.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR2_19.txtOSotherinterest.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If
                    ' Rent from letting a building with plant, machinery or furniture is recorded
                    ' here as other income, at full value in both amount columns.
                    If Val(frmITR2_19.txtRentalIncome.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                        DtaRowOI("OthIncome") = Val(frmITR2_19.txtRentalIncome.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR2_19.txtRentalIncome.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If


                    ' In this grid, column 0 is the description and column 1 the amount. Rows
                    ' whose amount reads as 0 fall into the empty Then part and are skipped, so a
                    ' description with no amount writes nothing. Rows run from 0 to
                    ' NonEmptyRowCount - 1.
                    For rw As Short = 0 To (frmITR2_19.sprOSOther_Sheet1.NonEmptyRowCount - 1)
                        If Val(frmITR2_19.sprOSOther_Sheet1.Cells(rw, 1).Value) = 0 Then
                        Else
                            DtaRowOI = DtaTblOI.NewRow
                            DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                            DtaRowOI("AY") = strAY
                            DtaRowOI("MinorNo") = "0"

                            ' Two grid descriptions are renamed to stored labels. Matching is on
                            ' the exact text, so any difference in spacing or case sends the row
                            ' to Case Else, where it is stored as typed.
                            Select Case frmITR2_19.sprOSOther_Sheet1.Cells(rw, 0).Text
                                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                    DtaRowOI("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                                Case "115BBDA -Dividend income from domestic company"
                                    DtaRowOI("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                                Case Else
                                    DtaRowOI("strOthIncomeSource") = frmITR2_19.sprOSOther_Sheet1.Cells(rw, 0).Text
                            End Select

                            ' Gross and taxable amounts are both taken from column 1. No deduction
                            ' is applied to these items.
                            DtaRowOI("OthIncome") = Val(frmITR2_19.sprOSOther_Sheet1.Cells(rw, 1).Value)
                            DtaRowOI("OthIncTaxable") = Val(frmITR2_19.sprOSOther_Sheet1.Cells(rw, 1).Value)
                            DtaTblOI.Rows.Add(DtaRowOI)
                        End If
                    Next


                    ' Exempt boxes are stored with OthIncOthInfo "Exempt" and OthIncTaxable set to
                    ' 0. They count toward the gross column but never toward the taxable one.
                    If Val(frmITR2_19.txtInterestExmptIncome.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Other Interest"
                        DtaRowOI("OthIncome") = Val(frmITR2_19.txtInterestExmptIncome.Text)
                        DtaRowOI("OthIncOthInfo") = "Exempt"
                        DtaRowOI("OthIncTaxable") = 0
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If

                    ' Exempt dividends follow the same pattern: gross amount recorded, taxable 0,
                    ' Exempt marker.
                    If Val(frmITR2_19.txtDividendExmptIncome.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Dividend"
                        DtaRowOI("OthIncome") = Val(frmITR2_19.txtDividendExmptIncome.Text)
                        DtaRowOI("OthIncOthInfo") = "Exempt"
                        DtaRowOI("OthIncTaxable") = 0
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If

                    ' Unlike the grid above, every non-empty row here is written, even one whose
                    ' amount reads as 0. In this branch the amount comes from column 0 and the
                    ' label is always "Other Income", whatever the row holds elsewhere.
                    For rw As Short = 0 To (frmITR2_19.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1)
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Other Income"
                        DtaRowOI("OthIncome") = Val(frmITR2_19.sprOtherExemptDetails_Sheet1.Cells(rw, 0).Value)
                        DtaRowOI("OthIncOthInfo") = "Exempt"
                        DtaRowOI("OthIncTaxable") = 0
                        DtaTblOI.Rows.Add(DtaRowOI)
                    Next

                    ' strsql still holds the select built at the top of this block. Only after
                    ' this call is it reused for the expense statements.
                    UpdateDataSet(strsql, DtaTblOI)

                    ' Expense rows are keyed by assessee and year only, with no MinorNo, so this
                    ' delete clears every expense row for the year before the inserts below.
                    strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "'"
                    RunSql(strsql)

                    strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "'"

                    ' Each insert runs only when its box is non-zero, so the year ends with zero,
                    ' one or two expense rows. Example: assessee 123 with 2500 in txtExpensesSec57
                    ' gives values(123,'<year>','Others',2500).
                    If Val(frmITR2_19.txtExpensesSec57.Text) <> 0 Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Others'," & Val(frmITR2_19.txtExpensesSec57.Text).ToString & ")"
                        RunSql(strsql)
                    End If

                    ' Depreciation is inserted as a separate row labelled 'Depreciation',
                    ' following the same non-zero rule as the expense row above.
                    If Val(frmITR2_19.txtDepreciationSec57.Text) <> 0 Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Depreciation'," & Val(frmITR2_19.txtDepreciationSec57.Text).ToString & ")"
                        RunSql(strsql)
                    End If


                End If

            ' This branch follows the form 2 layout using frmITR3_19. It differs in two places:
            ' other interest is labelled "Interest Income", and the exempt details grid takes its
            ' label from column 2 and its amount from column 1.
            Case "3"
                ' As in the other branches, the delete happens before the total check, so a zero
                ' total still removes the saved MinorNo '0' rows.
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)

                ' A zero or blank total skips the rebuild and also skips the expense delete, so
                ' old expense rows for the year remain.
                If Val(frmITR3_19.txtIncomeFrmOthSrc.Text) <> 0 Then
                    ' Held in strsql until UpdateDataSet. Anything that reassigns strsql earlier
                    ' would change what that call receives.
                    strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                    Dim DtaTblOI As DataTable
                    Dim DtaRowOI As DataRow
                    Dim TotExp As Double = 0

                    ' The filter matches the delete, so the returned table should hold only the
                    ' schema and no rows for these keys.
                    DtaTblOI = GetTable(strsql)

                    ''--Other Income--''
                    If Val(frmITR3_19.txtDividendsIncome.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Other Dividend"
                        DtaRowOI("OthIncome") = Val(frmITR3_19.txtDividendsIncome.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR3_19.txtDividendsIncome.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If


                    If Val(frmITR3_19.txtOSbnksaving.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Bank Saving A/c Interest"
                        DtaRowOI("OthIncome") = Val(frmITR3_19.txtOSbnksaving.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR3_19.txtOSbnksaving.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If


                    If Val(frmITR3_19.txtOSTermDeposit.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Bank FDR Interest"
                        DtaRowOI("OthIncome") = Val(frmITR3_19.txtOSTermDeposit.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR3_19.txtOSTermDeposit.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If


                    If Val(frmITR3_19.txtOSTaxRefund.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Interest on IT Refund"
                        DtaRowOI("OthIncome") = Val(frmITR3_19.txtOSTaxRefund.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR3_19.txtOSTaxRefund.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If

                    ' In this branch the other interest box is stored under the label "Interest
                    ' Income".
                    If Val(frmITR3_19.txtOSotherinterest.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Interest Income"
                        DtaRowOI("OthIncome") = Val(frmITR3_19.txtOSotherinterest.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR3_19.txtOSotherinterest.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If
                    ' Rent of a building let with plant, machinery or furniture becomes one row at
                    ' full value.
                    If Val(frmITR3_19.txtRentalIncome.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                        DtaRowOI("OthIncome") = Val(frmITR3_19.txtRentalIncome.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR3_19.txtRentalIncome.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If


                    ' Grid rows whose column 1 amount reads as 0 are skipped. The rest are written
                    ' with their description from column 0.
                    For rw As Short = 0 To (frmITR3_19.sprOSOther_Sheet1.NonEmptyRowCount - 1)
                        If Val(frmITR3_19.sprOSOther_Sheet1.Cells(rw, 1).Value) = 0 Then
                        Else
                            DtaRowOI = DtaTblOI.NewRow
                            DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                            DtaRowOI("AY") = strAY
                            DtaRowOI("MinorNo") = "0"

                            ' Exact text match: only the two listed descriptions are renamed, and
                            ' anything else is saved as typed.
                            Select Case frmITR3_19.sprOSOther_Sheet1.Cells(rw, 0).Text
                                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                    DtaRowOI("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                                Case "115BBDA -Dividend income from domestic company"
                                    DtaRowOI("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                                Case Else
                                    DtaRowOI("strOthIncomeSource") = frmITR3_19.sprOSOther_Sheet1.Cells(rw, 0).Text
                            End Select

                            ' Gross and taxable amounts are the same column 1 value for every
                            ' specially taxed row.
                            DtaRowOI("OthIncome") = Val(frmITR3_19.sprOSOther_Sheet1.Cells(rw, 1).Value)
                            DtaRowOI("OthIncTaxable") = Val(frmITR3_19.sprOSOther_Sheet1.Cells(rw, 1).Value)
                            DtaTblOI.Rows.Add(DtaRowOI)
                        End If
                    Next


                    ' Exempt interest is stored with taxable 0 and the Exempt marker.
                    If Val(frmITR3_19.txtInterestExmptIncome.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Other Interest"
                        DtaRowOI("OthIncome") = Val(frmITR3_19.txtInterestExmptIncome.Text)
                        DtaRowOI("OthIncOthInfo") = "Exempt"
                        DtaRowOI("OthIncTaxable") = 0
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If

                    ' Exempt dividends: gross amount kept, taxable 0.
                    If Val(frmITR3_19.txtDividendExmptIncome.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Dividend"
                        DtaRowOI("OthIncome") = Val(frmITR3_19.txtDividendExmptIncome.Text)
                        DtaRowOI("OthIncOthInfo") = "Exempt"
                        DtaRowOI("OthIncTaxable") = 0
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If

                    ' Every non-empty exempt details row is written, including zero amounts. The
                    ' label is the row's own column 2 text, so a blank description is stored
                    ' blank.
                    For rw As Short = 0 To (frmITR3_19.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1)
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = frmITR3_19.sprOtherExemptDetails_Sheet1.Cells(rw, 2).Text
                        DtaRowOI("OthIncome") = Val(frmITR3_19.sprOtherExemptDetails_Sheet1.Cells(rw, 1).Value)
                        DtaRowOI("OthIncOthInfo") = "Exempt"
                        DtaRowOI("OthIncTaxable") = 0
                        DtaTblOI.Rows.Add(DtaRowOI)
                    Next

                    ' Saves this branch's OthIncome rows. strsql is overwritten right after, so
                    ' this call has to stay before the expense statements.
                    UpdateDataSet(strsql, DtaTblOI)

                    ' Clears all expense rows for the assessee and year, since no MinorNo is part
                    ' of this key.
                    strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "'"
                    RunSql(strsql)

                    ' Inserted only when non-zero, under the description 'Others'.
                    If Val(frmITR3_19.txtExpensesSec57.Text) <> 0 Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Others'," & Val(frmITR3_19.txtExpensesSec57.Text).ToString & ")"
                        RunSql(strsql)
                    End If

                    ' Depreciation is inserted as its own row only when non-zero.
                    If Val(frmITR3_19.txtDepreciationSec57.Text) <> 0 Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Depreciation'," & Val(frmITR3_19.txtDepreciationSec57.Text).ToString & ")"
                        RunSql(strsql)
                    End If
                End If

            ' This branch uses frmITR6_19 and matches the form 3 branch except for the exempt
            ' details grid. Here that grid stores the fixed label "Other Income" with its amount
            ' from column 1.
            Case "6"
                ' The delete is unconditional, so a zero total leaves this assessee and year with
                ' no MinorNo '0' other-income rows.
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)

                ' Gates the rebuild and the expense section alike. With a zero total, expense rows
                ' from an earlier save are kept.
                If Val(frmITR6_19.txtIncomeFrmOthSrc.Text) <> 0 Then
                    ' Must remain in strsql until UpdateDataSet at the end of this block.
                    strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                    Dim DtaTblOI As DataTable
                    Dim DtaRowOI As DataRow
                    Dim TotExp As Double = 0

                    ' Same filter as the delete, giving a table shaped like OthIncome with no rows
                    ' for these keys.
                    DtaTblOI = GetTable(strsql)

                    ''--Other Income--''
                    If Val(frmITR6_19.txtDividendsIncome.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Other Dividend"
                        DtaRowOI("OthIncome") = Val(frmITR6_19.txtDividendsIncome.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR6_19.txtDividendsIncome.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If


                    If Val(frmITR6_19.txtOSbnksaving.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Bank Saving A/c Interest"
                        DtaRowOI("OthIncome") = Val(frmITR6_19.txtOSbnksaving.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR6_19.txtOSbnksaving.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If


                    If Val(frmITR6_19.txtOSTermDeposit.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Bank FDR Interest"
                        DtaRowOI("OthIncome") = Val(frmITR6_19.txtOSTermDeposit.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR6_19.txtOSTermDeposit.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If


                    If Val(frmITR6_19.txtOSTaxRefund.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Interest on IT Refund"
                        DtaRowOI("OthIncome") = Val(frmITR6_19.txtOSTaxRefund.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR6_19.txtOSTaxRefund.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If

                    ' Other interest is labelled "Interest Income", as in forms 3, 5 and 7.
                    If Val(frmITR6_19.txtOSotherinterest.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Interest Income"
                        DtaRowOI("OthIncome") = Val(frmITR6_19.txtOSotherinterest.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR6_19.txtOSotherinterest.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If
                    If Val(frmITR6_19.txtRentalIncome.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                        DtaRowOI("OthIncome") = Val(frmITR6_19.txtRentalIncome.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR6_19.txtRentalIncome.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If


                    ' Rows with a zero or blank amount in column 1 are skipped. The loop runs from
                    ' 0 to NonEmptyRowCount - 1, so an empty grid adds nothing.
                    For rw As Short = 0 To (frmITR6_19.sprOSOther_Sheet1.NonEmptyRowCount - 1)
                        If Val(frmITR6_19.sprOSOther_Sheet1.Cells(rw, 1).Value) = 0 Then
                        Else
                            DtaRowOI = DtaTblOI.NewRow
                            DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                            DtaRowOI("AY") = strAY
                            DtaRowOI("MinorNo") = "0"

                            ' Only the two exact descriptions are renamed. Any other text, blank
                            ' included, is stored as it appears in column 0.
                            Select Case frmITR6_19.sprOSOther_Sheet1.Cells(rw, 0).Text
                                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                    DtaRowOI("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                                Case "115BBDA -Dividend income from domestic company"
                                    DtaRowOI("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                                Case Else
                                    DtaRowOI("strOthIncomeSource") = frmITR6_19.sprOSOther_Sheet1.Cells(rw, 0).Text
                            End Select

                            DtaRowOI("OthIncome") = Val(frmITR6_19.sprOSOther_Sheet1.Cells(rw, 1).Value)
                            DtaRowOI("OthIncTaxable") = Val(frmITR6_19.sprOSOther_Sheet1.Cells(rw, 1).Value)
                            DtaTblOI.Rows.Add(DtaRowOI)
                        End If
                    Next


                    ' Exempt interest adds gross only. OthIncTaxable is forced to 0.
                    If Val(frmITR6_19.txtInterestExmptIncome.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Other Interest"
                        DtaRowOI("OthIncome") = Val(frmITR6_19.txtInterestExmptIncome.Text)
                        DtaRowOI("OthIncOthInfo") = "Exempt"
                        DtaRowOI("OthIncTaxable") = 0
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If

                    ' Exempt dividends are stored the same way, with the Exempt marker.
                    If Val(frmITR6_19.txtDividendExmptIncome.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Dividend"
                        DtaRowOI("OthIncome") = Val(frmITR6_19.txtDividendExmptIncome.Text)
                        DtaRowOI("OthIncOthInfo") = "Exempt"
                        DtaRowOI("OthIncTaxable") = 0
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If

                    ' All non-empty rows are written, including zero amounts, under the fixed
                    ' label "Other Income" with the amount from column 1.
                    For rw As Short = 0 To (frmITR6_19.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1)
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Other Income"
                        DtaRowOI("OthIncome") = Val(frmITR6_19.sprOtherExemptDetails_Sheet1.Cells(rw, 1).Value)
                        DtaRowOI("OthIncOthInfo") = "Exempt"
                        DtaRowOI("OthIncTaxable") = 0
                        DtaTblOI.Rows.Add(DtaRowOI)
                    Next

                    ' Hands over the OthIncome rows while strsql still holds the select from the
                    ' top of the block.
                    UpdateDataSet(strsql, DtaTblOI)

                    ' Clears every expense row for the year, regardless of MinorNo, before the
                    ' inserts below.
                    strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "'"
                    RunSql(strsql)

                    ' Each expense box adds one row only when it reads non-zero. Its amount is
                    ' written as the text of the Val result.
                    If Val(frmITR6_19.txtExpensesSec57.Text) <> 0 Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Others'," & Val(frmITR6_19.txtExpensesSec57.Text).ToString & ")"
                        RunSql(strsql)
                    End If

                    ' Depreciation is inserted as a separate row under its own description.
                    If Val(frmITR6_19.txtDepreciationSec57.Text) <> 0 Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Depreciation'," & Val(frmITR6_19.txtDepreciationSec57.Text).ToString & ")"
                        RunSql(strsql)
                    End If
                End If

            ' This branch reads frmITR5_20 and follows the form 6 branch: the same fixed boxes,
            ' the same coded grid, and an exempt details grid with the fixed label "Other Income"
            ' and its amount from column 1.
            Case "5"
                ' Runs whatever the total, so only the check below decides whether anything is
                ' written back.
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)

                ' A zero total ends the branch after the delete and leaves the expense table
                ' alone.
                If Val(frmITR5_20.txtIncomeFrmOthSrc.Text) <> 0 Then
                    ' strsql keeps this select until UpdateDataSet, which receives it with the
                    ' table.
                    strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                    Dim DtaTblOI As DataTable
                    Dim DtaRowOI As DataRow
                    Dim TotExp As Double = 0

                    ' The table comes back with the OthIncome columns and, after the delete, no
                    ' rows for these keys.
                    DtaTblOI = GetTable(strsql)

                    ''--Other Income--''
                    If Val(frmITR5_20.txtDividendsIncome.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Other Dividend"
                        DtaRowOI("OthIncome") = Val(frmITR5_20.txtDividendsIncome.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR5_20.txtDividendsIncome.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If


                    If Val(frmITR5_20.txtOSbnksaving.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Bank Saving A/c Interest"
                        DtaRowOI("OthIncome") = Val(frmITR5_20.txtOSbnksaving.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR5_20.txtOSbnksaving.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If


                    If Val(frmITR5_20.txtOSTermDeposit.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Bank FDR Interest"
                        DtaRowOI("OthIncome") = Val(frmITR5_20.txtOSTermDeposit.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR5_20.txtOSTermDeposit.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If


                    If Val(frmITR5_20.txtOSTaxRefund.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Interest on IT Refund"
                        DtaRowOI("OthIncome") = Val(frmITR5_20.txtOSTaxRefund.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR5_20.txtOSTaxRefund.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If

                    ' Other interest goes under "Interest Income" at full value.
                    If Val(frmITR5_20.txtOSotherinterest.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Interest Income"
                        DtaRowOI("OthIncome") = Val(frmITR5_20.txtOSotherinterest.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR5_20.txtOSotherinterest.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If
                    If Val(frmITR5_20.txtRentalIncome.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                        DtaRowOI("OthIncome") = Val(frmITR5_20.txtRentalIncome.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR5_20.txtRentalIncome.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If


                    ' Zero-amount rows are skipped. Rows with an amount keep their column 0
                    ' description unless it is one of the two renamed texts.
                    For rw As Short = 0 To (frmITR5_20.sprOSOther_Sheet1.NonEmptyRowCount - 1)
                        If Val(frmITR5_20.sprOSOther_Sheet1.Cells(rw, 1).Value) = 0 Then
                        Else
                            DtaRowOI = DtaTblOI.NewRow
                            DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                            DtaRowOI("AY") = strAY
                            DtaRowOI("MinorNo") = "0"

                            ' Exact text matching decides whether a description is replaced by a
                            ' stored label.
                            Select Case frmITR5_20.sprOSOther_Sheet1.Cells(rw, 0).Text
                                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                    DtaRowOI("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                                Case "115BBDA -Dividend income from domestic company"
                                    DtaRowOI("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                                Case Else
                                    DtaRowOI("strOthIncomeSource") = frmITR5_20.sprOSOther_Sheet1.Cells(rw, 0).Text
                            End Select

                            ' Column 1 supplies both the gross and the taxable amount.
                            DtaRowOI("OthIncome") = Val(frmITR5_20.sprOSOther_Sheet1.Cells(rw, 1).Value)
                            DtaRowOI("OthIncTaxable") = Val(frmITR5_20.sprOSOther_Sheet1.Cells(rw, 1).Value)
                            DtaTblOI.Rows.Add(DtaRowOI)
                        End If
                    Next


                    ' Exempt items carry the Exempt marker and a taxable amount of 0.
                    If Val(frmITR5_20.txtInterestExmptIncome.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Other Interest"
                        DtaRowOI("OthIncome") = Val(frmITR5_20.txtInterestExmptIncome.Text)
                        DtaRowOI("OthIncOthInfo") = "Exempt"
                        DtaRowOI("OthIncTaxable") = 0
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If

                    ' Exempt dividends are stored the same way.
                    If Val(frmITR5_20.txtDividendExmptIncome.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Dividend"
                        DtaRowOI("OthIncome") = Val(frmITR5_20.txtDividendExmptIncome.Text)
                        DtaRowOI("OthIncOthInfo") = "Exempt"
                        DtaRowOI("OthIncTaxable") = 0
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If

                    ' Every non-empty row is written, even with a zero amount, using column 1 for
                    ' the amount.
                    For rw As Short = 0 To (frmITR5_20.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1)
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Other Income"
                        DtaRowOI("OthIncome") = Val(frmITR5_20.sprOtherExemptDetails_Sheet1.Cells(rw, 1).Value)
                        DtaRowOI("OthIncOthInfo") = "Exempt"
                        DtaRowOI("OthIncTaxable") = 0
                        DtaTblOI.Rows.Add(DtaRowOI)
                    Next

                    ' Saves the rebuilt OthIncome rows before strsql is reused below.
                    UpdateDataSet(strsql, DtaTblOI)

                    ' Removes all expense rows for the assessee and year, since no MinorNo is part
                    ' of this delete.
                    strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "'"
                    RunSql(strsql)

                    ' Inserted as 'Others' only when the box reads non-zero.
                    If Val(frmITR5_20.txtExpensesSec57.Text) <> 0 Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Others'," & Val(frmITR5_20.txtExpensesSec57.Text).ToString & ")"
                        RunSql(strsql)
                    End If

                    ' Depreciation gets its own row only when non-zero.
                    If Val(frmITR5_20.txtDepreciationSec57.Text) <> 0 Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Depreciation'," & Val(frmITR5_20.txtDepreciationSec57.Text).ToString & ")"
                        RunSql(strsql)
                    End If
                End If

            ' This branch reads frmITR7_19 and writes only the fixed boxes and the specially taxed
            ' grid. Every row it writes is taxable at its full amount, and none carries an Exempt
            ' marker.
            Case "7"
                ' Unconditional delete of MinorNo '0' rows, so a zero total leaves none saved.
                strsql = "Delete from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                RunSql(strsql)

                ' Gates both the rebuild and the expense section. Expense rows survive a zero
                ' total.
                If Val(frmITR7_19.txtIncomeFrmOthSrc.Text) <> 0 Then
                    ' Stays in strsql until UpdateDataSet after the grid loop.
                    strsql = "Select * from OthIncome where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
                    Dim DtaTblOI As DataTable
                    Dim DtaRowOI As DataRow
                    Dim TotExp As Double = 0

                    ' Filter identical to the delete, so the table starts empty for these keys.
                    DtaTblOI = GetTable(strsql)

                    ''--Other Income--''
                    If Val(frmITR7_19.txtDividendsIncome.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Other Dividend"
                        DtaRowOI("OthIncome") = Val(frmITR7_19.txtDividendsIncome.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR7_19.txtDividendsIncome.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If


                    If Val(frmITR7_19.txtOSbnksaving.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Bank Saving A/c Interest"
                        DtaRowOI("OthIncome") = Val(frmITR7_19.txtOSbnksaving.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR7_19.txtOSbnksaving.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If


                    If Val(frmITR7_19.txtOSTermDeposit.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Bank FDR Interest"
                        DtaRowOI("OthIncome") = Val(frmITR7_19.txtOSTermDeposit.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR7_19.txtOSTermDeposit.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If


                    If Val(frmITR7_19.txtOSTaxRefund.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Interest on IT Refund"
                        DtaRowOI("OthIncome") = Val(frmITR7_19.txtOSTaxRefund.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR7_19.txtOSTaxRefund.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If

                    ' Other interest is stored under "Interest Income".
                    If Val(frmITR7_19.txtOSotherinterest.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Interest Income"
                        DtaRowOI("OthIncome") = Val(frmITR7_19.txtOSotherinterest.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR7_19.txtOSotherinterest.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If
                    ' Rent of a building with plant, machinery or furniture is one row at full
                    ' value.
                    If Val(frmITR7_19.txtRentalIncome.Text) <> 0 Then
                        DtaRowOI = DtaTblOI.NewRow
                        DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                        DtaRowOI("AY") = strAY
                        DtaRowOI("MinorNo") = "0"
                        DtaRowOI("strOthIncomeSource") = "Rent from Building with Plant, Machinery or Furniture"
                        DtaRowOI("OthIncome") = Val(frmITR7_19.txtRentalIncome.Text)
                        DtaRowOI("OthIncTaxable") = Val(frmITR7_19.txtRentalIncome.Text)
                        DtaTblOI.Rows.Add(DtaRowOI)
                    End If


                    ' Grid rows with a zero or blank amount in column 1 are skipped. An empty grid
                    ' adds nothing.
                    For rw As Short = 0 To (frmITR7_19.sprOSOther_Sheet1.NonEmptyRowCount - 1)
                        If Val(frmITR7_19.sprOSOther_Sheet1.Cells(rw, 1).Value) = 0 Then
                        Else
                            DtaRowOI = DtaTblOI.NewRow
                            DtaRowOI("AssesseeNo") = lnAssNoNew.ToString
                            DtaRowOI("AY") = strAY
                            DtaRowOI("MinorNo") = "0"

                            ' Only the two exact descriptions are renamed before saving.
                            Select Case frmITR7_19.sprOSOther_Sheet1.Cells(rw, 0).Text
                                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                                    DtaRowOI("strOthIncomeSource") = "Winnings from Lotteries, Card Games, Gambling, etc."
                                Case "115BBDA -Dividend income from domestic company"
                                    DtaRowOI("strOthIncomeSource") = "Dividend Income from Domestic Company u/s115BBDA"
                                Case Else
                                    DtaRowOI("strOthIncomeSource") = frmITR7_19.sprOSOther_Sheet1.Cells(rw, 0).Text
                            End Select

                            ' Column 1 supplies both amounts, with no deduction applied.
                            DtaRowOI("OthIncome") = Val(frmITR7_19.sprOSOther_Sheet1.Cells(rw, 1).Value)
                            DtaRowOI("OthIncTaxable") = Val(frmITR7_19.sprOSOther_Sheet1.Cells(rw, 1).Value)

                            DtaTblOI.Rows.Add(DtaRowOI)
                        End If
                    Next

                    ' Saves the OthIncome rows. This must come before strsql is overwritten by the
                    ' expense statements.
                    UpdateDataSet(strsql, DtaTblOI)

                    ' Clears every expense row for the assessee and year before the inserts.
                    strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "'"
                    RunSql(strsql)

                    strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & lnAssNoNew.ToString & "'  and AY='" & strAY.ToString & "'"

                    ' Inserted as 'Others' only when the box reads non-zero. Example: 1800 in
                    ' txtExpensesSec57 inserts one row with amount 1800.
                    If Val(frmITR7_19.txtExpensesSec57.Text) <> 0 Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Others'," & Val(frmITR7_19.txtExpensesSec57.Text).ToString & ")"
                        RunSql(strsql)
                    End If

                    ' Depreciation follows the same non-zero rule and is stored as a separate row.
                    If Val(frmITR7_19.txtDepreciationSec57.Text) <> 0 Then
                        strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" & lnAssNoNew.ToString & ",'" & strAY.ToString & "','Depreciation'," & Val(frmITR7_19.txtDepreciationSec57.Text).ToString & ")"
                        RunSql(strsql)
                    End If
                End If

        End Select

    End Sub

End Class
