' Rebuilds one assessee's withholding-tax detail rows (TDS and TCS) in the TDSDetails table for
' the year held in strAY. The rows come from the grids of whichever return form is being saved.
' SaveTDS_TCS first deletes the rows matching the assessee, strAY and TDSfor 'Other'. It then
' reads the same filter back into a DataTable, appends one new row per filled grid line, and hands
' that table and the select text to UpdateDataSet. It overwrites strsql and reads strAY, both
' declared outside this method, and reads the forms frmITR1, frmITR4, frmITR2_19 and frmITR3_19
' directly, so the chosen form's grids must already hold the user's entries when it runs.
Imports System.Data.OleDb
Imports System.Math
Imports NorraVio.Connect

Partial Public Class clsSaveData

    ''' <summary>
    ''' ITRName picks the form to read: "1", "2", "3" or "4". Any other value still runs the delete
    ''' and the final UpdateDataSet but adds no rows. lnAssNo is turned into text both for the SQL
    ''' filters and for every row's AssesseeNo, so both hold the same string.
    ''' </summary>
    Private Sub SaveTDS_TCS(ByVal ITRName As String, ByVal lnAssNo As Long)

        Dim dtrow As DataRow
        Dim dt As DataTable
        ' The filter is built by concatenation, with the assessee number and strAY inside single
        ' quotes, so both are compared as text. The delete runs before any grid is read, so it
        ' happens even when ITRName matches no case below.
        strsql = "delete from TDSDetails where AssesseeNo='" & lnAssNo.ToString() & "' and AY='" & strAY & "' AND TDSfor='Other'"
        RunSql(strsql)

        ' This uses the same filter as the delete that just ran, so the rows it targets have been
        ' removed. strsql must still hold this select when UpdateDataSet is reached at the end,
        ' because that call is given strsql again.
        strsql = "Select * from TDSDetails where AssesseeNo='" & lnAssNo.ToString() & "' and AY='" & strAY & "' AND TDSfor='Other'"
        ' dt is filled from the select, so its columns follow TDSDetails and each NewRow below has
        ' every column that the loops assign by name.
        dt = Connect.GetTable(strsql)

        ' Each case reads four grids of one form in a fixed order (salary, other sources, rent,
        ' TCS), so rows enter dt in that order. Cases "1" and "4" keep TAN in column 0 and name in
        ' column 1 on every grid. Cases "2" and "3" move TAN to column 1 on the other-sources and
        ' rent grids.
        Select Case ITRName
            Case "1"
                Dim i As Integer

                ' NonEmptyRowCount bounds the loop; a count of 0 gives the range 0 To -1, so the
                ' body never runs. Lines inside the range whose column 0 (the TAN) is blank are
                ' skipped rather than saved as empty entries.
                For i = 0 To frmITR1.sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                    If frmITR1.sprTDS16AB_Sheet1.Cells(i, 0).Text <> "" Then
                        dtrow = dt.NewRow()
                        dtrow.Item("AssesseeNo") = lnAssNo.ToString()
                        dtrow.Item("AY") = strAY
                        ' TDSfor is set to an empty string on every row built in this method.
                        ' Description records which grid the row came from, and TDSTCS says
                        ' whether it is a deduction or a collection.
                        dtrow.Item("TDSfor") = ""
                        dtrow.Item("Description") = "from Salary"
                        dtrow("TDSTCS") = "TDS"

                        dtrow.Item("DeductorName") = frmITR1.sprTDS16AB_Sheet1.Cells(i, 1).Text
                        dtrow.Item("DeductorTAN") = frmITR1.sprTDS16AB_Sheet1.Cells(i, 0).Text
                        ' Val turns the cell value into a Double. Blank or non-numeric text gives
                        ' 0, and text is read only up to the first character Val can't parse, so a
                        ' cell holding "1,200" as text is stored as 1.
                        dtrow.Item("AmountPaid") = Val(frmITR1.sprTDS16AB_Sheet1.Cells(i, 2).Value)

                        dtrow.Item("TaxDeducted") = Val(frmITR1.sprTDS16AB_Sheet1.Cells(i, 3).Value)
                        ' The same cell, column 3, feeds both TaxDeducted and AmountClaimed, so in
                        ' this grid the whole salary TDS is claimed and no AmountCarryfd is
                        ' written.
                        dtrow.Item("AmountClaimed") = Val(frmITR1.sprTDS16AB_Sheet1.Cells(i, 3).Value)

                        dt.Rows.Add(dtrow)

                    End If

                Next

                Dim j As Integer

                ' The other-sources grid adds a year column at 3, which moves the tax to column 4
                ' and puts the carried-forward amount in column 5.
                For j = 0 To frmITR1.sprTDS16A_Sheet1.NonEmptyRowCount - 1
                    If frmITR1.sprTDS16A_Sheet1.Cells(j, 0).Text <> "" Then
                        dtrow = dt.NewRow()
                        dtrow.Item("AssesseeNo") = lnAssNo.ToString()
                        dtrow.Item("AY") = strAY
                        dtrow.Item("TDSfor") = ""
                        dtrow.Item("Description") = "from Other Sources"
                        dtrow("TDSTCS") = "TDS"

                        dtrow.Item("DeductorName") = frmITR1.sprTDS16A_Sheet1.Cells(j, 1).Text
                        dtrow.Item("DeductorTAN") = frmITR1.sprTDS16A_Sheet1.Cells(j, 0).Text
                        dtrow.Item("AmountPaid") = Val(frmITR1.sprTDS16A_Sheet1.Cells(j, 2).Value)
                        ' DeductedYear takes the raw cell value without Val, so the DataRow must
                        ' be able to convert whatever the grid holds to that column's type, or the
                        ' assignment throws.
                        dtrow.Item("DeductedYear") = frmITR1.sprTDS16A_Sheet1.Cells(j, 3).Value

                        dtrow.Item("TaxDeducted") = Val(frmITR1.sprTDS16A_Sheet1.Cells(j, 4).Value)
                        dtrow.Item("AmountClaimed") = Val(frmITR1.sprTDS16A_Sheet1.Cells(j, 4).Value)
                        ' Column 4 supplies both deducted and claimed, so AmountClaimed always
                        ' equals TaxDeducted here, while column 5 goes to AmountCarryfd. For
                        ' example, 5000 in column 4 and 0 in column 5 saves 5000, 5000 and 0.
                        dtrow.Item("AmountCarryfd") = Val(frmITR1.sprTDS16A_Sheet1.Cells(j, 5).Value)

                        dt.Rows.Add(dtrow)

                    End If

                Next

                Dim l As Integer

                ' The rent grid has the same six-column layout as the other-sources grid: TAN,
                ' name, amount paid, year, tax, and carry-forward.
                For l = 0 To frmITR1.sprTDS26QC_Sheet1.NonEmptyRowCount - 1
                    If frmITR1.sprTDS26QC_Sheet1.Cells(l, 0).Text <> "" Then
                        dtrow = dt.NewRow()
                        dtrow.Item("AssesseeNo") = lnAssNo.ToString()
                        dtrow.Item("AY") = strAY
                        dtrow.Item("TDSfor") = ""
                        dtrow.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        dtrow("TDSTCS") = "TDS"

                        dtrow.Item("DeductorName") = frmITR1.sprTDS26QC_Sheet1.Cells(l, 1).Text
                        dtrow.Item("DeductorTAN") = frmITR1.sprTDS26QC_Sheet1.Cells(l, 0).Text
                        dtrow.Item("AmountPaid") = Val(frmITR1.sprTDS26QC_Sheet1.Cells(l, 2).Value)
                        dtrow.Item("DeductedYear") = frmITR1.sprTDS26QC_Sheet1.Cells(l, 3).Value

                        dtrow.Item("TaxDeducted") = Val(frmITR1.sprTDS26QC_Sheet1.Cells(l, 4).Value)
                        dtrow.Item("AmountClaimed") = Val(frmITR1.sprTDS26QC_Sheet1.Cells(l, 4).Value)
                        dtrow.Item("AmountCarryfd") = Val(frmITR1.sprTDS26QC_Sheet1.Cells(l, 5).Value)

                        dt.Rows.Add(dtrow)

                    End If

                Next

                Dim m As Integer

                ' TCS lines use the same six-column layout but are marked "TCS" in TDSTCS, which
                ' is what separates them from the TDS rows when the table is read back.
                For m = 0 To frmITR1.sprTCS_Sheet1.NonEmptyRowCount - 1
                    If frmITR1.sprTCS_Sheet1.Cells(m, 0).Text <> "" Then
                        dtrow = dt.NewRow()
                        dtrow.Item("AssesseeNo") = lnAssNo.ToString()
                        dtrow.Item("AY") = strAY
                        dtrow.Item("TDSfor") = ""
                        dtrow.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        dtrow("TDSTCS") = "TCS"

                        dtrow.Item("DeductorName") = frmITR1.sprTCS_Sheet1.Cells(m, 1).Text
                        dtrow.Item("DeductorTAN") = frmITR1.sprTCS_Sheet1.Cells(m, 0).Text
                        dtrow.Item("AmountPaid") = Val(frmITR1.sprTCS_Sheet1.Cells(m, 2).Value)
                        dtrow.Item("DeductedYear") = frmITR1.sprTCS_Sheet1.Cells(m, 3).Value

                        dtrow.Item("TaxDeducted") = Val(frmITR1.sprTCS_Sheet1.Cells(m, 4).Value)
                        dtrow.Item("AmountClaimed") = Val(frmITR1.sprTCS_Sheet1.Cells(m, 4).Value)
                        dtrow.Item("AmountCarryfd") = Val(frmITR1.sprTCS_Sheet1.Cells(m, 5).Value)

                        dt.Rows.Add(dtrow)

                    End If

                Next

            ' This case mirrors case "1" column for column across all four grids. Only the form
            ' and the grid names differ, with sprTDSOnSalary and sprTDSOnOthThanSal in the first
            ' two places.
            Case "4"
                Dim i As Integer

                ' Salary grid, columns 0 to 3. Column 3 is both deducted and claimed, exactly as
                ' in case "1".
                For i = 0 To frmITR4.sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1
                    If frmITR4.sprTDSOnSalary_Sheet1.Cells(i, 0).Text <> "" Then
                        dtrow = dt.NewRow()
                        dtrow.Item("AssesseeNo") = lnAssNo.ToString()
                        dtrow.Item("AY") = strAY
                        dtrow.Item("TDSfor") = ""
                        dtrow.Item("Description") = "from Salary"
                        dtrow("TDSTCS") = "TDS"

                        dtrow.Item("DeductorName") = frmITR4.sprTDSOnSalary_Sheet1.Cells(i, 1).Text
                        dtrow.Item("DeductorTAN") = frmITR4.sprTDSOnSalary_Sheet1.Cells(i, 0).Text
                        dtrow.Item("AmountPaid") = Val(frmITR4.sprTDSOnSalary_Sheet1.Cells(i, 2).Value)
                        dtrow.Item("TaxDeducted") = Val(frmITR4.sprTDSOnSalary_Sheet1.Cells(i, 3).Value)
                        dtrow.Item("AmountClaimed") = Val(frmITR4.sprTDSOnSalary_Sheet1.Cells(i, 3).Value)
                        dt.Rows.Add(dtrow)

                    End If

                Next

                Dim j As Integer

                ' The year is in column 3, tax in column 4 (stored as both deducted and claimed),
                ' and carry-forward in column 5.
                For j = 0 To frmITR4.sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1
                    If frmITR4.sprTDSOnOthThanSal_Sheet1.Cells(j, 0).Text <> "" Then
                        dtrow = dt.NewRow()
                        dtrow.Item("AssesseeNo") = lnAssNo.ToString()
                        dtrow.Item("AY") = strAY
                        dtrow.Item("TDSfor") = ""
                        dtrow.Item("Description") = "from Other Sources"
                        dtrow("TDSTCS") = "TDS"

                        dtrow.Item("DeductorName") = frmITR4.sprTDSOnOthThanSal_Sheet1.Cells(j, 1).Text
                        dtrow.Item("DeductorTAN") = frmITR4.sprTDSOnOthThanSal_Sheet1.Cells(j, 0).Text
                        dtrow.Item("AmountPaid") = Val(frmITR4.sprTDSOnOthThanSal_Sheet1.Cells(j, 2).Value)
                        dtrow.Item("DeductedYear") = frmITR4.sprTDSOnOthThanSal_Sheet1.Cells(j, 3).Value
                        dtrow.Item("TaxDeducted") = Val(frmITR4.sprTDSOnOthThanSal_Sheet1.Cells(j, 4).Value)
                        dtrow.Item("AmountClaimed") = Val(frmITR4.sprTDSOnOthThanSal_Sheet1.Cells(j, 4).Value)
                        dtrow.Item("AmountCarryfd") = Val(frmITR4.sprTDSOnOthThanSal_Sheet1.Cells(j, 5).Value)

                        dt.Rows.Add(dtrow)

                    End If

                Next

                Dim l As Integer

                ' Same six-column layout as the grid above, tagged with the rent description.
                For l = 0 To frmITR4.sprTDS26QC_Sheet1.NonEmptyRowCount - 1
                    If frmITR4.sprTDS26QC_Sheet1.Cells(l, 0).Text <> "" Then
                        dtrow = dt.NewRow()
                        dtrow.Item("AssesseeNo") = lnAssNo.ToString()
                        dtrow.Item("AY") = strAY
                        dtrow.Item("TDSfor") = ""
                        dtrow.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        dtrow("TDSTCS") = "TDS"

                        dtrow.Item("DeductorName") = frmITR4.sprTDS26QC_Sheet1.Cells(l, 1).Text
                        dtrow.Item("DeductorTAN") = frmITR4.sprTDS26QC_Sheet1.Cells(l, 0).Text
                        dtrow.Item("AmountPaid") = Val(frmITR4.sprTDS26QC_Sheet1.Cells(l, 2).Value)
                        dtrow.Item("DeductedYear") = frmITR4.sprTDS26QC_Sheet1.Cells(l, 3).Value
                        dtrow.Item("TaxDeducted") = Val(frmITR4.sprTDS26QC_Sheet1.Cells(l, 4).Value)
                        dtrow.Item("AmountClaimed") = Val(frmITR4.sprTDS26QC_Sheet1.Cells(l, 4).Value)
                        dtrow.Item("AmountCarryfd") = Val(frmITR4.sprTDS26QC_Sheet1.Cells(l, 5).Value)

                        dt.Rows.Add(dtrow)

                    End If

                Next

                Dim m As Integer

                ' TCS grid with the same six-column layout, tagged "TCS" in TDSTCS.
                For m = 0 To frmITR4.sprTCS_Sheet1.NonEmptyRowCount - 1
                    If frmITR4.sprTCS_Sheet1.Cells(m, 0).Text <> "" Then
                        dtrow = dt.NewRow()
                        dtrow.Item("AssesseeNo") = lnAssNo.ToString()
                        dtrow.Item("AY") = strAY
                        dtrow.Item("TDSfor") = ""
                        dtrow.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        dtrow("TDSTCS") = "TCS"

                        dtrow.Item("DeductorName") = frmITR4.sprTCS_Sheet1.Cells(m, 1).Text
                        dtrow.Item("DeductorTAN") = frmITR4.sprTCS_Sheet1.Cells(m, 0).Text
                        dtrow.Item("AmountPaid") = Val(frmITR4.sprTCS_Sheet1.Cells(m, 2).Value)
                        dtrow.Item("DeductedYear") = frmITR4.sprTCS_Sheet1.Cells(m, 3).Value
                        dtrow.Item("TaxDeducted") = Val(frmITR4.sprTCS_Sheet1.Cells(m, 4).Value)
                        dtrow.Item("AmountClaimed") = Val(frmITR4.sprTCS_Sheet1.Cells(m, 4).Value)
                        dtrow.Item("AmountCarryfd") = Val(frmITR4.sprTCS_Sheet1.Cells(m, 5).Value)

                        dt.Rows.Add(dtrow)

                    End If

                Next


            ' Cases "2" and "3" share a layout that differs from cases "1" and "4". The salary
            ' grid matches case "1", the other-sources and rent grids are much wider, and the TCS
            ' grid is narrower, with no amount paid or year.
            Case "2"
                Dim i As Integer

                ' Salary lines read TAN, name and amount paid from columns 0 to 2, then column 3
                ' for both TaxDeducted and AmountClaimed.
                For i = 0 To frmITR2_19.sprTDS16_Sheet1.NonEmptyRowCount - 1
                    If frmITR2_19.sprTDS16_Sheet1.Cells(i, 0).Text <> "" Then
                        dtrow = dt.NewRow()
                        dtrow.Item("AssesseeNo") = lnAssNo.ToString()
                        dtrow.Item("AY") = strAY
                        dtrow.Item("TDSfor") = ""
                        dtrow.Item("Description") = "from Salary"
                        dtrow("TDSTCS") = "TDS"

                        dtrow.Item("DeductorName") = frmITR2_19.sprTDS16_Sheet1.Cells(i, 1).Text
                        dtrow.Item("DeductorTAN") = frmITR2_19.sprTDS16_Sheet1.Cells(i, 0).Text
                        dtrow.Item("AmountPaid") = Val(frmITR2_19.sprTDS16_Sheet1.Cells(i, 2).Value)
                        dtrow.Item("TaxDeducted") = Val(frmITR2_19.sprTDS16_Sheet1.Cells(i, 3).Value)
                        dtrow.Item("AmountClaimed") = Val(frmITR2_19.sprTDS16_Sheet1.Cells(i, 3).Value)
                        dt.Rows.Add(dtrow)

                    End If

                Next

                Dim j As Integer

                ' In this wider grid, columns 1 to 4 give TAN, name, certificate number and year.
                ' Columns 6, 10 and 14 give the three amounts, so columns 5, 7 to 9 and 11 to 13
                ' are not read, and AmountPaid is left unset on these rows.
                For j = 0 To frmITR2_19.sprTDS16A_Sheet1.NonEmptyRowCount - 1
                    If frmITR2_19.sprTDS16A_Sheet1.Cells(j, 0).Text <> "" Then
                        dtrow = dt.NewRow()
                        dtrow.Item("AssesseeNo") = lnAssNo.ToString()
                        dtrow.Item("AY") = strAY
                        dtrow.Item("TDSfor") = ""
                        dtrow.Item("Description") = "from Other Sources"
                        dtrow("TDSTCS") = "TDS"

                        dtrow.Item("DeductorTAN") = frmITR2_19.sprTDS16A_Sheet1.Cells(j, 1).Text
                        dtrow.Item("DeductorName") = frmITR2_19.sprTDS16A_Sheet1.Cells(j, 2).Text
                        dtrow.Item("CertificateNo") = frmITR2_19.sprTDS16A_Sheet1.Cells(j, 3).Text
                        dtrow.Item("DeductedYear") = frmITR2_19.sprTDS16A_Sheet1.Cells(j, 4).Value
                        dtrow.Item("TaxDeducted") = Val(frmITR2_19.sprTDS16A_Sheet1.Cells(j, 6).Value)
                        ' Unlike cases "1" and "4", the claimed and carried-forward amounts come
                        ' from their own columns. A line with 8000 in column 6, 6000 in column 10
                        ' and 2000 in column 14 saves TaxDeducted 8000, AmountClaimed 6000 and
                        ' AmountCarryfd 2000.
                        dtrow.Item("AmountClaimed") = Val(frmITR2_19.sprTDS16A_Sheet1.Cells(j, 10).Value)
                        dtrow.Item("AmountCarryfd") = Val(frmITR2_19.sprTDS16A_Sheet1.Cells(j, 14).Value)
                        dt.Rows.Add(dtrow)

                    End If

                Next

                Dim l As Integer

                ' The sprTDS26QB grid uses the same layout as sprTDS16A: identity fields in
                ' columns 1 to 4 and amounts in columns 6, 10 and 14.
                For l = 0 To frmITR2_19.sprTDS26QB_Sheet1.NonEmptyRowCount - 1
                    If frmITR2_19.sprTDS26QB_Sheet1.Cells(l, 0).Text <> "" Then
                        dtrow = dt.NewRow()
                        dtrow.Item("AssesseeNo") = lnAssNo.ToString()
                        dtrow.Item("AY") = strAY
                        dtrow.Item("TDSfor") = ""
                        dtrow.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        dtrow("TDSTCS") = "TDS"

                        dtrow.Item("DeductorTAN") = frmITR2_19.sprTDS26QB_Sheet1.Cells(l, 1).Text
                        dtrow.Item("DeductorName") = frmITR2_19.sprTDS26QB_Sheet1.Cells(l, 2).Text
                        dtrow.Item("CertificateNo") = frmITR2_19.sprTDS26QB_Sheet1.Cells(l, 3).Text
                        dtrow.Item("DeductedYear") = frmITR2_19.sprTDS26QB_Sheet1.Cells(l, 4).Value
                        dtrow.Item("TaxDeducted") = Val(frmITR2_19.sprTDS26QB_Sheet1.Cells(l, 6).Value)
                        dtrow.Item("AmountClaimed") = Val(frmITR2_19.sprTDS26QB_Sheet1.Cells(l, 10).Value)
                        dtrow.Item("AmountCarryfd") = Val(frmITR2_19.sprTDS26QB_Sheet1.Cells(l, 14).Value)
                        dt.Rows.Add(dtrow)

                    End If

                Next

                Dim m As Integer

                ' The TCS grid keeps TAN and name in columns 0 and 1, then tax, claimed and
                ' carried-forward amounts in columns 2, 3 and 4. AmountPaid, DeductedYear and
                ' CertificateNo stay unset for these rows.
                For m = 0 To frmITR2_19.sprTCS_Sheet1.NonEmptyRowCount - 1
                    If frmITR2_19.sprTCS_Sheet1.Cells(m, 0).Text <> "" Then
                        dtrow = dt.NewRow()
                        dtrow.Item("AssesseeNo") = lnAssNo.ToString()
                        dtrow.Item("AY") = strAY
                        dtrow.Item("TDSfor") = ""
                        dtrow.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        dtrow("TDSTCS") = "TCS"

                        dtrow.Item("DeductorTAN") = frmITR2_19.sprTCS_Sheet1.Cells(m, 0).Text
                        dtrow.Item("DeductorName") = frmITR2_19.sprTCS_Sheet1.Cells(m, 1).Text
                        ' Here the claimed amount comes from its own column (3), not from the tax
                        ' column as in cases "1" and "4".
                        dtrow.Item("TaxDeducted") = Val(frmITR2_19.sprTCS_Sheet1.Cells(m, 2).Value)
                        dtrow.Item("AmountClaimed") = Val(frmITR2_19.sprTCS_Sheet1.Cells(m, 3).Value)
                        dtrow.Item("AmountCarryfd") = Val(frmITR2_19.sprTCS_Sheet1.Cells(m, 4).Value)
                        dt.Rows.Add(dtrow)

                    End If

                Next


            ' This case reads frmITR3_19 with exactly the layout of case "2", grid for grid, so a
            ' column change in one form's grids must be matched in both branches.
            Case "3"

                Dim i As Integer

                ' Salary lines: column 3 again serves as both TaxDeducted and AmountClaimed.
                For i = 0 To frmITR3_19.sprTDS16_Sheet1.NonEmptyRowCount - 1
                    If frmITR3_19.sprTDS16_Sheet1.Cells(i, 0).Text <> "" Then
                        dtrow = dt.NewRow()
                        dtrow.Item("AssesseeNo") = lnAssNo.ToString()
                        dtrow.Item("AY") = strAY
                        dtrow.Item("TDSfor") = ""
                        dtrow.Item("Description") = "from Salary"
                        dtrow("TDSTCS") = "TDS"

                        dtrow.Item("DeductorName") = frmITR3_19.sprTDS16_Sheet1.Cells(i, 1).Text
                        dtrow.Item("DeductorTAN") = frmITR3_19.sprTDS16_Sheet1.Cells(i, 0).Text
                        dtrow.Item("AmountPaid") = Val(frmITR3_19.sprTDS16_Sheet1.Cells(i, 2).Value)

                        dtrow.Item("TaxDeducted") = Val(frmITR3_19.sprTDS16_Sheet1.Cells(i, 3).Value)
                        dtrow.Item("AmountClaimed") = Val(frmITR3_19.sprTDS16_Sheet1.Cells(i, 3).Value)
                        dt.Rows.Add(dtrow)

                    End If

                Next

                Dim j As Integer

                ' As in case "2", the amounts come from columns 6, 10 and 14, and AmountPaid is
                ' not written.
                For j = 0 To frmITR3_19.sprTDS16A_Sheet1.NonEmptyRowCount - 1
                    If frmITR3_19.sprTDS16A_Sheet1.Cells(j, 0).Text <> "" Then
                        dtrow = dt.NewRow()
                        dtrow.Item("AssesseeNo") = lnAssNo.ToString()
                        dtrow.Item("AY") = strAY
                        dtrow.Item("TDSfor") = ""
                        dtrow.Item("Description") = "from Other Sources"
                        dtrow("TDSTCS") = "TDS"

                        dtrow.Item("DeductorTAN") = frmITR3_19.sprTDS16A_Sheet1.Cells(j, 1).Text
                        dtrow.Item("DeductorName") = frmITR3_19.sprTDS16A_Sheet1.Cells(j, 2).Text
                        dtrow.Item("CertificateNo") = frmITR3_19.sprTDS16A_Sheet1.Cells(j, 3).Text
                        dtrow.Item("DeductedYear") = frmITR3_19.sprTDS16A_Sheet1.Cells(j, 4).Value
                        dtrow.Item("TaxDeducted") = Val(frmITR3_19.sprTDS16A_Sheet1.Cells(j, 6).Value)
                        dtrow.Item("AmountClaimed") = Val(frmITR3_19.sprTDS16A_Sheet1.Cells(j, 10).Value)
                        dtrow.Item("AmountCarryfd") = Val(frmITR3_19.sprTDS16A_Sheet1.Cells(j, 14).Value)
                        dt.Rows.Add(dtrow)

                    End If

                Next


                Dim l As Integer

                ' The rent grid shares the sprTDS16A layout, with TAN in column 1 and certificate
                ' number in column 3.
                For l = 0 To frmITR3_19.sprTDS26QB_Sheet1.NonEmptyRowCount - 1
                    If frmITR3_19.sprTDS26QB_Sheet1.Cells(l, 0).Text <> "" Then
                        dtrow = dt.NewRow()
                        dtrow.Item("AssesseeNo") = lnAssNo.ToString()
                        dtrow.Item("AY") = strAY
                        dtrow.Item("TDSfor") = ""
                        dtrow.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        dtrow("TDSTCS") = "TDS"

                        dtrow.Item("DeductorTAN") = frmITR3_19.sprTDS26QB_Sheet1.Cells(l, 1).Text
                        dtrow.Item("DeductorName") = frmITR3_19.sprTDS26QB_Sheet1.Cells(l, 2).Text
                        dtrow.Item("CertificateNo") = frmITR3_19.sprTDS26QB_Sheet1.Cells(l, 3).Text
                        dtrow.Item("DeductedYear") = frmITR3_19.sprTDS26QB_Sheet1.Cells(l, 4).Value
                        dtrow.Item("TaxDeducted") = Val(frmITR3_19.sprTDS26QB_Sheet1.Cells(l, 6).Value)
                        dtrow.Item("AmountClaimed") = Val(frmITR3_19.sprTDS26QB_Sheet1.Cells(l, 10).Value)
                        dtrow.Item("AmountCarryfd") = Val(frmITR3_19.sprTDS26QB_Sheet1.Cells(l, 14).Value)
                        dt.Rows.Add(dtrow)

                    End If

                Next

                Dim m As Integer

                ' TCS lines use the narrow five-column layout, with no amount paid or year.
                For m = 0 To frmITR3_19.sprTCS_Sheet1.NonEmptyRowCount - 1
                    If frmITR3_19.sprTCS_Sheet1.Cells(m, 0).Text <> "" Then
                        dtrow = dt.NewRow()
                        dtrow.Item("AssesseeNo") = lnAssNo.ToString()
                        dtrow.Item("AY") = strAY
                        dtrow.Item("TDSfor") = ""
                        dtrow.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        dtrow("TDSTCS") = "TCS"

                        dtrow.Item("DeductorTAN") = frmITR3_19.sprTCS_Sheet1.Cells(m, 0).Text
                        dtrow.Item("DeductorName") = frmITR3_19.sprTCS_Sheet1.Cells(m, 1).Text
                        dtrow.Item("TaxDeducted") = Val(frmITR3_19.sprTCS_Sheet1.Cells(m, 2).Value)
                        dtrow.Item("AmountClaimed") = Val(frmITR3_19.sprTCS_Sheet1.Cells(m, 3).Value)
                        dtrow.Item("AmountCarryfd") = Val(frmITR3_19.sprTCS_Sheet1.Cells(m, 4).Value)
                        dt.Rows.Add(dtrow)

                    End If

                Next
        End Select
        ' strsql still holds the select built before the Select Case, since nothing in between
        ' reassigns it. UpdateDataSet therefore receives that text together with dt and the rows
        ' added above; when no grid had a filled line, dt carries no new rows.
        UpdateDataSet(strsql, dt)
    End Sub

End Class
