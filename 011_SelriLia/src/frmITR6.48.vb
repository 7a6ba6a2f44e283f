' Loads the current assessee's tax payments and tax-credit certificates for the year in strAY out
' of four tables into four spreadsheet grids. Advance tax challans come first, then
' self-assessment payments from two tables, all written one after another into sprAdvanceTax.
' TDSDetails rows are then split among the 26QB, 16A and TCS grids, each with its own row counter.
' After each grid is filled, that grid's Change handler is called directly. Any error is logged
' and reported, and the grids keep whatever rows were already written.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub FillScheduleTDS()
        ' On any failure, control jumps to Err_Renamed at the end, so rows written before the
        ' failure stay in the grids.
        On Error GoTo Err_Renamed
        Dim rsScheduleTDS As New DataTable
        Dim intC As Integer
        Dim intD, intRow As Integer
        Dim intNo, intNo2, intNo3 As Integer

        ' Apostrophes in strAY are doubled so that the year stays one quoted SQL literal, while
        ' intAssesseeNo goes in unquoted as a number.
        strsql = "Select * from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        rsScheduleTDS = Connect.GetTable(strsql)
        intNo = 0
        intRow = 0
        For intD = 0 To rsScheduleTDS.Rows.Count - 1
            ' The grid grows while the next write row reaches its last row, so one empty row
            ' always stays below the data. For example, with RowCount 3 and intRow 2, the check 2
            ' >= 2 adds a row, row 2 is written and row 3 is left blank.
            If (intRow >= sprAdvanceTax_Sheet1.RowCount - 1) Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If

            ' Challans whose amount is null or not above zero are skipped without using a grid
            ' row, so the next challan reuses the same intRow.
            If IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("ChallanAmount")), 0, Val(rsScheduleTDS.Rows(intD).Item("ChallanAmount"))) > 0 Then
                sprAdvanceTax_Sheet1.Cells(intRow, 0).Text = "Advance Tax"
                sprAdvanceTax_Sheet1.Cells(intRow, 1).Text = IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("BSRCode")), "", rsScheduleTDS.Rows(intD).Item("BSRCode"))
                sprAdvanceTax_Sheet1.Cells(intRow, 2).Text = IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("ChallanDate")), "", rsScheduleTDS.Rows(intD).Item("ChallanDate"))
                sprAdvanceTax_Sheet1.Cells(intRow, 3).Text = IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("ChallanNo")), "", rsScheduleTDS.Rows(intD).Item("ChallanNo"))
                sprAdvanceTax_Sheet1.Cells(intRow, 4).Value = IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("ChallanAmount")), 0, Val(rsScheduleTDS.Rows(intD).Item("ChallanAmount")))
                intRow = intRow + 1
            End If
        Next intD

        'saseesment tax from Other Taxes being paid table
        strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "' ;"
        ' intRow is not reset, so self-assessment rows are appended below the advance tax rows in
        ' the same grid.
        rsScheduleTDS = Connect.GetTable(strsql)
        For intD = 0 To rsScheduleTDS.Rows.Count - 1
            If (intRow >= sprAdvanceTax_Sheet1.RowCount - 1) Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If

            ' Unlike advance tax, these rows are written whatever their amount, including zero.
            sprAdvanceTax_Sheet1.Cells(intRow, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(intRow, 1).Text = IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("BSRCode")), "", rsScheduleTDS.Rows(intD).Item("BSRCode"))
            sprAdvanceTax_Sheet1.Cells(intRow, 2).Text = IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("DateOfPayment")), "", rsScheduleTDS.Rows(intD).Item("DateOfPayment"))
            sprAdvanceTax_Sheet1.Cells(intRow, 3).Text = IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("ChallanSrNo")), "", rsScheduleTDS.Rows(intD).Item("ChallanSrNo"))
            sprAdvanceTax_Sheet1.Cells(intRow, 4).Value = IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("Amount")), 0, Val(rsScheduleTDS.Rows(intD).Item("Amount")))
            intRow = intRow + 1

        Next intD

        'sasessment tax from sa_tax table
        Dim rsSATAX As New DataTable
        ' A second self-assessment source, appended after the TaxPaidbeforeSelfAssessment rows
        ' under the same "SA Tax" label.
        strsql = "Select * from SATax where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        rsSATAX = Connect.GetTable(strsql)
        For intD = 0 To rsSATAX.Rows.Count - 1
            If (intRow >= sprAdvanceTax_Sheet1.RowCount - 1) Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If

            sprAdvanceTax_Sheet1.Cells(intRow, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(intRow, 1).Text = IIf(IsDBNull(rsSATAX.Rows(intD).Item("BSRCode")), "", rsSATAX.Rows(intD).Item("BSRCode"))
            sprAdvanceTax_Sheet1.Cells(intRow, 2).Text = IIf(IsDBNull(rsSATAX.Rows(intD).Item("DateOfPayment")), "", rsSATAX.Rows(intD).Item("DateOfPayment"))
            sprAdvanceTax_Sheet1.Cells(intRow, 3).Text = IIf(IsDBNull(rsSATAX.Rows(intD).Item("ChallanSrNo")), "", rsSATAX.Rows(intD).Item("ChallanSrNo"))
            ' Val wraps the whole IIf here, so a null amount becomes Val(0), which is still 0,
            ' matching the other loops.
            sprAdvanceTax_Sheet1.Cells(intRow, 4).Value = Val(IIf(IsDBNull(rsSATAX.Rows(intD).Item("Amount")), 0, (rsSATAX.Rows(intD).Item("Amount"))))
            intRow = intRow + 1
        Next intD

        ' Calls the grid's Change handler as if cell (0,0) had just been edited, so whatever that
        ' handler derives from the grid runs once on the loaded rows. It is called only after all
        ' three payment sources are in.
        sprAdvanceTax_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))

        strsql = "Select * From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        rsScheduleTDS = Connect.GetTable(strsql)
        ' intNo2, intNo3 and intC start at 0 as VB Integer locals and count the next free row in
        ' the 26QB, 16A and TCS grids.
        If rsScheduleTDS.Rows.Count > 0 Then
            For intD = 0 To rsScheduleTDS.Rows.Count - 1
                ' All three grids are checked for growth on every record, before the record is
                ' classified, so each keeps one spare row whichever grid the record lands in.
                If (intNo3 >= sprTDS16A_Sheet1.RowCount - 1) Then
                    sprTDS16A_Sheet1.RowCount += 1
                End If
                If (intNo2 >= sprTDS26QB_Sheet1.RowCount - 1) Then
                    sprTDS26QB_Sheet1.RowCount += 1
                End If
                If (intC >= sprTCS_Sheet1.RowCount - 1) Then
                    sprTCS_Sheet1.RowCount += 1
                End If

                'to add data in form16B
                If rsScheduleTDS.Rows(intD).Item("Description").ToString = "Sales of Immovable Property u/s 194IA" Then
                    sprTDS26QB_Sheet1.Cells(intNo2, 0).Text = IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("DeductorTAN")), "", rsScheduleTDS.Rows(intD).Item("DeductorTAN"))
                    sprTDS26QB_Sheet1.Cells(intNo2, 1).Text = IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("DeductorName")), "", rsScheduleTDS.Rows(intD).Item("DeductorName"))
                    sprTDS26QB_Sheet1.Cells(intNo2, 2).Text = IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("CertificateNo")), "", rsScheduleTDS.Rows(intD).Item("CertificateNo"))
                    ' Val("") gives 0, so null numeric fields show as 0 rather than blank.
                    sprTDS26QB_Sheet1.Cells(intNo2, 3).Value = Val(IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("DeductedYear")), "", rsScheduleTDS.Rows(intD).Item("DeductedYear")))
                    sprTDS26QB_Sheet1.Cells(intNo2, 4).Value = Val(IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("AmountBroughtfd")), "", rsScheduleTDS.Rows(intD).Item("AmountBroughtfd")))
                    sprTDS26QB_Sheet1.Cells(intNo2, 5).Value = Val(IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("TaxDeducted")), "", rsScheduleTDS.Rows(intD).Item("TaxDeducted")))
                    sprTDS26QB_Sheet1.Cells(intNo2, 6).Value = Val(IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("AmountClaimed")), "", rsScheduleTDS.Rows(intD).Item("AmountClaimed")))
                    sprTDS26QB_Sheet1.Cells(intNo2, 7).Value = Val(IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("AmountCarryfd")), "", rsScheduleTDS.Rows(intD).Item("AmountCarryfd")))

                    intNo2 = intNo2 + 1

                ElseIf rsScheduleTDS.Rows(intD).Item("TDSTCS").ToString = "TCS" Then
                    ' TCS cells are filled as text with no Val conversion, and this grid has no
                    ' certificate column, so its columns sit one place left of the other two
                    ' grids.
                    sprTCS_Sheet1.Cells(intC, 0).Text = IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("DeductorTAN")), "", rsScheduleTDS.Rows(intD).Item("DeductorTAN"))
                    sprTCS_Sheet1.Cells(intC, 1).Text = IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("DeductorName")), "", rsScheduleTDS.Rows(intD).Item("DeductorName"))
                    sprTCS_Sheet1.Cells(intC, 2).Text = IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("DeductedYear")), "", rsScheduleTDS.Rows(intD).Item("DeductedYear"))
                    sprTCS_Sheet1.Cells(intC, 3).Text = IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("AmountBroughtfd")), "", rsScheduleTDS.Rows(intD).Item("AmountBroughtfd"))
                    sprTCS_Sheet1.Cells(intC, 4).Text = IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("TaxDeducted")), "", rsScheduleTDS.Rows(intD).Item("TaxDeducted"))
                    sprTCS_Sheet1.Cells(intC, 5).Text = IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("AmountClaimed")), "", rsScheduleTDS.Rows(intD).Item("AmountClaimed"))
                    sprTCS_Sheet1.Cells(intC, 6).Text = IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("AmountCarryfd")), "", rsScheduleTDS.Rows(intD).Item("AmountCarryfd"))
                    intC = intC + 1
                ElseIf rsScheduleTDS.Rows(intD).Item("TDSTCS").ToString = "TDS" Then
                    'to add data in form16A
                    sprTDS16A_Sheet1.Cells(intNo3, 0).Text = IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("DeductorTAN")), "", rsScheduleTDS.Rows(intD).Item("DeductorTAN"))
                    sprTDS16A_Sheet1.Cells(intNo3, 1).Text = IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("DeductorName")), "", rsScheduleTDS.Rows(intD).Item("DeductorName"))
                    sprTDS16A_Sheet1.Cells(intNo3, 2).Text = IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("CertificateNo")), "", rsScheduleTDS.Rows(intD).Item("CertificateNo"))
                    sprTDS16A_Sheet1.Cells(intNo3, 3).Value = Val(IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("DeductedYear")), "", rsScheduleTDS.Rows(intD).Item("DeductedYear")))
                    sprTDS16A_Sheet1.Cells(intNo3, 4).Value = Val(IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("AmountBroughtfd")), "", rsScheduleTDS.Rows(intD).Item("AmountBroughtfd")))
                    sprTDS16A_Sheet1.Cells(intNo3, 5).Value = Val(IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("TaxDeducted")), "", rsScheduleTDS.Rows(intD).Item("TaxDeducted")))
                    sprTDS16A_Sheet1.Cells(intNo3, 6).Value = Val(IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("AmountClaimed")), "", rsScheduleTDS.Rows(intD).Item("AmountClaimed")))
                    sprTDS16A_Sheet1.Cells(intNo3, 7).Value = Val(IIf(IsDBNull(rsScheduleTDS.Rows(intD).Item("AmountCarryfd")), "", rsScheduleTDS.Rows(intD).Item("AmountCarryfd")))

                    intNo3 = intNo3 + 1
                End If

            Next intD
        End If
        ' These three handlers run even when TDSDetails returned no rows, so the grids are still
        ' processed when empty.
        sprTDS26QB_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))
        sprTDS16A_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTCS_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
Exit_Renamed:
        Exit Sub
Err_Renamed:
        ' The routine name is passed so that the logged error can be traced to this fill.
        ClsError.LogError("frmITR6 - FillScheduleTDS")
        ClsError.ReportErrors()
        ' Resume sends control to Exit_Renamed, so the routine ends normally after reporting and
        ' the error is not passed up to the caller.
        Resume Exit_Renamed
    End Sub

End Class
