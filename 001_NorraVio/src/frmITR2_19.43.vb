' Loads an assessee's tax-payment and tax-deducted records for one assessment year from the
' database into the form's spreadsheet grids. FillScheduleTDS reads four tables, keyed by
' intAssesseeNo and strAY, through Connect.GetTable and the shared strsql field. It writes each
' record into the next free row of the right grid, growing the grid as needed. Afterwards it
' invokes each grid's change handler by hand, as though a user had edited cell (0,0), so the
' handlers' logic runs on the loaded data. The click handler clears the form, refills it from
' stored data and then shows the acknowledgement number and date.
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Three payment sources fill sprAdvanceTax through one shared row counter, so their rows
    ''' follow each other in query order; TDSDetails rows are then routed to one of four grids, each
    ''' with its own counter.
    ''' </summary>
    Private Sub FillScheduleTDS()
        ' Any runtime error jumps to the logging block and ends the fill; rows already written
        ' stay in the grids.
        On Error GoTo FillScheduleTDS_Error

        Dim i As Integer
        Dim AdvaceRowNo As Integer
        ' intAssesseeNo and strAY must be set before this runs; the assessment year is matched as
        ' a quoted string.
        strsql = "Select * from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        Dim tblAdv As DataTable = Connect.GetTable(strsql)
        ' Shared by all three payment loops, so "SA Tax" rows are appended after the advance-tax
        ' rows rather than overwriting them.
        AdvaceRowNo = 0

        For i = 0 To tblAdv.Rows.Count - 1

            ' Existing grid rows are overwritten in place and a row is added only when the counter
            ' reaches RowCount. With 5 rows and 7 records, rows 0-4 are reused and two rows are
            ' added. Growth happens before the amount check, so a skipped record can leave one
            ' spare row.
            If AdvaceRowNo >= sprAdvanceTax_Sheet1.RowCount Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            ' Val turns empty or non-numeric text into 0, so such records and non-positive amounts
            ' are left out of the grid.
            If Val(tblAdv.Rows(i)("ChallanAmount").ToString) > 0 Then
                sprAdvanceTax_Sheet1.Cells(AdvaceRowNo, 0).Text = "Advance Tax"
                sprAdvanceTax_Sheet1.Cells(AdvaceRowNo, 1).Text = tblAdv.Rows(i)("BSRCode").ToString
                sprAdvanceTax_Sheet1.Cells(AdvaceRowNo, 2).Text = tblAdv.Rows(i)("ChallanDate").ToString
                sprAdvanceTax_Sheet1.Cells(AdvaceRowNo, 3).Text = tblAdv.Rows(i)("ChallanNo").ToString
                ' The amount goes in as a numeric Value, while the other columns are set as text.
                sprAdvanceTax_Sheet1.Cells(AdvaceRowNo, 4).Value = Val(tblAdv.Rows(i)("ChallanAmount").ToString)
                AdvaceRowNo += 1
            End If
        Next
        ' Same grid layout, but the date and serial-number columns come from differently named
        ' fields.
        strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        tblAdv = New DataTable
        tblAdv = Connect.GetTable(strsql)
        ' Unlike the advance-tax loop, there is no amount filter here, so zero-amount payments are
        ' listed too.
        For i = 0 To tblAdv.Rows.Count - 1

            If AdvaceRowNo >= sprAdvanceTax_Sheet1.RowCount Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            sprAdvanceTax_Sheet1.Cells(AdvaceRowNo, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(AdvaceRowNo, 1).Text = tblAdv.Rows(i)("BSRCode").ToString
            sprAdvanceTax_Sheet1.Cells(AdvaceRowNo, 2).Text = tblAdv.Rows(i)("DateOfPayment").ToString
            sprAdvanceTax_Sheet1.Cells(AdvaceRowNo, 3).Text = tblAdv.Rows(i)("ChallanSrNo").ToString
            sprAdvanceTax_Sheet1.Cells(AdvaceRowNo, 4).Value = Val(tblAdv.Rows(i)("Amount").ToString)
            AdvaceRowNo += 1
        Next
        ' A third source written with the same "SA Tax" label and columns, appended after the
        ' previous rows.
        strsql = "Select * from SATax where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        tblAdv = New DataTable
        tblAdv = Connect.GetTable(strsql)
        For i = 0 To tblAdv.Rows.Count - 1

            If AdvaceRowNo >= sprAdvanceTax_Sheet1.RowCount Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            sprAdvanceTax_Sheet1.Cells(AdvaceRowNo, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(AdvaceRowNo, 1).Text = tblAdv.Rows(i)("BSRCode").ToString
            sprAdvanceTax_Sheet1.Cells(AdvaceRowNo, 2).Text = tblAdv.Rows(i)("DateOfPayment").ToString
            sprAdvanceTax_Sheet1.Cells(AdvaceRowNo, 3).Text = tblAdv.Rows(i)("ChallanSrNo").ToString
            sprAdvanceTax_Sheet1.Cells(AdvaceRowNo, 4).Value = Val(tblAdv.Rows(i)("Amount").ToString)
            AdvaceRowNo += 1
        Next
        ' Runs the advance-tax change handler with a synthetic event for cell (0,0) once the
        ' payment rows are in; it is run again after the TDS grids are filled.
        sprAdvanceTax_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))
        strsql = "select * from TDSDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        tblAdv.Clear()
        tblAdv = New DataTable
        tblAdv = Connect.GetTable(strsql)
        ' One counter per target grid, so each grid fills from row 0 independently of the others.
        Dim TDS16RowNo As Integer = 0, TDS16ARowNo As Integer = 0, TCSRowNo As Integer = 0, TDS26QBRowNo As Integer = 0
        If tblAdv.Rows.Count > 0 Then
            For i = 0 To tblAdv.Rows.Count - 1

                ' All four grids are checked and grown on every record, even though each record
                ' lands in only one grid. A grid that receives nothing can therefore end up one
                ' row larger than before.
                If TDS16RowNo >= sprTDS16_Sheet1.RowCount Then
                    sprTDS16_Sheet1.RowCount += 1
                End If
                If TDS16ARowNo >= sprTDS16A_Sheet1.RowCount Then
                    sprTDS16A_Sheet1.RowCount += 1
                End If
                If TCSRowNo >= sprTCS_Sheet1.RowCount Then
                    sprTCS_Sheet1.RowCount += 1
                End If
                If TDS26QBRowNo >= sprTDS26QB_Sheet1.RowCount Then
                    sprTDS26QB_Sheet1.RowCount += 1
                End If
                ' Routing is first match wins: the salary description, then the TDSTCS flag, then
                ' three property descriptions, then everything else to 16A. A TCS record described
                ' "from Salary" goes to the salary grid.
                If tblAdv.Rows(i)("Description").ToString = "from Salary" Then
                    sprTDS16_Sheet1.Cells(TDS16RowNo, 0).Text = tblAdv.Rows(i)("DeductorTAN").ToString
                    sprTDS16_Sheet1.Cells(TDS16RowNo, 1).Text = tblAdv.Rows(i)("DeductorName").ToString
                    sprTDS16_Sheet1.Cells(TDS16RowNo, 2).Text = tblAdv.Rows(i)("AmountPaid").ToString
                    sprTDS16_Sheet1.Cells(TDS16RowNo, 3).Text = tblAdv.Rows(i)("TaxDeducted").ToString
                    TDS16RowNo += 1
                ElseIf tblAdv.Rows(i)("TDSTCS").ToString = "TCS" Then
                    sprTCS_Sheet1.Cells(TCSRowNo, 0).Text = tblAdv.Rows(i)("DeductorTAN").ToString
                    sprTCS_Sheet1.Cells(TCSRowNo, 1).Text = tblAdv.Rows(i)("DeductorName").ToString
                    ' The Val result is assigned to Text, so it is converted back to a string:
                    ' "1500.00" is shown as "1500".
                    sprTCS_Sheet1.Cells(TCSRowNo, 2).Text = Val(tblAdv.Rows(i)("TaxDeducted").ToString)
                    sprTCS_Sheet1.Cells(TCSRowNo, 3).Text = Val(tblAdv.Rows(i)("AmountClaimed").ToString)
                    TCSRowNo += 1
                ElseIf tblAdv.Rows(i)("Description").ToString = "Rent Paid by Ind/HUF u/s 194IB" Or tblAdv.Rows(i)("Description").ToString = "Sales of Immovable Property u/s 194IA" Or tblAdv.Rows(i)("Description").ToString = "Sale of Agricultural land u/s 2(14)" Then
                    sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 2).Text = tblAdv.Rows(i)("DeductorTAN").ToString
                    ' Year and brought-forward amount are written only for a positive amount here,
                    ' while the 16A branch writes them for any nonzero amount.
                    If Val(tblAdv.Rows(i)("AmountBroughtfd").ToString) > 0 Then
                        sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 3).Text = tblAdv.Rows(i)("DeductedYear").ToString
                        sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 4).Text = Val(tblAdv.Rows(i)("AmountBroughtfd").ToString)
                    End If
                    ' A non-blank TDSFor selects the other-PAN layout; otherwise TDSSpouse chooses
                    ' between the spouse and self layouts.
                    If Trim(tblAdv.Rows(i)("TDSFor").ToString) <> "" Then
                        sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 0).Text = "O - Other PAN"
                        sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 1).Text = tblAdv.Rows(i)("OthPAN").ToString
                        sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 8).Text = Val(tblAdv.Rows(i)("AmountClaimed").ToString)
                        sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 6).Text = Val(tblAdv.Rows(i)("OthIncome").ToString)
                        sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 7).Text = Val(tblAdv.Rows(i)("TaxDeducted").ToString)
                        sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 12).Text = Val(tblAdv.Rows(i)("AmountPaid").ToString)
                        ' Maps the description to a two-letter head code in column 13; for
                        ' example, "Sales of Immovable Property u/s 194IA" gives "CG". An unlisted
                        ' description leaves column 13 unchanged.
                        Select Case tblAdv.Rows(i)("Description").ToString
                            Case "from House Property", "Rent Paid by Ind/HUF u/s 194IB"
                                sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 13).Value = "HP"
                            Case "from Capital Gain", "Sales of Immovable Property u/s 194IA"
                                sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 13).Value = "CG"
                            Case "from Other Sources"
                                sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 13).Value = "OS"
                            Case "from Exempt Income", "Sale of Agricultural land u/s 2(14)"
                                sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 13).Value = "EI"
                        End Select
                        sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 14).Text = tblAdv.Rows(i)("AmountCarryfd").ToString
                    Else
                        ' The spouse layout fills columns 9 to 11 and repeats tax deducted in
                        ' columns 5 and 10. It writes no head code and no carry-forward amount.
                        If Trim(tblAdv.Rows(i)("TDSSpouse").ToString) = "Yes" Then
                            sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 0).Text = "S - Self"
                            sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 5).Text = Val(tblAdv.Rows(i)("TaxDeducted").ToString)
                            sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 9).Text = Val(tblAdv.Rows(i)("AmountPaid").ToString)
                            sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 10).Text = Val(tblAdv.Rows(i)("TaxDeducted").ToString)
                            sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 11).Text = tblAdv.Rows(i)("SpousePAN").ToString
                        Else
                            sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 0).Text = "S - Self"
                            sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 5).Text = Val(tblAdv.Rows(i)("TaxDeducted").ToString)
                            sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 8).Text = Val(tblAdv.Rows(i)("AmountClaimed").ToString)
                            sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 12).Text = Val(tblAdv.Rows(i)("AmountPaid").ToString)
                            Select Case tblAdv.Rows(i)("Description").ToString
                                Case "from House Property", "Rent Paid by Ind/HUF u/s 194IB"
                                    sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 13).Value = "HP"
                                Case "from Capital Gain", "Sales of Immovable Property u/s 194IA"
                                    sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 13).Value = "CG"
                                Case "from Other Sources"
                                    sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 13).Value = "OS"
                                Case "from Exempt Income", "Sale of Agricultural land u/s 2(14)"
                                    sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 13).Value = "EI"
                            End Select
                            sprTDS26QB_Sheet1.Cells(TDS26QBRowNo, 14).Text = tblAdv.Rows(i)("AmountCarryfd").ToString
                        End If
                    End If
                    ' Advanced only inside this branch, so salary, TCS and 16A records never
                    ' consume a 26QB row.
                    TDS26QBRowNo += 1
                Else
                    ' Receives every record not matched above, including descriptions that none of
                    ' the Select Case blocks below recognise.
                    sprTDS16A_Sheet1.Cells(TDS16ARowNo, 2).Text = tblAdv.Rows(i)("DeductorTAN").ToString
                    ' A nonzero test, so negative brought-forward amounts are written here, unlike
                    ' in the 26QB branch.
                    If Val(tblAdv.Rows(i)("AmountBroughtfd").ToString) <> 0 Then
                        sprTDS16A_Sheet1.Cells(TDS16ARowNo, 3).Text = tblAdv.Rows(i)("DeductedYear").ToString
                        sprTDS16A_Sheet1.Cells(TDS16ARowNo, 4).Text = Val(tblAdv.Rows(i)("AmountBroughtfd").ToString)
                    End If
                    If Trim(tblAdv.Rows(i)("TDSFor").ToString) <> "" Then
                        sprTDS16A_Sheet1.Cells(TDS16ARowNo, 0).Text = "O - Other PAN"
                        sprTDS16A_Sheet1.Cells(TDS16ARowNo, 1).Text = tblAdv.Rows(i)("OthPAN").ToString
                        sprTDS16A_Sheet1.Cells(TDS16ARowNo, 8).Text = Val(tblAdv.Rows(i)("AmountClaimed").ToString)
                        sprTDS16A_Sheet1.Cells(TDS16ARowNo, 6).Text = Val(tblAdv.Rows(i)("OthIncome").ToString)
                        sprTDS16A_Sheet1.Cells(TDS16ARowNo, 7).Text = Val(tblAdv.Rows(i)("TaxDeducted").ToString)
                        sprTDS16A_Sheet1.Cells(TDS16ARowNo, 12).Text = Val(tblAdv.Rows(i)("AmountPaid").ToString)
                        ' Only the four "from ..." descriptions map to a head code in this grid;
                        ' other descriptions leave column 13 unchanged.
                        Select Case tblAdv.Rows(i)("Description").ToString
                            Case "from House Property"
                                sprTDS16A_Sheet1.Cells(TDS16ARowNo, 13).Value = "HP"
                            Case "from Capital Gain"
                                sprTDS16A_Sheet1.Cells(TDS16ARowNo, 13).Value = "CG"
                            Case "from Other Sources"
                                sprTDS16A_Sheet1.Cells(TDS16ARowNo, 13).Value = "OS"
                            Case "from Exempt Income"
                                sprTDS16A_Sheet1.Cells(TDS16ARowNo, 13).Value = "EI"
                        End Select
                        sprTDS16A_Sheet1.Cells(TDS16ARowNo, 14).Text = tblAdv.Rows(i)("AmountCarryfd").ToString
                    Else
                        ' Same three-way split as the 26QB branch, with identical column positions
                        ' for each layout.
                        If Trim(tblAdv.Rows(i)("TDSSpouse").ToString) = "Yes" Then
                            sprTDS16A_Sheet1.Cells(TDS16ARowNo, 0).Text = "S - Self"
                            sprTDS16A_Sheet1.Cells(TDS16ARowNo, 5).Text = Val(tblAdv.Rows(i)("TaxDeducted").ToString)
                            sprTDS16A_Sheet1.Cells(TDS16ARowNo, 9).Text = Val(tblAdv.Rows(i)("AmountPaid").ToString)
                            sprTDS16A_Sheet1.Cells(TDS16ARowNo, 10).Text = Val(tblAdv.Rows(i)("TaxDeducted").ToString)
                            sprTDS16A_Sheet1.Cells(TDS16ARowNo, 11).Text = tblAdv.Rows(i)("SpousePAN").ToString
                        Else
                            sprTDS16A_Sheet1.Cells(TDS16ARowNo, 0).Text = "S - Self"
                            sprTDS16A_Sheet1.Cells(TDS16ARowNo, 5).Text = Val(tblAdv.Rows(i)("TaxDeducted").ToString)
                            sprTDS16A_Sheet1.Cells(TDS16ARowNo, 8).Text = Val(tblAdv.Rows(i)("AmountClaimed").ToString)
                            sprTDS16A_Sheet1.Cells(TDS16ARowNo, 12).Text = Val(tblAdv.Rows(i)("AmountPaid").ToString)
                            Select Case tblAdv.Rows(i)("Description").ToString
                                Case "from House Property"
                                    sprTDS16A_Sheet1.Cells(TDS16ARowNo, 13).Value = "HP"
                                Case "from Capital Gain"
                                    sprTDS16A_Sheet1.Cells(TDS16ARowNo, 13).Value = "CG"
                                Case "from Other Sources"
                                    sprTDS16A_Sheet1.Cells(TDS16ARowNo, 13).Value = "OS"
                                Case "from Exempt Income"
                                    sprTDS16A_Sheet1.Cells(TDS16ARowNo, 13).Value = "EI"
                            End Select
                            sprTDS16A_Sheet1.Cells(TDS16ARowNo, 14).Text = tblAdv.Rows(i)("AmountCarryfd").ToString
                        End If
                    End If
                    TDS16ARowNo += 1
                End If
            Next

        End If
        ' Each handler receives a synthetic event for cell (0,0) on its own grid, so code keyed to
        ' the edited cell sees row 0, column 0.
        sprTDS16_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0))
        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
        sprAdvanceTax_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))
        ' This handler is passed Nothing for both arguments, so it must not read sender or e.
        sprTDS26QB_Change(Nothing, Nothing)

' Normal exit, and also the point where error handling resumes.
FillScheduleTDS_Resume:
        Exit Sub
FillScheduleTDS_Error:
        ' Logs under a fixed tag string and then reports. Resume clears the error and returns
        ' normally, so callers never see the exception.
        ClsError.LogError("frmITR3 - FillScheduleTDS")
        ClsError.ReportErrors()
        Resume FillScheduleTDS_Resume
    End Sub
    ''' <summary>
    ''' The order matters: the form is cleared before the stored data is loaded, and the
    ''' acknowledgement fields are set last so the fill does not overwrite them.
    ''' </summary>
    Private Sub PicFillFrmComputation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.Click
        Me.Cursor = Cursors.WaitCursor
        ClearForm()
        FillFromDataBase_Bank_Sal_HP_OS()
        txtReceiptNo.Text = strAckNo
        ' The date is copied only when strAckDate parses as a date; otherwise mskRetDate is left
        ' as it was.
        If IsDate(strAckDate) Then mskRetDate.Text = strAckDate
        Me.Cursor = Cursors.Default
        ' Records the source of the data currently shown on the form.
        lblFillFrom.Text = "Filled From Computation"
        lblFillFrom.ForeColor = System.Drawing.Color.Blue
    End Sub
End Class
