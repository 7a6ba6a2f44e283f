' Replaces the stored TDS and TCS detail rows of one assessee and assessment year with rows read
' from the grid sheets of one ITR form, picked by ITRName. SaveTDS_TCS deletes the matching stored
' rows first. It then reads the same filter back to get a table with the right columns, appends
' one DataRow per filled grid row, and passes the select text and table to Connect.UpdateDataSet.
' It relies on the shared strsql, strAY and Connect values and reads the sheets of frmITR1,
' frmITR4, frmITR2_19 and frmITR3_19 directly. The delete runs before any grid is read, so the
' stored rows are gone even if a later step throws.
#Region "Imports"
Imports System.Data
Imports System.Data.OleDb
Imports Word = Microsoft.Office.Interop.Word
Imports System.Windows.Forms
Imports DITUtility.clsUtility
Imports MySql.Data.MySqlClient
Imports System.Globalization.CultureInfo
Imports FarPoint.Win.Spread


#End Region
Partial Public Class clsSaveMysqlData
    ''' <summary>
    ''' Builds the TDS/TCS rows for assessee lnAssNo in year strAY from the sheets of the form
    ''' selected by ITRName ("1", "2", "3" or "4"). It saves them in one call at the end, so nothing
    ''' new is written until every sheet of that form has been read.
    ''' </summary>
    Private Sub SaveTDS_TCS(ByVal ITRName As String, ByVal lnAssNo As Long)
        ' A single variable is reused for every row; each NewRow call returns a fresh detached
        ' row, so rows already added to the table are not overwritten.
        Dim drRowTDSTCS As DataRow
        ' Clears the stored rows for this assessee and year whose TDSfor is 'Other' before new
        ' rows are built, so a repeated save does not stack copies of those rows. It runs even
        ' when ITRName matches no Case below.
        strsql = "delete from TDSDetails where AssesseeNo='" & lnAssNo.ToString & "' and AY='" & strAY & "' AND TDSfor='Other'"
        Call Connect.RunSql(strsql)
        ' Uses the same filter as the delete just run, so the returned table has the TDSDetails
        ' columns but none of the rows just removed. strsql must still hold this select text when
        ' UpdateDataSet runs at the end; nothing in between reassigns it.
        strsql = "Select * from TDSDetails where AssesseeNo='" & lnAssNo.ToString & "' and AY='" & strAY & "' AND TDSfor='Other'"
        Dim tblTDSTCS As DataTable = Connect.GetTable(strsql)
        ' Each Case reads four sheets of one form: salary TDS, other-source TDS, the rent sheet
        ' and TCS. An ITRName outside "1" to "4" adds no rows, but the delete above has already
        ' run.
        Select Case ITRName
            Case "1"
                ' NonEmptyRowCount minus one gives the last index scanned. For example, a count of
                ' 3 scans rows 0, 1 and 2, and a count of 0 gives -1, so the loop body never runs.
                Dim nTDS162 As Integer = frmITR1.sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                Dim indLoop As Integer
                For indLoop = 0 To nTDS162
                    ' Column 0 holds the deductor TAN on this sheet. A row with empty TAN text is
                    ' skipped even if its other cells hold amounts, so blank rows inside the
                    ' scanned range add nothing.
                    If frmITR1.sprTDS16AB_Sheet1.Cells(indLoop, 0).Text <> "" Then
                        drRowTDSTCS = tblTDSTCS.NewRow
                        ' AssesseeNo is written as the text of lnAssNo, matching how the delete
                        ' and select compare it as a quoted string.
                        drRowTDSTCS("AssesseeNo") = lnAssNo.ToString
                        drRowTDSTCS("AY") = strAY
                        ' New rows get an empty TDSfor, not 'Other', so they do not match the
                        ' filter used by the delete above.
                        drRowTDSTCS("TDSfor") = ""
                        drRowTDSTCS("Description") = "from Salary"
                        drRowTDSTCS("TDSTCS") = "TDS"
                        drRowTDSTCS("DeductorName") = frmITR1.sprTDS16AB_Sheet1.Cells(indLoop, 1).Text
                        drRowTDSTCS("DeductorTAN") = frmITR1.sprTDS16AB_Sheet1.Cells(indLoop, 0).Text
                        ' Val reads the leading numeric part of the cell value's text. For
                        ' example, "1500" gives 1500, "12abc" gives 12, and text with no leading
                        ' digits gives 0, so a bad entry is stored as zero rather than raising an
                        ' error.
                        drRowTDSTCS("AmountPaid") = Val(frmITR1.sprTDS16AB_Sheet1.Cells(indLoop, 2).Value)
                        drRowTDSTCS("TaxDeducted") = Val(frmITR1.sprTDS16AB_Sheet1.Cells(indLoop, 3).Value)
                        ' Claimed amount is copied from the same column 3 as TaxDeducted, so on
                        ' this sheet the full deducted tax is always claimed. DeductedYear and
                        ' AmountCarryfd are not set on salary rows.
                        drRowTDSTCS("AmountClaimed") = Val(frmITR1.sprTDS16AB_Sheet1.Cells(indLoop, 3).Value)
                        tblTDSTCS.Rows.Add(drRowTDSTCS)
                    End If
                Next

                ' Other-source TDS sheet of ITR1. Its layout is TAN, name, amount paid, year, tax
                ' deducted, carried forward, in columns 0 to 5.
                Dim nTDS16A As Integer = frmITR1.sprTDS16A_Sheet1.NonEmptyRowCount - 1

                For indLoop = 0 To nTDS16A
                    If frmITR1.sprTDS16A_Sheet1.Cells(indLoop, 0).Text <> "" Then
                        drRowTDSTCS = tblTDSTCS.NewRow
                        drRowTDSTCS("AssesseeNo") = lnAssNo.ToString
                        drRowTDSTCS("AY") = strAY
                        drRowTDSTCS("TDSfor") = ""
                        drRowTDSTCS("Description") = "from Other Sources"
                        drRowTDSTCS("TDSTCS") = "TDS"
                        drRowTDSTCS("DeductorName") = frmITR1.sprTDS16A_Sheet1.Cells(indLoop, 1).Text
                        drRowTDSTCS("DeductorTAN") = frmITR1.sprTDS16A_Sheet1.Cells(indLoop, 0).Text
                        drRowTDSTCS("AmountPaid") = Val(frmITR1.sprTDS16A_Sheet1.Cells(indLoop, 2).Value)
                        ' DeductedYear is stored as the raw cell value without Val, so whatever
                        ' type the cell holds is passed to the DataRow column as is.
                        drRowTDSTCS("DeductedYear") = frmITR1.sprTDS16A_Sheet1.Cells(indLoop, 3).Value
                        drRowTDSTCS("TaxDeducted") = Val(frmITR1.sprTDS16A_Sheet1.Cells(indLoop, 4).Value)
                        ' As on the salary sheet, AmountClaimed repeats the tax deducted from
                        ' column 4, while column 5 supplies the separate carried-forward amount.
                        drRowTDSTCS("AmountClaimed") = Val(frmITR1.sprTDS16A_Sheet1.Cells(indLoop, 4).Value)
                        drRowTDSTCS("AmountCarryfd") = Val(frmITR1.sprTDS16A_Sheet1.Cells(indLoop, 5).Value)
                        tblTDSTCS.Rows.Add(drRowTDSTCS)
                    End If
                Next

                ' Rent sheet of ITR1, with the same column layout as the other-source sheet,
                ' labelled with the fixed 194IB description.
                Dim nTDS26QC As Integer = frmITR1.sprTDS26QC_Sheet1.NonEmptyRowCount - 1

                For indLoop = 0 To nTDS26QC
                    If frmITR1.sprTDS26QC_Sheet1.Cells(indLoop, 0).Text <> "" Then
                        drRowTDSTCS = tblTDSTCS.NewRow
                        drRowTDSTCS("AssesseeNo") = lnAssNo.ToString
                        drRowTDSTCS("AY") = strAY
                        drRowTDSTCS("TDSfor") = ""
                        drRowTDSTCS("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drRowTDSTCS("TDSTCS") = "TDS"
                        drRowTDSTCS("DeductorName") = frmITR1.sprTDS26QC_Sheet1.Cells(indLoop, 1).Text
                        drRowTDSTCS("DeductorTAN") = frmITR1.sprTDS26QC_Sheet1.Cells(indLoop, 0).Text
                        drRowTDSTCS("AmountPaid") = Val(frmITR1.sprTDS26QC_Sheet1.Cells(indLoop, 2).Value)
                        drRowTDSTCS("DeductedYear") = frmITR1.sprTDS26QC_Sheet1.Cells(indLoop, 3).Value
                        drRowTDSTCS("TaxDeducted") = Val(frmITR1.sprTDS26QC_Sheet1.Cells(indLoop, 4).Value)
                        drRowTDSTCS("AmountClaimed") = Val(frmITR1.sprTDS26QC_Sheet1.Cells(indLoop, 4).Value)
                        drRowTDSTCS("AmountCarryfd") = Val(frmITR1.sprTDS26QC_Sheet1.Cells(indLoop, 5).Value)
                        tblTDSTCS.Rows.Add(drRowTDSTCS)
                    End If
                Next

                ' TCS sheet of ITR1, with the same six-column layout as the two sheets above.
                Dim nTCS As Integer = frmITR1.sprTCS_Sheet1.NonEmptyRowCount - 1

                For indLoop = 0 To nTCS
                    If frmITR1.sprTCS_Sheet1.Cells(indLoop, 0).Text <> "" Then
                        drRowTDSTCS = tblTDSTCS.NewRow
                        drRowTDSTCS("AssesseeNo") = lnAssNo.ToString
                        drRowTDSTCS("AY") = strAY
                        drRowTDSTCS("TDSfor") = ""
                        ' TCS rows carry the same description text as the rent rows. They are told
                        ' apart only by TDSTCS being "TCS" on the next line.
                        drRowTDSTCS("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drRowTDSTCS("TDSTCS") = "TCS"
                        drRowTDSTCS("DeductorName") = frmITR1.sprTCS_Sheet1.Cells(indLoop, 1).Text
                        drRowTDSTCS("DeductorTAN") = frmITR1.sprTCS_Sheet1.Cells(indLoop, 0).Text
                        drRowTDSTCS("AmountPaid") = Val(frmITR1.sprTCS_Sheet1.Cells(indLoop, 2).Value)
                        drRowTDSTCS("DeductedYear") = frmITR1.sprTCS_Sheet1.Cells(indLoop, 3).Value
                        drRowTDSTCS("TaxDeducted") = Val(frmITR1.sprTCS_Sheet1.Cells(indLoop, 4).Value)
                        drRowTDSTCS("AmountClaimed") = Val(frmITR1.sprTCS_Sheet1.Cells(indLoop, 4).Value)
                        drRowTDSTCS("AmountCarryfd") = Val(frmITR1.sprTCS_Sheet1.Cells(indLoop, 5).Value)
                        tblTDSTCS.Rows.Add(drRowTDSTCS)
                    End If
                Next

            ' ITR4 mirrors the ITR1 branch: the same four kinds of sheet, the same column
            ' positions and the same fixed descriptions, read from frmITR4.
            Case "4"
                Dim nTDSOnSal As Integer = frmITR4.sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1
                ' indLoop is declared again here because each Case block has its own scope in
                ' Visual Basic, so the ITR1 declaration is not visible.
                Dim indLoop As Integer
                For indLoop = 0 To nTDSOnSal

                    ' Rows are kept only when the TAN in column 0 has text, as in the ITR1 branch.
                    If frmITR4.sprTDSOnSalary_Sheet1.Cells(indLoop, 0).Text <> "" Then
                        drRowTDSTCS = tblTDSTCS.NewRow
                        drRowTDSTCS("AssesseeNo") = lnAssNo.ToString
                        drRowTDSTCS("AY") = strAY
                        drRowTDSTCS("TDSfor") = ""
                        drRowTDSTCS("Description") = "from Salary"
                        drRowTDSTCS("TDSTCS") = "TDS"
                        drRowTDSTCS("DeductorName") = frmITR4.sprTDSOnSalary_Sheet1.Cells(indLoop, 1).Text
                        drRowTDSTCS("DeductorTAN") = frmITR4.sprTDSOnSalary_Sheet1.Cells(indLoop, 0).Text
                        drRowTDSTCS("AmountPaid") = Val(frmITR4.sprTDSOnSalary_Sheet1.Cells(indLoop, 2).Value)
                        drRowTDSTCS("TaxDeducted") = Val(frmITR4.sprTDSOnSalary_Sheet1.Cells(indLoop, 3).Value)
                        ' Claimed equals deducted here too, both taken from column 3.
                        drRowTDSTCS("AmountClaimed") = Val(frmITR4.sprTDSOnSalary_Sheet1.Cells(indLoop, 3).Value)
                        tblTDSTCS.Rows.Add(drRowTDSTCS)
                    End If
                Next


                ' Other-than-salary TDS sheet of ITR4, read with the six-column layout TAN, name,
                ' amount paid, year, tax deducted, carried forward.
                Dim nTDSOnOth As Integer = frmITR4.sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1
                For indLoop = 0 To nTDSOnOth
                    If frmITR4.sprTDSOnOthThanSal_Sheet1.Cells(indLoop, 0).Text <> "" Then
                        drRowTDSTCS = tblTDSTCS.NewRow
                        drRowTDSTCS("AssesseeNo") = lnAssNo.ToString
                        drRowTDSTCS("AY") = strAY
                        drRowTDSTCS("TDSfor") = ""
                        drRowTDSTCS("Description") = "from Other Sources"
                        drRowTDSTCS("TDSTCS") = "TDS"
                        drRowTDSTCS("DeductorName") = frmITR4.sprTDSOnOthThanSal_Sheet1.Cells(indLoop, 1).Text
                        drRowTDSTCS("DeductorTAN") = frmITR4.sprTDSOnOthThanSal_Sheet1.Cells(indLoop, 0).Text
                        drRowTDSTCS("AmountPaid") = Val(frmITR4.sprTDSOnOthThanSal_Sheet1.Cells(indLoop, 2).Value)
                        drRowTDSTCS("DeductedYear") = frmITR4.sprTDSOnOthThanSal_Sheet1.Cells(indLoop, 3).Value
                        drRowTDSTCS("TaxDeducted") = Val(frmITR4.sprTDSOnOthThanSal_Sheet1.Cells(indLoop, 4).Value)
                        ' Column 4 fills both TaxDeducted and AmountClaimed, and column 5 fills
                        ' AmountCarryfd.
                        drRowTDSTCS("AmountClaimed") = Val(frmITR4.sprTDSOnOthThanSal_Sheet1.Cells(indLoop, 4).Value)
                        drRowTDSTCS("AmountCarryfd") = Val(frmITR4.sprTDSOnOthThanSal_Sheet1.Cells(indLoop, 5).Value)

                        tblTDSTCS.Rows.Add(drRowTDSTCS)
                    End If
                Next

                ' Rent sheet of ITR4, read exactly like the ITR1 rent sheet.
                Dim nTDS26QC As Integer = frmITR4.sprTDS26QC_Sheet1.NonEmptyRowCount - 1

                For indLoop = 0 To nTDS26QC
                    If frmITR4.sprTDS26QC_Sheet1.Cells(indLoop, 0).Text <> "" Then
                        drRowTDSTCS = tblTDSTCS.NewRow
                        drRowTDSTCS("AssesseeNo") = lnAssNo.ToString
                        drRowTDSTCS("AY") = strAY
                        drRowTDSTCS("TDSfor") = ""
                        drRowTDSTCS("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drRowTDSTCS("TDSTCS") = "TDS"
                        drRowTDSTCS("DeductorName") = frmITR4.sprTDS26QC_Sheet1.Cells(indLoop, 1).Text
                        drRowTDSTCS("DeductorTAN") = frmITR4.sprTDS26QC_Sheet1.Cells(indLoop, 0).Text
                        drRowTDSTCS("AmountPaid") = Val(frmITR4.sprTDS26QC_Sheet1.Cells(indLoop, 2).Value)
                        drRowTDSTCS("DeductedYear") = frmITR4.sprTDS26QC_Sheet1.Cells(indLoop, 3).Value
                        drRowTDSTCS("TaxDeducted") = Val(frmITR4.sprTDS26QC_Sheet1.Cells(indLoop, 4).Value)
                        drRowTDSTCS("AmountClaimed") = Val(frmITR4.sprTDS26QC_Sheet1.Cells(indLoop, 4).Value)
                        drRowTDSTCS("AmountCarryfd") = Val(frmITR4.sprTDS26QC_Sheet1.Cells(indLoop, 5).Value)
                        tblTDSTCS.Rows.Add(drRowTDSTCS)
                    End If
                Next

                ' TCS sheet of ITR4. Its rows are marked "TCS" but share the rent description.
                Dim nTCS As Integer = frmITR4.sprTCS_Sheet1.NonEmptyRowCount - 1

                For indLoop = 0 To nTCS
                    If frmITR4.sprTCS_Sheet1.Cells(indLoop, 0).Text <> "" Then
                        drRowTDSTCS = tblTDSTCS.NewRow
                        drRowTDSTCS("AssesseeNo") = lnAssNo.ToString
                        drRowTDSTCS("AY") = strAY
                        drRowTDSTCS("TDSfor") = ""
                        drRowTDSTCS("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drRowTDSTCS("TDSTCS") = "TCS"
                        drRowTDSTCS("DeductorName") = frmITR4.sprTCS_Sheet1.Cells(indLoop, 1).Text
                        drRowTDSTCS("DeductorTAN") = frmITR4.sprTCS_Sheet1.Cells(indLoop, 0).Text
                        drRowTDSTCS("AmountPaid") = Val(frmITR4.sprTCS_Sheet1.Cells(indLoop, 2).Value)
                        drRowTDSTCS("DeductedYear") = frmITR4.sprTCS_Sheet1.Cells(indLoop, 3).Value
                        drRowTDSTCS("TaxDeducted") = Val(frmITR4.sprTCS_Sheet1.Cells(indLoop, 4).Value)
                        drRowTDSTCS("AmountClaimed") = Val(frmITR4.sprTCS_Sheet1.Cells(indLoop, 4).Value)
                        drRowTDSTCS("AmountCarryfd") = Val(frmITR4.sprTCS_Sheet1.Cells(indLoop, 5).Value)
                        tblTDSTCS.Rows.Add(drRowTDSTCS)
                    End If
                Next

            ' ITR2 uses a different layout on some sheets. The salary sheet still has TAN in
            ' column 0, but the other-source and rent sheets have TAN in column 1 and more
            ' columns, handled below.
            Case "2"
                ' Salary TDS sheet of frmITR2_19, read with the same four columns as the ITR1
                ' salary sheet.
                Dim nTDSOnSal As Integer = frmITR2_19.sprTDS16_Sheet1.NonEmptyRowCount - 1
                Dim indLoop As Integer
                For indLoop = 0 To nTDSOnSal
                    If frmITR2_19.sprTDS16_Sheet1.Cells(indLoop, 0).Text <> "" Then
                        drRowTDSTCS = tblTDSTCS.NewRow
                        drRowTDSTCS("AssesseeNo") = lnAssNo.ToString
                        drRowTDSTCS("AY") = strAY
                        drRowTDSTCS("TDSfor") = ""
                        drRowTDSTCS("Description") = "from Salary"
                        drRowTDSTCS("TDSTCS") = "TDS"
                        drRowTDSTCS("DeductorName") = frmITR2_19.sprTDS16_Sheet1.Cells(indLoop, 1).Text
                        drRowTDSTCS("DeductorTAN") = frmITR2_19.sprTDS16_Sheet1.Cells(indLoop, 0).Text
                        drRowTDSTCS("AmountPaid") = Val(frmITR2_19.sprTDS16_Sheet1.Cells(indLoop, 2).Value)
                        drRowTDSTCS("TaxDeducted") = Val(frmITR2_19.sprTDS16_Sheet1.Cells(indLoop, 3).Value)
                        ' Claimed equals deducted, both taken from column 3, as on the other
                        ' salary sheets.
                        drRowTDSTCS("AmountClaimed") = Val(frmITR2_19.sprTDS16_Sheet1.Cells(indLoop, 3).Value)
                        tblTDSTCS.Rows.Add(drRowTDSTCS)
                    End If
                Next

                ' Other-source TDS sheet of ITR2, with a wider layout than in ITR1 and ITR4.
                Dim nTDSOnOth As Integer = frmITR2_19.sprTDS16A_Sheet1.NonEmptyRowCount - 1

                For indLoop = 0 To nTDSOnOth
                    ' Column 0 serves only as the presence test here; the TAN itself is read from
                    ' column 1 below.
                    If frmITR2_19.sprTDS16A_Sheet1.Cells(indLoop, 0).Text <> "" Then
                        drRowTDSTCS = tblTDSTCS.NewRow
                        drRowTDSTCS("AssesseeNo") = lnAssNo.ToString
                        drRowTDSTCS("AY") = strAY
                        drRowTDSTCS("TDSfor") = ""
                        drRowTDSTCS("Description") = "from Other Sources"
                        drRowTDSTCS("TDSTCS") = "TDS"
                        ' On this sheet TAN, name and certificate number sit in columns 1, 2 and
                        ' 3. Only this sheet and the rent sheet of ITR2 and ITR3 fill
                        ' CertificateNo. AmountPaid is not set.
                        drRowTDSTCS("DeductorTAN") = frmITR2_19.sprTDS16A_Sheet1.Cells(indLoop, 1).Text
                        drRowTDSTCS("DeductorName") = frmITR2_19.sprTDS16A_Sheet1.Cells(indLoop, 2).Text
                        drRowTDSTCS("CertificateNo") = frmITR2_19.sprTDS16A_Sheet1.Cells(indLoop, 3).Text
                        drRowTDSTCS("DeductedYear") = frmITR2_19.sprTDS16A_Sheet1.Cells(indLoop, 4).Value
                        ' Tax deducted, amount claimed and amount carried forward come from
                        ' separate columns 6, 10 and 14, so unlike ITR1 and ITR4 the claimed
                        ' amount can differ from the deducted amount. The columns in between are
                        ' not read.
                        drRowTDSTCS("TaxDeducted") = Val(frmITR2_19.sprTDS16A_Sheet1.Cells(indLoop, 6).Value)
                        drRowTDSTCS("AmountClaimed") = Val(frmITR2_19.sprTDS16A_Sheet1.Cells(indLoop, 10).Value)
                        drRowTDSTCS("AmountCarryfd") = Val(frmITR2_19.sprTDS16A_Sheet1.Cells(indLoop, 14).Value)

                        tblTDSTCS.Rows.Add(drRowTDSTCS)
                    End If
                Next

                ' Rent sheet of ITR2, read from sprTDS26QB with the same wide layout as the
                ' other-source sheet. The loop bound keeps the name nTDS26QC.
                Dim nTDS26QC As Integer = frmITR2_19.sprTDS26QB_Sheet1.NonEmptyRowCount - 1

                For indLoop = 0 To nTDS26QC
                    If frmITR2_19.sprTDS26QB_Sheet1.Cells(indLoop, 0).Text <> "" Then
                        drRowTDSTCS = tblTDSTCS.NewRow
                        drRowTDSTCS("AssesseeNo") = lnAssNo.ToString
                        drRowTDSTCS("AY") = strAY
                        drRowTDSTCS("TDSfor") = ""
                        drRowTDSTCS("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drRowTDSTCS("TDSTCS") = "TDS"
                        drRowTDSTCS("DeductorTAN") = frmITR2_19.sprTDS26QB_Sheet1.Cells(indLoop, 1).Text
                        drRowTDSTCS("DeductorName") = frmITR2_19.sprTDS26QB_Sheet1.Cells(indLoop, 2).Text
                        drRowTDSTCS("CertificateNo") = frmITR2_19.sprTDS26QB_Sheet1.Cells(indLoop, 3).Text
                        ' DeductedYear again comes from column 4 as a raw value, without Val.
                        drRowTDSTCS("DeductedYear") = frmITR2_19.sprTDS26QB_Sheet1.Cells(indLoop, 4).Value
                        drRowTDSTCS("TaxDeducted") = Val(frmITR2_19.sprTDS26QB_Sheet1.Cells(indLoop, 6).Value)
                        ' Columns 6, 10 and 14 map to deducted, claimed and carried forward, as on
                        ' the ITR2 other-source sheet.
                        drRowTDSTCS("AmountClaimed") = Val(frmITR2_19.sprTDS26QB_Sheet1.Cells(indLoop, 10).Value)
                        drRowTDSTCS("AmountCarryfd") = Val(frmITR2_19.sprTDS26QB_Sheet1.Cells(indLoop, 14).Value)

                        tblTDSTCS.Rows.Add(drRowTDSTCS)
                    End If
                Next

                ' TCS sheet of ITR2 is narrower: TAN in column 0, name in column 1, then tax,
                ' claimed and carried forward in columns 2, 3 and 4. No AmountPaid or DeductedYear
                ' is set.
                Dim nTCS As Integer = frmITR2_19.sprTCS_Sheet1.NonEmptyRowCount - 1

                For indLoop = 0 To nTCS
                    If frmITR2_19.sprTCS_Sheet1.Cells(indLoop, 0).Text <> "" Then
                        drRowTDSTCS = tblTDSTCS.NewRow
                        drRowTDSTCS("AssesseeNo") = lnAssNo.ToString
                        drRowTDSTCS("AY") = strAY
                        drRowTDSTCS("TDSfor") = ""
                        drRowTDSTCS("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drRowTDSTCS("TDSTCS") = "TCS"
                        drRowTDSTCS("DeductorTAN") = frmITR2_19.sprTCS_Sheet1.Cells(indLoop, 0).Text
                        drRowTDSTCS("DeductorName") = frmITR2_19.sprTCS_Sheet1.Cells(indLoop, 1).Text
                        ' Column 2 here is the tax collected, not an amount paid as on the ITR1
                        ' and ITR4 TCS sheets.
                        drRowTDSTCS("TaxDeducted") = Val(frmITR2_19.sprTCS_Sheet1.Cells(indLoop, 2).Value)
                        drRowTDSTCS("AmountClaimed") = Val(frmITR2_19.sprTCS_Sheet1.Cells(indLoop, 3).Value)
                        drRowTDSTCS("AmountCarryfd") = Val(frmITR2_19.sprTCS_Sheet1.Cells(indLoop, 4).Value)
                        tblTDSTCS.Rows.Add(drRowTDSTCS)
                    End If
                Next

            ' ITR3 mirrors the ITR2 branch column for column, reading from frmITR3_19 instead.
            Case "3"
                Dim nTDSOnSal As Integer = frmITR3_19.sprTDS16_Sheet1.NonEmptyRowCount - 1
                Dim indLoop As Integer
                For indLoop = 0 To nTDSOnSal
                    ' Salary rows are kept only when the TAN in column 0 has text.
                    If frmITR3_19.sprTDS16_Sheet1.Cells(indLoop, 0).Text <> "" Then
                        drRowTDSTCS = tblTDSTCS.NewRow
                        drRowTDSTCS("AssesseeNo") = lnAssNo.ToString
                        drRowTDSTCS("AY") = strAY
                        drRowTDSTCS("TDSfor") = ""
                        drRowTDSTCS("Description") = "from Salary"
                        drRowTDSTCS("TDSTCS") = "TDS"
                        drRowTDSTCS("DeductorName") = frmITR3_19.sprTDS16_Sheet1.Cells(indLoop, 1).Text
                        drRowTDSTCS("DeductorTAN") = frmITR3_19.sprTDS16_Sheet1.Cells(indLoop, 0).Text
                        drRowTDSTCS("AmountPaid") = Val(frmITR3_19.sprTDS16_Sheet1.Cells(indLoop, 2).Value)
                        drRowTDSTCS("TaxDeducted") = Val(frmITR3_19.sprTDS16_Sheet1.Cells(indLoop, 3).Value)
                        drRowTDSTCS("AmountClaimed") = Val(frmITR3_19.sprTDS16_Sheet1.Cells(indLoop, 3).Value)
                        tblTDSTCS.Rows.Add(drRowTDSTCS)
                    End If
                Next

                ' Other-source TDS sheet of ITR3. Column 0 is the presence test, and the TAN, name
                ' and certificate number come from columns 1 to 3.
                Dim nTDSOnOth As Integer = frmITR3_19.sprTDS16A_Sheet1.NonEmptyRowCount - 1

                For indLoop = 0 To nTDSOnOth
                    If frmITR3_19.sprTDS16A_Sheet1.Cells(indLoop, 0).Text <> "" Then
                        drRowTDSTCS = tblTDSTCS.NewRow
                        drRowTDSTCS("AssesseeNo") = lnAssNo.ToString
                        drRowTDSTCS("AY") = strAY
                        drRowTDSTCS("TDSfor") = ""
                        drRowTDSTCS("Description") = "from Other Sources"
                        drRowTDSTCS("TDSTCS") = "TDS"
                        drRowTDSTCS("DeductorTAN") = frmITR3_19.sprTDS16A_Sheet1.Cells(indLoop, 1).Text
                        drRowTDSTCS("DeductorName") = frmITR3_19.sprTDS16A_Sheet1.Cells(indLoop, 2).Text
                        drRowTDSTCS("CertificateNo") = frmITR3_19.sprTDS16A_Sheet1.Cells(indLoop, 3).Text
                        drRowTDSTCS("DeductedYear") = frmITR3_19.sprTDS16A_Sheet1.Cells(indLoop, 4).Value
                        ' Deducted, claimed and carried-forward amounts come from columns 6, 10
                        ' and 14, as in ITR2.
                        drRowTDSTCS("TaxDeducted") = Val(frmITR3_19.sprTDS16A_Sheet1.Cells(indLoop, 6).Value)
                        drRowTDSTCS("AmountClaimed") = Val(frmITR3_19.sprTDS16A_Sheet1.Cells(indLoop, 10).Value)
                        drRowTDSTCS("AmountCarryfd") = Val(frmITR3_19.sprTDS16A_Sheet1.Cells(indLoop, 14).Value)

                        tblTDSTCS.Rows.Add(drRowTDSTCS)
                    End If
                Next

                ' Rent sheet of ITR3, read from sprTDS26QB with the same wide layout.
                Dim nTDS26QC As Integer = frmITR3_19.sprTDS26QB_Sheet1.NonEmptyRowCount - 1

                For indLoop = 0 To nTDS26QC
                    If frmITR3_19.sprTDS26QB_Sheet1.Cells(indLoop, 0).Text <> "" Then
                        drRowTDSTCS = tblTDSTCS.NewRow
                        drRowTDSTCS("AssesseeNo") = lnAssNo.ToString
                        drRowTDSTCS("AY") = strAY
                        drRowTDSTCS("TDSfor") = ""
                        drRowTDSTCS("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drRowTDSTCS("TDSTCS") = "TDS"
                        drRowTDSTCS("DeductorTAN") = frmITR3_19.sprTDS26QB_Sheet1.Cells(indLoop, 1).Text
                        drRowTDSTCS("DeductorName") = frmITR3_19.sprTDS26QB_Sheet1.Cells(indLoop, 2).Text
                        drRowTDSTCS("CertificateNo") = frmITR3_19.sprTDS26QB_Sheet1.Cells(indLoop, 3).Text
                        drRowTDSTCS("DeductedYear") = frmITR3_19.sprTDS26QB_Sheet1.Cells(indLoop, 4).Value
                        drRowTDSTCS("TaxDeducted") = Val(frmITR3_19.sprTDS26QB_Sheet1.Cells(indLoop, 6).Value)
                        drRowTDSTCS("AmountClaimed") = Val(frmITR3_19.sprTDS26QB_Sheet1.Cells(indLoop, 10).Value)
                        drRowTDSTCS("AmountCarryfd") = Val(frmITR3_19.sprTDS26QB_Sheet1.Cells(indLoop, 14).Value)
                        tblTDSTCS.Rows.Add(drRowTDSTCS)
                    End If
                Next

                ' TCS sheet of ITR3, with the same five-column layout as the ITR2 TCS sheet.
                Dim nTCS As Integer = frmITR3_19.sprTCS_Sheet1.NonEmptyRowCount - 1

                For indLoop = 0 To nTCS
                    If frmITR3_19.sprTCS_Sheet1.Cells(indLoop, 0).Text <> "" Then
                        drRowTDSTCS = tblTDSTCS.NewRow
                        drRowTDSTCS("AssesseeNo") = lnAssNo.ToString
                        drRowTDSTCS("AY") = strAY
                        drRowTDSTCS("TDSfor") = ""
                        drRowTDSTCS("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drRowTDSTCS("TDSTCS") = "TCS"
                        drRowTDSTCS("DeductorTAN") = frmITR3_19.sprTCS_Sheet1.Cells(indLoop, 0).Text
                        drRowTDSTCS("DeductorName") = frmITR3_19.sprTCS_Sheet1.Cells(indLoop, 1).Text
                        ' Columns 2, 3 and 4 give tax, claimed and carried forward. No AmountPaid
                        ' is stored for these rows.
                        drRowTDSTCS("TaxDeducted") = Val(frmITR3_19.sprTCS_Sheet1.Cells(indLoop, 2).Value)
                        drRowTDSTCS("AmountClaimed") = Val(frmITR3_19.sprTCS_Sheet1.Cells(indLoop, 3).Value)
                        drRowTDSTCS("AmountCarryfd") = Val(frmITR3_19.sprTCS_Sheet1.Cells(indLoop, 4).Value)
                        tblTDSTCS.Rows.Add(drRowTDSTCS)
                    End If
                Next
        End Select
        ' Passes the select text still held in strsql together with the filled table, so the rows
        ' added above are written against the same query the table was read from. When no sheet
        ' had a filled row, the table is passed with no added rows.
        Call Connect.UpdateDataSet(strsql, tblTDSTCS)

    End Sub


End Class
