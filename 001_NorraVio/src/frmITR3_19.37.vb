' Loads an assessee's tax payments and tax-deduction records for one assessment year from database
' tables into grid controls on this partial form class. FillScheduleTDS builds SQL from the
' form-level intAssesseeNo and strAY, stores it in strsql, and reads the results through GetTable.
' Payment rows go into sprAdvanceTax. Each TDSDetails record is routed to one of sprTDS16, sprTCS,
' sprTDS26QB or sprTDS16A. After each grid is filled, the method calls that grid's Change handler
' directly with a synthetic event, so whatever logic those handlers hold runs over the newly
' loaded rows.
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

#Region "TDS"

    ''' <summary>
    ''' Grids only gain rows here and are never cleared or shrunk. Any rows already present past the
    ''' last written index keep their earlier contents. Cells are filled by column index, so the
    ''' column meanings are set by the grid layouts rather than by this method.
    ''' </summary>
    Private Sub FillScheduleTDS()
        Dim dt As DataTable = New DataTable
        Dim i As Integer
        ' Each counter is the next free row of its own grid. VB initialises Integer locals to 0,
        ' so every grid is written from row 0.
        Dim intTDS16Row As Integer
        Dim intTDS16ARow As Integer
        Dim intTCSRow As Integer
        Dim intTDS26QBRow As Integer

        ' Both filter values are concatenated straight into the SQL text. intAssesseeNo is
        ' unquoted as a number, while strAY is wrapped in single quotes.
        strsql = "Select * from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt = GetTable(strsql)

        ' One write index is shared across the three payment queries. Rows therefore appear in
        ' query order: advance tax first, then TaxPaidbeforeSelfAssessment, then SATax, with no
        ' gaps between the groups.
        Dim j As Integer = 0
        For i = 0 To dt.Rows.Count - 1
            ' The grid grows before the amount check. For example, with RowCount 3 and j 3, a
            ' record with ChallanAmount 0 still raises RowCount to 4 but leaves j at 3. The next
            ' record with a positive amount then fills row 3, so at most one blank trailing row
            ' results.
            If j >= sprAdvanceTax_Sheet1.RowCount Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            ' Val reads the leading numeric part of the text and gives 0 for empty or non-numeric
            ' text. Such records are skipped, and so are negative amounts. Val("1500.50") gives
            ' 1500.5, which passes the check.
            If Val(dt.Rows(i).Item("ChallanAmount").ToString) > 0 Then
                sprAdvanceTax_Sheet1.Cells(j, 0).Text = "Advance Tax"
                sprAdvanceTax_Sheet1.Cells(j, 1).Text = dt.Rows(i).Item("BSRCode").ToString
                sprAdvanceTax_Sheet1.Cells(j, 2).Text = dt.Rows(i).Item("ChallanDate").ToString
                sprAdvanceTax_Sheet1.Cells(j, 3).Text = dt.Rows(i).Item("ChallanNo").ToString
                sprAdvanceTax_Sheet1.Cells(j, 4).Value = Val(dt.Rows(i).Item("ChallanAmount").ToString)
                j = j + 1
            End If

        Next

        ' Self-assessment payments come from this table and from SATax below, and both are
        ' labelled "SA Tax" with the same five-column layout. Neither has an amount filter, so
        ' zero-amount records are listed too.
        strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dt = New DataTable
        dt = GetTable(strsql)

        For i = 0 To dt.Rows.Count - 1
            If j >= sprAdvanceTax_Sheet1.RowCount Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            sprAdvanceTax_Sheet1.Cells(j, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(j, 1).Text = dt.Rows(i).Item("BSRCode").ToString
            sprAdvanceTax_Sheet1.Cells(j, 2).Text = dt.Rows(i).Item("DateOfPayment").ToString
            sprAdvanceTax_Sheet1.Cells(j, 3).Text = dt.Rows(i).Item("ChallanSrNo").ToString
            sprAdvanceTax_Sheet1.Cells(j, 4).Value = Val(dt.Rows(i).Item("Amount").ToString)
            j = j + 1
        Next

        strsql = "Select * from SATax where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt = New DataTable
        dt = GetTable(strsql)

        For i = 0 To dt.Rows.Count - 1
            If j >= sprAdvanceTax_Sheet1.RowCount Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            sprAdvanceTax_Sheet1.Cells(j, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(j, 1).Text = dt.Rows(i).Item("BSRCode").ToString
            sprAdvanceTax_Sheet1.Cells(j, 2).Text = dt.Rows(i).Item("DateOfPayment").ToString
            sprAdvanceTax_Sheet1.Cells(j, 3).Text = dt.Rows(i).Item("ChallanSrNo").ToString
            sprAdvanceTax_Sheet1.Cells(j, 4).Value = Val(dt.Rows(i).Item("Amount").ToString)
            j = j + 1
        Next

        ' Runs the advance-tax grid's change handler as if cell (0,0) had been edited. It runs
        ' after all three payment sources are loaded and before any TDS grid is touched.
        sprAdvanceTax_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))

        strsql = "Select * From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt = New DataTable
        dt = GetTable(strsql)

        ' With no TDSDetails records the loop is skipped. The four TDS/TCS grids keep their
        ' existing rows, but their change handlers still run at the end.
        If dt.Rows.Count > 0 Then

            For i = 0 To dt.Rows.Count - 1


                ' All four grids are grown for every record, even though only one grid receives
                ' it. A counter stays equal to RowCount only while its grid is unused, so each
                ' grid ends with at most one spare row beyond the rows written.
                If intTDS16Row >= sprTDS16_Sheet1.RowCount Then
                    sprTDS16_Sheet1.RowCount += 1
                End If
                If intTDS26QBRow >= sprTDS26QB_Sheet1.RowCount Then
                    sprTDS26QB_Sheet1.RowCount += 1
                End If
                If intTDS16ARow >= sprTDS16A_Sheet1.RowCount Then
                    sprTDS16A_Sheet1.RowCount += 1
                End If
                If intTCSRow >= sprTCS_Sheet1.RowCount Then
                    sprTCS_Sheet1.RowCount += 1
                End If

                ' Routing is first-match. "from Salary" is tested first, then TDSTCS = "TCS", then
                ' the three property/rent descriptions, and everything else falls to sprTDS16A. A
                ' salary record flagged TCS therefore lands in sprTDS16.
                If dt.Rows(i).Item("Description").ToString = "from Salary" Then
                    sprTDS16_Sheet1.Cells(intTDS16Row, 0).Text = dt.Rows(i).Item("DeductorTAN").ToString
                    sprTDS16_Sheet1.Cells(intTDS16Row, 1).Text = dt.Rows(i).Item("DeductorName").ToString
                    ' Salary amounts are stored as numeric Values through Val. The TCS branch
                    ' below instead copies every field as raw text.
                    sprTDS16_Sheet1.Cells(intTDS16Row, 2).Value = Val(dt.Rows(i).Item("AmountPaid").ToString)
                    sprTDS16_Sheet1.Cells(intTDS16Row, 3).Value = Val(dt.Rows(i).Item("AmountClaimed").ToString)
                    intTDS16Row = intTDS16Row + 1

                ElseIf dt.Rows(i).Item("TDSTCS").ToString = "TCS" Then
                    ' TCS columns 0 to 6 take the stored strings unchanged. An empty or
                    ' non-numeric amount stays as typed rather than becoming 0.
                    sprTCS_Sheet1.Cells(intTCSRow, 0).Text = dt.Rows(i).Item("DeductorTAN").ToString
                    sprTCS_Sheet1.Cells(intTCSRow, 1).Text = dt.Rows(i).Item("DeductorName").ToString
                    sprTCS_Sheet1.Cells(intTCSRow, 2).Text = dt.Rows(i).Item("DeductedYear").ToString
                    sprTCS_Sheet1.Cells(intTCSRow, 3).Text = dt.Rows(i).Item("AmountBroughtfd").ToString
                    sprTCS_Sheet1.Cells(intTCSRow, 4).Text = dt.Rows(i).Item("TaxDeducted").ToString
                    sprTCS_Sheet1.Cells(intTCSRow, 5).Text = dt.Rows(i).Item("AmountClaimed").ToString
                    sprTCS_Sheet1.Cells(intTCSRow, 6).Text = dt.Rows(i).Item("AmountCarryfd").ToString
                    intTCSRow = intTCSRow + 1


                ElseIf dt.Rows(i).Item("Description").ToString = "Rent Paid by Ind/HUF u/s 194IB" Or dt.Rows(i).Item("Description").ToString = "Sales of Immovable Property u/s 194IA" Or dt.Rows(i).Item("Description").ToString = "Sale of Agricultural land u/s 2(14)" Then
                    ' Brought-forward year and amount are written only when the amount is strictly
                    ' positive. The sprTDS16A branch uses <> 0, so a negative brought-forward
                    ' amount appears there but not here.
                    sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 2).Text = dt.Rows(i).Item("DeductorTAN").ToString
                    If Val(dt.Rows(i).Item("AmountBroughtfd").ToString) > 0 Then
                        sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 3).Text = dt.Rows(i).Item("DeductedYear").ToString
                        sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 4).Text = Val(dt.Rows(i).Item("AmountBroughtfd").ToString)
                    End If
                    ' A non-blank TDSFor selects the other-PAN layout. AmountClaimed goes to both
                    ' columns 7 and 8, OthIncome to 6, AmountPaid to 12 and OthPAN to 1.
                    If Trim(dt.Rows(i).Item("TDSFor").ToString) <> "" Then
                        sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 0).Text = "O - Other PAN"
                        sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 1).Text = dt.Rows(i).Item("OthPAN").ToString
                        sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 8).Text = Val(dt.Rows(i).Item("AmountClaimed").ToString)
                        sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 7).Text = Val(dt.Rows(i).Item("AmountClaimed").ToString)
                        sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 6).Text = Val(dt.Rows(i).Item("OthIncome").ToString)
                        sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 12).Text = Val(dt.Rows(i).Item("AmountPaid").ToString)

                        ' Column 13 gets a head code derived from Description. For records
                        ' reaching this branch, 194IB rent becomes HP, 194IA property sale becomes
                        ' CG, and agricultural land becomes EI.
                        Select Case dt.Rows(i).Item("Description").ToString
                            Case "from House Property", "Rent Paid by Ind/HUF u/s 194IB"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 13).Value = "HP"

                            Case "from Business / Profession"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 13).Value = "BP"

                            Case "from Capital Gain", "Sales of Immovable Property u/s 194IA"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 13).Value = "CG"

                            Case "from Other Sources"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 13).Value = "OS"

                            Case "from Exempt Income", "Sale of Agricultural land u/s 2(14)"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 13).Value = "EI"

                        End Select
                        ' Carry-forward is copied as raw text, not passed through Val.
                        sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 14).Text = dt.Rows(i).Item("AmountCarryfd").ToString

                    Else
                        ' A TDSSpouse of exactly "Yes" after trimming is still labelled "S -
                        ' Self". Here TaxDeducted goes to both columns 5 and 10, AmountPaid to 9
                        ' and SpousePAN to 11, while columns 8, 12, 13 and 14 are left unwritten
                        ' for the row.
                        If Trim(dt.Rows(i).Item("TDSSpouse").ToString) = "Yes" Then
                            sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 0).Text = "S - Self"
                            sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 5).Text = Val(dt.Rows(i).Item("TaxDeducted").ToString)
                            sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 9).Text = Val(dt.Rows(i).Item("AmountPaid").ToString)
                            sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 10).Text = Val(dt.Rows(i).Item("TaxDeducted").ToString)
                            sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 11).Text = dt.Rows(i).Item("SpousePAN").ToString
                        Else
                            ' The plain self layout puts TaxDeducted in column 5, AmountClaimed in
                            ' 8 and AmountPaid in 12. It then adds the head code in 13 and the
                            ' carry-forward in 14.
                            sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 0).Text = "S - Self"
                            sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 5).Text = Val(dt.Rows(i).Item("TaxDeducted").ToString)
                            sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 8).Text = Val(dt.Rows(i).Item("AmountClaimed").ToString)
                            sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 12).Text = Val(dt.Rows(i).Item("AmountPaid").ToString)
                            Select Case dt.Rows(i).Item("Description").ToString
                                Case "from House Property", "Rent Paid by Ind/HUF u/s 194IB"
                                    sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 13).Value = "HP"

                                Case "from Business / Profession"
                                    sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 13).Value = "BP"

                                Case "from Capital Gain", "Sales of Immovable Property u/s 194IA"
                                    sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 13).Value = "CG"

                                Case "from Other Sources"
                                    sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 13).Value = "OS"

                                Case "from Exempt Income", "Sale of Agricultural land u/s 2(14)"
                                    sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 13).Value = "EI"

                            End Select
                            sprTDS26QB_Sheet1.Cells(intTDS26QBRow, 14).Text = dt.Rows(i).Item("AmountCarryfd").ToString
                        End If
                    End If


                    ' The row counter advances once per routed record, whichever sub-layout was
                    ' used.
                    intTDS26QBRow = intTDS26QBRow + 1

                Else
                    ' This branch catches every record not matched above, including descriptions
                    ' such as "from House Property" or "from Other Sources". It uses the same
                    ' column layout as sprTDS26QB.
                    sprTDS16A_Sheet1.Cells(intTDS16ARow, 2).Text = dt.Rows(i).Item("DeductorTAN").ToString
                    If Val(dt.Rows(i).Item("AmountBroughtfd").ToString) <> 0 Then
                        sprTDS16A_Sheet1.Cells(intTDS16ARow, 3).Text = dt.Rows(i).Item("DeductedYear").ToString
                        ' Val turns the brought-forward text into a number, which is then assigned
                        ' to Text and so displays in its converted form. For example, "2500.00"
                        ' shows as 2500.
                        sprTDS16A_Sheet1.Cells(intTDS16ARow, 4).Text = Val(dt.Rows(i).Item("AmountBroughtfd").ToString)
                    End If
                    If Trim(dt.Rows(i).Item("TDSFor").ToString) <> "" Then
                        sprTDS16A_Sheet1.Cells(intTDS16ARow, 0).Text = "O - Other PAN"
                        sprTDS16A_Sheet1.Cells(intTDS16ARow, 1).Text = dt.Rows(i).Item("OthPAN").ToString
                        sprTDS16A_Sheet1.Cells(intTDS16ARow, 8).Text = Val(dt.Rows(i).Item("AmountClaimed").ToString)
                        sprTDS16A_Sheet1.Cells(intTDS16ARow, 7).Text = Val(dt.Rows(i).Item("AmountClaimed").ToString)
                        sprTDS16A_Sheet1.Cells(intTDS16ARow, 6).Text = Val(dt.Rows(i).Item("OthIncome").ToString)
                        sprTDS16A_Sheet1.Cells(intTDS16ARow, 12).Text = Val(dt.Rows(i).Item("AmountPaid").ToString)
                        ' The other-PAN mapping matches the list used for sprTDS26QB except that
                        ' agricultural land is not listed. A description matching no case leaves
                        ' column 13 empty.
                        Select Case dt.Rows(i).Item("Description").ToString
                            Case "from House Property", "Rent Paid by Ind/HUF u/s 194IB"
                                sprTDS16A_Sheet1.Cells(intTDS16ARow, 13).Value = "HP"

                            Case "from Business / Profession"
                                sprTDS16A_Sheet1.Cells(intTDS16ARow, 13).Value = "BP"

                            Case "from Capital Gain", "Sales of Immovable Property u/s 194IA"
                                sprTDS16A_Sheet1.Cells(intTDS16ARow, 13).Value = "CG"

                            Case "from Other Sources"
                                sprTDS16A_Sheet1.Cells(intTDS16ARow, 13).Value = "OS"

                            Case "from Exempt Income"
                                sprTDS16A_Sheet1.Cells(intTDS16ARow, 13).Value = "EI"

                        End Select
                        sprTDS16A_Sheet1.Cells(intTDS16ARow, 14).Text = dt.Rows(i).Item("AmountCarryfd").ToString

                    Else
                        If Trim(dt.Rows(i).Item("TDSSpouse").ToString) = "Yes" Then
                            sprTDS16A_Sheet1.Cells(intTDS16ARow, 0).Text = "S - Self"
                            sprTDS16A_Sheet1.Cells(intTDS16ARow, 5).Text = Val(dt.Rows(i).Item("TaxDeducted").ToString)
                            sprTDS16A_Sheet1.Cells(intTDS16ARow, 9).Text = Val(dt.Rows(i).Item("AmountPaid").ToString)
                            sprTDS16A_Sheet1.Cells(intTDS16ARow, 10).Text = Val(dt.Rows(i).Item("TaxDeducted").ToString)
                            sprTDS16A_Sheet1.Cells(intTDS16ARow, 11).Text = dt.Rows(i).Item("SpousePAN").ToString
                        Else
                            sprTDS16A_Sheet1.Cells(intTDS16ARow, 0).Text = "S - Self"
                            sprTDS16A_Sheet1.Cells(intTDS16ARow, 5).Text = Val(dt.Rows(i).Item("TaxDeducted").ToString)
                            sprTDS16A_Sheet1.Cells(intTDS16ARow, 8).Text = Val(dt.Rows(i).Item("AmountClaimed").ToString)
                            sprTDS16A_Sheet1.Cells(intTDS16ARow, 12).Text = Val(dt.Rows(i).Item("AmountPaid").ToString)
                            ' The self mapping lists only the five "from ..." descriptions. Any
                            ' other description leaves column 13 blank for the row.
                            Select Case dt.Rows(i).Item("Description").ToString
                                Case "from House Property"
                                    sprTDS16A_Sheet1.Cells(intTDS16ARow, 13).Value = "HP"

                                Case "from Business / Profession"
                                    sprTDS16A_Sheet1.Cells(intTDS16ARow, 13).Value = "BP"

                                Case "from Capital Gain"
                                    sprTDS16A_Sheet1.Cells(intTDS16ARow, 13).Value = "CG"

                                Case "from Other Sources"
                                    sprTDS16A_Sheet1.Cells(intTDS16ARow, 13).Value = "OS"

                                Case "from Exempt Income"
                                    sprTDS16A_Sheet1.Cells(intTDS16ARow, 13).Value = "EI"

                            End Select
                            sprTDS16A_Sheet1.Cells(intTDS16ARow, 14).Text = dt.Rows(i).Item("AmountCarryfd").ToString
                        End If
                    End If

                    ' This counter advances only in the fall-through branch, so sprTDS16A rows
                    ' stay contiguous.
                    intTDS16ARow = intTDS16ARow + 1

                End If

            Next

        End If

        dt.Dispose()

        ' The remaining handlers run with synthetic edits at cell (0,0), in the order sprTDS26QB,
        ' sprTDS16, sprTDS16A, sprTCS. Each runs only after every TDSDetails record has been
        ' placed.
        sprTDS26QB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))
        sprTDS16_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0))
        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))

        sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
    End Sub

#End Region

End Class
