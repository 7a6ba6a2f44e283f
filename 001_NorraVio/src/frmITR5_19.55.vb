' Loads one assessee's tax payments and deductions for one assessment year from the database into
' the Spread grids on this form. Payment rows from three tables are stacked, in order, into the
' advance tax grid. Deduction rows are then split by type into the TCS grid, the grid for the two
' section 194IA/194IB descriptions, and the general TDS grid. Each grid is written from row 0 and
' gains one row at a time as needed, and rows past the last one written keep their earlier
' contents. After a grid is filled, its change handler is called once with a synthetic change at
' cell (0,0).
Imports Microsoft.Office.Interop
Imports System.Math

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The query strings are built from the shared intAssesseeNo and strAY, and strsql is reused
    ''' for each query. The advance tax grid is filled and its handler called before any deduction
    ''' grid is touched.
    ''' </summary>
    Private Sub FillScheduleTDS()
        ' These are separate write positions for the three deduction grids. They start at 0
        ' because VB initialises Integer locals to zero.
        Dim intTDS16ACount, intTDS26QBCount, intTCSCount As Integer

        Dim dtTDS As New DataTable
        strsql = "Select * from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dtTDS = Connect.GetTable(strsql)
        ' IntrwCnt is one write position shared by all three payment queries, so their rows follow
        ' each other in the advance tax grid without gaps.
        Dim i, IntrwCnt As Integer
        IntrwCnt = 0
        For i = 0 To dtTDS.Rows.Count - 1
            ' The grid grows only when the next write position falls outside it, so it gains at
            ' most one spare row. For example, with RowCount 0 and a first record whose amount is
            ' 0, RowCount becomes 1 but nothing is written. A second record of 500 then fills row
            ' 0.
            If IntrwCnt >= sprAdvanceTax_Sheet1.RowCount Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            ' Val returns 0 for empty or non-numeric text, so such advance tax records are
            ' skipped, as are zero and negative amounts.
            If Val(dtTDS.Rows(i)("ChallanAmount").ToString) > 0 Then

                sprAdvanceTax_Sheet1.Cells(IntrwCnt, 0).Text = "Advance Tax"
                sprAdvanceTax_Sheet1.Cells(IntrwCnt, 1).Text = dtTDS.Rows(i)("BSRCode").ToString
                sprAdvanceTax_Sheet1.Cells(IntrwCnt, 2).Text = dtTDS.Rows(i)("ChallanDate").ToString
                sprAdvanceTax_Sheet1.Cells(IntrwCnt, 3).Text = dtTDS.Rows(i)("ChallanNo").ToString
                sprAdvanceTax_Sheet1.Cells(IntrwCnt, 4).Value = Val(dtTDS.Rows(i)("ChallanAmount").ToString)
                IntrwCnt = IntrwCnt + 1
            End If
        Next

        ' Self-assessment payments are appended after the advance tax rows with no amount filter.
        ' Records from this table and from SATax get the same "SA Tax" label and the same columns.
        strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "' ;"
        ' The assignment on the next line replaces this new table, so the DataTable actually used
        ' is the one GetTable returns.
        dtTDS = New DataTable()
        dtTDS = Connect.GetTable(strsql)
        For i = 0 To dtTDS.Rows.Count - 1
            If IntrwCnt >= sprAdvanceTax_Sheet1.RowCount Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            sprAdvanceTax_Sheet1.Cells(IntrwCnt, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(IntrwCnt, 1).Text = dtTDS.Rows(i)("BSRCode").ToString
            sprAdvanceTax_Sheet1.Cells(IntrwCnt, 2).Text = dtTDS.Rows(i)("DateOfPayment").ToString
            sprAdvanceTax_Sheet1.Cells(IntrwCnt, 3).Text = dtTDS.Rows(i)("ChallanSrNo").ToString
            sprAdvanceTax_Sheet1.Cells(IntrwCnt, 4).Value = Val(dtTDS.Rows(i)("Amount").ToString)
            IntrwCnt = IntrwCnt + 1
        Next

        ' This is the second source of "SA Tax" rows. Its column names are the same as the
        ' previous query's, so the loop body is identical.
        strsql = "Select * from SATax where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dtTDS = New DataTable()
        dtTDS = Connect.GetTable(strsql)
        For i = 0 To dtTDS.Rows.Count - 1
            If IntrwCnt >= sprAdvanceTax_Sheet1.RowCount Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            sprAdvanceTax_Sheet1.Cells(IntrwCnt, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(IntrwCnt, 1).Text = dtTDS.Rows(i)("BSRCode").ToString
            sprAdvanceTax_Sheet1.Cells(IntrwCnt, 2).Text = dtTDS.Rows(i)("DateOfPayment").ToString
            sprAdvanceTax_Sheet1.Cells(IntrwCnt, 3).Text = dtTDS.Rows(i)("ChallanSrNo").ToString
            sprAdvanceTax_Sheet1.Cells(IntrwCnt, 4).Value = Val(dtTDS.Rows(i)("Amount").ToString)
            IntrwCnt = IntrwCnt + 1
        Next

        ' The change handler is called directly with a fabricated event for cell (0,0), so
        ' whatever it does on an edit runs once over the loaded rows.
        sprAdvanceTax_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))

        strsql = "Select * From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dtTDS = New DataTable()
        dtTDS = Connect.GetTable(strsql)
        ' If there are no deduction records, no deduction grid is written. Their change handlers
        ' below still run.
        If dtTDS.Rows.Count > 0 Then
            For i = 0 To dtTDS.Rows.Count - 1
                ' All three grids are checked on every record, whichever grid receives it. An
                ' unused grid can therefore gain one blank trailing row.
                If intTDS26QBCount >= sprTDS26QB_Sheet1.RowCount Then
                    sprTDS26QB_Sheet1.RowCount += 1
                End If
                If intTDS16ACount >= sprTDS16A_Sheet1.RowCount Then
                    sprTDS16A_Sheet1.RowCount += 1
                End If
                If intTCSCount >= sprTCS_Sheet1.RowCount Then
                    sprTCS_Sheet1.RowCount += 1
                End If

                ' TDSTCS is tested first, so a TCS record goes to the TCS grid whatever its
                ' Description. The seven columns are copied as text without Val conversion.
                If dtTDS.Rows(i)("TDSTCS").ToString = "TCS" Then

                    sprTCS_Sheet1.Cells(intTCSCount, 0).Text = dtTDS.Rows(i)("DeductorTAN").ToString
                    sprTCS_Sheet1.Cells(intTCSCount, 1).Text = dtTDS.Rows(i)("DeductorName").ToString
                    sprTCS_Sheet1.Cells(intTCSCount, 2).Text = dtTDS.Rows(i)("DeductedYear").ToString
                    sprTCS_Sheet1.Cells(intTCSCount, 3).Text = dtTDS.Rows(i)("AmountBroughtfd").ToString
                    sprTCS_Sheet1.Cells(intTCSCount, 4).Text = dtTDS.Rows(i)("TaxDeducted").ToString
                    sprTCS_Sheet1.Cells(intTCSCount, 5).Text = dtTDS.Rows(i)("AmountClaimed").ToString
                    sprTCS_Sheet1.Cells(intTCSCount, 6).Text = dtTDS.Rows(i)("AmountCarryfd").ToString
                    intTCSCount = intTCSCount + 1
                ElseIf dtTDS.Rows(i)("Description").ToString = "Rent Paid by Ind/HUF u/s 194IB" Or dtTDS.Rows(i)("Description").ToString = "Sales of Immovable Property u/s 194IA" Then
                    sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 2).Text = dtTDS.Rows(i)("DeductorTAN").ToString
                    ' Year and brought-forward amount are filled only for a positive amount here.
                    ' The 16A branch uses <> 0 and so also accepts negative amounts.
                    If Val(dtTDS.Rows(i)("AmountBroughtfd").ToString) > 0 Then
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 3).Text = dtTDS.Rows(i)("DeductedYear").ToString
                        ' Val returns a Double, which is converted implicitly to text when it is
                        ' assigned to Text.
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 4).Text = Val(dtTDS.Rows(i)("AmountBroughtfd").ToString)
                    End If
                    ' Any non-blank TDSFor marks the deduction as claimed for another PAN. This
                    ' branch leaves column 5 (tax deducted) unset and writes the claimed amount to
                    ' both columns 7 and 8.
                    If Trim(dtTDS.Rows(i)("TDSFor").ToString) <> "" Then
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 0).Text = "O - Other PAN"
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 1).Text = dtTDS.Rows(i)("OthPAN").ToString
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 8).Text = Val(dtTDS.Rows(i)("AmountClaimed").ToString)
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 7).Text = Val(dtTDS.Rows(i)("AmountClaimed").ToString)
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 6).Text = Val(dtTDS.Rows(i)("OthIncome").ToString)
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 12).Text = Val(dtTDS.Rows(i)("AmountPaid").ToString)
                        ' Only the two section descriptions reach this grid, so rent maps to "HP"
                        ' and a property sale to "CG". A description matching no case leaves
                        ' column 13 as it was.
                        Select Case dtTDS.Rows(i)("Description").ToString
                            Case "from House Property", "Rent Paid by Ind/HUF u/s 194IB"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 13).Value = "HP"
                            Case "from Business / Profession"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 13).Value = "BP"
                            Case "from Capital Gain", "Sales of Immovable Property u/s 194IA"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 13).Value = "CG"
                            Case "from Other Sources"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 13).Value = "OS"
                            Case "from Exempt Income"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 13).Value = "EI"
                        End Select
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 14).Text = dtTDS.Rows(i)("AmountCarryfd").ToString
                    Else
                        ' "S - Self" rows carry TaxDeducted in column 5 but leave columns 1, 6 and
                        ' 7 unwritten. Values left in those cells from an earlier load stay.
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 0).Text = "S - Self"
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 5).Text = Val(dtTDS.Rows(i)("TaxDeducted").ToString)
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 8).Text = Val(dtTDS.Rows(i)("AmountClaimed").ToString)
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 12).Text = Val(dtTDS.Rows(i)("AmountPaid").ToString)
                        Select Case dtTDS.Rows(i)("Description").ToString
                            Case "from House Property", "Rent Paid by Ind/HUF u/s 194IB"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 13).Value = "HP"
                            Case "from Business / Profession"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 13).Value = "BP"
                            Case "from Capital Gain", "Sales of Immovable Property u/s 194IA"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 13).Value = "CG"
                            Case "from Other Sources"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 13).Value = "OS"
                            Case "from Exempt Income"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 13).Value = "EI"
                        End Select
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCount, 14).Text = dtTDS.Rows(i)("AmountCarryfd").ToString
                    End If
                    intTDS26QBCount = intTDS26QBCount + 1
                Else
                    sprTDS16A_Sheet1.Cells(intTDS16ACount, 2).Text = dtTDS.Rows(i)("DeductorTAN").ToString
                    ' A non-zero value, negative included, brings in the deduction year and the
                    ' brought-forward amount. Otherwise columns 3 and 4 are left untouched.
                    If Val(dtTDS.Rows(i)("AmountBroughtfd").ToString) <> 0 Then
                        sprTDS16A_Sheet1.Cells(intTDS16ACount, 3).Text = dtTDS.Rows(i)("DeductedYear").ToString
                        sprTDS16A_Sheet1.Cells(intTDS16ACount, 4).Text = Val(dtTDS.Rows(i)("AmountBroughtfd").ToString)
                    End If

                    If Trim(dtTDS.Rows(i)("TDSFor").ToString) <> "" Then
                        sprTDS16A_Sheet1.Cells(intTDS16ACount, 0).Text = "O - Other PAN"
                        sprTDS16A_Sheet1.Cells(intTDS16ACount, 1).Text = dtTDS.Rows(i)("OthPAN").ToString
                        sprTDS16A_Sheet1.Cells(intTDS16ACount, 8).Text = Val(dtTDS.Rows(i)("AmountClaimed").ToString)
                        sprTDS16A_Sheet1.Cells(intTDS16ACount, 7).Text = Val(dtTDS.Rows(i)("AmountClaimed").ToString)
                        sprTDS16A_Sheet1.Cells(intTDS16ACount, 6).Text = Val(dtTDS.Rows(i)("OthIncome").ToString)
                        ' The other PAN is written twice, to column 1 and to column 11. Only the
                        ' 16A grid's Other-PAN branch writes column 11.
                        sprTDS16A_Sheet1.Cells(intTDS16ACount, 11).Text = dtTDS.Rows(i)("OthPAN").ToString
                        sprTDS16A_Sheet1.Cells(intTDS16ACount, 12).Text = Val(dtTDS.Rows(i)("AmountPaid").ToString)
                        ' Here the 194IB/194IA case labels are included, but those descriptions
                        ' never reach this grid because of the earlier ElseIf.
                        Select Case dtTDS.Rows(i)("Description").ToString
                            Case "from House Property", "Rent Paid by Ind/HUF u/s 194IB"
                                sprTDS16A_Sheet1.Cells(intTDS16ACount, 13).Value = "HP"
                            Case "from Business / Profession"
                                sprTDS16A_Sheet1.Cells(intTDS16ACount, 13).Value = "BP"
                            Case "from Capital Gain", "Sales of Immovable Property u/s 194IA"
                                sprTDS16A_Sheet1.Cells(intTDS16ACount, 13).Value = "CG"
                            Case "from Other Sources"
                                sprTDS16A_Sheet1.Cells(intTDS16ACount, 13).Value = "OS"
                            Case "from Exempt Income"
                                sprTDS16A_Sheet1.Cells(intTDS16ACount, 13).Value = "EI"
                        End Select
                        sprTDS16A_Sheet1.Cells(intTDS16ACount, 14).Text = dtTDS.Rows(i)("AmountCarryfd").ToString
                    Else
                        sprTDS16A_Sheet1.Cells(intTDS16ACount, 0).Text = "S - Self"
                        sprTDS16A_Sheet1.Cells(intTDS16ACount, 5).Text = Val(dtTDS.Rows(i)("TaxDeducted").ToString)
                        sprTDS16A_Sheet1.Cells(intTDS16ACount, 8).Text = Val(dtTDS.Rows(i)("AmountClaimed").ToString)
                        sprTDS16A_Sheet1.Cells(intTDS16ACount, 12).Text = Val(dtTDS.Rows(i)("AmountPaid").ToString)
                        ' This Self branch maps only the five "from ..." descriptions. Anything
                        ' else leaves column 13 unchanged.
                        Select Case dtTDS.Rows(i)("Description").ToString
                            Case "from House Property"
                                sprTDS16A_Sheet1.Cells(intTDS16ACount, 13).Value = "HP"
                            Case "from Business / Profession"
                                sprTDS16A_Sheet1.Cells(intTDS16ACount, 13).Value = "BP"
                            Case "from Capital Gain"
                                sprTDS16A_Sheet1.Cells(intTDS16ACount, 13).Value = "CG"
                            Case "from Other Sources"
                                sprTDS16A_Sheet1.Cells(intTDS16ACount, 13).Value = "OS"
                            Case "from Exempt Income"
                                sprTDS16A_Sheet1.Cells(intTDS16ACount, 13).Value = "EI"
                        End Select
                        sprTDS16A_Sheet1.Cells(intTDS16ACount, 14).Text = dtTDS.Rows(i)("AmountCarryfd").ToString
                    End If

                    ' Each record advances exactly one grid's counter. The counters therefore sum
                    ' to the number of TDSDetails rows.
                    intTDS16ACount = intTDS16ACount + 1
                End If

            Next i
        End If
        ' Only the deduction DataTable is disposed here. The payment tables were replaced earlier
        ' by reassigning dtTDS.
        dtTDS.Dispose()

        ' Each deduction grid's handler gets its own synthetic change at (0,0), called in the
        ' order 26QB, 16A, TCS after all three grids have been filled.
        sprTDS26QB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))
        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
    End Sub
End Class
