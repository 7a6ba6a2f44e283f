' Loads the advance-tax, self-assessment and TDS/TCS grids of the form from database tables for
' the current assessee and assessment year. FillScheduleTDS queries four tables in turn through
' GetTable and the class-level strsql, intAssesseeNo and strAY. It writes one grid row per
' qualifying record, growing a sheet's RowCount only when its write cursor reaches the end.
' Afterwards it calls each grid's Change handler directly, so the code behind those handlers
' reacts once to the loaded data. The advance-tax grid takes rows from three tables through one
' running cursor, while TDSDetails rows are routed to one of four grids by their Description and
' TDSTCS values.
Imports FarPoint.Win.Spread
Imports NorraVio.DITSpreadDLL
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

#Region "Schedule TDS"
    ''' <summary>
    ''' Nothing is cleared first: rows are written from index 0 over whatever the sheets already
    ''' hold, and existing rows past the last written index keep their old content.
    ''' </summary>
    Private Sub FillScheduleTDS()
        Dim Dt As New DataTable
        ' Each index is the next free row in its own grid, so every grid is packed from row 0 with
        ' no gaps, whichever grid earlier records went to.
        Dim TDS16AIndex, AdvTaxIndex, TDS16Index, TDS26QBIndex, TCSIndex As Integer

        TDS16AIndex = 0 : AdvTaxIndex = 0 : TDS16Index = 0 : TDS26QBIndex = 0 : TCSIndex = 0
        ' The assessee number is concatenated as a number, and single quotes in strAY are doubled
        ' so the year stays one SQL literal; strsql is shared class state and is overwritten by
        ' each query below.
        strsql = "Select * from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        Dt = GetTable(strsql)
        Dim I As Integer
        Dim pRowIndex As Integer = 0

        For I = 0 To Dt.Rows.Count - 1
            ' The row is added before the amount test, so a skipped zero-amount record leaves a
            ' spare row that the next written record fills, or that stays empty if none follows.
            If pRowIndex >= sprAdvanceTax_Sheet1.RowCount Then sprAdvanceTax_Sheet1.RowCount += 1

            ' Val reads the leading numeric part, so an empty or non-numeric amount gives 0 and
            ' the challan is skipped, e.g. "1500" gives 1500 and is listed, "" gives 0 and is not.
            If Val(Dt.Rows(I)("ChallanAmount").ToString) > 0 Then
                sprAdvanceTax_Sheet1.Cells(pRowIndex, 0).Text = "Advance Tax"
                sprAdvanceTax_Sheet1.Cells(pRowIndex, 1).Text = Dt.Rows(I)("BSRCode").ToString
                sprAdvanceTax_Sheet1.Cells(pRowIndex, 2).Text = Dt.Rows(I)("ChallanDate").ToString
                sprAdvanceTax_Sheet1.Cells(pRowIndex, 3).Text = Dt.Rows(I)("ChallanNo").ToString
                sprAdvanceTax_Sheet1.Cells(pRowIndex, 4).Value = Val(Dt.Rows(I)("ChallanAmount").ToString)
                pRowIndex += 1

            End If
        Next I

        ' pRowIndex carries on from the advance-tax loop, so these rows follow them in the same
        ' grid; unlike that loop, every row is written, even with a zero amount.
        strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "' ;"
        Dt = New DataTable
        Dt = GetTable(strsql)
        For I = 0 To Dt.Rows.Count - 1
            If pRowIndex >= sprAdvanceTax_Sheet1.RowCount Then sprAdvanceTax_Sheet1.RowCount += 1

            sprAdvanceTax_Sheet1.Cells(pRowIndex, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(pRowIndex, 1).Text = Dt.Rows(I)("BSRCode").ToString
            sprAdvanceTax_Sheet1.Cells(pRowIndex, 2).Text = Dt.Rows(I)("DateOfPayment").ToString
            sprAdvanceTax_Sheet1.Cells(pRowIndex, 3).Text = Dt.Rows(I)("ChallanSrNo").ToString
            sprAdvanceTax_Sheet1.Cells(pRowIndex, 4).Value = Val(Dt.Rows(I)("Amount").ToString)
            pRowIndex += 1
        Next

        ' SATax rows get the same "SA Tax" label and column mapping as the previous table and are
        ' appended after its rows.
        strsql = "Select * from SATax where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        Dt = New DataTable
        Dt = GetTable(strsql)
        For I = 0 To Dt.Rows.Count - 1
            If pRowIndex >= sprAdvanceTax_Sheet1.RowCount Then sprAdvanceTax_Sheet1.RowCount += 1

            sprAdvanceTax_Sheet1.Cells(pRowIndex, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(pRowIndex, 1).Text = Dt.Rows(I)("BSRCode").ToString
            sprAdvanceTax_Sheet1.Cells(pRowIndex, 2).Text = Dt.Rows(I)("DateOfPayment").ToString
            sprAdvanceTax_Sheet1.Cells(pRowIndex, 3).Text = Dt.Rows(I)("ChallanSrNo").ToString
            sprAdvanceTax_Sheet1.Cells(pRowIndex, 4).Value = Val(Dt.Rows(I)("Amount").ToString)
            pRowIndex += 1
        Next

        ' Called directly with a dummy sender and a change at cell (0,0) so the handler's reaction
        ' runs once for the whole filled grid, since cell writes in code are not treated as user
        ' edits here.
        sprAdvanceTax_Change(New Object, New ChangeEventArgs(New SpreadView(sprAdvanceTax), 0, 0))

        strsql = "Select * From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        Dt = New DataTable
        Dt = GetTable(strsql)

        If Dt.Rows.Count > 0 Then
            For I = 0 To Dt.Rows.Count - 1
                ' All four sheets are checked each pass though only one receives the record.
                ' Starting from empty sheets, a first salary record grows every sheet to one row
                ' but fills only TDS16, leaving a blank row in the other three.
                If TDS16Index >= sprTDS16_Sheet1.RowCount Then sprTDS16_Sheet1.RowCount += 1
                If TDS26QBIndex >= sprTDS26QB_Sheet1.RowCount Then sprTDS26QB_Sheet1.RowCount += 1
                If TDS16AIndex >= sprTDS16A_Sheet1.RowCount Then sprTDS16A_Sheet1.RowCount += 1
                If TCSIndex >= sprTCS_Sheet1.RowCount Then sprTCS_Sheet1.RowCount += 1

                ' The test order sets precedence: the exact, case-sensitive "from Salary"
                ' description wins even if TDSTCS is "TCS", and the TCS flag wins over the two
                ' 26QB descriptions.
                If Dt.Rows(I)("Description").ToString = "from Salary" Then
                    sprTDS16_Sheet1.Cells(TDS16Index, 0).Text = Dt.Rows(I)("DeductorTAN").ToString
                    sprTDS16_Sheet1.Cells(TDS16Index, 1).Text = Dt.Rows(I)("DeductorName").ToString
                    sprTDS16_Sheet1.Cells(TDS16Index, 2).Value = Val(Dt.Rows(I)("AmountPaid").ToString)
                    sprTDS16_Sheet1.Cells(TDS16Index, 3).Value = Val(Dt.Rows(I)("AmountClaimed").ToString)
                    TDS16Index += 1
                ElseIf Dt.Rows(I)("TDSTCS").ToString = "TCS" Then
                    ' TCS values are copied as raw text, without Val, so blanks stay blank rather
                    ' than becoming 0.
                    sprTCS_Sheet1.Cells(TCSIndex, 0).Text = Dt.Rows(I)("DeductorTAN").ToString
                    sprTCS_Sheet1.Cells(TCSIndex, 1).Text = Dt.Rows(I)("DeductorName").ToString
                    sprTCS_Sheet1.Cells(TCSIndex, 2).Text = Dt.Rows(I)("DeductedYear").ToString
                    sprTCS_Sheet1.Cells(TCSIndex, 3).Text = Dt.Rows(I)("AmountBroughtfd").ToString
                    sprTCS_Sheet1.Cells(TCSIndex, 4).Text = Dt.Rows(I)("TaxDeducted").ToString
                    sprTCS_Sheet1.Cells(TCSIndex, 5).Text = Dt.Rows(I)("AmountClaimed").ToString
                    sprTCS_Sheet1.Cells(TCSIndex, 6).Text = Dt.Rows(I)("AmountCarryfd").ToString
                    TCSIndex += 1
                ElseIf Dt.Rows(I)("Description").ToString = "Rent Paid by Ind/HUF u/s 194IB" Or Dt.Rows(I)("Description").ToString = "Sales of Immovable Property u/s 194IA" Then
                    sprTDS26QB_Sheet1.Cells(TDS26QBIndex, 1).Text = Dt.Rows(I)("DeductorTAN").ToString
                    sprTDS26QB_Sheet1.Cells(TDS26QBIndex, 2).Text = Dt.Rows(I)("DeductorName").ToString
                    sprTDS26QB_Sheet1.Cells(TDS26QBIndex, 3).Text = Dt.Rows(I)("CertificateNo").ToString
                    ' The brought-forward amount is always written, but the deduction year only
                    ' when that amount is positive, so rows with nothing carried in leave column 4
                    ' empty.
                    sprTDS26QB_Sheet1.Cells(TDS26QBIndex, 5).Text = Val(Dt.Rows(I)("AmountBroughtfd").ToString)
                    If Val(Dt.Rows(I)("AmountBroughtfd").ToString) > 0 Then
                        sprTDS26QB_Sheet1.Cells(TDS26QBIndex, 4).Text = Dt.Rows(I)("DeductedYear").ToString
                    End If
                    ' A non-blank TDSFor marks the tax as belonging to another PAN: tax deducted
                    ' then goes to column 8 with income and PAN in 7 and 9, whereas a self row
                    ' puts tax deducted in column 6; both share columns 10 and 14.
                    If Trim(Dt.Rows(I)("TDSFor").ToString) <> "" Then 'Other PAN
                        sprTDS26QB_Sheet1.Cells(TDS26QBIndex, 0).Text = "O - Other PAN"
                        sprTDS26QB_Sheet1.Cells(TDS26QBIndex, 7).Text = Val(Dt.Rows(I)("OthIncome").ToString)
                        sprTDS26QB_Sheet1.Cells(TDS26QBIndex, 8).Text = Val(Dt.Rows(I)("TaxDeducted").ToString)
                        sprTDS26QB_Sheet1.Cells(TDS26QBIndex, 9).Text = Dt.Rows(I)("OthPAN").ToString
                        sprTDS26QB_Sheet1.Cells(TDS26QBIndex, 10).Text = Val(Dt.Rows(I)("AmountClaimed").ToString)
                        sprTDS26QB_Sheet1.Cells(TDS26QBIndex, 14).Text = Dt.Rows(I)("AmountCarryfd").ToString
                    Else
                        sprTDS26QB_Sheet1.Cells(TDS26QBIndex, 0).Text = "S - Self"
                        sprTDS26QB_Sheet1.Cells(TDS26QBIndex, 6).Text = Val(Dt.Rows(I)("TaxDeducted").ToString)
                        sprTDS26QB_Sheet1.Cells(TDS26QBIndex, 10).Text = Val(Dt.Rows(I)("AmountClaimed").ToString)
                        sprTDS26QB_Sheet1.Cells(TDS26QBIndex, 14).Text = Dt.Rows(I)("AmountCarryfd").ToString
                    End If

                    TDS26QBIndex += 1
                Else
                    ' Same layout as the 26QB branch, so the two grids can be read with the same
                    ' column positions.
                    sprTDS16A_Sheet1.Cells(TDS16AIndex, 1).Text = Dt.Rows(I)("DeductorTAN").ToString
                    sprTDS16A_Sheet1.Cells(TDS16AIndex, 2).Text = Dt.Rows(I)("DeductorName").ToString
                    sprTDS16A_Sheet1.Cells(TDS16AIndex, 3).Text = Dt.Rows(I)("CertificateNo").ToString
                    sprTDS16A_Sheet1.Cells(TDS16AIndex, 5).Text = Val(Dt.Rows(I)("AmountBroughtfd").ToString)
                    If Val(Dt.Rows(I)("AmountBroughtfd").ToString) > 0 Then
                        sprTDS16A_Sheet1.Cells(TDS16AIndex, 4).Text = Dt.Rows(I)("DeductedYear").ToString
                    End If
                    If Trim(Dt.Rows(I)("TDSFor").ToString) <> "" Then 'Other PAN
                        sprTDS16A_Sheet1.Cells(TDS16AIndex, 0).Text = "O - Other PAN"
                        sprTDS16A_Sheet1.Cells(TDS16AIndex, 7).Text = Val(Dt.Rows(I)("OthIncome").ToString)
                        sprTDS16A_Sheet1.Cells(TDS16AIndex, 8).Text = Val(Dt.Rows(I)("TaxDeducted").ToString)
                        sprTDS16A_Sheet1.Cells(TDS16AIndex, 9).Text = Dt.Rows(I)("OthPAN").ToString
                        sprTDS16A_Sheet1.Cells(TDS16AIndex, 10).Text = Val(Dt.Rows(I)("AmountClaimed").ToString)
                        sprTDS16A_Sheet1.Cells(TDS16AIndex, 14).Text = Dt.Rows(I)("AmountCarryfd").ToString
                    Else
                        sprTDS16A_Sheet1.Cells(TDS16AIndex, 0).Text = "S - Self"
                        sprTDS16A_Sheet1.Cells(TDS16AIndex, 6).Text = Val(Dt.Rows(I)("TaxDeducted").ToString)
                        sprTDS16A_Sheet1.Cells(TDS16AIndex, 10).Text = Val(Dt.Rows(I)("AmountClaimed").ToString)
                        sprTDS16A_Sheet1.Cells(TDS16AIndex, 14).Text = Dt.Rows(I)("AmountCarryfd").ToString
                    End If

                    TDS16AIndex += 1
                End If
            Next I
        End If
        Dt.Dispose()
        ' The handlers run only after all four grids are filled, once each, in this order.
        sprTDS26QB_Change(New Object, New ChangeEventArgs(New SpreadView(sprTDS26QB), 0, 0))
        sprTDS16_Change(New Object, New ChangeEventArgs(New SpreadView(sprTDS16), 0, 0))
        sprTDS16A_Change(New Object, New ChangeEventArgs(New SpreadView(sprTDS16A), 0, 0))
        sprTCS_Change(New Object, New ChangeEventArgs(New SpreadView(sprTCS), 0, 0))
    End Sub
#End Region

End Class
