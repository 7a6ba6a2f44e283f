' Loads an assessee's tax payments and withheld or collected tax records for the current
' assessment year into the form's spreadsheet grids. FillScheduleTDS reads three payment tables
' into the advance-tax grid, then splits TDSDetails rows across three further grids, using the
' shared strsql, intAssesseeNo, strAY and Connect.GetTable. Each grid has its own write-row
' counter, and a sheet grows by one row whenever its counter reaches RowCount. After each group of
' grids is filled, the matching Change handlers are called directly with a synthetic event at cell
' 0,0.
Imports SelriLia.TPITRMod1
Imports FarPoint.Win.Spread
Imports System.Windows.Forms

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

#Region "Schedule TDS"

    Private Sub FillScheduleTDS()
        ' The counters hold the next row to write: t for the advance-tax grid, d for the 26QB
        ' grid, t1 for TCS and t2 for the 16A grid; d, t1 and t2 start at 0 by default.
        Dim r As Integer
        Dim d As Integer
        Dim t As Integer
        Dim t1 As Integer
        Dim t2 As Integer

        ' t is never reset between the three payment sources, so their rows append in order:
        ' AdvTaxDetails, then TaxPaidbeforeSelfAssessment, then SATax.
        t = 0
        Dim dtTaxPaid As New DataTable
        ' Single quotes inside strAY are doubled so the value stays one quoted SQL literal.
        strsql = "Select * from AdvTaxDetails where AssesseeNo=" + intAssesseeNo.ToString + " And AY='" + Replace(strAY, "'", "''") + "'"
        dtTaxPaid = Connect.GetTable(strsql)

        For r = 0 To dtTaxPaid.Rows.Count - 1
            ' The sheet is grown before the amount test, so a skipped record can still add a row.
            ' For example, with RowCount 0 and a first challan of 0, RowCount becomes 1 but row 0
            ' stays empty until the next kept record fills it.
            If t >= sprAdvanceTax_Sheet1.RowCount Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If

            ' Only challans with a positive amount are written, and t advances only for them. A
            ' null amount counts as 0 and is skipped.
            If (IIf(IsDBNull(dtTaxPaid.Rows(r)("ChallanAmount")), 0, Val(dtTaxPaid.Rows(r)("ChallanAmount")))) > 0 Then
                sprAdvanceTax_Sheet1.Cells(t, 0).Text = "Advance Tax"
                sprAdvanceTax_Sheet1.Cells(t, 1).Text = IIf(IsDBNull(dtTaxPaid.Rows(r)("BSRCode")), "", dtTaxPaid.Rows(r)("BSRCode"))
                sprAdvanceTax_Sheet1.Cells(t, 2).Text = IIf(IsDBNull(dtTaxPaid.Rows(r)("ChallanDate")), "", dtTaxPaid.Rows(r)("ChallanDate"))
                sprAdvanceTax_Sheet1.Cells(t, 3).Text = IIf(IsDBNull(dtTaxPaid.Rows(r)("ChallanNo")), "", dtTaxPaid.Rows(r)("ChallanNo"))
                ' Val reads the leading numeric part of the value, so "1500.50" becomes 1500.5 and
                ' non-numeric text becomes 0.
                sprAdvanceTax_Sheet1.Cells(t, 4).Value = IIf(IsDBNull(dtTaxPaid.Rows(r)("ChallanAmount")), 0, Val(dtTaxPaid.Rows(r)("ChallanAmount")))
                t = t + 1
            End If
        Next

        ' This second source is also labelled "SA Tax", but it has no amount filter, so zero or
        ' null amounts are written as 0 rows.
        strsql = "Select * FROM TaxPaidbeforeSelfAssessment " _
               & "WHERE AssesseeNo = " + intAssesseeNo.ToString + " AND AY = '" + Replace(strAY, "'", "''") + "' ;"

        dtTaxPaid = Connect.GetTable(strsql)

        For r = 0 To dtTaxPaid.Rows.Count - 1
            If t >= sprAdvanceTax_Sheet1.RowCount Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If

            sprAdvanceTax_Sheet1.Cells(t, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(t, 1).Text = IIf(IsDBNull(dtTaxPaid.Rows(r)("BSRCode")), "", dtTaxPaid.Rows(r)("BSRCode"))
            sprAdvanceTax_Sheet1.Cells(t, 2).Text = IIf(IsDBNull(dtTaxPaid.Rows(r)("DateOfPayment")), "", dtTaxPaid.Rows(r)("DateOfPayment"))
            sprAdvanceTax_Sheet1.Cells(t, 3).Text = IIf(IsDBNull(dtTaxPaid.Rows(r)("ChallanSrNo")), "", dtTaxPaid.Rows(r)("ChallanSrNo"))
            sprAdvanceTax_Sheet1.Cells(t, 4).Value = IIf(IsDBNull(dtTaxPaid.Rows(r)("Amount")), 0, Val(dtTaxPaid.Rows(r)("Amount")))
            t = t + 1
        Next

        'Fill SA Tax details
        Dim dtSATax As New DataTable
        ' SATax uses the same column names as TaxPaidbeforeSelfAssessment, so both fill the grid
        ' identically.
        strsql = "Select * from SATax where AssesseeNo=" + intAssesseeNo.ToString + " And AY='" + Replace(strAY, "'", "''") + "'"
        dtSATax = Connect.GetTable(strsql)

        For r = 0 To dtSATax.Rows.Count - 1
            If t >= sprAdvanceTax_Sheet1.RowCount Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If

            sprAdvanceTax_Sheet1.Cells(t, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(t, 1).Text = IIf(IsDBNull(dtSATax.Rows(r)("BSRCode")), "", dtSATax.Rows(r)("BSRCode"))
            sprAdvanceTax_Sheet1.Cells(t, 2).Text = IIf(IsDBNull(dtSATax.Rows(r)("DateOfPayment")), "", dtSATax.Rows(r)("DateOfPayment"))
            sprAdvanceTax_Sheet1.Cells(t, 3).Text = IIf(IsDBNull(dtSATax.Rows(r)("ChallanSrNo")), "", dtSATax.Rows(r)("ChallanSrNo"))
            sprAdvanceTax_Sheet1.Cells(t, 4).Value = Val(IIf(IsDBNull(dtSATax.Rows(r)("Amount")), 0, dtSATax.Rows(r)("Amount")))
            t = t + 1
        Next

        ' The handler is invoked by hand once all three loops finish, so whatever it derives from
        ' the advance-tax grid reflects every loaded row.
        sprAdvanceTax_Change(New Object, New ChangeEventArgs(New SpreadView(sprAdvanceTax), 0, 0))

        Dim dt As New DataTable
        strsql = "Select * From TDSDetails Where AssesseeNo=" + intAssesseeNo.ToString + " And AY='" + Replace(strAY, "'", "''") + "'"
        dt = Connect.GetTable(strsql)
        If dt.Rows.Count > 0 Then
            For r = 0 To dt.Rows.Count - 1
                ' All three sheets are checked on every record, so a sheet may gain a row even
                ' when the record is routed to another grid.
                If t2 >= sprTDS16A_Sheet1.RowCount Then
                    sprTDS16A_Sheet1.RowCount += 1
                End If

                If d >= sprTDS26QB_Sheet1.RowCount Then
                    sprTDS26QB_Sheet1.RowCount += 1
                End If

                If t1 >= sprTCS_Sheet1.RowCount Then
                    sprTCS_Sheet1.RowCount += 1
                End If

                ' The description test comes first, so a 194IA record goes to the 26QB grid
                ' whatever its TDSTCS value. Records matching none of the three branches are not
                ' shown.
                If dt.Rows(r)("Description").ToString = "Sales of Immovable Property u/s 194IA" Then
                    sprTDS26QB_Sheet1.Cells(d, 0).Text = IIf(IsDBNull(dt.Rows(r)("DeductorTAN")), "", dt.Rows(r)("DeductorTAN").ToString)
                    sprTDS26QB_Sheet1.Cells(d, 1).Text = IIf(IsDBNull(dt.Rows(r)("DeductorName")), "", dt.Rows(r)("DeductorName").ToString)
                    sprTDS26QB_Sheet1.Cells(d, 2).Text = IIf(IsDBNull(dt.Rows(r)("CertificateNo")), "", dt.Rows(r)("CertificateNo").ToString)

                    ' DeductedYear is stored as a string Value, while the amount columns are
                    ' stored as numbers.
                    sprTDS26QB_Sheet1.Cells(d, 3).Value = IIf(IsDBNull(dt.Rows(r)("DeductedYear")), "", dt.Rows(r)("DeductedYear").ToString)
                    ' A null gives "" from IIf, and Val("") returns 0, so missing amounts appear
                    ' as 0.
                    sprTDS26QB_Sheet1.Cells(d, 4).Value = Val(IIf(IsDBNull(dt.Rows(r)("AmountBroughtfd")), "", dt.Rows(r)("AmountBroughtfd")))
                    sprTDS26QB_Sheet1.Cells(d, 5).Value = Val(IIf(IsDBNull(dt.Rows(r)("TaxDeducted")), "", dt.Rows(r)("TaxDeducted")))
                    sprTDS26QB_Sheet1.Cells(d, 6).Value = Val(IIf(IsDBNull(dt.Rows(r)("AmountClaimed")), "", dt.Rows(r)("AmountClaimed")))
                    sprTDS26QB_Sheet1.Cells(d, 7).Value = Val(IIf(IsDBNull(dt.Rows(r)("AmountCarryfd")), "", dt.Rows(r)("AmountCarryfd")))

                    d = d + 1
                ElseIf dt.Rows(r)("TDSTCS").ToString = "TCS" Then
                    ' The TCS grid has no certificate column, and every field, including amounts,
                    ' is written through Text as an unconverted value.
                    sprTCS_Sheet1.Cells(t1, 0).Text = IIf(IsDBNull(dt.Rows(r)("DeductorTAN")), "", dt.Rows(r)("DeductorTAN"))
                    sprTCS_Sheet1.Cells(t1, 1).Text = IIf(IsDBNull(dt.Rows(r)("DeductorName")), "", dt.Rows(r)("DeductorName"))
                    sprTCS_Sheet1.Cells(t1, 2).Text = IIf(IsDBNull(dt.Rows(r)("DeductedYear")), "", dt.Rows(r)("DeductedYear"))
                    sprTCS_Sheet1.Cells(t1, 3).Text = IIf(IsDBNull(dt.Rows(r)("AmountBroughtfd")), "", dt.Rows(r)("AmountBroughtfd"))
                    sprTCS_Sheet1.Cells(t1, 4).Text = IIf(IsDBNull(dt.Rows(r)("TaxDeducted")), "", dt.Rows(r)("TaxDeducted"))
                    sprTCS_Sheet1.Cells(t1, 5).Text = IIf(IsDBNull(dt.Rows(r)("AmountClaimed")), "", dt.Rows(r)("AmountClaimed"))
                    sprTCS_Sheet1.Cells(t1, 6).Text = IIf(IsDBNull(dt.Rows(r)("AmountCarryfd")), "", dt.Rows(r)("AmountCarryfd"))
                    t1 = t1 + 1
                ElseIf dt.Rows(r)("TDSTCS").ToString = "TDS" Then
                    sprTDS16A_Sheet1.Cells(t2, 0).Text = IIf(IsDBNull(dt.Rows(r)("DeductorTAN")), "", dt.Rows(r)("DeductorTAN"))
                    sprTDS16A_Sheet1.Cells(t2, 1).Text = IIf(IsDBNull(dt.Rows(r)("DeductorName")), "", dt.Rows(r)("DeductorName"))
                    sprTDS16A_Sheet1.Cells(t2, 2).Text = IIf(IsDBNull(dt.Rows(r)("CertificateNo")), "", dt.Rows(r)("CertificateNo"))
                    sprTDS16A_Sheet1.Cells(t2, 3).Value = IIf(IsDBNull(dt.Rows(r)("DeductedYear")), "", dt.Rows(r)("DeductedYear").ToString)
                    sprTDS16A_Sheet1.Cells(t2, 4).Value = Val(IIf(IsDBNull(dt.Rows(r)("AmountBroughtfd")), "", dt.Rows(r)("AmountBroughtfd")))
                    sprTDS16A_Sheet1.Cells(t2, 5).Value = Val(IIf(IsDBNull(dt.Rows(r)("TaxDeducted")), "", dt.Rows(r)("TaxDeducted")))
                    sprTDS16A_Sheet1.Cells(t2, 6).Value = Val(IIf(IsDBNull(dt.Rows(r)("AmountClaimed")), "", dt.Rows(r)("AmountClaimed")))
                    sprTDS16A_Sheet1.Cells(t2, 7).Value = Val(IIf(IsDBNull(dt.Rows(r)("AmountCarryfd")), "", dt.Rows(r)("AmountCarryfd")))
                    t2 = t2 + 1
                End If
            Next
        End If

        ' These handlers run only after the TDSDetails loop, so each one sees every row routed to
        ' its grid.
        sprTDS26QB_Change(New Object, New ChangeEventArgs(New SpreadView(sprTDS16A), 0, 0))
        sprTDS16A_Change(New Object, New ChangeEventArgs(New SpreadView(sprTDS16A), 0, 0))
        sprTCS_Change(New Object, New ChangeEventArgs(New SpreadView(sprTCS), 0, 0))
    End Sub

#End Region

End Class
