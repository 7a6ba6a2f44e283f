' Rebuilds one assessee's TDS and TCS detail rows in the TDSDetails table for the year held in
' strAY, reading them from the grids of whichever return form ITRName selects. The flow runs in a
' fixed order: a DELETE clears the rows matching the filter, a SELECT with the same filter loads a
' table to append to, then each filled grid row becomes one DataRow. Finally the table and the
' SELECT text go together to UpdateDataSet. ITR1 and ITR4 share one column layout, while ITR2 and
' ITR3 share a different one. The class-level strsql and strAY are read and overwritten along the
' way.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Partial Public Class clsSaveData

    ''' <summary>
    ''' ITRName is matched as the strings "1" to "4", not as a number. lnAssNo becomes the
    ''' AssesseeNo key of every row that is deleted and added.
    ''' </summary>
    Private Sub SaveTDS_TCS2019(ByVal ITRName As String, ByVal lnAssNo As Long)
        ' This runs before anything is read from the grids, so the delete happens even when the
        ' chosen form has no filled rows, or when ITRName matches no case. It only removes rows
        ' whose TDSfor is 'Other'.
        strsql = "delete from TDSDetails where AssesseeNo='" & lnAssNo.ToString & "' and AY='" & strAY & "' AND TDSfor='Other'"
        RunSql(strsql)
        ' This uses the same filter as the delete just above, so once the delete succeeds the
        ' table comes back with TDSDetails' columns and no matching rows left. New rows are
        ' appended to it.
        strsql = "Select * from TDSDetails where AssesseeNo='" & lnAssNo.ToString & "' and AY='" & strAY & "' AND TDSfor='Other'"
        ' tbl_done gathers every new row across all the grids of the chosen form and is only
        ' written back once, at the end.
        Dim tbl_done As DataTable = GetTable(strsql)

        ' objrow is reused for every grid row. Each NewRow call gives a fresh row, and that row
        ' joins tbl_done only when Rows.Add runs.
        Dim objrow As DataRow
        Dim i As Integer
        ' An ITRName outside "1" to "4" falls through with no case, leaving tbl_done as loaded.
        ' UpdateDataSet is still called.
        Select Case ITRName
            Case "1"
                ' Rows 0 through NonEmptyRowCount - 1 are scanned. With a count of 0 the loop body
                ' never runs, so this grid adds nothing.
                For i = 0 To frmITR1_19.sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                    ' Column 0 gates each row: a row whose first cell text is empty is skipped,
                    ' even when its later cells hold values.
                    If frmITR1_19.sprTDS16AB_Sheet1.Cells(i, 0).Text <> "" Then
                        objrow = tbl_done.NewRow
                        ' The key is stored as text, so an assessee number of 1025 is written as
                        ' "1025", matching how the DELETE and SELECT quote it.
                        objrow("AssesseeNo") = lnAssNo.ToString
                        ' Every inserted row gets an empty TDSfor and the current strAY.
                        objrow("AY") = strAY : objrow("TDSfor") = ""
                        objrow("Description") = "from Salary"
                        objrow("TDSTCS") = "TDS"
                        objrow("DeductorName") = frmITR1_19.sprTDS16AB_Sheet1.Cells(i, 1).Text
                        objrow("DeductorTAN") = frmITR1_19.sprTDS16AB_Sheet1.Cells(i, 0).Text
                        ' Val reads the leading numeric part of the cell. For example, "1500"
                        ' gives 1500 and text with no leading digits gives 0, so a non-numeric
                        ' amount is saved as zero rather than raising an error.
                        objrow("AmountPaid") = Val(frmITR1_19.sprTDS16AB_Sheet1.Cells(i, 2).Value)
                        objrow("TaxDeducted") = Val(frmITR1_19.sprTDS16AB_Sheet1.Cells(i, 3).Value)
                        ' Salary rows take both TaxDeducted and AmountClaimed from column 3, so
                        ' the claim always equals the tax deducted. No DeductedYear or
                        ' carry-forward is set for these rows.
                        objrow("AmountClaimed") = Val(frmITR1_19.sprTDS16AB_Sheet1.Cells(i, 3).Value)
                        tbl_done.Rows.Add(objrow)
                    End If
                Next i

                ' In this grid column 0 is the TAN, 1 the name, 2 the amount paid, 3 the year, 4
                ' the tax and 5 the carried-forward amount.
                For i = 0 To frmITR1_19.sprTDS16A_Sheet1.NonEmptyRowCount - 1
                    If frmITR1_19.sprTDS16A_Sheet1.Cells(i, 0).Text <> "" Then
                        objrow = tbl_done.NewRow
                        objrow("AssesseeNo") = lnAssNo.ToString
                        objrow("AY") = strAY : objrow("TDSfor") = ""
                        objrow("Description") = "from Other Sources"
                        objrow("TDSTCS") = "TDS"
                        objrow("DeductorName") = frmITR1_19.sprTDS16A_Sheet1.Cells(i, 1).Text
                        objrow("DeductorTAN") = frmITR1_19.sprTDS16A_Sheet1.Cells(i, 0).Text
                        objrow("AmountPaid") = Val(frmITR1_19.sprTDS16A_Sheet1.Cells(i, 2).Value)
                        ' The year is copied as the raw cell value without Val, so whatever object
                        ' the cell holds goes straight into DeductedYear.
                        objrow("DeductedYear") = frmITR1_19.sprTDS16A_Sheet1.Cells(i, 3).Value
                        objrow("TaxDeducted") = Val(frmITR1_19.sprTDS16A_Sheet1.Cells(i, 4).Value)
                        ' Column 4 feeds both TaxDeducted and AmountClaimed. A deduction of 2000
                        ' is therefore recorded as 2000 claimed, with only column 5 recorded as
                        ' carried forward.
                        objrow("AmountClaimed") = Val(frmITR1_19.sprTDS16A_Sheet1.Cells(i, 4).Value)
                        objrow("AmountCarryfd") = Val(frmITR1_19.sprTDS16A_Sheet1.Cells(i, 5).Value)
                        tbl_done.Rows.Add(objrow)
                    End If
                Next i
                ' The 194IB rent grid uses the same six-column layout as the grid above and fills
                ' the same fields.
                For i = 0 To frmITR1_19.sprTDS26QC_Sheet1.NonEmptyRowCount - 1
                    If frmITR1_19.sprTDS26QC_Sheet1.Cells(i, 0).Text <> "" Then
                        objrow = tbl_done.NewRow
                        objrow("AssesseeNo") = lnAssNo.ToString
                        objrow("AY") = strAY : objrow("TDSfor") = ""
                        objrow("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        objrow("TDSTCS") = "TDS"
                        objrow("DeductorName") = frmITR1_19.sprTDS26QC_Sheet1.Cells(i, 1).Text
                        objrow("DeductorTAN") = frmITR1_19.sprTDS26QC_Sheet1.Cells(i, 0).Text
                        objrow("AmountPaid") = Val(frmITR1_19.sprTDS26QC_Sheet1.Cells(i, 2).Value)
                        objrow("DeductedYear") = frmITR1_19.sprTDS26QC_Sheet1.Cells(i, 3).Value
                        objrow("TaxDeducted") = Val(frmITR1_19.sprTDS26QC_Sheet1.Cells(i, 4).Value)
                        objrow("AmountClaimed") = Val(frmITR1_19.sprTDS26QC_Sheet1.Cells(i, 4).Value)
                        objrow("AmountCarryfd") = Val(frmITR1_19.sprTDS26QC_Sheet1.Cells(i, 5).Value)
                        tbl_done.Rows.Add(objrow)
                    End If
                Next i
                ' The TCS grid also follows the six-column layout.
                For i = 0 To frmITR1_19.sprTCS_Sheet1.NonEmptyRowCount - 1
                    If frmITR1_19.sprTCS_Sheet1.Cells(i, 0).Text <> "" Then
                        objrow = tbl_done.NewRow
                        objrow("AssesseeNo") = lnAssNo.ToString
                        objrow("AY") = strAY : objrow("TDSfor") = ""
                        ' The description text is the same as on the rent rows, so the TDSTCS
                        ' value set next is the only field that marks these rows as TCS.
                        objrow("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        objrow("TDSTCS") = "TCS"
                        objrow("DeductorName") = frmITR1_19.sprTCS_Sheet1.Cells(i, 1).Text
                        objrow("DeductorTAN") = frmITR1_19.sprTCS_Sheet1.Cells(i, 0).Text
                        objrow("AmountPaid") = Val(frmITR1_19.sprTCS_Sheet1.Cells(i, 2).Value)
                        objrow("DeductedYear") = frmITR1_19.sprTCS_Sheet1.Cells(i, 3).Value
                        objrow("TaxDeducted") = Val(frmITR1_19.sprTCS_Sheet1.Cells(i, 4).Value)
                        objrow("AmountClaimed") = Val(frmITR1_19.sprTCS_Sheet1.Cells(i, 4).Value)
                        objrow("AmountCarryfd") = Val(frmITR1_19.sprTCS_Sheet1.Cells(i, 5).Value)
                        tbl_done.Rows.Add(objrow)
                    End If
                Next i
            ' ITR4 reads four grids with the same column positions and field choices as the ITR1
            ' case, only from frmITR4_19.
            Case "4"
                ' For ITR4 the salary grid holds TAN, name, amount paid and tax in columns 0 to 3,
                ' with the tax also stored as the claim.
                For i = 0 To frmITR4_19.sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1
                    If frmITR4_19.sprTDSOnSalary_Sheet1.Cells(i, 0).Text <> "" Then
                        objrow = tbl_done.NewRow
                        objrow("AssesseeNo") = lnAssNo.ToString
                        objrow("AY") = strAY : objrow("TDSfor") = ""
                        objrow("Description") = "from Salary"
                        objrow("TDSTCS") = "TDS"
                        objrow("DeductorName") = frmITR4_19.sprTDSOnSalary_Sheet1.Cells(i, 1).Text
                        objrow("DeductorTAN") = frmITR4_19.sprTDSOnSalary_Sheet1.Cells(i, 0).Text
                        objrow("AmountPaid") = Val(frmITR4_19.sprTDSOnSalary_Sheet1.Cells(i, 2).Value)
                        objrow("TaxDeducted") = Val(frmITR4_19.sprTDSOnSalary_Sheet1.Cells(i, 3).Value)
                        objrow("AmountClaimed") = Val(frmITR4_19.sprTDSOnSalary_Sheet1.Cells(i, 3).Value)
                        tbl_done.Rows.Add(objrow)
                    End If
                Next i
                ' For ITR4, non-salary TDS uses the six-column layout, with column 4 used twice
                ' and column 5 as carry-forward.
                For i = 0 To frmITR4_19.sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1
                    If frmITR4_19.sprTDSOnOthThanSal_Sheet1.Cells(i, 0).Text <> "" Then
                        objrow = tbl_done.NewRow
                        objrow("AssesseeNo") = lnAssNo.ToString
                        objrow("AY") = strAY : objrow("TDSfor") = ""
                        objrow("Description") = "from Other Sources"
                        objrow("TDSTCS") = "TDS"
                        objrow("DeductorName") = frmITR4_19.sprTDSOnOthThanSal_Sheet1.Cells(i, 1).Text
                        objrow("DeductorTAN") = frmITR4_19.sprTDSOnOthThanSal_Sheet1.Cells(i, 0).Text
                        objrow("AmountPaid") = Val(frmITR4_19.sprTDSOnOthThanSal_Sheet1.Cells(i, 2).Value)
                        objrow("DeductedYear") = frmITR4_19.sprTDSOnOthThanSal_Sheet1.Cells(i, 3).Value
                        objrow("TaxDeducted") = Val(frmITR4_19.sprTDSOnOthThanSal_Sheet1.Cells(i, 4).Value)
                        objrow("AmountClaimed") = Val(frmITR4_19.sprTDSOnOthThanSal_Sheet1.Cells(i, 4).Value)
                        objrow("AmountCarryfd") = Val(frmITR4_19.sprTDSOnOthThanSal_Sheet1.Cells(i, 5).Value)
                        tbl_done.Rows.Add(objrow)
                    End If
                Next i
                ' The ITR4 rent grid is mapped exactly like the non-salary grid above.
                For i = 0 To frmITR4_19.sprTDS26QC_Sheet1.NonEmptyRowCount - 1
                    If frmITR4_19.sprTDS26QC_Sheet1.Cells(i, 0).Text <> "" Then
                        objrow = tbl_done.NewRow
                        objrow("AssesseeNo") = lnAssNo.ToString
                        objrow("AY") = strAY : objrow("TDSfor") = ""
                        objrow("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        objrow("TDSTCS") = "TDS"
                        objrow("DeductorName") = frmITR4_19.sprTDS26QC_Sheet1.Cells(i, 1).Text
                        objrow("DeductorTAN") = frmITR4_19.sprTDS26QC_Sheet1.Cells(i, 0).Text
                        objrow("AmountPaid") = Val(frmITR4_19.sprTDS26QC_Sheet1.Cells(i, 2).Value)
                        objrow("DeductedYear") = frmITR4_19.sprTDS26QC_Sheet1.Cells(i, 3).Value
                        objrow("TaxDeducted") = Val(frmITR4_19.sprTDS26QC_Sheet1.Cells(i, 4).Value)
                        objrow("AmountClaimed") = Val(frmITR4_19.sprTDS26QC_Sheet1.Cells(i, 4).Value)
                        objrow("AmountCarryfd") = Val(frmITR4_19.sprTDS26QC_Sheet1.Cells(i, 5).Value)
                        tbl_done.Rows.Add(objrow)
                    End If
                Next i
                ' For ITR4, TCS rows again differ from the rent rows only in the TDSTCS value.
                For i = 0 To frmITR4_19.sprTCS_Sheet1.NonEmptyRowCount - 1
                    If frmITR4_19.sprTCS_Sheet1.Cells(i, 0).Text <> "" Then
                        objrow = tbl_done.NewRow
                        objrow("AssesseeNo") = lnAssNo.ToString
                        objrow("AY") = strAY : objrow("TDSfor") = ""
                        objrow("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        objrow("TDSTCS") = "TCS"
                        objrow("DeductorName") = frmITR4_19.sprTCS_Sheet1.Cells(i, 1).Text
                        objrow("DeductorTAN") = frmITR4_19.sprTCS_Sheet1.Cells(i, 0).Text
                        objrow("AmountPaid") = Val(frmITR4_19.sprTCS_Sheet1.Cells(i, 2).Value)
                        objrow("DeductedYear") = frmITR4_19.sprTCS_Sheet1.Cells(i, 3).Value
                        objrow("TaxDeducted") = Val(frmITR4_19.sprTCS_Sheet1.Cells(i, 4).Value)
                        objrow("AmountClaimed") = Val(frmITR4_19.sprTCS_Sheet1.Cells(i, 4).Value)
                        objrow("AmountCarryfd") = Val(frmITR4_19.sprTCS_Sheet1.Cells(i, 5).Value)
                        tbl_done.Rows.Add(objrow)
                    End If
                Next i
            ' ITR2 uses a wider layout for its non-salary grids, so the column indexes below
            ' differ from the ITR1 and ITR4 cases.
            Case "2"
                ' The ITR2 salary grid keeps the short four-column layout: TAN, name, amount paid,
                ' and a tax that doubles as the claim.
                For i = 0 To frmITR2_19.sprTDS16_Sheet1.NonEmptyRowCount - 1
                    If frmITR2_19.sprTDS16_Sheet1.Cells(i, 0).Text <> "" Then
                        objrow = tbl_done.NewRow
                        objrow("AssesseeNo") = lnAssNo.ToString
                        objrow("AY") = strAY : objrow("TDSfor") = ""
                        objrow("Description") = "from Salary"
                        objrow("TDSTCS") = "TDS"
                        objrow("DeductorName") = frmITR2_19.sprTDS16_Sheet1.Cells(i, 1).Text
                        objrow("DeductorTAN") = frmITR2_19.sprTDS16_Sheet1.Cells(i, 0).Text
                        objrow("AmountPaid") = Val(frmITR2_19.sprTDS16_Sheet1.Cells(i, 2).Value)
                        objrow("TaxDeducted") = Val(frmITR2_19.sprTDS16_Sheet1.Cells(i, 3).Value)
                        objrow("AmountClaimed") = Val(frmITR2_19.sprTDS16_Sheet1.Cells(i, 3).Value)
                        tbl_done.Rows.Add(objrow)
                    End If
                Next i
                ' Here column 0 is only the gate. TAN, name, certificate number and year come from
                ' columns 1 to 4.
                For i = 0 To frmITR2_19.sprTDS16A_Sheet1.NonEmptyRowCount - 1
                    If frmITR2_19.sprTDS16A_Sheet1.Cells(i, 0).Text <> "" Then
                        objrow = tbl_done.NewRow
                        objrow("AssesseeNo") = lnAssNo.ToString
                        objrow("AY") = strAY : objrow("TDSfor") = ""
                        objrow("Description") = "from Other Sources"
                        objrow("TDSTCS") = "TDS"
                        objrow("DeductorTAN") = frmITR2_19.sprTDS16A_Sheet1.Cells(i, 1).Text
                        objrow("DeductorName") = frmITR2_19.sprTDS16A_Sheet1.Cells(i, 2).Text
                        ' Only the ITR2 and ITR3 grids fill CertificateNo. Rows from ITR1 and ITR4
                        ' leave it unset.
                        objrow("CertificateNo") = frmITR2_19.sprTDS16A_Sheet1.Cells(i, 3).Text
                        objrow("DeductedYear") = frmITR2_19.sprTDS16A_Sheet1.Cells(i, 4).Value
                        ' Tax, claim and carry-forward are read from the separate columns 6, 10
                        ' and 14. The claim therefore need not equal the tax deducted, unlike in
                        ' the shorter layouts.
                        objrow("TaxDeducted") = Val(frmITR2_19.sprTDS16A_Sheet1.Cells(i, 6).Value)
                        objrow("AmountClaimed") = Val(frmITR2_19.sprTDS16A_Sheet1.Cells(i, 10).Value)
                        objrow("AmountCarryfd") = Val(frmITR2_19.sprTDS16A_Sheet1.Cells(i, 14).Value)
                        ' These rows set no AmountPaid, so that column keeps whatever default the
                        ' new row carries.
                        tbl_done.Rows.Add(objrow)
                    End If
                Next i
                ' The 26QB grid uses the same wide layout as the 16A grid: gate at 0, details in 1
                ' to 4, amounts at 6, 10 and 14.
                For i = 0 To frmITR2_19.sprTDS26QB_Sheet1.NonEmptyRowCount - 1
                    If frmITR2_19.sprTDS26QB_Sheet1.Cells(i, 0).Text <> "" Then
                        objrow = tbl_done.NewRow
                        objrow("AssesseeNo") = lnAssNo.ToString
                        objrow("AY") = strAY : objrow("TDSfor") = ""
                        objrow("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        objrow("TDSTCS") = "TDS"
                        objrow("DeductorTAN") = frmITR2_19.sprTDS26QB_Sheet1.Cells(i, 1).Text
                        objrow("DeductorName") = frmITR2_19.sprTDS26QB_Sheet1.Cells(i, 2).Text
                        objrow("CertificateNo") = frmITR2_19.sprTDS26QB_Sheet1.Cells(i, 3).Text
                        objrow("DeductedYear") = frmITR2_19.sprTDS26QB_Sheet1.Cells(i, 4).Value
                        objrow("TaxDeducted") = Val(frmITR2_19.sprTDS26QB_Sheet1.Cells(i, 6).Value)
                        objrow("AmountClaimed") = Val(frmITR2_19.sprTDS26QB_Sheet1.Cells(i, 10).Value)
                        objrow("AmountCarryfd") = Val(frmITR2_19.sprTDS26QB_Sheet1.Cells(i, 14).Value)
                        tbl_done.Rows.Add(objrow)
                    End If
                Next i
                ' The ITR2 TCS grid is compact: TAN 0, name 1, then tax, claim and carry-forward
                ' in columns 2 to 4. It fills no year and no amount paid.
                For i = 0 To frmITR2_19.sprTCS_Sheet1.NonEmptyRowCount - 1
                    If frmITR2_19.sprTCS_Sheet1.Cells(i, 0).Text <> "" Then
                        objrow = tbl_done.NewRow
                        objrow("AssesseeNo") = lnAssNo.ToString
                        objrow("AY") = strAY : objrow("TDSfor") = ""
                        objrow("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        objrow("TDSTCS") = "TCS"
                        objrow("DeductorTAN") = frmITR2_19.sprTCS_Sheet1.Cells(i, 0).Text
                        objrow("DeductorName") = frmITR2_19.sprTCS_Sheet1.Cells(i, 1).Text
                        ' Tax and claim come from adjacent columns 2 and 3, so a collection of 500
                        ' with 300 claimed saves 300 in AmountClaimed.
                        objrow("TaxDeducted") = Val(frmITR2_19.sprTCS_Sheet1.Cells(i, 2).Value)
                        objrow("AmountClaimed") = Val(frmITR2_19.sprTCS_Sheet1.Cells(i, 3).Value)
                        objrow("AmountCarryfd") = Val(frmITR2_19.sprTCS_Sheet1.Cells(i, 4).Value)
                        tbl_done.Rows.Add(objrow)
                    End If
                Next i
            ' ITR3 repeats the ITR2 mappings column for column, reading from frmITR3_19 instead.
            Case "3"
                ' The ITR3 salary grid is mapped like the short salary grids, with column 3 saved
                ' as both tax and claim.
                For i = 0 To frmITR3_19.sprTDS16_Sheet1.NonEmptyRowCount - 1
                    If frmITR3_19.sprTDS16_Sheet1.Cells(i, 0).Text <> "" Then
                        objrow = tbl_done.NewRow
                        objrow("AssesseeNo") = lnAssNo.ToString
                        objrow("AY") = strAY : objrow("TDSfor") = ""
                        objrow("Description") = "from Salary"
                        objrow("TDSTCS") = "TDS"
                        objrow("DeductorName") = frmITR3_19.sprTDS16_Sheet1.Cells(i, 1).Text
                        objrow("DeductorTAN") = frmITR3_19.sprTDS16_Sheet1.Cells(i, 0).Text
                        objrow("AmountPaid") = Val(frmITR3_19.sprTDS16_Sheet1.Cells(i, 2).Value)
                        objrow("TaxDeducted") = Val(frmITR3_19.sprTDS16_Sheet1.Cells(i, 3).Value)
                        objrow("AmountClaimed") = Val(frmITR3_19.sprTDS16_Sheet1.Cells(i, 3).Value)
                        tbl_done.Rows.Add(objrow)
                    End If
                Next i
                For i = 0 To frmITR3_19.sprTDS16A_Sheet1.NonEmptyRowCount - 1
                    If frmITR3_19.sprTDS16A_Sheet1.Cells(i, 0).Text <> "" Then
                        objrow = tbl_done.NewRow
                        objrow("AssesseeNo") = lnAssNo.ToString
                        ' This case sets AY and TDSfor on separate lines, but the values stored
                        ' are the same as in every other block.
                        objrow("AY") = strAY
                        objrow("TDSfor") = ""
                        objrow("Description") = "from Other Sources"
                        objrow("TDSTCS") = "TDS"
                        objrow("DeductorTAN") = frmITR3_19.sprTDS16A_Sheet1.Cells(i, 1).Text
                        objrow("DeductorName") = frmITR3_19.sprTDS16A_Sheet1.Cells(i, 2).Text
                        objrow("CertificateNo") = frmITR3_19.sprTDS16A_Sheet1.Cells(i, 3).Text
                        objrow("DeductedYear") = frmITR3_19.sprTDS16A_Sheet1.Cells(i, 4).Value
                        ' The amounts follow the wide layout at columns 6, 10 and 14, and column 0
                        ' is read only for the gate.
                        objrow("TaxDeducted") = Val(frmITR3_19.sprTDS16A_Sheet1.Cells(i, 6).Value)
                        objrow("AmountClaimed") = Val(frmITR3_19.sprTDS16A_Sheet1.Cells(i, 10).Value)
                        objrow("AmountCarryfd") = Val(frmITR3_19.sprTDS16A_Sheet1.Cells(i, 14).Value)
                        tbl_done.Rows.Add(objrow)
                    End If
                Next i

                ' The ITR3 rent grid follows the wide 26QB layout used for ITR2.
                For i = 0 To frmITR3_19.sprTDS26QB_Sheet1.NonEmptyRowCount - 1
                    If frmITR3_19.sprTDS26QB_Sheet1.Cells(i, 0).Text <> "" Then
                        objrow = tbl_done.NewRow
                        objrow("AssesseeNo") = lnAssNo.ToString
                        objrow("AY") = strAY : objrow("TDSfor") = ""
                        objrow("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        objrow("TDSTCS") = "TDS"
                        objrow("DeductorTAN") = frmITR3_19.sprTDS26QB_Sheet1.Cells(i, 1).Text
                        objrow("DeductorName") = frmITR3_19.sprTDS26QB_Sheet1.Cells(i, 2).Text
                        objrow("CertificateNo") = frmITR3_19.sprTDS26QB_Sheet1.Cells(i, 3).Text
                        objrow("DeductedYear") = frmITR3_19.sprTDS26QB_Sheet1.Cells(i, 4).Value
                        objrow("TaxDeducted") = Val(frmITR3_19.sprTDS26QB_Sheet1.Cells(i, 6).Value)
                        objrow("AmountClaimed") = Val(frmITR3_19.sprTDS26QB_Sheet1.Cells(i, 10).Value)
                        objrow("AmountCarryfd") = Val(frmITR3_19.sprTDS26QB_Sheet1.Cells(i, 14).Value)
                        tbl_done.Rows.Add(objrow)
                    End If
                Next i
                ' The ITR3 TCS grid uses the compact five-column layout, with no year or amount
                ' paid.
                For i = 0 To frmITR3_19.sprTCS_Sheet1.NonEmptyRowCount - 1
                    If frmITR3_19.sprTCS_Sheet1.Cells(i, 0).Text <> "" Then
                        objrow = tbl_done.NewRow
                        objrow("AssesseeNo") = lnAssNo.ToString
                        objrow("AY") = strAY : objrow("TDSfor") = ""
                        objrow("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        objrow("TDSTCS") = "TCS"
                        objrow("DeductorTAN") = frmITR3_19.sprTCS_Sheet1.Cells(i, 0).Text
                        objrow("DeductorName") = frmITR3_19.sprTCS_Sheet1.Cells(i, 1).Text
                        objrow("TaxDeducted") = Val(frmITR3_19.sprTCS_Sheet1.Cells(i, 2).Value)
                        objrow("AmountClaimed") = Val(frmITR3_19.sprTCS_Sheet1.Cells(i, 3).Value)
                        objrow("AmountCarryfd") = Val(frmITR3_19.sprTCS_Sheet1.Cells(i, 4).Value)
                        tbl_done.Rows.Add(objrow)
                    End If
                Next i
        End Select
        ' strsql is not reassigned after the SELECT, so it still holds that SELECT text here.
        ' UpdateDataSet receives it together with every row appended by whichever case ran.
        UpdateDataSet(strsql, tbl_done)
    End Sub
End Class
