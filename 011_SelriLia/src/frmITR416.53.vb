' Fills the tax-payment and tax-deduction grids of this ITR form from the database for the
' assessee in intAssesseeNo and the year in strAY. All three payment tables go into the single
' advance-tax grid, and one shared row counter runs across them, so their rows follow one another
' in a fixed order. TDSDetails rows are then sent to one of four grids: salary TDS, property-sale
' TDS, TCS, or other TDS. After each group is written, the grid's own Change handler is called
' with a made-up event for cell (0,0), so whatever that handler works out runs on the finished
' data.
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    Private Sub FillScheduleTDS()
        Dim TDSDT As DataTable

        ' k is the next row in the advance-tax grid. j16, j26, j16A and i are the next rows in the
        ' salary, property-sale, other-TDS and TCS grids. i is never set here, so it starts at
        ' VB's default of 0.
        Dim i, j16, j26, j16A, c, k As Integer
        j16 = 0
        j26 = 0
        j16A = 0
        k = 0

        TDSDT = New DataTable

        strsql = "Select * from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        TDSDT = Connect.GetTable(strsql)

        k = 0

        ' Grid rows are reused from the top. A new row is added only when the counter reaches
        ' RowCount, so each grid grows one row at a time.
        For c = 0 To TDSDT.Rows.Count - 1

            If k >= sprAdvanceTax_Sheet1.RowCount Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If

            ' Rows whose ChallanAmount is null or not positive are skipped, and k does not move
            ' on. For example, amounts 5000, 0, 3000 fill grid rows 0 and 1. A row added just
            ' before a skip is not wasted, because the next kept record writes into it.
            If IIf((IsDBNull(TDSDT.Rows(c).Item("ChallanAmount"))), 0, Val(TDSDT.Rows(c).Item("ChallanAmount"))) > 0 Then
                sprAdvanceTax_Sheet1.Cells(k, 0).Text = "Advance Tax"
                sprAdvanceTax_Sheet1.Cells(k, 1).Text = IIf((IsDBNull(TDSDT.Rows(c).Item("BSRCode"))), "", TDSDT.Rows(c).Item("BSRCode"))
                sprAdvanceTax_Sheet1.Cells(k, 2).Text = IIf((IsDBNull(TDSDT.Rows(c).Item("ChallanDate"))), "", TDSDT.Rows(c).Item("ChallanDate"))
                sprAdvanceTax_Sheet1.Cells(k, 3).Text = IIf((IsDBNull(TDSDT.Rows(c).Item("ChallanNo"))), "", TDSDT.Rows(c).Item("ChallanNo"))
                ' The amount goes into Value, not Text, so the cell holds a number. A null amount
                ' becomes 0.
                sprAdvanceTax_Sheet1.Cells(k, 4).Value = IIf((IsDBNull(TDSDT.Rows(c).Item("ChallanAmount"))), 0, Val(TDSDT.Rows(c).Item("ChallanAmount")))

                k = k + 1
            End If
        Next

        ' k is not reset, so self-assessment payments are added below the advance-tax rows. Unlike
        ' the loop above, every record here is written, whatever its amount.
        strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        TDSDT = Connect.GetTable(strsql)

        For c = 0 To TDSDT.Rows.Count - 1
            If k >= sprAdvanceTax_Sheet1.RowCount Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If

            sprAdvanceTax_Sheet1.Cells(k, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(k, 1).Text = IIf((IsDBNull(TDSDT.Rows(c).Item("BSRCode"))), "", TDSDT.Rows(c).Item("BSRCode"))
            sprAdvanceTax_Sheet1.Cells(k, 2).Text = IIf((IsDBNull(TDSDT.Rows(c).Item("DateOfPayment"))), "", TDSDT.Rows(c).Item("DateOfPayment"))
            sprAdvanceTax_Sheet1.Cells(k, 3).Text = IIf((IsDBNull(TDSDT.Rows(c).Item("ChallanSrNo"))), "", TDSDT.Rows(c).Item("ChallanSrNo"))
            sprAdvanceTax_Sheet1.Cells(k, 4).Value = IIf((IsDBNull(TDSDT.Rows(c).Item("Amount"))), 0, Val(TDSDT.Rows(c).Item("Amount")))

            k = k + 1
        Next

        Dim TDS1DT As DataTable
        TDS1DT = New DataTable
        ' A second source of self-assessment payments, added after the rows from
        ' TaxPaidbeforeSelfAssessment. It is read into its own table variable, but the columns
        ' used are the same.
        strsql = "Select * from SATax where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        TDS1DT = Connect.GetTable(strsql)

        For c = 0 To TDS1DT.Rows.Count - 1
            If k >= sprAdvanceTax_Sheet1.RowCount Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If

            sprAdvanceTax_Sheet1.Cells(k, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(k, 1).Text = IIf((IsDBNull(TDS1DT.Rows(c).Item("BSRCode"))), "", TDS1DT.Rows(c).Item("BSRCode"))
            sprAdvanceTax_Sheet1.Cells(k, 2).Text = IIf((IsDBNull(TDS1DT.Rows(c).Item("DateOfPayment"))), "", TDS1DT.Rows(c).Item("DateOfPayment"))
            sprAdvanceTax_Sheet1.Cells(k, 3).Text = IIf((IsDBNull(TDS1DT.Rows(c).Item("ChallanSrNo"))), "", TDS1DT.Rows(c).Item("ChallanSrNo"))
            ' Here the null check comes before Val, so a null Amount still becomes 0, the same as
            ' the other loops.
            sprAdvanceTax_Sheet1.Cells(k, 4).Value = Val(IIf((IsDBNull(TDS1DT.Rows(c).Item("Amount"))), 0, TDS1DT.Rows(c).Item("Amount")))

            k = k + 1
        Next

        ' The advance-tax Change handler runs only after all three payment sources are written, so
        ' it sees every payment row.
        sprAdvanceTax_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))

        strsql = "Select * From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        TDSDT = Connect.GetTable(strsql)

        ' When there are no TDS rows, the grids are left as they are, but the Change handlers
        ' below still run.
        If TDSDT.Rows.Count > 0 Then
            For c = 0 To TDSDT.Rows.Count - 1

                ' All four grids are checked on every record, whichever one gets it. Each grid
                ' makes sure its own next row exists, so a grid can end with one extra empty row.
                If j16 >= sprTDS16_Sheet1.RowCount Then
                    sprTDS16_Sheet1.RowCount += 1
                End If

                If j26 >= sprTDS26QB_Sheet1.RowCount Then
                    sprTDS26QB_Sheet1.RowCount += 1
                End If

                If j16A >= sprTDS16A_Sheet1.RowCount Then
                    sprTDS16A_Sheet1.RowCount += 1
                End If

                If i >= sprTCS_Sheet1.RowCount Then
                    sprTCS_Sheet1.RowCount += 1
                End If

                ' The tests run in order, and the first match wins. Description is checked before
                ' the TDSTCS flag, so a row marked TCS whose Description is "from Salary" goes to
                ' the salary grid.
                If TDSDT.Rows(c).Item("Description").ToString = "from Salary" Then
                    sprTDS16_Sheet1.Cells(j16, 0).Text = IIf((IsDBNull(TDSDT.Rows(c).Item("DeductorTAN"))), "", TDSDT.Rows(c).Item("DeductorTAN"))
                    sprTDS16_Sheet1.Cells(j16, 1).Text = IIf((IsDBNull(TDSDT.Rows(c).Item("DeductorName"))), "", TDSDT.Rows(c).Item("DeductorName"))
                    ' For numeric columns a null becomes "", and Val("") gives 0. So missing
                    ' amounts show as zero, not as blanks.
                    sprTDS16_Sheet1.Cells(j16, 2).Value = Val(IIf((IsDBNull(TDSDT.Rows(c).Item("AmountPaid"))), "", TDSDT.Rows(c).Item("AmountPaid")))
                    sprTDS16_Sheet1.Cells(j16, 3).Value = Val(IIf((IsDBNull(TDSDT.Rows(c).Item("AmountClaimed"))), "", TDSDT.Rows(c).Item("AmountClaimed")))

                    j16 = j16 + 1
                ElseIf TDSDT.Rows(c).Item("Description").ToString = "Sales of Immovable Property u/s 194IA" Then
                    sprTDS26QB_Sheet1.Cells(j26, 0).Text = IIf((IsDBNull(TDSDT.Rows(c).Item("DeductorTAN"))), "", TDSDT.Rows(c).Item("DeductorTAN"))
                    sprTDS26QB_Sheet1.Cells(j26, 1).Text = IIf((IsDBNull(TDSDT.Rows(c).Item("DeductorName"))), "", TDSDT.Rows(c).Item("DeductorName"))
                    sprTDS26QB_Sheet1.Cells(j26, 2).Text = IIf((IsDBNull(TDSDT.Rows(c).Item("CertificateNo"))), "", TDSDT.Rows(c).Item("CertificateNo"))
                    sprTDS26QB_Sheet1.Cells(j26, 3).Value = Val(IIf((IsDBNull(TDSDT.Rows(c).Item("DeductedYear"))), "", TDSDT.Rows(c).Item("DeductedYear")))
                    sprTDS26QB_Sheet1.Cells(j26, 4).Value = Val(IIf((IsDBNull(TDSDT.Rows(c).Item("AmountBroughtfd"))), "", TDSDT.Rows(c).Item("AmountBroughtfd")))
                    sprTDS26QB_Sheet1.Cells(j26, 5).Value = Val(IIf((IsDBNull(TDSDT.Rows(c).Item("TaxDeducted"))), "", TDSDT.Rows(c).Item("TaxDeducted")))
                    sprTDS26QB_Sheet1.Cells(j26, 6).Value = Val(IIf((IsDBNull(TDSDT.Rows(c).Item("AmountClaimed"))), "", TDSDT.Rows(c).Item("AmountClaimed")))
                    ' Column 7 is not written. Only columns 0–6 and 8 are filled here.
                    sprTDS26QB_Sheet1.Cells(j26, 8).Value = Val(IIf((IsDBNull(TDSDT.Rows(c).Item("AmountCarryfd"))), "", TDSDT.Rows(c).Item("AmountCarryfd")))

                    j26 = j26 + 1
                ElseIf TDSDT.Rows(c).Item("TDSTCS").ToString = "TCS" Then
                    ' Unlike the other TDS grids, TCS cells are filled through Text with the raw
                    ' database values and no Val. A null field shows as an empty cell, not as 0.
                    sprTCS_Sheet1.Cells(i, 0).Text = IIf((IsDBNull(TDSDT.Rows(c).Item("DeductorTAN"))), "", TDSDT.Rows(c).Item("DeductorTAN"))
                    sprTCS_Sheet1.Cells(i, 1).Text = IIf((IsDBNull(TDSDT.Rows(c).Item("DeductorName"))), "", TDSDT.Rows(c).Item("DeductorName"))
                    sprTCS_Sheet1.Cells(i, 2).Text = IIf((IsDBNull(TDSDT.Rows(c).Item("DeductedYear"))), "", TDSDT.Rows(c).Item("DeductedYear"))
                    sprTCS_Sheet1.Cells(i, 3).Text = IIf((IsDBNull(TDSDT.Rows(c).Item("AmountBroughtfd"))), "", TDSDT.Rows(c).Item("AmountBroughtfd"))
                    sprTCS_Sheet1.Cells(i, 4).Text = IIf((IsDBNull(TDSDT.Rows(c).Item("TaxDeducted"))), "", TDSDT.Rows(c).Item("TaxDeducted"))
                    sprTCS_Sheet1.Cells(i, 5).Text = IIf((IsDBNull(TDSDT.Rows(c).Item("AmountClaimed"))), "", TDSDT.Rows(c).Item("AmountClaimed"))
                    sprTCS_Sheet1.Cells(i, 6).Text = IIf((IsDBNull(TDSDT.Rows(c).Item("AmountCarryfd"))), "", TDSDT.Rows(c).Item("AmountCarryfd"))

                    i = i + 1
                Else
                    ' Every row that matches none of the tests above comes here, including rows
                    ' with an empty or unknown Description. Like the property-sale grid, column 7
                    ' is left unwritten.
                    sprTDS16A_Sheet1.Cells(j16A, 0).Text = IIf((IsDBNull(TDSDT.Rows(c).Item("DeductorTAN"))), "", TDSDT.Rows(c).Item("DeductorTAN"))
                    sprTDS16A_Sheet1.Cells(j16A, 1).Text = IIf((IsDBNull(TDSDT.Rows(c).Item("DeductorName"))), "", TDSDT.Rows(c).Item("DeductorName"))
                    sprTDS16A_Sheet1.Cells(j16A, 2).Text = IIf((IsDBNull(TDSDT.Rows(c).Item("CertificateNo"))), "", TDSDT.Rows(c).Item("CertificateNo"))

                    sprTDS16A_Sheet1.Cells(j16A, 3).Value = Val(IIf((IsDBNull(TDSDT.Rows(c).Item("DeductedYear"))), "", TDSDT.Rows(c).Item("DeductedYear")))
                    sprTDS16A_Sheet1.Cells(j16A, 4).Value = Val(IIf((IsDBNull(TDSDT.Rows(c).Item("AmountBroughtfd"))), "", TDSDT.Rows(c).Item("AmountBroughtfd")))
                    sprTDS16A_Sheet1.Cells(j16A, 5).Value = Val(IIf((IsDBNull(TDSDT.Rows(c).Item("TaxDeducted"))), "", TDSDT.Rows(c).Item("TaxDeducted")))
                    sprTDS16A_Sheet1.Cells(j16A, 6).Value = Val(IIf((IsDBNull(TDSDT.Rows(c).Item("AmountClaimed"))), "", TDSDT.Rows(c).Item("AmountClaimed")))
                    sprTDS16A_Sheet1.Cells(j16A, 8).Value = Val(IIf((IsDBNull(TDSDT.Rows(c).Item("AmountCarryfd"))), "", TDSDT.Rows(c).Item("AmountCarryfd")))

                    j16A = j16A + 1
                End If
            Next
        End If

        ' The four TDS/TCS handlers are called one after another, after all the routing is done.
        ' Each gets a SpreadView for its own grid, so each sees its fully filled sheet.
        sprTDS26QB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))
        sprTDS16_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0))
        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))

    End Sub
End Class
