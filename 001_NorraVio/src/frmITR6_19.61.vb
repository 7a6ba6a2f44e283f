' Fills the form's tax-paid grids for the current assessee and assessment year from the database.
' Advance and self-assessment tax challans go into one grid, and TDS and TCS rows are split among
' three others. Every query is keyed on TPITRMod1.intAssesseeNo and TPITRMod1.strAY, so both must
' be set before the fill runs, and TPITRMod1.strsql is overwritten by each query in turn. Rows
' come back through GetTable and are written cell by cell, and each grid keeps its own running
' counter that advances only when a row is actually written. After each group of grids is loaded,
' its Change handler is invoked directly so that handler's logic runs once over the filled data.
Imports Microsoft.Office.Interop.Word
Imports System.Data.OleDb
Imports ElvaTec

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is cleared first: writing starts at row 0 of each grid, and rows past the last
    ''' written one keep whatever they already held.
    ''' </summary>
    Private Sub FillScheduleTDS()
        Dim intTDS16ACtr As Integer
        Dim intTDS26QBCtr As Integer
        Dim intTCSCtr As Integer

        ' The assessee number is concatenated unquoted and the year quoted; the same key pair
        ' filters all four queries in this method.
        TPITRMod1.strsql = "Select * from AdvTaxDetails where AssesseeNo=" & TPITRMod1.intAssesseeNo.ToString & " And AY='" & TPITRMod1.strAY & "'"
        Dim DtAdvTax As New DataTable
        DtAdvTax = GetTable(TPITRMod1.strsql)
        Dim i As Integer
        Dim intAdvTaxCtr As Integer
        For i = 0 To DtAdvTax.Rows.Count - 1
            ' Every loop here uses this growth rule. When the counter reaches the last row, one
            ' row is added, so a spare row always follows the last written one. Example: with
            ' RowCount 1 and counter 0, 0 >= 0 gives RowCount 2 and row 0 is filled; next, 1 >= 1
            ' gives RowCount 3. A skipped challan adds no second row, because the unchanged
            ' counter no longer meets the test.
            If intAdvTaxCtr >= sprAdvanceTax_Sheet1.RowCount - 1 Then sprAdvanceTax_Sheet1.RowCount += 1
            ' Only challans with a positive amount are listed. A null or zero ChallanAmount skips
            ' the row without advancing intAdvTaxCtr, so the next challan takes that grid row.
            If IIf(IsDBNull(DtAdvTax.Rows(i)("ChallanAmount")), 0, Val(DtAdvTax.Rows(i)("ChallanAmount"))) > 0 Then
                sprAdvanceTax_Sheet1.Cells(intAdvTaxCtr, 0).Text = "Advance Tax"
                sprAdvanceTax_Sheet1.Cells(intAdvTaxCtr, 1).Text = DtAdvTax.Rows(i)("BSRCode").ToString
                ' The date is written through ToString, so if the column holds a date, its text
                ' follows the current culture's date-and-time format.
                sprAdvanceTax_Sheet1.Cells(intAdvTaxCtr, 2).Text = DtAdvTax.Rows(i)("ChallanDate").ToString
                sprAdvanceTax_Sheet1.Cells(intAdvTaxCtr, 3).Text = DtAdvTax.Rows(i)("ChallanNo").ToString
                ' Column 4 gets a numeric Value rather than Text. Val yields 0 for empty or
                ' non-numeric text and stops at the first character it cannot read, so "1,500"
                ' gives 1.
                sprAdvanceTax_Sheet1.Cells(intAdvTaxCtr, 4).Value = Val(DtAdvTax.Rows(i)("ChallanAmount").ToString)
                intAdvTaxCtr += 1
            End If
        Next
        'SA tax
        TPITRMod1.strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' ;"
        DtAdvTax = New DataTable
        DtAdvTax = GetTable(TPITRMod1.strsql)

        ' Self-assessment payments from this table and the next are appended after the advance tax
        ' rows in the same grid, continuing intAdvTaxCtr. Unlike advance tax, no amount filter
        ' applies, so zero-amount payments are listed too.
        For i = 0 To DtAdvTax.Rows.Count - 1
            If intAdvTaxCtr >= sprAdvanceTax_Sheet1.RowCount - 1 Then sprAdvanceTax_Sheet1.RowCount += 1
            sprAdvanceTax_Sheet1.Cells(intAdvTaxCtr, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(intAdvTaxCtr, 1).Text = DtAdvTax.Rows(i)("BSRCode").ToString
            sprAdvanceTax_Sheet1.Cells(intAdvTaxCtr, 2).Text = DtAdvTax.Rows(i)("DateOfPayment").ToString
            sprAdvanceTax_Sheet1.Cells(intAdvTaxCtr, 3).Text = DtAdvTax.Rows(i)("ChallanSrNo").ToString
            sprAdvanceTax_Sheet1.Cells(intAdvTaxCtr, 4).Value = Val(DtAdvTax.Rows(i)("Amount").ToString)
            intAdvTaxCtr += 1
        Next
        TPITRMod1.strsql = "Select * from SATax where AssesseeNo=" & TPITRMod1.intAssesseeNo.ToString & " And AY='" & TPITRMod1.strAY & "'"
        DtAdvTax = New DataTable
        DtAdvTax = GetTable(TPITRMod1.strsql)
        ' This second self-assessment source is read with the same column names and the same "SA
        ' Tax" label, after the previous table's rows.
        For i = 0 To DtAdvTax.Rows.Count - 1
            If intAdvTaxCtr >= sprAdvanceTax_Sheet1.RowCount - 1 Then sprAdvanceTax_Sheet1.RowCount += 1
            sprAdvanceTax_Sheet1.Cells(intAdvTaxCtr, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(intAdvTaxCtr, 1).Text = DtAdvTax.Rows(i)("BSRCode").ToString
            sprAdvanceTax_Sheet1.Cells(intAdvTaxCtr, 2).Text = DtAdvTax.Rows(i)("DateOfPayment").ToString
            sprAdvanceTax_Sheet1.Cells(intAdvTaxCtr, 3).Text = DtAdvTax.Rows(i)("ChallanSrNo").ToString
            sprAdvanceTax_Sheet1.Cells(intAdvTaxCtr, 4).Value = Val(DtAdvTax.Rows(i)("Amount").ToString)
            intAdvTaxCtr += 1
        Next
        ' Runs the advance tax grid's change handler as though cell (0,0) had been edited, with a
        ' throwaway sender, so whatever it derives from the grid reflects the bulk load.
        sprAdvanceTax_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))
        'Fill in TDS and TCS details
        TPITRMod1.strsql = "Select * From TDSDetails Where AssesseeNo=" & TPITRMod1.intAssesseeNo.ToString & " And AY='" & TPITRMod1.strAY & "'"
        DtAdvTax = New DataTable
        DtAdvTax = GetTable(TPITRMod1.strsql)
        ' On an empty result the loop is skipped, but the three change handlers at the end still
        ' run.
        If DtAdvTax.Rows.Count > 0 Then
            For i = 0 To DtAdvTax.Rows.Count - 1
                ' All three grids are checked on every row, whichever one receives it. The counter
                ' test keeps each grid from growing again until its own counter advances.
                If intTDS16ACtr >= sprTDS16A_Sheet1.RowCount - 1 Then sprTDS16A_Sheet1.RowCount += 1
                If intTDS26QBCtr >= sprTDS26QB_Sheet1.RowCount - 1 Then sprTDS26QB_Sheet1.RowCount += 1
                If intTCSCtr >= sprTCS_Sheet1.RowCount - 1 Then sprTCS_Sheet1.RowCount += 1
                ' Routing is by exact text. The 194IA property-sale description goes to sprTDS26QB
                ' whatever TDSTCS holds. Otherwise TDSTCS "TCS" goes to sprTCS and "TDS" goes to
                ' sprTDS16A, and any other value writes nothing and moves no counter.
                If DtAdvTax.Rows(i)("Description").ToString = "Sales of Immovable Property u/s 194IA" Then
                    sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 2).Text = DtAdvTax.Rows(i)("DeductorTAN").ToString
                    ' Year and brought-forward amount are filled only for a positive amount here,
                    ' while the 16A branch fills them for any nonzero amount, negatives included.
                    If Val(DtAdvTax.Rows(i)("AmountBroughtfd").ToString) > 0 Then
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 3).Text = DtAdvTax.Rows(i)("DeductedYear").ToString
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 4).Text = Val(DtAdvTax.Rows(i)("AmountBroughtfd").ToString)
                    End If
                    ' A non-blank TDSFor marks tax credited to another PAN: that PAN and OthIncome
                    ' are shown, AmountClaimed fills both columns 7 and 8, and TaxDeducted is not
                    ' written. Otherwise the row is the assessee's own, with TaxDeducted in column
                    ' 5 and AmountClaimed only in column 8.
                    If Trim(DtAdvTax.Rows(i)("TDSFor").ToString) <> "" Then
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 0).Text = "O - Other PAN"
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 1).Text = DtAdvTax.Rows(i)("OthPAN").ToString
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 8).Text = Val(DtAdvTax.Rows(i)("AmountClaimed").ToString)
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 6).Text = Val(DtAdvTax.Rows(i)("OthIncome").ToString)
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 7).Text = Val(DtAdvTax.Rows(i)("AmountClaimed").ToString)
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 12).Text = Val(DtAdvTax.Rows(i)("AmountPaid").ToString)
                        ' Maps the description to a two-letter income-head code in column 13; a
                        ' description matching no case leaves that cell untouched. In this branch
                        ' Description is always the 194IA text, so the code is always "CG".
                        Select Case DtAdvTax.Rows(i)("Description").ToString
                            Case "from House Property", "Rent Paid by Ind/HUF u/s 194IB"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 13).Value = "HP"
                            Case "from Business / Profession"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 13).Value = "BP"
                            Case "from Capital Gain", "Sales of Immovable Property u/s 194IA"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 13).Value = "CG"
                            Case "from Other Sources"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 13).Value = "OS"
                            Case "from Exempt Income", "Sale of Agricultural land u/s 2(14)"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 13).Value = "EI"
                        End Select
                        ' AmountCarryfd is copied as raw text rather than through Val, so a null
                        ' shows as an empty cell instead of 0.
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 14).Text = DtAdvTax.Rows(i)("AmountCarryfd").ToString
                    Else
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 0).Text = "S - Self"
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 5).Text = Val(DtAdvTax.Rows(i)("TaxDeducted").ToString)
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 8).Text = Val(DtAdvTax.Rows(i)("AmountClaimed").ToString)
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 12).Text = Val(DtAdvTax.Rows(i)("AmountPaid").ToString)
                        Select Case DtAdvTax.Rows(i)("Description").ToString
                            Case "from House Property", "Rent Paid by Ind/HUF u/s 194IB"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 13).Value = "HP"
                            Case "from Business / Profession"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 13).Value = "BP"
                            Case "from Capital Gain", "Sales of Immovable Property u/s 194IA"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 13).Value = "CG"
                            Case "from Other Sources"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 13).Value = "OS"
                            Case "from Exempt Income", "Sale of Agricultural land u/s 2(14)"
                                sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 13).Value = "EI"
                        End Select
                        sprTDS26QB_Sheet1.Cells(intTDS26QBCtr, 14).Text = DtAdvTax.Rows(i)("AmountCarryfd").ToString
                    End If
                    intTDS26QBCtr += 1
                Else
                    ' TCS values are copied as raw text with no Val conversion, so nulls stay
                    ' blank and the amounts are not reformatted.
                    If DtAdvTax.Rows(i)("TDSTCS").ToString = "TCS" Then
                        sprTCS_Sheet1.Cells(intTCSCtr, 0).Text = DtAdvTax.Rows(i)("DeductorTAN").ToString
                        sprTCS_Sheet1.Cells(intTCSCtr, 1).Text = DtAdvTax.Rows(i)("DeductorName").ToString
                        sprTCS_Sheet1.Cells(intTCSCtr, 2).Text = DtAdvTax.Rows(i)("DeductedYear").ToString
                        sprTCS_Sheet1.Cells(intTCSCtr, 3).Text = DtAdvTax.Rows(i)("AmountBroughtfd").ToString
                        sprTCS_Sheet1.Cells(intTCSCtr, 4).Text = DtAdvTax.Rows(i)("TaxDeducted").ToString
                        sprTCS_Sheet1.Cells(intTCSCtr, 5).Text = DtAdvTax.Rows(i)("AmountClaimed").ToString
                        sprTCS_Sheet1.Cells(intTCSCtr, 6).Text = DtAdvTax.Rows(i)("AmountCarryfd").ToString
                        intTCSCtr += 1
                    Else
                        If DtAdvTax.Rows(i)("TDSTCS").ToString = "TDS" Then
                            sprTDS16A_Sheet1.Cells(intTDS16ACtr, 2).Text = DtAdvTax.Rows(i)("DeductorTAN").ToString
                            If Val(DtAdvTax.Rows(i)("AmountBroughtfd").ToString) <> 0 Then
                                sprTDS16A_Sheet1.Cells(intTDS16ACtr, 3).Text = DtAdvTax.Rows(i)("DeductedYear").ToString
                                sprTDS16A_Sheet1.Cells(intTDS16ACtr, 4).Text = Val(DtAdvTax.Rows(i)("AmountBroughtfd").ToString)
                            End If
                            If Trim(DtAdvTax.Rows(i)("TDSFor").ToString) <> "" Then
                                sprTDS16A_Sheet1.Cells(intTDS16ACtr, 0).Text = "O - Other PAN"
                                sprTDS16A_Sheet1.Cells(intTDS16ACtr, 1).Text = DtAdvTax.Rows(i)("OthPAN").ToString
                                sprTDS16A_Sheet1.Cells(intTDS16ACtr, 8).Text = Val(DtAdvTax.Rows(i)("AmountClaimed").ToString)
                                sprTDS16A_Sheet1.Cells(intTDS16ACtr, 7).Text = Val(DtAdvTax.Rows(i)("AmountClaimed").ToString)
                                sprTDS16A_Sheet1.Cells(intTDS16ACtr, 6).Text = Val(DtAdvTax.Rows(i)("OthIncome").ToString)
                                sprTDS16A_Sheet1.Cells(intTDS16ACtr, 12).Text = Val(DtAdvTax.Rows(i)("AmountPaid").ToString)
                                ' This other-PAN mapping also lists the 194IB rent description
                                ' under "HP".
                                Select Case DtAdvTax.Rows(i)("Description").ToString
                                    Case "from House Property", "Rent Paid by Ind/HUF u/s 194IB"
                                        sprTDS16A_Sheet1.Cells(intTDS16ACtr, 13).Value = "HP"
                                    Case "from Business / Profession"
                                        sprTDS16A_Sheet1.Cells(intTDS16ACtr, 13).Value = "BP"
                                    Case "from Capital Gain", "Sales of Immovable Property u/s 194IA"
                                        sprTDS16A_Sheet1.Cells(intTDS16ACtr, 13).Value = "CG"
                                    Case "from Other Sources"
                                        sprTDS16A_Sheet1.Cells(intTDS16ACtr, 13).Value = "OS"
                                    Case "from Exempt Income"
                                        sprTDS16A_Sheet1.Cells(intTDS16ACtr, 13).Value = "EI"
                                End Select
                                sprTDS16A_Sheet1.Cells(intTDS16ACtr, 14).Text = DtAdvTax.Rows(i)("AmountCarryfd").ToString
                            Else
                                sprTDS16A_Sheet1.Cells(intTDS16ACtr, 0).Text = "S - Self"
                                sprTDS16A_Sheet1.Cells(intTDS16ACtr, 5).Text = Val(DtAdvTax.Rows(i)("TaxDeducted").ToString)
                                sprTDS16A_Sheet1.Cells(intTDS16ACtr, 8).Text = Val(DtAdvTax.Rows(i)("AmountClaimed").ToString)
                                sprTDS16A_Sheet1.Cells(intTDS16ACtr, 12).Text = Val(DtAdvTax.Rows(i)("AmountPaid").ToString)
                                ' This mapping lists only the five "from ..." descriptions, so any
                                ' other description leaves column 13 as it was.
                                Select Case DtAdvTax.Rows(i)("Description").ToString
                                    Case "from House Property"
                                        sprTDS16A_Sheet1.Cells(intTDS16ACtr, 13).Value = "HP"
                                    Case "from Business / Profession"
                                        sprTDS16A_Sheet1.Cells(intTDS16ACtr, 13).Value = "BP"
                                    Case "from Capital Gain"
                                        sprTDS16A_Sheet1.Cells(intTDS16ACtr, 13).Value = "CG"
                                    Case "from Other Sources"
                                        sprTDS16A_Sheet1.Cells(intTDS16ACtr, 13).Value = "OS"
                                    Case "from Exempt Income"
                                        sprTDS16A_Sheet1.Cells(intTDS16ACtr, 13).Value = "EI"
                                End Select
                                sprTDS16A_Sheet1.Cells(intTDS16ACtr, 14).Text = DtAdvTax.Rows(i)("AmountCarryfd").ToString
                            End If
                            intTDS16ACtr += 1
                        End If
                    End If
                End If
            Next
        End If

        ' After the TDS/TCS load, each of the three grids has its change handler run once, in the
        ' order 26QB, 16A, TCS, with the same synthetic event at cell (0,0).
        sprTDS26QB_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))
        sprTDS16A_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTCS_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))

    End Sub

End Class
