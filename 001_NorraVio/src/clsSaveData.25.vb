' Rebuilds the stored TDS and TCS credit rows for one assessee and assessment year from the
' spreadsheet grids of the return form being saved. The single method first deletes the matching
' rows. It then fetches a TDSDetails-shaped table and walks the FarPoint grids of the form chosen
' by ITRName, turning each grid row with a non-blank first cell into a new DataRow. Finally it
' passes that table to UpdateDataSet with the same select text. It depends on shared class members
' (strsql, strAY, RunSql, GetTable, UpdateDataSet) and on the form instances already holding the
' user's entries.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Partial Public Class clsSaveData

    ''' <summary>
    ''' ITRName selects the form by exact string match on "1", "2", "3" or "4". Any other value adds
    ''' no rows, but the delete still runs and UpdateDataSet still receives the table. lnAssNo is
    ''' written as text both into the SQL filters and into every row, so 1045 becomes '1045'.
    ''' </summary>
    Private Sub SaveTDS_TCS2020(ByVal ITRName As String, ByVal lnAssNo As Long)
        Dim ldtTDS As DataTable
        Dim ldrTDS As DataRow
        Dim i As Integer

        ' Runs before any grid is read, whatever ITRName holds, and clears rows matching this
        ' assessee, the shared strAY and TDSfor='Other'. The values are concatenated directly into
        ' the SQL text.
        strsql = "delete from TDSDetails where AssesseeNo='" & lnAssNo.ToString & "' and AY='" & strAY & "' AND TDSfor='Other'"
        Call RunSql(strsql)

        ' Uses the same filter straight after the delete, so the table is expected to come back
        ' empty; its columns are what NewRow builds on. strsql must still hold this select text
        ' when UpdateDataSet is called at the end, so assigning strsql anywhere in between would
        ' change what that call receives.
        strsql = "Select * from TDSDetails where AssesseeNo='" & lnAssNo.ToString & "' and AY='" & strAY & "' AND TDSfor='Other'"
        ldtTDS = GetTable(strsql)

        ' Each case reads the grids of one return form and appends to the same ldtTDS. A value
        ' such as "01" or " 1" matches no case and leaves the table as fetched.
        Select Case ITRName
            Case "1"
                ' The loop runs from 0 to NonEmptyRowCount - 1, so an empty grid (count 0) gives
                ' For 0 To -1 and adds nothing. The column-0 text test skips any row inside that
                ' range whose first cell is blank, such as a cleared row between two filled ones.
                For i = 0 To frmITR1_20.sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                    If frmITR1_20.sprTDS16AB_Sheet1.Cells(i, 0).Text <> "" Then
                        ldrTDS = ldtTDS.NewRow
                        ' AssesseeNo and AY are written into every row, so each added row carries
                        ' its own key values rather than relying on the query.
                        ldrTDS.Item("AssesseeNo") = lnAssNo.ToString
                        ldrTDS.Item("AY") = strAY
                        ldrTDS.Item("TDSfor") = ""
                        ldrTDS.Item("Description") = "from Salary"
                        ldrTDS.Item("TDSTCS") = "TDS"
                        ldrTDS.Item("DeductorName") = frmITR1_20.sprTDS16AB_Sheet1.Cells(i, 1).Text
                        ldrTDS.Item("DeductorTAN") = frmITR1_20.sprTDS16AB_Sheet1.Cells(i, 0).Text
                        ' Val turns the cell value into a Double and stops at the first character
                        ' it cannot read. If the cell holds the text "12,500", Val returns 12; a
                        ' blank gives 0.
                        ldrTDS.Item("AmountPaid") = Val(frmITR1_20.sprTDS16AB_Sheet1.Cells(i, 2).Value)
                        ldrTDS.Item("TaxDeducted") = Val(frmITR1_20.sprTDS16AB_Sheet1.Cells(i, 3).Value)
                        ' Column 3 feeds both TaxDeducted and AmountClaimed, and AmountCarryfd is
                        ' left unset. Tax of 8000 in column 3 therefore stores 8000 deducted and
                        ' 8000 claimed.
                        ldrTDS.Item("AmountClaimed") = Val(frmITR1_20.sprTDS16AB_Sheet1.Cells(i, 3).Value)
                        ldtTDS.Rows.Add(ldrTDS)
                    End If
                Next
                ' The ITR-1 other-sources grid uses six columns: 0 TAN, 1 deductor name, 2 amount
                ' paid, 3 deducted year, 4 tax, 5 carry-forward.
                For i = 0 To frmITR1_20.sprTDS16A_Sheet1.NonEmptyRowCount - 1
                    If frmITR1_20.sprTDS16A_Sheet1.Cells(i, 0).Text <> "" Then
                        ldrTDS = ldtTDS.NewRow
                        ldrTDS.Item("AssesseeNo") = lnAssNo.ToString
                        ldrTDS.Item("AY") = strAY
                        ldrTDS.Item("TDSfor") = ""
                        ldrTDS.Item("Description") = "from Other Sources"
                        ldrTDS.Item("TDSTCS") = "TDS"
                        ldrTDS.Item("DeductorName") = frmITR1_20.sprTDS16A_Sheet1.Cells(i, 1).Text
                        ldrTDS.Item("DeductorTAN") = frmITR1_20.sprTDS16A_Sheet1.Cells(i, 0).Text
                        ldrTDS.Item("AmountPaid") = Val(frmITR1_20.sprTDS16A_Sheet1.Cells(i, 2).Value)
                        ' DeductedYear is copied from the raw Value without Val, so it keeps
                        ' whatever type the cell holds instead of being converted to a number.
                        ldrTDS.Item("DeductedYear") = frmITR1_20.sprTDS16A_Sheet1.Cells(i, 3).Value
                        ldrTDS.Item("TaxDeducted") = Val(frmITR1_20.sprTDS16A_Sheet1.Cells(i, 4).Value)
                        ' Column 4 again serves as both tax and claim, while AmountCarryfd comes
                        ' from column 5 on its own. Cells of 3000 and 1000 give TaxDeducted 3000,
                        ' AmountClaimed 3000 and AmountCarryfd 1000.
                        ldrTDS.Item("AmountClaimed") = Val(frmITR1_20.sprTDS16A_Sheet1.Cells(i, 4).Value)
                        ldrTDS.Item("AmountCarryfd") = Val(frmITR1_20.sprTDS16A_Sheet1.Cells(i, 5).Value)
                        ldtTDS.Rows.Add(ldrTDS)
                    End If
                Next
                ' The ITR-1 26QC grid shares the six-column layout of the other-sources grid, so
                ' the mapping is identical apart from the Description text.
                For i = 0 To frmITR1_20.sprTDS26QC_Sheet1.NonEmptyRowCount - 1
                    If frmITR1_20.sprTDS26QC_Sheet1.Cells(i, 0).Text <> "" Then
                        ldrTDS = ldtTDS.NewRow
                        ldrTDS.Item("AssesseeNo") = lnAssNo.ToString
                        ldrTDS.Item("AY") = strAY
                        ldrTDS.Item("TDSfor") = ""
                        ldrTDS.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        ldrTDS.Item("TDSTCS") = "TDS"
                        ldrTDS.Item("DeductorName") = frmITR1_20.sprTDS26QC_Sheet1.Cells(i, 1).Text
                        ldrTDS.Item("DeductorTAN") = frmITR1_20.sprTDS26QC_Sheet1.Cells(i, 0).Text
                        ldrTDS.Item("AmountPaid") = Val(frmITR1_20.sprTDS26QC_Sheet1.Cells(i, 2).Value)
                        ldrTDS.Item("DeductedYear") = frmITR1_20.sprTDS26QC_Sheet1.Cells(i, 3).Value
                        ldrTDS.Item("TaxDeducted") = Val(frmITR1_20.sprTDS26QC_Sheet1.Cells(i, 4).Value)
                        ldrTDS.Item("AmountClaimed") = Val(frmITR1_20.sprTDS26QC_Sheet1.Cells(i, 4).Value)
                        ldrTDS.Item("AmountCarryfd") = Val(frmITR1_20.sprTDS26QC_Sheet1.Cells(i, 5).Value)
                        ldtTDS.Rows.Add(ldrTDS)
                    End If
                Next
                ' Rows from this grid are tagged "TCS" in TDSTCS and otherwise use the same
                ' six-column mapping as the 26QC grid above.
                For i = 0 To frmITR1_20.sprTCS_Sheet1.NonEmptyRowCount - 1
                    If frmITR1_20.sprTCS_Sheet1.Cells(i, 0).Text <> "" Then
                        ldrTDS = ldtTDS.NewRow
                        ldrTDS.Item("AssesseeNo") = lnAssNo.ToString
                        ldrTDS.Item("AY") = strAY
                        ldrTDS.Item("TDSfor") = ""
                        ldrTDS.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        ldrTDS.Item("TDSTCS") = "TCS"
                        ldrTDS.Item("DeductorName") = frmITR1_20.sprTCS_Sheet1.Cells(i, 1).Text
                        ldrTDS.Item("DeductorTAN") = frmITR1_20.sprTCS_Sheet1.Cells(i, 0).Text
                        ldrTDS.Item("AmountPaid") = Val(frmITR1_20.sprTCS_Sheet1.Cells(i, 2).Value)
                        ldrTDS.Item("DeductedYear") = frmITR1_20.sprTCS_Sheet1.Cells(i, 3).Value
                        ldrTDS.Item("TaxDeducted") = Val(frmITR1_20.sprTCS_Sheet1.Cells(i, 4).Value)
                        ldrTDS.Item("AmountClaimed") = Val(frmITR1_20.sprTCS_Sheet1.Cells(i, 4).Value)
                        ldrTDS.Item("AmountCarryfd") = Val(frmITR1_20.sprTCS_Sheet1.Cells(i, 5).Value)
                        ldtTDS.Rows.Add(ldrTDS)
                    End If
                Next
            ' The ITR-4 grids are not laid out the same way, so their column positions differ
            ' between loops.
            Case "4"
                ' The ITR-4 salary grid has the same four-column layout as the ITR-1 16AB grid:
                ' TAN, name, amount paid, and tax used as the claim.
                For i = 0 To frmITR4_20.sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1
                    If frmITR4_20.sprTDSOnSalary_Sheet1.Cells(i, 0).Text <> "" Then
                        ldrTDS = ldtTDS.NewRow
                        ldrTDS.Item("AssesseeNo") = lnAssNo.ToString
                        ldrTDS.Item("AY") = strAY
                        ldrTDS.Item("TDSfor") = ""
                        ldrTDS.Item("Description") = "from Salary"
                        ldrTDS.Item("TDSTCS") = "TDS"
                        ldrTDS.Item("DeductorName") = frmITR4_20.sprTDSOnSalary_Sheet1.Cells(i, 1).Text
                        ldrTDS.Item("DeductorTAN") = frmITR4_20.sprTDSOnSalary_Sheet1.Cells(i, 0).Text
                        ldrTDS.Item("AmountPaid") = Val(frmITR4_20.sprTDSOnSalary_Sheet1.Cells(i, 2).Value)
                        ldrTDS.Item("TaxDeducted") = Val(frmITR4_20.sprTDSOnSalary_Sheet1.Cells(i, 3).Value)
                        ldrTDS.Item("AmountClaimed") = Val(frmITR4_20.sprTDSOnSalary_Sheet1.Cells(i, 3).Value)
                        ldtTDS.Rows.Add(ldrTDS)
                    End If
                Next
                ' No DeductorName is stored for this grid. TAN is column 0, paid is column 5, tax
                ' is column 3, claimed is column 4 and carry-forward is column 7. Because tax and
                ' claim come from separate columns here, 5000 deducted with 4000 claimed is stored
                ' as 5000 and 4000.
                For i = 0 To frmITR4_20.sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1
                    If frmITR4_20.sprTDSOnOthThanSal_Sheet1.Cells(i, 0).Text <> "" Then
                        ldrTDS = ldtTDS.NewRow
                        ldrTDS.Item("AssesseeNo") = lnAssNo.ToString
                        ldrTDS.Item("AY") = strAY
                        ldrTDS.Item("TDSfor") = ""
                        ldrTDS.Item("Description") = "from Other Sources"
                        ldrTDS.Item("TDSTCS") = "TDS"
                        ldrTDS.Item("DeductorTAN") = frmITR4_20.sprTDSOnOthThanSal_Sheet1.Cells(i, 0).Text
                        ldrTDS.Item("AmountPaid") = Val(frmITR4_20.sprTDSOnOthThanSal_Sheet1.Cells(i, 5).Value)
                        ldrTDS.Item("TaxDeducted") = Val(frmITR4_20.sprTDSOnOthThanSal_Sheet1.Cells(i, 3).Value)
                        ldrTDS.Item("AmountClaimed") = Val(frmITR4_20.sprTDSOnOthThanSal_Sheet1.Cells(i, 4).Value)
                        ldrTDS.Item("AmountCarryfd") = Val(frmITR4_20.sprTDSOnOthThanSal_Sheet1.Cells(i, 7).Value)
                        ldtTDS.Rows.Add(ldrTDS)
                    End If
                Next
                ' The ITR-4 26QC grid uses the same six columns as the ITR-1 26QC grid: 0 TAN, 1
                ' name, 2 paid, 3 year, 4 tax and claim, 5 carry-forward.
                For i = 0 To frmITR4_20.sprTDS26QC_Sheet1.NonEmptyRowCount - 1
                    If frmITR4_20.sprTDS26QC_Sheet1.Cells(i, 0).Text <> "" Then
                        ldrTDS = ldtTDS.NewRow
                        ldrTDS.Item("AssesseeNo") = lnAssNo.ToString
                        ldrTDS.Item("AY") = strAY
                        ldrTDS.Item("TDSfor") = ""
                        ldrTDS.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        ldrTDS.Item("TDSTCS") = "TDS"
                        ldrTDS.Item("DeductorName") = frmITR4_20.sprTDS26QC_Sheet1.Cells(i, 1).Text
                        ldrTDS.Item("DeductorTAN") = frmITR4_20.sprTDS26QC_Sheet1.Cells(i, 0).Text
                        ldrTDS.Item("AmountPaid") = Val(frmITR4_20.sprTDS26QC_Sheet1.Cells(i, 2).Value)
                        ldrTDS.Item("DeductedYear") = frmITR4_20.sprTDS26QC_Sheet1.Cells(i, 3).Value
                        ldrTDS.Item("TaxDeducted") = Val(frmITR4_20.sprTDS26QC_Sheet1.Cells(i, 4).Value)
                        ldrTDS.Item("AmountClaimed") = Val(frmITR4_20.sprTDS26QC_Sheet1.Cells(i, 4).Value)
                        ldrTDS.Item("AmountCarryfd") = Val(frmITR4_20.sprTDS26QC_Sheet1.Cells(i, 5).Value)
                        ldtTDS.Rows.Add(ldrTDS)
                    End If
                Next
                For i = 0 To frmITR1_20.sprTCS_Sheet1.NonEmptyRowCount - 1
                    If frmITR1_20.sprTCS_Sheet1.Cells(i, 0).Text <> "" Then
                        ldrTDS = ldtTDS.NewRow
                        ldrTDS.Item("AssesseeNo") = lnAssNo.ToString
                        ldrTDS.Item("AY") = strAY
                        ldrTDS.Item("TDSfor") = ""
                        ldrTDS.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        ldrTDS.Item("TDSTCS") = "TCS"
                        ldrTDS.Item("DeductorTAN") = frmITR1_20.sprTCS_Sheet1.Cells(i, 0).Text
                        ldrTDS.Item("AmountPaid") = Val(frmITR1_20.sprTCS_Sheet1.Cells(i, 6).Value)
                        ldrTDS.Item("TaxDeducted") = Val(frmITR1_20.sprTCS_Sheet1.Cells(i, 4).Value)
                        ldrTDS.Item("AmountClaimed") = Val(frmITR1_20.sprTCS_Sheet1.Cells(i, 5).Value)
                        ldrTDS.Item("AmountCarryfd") = Val(frmITR1_20.sprTCS_Sheet1.Cells(i, 8).Value)
                        ldtTDS.Rows.Add(ldrTDS)
                    End If
                Next
            ' The ITR-2 grids other than salary use wide layouts, where column 0 only decides
            ' whether a row is taken.
            Case "2"
                ' The ITR-2 salary grid has the same four-column layout as the other salary grids,
                ' so claimed always equals deducted.
                For i = 0 To frmITR2_20.sprTDS16_Sheet1.NonEmptyRowCount - 1
                    If frmITR2_20.sprTDS16_Sheet1.Cells(i, 0).Text <> "" Then
                        ldrTDS = ldtTDS.NewRow
                        ldrTDS.Item("AssesseeNo") = lnAssNo.ToString
                        ldrTDS.Item("AY") = strAY
                        ldrTDS.Item("TDSfor") = ""
                        ldrTDS.Item("Description") = "from Salary"
                        ldrTDS.Item("TDSTCS") = "TDS"
                        ldrTDS.Item("DeductorName") = frmITR2_20.sprTDS16_Sheet1.Cells(i, 1).Text
                        ldrTDS.Item("DeductorTAN") = frmITR2_20.sprTDS16_Sheet1.Cells(i, 0).Text
                        ldrTDS.Item("AmountPaid") = Val(frmITR2_20.sprTDS16_Sheet1.Cells(i, 2).Value)
                        ldrTDS.Item("TaxDeducted") = Val(frmITR2_20.sprTDS16_Sheet1.Cells(i, 3).Value)
                        ldrTDS.Item("AmountClaimed") = Val(frmITR2_20.sprTDS16_Sheet1.Cells(i, 3).Value)
                        ldtTDS.Rows.Add(ldrTDS)
                    End If
                Next
                ' Column 0 gates the row, but TAN is read from column 3. Amounts come from column
                ' 13 (paid), 6 (tax), 9 (claimed) and 15 (carry-forward). No deductor name or
                ' deducted year is stored.
                For i = 0 To frmITR2_20.sprTDS16A_Sheet1.NonEmptyRowCount - 1
                    If frmITR2_20.sprTDS16A_Sheet1.Cells(i, 0).Text <> "" Then
                        ldrTDS = ldtTDS.NewRow
                        ldrTDS.Item("AssesseeNo") = lnAssNo.ToString
                        ldrTDS.Item("AY") = strAY
                        ldrTDS.Item("TDSfor") = ""
                        ldrTDS.Item("Description") = "from Other Sources"
                        ldrTDS.Item("TDSTCS") = "TDS"
                        ldrTDS.Item("DeductorTAN") = frmITR2_20.sprTDS16A_Sheet1.Cells(i, 3).Text
                        ldrTDS.Item("AmountPaid") = Val(frmITR2_20.sprTDS16A_Sheet1.Cells(i, 13).Value)
                        ldrTDS.Item("TaxDeducted") = Val(frmITR2_20.sprTDS16A_Sheet1.Cells(i, 6).Value)
                        ldrTDS.Item("AmountClaimed") = Val(frmITR2_20.sprTDS16A_Sheet1.Cells(i, 9).Value)
                        ldrTDS.Item("AmountCarryfd") = Val(frmITR2_20.sprTDS16A_Sheet1.Cells(i, 15).Value)
                        ldtTDS.Rows.Add(ldrTDS)
                    End If
                Next
                ' The 26QB grid on ITR-2 uses the same column positions as the 16A grid on this
                ' form. The different order of assignments has no effect on the finished row.
                For i = 0 To frmITR2_20.sprTDS26QB_Sheet1.NonEmptyRowCount - 1
                    If frmITR2_20.sprTDS26QB_Sheet1.Cells(i, 0).Text <> "" Then
                        ldrTDS = ldtTDS.NewRow
                        ldrTDS.Item("AssesseeNo") = lnAssNo.ToString
                        ldrTDS.Item("AY") = strAY
                        ldrTDS.Item("TDSfor") = ""
                        ldrTDS.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        ldrTDS.Item("TDSTCS") = "TDS"
                        ldrTDS.Item("DeductorTAN") = frmITR2_20.sprTDS26QB_Sheet1.Cells(i, 3).Text
                        ldrTDS.Item("TaxDeducted") = Val(frmITR2_20.sprTDS26QB_Sheet1.Cells(i, 6).Value)
                        ldrTDS.Item("AmountClaimed") = Val(frmITR2_20.sprTDS26QB_Sheet1.Cells(i, 9).Value)
                        ldrTDS.Item("AmountPaid") = Val(frmITR2_20.sprTDS26QB_Sheet1.Cells(i, 13).Value)
                        ldrTDS.Item("AmountCarryfd") = Val(frmITR2_20.sprTDS26QB_Sheet1.Cells(i, 15).Value)
                        ldtTDS.Rows.Add(ldrTDS)
                    End If
                Next
                ' The ITR-2 TCS grid maps 0 TAN, 1 name, 2 tax, 3 claimed and 4 carry-forward.
                ' AmountPaid is not set on these rows.
                For i = 0 To frmITR2_20.sprTCS_Sheet1.NonEmptyRowCount - 1
                    If frmITR2_20.sprTCS_Sheet1.Cells(i, 0).Text <> "" Then
                        ldrTDS = ldtTDS.NewRow
                        ldrTDS.Item("AssesseeNo") = lnAssNo.ToString
                        ldrTDS.Item("AY") = strAY
                        ldrTDS.Item("TDSfor") = ""
                        ldrTDS.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        ldrTDS.Item("TDSTCS") = "TCS"
                        ldrTDS.Item("DeductorTAN") = frmITR2_20.sprTCS_Sheet1.Cells(i, 0).Text
                        ldrTDS.Item("DeductorName") = frmITR2_20.sprTCS_Sheet1.Cells(i, 1).Text
                        ldrTDS.Item("TaxDeducted") = Val(frmITR2_20.sprTCS_Sheet1.Cells(i, 2).Value)
                        ldrTDS.Item("AmountClaimed") = Val(frmITR2_20.sprTCS_Sheet1.Cells(i, 3).Value)
                        ldrTDS.Item("AmountCarryfd") = Val(frmITR2_20.sprTCS_Sheet1.Cells(i, 4).Value)
                        ldtTDS.Rows.Add(ldrTDS)
                    End If
                Next
            ' The ITR-3 non-salary grids read TAN from column 1 and also store a CertificateNo,
            ' which no other form's loop sets.
            Case "3"
                ' The ITR-3 salary grid has the same four-column layout as the other salary grids.
                For i = 0 To frmITR3_20.sprTDS16_Sheet1.NonEmptyRowCount - 1
                    If frmITR3_20.sprTDS16_Sheet1.Cells(i, 0).Text <> "" Then
                        ldrTDS = ldtTDS.NewRow
                        ldrTDS.Item("AssesseeNo") = lnAssNo.ToString
                        ldrTDS.Item("AY") = strAY
                        ldrTDS.Item("TDSfor") = ""
                        ldrTDS.Item("Description") = "from Salary"
                        ldrTDS.Item("TDSTCS") = "TDS"
                        ldrTDS.Item("DeductorName") = frmITR3_20.sprTDS16_Sheet1.Cells(i, 1).Text
                        ldrTDS.Item("DeductorTAN") = frmITR3_20.sprTDS16_Sheet1.Cells(i, 0).Text
                        ldrTDS.Item("AmountPaid") = Val(frmITR3_20.sprTDS16_Sheet1.Cells(i, 2).Value)
                        ldrTDS.Item("TaxDeducted") = Val(frmITR3_20.sprTDS16_Sheet1.Cells(i, 3).Value)
                        ldrTDS.Item("AmountClaimed") = Val(frmITR3_20.sprTDS16_Sheet1.Cells(i, 3).Value)
                        ldtTDS.Rows.Add(ldrTDS)
                    End If
                Next
                ' Column 0 only gates the row. TAN comes from column 1, name from 2, certificate
                ' number from 3 and deducted year from 4 (raw Value). Tax comes from 6, claimed
                ' from 10 and carry-forward from 14. AmountPaid is left unset.
                For i = 0 To frmITR3_20.sprTDS16A_Sheet1.NonEmptyRowCount - 1
                    If frmITR3_20.sprTDS16A_Sheet1.Cells(i, 0).Text <> "" Then
                        ldrTDS = ldtTDS.NewRow
                        ldrTDS.Item("AssesseeNo") = lnAssNo.ToString
                        ldrTDS.Item("AY") = strAY
                        ldrTDS.Item("TDSfor") = ""
                        ldrTDS.Item("Description") = "from Other Sources"
                        ldrTDS.Item("TDSTCS") = "TDS"
                        ldrTDS.Item("DeductorTAN") = frmITR3_20.sprTDS16A_Sheet1.Cells(i, 1).Text
                        ldrTDS.Item("DeductorName") = frmITR3_20.sprTDS16A_Sheet1.Cells(i, 2).Text
                        ldrTDS.Item("CertificateNo") = frmITR3_20.sprTDS16A_Sheet1.Cells(i, 3).Text
                        ldrTDS.Item("DeductedYear") = frmITR3_20.sprTDS16A_Sheet1.Cells(i, 4).Value
                        ldrTDS.Item("TaxDeducted") = Val(frmITR3_20.sprTDS16A_Sheet1.Cells(i, 6).Value)
                        ldrTDS.Item("AmountClaimed") = Val(frmITR3_20.sprTDS16A_Sheet1.Cells(i, 10).Value)
                        ldrTDS.Item("AmountCarryfd") = Val(frmITR3_20.sprTDS16A_Sheet1.Cells(i, 14).Value)
                        ldtTDS.Rows.Add(ldrTDS)
                    End If
                Next
                ' The ITR-3 26QB grid shares the 16A grid's layout on this form, so the same
                ' columns feed the same fields.
                For i = 0 To frmITR3_20.sprTDS26QB_Sheet1.NonEmptyRowCount - 1
                    If frmITR3_20.sprTDS26QB_Sheet1.Cells(i, 0).Text <> "" Then
                        ldrTDS = ldtTDS.NewRow
                        ldrTDS.Item("AssesseeNo") = lnAssNo.ToString
                        ldrTDS.Item("AY") = strAY
                        ldrTDS.Item("TDSfor") = ""
                        ldrTDS.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        ldrTDS.Item("TDSTCS") = "TDS"
                        ldrTDS.Item("DeductorTAN") = frmITR3_20.sprTDS26QB_Sheet1.Cells(i, 1).Text
                        ldrTDS.Item("DeductorName") = frmITR3_20.sprTDS26QB_Sheet1.Cells(i, 2).Text
                        ldrTDS.Item("CertificateNo") = frmITR3_20.sprTDS26QB_Sheet1.Cells(i, 3).Text
                        ldrTDS.Item("DeductedYear") = frmITR3_20.sprTDS26QB_Sheet1.Cells(i, 4).Value
                        ldrTDS.Item("TaxDeducted") = Val(frmITR3_20.sprTDS26QB_Sheet1.Cells(i, 6).Value)
                        ldrTDS.Item("AmountClaimed") = Val(frmITR3_20.sprTDS26QB_Sheet1.Cells(i, 10).Value)
                        ldrTDS.Item("AmountCarryfd") = Val(frmITR3_20.sprTDS26QB_Sheet1.Cells(i, 14).Value)
                        ldtTDS.Rows.Add(ldrTDS)
                    End If
                Next
                ' The ITR-3 TCS grid follows the ITR-2 TCS layout: 0 TAN, 1 name, 2 tax, 3
                ' claimed, 4 carry-forward, with no AmountPaid.
                For i = 0 To frmITR3_20.sprTCS_Sheet1.NonEmptyRowCount - 1
                    If frmITR3_20.sprTCS_Sheet1.Cells(i, 0).Text <> "" Then
                        ldrTDS = ldtTDS.NewRow
                        ldrTDS.Item("AssesseeNo") = lnAssNo.ToString
                        ldrTDS.Item("AY") = strAY
                        ldrTDS.Item("TDSfor") = ""
                        ldrTDS.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        ldrTDS.Item("TDSTCS") = "TCS"
                        ldrTDS.Item("DeductorTAN") = frmITR3_20.sprTCS_Sheet1.Cells(i, 0).Text
                        ldrTDS.Item("DeductorName") = frmITR3_20.sprTCS_Sheet1.Cells(i, 1).Text
                        ldrTDS.Item("TaxDeducted") = Val(frmITR3_20.sprTCS_Sheet1.Cells(i, 2).Value)
                        ldrTDS.Item("AmountClaimed") = Val(frmITR3_20.sprTCS_Sheet1.Cells(i, 3).Value)
                        ldrTDS.Item("AmountCarryfd") = Val(frmITR3_20.sprTCS_Sheet1.Cells(i, 4).Value)
                        ldtTDS.Rows.Add(ldrTDS)
                    End If
                Next
        End Select
        ' Rows.Add leaves every new row in the Added state. UpdateDataSet therefore receives the
        ' select text still held in strsql and a table whose only rows are the ones built from the
        ' grids in this call.
        Call UpdateDataSet(strsql, ldtTDS)
    End Sub

End Class
