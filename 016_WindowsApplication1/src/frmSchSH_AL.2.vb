' Fills the schedule grids of frmSchSH_AL from saved rows in the ScheduleSH_AL table for one
' assessee and one assessment year. LoadData builds its query from intAssesseeNo and the year
' passed in, and keeps the query text in the shared strSql field. It fetches the result once
' through Connect.GetTable, then slices that single DataTable in memory by SchType ('SH' or 'AL')
' and SchName, one slice per grid. Each slice is copied row by row into its grid, growing the grid
' as needed, with SchCol1 in column 0, SchCol2 in column 1 and so on, except in one branch. Only
' the listed equity shares grid also reads strAY, which it uses to choose between two column
' mappings.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports System.Web
Imports ElvaTec
Imports RestSharp
Imports Newtonsoft.Json

Partial Public Class frmSchSH_AL
    Inherits System.Windows.Forms.Form

#Region "LoadData"
    ''' <summary>
    ''' Loads every SH and AL grid for the given year string. strYear is used in the SQL filter and
    ''' is also compared with strAY for the listed equity shares grid. Grids are written from row 0
    ''' and never cleared first. Rows past the last loaded one keep whatever they held before the
    ''' call, and a section with no saved rows leaves its grid untouched.
    ''' </summary>
    Private Sub LoadData(ByVal strYear As String)

        'Load SH Values
        'DtlsSHEndPreviousYearUC
        strSql = "select * from ScheduleSH_AL where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strYear.ToString.Replace("'", "''") & "'"
        ' The query text is built by concatenation. Only strYear has its single quotes doubled, so
        ' a year value containing a quote still ends inside the AY literal; intAssesseeNo goes in
        ' through ToString as it is. The query has no ORDER BY, so rows appear in each grid in
        ' whatever order they come back.
        Dim dt As DataTable = Connect.GetTable(strSql)
        ' Reused by every section below. Each Select call replaces it with a new array of matching
        ' rows. When a section has no saved data the array is empty and that loop body never runs.
        Dim foundRows() As DataRow
        ' Grid row index shared by all sections and reset to 0 before each one. As a Short it tops
        ' out at 32767, so with VB's default overflow checking, a section with more than 32767
        ' matching rows would throw when incrementing.
        Dim i As Short = 0

        'DtlsSHEndPreviousYearUC
        foundRows = dt.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearUC'", "")
        ' DataTable.Select evaluates the filter against rows already fetched, so no new query
        ' runs. String comparisons in the filter follow the table's CaseSensitive setting, which
        ' is off by default. The empty sort argument leaves rows in table order.
        i = 0
        For Each dr As DataRow In foundRows
            ' The grid grows one row at a time, so once it has at least one row, a blank row
            ' always follows the last loaded one. With RowCount 3, rows 0 and 1 fit; at i = 2 the
            ' test 2 >= 2 raises RowCount to 4 before row 2 is written, and at i = 3 it raises it
            ' to 5. Starting from RowCount 0, i = 0 passes the test against -1 and grows the grid
            ' to 1, so row 0 has no blank row after it until the next pass.
            If i >= sprDtlsSHEndPreviousYearUC_Sheet1.RowCount - 1 Then sprDtlsSHEndPreviousYearUC_Sheet1.RowCount += 1
            ' Grid column k takes SchCol(k+1). A DBNull column becomes an empty string through
            ' ToString, so a null in the saved row writes an empty string into the cell,
            ' overwriting what was there.
            sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 0).Text = dr("SchCol1").ToString()
            ' Columns 1 and 2 are set through Value rather than Text. Every SH grid below makes
            ' the same choice at these two indices. Switching a column between Value and Text
            ' changes how that cell receives the string.
            sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 1).Value = dr("SchCol2").ToString()
            sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 2).Value = dr("SchCol3").ToString()
            sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 4).Text = dr("SchCol5").ToString()
            sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 5).Text = dr("SchCol6").ToString()
            sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 6).Text = dr("SchCol7").ToString()
            sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 7).Text = dr("SchCol8").ToString()
            sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 8).Text = dr("SchCol9").ToString()
            sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 9).Text = dr("SchCol10").ToString()

            ' Advancing after the writes keeps i equal to the number of rows loaded so far, which
            ' the growth test at the top of the loop relies on.
            i = i + 1
        Next

        ''DtlsEquityShareEndPrvYr
        foundRows = dt.Select("SchType = 'SH' and SchName='DtlsEquityShareEndPrvYr'", "")
        ' Reset so this grid fills from row 0, whatever number of rows the previous section
        ' loaded.
        i = 0
        For Each dr As DataRow In foundRows
            ' Uses this grid's own RowCount, so each grid's size depends only on its own starting
            ' size and its own row count. For example, 2 saved rows loaded into a 1-row grid go 1
            ' to 2 at i = 0 and 2 to 3 at i = 1, ending with RowCount 3.
            If i >= sprDtlsEquityShareEndPrvYr_Sheet1.RowCount - 1 Then sprDtlsEquityShareEndPrvYr_Sheet1.RowCount += 1
            sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 0).Text = dr("SchCol1").ToString()
            ' Same ten-column split as the first grid: Value on columns 1 and 2, Text everywhere
            ' else.
            sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 1).Value = dr("SchCol2").ToString()
            sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 2).Value = dr("SchCol3").ToString()
            sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 4).Text = dr("SchCol5").ToString()
            sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 5).Text = dr("SchCol6").ToString()
            sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 6).Text = dr("SchCol7").ToString()
            sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 7).Text = dr("SchCol8").ToString()
            sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 8).Text = dr("SchCol9").ToString()
            sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 9).Text = dr("SchCol10").ToString()
            i = i + 1
        Next

        ''SHDtlsAnyTimePrevYear
        foundRows = dt.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearUC'", "")
        ' The anytime-in-year grid reads twelve columns, SchCol1 to SchCol12, two more than the
        ' end-of-year grids above.
        i = 0
        For Each dr As DataRow In foundRows
            ' A grid already larger than the data is never shrunk. With RowCount 10 and 2 saved
            ' rows the test never fires, and rows 2 to 9 keep their earlier contents.
            If i >= sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount - 1 Then sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount += 1
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 0).Text = dr("SchCol1").ToString()
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 1).Value = dr("SchCol2").ToString()
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 2).Value = dr("SchCol3").ToString()
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 4).Text = dr("SchCol5").ToString()
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 5).Text = dr("SchCol6").ToString()
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 6).Text = dr("SchCol7").ToString()
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 7).Text = dr("SchCol8").ToString()
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 8).Text = dr("SchCol9").ToString()
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 9).Text = dr("SchCol10").ToString()
            ' Column 10 is set through Value like columns 1 and 2, while column 11 goes through
            ' Text.
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 10).Value = dr("SchCol11").ToString()
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 11).Text = dr("SchCol12").ToString()
            i = i + 1
        Next

        'SU
        ''DtlsSHEndPreviousYearSU
        foundRows = dt.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearSU'", "")
        ' The SU grids use the same SchType 'SH' as the UC grids and differ only by SchName, so
        ' the name suffix alone keeps the two sets of rows apart in the shared table.
        i = 0
        For Each dr As DataRow In foundRows
            ' Same growth test as the other sections, applied to this grid's RowCount.
            If i >= sprDtlsSHEndPreviousYearSU_Sheet1.RowCount - 1 Then sprDtlsSHEndPreviousYearSU_Sheet1.RowCount += 1
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 0).Text = dr("SchCol1").ToString()
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 1).Value = dr("SchCol2").ToString()
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 2).Value = dr("SchCol3").ToString()
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 4).Text = dr("SchCol5").ToString()
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 5).Text = dr("SchCol6").ToString()
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 6).Text = dr("SchCol7").ToString()
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 7).Text = dr("SchCol8").ToString()
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 8).Text = dr("SchCol9").ToString()
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 9).Text = dr("SchCol10").ToString()
            ' This grid reads eleven columns. Column 10 is written through Text here, unlike the
            ' Value used at that index in both anytime grids.
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 10).Text = dr("SchCol11").ToString()
            i = i + 1
        Next

        ''DtlsShareAppMoneyAlltEndPrvYrSU
        foundRows = dt.Select("SchType = 'SH' and SchName='DtlsShareAppMoneyAlltEndPrvYr'", "")
        ' The filter matches SchName 'DtlsShareAppMoneyAlltEndPrvYr' with no SU suffix. Saved rows
        ' must carry exactly that name to reach this grid.
        i = 0
        For Each dr As DataRow In foundRows
            If i >= sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.RowCount - 1 Then sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.RowCount += 1
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 0).Text = dr("SchCol1").ToString()
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 1).Value = dr("SchCol2").ToString()
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 2).Value = dr("SchCol3").ToString()
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 4).Text = dr("SchCol5").ToString()
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 5).Text = dr("SchCol6").ToString()
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 6).Text = dr("SchCol7").ToString()
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 7).Text = dr("SchCol8").ToString()
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 8).Text = dr("SchCol9").ToString()
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 9).Text = dr("SchCol10").ToString()
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 10).Text = dr("SchCol11").ToString()
            i = i + 1
        Next

        ''SHDtlsAnyTimePrevYear
        foundRows = dt.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearSU'", "")
        ' Same twelve-column layout and Value columns (1, 2 and 10) as the UC anytime grid, picked
        ' out by the SU name.
        i = 0
        For Each dr As DataRow In foundRows
            If i >= sprSHDtlsAnyTimePrevYearSU_Sheet1.RowCount - 1 Then sprSHDtlsAnyTimePrevYearSU_Sheet1.RowCount += 1
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 0).Text = dr("SchCol1").ToString()
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 1).Value = dr("SchCol2").ToString()
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 2).Value = dr("SchCol3").ToString()
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 4).Text = dr("SchCol5").ToString()
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 5).Text = dr("SchCol6").ToString()
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 6).Text = dr("SchCol7").ToString()
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 7).Text = dr("SchCol8").ToString()
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 8).Text = dr("SchCol9").ToString()
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 9).Text = dr("SchCol10").ToString()
            ' Value at column 10 and Text at column 11, matching the UC anytime grid.
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 10).Value = dr("SchCol11").ToString()
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 11).Text = dr("SchCol12").ToString()
            i = i + 1
        Next

        'Load AL Values
        ''DtlsBldLandResHouseUC
        foundRows = dt.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseUC'", "")
        ' The AL sections read from the same DataTable as the SH sections. Only the SchType in the
        ' filter changes, so no second query is made.
        i = 0
        For Each dr As DataRow In foundRows
            ' Growth follows the same rule as above. A grid with RowCount 1 and 3 saved rows ends
            ' at RowCount 4, with the blank row at index 3.
            If i >= sprDtlsBldLandResHouseUC_Sheet1.RowCount - 1 Then sprDtlsBldLandResHouseUC_Sheet1.RowCount += 1
            sprDtlsBldLandResHouseUC_Sheet1.Cells(i, 0).Text = dr("SchCol1").ToString()
            sprDtlsBldLandResHouseUC_Sheet1.Cells(i, 1).Text = dr("SchCol2").ToString()
            sprDtlsBldLandResHouseUC_Sheet1.Cells(i, 2).Text = dr("SchCol3").ToString()
            sprDtlsBldLandResHouseUC_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            ' Only column 4 goes through Value in this five-column grid; columns 0 to 3 are set as
            ' text.
            sprDtlsBldLandResHouseUC_Sheet1.Cells(i, 4).Value = dr("SchCol5").ToString()

            i = i + 1
        Next

        ''DtlsBldLandNotResHouseUC
        foundRows = dt.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseUC'", "")
        ' Same five-column mapping as the residential grid above, selected by its own SchName.
        i = 0
        For Each dr As DataRow In foundRows
            If i >= sprDtlsBldLandNotResHouseUC_Sheet1.RowCount - 1 Then sprDtlsBldLandNotResHouseUC_Sheet1.RowCount += 1
            sprDtlsBldLandNotResHouseUC_Sheet1.Cells(i, 0).Text = dr("SchCol1").ToString()
            sprDtlsBldLandNotResHouseUC_Sheet1.Cells(i, 1).Text = dr("SchCol2").ToString()
            sprDtlsBldLandNotResHouseUC_Sheet1.Cells(i, 2).Text = dr("SchCol3").ToString()
            sprDtlsBldLandNotResHouseUC_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprDtlsBldLandNotResHouseUC_Sheet1.Cells(i, 4).Value = dr("SchCol5").ToString()
            i = i + 1
        Next

        ''DtlsListedEquitySharesUC is determined by saved AY not 'strAY'
        foundRows = dt.Select("SchType = 'AL' and SchName='DtlsListedEquitySharesUC'", "")
        ' The row mapping for this grid depends on the year test inside the loop, not only on the
        ' SchName filter.
        i = 0
        For Each dr As DataRow In foundRows
            ' The grid grows before the year test, so both branches write into a row that already
            ' exists.
            If i >= sprDtlsListedEquitySharesUC_Sheet1.RowCount - 1 Then sprDtlsListedEquitySharesUC_Sheet1.RowCount += 1
            ' A strYear equal to strAY takes the full twelve-column copy, and any other year takes
            ' the Else branch. The test is string equality, so both values must be written in
            ' exactly the same form for the full copy to run.
            If strYear = strAY Then
                sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 0).Text = dr("SchCol1").ToString()
                ' In the full branch, Value is used at columns 1, 4, 7 and 10 and Text at the
                ' rest.
                sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 1).Value = dr("SchCol2").ToString()
                sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 2).Text = dr("SchCol3").ToString()
                sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
                sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 4).Value = dr("SchCol5").ToString()
                sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 5).Text = dr("SchCol6").ToString()
                sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 6).Text = dr("SchCol7").ToString()
                sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 7).Value = dr("SchCol8").ToString()
                sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 8).Text = dr("SchCol9").ToString()
                sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 9).Text = dr("SchCol10").ToString()
                sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 10).Value = dr("SchCol11").ToString()
                sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 11).Text = dr("SchCol12").ToString()

            Else
                ' For any other year, only SchCol10, SchCol11 and SchCol12 are read, and they
                ' shift into columns 0, 1 and 2. For example, a saved row with SchCol10 "A",
                ' SchCol11 "5" and SchCol12 "B" fills columns 0 to 2 with A, 5 and B. Columns 3 to
                ' 11 of that row are not written in this branch and keep their earlier content.
                sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 0).Text = dr("SchCol10").ToString()
                ' Column 1 uses Value in both branches, so the shifted SchCol11 is set the same
                ' way the current-year SchCol2 is.
                sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 1).Value = dr("SchCol11").ToString()
                sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 2).Text = dr("SchCol12").ToString()

            End If
            ' Counts rows the same way in both branches, so row positions follow the order of
            ' foundRows whichever mapping ran.
            i = i + 1
        Next

        ''DtlsUnListedEquitySharesUC
        foundRows = dt.Select("SchType = 'AL' and SchName='DtlsUnListedEquitySharesUC'", "")
        ' Thirteen columns, SchCol1 to SchCol13, all set as text.
        i = 0
        For Each dr As DataRow In foundRows
            If i >= sprDtlsUnListedEquitySharesUC_Sheet1.RowCount - 1 Then sprDtlsUnListedEquitySharesUC_Sheet1.RowCount += 1
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 0).Text = dr("SchCol1").ToString()
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 1).Text = dr("SchCol2").ToString()
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 2).Text = dr("SchCol3").ToString()
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 4).Text = dr("SchCol5").ToString()
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 5).Text = dr("SchCol6").ToString()
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 6).Text = dr("SchCol7").ToString()
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 7).Text = dr("SchCol8").ToString()
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 8).Text = dr("SchCol9").ToString()
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 9).Text = dr("SchCol10").ToString()
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 10).Text = dr("SchCol11").ToString()
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 11).Text = dr("SchCol12").ToString()
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 12).Text = dr("SchCol13").ToString()
            i = i + 1
        Next

        ''DtlsOtherSecuritiesUC
        foundRows = dt.Select("SchType = 'AL' and SchName='DtlsOtherSecuritiesUC'", "")
        ' Fourteen columns. Unlike most grids, column 0 is set through Value, along with column 2.
        i = 0
        For Each dr As DataRow In foundRows
            If i >= sprDtlsOtherSecuritiesUC_Sheet1.RowCount - 1 Then sprDtlsOtherSecuritiesUC_Sheet1.RowCount += 1
            ' SchCol1 goes into column 0 through Value; the rest of the row follows the usual
            ' index-plus-one mapping.
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 0).Value = dr("SchCol1").ToString()
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 1).Text = dr("SchCol2").ToString()
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 2).Value = dr("SchCol3").ToString()
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 4).Text = dr("SchCol5").ToString()
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 5).Text = dr("SchCol6").ToString()
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 6).Text = dr("SchCol7").ToString()
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 7).Text = dr("SchCol8").ToString()
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 8).Text = dr("SchCol9").ToString()
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 9).Text = dr("SchCol10").ToString()
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 10).Text = dr("SchCol11").ToString()
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 11).Text = dr("SchCol12").ToString()
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 12).Text = dr("SchCol13").ToString()
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 13).Text = dr("SchCol14").ToString()

            i = i + 1
        Next

        ''DtlsCapitalContributionOthEntityUC
        foundRows = dt.Select("SchType = 'AL' and SchName='DtlsCapitalContributionOthEntityUC'", "")
        ' Seven columns with Value on 1, 2, 5 and 6. The SU capital contribution grid further down
        ' repeats this layout column for column.
        i = 0
        For Each dr As DataRow In foundRows
            If i >= sprDtlsCapitalContributionOthEntityUC_Sheet1.RowCount - 1 Then sprDtlsCapitalContributionOthEntityUC_Sheet1.RowCount += 1
            sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 0).Text = dr("SchCol1").ToString()
            sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 1).Value = dr("SchCol2").ToString()
            sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 2).Value = dr("SchCol3").ToString()
            sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 4).Text = dr("SchCol5").ToString()
            sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 5).Value = dr("SchCol6").ToString()
            sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 6).Value = dr("SchCol7").ToString()
            i = i + 1
        Next

        ''DtlsLoansAdvancesUC
        foundRows = dt.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesUC'", "")
        ' Eight columns with Value on 1, 2, 5, 6 and 7, the same indices used by both liabilities
        ' grids below.
        i = 0
        For Each dr As DataRow In foundRows
            If i >= sprDtlsLoansAdvancesUC_Sheet1.RowCount - 1 Then sprDtlsLoansAdvancesUC_Sheet1.RowCount += 1
            sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 0).Text = dr("SchCol1").ToString()
            sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 1).Value = dr("SchCol2").ToString()
            sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 2).Value = dr("SchCol3").ToString()
            sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 4).Text = dr("SchCol5").ToString()
            sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 5).Value = dr("SchCol6").ToString()
            sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 6).Value = dr("SchCol7").ToString()
            sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 7).Value = dr("SchCol8").ToString()
            i = i + 1
        Next

        ''DtlsVehiclestransportUC
        foundRows = dt.Select("SchType = 'AL' and SchName='DtlsVehiclestransportUC'", "")
        ' Six columns with Value on the first and last. The jewellery grid that follows uses the
        ' identical layout.
        i = 0
        For Each dr As DataRow In foundRows
            If i >= sprDtlsVehiclestransportUC_Sheet1.RowCount - 1 Then sprDtlsVehiclestransportUC_Sheet1.RowCount += 1
            sprDtlsVehiclestransportUC_Sheet1.Cells(i, 0).Value = dr("SchCol1").ToString()
            sprDtlsVehiclestransportUC_Sheet1.Cells(i, 1).Text = dr("SchCol2").ToString()
            sprDtlsVehiclestransportUC_Sheet1.Cells(i, 2).Text = dr("SchCol3").ToString()
            sprDtlsVehiclestransportUC_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprDtlsVehiclestransportUC_Sheet1.Cells(i, 4).Text = dr("SchCol5").ToString()
            sprDtlsVehiclestransportUC_Sheet1.Cells(i, 5).Value = dr("SchCol6").ToString()
            i = i + 1
        Next

        ''DtlsJewelleryArchCollectionsUC
        foundRows = dt.Select("SchType = 'AL' and SchName='DtlsJewelleryArchCollectionsUC'", "")
        ' Same six-column pattern as the vehicles grid: Value at columns 0 and 5, Text between.
        i = 0
        For Each dr As DataRow In foundRows
            If i >= sprDtlsJewelleryArchCollectionsUC_Sheet1.RowCount - 1 Then sprDtlsJewelleryArchCollectionsUC_Sheet1.RowCount += 1
            sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 0).Value = dr("SchCol1").ToString()
            sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 1).Text = dr("SchCol2").ToString()
            sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 2).Text = dr("SchCol3").ToString()
            sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 4).Text = dr("SchCol5").ToString()
            sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 5).Value = dr("SchCol6").ToString()
            i = i + 1
        Next

        ''DtlsLiabilitiesUC
        foundRows = dt.Select("SchType = 'AL' and SchName='DtlsLiabilitiesUC'", "")
        ' Copies SchCol1 to SchCol8 with the same Value columns as the UC loans and advances grid.
        i = 0
        For Each dr As DataRow In foundRows
            If i >= sprDtlsLiabilitiesUC_Sheet1.RowCount - 1 Then sprDtlsLiabilitiesUC_Sheet1.RowCount += 1
            sprDtlsLiabilitiesUC_Sheet1.Cells(i, 0).Text = dr("SchCol1").ToString()
            sprDtlsLiabilitiesUC_Sheet1.Cells(i, 1).Value = dr("SchCol2").ToString()
            sprDtlsLiabilitiesUC_Sheet1.Cells(i, 2).Value = dr("SchCol3").ToString()
            sprDtlsLiabilitiesUC_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprDtlsLiabilitiesUC_Sheet1.Cells(i, 4).Text = dr("SchCol5").ToString()
            sprDtlsLiabilitiesUC_Sheet1.Cells(i, 5).Value = dr("SchCol6").ToString()
            sprDtlsLiabilitiesUC_Sheet1.Cells(i, 6).Value = dr("SchCol7").ToString()
            sprDtlsLiabilitiesUC_Sheet1.Cells(i, 7).Value = dr("SchCol8").ToString()

            i = i + 1
        Next

        ''DtlsBldLandResHouseSU
        foundRows = dt.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseSU'", "")
        ' The SU residential grid reads seven columns, two more than its UC counterpart, with
        ' columns 4 to 6 set through Value.
        i = 0
        For Each dr As DataRow In foundRows
            If i >= sprDtlsBldLandResHouseSU_Sheet1.RowCount - 1 Then sprDtlsBldLandResHouseSU_Sheet1.RowCount += 1
            sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 0).Text = dr("SchCol1").ToString()
            sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 1).Text = dr("SchCol2").ToString()
            sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 2).Text = dr("SchCol3").ToString()
            sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 4).Value = dr("SchCol5").ToString()
            sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 5).Value = dr("SchCol6").ToString()
            sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 6).Value = dr("SchCol7").ToString()
            i = i + 1
        Next

        ''DtlsBldLandNotResHouseSU
        foundRows = dt.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseSU'", "")
        ' Like the SU residential grid, except that column 6 is set as text rather than through
        ' Value.
        i = 0
        For Each dr As DataRow In foundRows
            If i >= sprDtlsBldLandNotResHouseSU_Sheet1.RowCount - 1 Then sprDtlsBldLandNotResHouseSU_Sheet1.RowCount += 1
            sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 0).Text = dr("SchCol1").ToString()
            sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 1).Text = dr("SchCol2").ToString()
            sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 2).Text = dr("SchCol3").ToString()
            sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 4).Value = dr("SchCol5").ToString()
            sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 5).Value = dr("SchCol6").ToString()
            sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 6).Text = dr("SchCol7").ToString()
            i = i + 1
        Next

        ''DtlsLoansAdvancesSU
        foundRows = dt.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesSU'", "")
        ' Nine columns; only column 5 is set through Value.
        i = 0
        For Each dr As DataRow In foundRows
            If i >= sprDtlsLoansAdvancesSU_Sheet1.RowCount - 1 Then sprDtlsLoansAdvancesSU_Sheet1.RowCount += 1
            sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 0).Text = dr("SchCol1").ToString()
            sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 1).Text = dr("SchCol2").ToString()
            sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 2).Text = dr("SchCol3").ToString()
            sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 4).Text = dr("SchCol5").ToString()
            sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 5).Value = dr("SchCol6").ToString()
            sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 6).Text = dr("SchCol7").ToString()
            sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 7).Text = dr("SchCol8").ToString()
            sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 8).Text = dr("SchCol9").ToString()
            i = i + 1
        Next


        ''DtlsCapitalContributionSU
        foundRows = dt.Select("SchType = 'AL' and SchName='DtlsCapitalContributionSU'", "")
        ' Mirrors the UC capital contribution mapping column for column, picked out by the SU
        ' name.
        i = 0
        For Each dr As DataRow In foundRows
            If i >= sprDtlsCapitalContributionSU_Sheet1.RowCount - 1 Then sprDtlsCapitalContributionSU_Sheet1.RowCount += 1
            sprDtlsCapitalContributionSU_Sheet1.Cells(i, 0).Text = dr("SchCol1").ToString()
            sprDtlsCapitalContributionSU_Sheet1.Cells(i, 1).Value = dr("SchCol2").ToString()
            sprDtlsCapitalContributionSU_Sheet1.Cells(i, 2).Value = dr("SchCol3").ToString()
            sprDtlsCapitalContributionSU_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprDtlsCapitalContributionSU_Sheet1.Cells(i, 4).Text = dr("SchCol5").ToString()
            sprDtlsCapitalContributionSU_Sheet1.Cells(i, 5).Value = dr("SchCol6").ToString()
            sprDtlsCapitalContributionSU_Sheet1.Cells(i, 6).Value = dr("SchCol7").ToString()

            i = i + 1
        Next

        ''DtlsAcqustSharesSecuritiesSU
        foundRows = dt.Select("SchType = 'AL' and SchName='DtlsAcqustSharesSecuritiesSU'", "")
        ' Ten columns, with Value on columns 2 and 7 and Text on the rest.
        i = 0
        For Each dr As DataRow In foundRows
            If i >= sprDtlsAcqustSharesSecuritiesSU_Sheet1.RowCount - 1 Then sprDtlsAcqustSharesSecuritiesSU_Sheet1.RowCount += 1
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 0).Text = dr("SchCol1").ToString()
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 1).Text = dr("SchCol2").ToString()
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 2).Value = dr("SchCol3").ToString()
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 4).Text = dr("SchCol5").ToString()
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 5).Text = dr("SchCol6").ToString()
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 6).Text = dr("SchCol7").ToString()
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 7).Value = dr("SchCol8").ToString()
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 8).Text = dr("SchCol9").ToString()
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 9).Text = dr("SchCol10").ToString()
            i = i + 1
        Next

        ''DtlsVehiclestransportSU
        foundRows = dt.Select("SchType = 'AL' and SchName='DtlsVehiclestransportSU'", "")
        ' Eight columns. Columns 0 to 5 follow the UC vehicles pattern, then column 6 uses Value
        ' and column 7 uses Text.
        i = 0
        For Each dr As DataRow In foundRows
            If i >= sprDtlsVehiclestransportSU_Sheet1.RowCount - 1 Then sprDtlsVehiclestransportSU_Sheet1.RowCount += 1
            sprDtlsVehiclestransportSU_Sheet1.Cells(i, 0).Value = dr("SchCol1").ToString()
            sprDtlsVehiclestransportSU_Sheet1.Cells(i, 1).Text = dr("SchCol2").ToString()
            sprDtlsVehiclestransportSU_Sheet1.Cells(i, 2).Text = dr("SchCol3").ToString()
            sprDtlsVehiclestransportSU_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprDtlsVehiclestransportSU_Sheet1.Cells(i, 4).Text = dr("SchCol5").ToString()
            sprDtlsVehiclestransportSU_Sheet1.Cells(i, 5).Value = dr("SchCol6").ToString()
            sprDtlsVehiclestransportSU_Sheet1.Cells(i, 6).Value = dr("SchCol7").ToString()
            sprDtlsVehiclestransportSU_Sheet1.Cells(i, 7).Text = dr("SchCol8").ToString()
            i = i + 1
        Next

        ''DtlsJewelleryAcquiredSU
        foundRows = dt.Select("SchType = 'AL' and SchName='DtlsJewelleryAcquiredSU'", "")
        ' Eight columns, with Value on 0, 4 and 5 and Text on the others.
        i = 0
        For Each dr As DataRow In foundRows
            If i >= sprDtlsJewelleryAcquiredSU_Sheet1.RowCount - 1 Then sprDtlsJewelleryAcquiredSU_Sheet1.RowCount += 1
            sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 0).Value = dr("SchCol1").ToString()
            sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 1).Text = dr("SchCol2").ToString()
            sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 2).Text = dr("SchCol3").ToString()
            sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 4).Value = dr("SchCol5").ToString()
            sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 5).Value = dr("SchCol6").ToString()
            sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 6).Text = dr("SchCol7").ToString()
            sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 7).Text = dr("SchCol8").ToString()
            i = i + 1
        Next

        ''DtlsArchaeologicalCollctSU
        foundRows = dt.Select("SchType = 'AL' and SchName='DtlsArchaeologicalCollctSU'", "")
        ' Nine columns, with Value on 0, 5 and 6 and Text on the others.
        i = 0
        For Each dr As DataRow In foundRows
            If i >= sprDtlsArchaeologicalCollctSU_Sheet1.RowCount - 1 Then sprDtlsArchaeologicalCollctSU_Sheet1.RowCount += 1
            sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 0).Value = dr("SchCol1").ToString()
            sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 1).Text = dr("SchCol2").ToString()
            sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 2).Text = dr("SchCol3").ToString()
            sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 4).Text = dr("SchCol5").ToString()
            sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 5).Value = dr("SchCol6").ToString()
            sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 6).Value = dr("SchCol7").ToString()
            sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 7).Text = dr("SchCol8").ToString()
            sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 8).Text = dr("SchCol9").ToString()
            i = i + 1
        Next

        ''DtlsLiabilitiesSU
        foundRows = dt.Select("SchType = 'AL' and SchName='DtlsLiabilitiesSU'", "")
        ' The last section. After it the sub returns without clearing or resizing any grid, so
        ' each grid stays at the size its own growth test reached.
        i = 0
        For Each dr As DataRow In foundRows
            If i >= sprDtlsLiabilitiesSU_Sheet1.RowCount - 1 Then sprDtlsLiabilitiesSU_Sheet1.RowCount += 1
            sprDtlsLiabilitiesSU_Sheet1.Cells(i, 0).Text = dr("SchCol1").ToString()
            sprDtlsLiabilitiesSU_Sheet1.Cells(i, 1).Value = dr("SchCol2").ToString()
            sprDtlsLiabilitiesSU_Sheet1.Cells(i, 2).Value = dr("SchCol3").ToString()
            sprDtlsLiabilitiesSU_Sheet1.Cells(i, 3).Text = dr("SchCol4").ToString()
            sprDtlsLiabilitiesSU_Sheet1.Cells(i, 4).Text = dr("SchCol5").ToString()
            sprDtlsLiabilitiesSU_Sheet1.Cells(i, 5).Value = dr("SchCol6").ToString()
            sprDtlsLiabilitiesSU_Sheet1.Cells(i, 6).Value = dr("SchCol7").ToString()
            sprDtlsLiabilitiesSU_Sheet1.Cells(i, 7).Value = dr("SchCol8").ToString()
            i = i + 1
        Next

    End Sub
#End Region


End Class
