' Loads the assessee's tax payments and tax credits for the current assessment year into the
' form's spreadsheet grids. FillScheduleTDS reads four tables through GetTable, each filtered by
' intAssesseeNo and strAY. It writes advance-tax and self-assessment challans into sprAdvanceTax
' using one shared row cursor, then splits TDSDetails rows across three other grids. After
' filling, it calls each grid's Change handler directly so the handlers' work runs without a user
' edit. Grids only grow here and are never cleared, so rows beyond the ones filled keep whatever
' they held before.
Imports System.Data.Odbc
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' intAssesseeNo and strAY must be set before this runs, because every query is built from
    ''' them.
    ''' </summary>
    Private Sub FillScheduleTDS()
        Dim DTTCS As New DataTable

        ''''' Advance Tax
        strsql = "Select * from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        DTTCS = (GetTable(strsql))

        Dim i As Integer
        Dim SrNo As Integer
        ' Each counter is the next free row of its own grid (16A, 26QB, TCS) and starts at 0.
        Dim SrNoA, SrNoQ, SrNoC As Integer
        ' j is shared by all three payment loops, so self-assessment rows continue directly after
        ' the advance-tax rows in the same grid.
        Dim j As Integer = 0
        For i = 0 To DTTCS.Rows.Count - 1
            ' The grid grows before the amount test, so a skipped row can leave at most one blank
            ' trailing row. j does not advance on a skip, so the next pass finds RowCount already
            ' greater than j and does not grow the grid again.
            If j >= sprAdvanceTax_Sheet1.RowCount Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            ' Rows whose ChallanAmount is null, zero, negative or non-numeric are skipped, since
            ' Val returns 0 for text it cannot parse. Example: amounts 500, 0 and 700 fill grid
            ' rows 0 and 1, and j ends at 2.
            If IIf(IsDBNull(DTTCS.Rows(i).Item("ChallanAmount")), 0, Val(DTTCS.Rows(i).Item("ChallanAmount"))) > 0 Then
                sprAdvanceTax_Sheet1.Cells(j, 0).Text = "Advance Tax"
                sprAdvanceTax_Sheet1.Cells(j, 1).Text = IIf(IsDBNull(DTTCS.Rows(i).Item("BSRCode")), "", DTTCS.Rows(i).Item("BSRCode"))
                sprAdvanceTax_Sheet1.Cells(j, 2).Text = IIf(IsDBNull(DTTCS.Rows(i).Item("ChallanDate")), "", DTTCS.Rows(i).Item("ChallanDate"))
                sprAdvanceTax_Sheet1.Cells(j, 3).Text = IIf(IsDBNull(DTTCS.Rows(i).Item("ChallanNo")), "", DTTCS.Rows(i).Item("ChallanNo"))
                sprAdvanceTax_Sheet1.Cells(j, 4).Value = IIf(IsDBNull(DTTCS.Rows(i).Item("ChallanAmount")), 0, Val(DTTCS.Rows(i).Item("ChallanAmount")))
                j += 1
            End If
        Next

        ' Unlike advance tax, rows here are not filtered on amount. They are labelled "SA Tax" and
        ' take their date and number from DateOfPayment and ChallanSrNo.
        strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "' ;"
        DTTCS = GetTable(strsql)


        For i = 0 To DTTCS.Rows.Count - 1
            If j >= sprAdvanceTax_Sheet1.RowCount Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If

            sprAdvanceTax_Sheet1.Cells(j, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(j, 1).Text = IIf(IsDBNull(DTTCS.Rows(i).Item("BSRCode")), "", DTTCS.Rows(i).Item("BSRCode"))
            sprAdvanceTax_Sheet1.Cells(j, 2).Text = IIf(IsDBNull(DTTCS.Rows(i).Item("DateOfPayment")), "", DTTCS.Rows(i).Item("DateOfPayment"))
            sprAdvanceTax_Sheet1.Cells(j, 3).Text = IIf(IsDBNull(DTTCS.Rows(i).Item("ChallanSrNo")), "", DTTCS.Rows(i).Item("ChallanSrNo"))
            sprAdvanceTax_Sheet1.Cells(j, 4).Value = IIf(IsDBNull(DTTCS.Rows(i).Item("Amount")), 0, Val(DTTCS.Rows(i).Item("Amount")))
            j += 1
        Next
        Dim DTSATax As New DataTable

        ' SATax rows are also labelled "SA Tax" and are appended after the previous block, using
        ' the same j.
        strsql = "Select * from SATax where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        DTSATax = GetTable(strsql)
        For i = 0 To DTSATax.Rows.Count - 1
            If j >= sprAdvanceTax_Sheet1.RowCount Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            sprAdvanceTax_Sheet1.Cells(j, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(j, 1).Text = IIf(IsDBNull(DTSATax.Rows(i).Item("BSRCode")), "", DTSATax.Rows(i).Item("BSRCode"))
            sprAdvanceTax_Sheet1.Cells(j, 2).Text = IIf(IsDBNull(DTSATax.Rows(i).Item("DateOfPayment")), "", DTSATax.Rows(i).Item("DateOfPayment"))
            sprAdvanceTax_Sheet1.Cells(j, 3).Text = IIf(IsDBNull(DTSATax.Rows(i).Item("ChallanSrNo")), "", DTSATax.Rows(i).Item("ChallanSrNo"))
            ' The null check happens before Val, so a null Amount becomes 0.
            sprAdvanceTax_Sheet1.Cells(j, 4).Value = Val(IIf(IsDBNull(DTSATax.Rows(i).Item("Amount")), 0, DTSATax.Rows(i).Item("Amount")))
            j += 1
        Next
        ' The handler is invoked directly on the filled grid. The sender is a throwaway Object and
        ' the event reports row 0, column 0.
        sprAdvanceTax_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))
        strsql = "Select * From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        DTTCS = GetTable(strsql)
        If DTTCS.Rows.Count > 0 Then
            For i = 0 To DTTCS.Rows.Count - 1
                ' All three grids are checked for growth before the row is classified. A grid that
                ' receives nothing can therefore gain one empty trailing row; for example, an
                ' empty sprTCS grows to 1 row when only TDS rows exist.
                If SrNoA >= sprTDS16A_Sheet1.RowCount Then
                    sprTDS16A_Sheet1.RowCount += 1
                End If
                If SrNoQ >= sprTDS26QB_Sheet1.RowCount Then
                    sprTDS26QB_Sheet1.RowCount += 1
                End If
                If SrNoC >= sprTCS_Sheet1.RowCount Then
                    sprTCS_Sheet1.RowCount += 1
                End If
                ' The Description match is tested first, so a 194IA row goes to the 26QB grid
                ' whatever its TDSTCS value. Rows that match no branch are dropped.
                If (DTTCS.Rows(i).Item("Description").ToString = "Sales of Immovable Property u/s 194IA") Then
                    sprTDS26QB_Sheet1.Cells(SrNoQ, 0).Text = IIf(IsDBNull(DTTCS.Rows(i).Item("DeductorTAN")), "", DTTCS.Rows(i).Item("DeductorTAN").ToString)
                    sprTDS26QB_Sheet1.Cells(SrNoQ, 1).Text = IIf(IsDBNull(DTTCS.Rows(i).Item("DeductorName")), "", DTTCS.Rows(i).Item("DeductorName").ToString)
                    sprTDS26QB_Sheet1.Cells(SrNoQ, 2).Text = IIf(IsDBNull(DTTCS.Rows(i).Item("CertificateNo")), "", DTTCS.Rows(i).Item("CertificateNo").ToString)
                    sprTDS26QB_Sheet1.Cells(SrNoQ, 3).Value = IIf(IsDBNull(DTTCS.Rows(i).Item("DeductedYear")), "", DTTCS.Rows(i).Item("DeductedYear").ToString)
                    ' Val of the empty string is 0, so null amounts are stored as 0.
                    sprTDS26QB_Sheet1.Cells(SrNoQ, 4).Value = Val(IIf(IsDBNull(DTTCS.Rows(i).Item("AmountBroughtfd")), "", DTTCS.Rows(i).Item("AmountBroughtfd")))
                    sprTDS26QB_Sheet1.Cells(SrNoQ, 5).Value = Val(IIf(IsDBNull(DTTCS.Rows(i).Item("TaxDeducted")), "", DTTCS.Rows(i).Item("TaxDeducted")))
                    sprTDS26QB_Sheet1.Cells(SrNoQ, 6).Value = Val(IIf(IsDBNull(DTTCS.Rows(i).Item("AmountClaimed")), "", DTTCS.Rows(i).Item("AmountClaimed")))
                    sprTDS26QB_Sheet1.Cells(SrNoQ, 7).Value = Val(IIf(IsDBNull(DTTCS.Rows(i).Item("AmountCarryfd")), "", DTTCS.Rows(i).Item("AmountCarryfd")))
                    SrNoQ = SrNoQ + 1
                ElseIf (DTTCS.Rows(i).Item("TDSTCS").ToString = "TCS") Then

                    ' The TCS grid has no certificate column, and its amounts are written as Text
                    ' without Val, so they keep their stored form and nulls become blank.
                    sprTCS_Sheet1.Cells(SrNoC, 0).Text = IIf(IsDBNull(DTTCS.Rows(i).Item("DeductorTAN")), "", DTTCS.Rows(i).Item("DeductorTAN"))
                    sprTCS_Sheet1.Cells(SrNoC, 1).Text = IIf(IsDBNull(DTTCS.Rows(i).Item("DeductorName")), "", DTTCS.Rows(i).Item("DeductorName"))
                    sprTCS_Sheet1.Cells(SrNoC, 2).Text = IIf(IsDBNull(DTTCS.Rows(i).Item("DeductedYear")), "", DTTCS.Rows(i).Item("DeductedYear"))
                    sprTCS_Sheet1.Cells(SrNoC, 3).Text = IIf(IsDBNull(DTTCS.Rows(i).Item("AmountBroughtfd")), "", DTTCS.Rows(i).Item("AmountBroughtfd"))
                    sprTCS_Sheet1.Cells(SrNoC, 4).Text = IIf(IsDBNull(DTTCS.Rows(i).Item("TaxDeducted")), "", DTTCS.Rows(i).Item("TaxDeducted"))
                    sprTCS_Sheet1.Cells(SrNoC, 5).Text = IIf(IsDBNull(DTTCS.Rows(i).Item("AmountClaimed")), "", DTTCS.Rows(i).Item("AmountClaimed"))
                    sprTCS_Sheet1.Cells(SrNoC, 6).Text = IIf(IsDBNull(DTTCS.Rows(i).Item("AmountCarryfd")), "", DTTCS.Rows(i).Item("AmountCarryfd"))
                    SrNoC = SrNoC + 1
                ElseIf (DTTCS.Rows(i).Item("TDSTCS").ToString = "TDS") Then

                    sprTDS16A_Sheet1.Cells(SrNoA, 0).Text = IIf(IsDBNull(DTTCS.Rows(i).Item("DeductorTAN")), "", DTTCS.Rows(i).Item("DeductorTAN"))
                    sprTDS16A_Sheet1.Cells(SrNoA, 1).Text = IIf(IsDBNull(DTTCS.Rows(i).Item("DeductorName")), "", DTTCS.Rows(i).Item("DeductorName"))
                    sprTDS16A_Sheet1.Cells(SrNoA, 2).Text = IIf(IsDBNull(DTTCS.Rows(i).Item("CertificateNo")), "", DTTCS.Rows(i).Item("CertificateNo"))
                    sprTDS16A_Sheet1.Cells(SrNoA, 3).Value = IIf(IsDBNull(DTTCS.Rows(i).Item("DeductedYear")), "", DTTCS.Rows(i).Item("DeductedYear").ToString)
                    sprTDS16A_Sheet1.Cells(SrNoA, 4).Value = Val(IIf(IsDBNull(DTTCS.Rows(i).Item("AmountBroughtfd")), "", DTTCS.Rows(i).Item("AmountBroughtfd")))
                    sprTDS16A_Sheet1.Cells(SrNoA, 5).Value = Val(IIf(IsDBNull(DTTCS.Rows(i).Item("TaxDeducted")), "", DTTCS.Rows(i).Item("TaxDeducted")))
                    sprTDS16A_Sheet1.Cells(SrNoA, 6).Value = Val(IIf(IsDBNull(DTTCS.Rows(i).Item("AmountClaimed")), "", DTTCS.Rows(i).Item("AmountClaimed")))
                    sprTDS16A_Sheet1.Cells(SrNoA, 7).Value = Val(IIf(IsDBNull(DTTCS.Rows(i).Item("AmountCarryfd")), "", DTTCS.Rows(i).Item("AmountCarryfd")))
                    SrNoA = SrNoA + 1
                End If
            Next
        End If
        DTTCS.Dispose()
        ' The handlers run only after every TDSDetails row has been placed, in the order 26QB,
        ' 16A, TCS.
        sprTDS26QB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
    End Sub

End Class
