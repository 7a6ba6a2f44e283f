' Rebuilds one assessee's TDS and TCS records for the current assessment year from the grids of
' the chosen return form, then passes the result to the database layer in one call.
' SaveTDS_TCS2019 first deletes the matching rows. It then reads the same filter back to get an
' empty table with the right columns and fills that table row by row from the sheets of
' frmITR1_19, frmITR2_19, frmITR3_19 or frmITR4_19. Finally it hands the table to
' Connect.UpdateDataSet. It depends on the members strsql, strAY and Connect, which it shares with
' the rest of clsSaveMysqlData, so strAY must already hold the year when it is called.
Imports MySql.Data.MySqlClient

Partial Public Class clsSaveMysqlData

    ''' <summary>
    ''' ITRName picks the form ("1" to "4") and lnAssNo identifies the assessee. The method reads
    ''' the form grids directly, so the chosen form must already hold the user's entries when this
    ''' runs. Nothing is returned: the result is the delete plus whatever UpdateDataSet does with
    ''' the filled table.
    ''' </summary>
    Private Sub SaveTDS_TCS2019(ByVal ITRName As String, ByVal lnAssNo As Long)
        Dim lnRow As Integer
        Dim dsTDS As DataTable
        Dim drTDS As DataRow

        ' Existing rows are cleared first, so saving again replaces the rows instead of adding to
        ' them. AssesseeNo is compared as quoted text, so lnAssNo 1024 becomes '1024'. This runs
        ' before ITRName is checked, so a value other than "1" to "4" still removes the matching
        ' rows and then adds none.
        strsql = "delete from TDSDetails where AssesseeNo='" + lnAssNo.ToString + "' and AY='" + strAY + "' AND TDSfor='Other'"
        Connect.RunSql(strsql)

        ' This uses the same filter as the delete just above, so it normally returns zero rows.
        ' The call is there to get a DataTable whose columns match TDSDetails, so that NewRow
        ' builds rows of the right shape. strsql keeps this SELECT text until it is passed to
        ' UpdateDataSet at the end, so nothing in between may reassign it.
        strsql = "Select * from TDSDetails where AssesseeNo='" + lnAssNo.ToString + "' and AY='" + strAY + "' AND TDSfor='Other'"
        dsTDS = Connect.GetTable(strsql)

        ' Each case copies four grids in the same order: salary, other sources, rent (26QC or
        ' 26QB), then TCS. Forms 1 and 4 share one column layout and forms 2 and 3 share another,
        ' so an edit to one case usually needs the same edit in its twin.
        Select Case ITRName
            Case "1"
                'Salary
                For lnRow = 0 To frmITR1_19.sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                    ' Column 0 holds the TAN in this grid, and a row is kept only when that cell
                    ' has text. If row 1 of three has a blank TAN, only two rows are added, even
                    ' if row 1's amounts are filled in.
                    If frmITR1_19.sprTDS16AB_Sheet1.Cells(lnRow, 0).Text <> "" Then
                        drTDS = dsTDS.NewRow
                        drTDS.Item("AssesseeNo") = lnAssNo.ToString
                        drTDS.Item("AY") = strAY
                        ' Every row added by this method, in every case, gets empty text for
                        ' TDSfor.
                        drTDS.Item("TDSfor") = ""
                        drTDS.Item("Description") = "from Salary"
                        drTDS.Item("TDSTCS") = "TDS"
                        drTDS.Item("DeductorName") = frmITR1_19.sprTDS16AB_Sheet1.Cells(lnRow, 1).Text
                        drTDS.Item("DeductorTAN") = frmITR1_19.sprTDS16AB_Sheet1.Cells(lnRow, 0).Text
                        ' Val turns the cell value into a Double by reading its leading numeric
                        ' characters. "1500" gives 1500, and text with no leading digits gives 0
                        ' instead of raising an error.
                        drTDS.Item("AmountPaid") = Val(frmITR1_19.sprTDS16AB_Sheet1.Cells(lnRow, 2).Value)
                        drTDS.Item("TaxDeducted") = Val(frmITR1_19.sprTDS16AB_Sheet1.Cells(lnRow, 3).Value)
                        ' Salary rows store the same column 3 figure as both tax deducted and
                        ' amount claimed, so an entry of 12000 saves 12000 in each. DeductedYear
                        ' and AmountCarryfd are not set and keep the table's default for those
                        ' columns.
                        drTDS.Item("AmountClaimed") = Val(frmITR1_19.sprTDS16AB_Sheet1.Cells(lnRow, 3).Value)

                        dsTDS.Rows.Add(drTDS)
                    End If
                Next

                'Other Source
                For lnRow = 0 To frmITR1_19.sprTDS16A_Sheet1.NonEmptyRowCount - 1
                    ' This grid uses six columns: TAN, name, amount paid, deducted year, tax, and
                    ' carry-forward, at positions 0 to 5.
                    If frmITR1_19.sprTDS16A_Sheet1.Cells(lnRow, 0).Text <> "" Then
                        drTDS = dsTDS.NewRow
                        drTDS.Item("AssesseeNo") = lnAssNo.ToString
                        drTDS.Item("AY") = strAY
                        drTDS.Item("TDSfor") = ""
                        drTDS.Item("Description") = "from Other Sources"
                        drTDS.Item("TDSTCS") = "TDS"
                        drTDS.Item("DeductorName") = frmITR1_19.sprTDS16A_Sheet1.Cells(lnRow, 1).Text
                        drTDS.Item("DeductorTAN") = frmITR1_19.sprTDS16A_Sheet1.Cells(lnRow, 0).Text
                        drTDS.Item("AmountPaid") = Val(frmITR1_19.sprTDS16A_Sheet1.Cells(lnRow, 2).Value)
                        ' DeductedYear takes the raw cell Value without Val, so what is stored
                        ' depends on what the cell holds and on the column's type.
                        drTDS.Item("DeductedYear") = frmITR1_19.sprTDS16A_Sheet1.Cells(lnRow, 3).Value
                        drTDS.Item("TaxDeducted") = Val(frmITR1_19.sprTDS16A_Sheet1.Cells(lnRow, 4).Value)
                        ' Tax deducted and amount claimed both come from column 4, so on this form
                        ' the claim always equals the tax. Carry-forward is read separately from
                        ' column 5.
                        drTDS.Item("AmountClaimed") = Val(frmITR1_19.sprTDS16A_Sheet1.Cells(lnRow, 4).Value)
                        drTDS.Item("AmountCarryfd") = Val(frmITR1_19.sprTDS16A_Sheet1.Cells(lnRow, 5).Value)
                        dsTDS.Rows.Add(drTDS)
                    End If
                Next

                'Rent by HUF/Ind - 26QC
                For lnRow = 0 To frmITR1_19.sprTDS26QC_Sheet1.NonEmptyRowCount - 1
                    If frmITR1_19.sprTDS26QC_Sheet1.Cells(lnRow, 0).Text <> "" Then
                        drTDS = dsTDS.NewRow
                        drTDS.Item("AssesseeNo") = lnAssNo.ToString
                        drTDS.Item("AY") = strAY
                        drTDS.Item("TDSfor") = ""
                        drTDS.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drTDS.Item("TDSTCS") = "TDS"
                        drTDS.Item("DeductorName") = frmITR1_19.sprTDS26QC_Sheet1.Cells(lnRow, 1).Text
                        drTDS.Item("DeductorTAN") = frmITR1_19.sprTDS26QC_Sheet1.Cells(lnRow, 0).Text
                        drTDS.Item("AmountPaid") = Val(frmITR1_19.sprTDS26QC_Sheet1.Cells(lnRow, 2).Value)
                        drTDS.Item("DeductedYear") = frmITR1_19.sprTDS26QC_Sheet1.Cells(lnRow, 3).Value
                        drTDS.Item("TaxDeducted") = Val(frmITR1_19.sprTDS26QC_Sheet1.Cells(lnRow, 4).Value)
                        drTDS.Item("AmountClaimed") = Val(frmITR1_19.sprTDS26QC_Sheet1.Cells(lnRow, 4).Value)
                        drTDS.Item("AmountCarryfd") = Val(frmITR1_19.sprTDS26QC_Sheet1.Cells(lnRow, 5).Value)
                        dsTDS.Rows.Add(drTDS)
                    End If
                Next

                ' TCS
                For lnRow = 0 To frmITR1_19.sprTCS_Sheet1.NonEmptyRowCount - 1
                    ' TCS rows use the same column positions as the rent grid but are marked "TCS"
                    ' in TDSTCS. That marker is what separates them from the TDS rows in the same
                    ' table.
                    If frmITR1_19.sprTCS_Sheet1.Cells(lnRow, 0).Text <> "" Then
                        drTDS = dsTDS.NewRow
                        drTDS.Item("AssesseeNo") = lnAssNo.ToString
                        drTDS.Item("AY") = strAY
                        drTDS.Item("TDSfor") = ""
                        drTDS.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drTDS.Item("TDSTCS") = "TCS"
                        drTDS.Item("DeductorName") = frmITR1_19.sprTCS_Sheet1.Cells(lnRow, 1).Text
                        drTDS.Item("DeductorTAN") = frmITR1_19.sprTCS_Sheet1.Cells(lnRow, 0).Text
                        drTDS.Item("AmountPaid") = Val(frmITR1_19.sprTCS_Sheet1.Cells(lnRow, 2).Value)
                        drTDS.Item("DeductedYear") = frmITR1_19.sprTCS_Sheet1.Cells(lnRow, 3).Value
                        drTDS.Item("TaxDeducted") = Val(frmITR1_19.sprTCS_Sheet1.Cells(lnRow, 4).Value)
                        drTDS.Item("AmountClaimed") = Val(frmITR1_19.sprTCS_Sheet1.Cells(lnRow, 4).Value)
                        drTDS.Item("AmountCarryfd") = Val(frmITR1_19.sprTCS_Sheet1.Cells(lnRow, 5).Value)
                        dsTDS.Rows.Add(drTDS)
                    End If
                Next
            ' Form 4 uses the same column positions as form 1, but its salary and other-source
            ' sheets have different grid names.
            Case "4"
                'Salary
                For lnRow = 0 To frmITR4_19.sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1
                    ' As on form 1, TAN is in column 0, name in 1 and amount paid in 2, and column
                    ' 3 feeds both tax deducted and amount claimed.
                    If frmITR4_19.sprTDSOnSalary_Sheet1.Cells(lnRow, 0).Text <> "" Then
                        drTDS = dsTDS.NewRow
                        drTDS.Item("AssesseeNo") = lnAssNo.ToString
                        drTDS.Item("AY") = strAY
                        drTDS.Item("TDSfor") = ""
                        drTDS.Item("Description") = "from Salary"
                        drTDS.Item("TDSTCS") = "TDS"
                        drTDS.Item("DeductorName") = frmITR4_19.sprTDSOnSalary_Sheet1.Cells(lnRow, 1).Text
                        drTDS.Item("DeductorTAN") = frmITR4_19.sprTDSOnSalary_Sheet1.Cells(lnRow, 0).Text
                        drTDS.Item("AmountPaid") = Val(frmITR4_19.sprTDSOnSalary_Sheet1.Cells(lnRow, 2).Value)
                        drTDS.Item("TaxDeducted") = Val(frmITR4_19.sprTDSOnSalary_Sheet1.Cells(lnRow, 3).Value)
                        drTDS.Item("AmountClaimed") = Val(frmITR4_19.sprTDSOnSalary_Sheet1.Cells(lnRow, 3).Value)

                        dsTDS.Rows.Add(drTDS)
                    End If
                Next

                'Other Source
                For lnRow = 0 To frmITR4_19.sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1
                    ' Six-column layout as on form 1: column 3 is the year, column 4 gives both
                    ' tax and claim, and column 5 gives the carry-forward.
                    If frmITR4_19.sprTDSOnOthThanSal_Sheet1.Cells(lnRow, 0).Text <> "" Then
                        drTDS = dsTDS.NewRow
                        drTDS.Item("AssesseeNo") = lnAssNo.ToString
                        drTDS.Item("AY") = strAY
                        drTDS.Item("TDSfor") = ""
                        drTDS.Item("Description") = "from Other Sources"
                        drTDS.Item("TDSTCS") = "TDS"
                        drTDS.Item("DeductorName") = frmITR4_19.sprTDSOnOthThanSal_Sheet1.Cells(lnRow, 1).Text
                        drTDS.Item("DeductorTAN") = frmITR4_19.sprTDSOnOthThanSal_Sheet1.Cells(lnRow, 0).Text
                        drTDS.Item("AmountPaid") = Val(frmITR4_19.sprTDSOnOthThanSal_Sheet1.Cells(lnRow, 2).Value)
                        drTDS.Item("DeductedYear") = frmITR4_19.sprTDSOnOthThanSal_Sheet1.Cells(lnRow, 3).Value
                        drTDS.Item("TaxDeducted") = Val(frmITR4_19.sprTDSOnOthThanSal_Sheet1.Cells(lnRow, 4).Value)
                        drTDS.Item("AmountClaimed") = Val(frmITR4_19.sprTDSOnOthThanSal_Sheet1.Cells(lnRow, 4).Value)
                        drTDS.Item("AmountCarryfd") = Val(frmITR4_19.sprTDSOnOthThanSal_Sheet1.Cells(lnRow, 5).Value)
                        dsTDS.Rows.Add(drTDS)
                    End If
                Next

                'Rent by HUF/Ind - 26QC
                For lnRow = 0 To frmITR4_19.sprTDS26QC_Sheet1.NonEmptyRowCount - 1
                    If frmITR4_19.sprTDS26QC_Sheet1.Cells(lnRow, 0).Text <> "" Then
                        drTDS = dsTDS.NewRow
                        drTDS.Item("AssesseeNo") = lnAssNo.ToString
                        drTDS.Item("AY") = strAY
                        drTDS.Item("TDSfor") = ""
                        drTDS.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drTDS.Item("TDSTCS") = "TDS"
                        drTDS.Item("DeductorName") = frmITR4_19.sprTDS26QC_Sheet1.Cells(lnRow, 1).Text
                        drTDS.Item("DeductorTAN") = frmITR4_19.sprTDS26QC_Sheet1.Cells(lnRow, 0).Text
                        drTDS.Item("AmountPaid") = Val(frmITR4_19.sprTDS26QC_Sheet1.Cells(lnRow, 2).Value)
                        drTDS.Item("DeductedYear") = frmITR4_19.sprTDS26QC_Sheet1.Cells(lnRow, 3).Value
                        drTDS.Item("TaxDeducted") = Val(frmITR4_19.sprTDS26QC_Sheet1.Cells(lnRow, 4).Value)
                        drTDS.Item("AmountClaimed") = Val(frmITR4_19.sprTDS26QC_Sheet1.Cells(lnRow, 4).Value)
                        drTDS.Item("AmountCarryfd") = Val(frmITR4_19.sprTDS26QC_Sheet1.Cells(lnRow, 5).Value)
                        dsTDS.Rows.Add(drTDS)
                    End If
                Next

                'TCS
                For lnRow = 0 To frmITR4_19.sprTCS_Sheet1.NonEmptyRowCount - 1
                    ' TCS is read from the same positions as form 1's TCS grid, including
                    ' AmountPaid from column 2 and DeductedYear from column 3.
                    If frmITR4_19.sprTCS_Sheet1.Cells(lnRow, 0).Text <> "" Then
                        drTDS = dsTDS.NewRow
                        drTDS.Item("AssesseeNo") = lnAssNo.ToString
                        drTDS.Item("AY") = strAY
                        drTDS.Item("TDSfor") = ""
                        drTDS.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drTDS.Item("TDSTCS") = "TCS"
                        drTDS.Item("DeductorName") = frmITR4_19.sprTCS_Sheet1.Cells(lnRow, 1).Text
                        drTDS.Item("DeductorTAN") = frmITR4_19.sprTCS_Sheet1.Cells(lnRow, 0).Text
                        drTDS.Item("AmountPaid") = Val(frmITR4_19.sprTCS_Sheet1.Cells(lnRow, 2).Value)
                        drTDS.Item("DeductedYear") = frmITR4_19.sprTCS_Sheet1.Cells(lnRow, 3).Value
                        drTDS.Item("TaxDeducted") = Val(frmITR4_19.sprTCS_Sheet1.Cells(lnRow, 4).Value)
                        drTDS.Item("AmountClaimed") = Val(frmITR4_19.sprTCS_Sheet1.Cells(lnRow, 4).Value)
                        drTDS.Item("AmountCarryfd") = Val(frmITR4_19.sprTCS_Sheet1.Cells(lnRow, 5).Value)
                        dsTDS.Rows.Add(drTDS)
                    End If
                Next
            ' Forms 2 and 3 lay out their non-salary grids differently. The TAN moves to column 1
            ' and the name to column 2, the certificate number is in column 3, and tax, claimed
            ' and carry-forward sit in columns 6, 10 and 14. AmountPaid is never filled from those
            ' grids.
            Case "2"
                'Salary
                For lnRow = 0 To frmITR2_19.sprTDS16_Sheet1.NonEmptyRowCount - 1
                    ' The salary grid has the same four-column layout as the salary grids of forms
                    ' 1 and 4.
                    If frmITR2_19.sprTDS16_Sheet1.Cells(lnRow, 0).Text <> "" Then
                        drTDS = dsTDS.NewRow
                        drTDS.Item("AssesseeNo") = lnAssNo.ToString
                        drTDS.Item("AY") = strAY
                        drTDS.Item("TDSfor") = ""
                        drTDS.Item("Description") = "from Salary"
                        drTDS.Item("TDSTCS") = "TDS"
                        drTDS.Item("DeductorName") = frmITR2_19.sprTDS16_Sheet1.Cells(lnRow, 1).Text
                        drTDS.Item("DeductorTAN") = frmITR2_19.sprTDS16_Sheet1.Cells(lnRow, 0).Text
                        drTDS.Item("AmountPaid") = Val(frmITR2_19.sprTDS16_Sheet1.Cells(lnRow, 2).Value)
                        drTDS.Item("TaxDeducted") = Val(frmITR2_19.sprTDS16_Sheet1.Cells(lnRow, 3).Value)
                        drTDS.Item("AmountClaimed") = Val(frmITR2_19.sprTDS16_Sheet1.Cells(lnRow, 3).Value)

                        dsTDS.Rows.Add(drTDS)
                    End If
                Next

                'Other Source
                For lnRow = 0 To frmITR2_19.sprTDS16A_Sheet1.NonEmptyRowCount - 1
                    ' The keep-or-skip test still checks column 0, although the TAN is in column 1
                    ' in this grid. A row is therefore saved whenever column 0 has text, whatever
                    ' column 1 holds.
                    If frmITR2_19.sprTDS16A_Sheet1.Cells(lnRow, 0).Text <> "" Then
                        drTDS = dsTDS.NewRow
                        drTDS.Item("AssesseeNo") = lnAssNo.ToString
                        drTDS.Item("AY") = strAY
                        drTDS.Item("TDSfor") = ""
                        drTDS.Item("Description") = "from Other Sources"
                        drTDS.Item("TDSTCS") = "TDS"
                        drTDS.Item("DeductorTAN") = frmITR2_19.sprTDS16A_Sheet1.Cells(lnRow, 1).Text
                        drTDS.Item("DeductorName") = frmITR2_19.sprTDS16A_Sheet1.Cells(lnRow, 2).Text
                        ' Only forms 2 and 3 set CertificateNo. Rows from forms 1 and 4 leave it
                        ' at the column default.
                        drTDS.Item("CertificateNo") = frmITR2_19.sprTDS16A_Sheet1.Cells(lnRow, 3).Text
                        drTDS.Item("DeductedYear") = frmITR2_19.sprTDS16A_Sheet1.Cells(lnRow, 4).Value
                        ' For example, a row with 5000 in column 6, 4000 in column 10 and 1000 in
                        ' column 14 saves TaxDeducted 5000, AmountClaimed 4000 and AmountCarryfd
                        ' 1000. Unlike forms 1 and 4, the claim here can differ from the tax.
                        drTDS.Item("TaxDeducted") = Val(frmITR2_19.sprTDS16A_Sheet1.Cells(lnRow, 6).Value)
                        drTDS.Item("AmountClaimed") = Val(frmITR2_19.sprTDS16A_Sheet1.Cells(lnRow, 10).Value)
                        drTDS.Item("AmountCarryfd") = Val(frmITR2_19.sprTDS16A_Sheet1.Cells(lnRow, 14).Value)
                        dsTDS.Rows.Add(drTDS)
                    End If
                Next

                'Rent by HUF/Ind - 26QB
                For lnRow = 0 To frmITR2_19.sprTDS26QB_Sheet1.NonEmptyRowCount - 1
                    ' The 26QB grid uses the same layout as the other-source grid just above: TAN
                    ' 1, name 2, certificate 3, year 4, then columns 6, 10 and 14 for the amounts.
                    If frmITR2_19.sprTDS26QB_Sheet1.Cells(lnRow, 0).Text <> "" Then
                        drTDS = dsTDS.NewRow
                        drTDS.Item("AssesseeNo") = lnAssNo.ToString
                        drTDS.Item("AY") = strAY
                        drTDS.Item("TDSfor") = ""
                        drTDS.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drTDS.Item("TDSTCS") = "TDS"
                        drTDS.Item("DeductorTAN") = frmITR2_19.sprTDS26QB_Sheet1.Cells(lnRow, 1).Text
                        drTDS.Item("DeductorName") = frmITR2_19.sprTDS26QB_Sheet1.Cells(lnRow, 2).Text
                        drTDS.Item("CertificateNo") = frmITR2_19.sprTDS26QB_Sheet1.Cells(lnRow, 3).Text
                        drTDS.Item("DeductedYear") = frmITR2_19.sprTDS26QB_Sheet1.Cells(lnRow, 4).Value
                        drTDS.Item("TaxDeducted") = Val(frmITR2_19.sprTDS26QB_Sheet1.Cells(lnRow, 6).Value)
                        drTDS.Item("AmountClaimed") = Val(frmITR2_19.sprTDS26QB_Sheet1.Cells(lnRow, 10).Value)
                        drTDS.Item("AmountCarryfd") = Val(frmITR2_19.sprTDS26QB_Sheet1.Cells(lnRow, 14).Value)
                        dsTDS.Rows.Add(drTDS)
                    End If
                Next

                ' TCS
                For lnRow = 0 To frmITR2_19.sprTCS_Sheet1.NonEmptyRowCount - 1
                    ' This TCS grid is compact: TAN in 0, name in 1, tax in 2, claimed in 3 and
                    ' carry-forward in 4. AmountPaid and DeductedYear are not set for these rows.
                    If frmITR2_19.sprTCS_Sheet1.Cells(lnRow, 0).Text <> "" Then
                        drTDS = dsTDS.NewRow
                        drTDS.Item("AssesseeNo") = lnAssNo.ToString
                        drTDS.Item("AY") = strAY
                        drTDS.Item("TDSfor") = ""
                        drTDS.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drTDS.Item("TDSTCS") = "TCS"
                        drTDS.Item("DeductorTAN") = frmITR2_19.sprTCS_Sheet1.Cells(lnRow, 0).Text
                        drTDS.Item("DeductorName") = frmITR2_19.sprTCS_Sheet1.Cells(lnRow, 1).Text
                        ' Tax is read from column 2 here, not column 4 as on the TCS grids of
                        ' forms 1 and 4, so the two layouts can't be swapped.
                        drTDS.Item("TaxDeducted") = Val(frmITR2_19.sprTCS_Sheet1.Cells(lnRow, 2).Value)
                        drTDS.Item("AmountClaimed") = Val(frmITR2_19.sprTCS_Sheet1.Cells(lnRow, 3).Value)
                        drTDS.Item("AmountCarryfd") = Val(frmITR2_19.sprTCS_Sheet1.Cells(lnRow, 4).Value)
                        dsTDS.Rows.Add(drTDS)
                    End If
                Next

            ' Form 3 mirrors form 2 exactly, in both grid names and column positions, so the form
            ' 2 notes apply here unchanged.
            Case "3"
                'Salary
                For lnRow = 0 To frmITR3_19.sprTDS16_Sheet1.NonEmptyRowCount - 1
                    ' Salary rows follow the shared four-column layout, with column 3 feeding both
                    ' tax deducted and amount claimed.
                    If frmITR3_19.sprTDS16_Sheet1.Cells(lnRow, 0).Text <> "" Then
                        drTDS = dsTDS.NewRow
                        drTDS.Item("AssesseeNo") = lnAssNo.ToString
                        drTDS.Item("AY") = strAY
                        drTDS.Item("TDSfor") = ""
                        drTDS.Item("Description") = "from Salary"
                        drTDS.Item("TDSTCS") = "TDS"
                        drTDS.Item("DeductorName") = frmITR3_19.sprTDS16_Sheet1.Cells(lnRow, 1).Text
                        drTDS.Item("DeductorTAN") = frmITR3_19.sprTDS16_Sheet1.Cells(lnRow, 0).Text
                        drTDS.Item("AmountPaid") = Val(frmITR3_19.sprTDS16_Sheet1.Cells(lnRow, 2).Value)
                        drTDS.Item("TaxDeducted") = Val(frmITR3_19.sprTDS16_Sheet1.Cells(lnRow, 3).Value)
                        drTDS.Item("AmountClaimed") = Val(frmITR3_19.sprTDS16_Sheet1.Cells(lnRow, 3).Value)

                        dsTDS.Rows.Add(drTDS)
                    End If
                Next

                'Other Source
                For lnRow = 0 To frmITR3_19.sprTDS16A_Sheet1.NonEmptyRowCount - 1
                    ' As on form 2, the TAN is in column 1, yet the row filter tests column 0.
                    If frmITR3_19.sprTDS16A_Sheet1.Cells(lnRow, 0).Text <> "" Then
                        drTDS = dsTDS.NewRow
                        drTDS.Item("AssesseeNo") = lnAssNo.ToString
                        drTDS.Item("AY") = strAY
                        drTDS.Item("TDSfor") = ""
                        drTDS.Item("Description") = "from Other Sources"
                        drTDS.Item("TDSTCS") = "TDS"
                        drTDS.Item("DeductorTAN") = frmITR3_19.sprTDS16A_Sheet1.Cells(lnRow, 1).Text
                        drTDS.Item("DeductorName") = frmITR3_19.sprTDS16A_Sheet1.Cells(lnRow, 2).Text
                        drTDS.Item("CertificateNo") = frmITR3_19.sprTDS16A_Sheet1.Cells(lnRow, 3).Text
                        drTDS.Item("DeductedYear") = frmITR3_19.sprTDS16A_Sheet1.Cells(lnRow, 4).Value
                        drTDS.Item("TaxDeducted") = Val(frmITR3_19.sprTDS16A_Sheet1.Cells(lnRow, 6).Value)
                        drTDS.Item("AmountClaimed") = Val(frmITR3_19.sprTDS16A_Sheet1.Cells(lnRow, 10).Value)
                        drTDS.Item("AmountCarryfd") = Val(frmITR3_19.sprTDS16A_Sheet1.Cells(lnRow, 14).Value)
                        dsTDS.Rows.Add(drTDS)
                    End If
                Next

                'Rent by HUF/Ind - 26QB
                For lnRow = 0 To frmITR3_19.sprTDS26QB_Sheet1.NonEmptyRowCount - 1
                    ' The 26QB rent grid here has the same columns and filter as form 2's 26QB
                    ' grid.
                    If frmITR3_19.sprTDS26QB_Sheet1.Cells(lnRow, 0).Text <> "" Then
                        drTDS = dsTDS.NewRow
                        drTDS.Item("AssesseeNo") = lnAssNo.ToString
                        drTDS.Item("AY") = strAY
                        drTDS.Item("TDSfor") = ""
                        drTDS.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drTDS.Item("TDSTCS") = "TDS"
                        drTDS.Item("DeductorTAN") = frmITR3_19.sprTDS26QB_Sheet1.Cells(lnRow, 1).Text
                        drTDS.Item("DeductorName") = frmITR3_19.sprTDS26QB_Sheet1.Cells(lnRow, 2).Text
                        drTDS.Item("CertificateNo") = frmITR3_19.sprTDS26QB_Sheet1.Cells(lnRow, 3).Text
                        drTDS.Item("DeductedYear") = frmITR3_19.sprTDS26QB_Sheet1.Cells(lnRow, 4).Value
                        drTDS.Item("TaxDeducted") = Val(frmITR3_19.sprTDS26QB_Sheet1.Cells(lnRow, 6).Value)
                        drTDS.Item("AmountClaimed") = Val(frmITR3_19.sprTDS26QB_Sheet1.Cells(lnRow, 10).Value)
                        drTDS.Item("AmountCarryfd") = Val(frmITR3_19.sprTDS26QB_Sheet1.Cells(lnRow, 14).Value)
                        dsTDS.Rows.Add(drTDS)
                    End If
                Next

                ' TCS
                For lnRow = 0 To frmITR3_19.sprTCS_Sheet1.NonEmptyRowCount - 1
                    ' TCS again uses the compact five-column layout, with tax at 2, claimed at 3
                    ' and carry-forward at 4.
                    If frmITR3_19.sprTCS_Sheet1.Cells(lnRow, 0).Text <> "" Then
                        drTDS = dsTDS.NewRow
                        drTDS.Item("AssesseeNo") = lnAssNo.ToString
                        drTDS.Item("AY") = strAY
                        drTDS.Item("TDSfor") = ""
                        drTDS.Item("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drTDS.Item("TDSTCS") = "TCS"
                        drTDS.Item("DeductorTAN") = frmITR3_19.sprTCS_Sheet1.Cells(lnRow, 0).Text
                        drTDS.Item("DeductorName") = frmITR3_19.sprTCS_Sheet1.Cells(lnRow, 1).Text
                        drTDS.Item("TaxDeducted") = Val(frmITR3_19.sprTCS_Sheet1.Cells(lnRow, 2).Value)
                        drTDS.Item("AmountClaimed") = Val(frmITR3_19.sprTCS_Sheet1.Cells(lnRow, 3).Value)
                        drTDS.Item("AmountCarryfd") = Val(frmITR3_19.sprTCS_Sheet1.Cells(lnRow, 4).Value)
                        dsTDS.Rows.Add(drTDS)
                    End If
                Next
        End Select


        ' Every new row went in through Rows.Add, so each one has RowState Added. The table and
        ' the SELECT text still in strsql go together to Connect.UpdateDataSet, which is the only
        ' write of the new rows in this method. If no grid had a usable row, an empty table is
        ' passed, and the earlier delete stays in effect.
        Connect.UpdateDataSet(strsql, dsTDS)

    End Sub


End Class
