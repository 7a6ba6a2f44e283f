' Saves one assessee's TDS and TCS entries for the current assessment year by copying rows from
' the spreadsheet grids of one of four return forms into the TDSDetails table. The routine first
' deletes the matching stored rows, then loads a table with the same filter to get the column
' layout, then adds one DataRow for each grid row whose first cell has text. The year comes from
' the class-level strAY, and database access goes through Connect. The class-level strsql is used
' both to build the delete and to hold the select text that the final save call receives.
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Imports ElvaTec
Imports Microsoft.Office.Interop

Partial Public Class clsSaveMysqlData

    ''' <summary>
    ''' ITRName picks which form's grids are read ("1", "2", "3" or "4"), and lnAssNo is written
    ''' into every new row as text. Each grid is read from row 0 to its NonEmptyRowCount - 1, and
    ''' every row is built field by field with fixed column indexes. Nothing is written to the
    ''' database row by row: all new rows collect in dT and are sent in one call at the end.
    ''' </summary>
    Private Sub SaveTDS_TCS2020(ITRName As String, lnAssNo As Long)
        Dim drw As DataRow
        Dim dT As DataTable
        Dim icnt As Integer

        ''*****************Delete Existing Record
        strsql = "delete from TDSDetails where AssesseeNo='" + lnAssNo.ToString + "' and AY='" + strAY + "' AND TDSfor='Other'"
        ' The delete runs before any grid is read, so a save replaces the stored rows matching
        ' this filter instead of adding to them. It runs for every ITRName, including values that
        ' match no Case below.
        Connect.RunSql(strsql)
        ' strsql is reassigned here and is not changed again before the final UpdateDataSet call,
        ' so that call receives this select text.
        strsql = "Select * from TDSDetails where AssesseeNo='" + lnAssNo.ToString + "' and AY='" + strAY + "' AND TDSfor='Other'"
        ' Because this select uses the same filter as the delete that just ran, it normally
        ' returns no rows. Its main use is to give dT the TDSDetails columns that NewRow needs.
        dT = Connect.GetTable(strsql)
        ''********* Adding 
        Select Case ITRName
            ' ITR 1 reads four grids of frmITR1_20: salary, other sources, the 26QC grid and TCS.
            ' Each accepted grid row becomes exactly one DataRow.
            Case "1"
                ' If the grid has no non-empty rows, NonEmptyRowCount - 1 is -1 and the loop body
                ' never runs.
                For icnt = 0 To frmITR1_20.sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                    ' A row counts only if column 0 (the TAN here) has text. Blank rows inside the
                    ' used range are skipped, and so is a row that has amounts but no TAN.
                    If frmITR1_20.sprTDS16AB_Sheet1.Cells(icnt, 0).Text <> "" Then
                        ' NewRow creates a row with dT's columns but does not attach it. It
                        ' becomes part of dT only at Rows.Add, and columns that are never assigned
                        ' keep their default values.
                        drw = dT.NewRow
                        drw("AssesseeNo") = lnAssNo.ToString
                        drw("AY") = strAY
                        drw("TDSfor") = ""
                        drw("Description") = "from Salary"
                        drw("TDSTCS") = "TDS"
                        drw("DeductorName") = frmITR1_20.sprTDS16AB_Sheet1.Cells(icnt, 1).Text
                        drw("DeductorTAN") = frmITR1_20.sprTDS16AB_Sheet1.Cells(icnt, 0).Text
                        ' Val reads the leading number of the cell value and gives 0 for an empty
                        ' cell. A cell holding 500000 stores 500000 in AmountPaid.
                        drw("AmountPaid") = Val(frmITR1_20.sprTDS16AB_Sheet1.Cells(icnt, 2).Value)
                        drw("TaxDeducted") = Val(frmITR1_20.sprTDS16AB_Sheet1.Cells(icnt, 3).Value)
                        ' In the salary grid, TaxDeducted and AmountClaimed both come from column
                        ' 3. A row with 500000 in column 2 and 25000 in column 3 stores AmountPaid
                        ' 500000, TaxDeducted 25000 and AmountClaimed 25000. No carry-forward or
                        ' year is set for salary rows.
                        drw("AmountClaimed") = Val(frmITR1_20.sprTDS16AB_Sheet1.Cells(icnt, 3).Value)
                        dT.Rows.Add(drw)
                    End If
                Next
                ' The other-sources grid of ITR 1 uses six columns: 0 TAN, 1 name, 2 amount paid,
                ' 3 year, 4 tax (stored as both deducted and claimed) and 5 carried forward.
                For icnt = 0 To frmITR1_20.sprTDS16A_Sheet1.NonEmptyRowCount - 1
                    If frmITR1_20.sprTDS16A_Sheet1.Cells(icnt, 0).Text <> "" Then
                        drw = dT.NewRow
                        drw("AssesseeNo") = lnAssNo.ToString
                        drw("AY") = strAY
                        drw("TDSfor") = ""
                        drw("Description") = "from Other Sources"
                        drw("TDSTCS") = "TDS"
                        drw("DeductorName") = frmITR1_20.sprTDS16A_Sheet1.Cells(icnt, 1).Text
                        drw("DeductorTAN") = frmITR1_20.sprTDS16A_Sheet1.Cells(icnt, 0).Text
                        drw("AmountPaid") = Val(frmITR1_20.sprTDS16A_Sheet1.Cells(icnt, 2).Value)
                        ' The year is assigned from the cell's Value without Val, so it goes in as
                        ' the cell holds it, and the DeductedYear column's type decides how it is
                        ' accepted.
                        drw("DeductedYear") = frmITR1_20.sprTDS16A_Sheet1.Cells(icnt, 3).Value
                        drw("TaxDeducted") = Val(frmITR1_20.sprTDS16A_Sheet1.Cells(icnt, 4).Value)
                        drw("AmountClaimed") = Val(frmITR1_20.sprTDS16A_Sheet1.Cells(icnt, 4).Value)
                        drw("AmountCarryfd") = Val(frmITR1_20.sprTDS16A_Sheet1.Cells(icnt, 5).Value)
                        dT.Rows.Add(drw)
                    End If
                Next
                ' The 26QC grid of ITR 1 has the same six-column layout as the other-sources grid
                ' above, so the mapping is identical.
                For icnt = 0 To frmITR1_20.sprTDS26QC_Sheet1.NonEmptyRowCount - 1
                    If frmITR1_20.sprTDS26QC_Sheet1.Cells(icnt, 0).Text <> "" Then
                        drw = dT.NewRow
                        drw("AssesseeNo") = lnAssNo.ToString
                        drw("AY") = strAY
                        drw("TDSfor") = ""
                        drw("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drw("TDSTCS") = "TDS"
                        drw("DeductorName") = frmITR1_20.sprTDS26QC_Sheet1.Cells(icnt, 1).Text
                        drw("DeductorTAN") = frmITR1_20.sprTDS26QC_Sheet1.Cells(icnt, 0).Text
                        drw("AmountPaid") = Val(frmITR1_20.sprTDS26QC_Sheet1.Cells(icnt, 2).Value)
                        drw("DeductedYear") = frmITR1_20.sprTDS26QC_Sheet1.Cells(icnt, 3).Value
                        drw("TaxDeducted") = Val(frmITR1_20.sprTDS26QC_Sheet1.Cells(icnt, 4).Value)
                        drw("AmountClaimed") = Val(frmITR1_20.sprTDS26QC_Sheet1.Cells(icnt, 4).Value)
                        drw("AmountCarryfd") = Val(frmITR1_20.sprTDS26QC_Sheet1.Cells(icnt, 5).Value)
                        dT.Rows.Add(drw)
                    End If
                Next
                ' The TCS grid of ITR 1 uses the same six-column layout. These rows differ only in
                ' TDSTCS being "TCS".
                For icnt = 0 To frmITR1_20.sprTCS_Sheet1.NonEmptyRowCount - 1
                    If frmITR1_20.sprTCS_Sheet1.Cells(icnt, 0).Text <> "" Then
                        drw = dT.NewRow
                        drw("AssesseeNo") = lnAssNo.ToString
                        drw("AY") = strAY
                        drw("TDSfor") = ""
                        drw("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drw("TDSTCS") = "TCS"
                        drw("DeductorName") = frmITR1_20.sprTCS_Sheet1.Cells(icnt, 1).Text
                        drw("DeductorTAN") = frmITR1_20.sprTCS_Sheet1.Cells(icnt, 0).Text
                        drw("AmountPaid") = Val(frmITR1_20.sprTCS_Sheet1.Cells(icnt, 2).Value)
                        drw("DeductedYear") = frmITR1_20.sprTCS_Sheet1.Cells(icnt, 3).Value
                        drw("TaxDeducted") = Val(frmITR1_20.sprTCS_Sheet1.Cells(icnt, 4).Value)
                        drw("AmountClaimed") = Val(frmITR1_20.sprTCS_Sheet1.Cells(icnt, 4).Value)
                        drw("AmountCarryfd") = Val(frmITR1_20.sprTCS_Sheet1.Cells(icnt, 5).Value)
                        dT.Rows.Add(drw)
                    End If
                Next

            ' ITR 4 reads salary, non-salary and 26QC grids from frmITR4_20. Their column layouts
            ' match the ITR 1 salary and six-column grids exactly.
            Case "4"
                ' Salary rows of ITR 4 follow the ITR 1 salary mapping: 0 TAN, 1 name, 2 paid, 3
                ' used for both TaxDeducted and AmountClaimed.
                For icnt = 0 To frmITR4_20.sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1
                    If frmITR4_20.sprTDSOnSalary_Sheet1.Cells(icnt, 0).Text <> "" Then
                        drw = dT.NewRow
                        drw("AssesseeNo") = lnAssNo.ToString
                        drw("AY") = strAY
                        drw("TDSfor") = ""
                        drw("Description") = "from Salary"
                        drw("TDSTCS") = "TDS"
                        drw("DeductorName") = frmITR4_20.sprTDSOnSalary_Sheet1.Cells(icnt, 1).Text
                        drw("DeductorTAN") = frmITR4_20.sprTDSOnSalary_Sheet1.Cells(icnt, 0).Text
                        drw("AmountPaid") = Val(frmITR4_20.sprTDSOnSalary_Sheet1.Cells(icnt, 2).Value)
                        drw("TaxDeducted") = Val(frmITR4_20.sprTDSOnSalary_Sheet1.Cells(icnt, 3).Value)
                        drw("AmountClaimed") = Val(frmITR4_20.sprTDSOnSalary_Sheet1.Cells(icnt, 3).Value)
                        dT.Rows.Add(drw)
                    End If
                Next
                ' The non-salary grid is mapped like the ITR 1 other-sources grid: columns 0 to 5
                ' for TAN, name, paid, year, tax and carried forward.
                For icnt = 0 To frmITR4_20.sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1
                    If frmITR4_20.sprTDSOnOthThanSal_Sheet1.Cells(icnt, 0).Text <> "" Then
                        drw = dT.NewRow
                        drw("AssesseeNo") = lnAssNo.ToString
                        drw("AY") = strAY
                        drw("TDSfor") = ""
                        drw("Description") = "from Other Sources"
                        drw("TDSTCS") = "TDS"
                        drw("DeductorName") = frmITR4_20.sprTDSOnOthThanSal_Sheet1.Cells(icnt, 1).Text
                        drw("DeductorTAN") = frmITR4_20.sprTDSOnOthThanSal_Sheet1.Cells(icnt, 0).Text
                        drw("AmountPaid") = Val(frmITR4_20.sprTDSOnOthThanSal_Sheet1.Cells(icnt, 2).Value)
                        drw("DeductedYear") = frmITR4_20.sprTDSOnOthThanSal_Sheet1.Cells(icnt, 3).Value
                        drw("TaxDeducted") = Val(frmITR4_20.sprTDSOnOthThanSal_Sheet1.Cells(icnt, 4).Value)
                        drw("AmountClaimed") = Val(frmITR4_20.sprTDSOnOthThanSal_Sheet1.Cells(icnt, 4).Value)
                        drw("AmountCarryfd") = Val(frmITR4_20.sprTDSOnOthThanSal_Sheet1.Cells(icnt, 5).Value)
                        dT.Rows.Add(drw)
                    End If
                Next
                ' Same six-column mapping as the other 26QC loop.
                For icnt = 0 To frmITR4_20.sprTDS26QC_Sheet1.NonEmptyRowCount - 1
                    If frmITR4_20.sprTDS26QC_Sheet1.Cells(icnt, 0).Text <> "" Then
                        drw = dT.NewRow
                        drw("AssesseeNo") = lnAssNo.ToString
                        drw("AY") = strAY
                        drw("TDSfor") = ""
                        drw("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drw("TDSTCS") = "TDS"
                        drw("DeductorName") = frmITR4_20.sprTDS26QC_Sheet1.Cells(icnt, 1).Text
                        drw("DeductorTAN") = frmITR4_20.sprTDS26QC_Sheet1.Cells(icnt, 0).Text
                        drw("AmountPaid") = Val(frmITR4_20.sprTDS26QC_Sheet1.Cells(icnt, 2).Value)
                        drw("DeductedYear") = frmITR4_20.sprTDS26QC_Sheet1.Cells(icnt, 3).Value
                        drw("TaxDeducted") = Val(frmITR4_20.sprTDS26QC_Sheet1.Cells(icnt, 4).Value)
                        drw("AmountClaimed") = Val(frmITR4_20.sprTDS26QC_Sheet1.Cells(icnt, 4).Value)
                        drw("AmountCarryfd") = Val(frmITR4_20.sprTDS26QC_Sheet1.Cells(icnt, 5).Value)
                        dT.Rows.Add(drw)
                    End If
                Next
                ' The TCS rows for this case use the same six-column mapping as the ITR 1 TCS
                ' loop. The first cell still decides whether a row is saved.
                For icnt = 0 To frmITR1_20.sprTCS_Sheet1.NonEmptyRowCount - 1
                    If frmITR1_20.sprTCS_Sheet1.Cells(icnt, 0).Text <> "" Then
                        drw = dT.NewRow
                        drw("AssesseeNo") = lnAssNo.ToString
                        drw("AY") = strAY
                        drw("TDSfor") = ""
                        drw("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drw("TDSTCS") = "TCS"
                        drw("DeductorName") = frmITR1_20.sprTCS_Sheet1.Cells(icnt, 1).Text
                        drw("DeductorTAN") = frmITR1_20.sprTCS_Sheet1.Cells(icnt, 0).Text
                        drw("AmountPaid") = Val(frmITR1_20.sprTCS_Sheet1.Cells(icnt, 2).Value)
                        drw("DeductedYear") = frmITR1_20.sprTCS_Sheet1.Cells(icnt, 3).Value
                        drw("TaxDeducted") = Val(frmITR1_20.sprTCS_Sheet1.Cells(icnt, 4).Value)
                        drw("AmountClaimed") = Val(frmITR1_20.sprTCS_Sheet1.Cells(icnt, 4).Value)
                        drw("AmountCarryfd") = Val(frmITR1_20.sprTCS_Sheet1.Cells(icnt, 5).Value)
                        dT.Rows.Add(drw)
                    End If
                Next
            ' ITR 2 reads frmITR2_19 grids. Only the salary grid shares the narrow layout used
            ' above; the other grids use a wider layout with different column positions.
            Case "2"
                ' Salary rows map exactly as in ITR 1: 0 TAN, 1 name, 2 paid, 3 deducted and
                ' claimed.
                For icnt = 0 To frmITR2_19.sprTDS16_Sheet1.NonEmptyRowCount - 1
                    If frmITR2_19.sprTDS16_Sheet1.Cells(icnt, 0).Text <> "" Then
                        drw = dT.NewRow
                        drw("AssesseeNo") = lnAssNo.ToString
                        drw("AY") = strAY
                        drw("TDSfor") = ""
                        drw("Description") = "from Salary"
                        drw("TDSTCS") = "TDS"
                        drw("DeductorName") = frmITR2_19.sprTDS16_Sheet1.Cells(icnt, 1).Text
                        drw("DeductorTAN") = frmITR2_19.sprTDS16_Sheet1.Cells(icnt, 0).Text
                        drw("AmountPaid") = Val(frmITR2_19.sprTDS16_Sheet1.Cells(icnt, 2).Value)
                        drw("TaxDeducted") = Val(frmITR2_19.sprTDS16_Sheet1.Cells(icnt, 3).Value)
                        drw("AmountClaimed") = Val(frmITR2_19.sprTDS16_Sheet1.Cells(icnt, 3).Value)
                        dT.Rows.Add(drw)
                    End If
                Next
                ' In this wider layout, column 0 only decides whether the row is saved and is not
                ' stored. The TAN is in column 1, the name in 2, the certificate number in 3 and
                ' the year in 4, and the amounts are in columns 6, 10 and 14. AmountPaid is not
                ' set for these rows.
                For icnt = 0 To frmITR2_19.sprTDS16A_Sheet1.NonEmptyRowCount - 1
                    If frmITR2_19.sprTDS16A_Sheet1.Cells(icnt, 0).Text <> "" Then
                        drw = dT.NewRow
                        drw("AssesseeNo") = lnAssNo.ToString
                        drw("AY") = strAY
                        drw("TDSfor") = ""
                        drw("Description") = "from Other Sources"
                        drw("TDSTCS") = "TDS"
                        ' TAN and name sit in columns 1 and 2 here, one position later than in the
                        ' ITR 1 and ITR 4 grids, so copying a mapping between cases needs the
                        ' indexes checked.
                        drw("DeductorTAN") = frmITR2_19.sprTDS16A_Sheet1.Cells(icnt, 1).Text
                        drw("DeductorName") = frmITR2_19.sprTDS16A_Sheet1.Cells(icnt, 2).Text
                        drw("CertificateNo") = frmITR2_19.sprTDS16A_Sheet1.Cells(icnt, 3).Text
                        drw("DeductedYear") = frmITR2_19.sprTDS16A_Sheet1.Cells(icnt, 4).Value
                        drw("TaxDeducted") = Val(frmITR2_19.sprTDS16A_Sheet1.Cells(icnt, 6).Value)
                        ' Here AmountClaimed comes from its own column, unlike the narrow grids. A
                        ' row with 30000 in column 6, 20000 in column 10 and 10000 in column 14
                        ' stores TaxDeducted 30000, AmountClaimed 20000 and AmountCarryfd 10000.
                        drw("AmountClaimed") = Val(frmITR2_19.sprTDS16A_Sheet1.Cells(icnt, 10).Value)
                        drw("AmountCarryfd") = Val(frmITR2_19.sprTDS16A_Sheet1.Cells(icnt, 14).Value)
                        dT.Rows.Add(drw)
                    End If
                Next
                ' The 26QB grid uses the same wide layout as the other-sources grid: column 0
                ' decides inclusion, 1 to 4 hold TAN, name, certificate and year, and 6, 10 and 14
                ' hold the amounts.
                For icnt = 0 To frmITR2_19.sprTDS26QB_Sheet1.NonEmptyRowCount - 1
                    If frmITR2_19.sprTDS26QB_Sheet1.Cells(icnt, 0).Text <> "" Then
                        drw = dT.NewRow
                        drw("AssesseeNo") = lnAssNo.ToString
                        drw("AY") = strAY
                        drw("TDSfor") = ""
                        drw("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drw("TDSTCS") = "TDS"
                        drw("DeductorTAN") = frmITR2_19.sprTDS26QB_Sheet1.Cells(icnt, 1).Text
                        drw("DeductorName") = frmITR2_19.sprTDS26QB_Sheet1.Cells(icnt, 2).Text
                        drw("CertificateNo") = frmITR2_19.sprTDS26QB_Sheet1.Cells(icnt, 3).Text
                        drw("DeductedYear") = frmITR2_19.sprTDS26QB_Sheet1.Cells(icnt, 4).Value
                        drw("TaxDeducted") = Val(frmITR2_19.sprTDS26QB_Sheet1.Cells(icnt, 6).Value)
                        drw("AmountClaimed") = Val(frmITR2_19.sprTDS26QB_Sheet1.Cells(icnt, 10).Value)
                        drw("AmountCarryfd") = Val(frmITR2_19.sprTDS26QB_Sheet1.Cells(icnt, 14).Value)
                        dT.Rows.Add(drw)
                    End If
                Next
                ' The ITR 2 TCS grid has its own five-column layout: 0 TAN, 1 name, 2 deducted, 3
                ' claimed, 4 carried forward. AmountPaid and DeductedYear are not set.
                For icnt = 0 To frmITR2_19.sprTCS_Sheet1.NonEmptyRowCount - 1
                    If frmITR2_19.sprTCS_Sheet1.Cells(icnt, 0).Text <> "" Then
                        drw = dT.NewRow
                        drw("AssesseeNo") = lnAssNo.ToString
                        drw("AY") = strAY
                        drw("TDSfor") = ""
                        drw("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drw("TDSTCS") = "TCS"
                        drw("DeductorTAN") = frmITR2_19.sprTCS_Sheet1.Cells(icnt, 0).Text
                        drw("DeductorName") = frmITR2_19.sprTCS_Sheet1.Cells(icnt, 1).Text
                        ' TaxDeducted is read from column 2 here, where the six-column TCS grids
                        ' keep the amount paid.
                        drw("TaxDeducted") = Val(frmITR2_19.sprTCS_Sheet1.Cells(icnt, 2).Value)
                        drw("AmountClaimed") = Val(frmITR2_19.sprTCS_Sheet1.Cells(icnt, 3).Value)
                        drw("AmountCarryfd") = Val(frmITR2_19.sprTCS_Sheet1.Cells(icnt, 4).Value)
                        dT.Rows.Add(drw)
                    End If
                Next
            ' ITR 3 mirrors ITR 2 grid for grid, reading frmITR3_19 with the same column indexes.
            ' A change to one mapping usually needs the same change in the other.
            Case "3"
                ' Salary rows use the narrow mapping: 0 TAN, 1 name, 2 paid, 3 deducted and
                ' claimed.
                For icnt = 0 To frmITR3_19.sprTDS16_Sheet1.NonEmptyRowCount - 1
                    If frmITR3_19.sprTDS16_Sheet1.Cells(icnt, 0).Text <> "" Then
                        drw = dT.NewRow
                        drw("AssesseeNo") = lnAssNo.ToString
                        drw("AY") = strAY
                        drw("TDSfor") = ""
                        drw("Description") = "from Salary"
                        drw("TDSTCS") = "TDS"
                        drw("DeductorName") = frmITR3_19.sprTDS16_Sheet1.Cells(icnt, 1).Text
                        drw("DeductorTAN") = frmITR3_19.sprTDS16_Sheet1.Cells(icnt, 0).Text
                        drw("AmountPaid") = Val(frmITR3_19.sprTDS16_Sheet1.Cells(icnt, 2).Value)
                        drw("TaxDeducted") = Val(frmITR3_19.sprTDS16_Sheet1.Cells(icnt, 3).Value)
                        drw("AmountClaimed") = Val(frmITR3_19.sprTDS16_Sheet1.Cells(icnt, 3).Value)
                        dT.Rows.Add(drw)
                    End If
                Next
                ' Wide layout as in ITR 2: column 0 decides inclusion, TAN in 1, name in 2,
                ' certificate in 3, year in 4, and amounts in 6, 10 and 14.
                For icnt = 0 To frmITR3_19.sprTDS16A_Sheet1.NonEmptyRowCount - 1
                    If frmITR3_19.sprTDS16A_Sheet1.Cells(icnt, 0).Text <> "" Then
                        drw = dT.NewRow
                        drw("AssesseeNo") = lnAssNo.ToString
                        drw("AY") = strAY
                        drw("TDSfor") = ""
                        drw("Description") = "from Other Sources"
                        drw("TDSTCS") = "TDS"
                        drw("DeductorTAN") = frmITR3_19.sprTDS16A_Sheet1.Cells(icnt, 1).Text
                        drw("DeductorName") = frmITR3_19.sprTDS16A_Sheet1.Cells(icnt, 2).Text
                        drw("CertificateNo") = frmITR3_19.sprTDS16A_Sheet1.Cells(icnt, 3).Text
                        drw("DeductedYear") = frmITR3_19.sprTDS16A_Sheet1.Cells(icnt, 4).Value
                        drw("TaxDeducted") = Val(frmITR3_19.sprTDS16A_Sheet1.Cells(icnt, 6).Value)
                        drw("AmountClaimed") = Val(frmITR3_19.sprTDS16A_Sheet1.Cells(icnt, 10).Value)
                        drw("AmountCarryfd") = Val(frmITR3_19.sprTDS16A_Sheet1.Cells(icnt, 14).Value)
                        dT.Rows.Add(drw)
                    End If
                Next
                ' Same wide mapping as the other-sources grid directly above.
                For icnt = 0 To frmITR3_19.sprTDS26QB_Sheet1.NonEmptyRowCount - 1
                    If frmITR3_19.sprTDS26QB_Sheet1.Cells(icnt, 0).Text <> "" Then
                        drw = dT.NewRow
                        drw("AssesseeNo") = lnAssNo.ToString
                        drw("AY") = strAY
                        drw("TDSfor") = ""
                        drw("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drw("TDSTCS") = "TDS"
                        drw("DeductorTAN") = frmITR3_19.sprTDS26QB_Sheet1.Cells(icnt, 1).Text
                        drw("DeductorName") = frmITR3_19.sprTDS26QB_Sheet1.Cells(icnt, 2).Text
                        drw("CertificateNo") = frmITR3_19.sprTDS26QB_Sheet1.Cells(icnt, 3).Text
                        drw("DeductedYear") = frmITR3_19.sprTDS26QB_Sheet1.Cells(icnt, 4).Value
                        drw("TaxDeducted") = Val(frmITR3_19.sprTDS26QB_Sheet1.Cells(icnt, 6).Value)
                        drw("AmountClaimed") = Val(frmITR3_19.sprTDS26QB_Sheet1.Cells(icnt, 10).Value)
                        drw("AmountCarryfd") = Val(frmITR3_19.sprTDS26QB_Sheet1.Cells(icnt, 14).Value)
                        dT.Rows.Add(drw)
                    End If
                Next
                ' Five-column TCS layout as in ITR 2: 0 TAN, 1 name, then deducted, claimed and
                ' carried forward in columns 2 to 4.
                For icnt = 0 To frmITR3_19.sprTCS_Sheet1.NonEmptyRowCount - 1
                    If frmITR3_19.sprTCS_Sheet1.Cells(icnt, 0).Text <> "" Then
                        drw = dT.NewRow
                        drw("AssesseeNo") = lnAssNo.ToString
                        drw("AY") = strAY
                        drw("TDSfor") = ""
                        drw("Description") = "Rent Paid by Ind/HUF u/s 194IB"
                        drw("TDSTCS") = "TCS"
                        drw("DeductorTAN") = frmITR3_19.sprTCS_Sheet1.Cells(icnt, 0).Text
                        drw("DeductorName") = frmITR3_19.sprTCS_Sheet1.Cells(icnt, 1).Text
                        drw("TaxDeducted") = Val(frmITR3_19.sprTCS_Sheet1.Cells(icnt, 2).Value)
                        drw("AmountClaimed") = Val(frmITR3_19.sprTCS_Sheet1.Cells(icnt, 3).Value)
                        drw("AmountCarryfd") = Val(frmITR3_19.sprTCS_Sheet1.Cells(icnt, 4).Value)
                        dT.Rows.Add(drw)
                    End If
                Next
        End Select
        ' All rows collected from the grids are handed over in this one call together with the
        ' select text still held in strsql. If ITRName matched no Case, dT normally holds no rows,
        ' yet the delete above has already taken effect.
        Connect.UpdateDataSet(strsql, dT)
        ''**********************End Adding
    End Sub


End Class
