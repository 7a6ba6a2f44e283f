' Saves every schedule grid on this form into the ScheduleSH_AL table for one assessee and
' assessment-year key. The Save handler first deletes all rows matching intAssesseeNo and strAY.
' It then fetches a table with the same filter and appends one DataRow for each filled grid row.
' Finally it passes that table, together with the select text, to Connect.UpdateDataSet. Six grids
' are written with SchType "SH" and nineteen with "AL"; each row carries a SchName naming its
' source grid, and its cells fill the generic SchCol1 to SchCol14 fields. Saving therefore
' replaces the whole set: a grid row removed before saving is not written back.
Imports System.Data.OleDb
Partial Public Class frmSchSH_AL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the delete, the fetch, twenty-five append loops and the update strictly in that order.
    ''' The key fields intAssesseeNo and strAY, and the shared StrSql, are never assigned here, so
    ''' they must already hold the current assessee and year when the button is clicked.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' The delete and the select below share one WHERE filter, so the rows written later
        ' replace exactly the set this statement targets. intAssesseeNo is placed in the text as a
        ' bare number and strAY inside quotes, so strAY must match the stored AY text exactly for
        ' old rows to be caught.
        StrSql = "Delete from ScheduleSH_AL where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Connect.RunSql(StrSql)

        ' Because this query runs right after the delete with the same filter, it serves to supply
        ' a DataTable carrying the ScheduleSH_AL columns, which the loops then fill. Every column
        ' name used below, up to SchCol14, must exist in the returned table, or DataRow.Item
        ' throws for the unknown name. StrSql keeps this select text until the final update.
        StrSql = "select * from ScheduleSH_AL where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtTable As DataTable
        dtTable = Connect.GetTable(StrSql)
        ' One Short counter serves every loop below, so each grid's last row index must fit in a
        ' Short (at most 32767), or the loop limit overflows on entry.
        Dim i As Short
        ' Each loop rebinds dtRow to a fresh NewRow before filling it, so no row object is ever
        ' added to the table twice.
        Dim dtRow As DataRow
        '----------------------------------------------
        For i = 0 To sprDtlsSHEndPreviousYearUC_Sheet1.NonEmptyRowCount - 1
            ' Each pass reads row i for i = 0 to NonEmptyRowCount - 1, so the loop relies on
            ' filled rows starting at row 0 with no gaps between them. When a grid has no filled
            ' rows, the range 0 To -1 runs zero times and that grid adds nothing. NewRow returns a
            ' detached row with the table's schema, which joins the table only at Rows.Add.
            dtRow = dtTable.NewRow
            ' AssesseeNo and AY repeat the delete filter on every inserted row, keeping each row
            ' inside the set that the next save deletes and rewrites.
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            ' SchType groups this grid with the other "SH" grids. All grids share the same generic
            ' SchCol fields, so SchName is the only field telling one grid's rows from another's.
            ' Each name string must therefore stay unique and unchanged for stored rows to be
            ' sorted back by grid.
            dtRow.Item("SchType") = "SH"
            dtRow.Item("SchName") = "DtlsSHEndPreviousYearUC"
            ' Grid column j always lands in SchCol(j+1). Text passes the cell as displayed, a
            ' string, while Value passes the cell's underlying object unchanged. In this grid,
            ' columns 0 and 3 to 5 go as text, and columns 1, 2 and 6 to 9 go as raw values.
            dtRow.Item("SchCol1") = sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 0).Text
            dtRow.Item("SchCol2") = sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 1).Value
            dtRow.Item("SchCol3") = sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 2).Value
            dtRow.Item("SchCol4") = sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 3).Text
            dtRow.Item("SchCol5") = sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 4).Text
            dtRow.Item("SchCol6") = sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 5).Text
            ' The raw Values in columns 6 to 9 are not passed through Val here, so these fields
            ' receive whatever object the cells hold, unlike the later grids that convert their
            ' amounts.
            dtRow.Item("SchCol7") = sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 6).Value
            dtRow.Item("SchCol8") = sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 7).Value
            dtRow.Item("SchCol9") = sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 8).Value
            dtRow.Item("SchCol10") = sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 9).Value
            ' Rows.Add attaches the filled row to dtTable in the Added state, alongside the rows
            ' from every earlier loop.
            dtTable.Rows.Add(dtRow)
        Next

        ' Same ten-column layout and the same Text/Value split as the first grid, told apart only
        ' by the SchName "DtlsEquityShareEndPrvYr".
        For i = 0 To sprDtlsEquityShareEndPrvYr_Sheet1.NonEmptyRowCount - 1
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "SH"
            dtRow.Item("SchName") = "DtlsEquityShareEndPrvYr"
            dtRow.Item("SchCol1") = sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 0).Text
            dtRow.Item("SchCol2") = sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 1).Value
            dtRow.Item("SchCol3") = sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 2).Value
            dtRow.Item("SchCol4") = sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 3).Text
            dtRow.Item("SchCol5") = sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 4).Text
            dtRow.Item("SchCol6") = sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 5).Text
            dtRow.Item("SchCol7") = sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 6).Value
            dtRow.Item("SchCol8") = sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 7).Value
            dtRow.Item("SchCol9") = sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 8).Value
            dtRow.Item("SchCol10") = sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 9).Value
            dtTable.Rows.Add(dtRow)
        Next

        ' Twelve columns, so SchCol11 and SchCol12 are filled here, while the ten-column grids
        ' leave them at the defaults NewRow gave. Unlike the first two grids, column 5 goes as a
        ' raw value and columns 8 and 9 go as text.
        For i = 0 To sprSHDtlsAnyTimePrevYearUC_Sheet1.NonEmptyRowCount - 1
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "SH"
            dtRow.Item("SchName") = "SHDtlsAnyTimePrevYearUC"
            dtRow.Item("SchCol1") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 0).Text
            dtRow.Item("SchCol2") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 1).Value
            dtRow.Item("SchCol3") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 2).Value
            dtRow.Item("SchCol4") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 3).Text
            dtRow.Item("SchCol5") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 4).Text
            dtRow.Item("SchCol6") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 5).Value
            dtRow.Item("SchCol7") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 6).Value
            dtRow.Item("SchCol8") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 7).Value
            dtRow.Item("SchCol9") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 8).Text
            dtRow.Item("SchCol10") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 9).Text
            ' Column 10 passes a raw Value between two text columns, so SchCol11 receives the
            ' cell's own object type rather than a string.
            dtRow.Item("SchCol11") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 10).Value
            dtRow.Item("SchCol12") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 11).Text
            dtTable.Rows.Add(dtRow)
        Next

        ' From this grid on, the amount columns pass through Val, which returns a Double read from
        ' the leading numeric characters. For example, "1 500" gives 1500 because Val skips
        ' spaces, "12,500" gives 12 because the comma ends the number, and text with no leading
        ' digits gives 0.
        For i = 0 To sprDtlsSHEndPreviousYearSU_Sheet1.NonEmptyRowCount - 1
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "SH"
            dtRow.Item("SchName") = "DtlsSHEndPreviousYearSU"
            dtRow.Item("SchCol1") = sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 0).Text
            dtRow.Item("SchCol2") = sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 1).Value
            dtRow.Item("SchCol3") = sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 2).Value
            dtRow.Item("SchCol4") = sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 3).Text
            dtRow.Item("SchCol5") = sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 4).Text
            dtRow.Item("SchCol6") = sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 5).Text
            ' Columns 6 to 10 become Doubles through Val, so an entry that is not a number is
            ' stored as 0 rather than as text.
            dtRow.Item("SchCol7") = Val(sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 6).Value)
            dtRow.Item("SchCol8") = Val(sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 7).Value)
            dtRow.Item("SchCol9") = Val(sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 8).Value)
            dtRow.Item("SchCol10") = Val(sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 9).Value)
            dtRow.Item("SchCol11") = Val(sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 10).Value)
            dtTable.Rows.Add(dtRow)
        Next

        ' Mirrors the preceding eleven-column layout under its own SchName: columns 0 and 3 to 5
        ' go as text, columns 1 and 2 as raw values, and columns 6 to 10 as Val amounts.
        For i = 0 To sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.NonEmptyRowCount - 1
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "SH"
            dtRow.Item("SchName") = "DtlsShareAppMoneyAlltEndPrvYr"
            dtRow.Item("SchCol1") = sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 0).Text
            dtRow.Item("SchCol2") = sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 1).Value
            dtRow.Item("SchCol3") = sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 2).Value
            dtRow.Item("SchCol4") = sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 3).Text
            dtRow.Item("SchCol5") = sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 4).Text
            dtRow.Item("SchCol6") = sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 5).Text
            dtRow.Item("SchCol7") = Val(sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 6).Value)
            dtRow.Item("SchCol8") = Val(sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 7).Value)
            dtRow.Item("SchCol9") = Val(sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 8).Value)
            dtRow.Item("SchCol10") = Val(sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 9).Value)
            dtRow.Item("SchCol11") = Val(sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 10).Value)
            dtTable.Rows.Add(dtRow)
        Next

        ' Twelve columns with a different mix from the earlier twelve-column "SH" grid. Columns 5
        ' to 8 go through Val, columns 9 and 11 go as text, and column 10 goes as a raw value.
        For i = 0 To sprSHDtlsAnyTimePrevYearSU_Sheet1.NonEmptyRowCount - 1
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "SH"
            dtRow.Item("SchName") = "SHDtlsAnyTimePrevYearSU"
            dtRow.Item("SchCol1") = sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 0).Text
            dtRow.Item("SchCol2") = sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 1).Value
            dtRow.Item("SchCol3") = sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 2).Value
            dtRow.Item("SchCol4") = sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 3).Text
            dtRow.Item("SchCol5") = sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 4).Text
            dtRow.Item("SchCol6") = Val(sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 5).Value)
            dtRow.Item("SchCol7") = Val(sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 6).Value)
            dtRow.Item("SchCol8") = Val(sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 7).Value)
            dtRow.Item("SchCol9") = Val(sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 8).Value)
            dtRow.Item("SchCol10") = sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 9).Text
            dtRow.Item("SchCol11") = sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 10).Value
            dtRow.Item("SchCol12") = sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 11).Text
            dtTable.Rows.Add(dtRow)
        Next

        ' First of the "AL" grids, with only five columns, so SchCol6 onward keep their NewRow
        ' defaults. Columns 0 to 2 are stored as displayed text, column 3 as a Val number, and
        ' column 4 as a raw value.
        For i = 0 To sprDtlsBldLandResHouseUC_Sheet1.NonEmptyRowCount - 1
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "AL"
            dtRow.Item("SchName") = "DtlsBldLandResHouseUC"
            dtRow.Item("SchCol1") = sprDtlsBldLandResHouseUC_Sheet1.Cells(i, 0).Text
            dtRow.Item("SchCol2") = sprDtlsBldLandResHouseUC_Sheet1.Cells(i, 1).Text
            dtRow.Item("SchCol3") = sprDtlsBldLandResHouseUC_Sheet1.Cells(i, 2).Text
            dtRow.Item("SchCol4") = Val(sprDtlsBldLandResHouseUC_Sheet1.Cells(i, 3).Value)
            dtRow.Item("SchCol5") = sprDtlsBldLandResHouseUC_Sheet1.Cells(i, 4).Value
            dtTable.Rows.Add(dtRow)
        Next

        ' Same five-column mapping as the preceding grid, distinguished only by SchName.
        For i = 0 To sprDtlsBldLandNotResHouseUC_Sheet1.NonEmptyRowCount - 1
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "AL"
            dtRow.Item("SchName") = "DtlsBldLandNotResHouseUC"
            dtRow.Item("SchCol1") = sprDtlsBldLandNotResHouseUC_Sheet1.Cells(i, 0).Text
            dtRow.Item("SchCol2") = sprDtlsBldLandNotResHouseUC_Sheet1.Cells(i, 1).Text
            dtRow.Item("SchCol3") = sprDtlsBldLandNotResHouseUC_Sheet1.Cells(i, 2).Text
            dtRow.Item("SchCol4") = Val(sprDtlsBldLandNotResHouseUC_Sheet1.Cells(i, 3).Value)
            dtRow.Item("SchCol5") = sprDtlsBldLandNotResHouseUC_Sheet1.Cells(i, 4).Value
            dtTable.Rows.Add(dtRow)
        Next
        '----------------------------------------------
        ' Table Added For Asset 
        '----------------------------------------------
        For i = 0 To sprDtlsListedEquitySharesUC_Sheet1.NonEmptyRowCount - 1
            ' Most columns here go through Val, but columns 1, 4, 7, 10 and 11 pass raw Values, so
            ' those fields keep whatever type the grid cell holds. Column 0 also passes through
            ' Val, so a non-numeric entry there is stored as 0.
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "AL"
            dtRow.Item("SchName") = "DtlsListedEquitySharesUC"
            dtRow.Item("SchCol1") = Val(sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 0).Value)
            dtRow.Item("SchCol2") = sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 1).Value
            dtRow.Item("SchCol3") = Val(sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 2).Value)
            dtRow.Item("SchCol4") = Val(sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 3).Value)
            dtRow.Item("SchCol5") = sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 4).Value
            dtRow.Item("SchCol6") = Val(sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 5).Value)
            dtRow.Item("SchCol7") = Val(sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 6).Value)
            dtRow.Item("SchCol8") = sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 7).Value
            dtRow.Item("SchCol9") = Val(sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 8).Value)
            dtRow.Item("SchCol10") = Val(sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 9).Value)
            dtRow.Item("SchCol11") = sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 10).Value
            dtRow.Item("SchCol12") = sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 11).Value
            dtTable.Rows.Add(dtRow)
        Next

        ' Thirteen columns: only 0, 1 and 5 go as text, and the other ten become Val numbers,
        ' which fills SchCol13.
        For i = 0 To sprDtlsUnListedEquitySharesUC_Sheet1.NonEmptyRowCount - 1
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "AL"
            dtRow.Item("SchName") = "DtlsUnListedEquitySharesUC"
            dtRow.Item("SchCol1") = sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 0).Text
            dtRow.Item("SchCol2") = sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 1).Text
            dtRow.Item("SchCol3") = Val(sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 2).Value)
            dtRow.Item("SchCol4") = Val(sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 3).Value)
            dtRow.Item("SchCol5") = Val(sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 4).Value)
            dtRow.Item("SchCol6") = sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 5).Text
            dtRow.Item("SchCol7") = Val(sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 6).Value)
            dtRow.Item("SchCol8") = Val(sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 7).Value)
            dtRow.Item("SchCol9") = Val(sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 8).Value)
            dtRow.Item("SchCol10") = Val(sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 9).Value)
            dtRow.Item("SchCol11") = Val(sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 10).Value)
            dtRow.Item("SchCol12") = Val(sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 11).Value)
            dtRow.Item("SchCol13") = Val(sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 12).Value)
            dtTable.Rows.Add(dtRow)

        Next

        ' Widest grid, with fourteen columns, and the only one that reaches SchCol14. The fetched
        ' table must carry that field for this loop to run. Columns 0 and 2 go as raw values,
        ' columns 1 and 6 as text, and the rest through Val.
        For i = 0 To sprDtlsOtherSecuritiesUC_Sheet1.NonEmptyRowCount - 1
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "AL"
            dtRow.Item("SchName") = "DtlsOtherSecuritiesUC"
            dtRow.Item("SchCol1") = sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 0).Value
            dtRow.Item("SchCol2") = sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 1).Text
            dtRow.Item("SchCol3") = sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 2).Value
            dtRow.Item("SchCol4") = Val(sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 3).Value)
            dtRow.Item("SchCol5") = Val(sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 4).Value)
            dtRow.Item("SchCol6") = Val(sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 5).Value)
            dtRow.Item("SchCol7") = sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 6).Text
            dtRow.Item("SchCol8") = Val(sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 7).Value)
            dtRow.Item("SchCol9") = Val(sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 8).Value)
            dtRow.Item("SchCol10") = Val(sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 9).Value)
            dtRow.Item("SchCol11") = Val(sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 10).Value)
            dtRow.Item("SchCol12") = Val(sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 11).Value)
            dtRow.Item("SchCol13") = Val(sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 12).Value)
            dtRow.Item("SchCol14") = Val(sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 13).Value)
            dtTable.Rows.Add(dtRow)
        Next

        ' Seven columns: two text fields followed by five Val amounts, so any of columns 2 to 6
        ' left blank or non-numeric is stored as 0.
        For i = 0 To sprDtlsCapitalContributionOthEntityUC_Sheet1.NonEmptyRowCount - 1
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "AL"
            dtRow.Item("SchName") = "DtlsCapitalContributionOthEntityUC"
            dtRow.Item("SchCol1") = sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 0).Text
            dtRow.Item("SchCol2") = sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 1).Text
            dtRow.Item("SchCol3") = Val(sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 2).Value)
            dtRow.Item("SchCol4") = Val(sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 3).Value)
            dtRow.Item("SchCol5") = Val(sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 4).Value)
            dtRow.Item("SchCol6") = Val(sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 5).Value)
            dtRow.Item("SchCol7") = Val(sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 6).Value)
            dtTable.Rows.Add(dtRow)
        Next


        ' Eight columns with the same pattern as the preceding grid, two text fields then Val
        ' amounts, here for columns 2 to 7.
        For i = 0 To sprDtlsLoansAdvancesUC_Sheet1.NonEmptyRowCount - 1
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "AL"
            dtRow.Item("SchName") = "DtlsLoansAdvancesUC"
            dtRow.Item("SchCol1") = sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 0).Text
            dtRow.Item("SchCol2") = sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 1).Text
            dtRow.Item("SchCol3") = Val(sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 2).Value)
            dtRow.Item("SchCol4") = Val(sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 3).Value)
            dtRow.Item("SchCol5") = Val(sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 4).Value)
            dtRow.Item("SchCol6") = Val(sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 5).Value)
            dtRow.Item("SchCol7") = Val(sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 6).Value)
            dtRow.Item("SchCol8") = Val(sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 7).Value)
            dtTable.Rows.Add(dtRow)
        Next

        ' Six columns: column 0 passes a raw Value, columns 1, 2 and 4 go as text, column 3 as a
        ' Val amount, and column 5 as a raw value.
        For i = 0 To sprDtlsVehiclestransportUC_Sheet1.NonEmptyRowCount - 1
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "AL"
            dtRow.Item("SchName") = "DtlsVehiclestransportUC"
            dtRow.Item("SchCol1") = sprDtlsVehiclestransportUC_Sheet1.Cells(i, 0).Value
            dtRow.Item("SchCol2") = sprDtlsVehiclestransportUC_Sheet1.Cells(i, 1).Text
            dtRow.Item("SchCol3") = sprDtlsVehiclestransportUC_Sheet1.Cells(i, 2).Text
            dtRow.Item("SchCol4") = Val(sprDtlsVehiclestransportUC_Sheet1.Cells(i, 3).Value)
            dtRow.Item("SchCol5") = sprDtlsVehiclestransportUC_Sheet1.Cells(i, 4).Text
            dtRow.Item("SchCol6") = sprDtlsVehiclestransportUC_Sheet1.Cells(i, 5).Value
            dtTable.Rows.Add(dtRow)
        Next
        ' Same six-column shape as the preceding grid, except column 2 also goes through Val, so
        ' both columns 2 and 3 are numeric.
        For i = 0 To sprDtlsJewelleryArchCollectionsUC_Sheet1.NonEmptyRowCount - 1
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "AL"
            dtRow.Item("SchName") = "DtlsJewelleryArchCollectionsUC"
            dtRow.Item("SchCol1") = sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 0).Value
            dtRow.Item("SchCol2") = sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 1).Text
            dtRow.Item("SchCol3") = Val(sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 2).Value)
            dtRow.Item("SchCol4") = Val(sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 3).Value)
            dtRow.Item("SchCol5") = sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 4).Text
            dtRow.Item("SchCol6") = sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 5).Value
            dtTable.Rows.Add(dtRow)
        Next
        '----------------------------------------------
        ' Table Added For Liabilities 
        '----------------------------------------------
        For i = 0 To sprDtlsLiabilitiesUC_Sheet1.NonEmptyRowCount - 1
            ' Eight columns: two text fields then six Val amounts. The liabilities grid at the end
            ' of the handler repeats this exact layout under a different SchName.
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "AL"
            dtRow.Item("SchName") = "DtlsLiabilitiesUC"
            dtRow.Item("SchCol1") = sprDtlsLiabilitiesUC_Sheet1.Cells(i, 0).Text
            dtRow.Item("SchCol2") = sprDtlsLiabilitiesUC_Sheet1.Cells(i, 1).Text
            dtRow.Item("SchCol3") = Val(sprDtlsLiabilitiesUC_Sheet1.Cells(i, 2).Value)
            dtRow.Item("SchCol4") = Val(sprDtlsLiabilitiesUC_Sheet1.Cells(i, 3).Value)
            dtRow.Item("SchCol5") = Val(sprDtlsLiabilitiesUC_Sheet1.Cells(i, 4).Value)
            dtRow.Item("SchCol6") = Val(sprDtlsLiabilitiesUC_Sheet1.Cells(i, 5).Value)
            dtRow.Item("SchCol7") = Val(sprDtlsLiabilitiesUC_Sheet1.Cells(i, 6).Value)
            dtRow.Item("SchCol8") = Val(sprDtlsLiabilitiesUC_Sheet1.Cells(i, 7).Value)
            dtTable.Rows.Add(dtRow)
        Next


        ' Seven columns: the first five match the five-column land grids, then column 5 adds a raw
        ' value and column 6 adds a text field.
        For i = 0 To sprDtlsBldLandResHouseSU_Sheet1.NonEmptyRowCount - 1
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "AL"
            dtRow.Item("SchName") = "DtlsBldLandResHouseSU"
            dtRow.Item("SchCol1") = sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 0).Text
            dtRow.Item("SchCol2") = sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 1).Text
            dtRow.Item("SchCol3") = sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 2).Text
            dtRow.Item("SchCol4") = Val(sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 3).Value)
            dtRow.Item("SchCol5") = sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 4).Value
            dtRow.Item("SchCol6") = sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 5).Value
            dtRow.Item("SchCol7") = sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 6).Text
            dtTable.Rows.Add(dtRow)
        Next

        ' Same seven-column mapping as the preceding grid, distinguished only by SchName.
        For i = 0 To sprDtlsBldLandNotResHouseSU_Sheet1.NonEmptyRowCount - 1
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "AL"
            dtRow.Item("SchName") = "DtlsBldLandNotResHouseSU"
            dtRow.Item("SchCol1") = sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 0).Text
            dtRow.Item("SchCol2") = sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 1).Text
            dtRow.Item("SchCol3") = sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 2).Text
            dtRow.Item("SchCol4") = Val(sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 3).Value)
            dtRow.Item("SchCol5") = sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 4).Value
            dtRow.Item("SchCol6") = sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 5).Value
            dtRow.Item("SchCol7") = sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 6).Text
            dtTable.Rows.Add(dtRow)
        Next


        ' Nine columns, with columns 0 to 2 as text. Val is applied to columns 3, 4, 7 and 8,
        ' while column 5 passes a raw value and column 6 goes as text.
        For i = 0 To sprDtlsLoansAdvancesSU_Sheet1.NonEmptyRowCount - 1
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "AL"
            dtRow.Item("SchName") = "DtlsLoansAdvancesSU"
            dtRow.Item("SchCol1") = sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 0).Text
            dtRow.Item("SchCol2") = sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 1).Text
            dtRow.Item("SchCol3") = sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 2).Text
            dtRow.Item("SchCol4") = Val(sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 3).Value)
            dtRow.Item("SchCol5") = Val(sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 4).Value)
            dtRow.Item("SchCol6") = sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 5).Value
            dtRow.Item("SchCol7") = sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 6).Text
            dtRow.Item("SchCol8") = Val(sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 7).Value)
            dtRow.Item("SchCol9") = Val(sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 8).Value)
            dtTable.Rows.Add(dtRow)
        Next

        ' Seven columns, with three leading text fields and four Val amounts in columns 3 to 6.
        For i = 0 To sprDtlsCapitalContributionSU_Sheet1.NonEmptyRowCount - 1
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "AL"
            dtRow.Item("SchName") = "DtlsCapitalContributionSU"
            dtRow.Item("SchCol1") = sprDtlsCapitalContributionSU_Sheet1.Cells(i, 0).Text
            dtRow.Item("SchCol2") = sprDtlsCapitalContributionSU_Sheet1.Cells(i, 1).Text
            dtRow.Item("SchCol3") = sprDtlsCapitalContributionSU_Sheet1.Cells(i, 2).Text
            dtRow.Item("SchCol4") = Val(sprDtlsCapitalContributionSU_Sheet1.Cells(i, 3).Value)
            dtRow.Item("SchCol5") = Val(sprDtlsCapitalContributionSU_Sheet1.Cells(i, 4).Value)
            dtRow.Item("SchCol6") = Val(sprDtlsCapitalContributionSU_Sheet1.Cells(i, 5).Value)
            dtRow.Item("SchCol7") = Val(sprDtlsCapitalContributionSU_Sheet1.Cells(i, 6).Value)
            dtTable.Rows.Add(dtRow)
        Next

        ' Ten columns that alternate kinds. Columns 0, 1, 3, 6 and 8 go as text, columns 2 and 7
        ' as raw values, and columns 4, 5 and 9 as Val numbers.
        For i = 0 To sprDtlsAcqustSharesSecuritiesSU_Sheet1.NonEmptyRowCount - 1
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "AL"
            dtRow.Item("SchName") = "DtlsAcqustSharesSecuritiesSU"
            dtRow.Item("SchCol1") = sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 0).Text
            dtRow.Item("SchCol2") = sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 1).Text
            dtRow.Item("SchCol3") = sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 2).Value
            dtRow.Item("SchCol4") = sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 3).Text
            dtRow.Item("SchCol5") = Val(sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 4).Value)
            dtRow.Item("SchCol6") = Val(sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 5).Value)
            dtRow.Item("SchCol7") = sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 6).Text
            dtRow.Item("SchCol8") = sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 7).Value
            dtRow.Item("SchCol9") = sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 8).Text
            dtRow.Item("SchCol10") = Val(sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 9).Value)
            dtTable.Rows.Add(dtRow)
        Next


        ' Eight columns. Only column 3 goes through Val; columns 0, 5 and 6 pass raw values, and
        ' the rest go as text.
        For i = 0 To sprDtlsVehiclestransportSU_Sheet1.NonEmptyRowCount - 1
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "AL"
            dtRow.Item("SchName") = "DtlsVehiclestransportSU"
            dtRow.Item("SchCol1") = sprDtlsVehiclestransportSU_Sheet1.Cells(i, 0).Value
            dtRow.Item("SchCol2") = sprDtlsVehiclestransportSU_Sheet1.Cells(i, 1).Text
            dtRow.Item("SchCol3") = sprDtlsVehiclestransportSU_Sheet1.Cells(i, 2).Text
            dtRow.Item("SchCol4") = Val(sprDtlsVehiclestransportSU_Sheet1.Cells(i, 3).Value)
            dtRow.Item("SchCol5") = sprDtlsVehiclestransportSU_Sheet1.Cells(i, 4).Text
            dtRow.Item("SchCol6") = sprDtlsVehiclestransportSU_Sheet1.Cells(i, 5).Value
            dtRow.Item("SchCol7") = sprDtlsVehiclestransportSU_Sheet1.Cells(i, 6).Value
            dtRow.Item("SchCol8") = sprDtlsVehiclestransportSU_Sheet1.Cells(i, 7).Text
            dtTable.Rows.Add(dtRow)
        Next

        ' Eight columns. Columns 1, 2 and 7 become Val numbers, columns 0, 4 and 5 stay raw
        ' values, and columns 3 and 6 go as text.
        For i = 0 To sprDtlsJewelleryAcquiredSU_Sheet1.NonEmptyRowCount - 1
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "AL"
            dtRow.Item("SchName") = "DtlsJewelleryAcquiredSU"
            dtRow.Item("SchCol1") = sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 0).Value
            dtRow.Item("SchCol2") = Val(sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 1).Value)
            dtRow.Item("SchCol3") = Val(sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 2).Value)
            dtRow.Item("SchCol4") = sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 3).Text
            dtRow.Item("SchCol5") = sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 4).Value
            dtRow.Item("SchCol6") = sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 5).Value
            dtRow.Item("SchCol7") = sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 6).Text
            dtRow.Item("SchCol8") = Val(sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 7).Value)
            dtTable.Rows.Add(dtRow)
        Next

        ' Nine columns. Val is applied to columns 2, 3 and 8, columns 0, 5 and 6 pass raw values,
        ' and columns 1, 4 and 7 go as text.
        For i = 0 To sprDtlsArchaeologicalCollctSU_Sheet1.NonEmptyRowCount - 1
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "AL"
            dtRow.Item("SchName") = "DtlsArchaeologicalCollctSU"
            dtRow.Item("SchCol1") = sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 0).Value
            dtRow.Item("SchCol2") = sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 1).Text
            dtRow.Item("SchCol3") = Val(sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 2).Value)
            dtRow.Item("SchCol4") = Val(sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 3).Value)
            dtRow.Item("SchCol5") = sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 4).Text
            dtRow.Item("SchCol6") = sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 5).Value
            dtRow.Item("SchCol7") = sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 6).Value
            dtRow.Item("SchCol8") = sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 7).Text
            dtRow.Item("SchCol9") = Val(sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 8).Value)
            dtTable.Rows.Add(dtRow)
        Next
        '----------------------------------------------
        ' Table Added For Liabilities 
        '----------------------------------------------
        For i = 0 To sprDtlsLiabilitiesSU_Sheet1.NonEmptyRowCount - 1
            ' Last grid, with the same eight-column layout as the earlier liabilities grid: two
            ' text fields then six Val amounts, under its own SchName.
            dtRow = dtTable.NewRow
            dtRow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtRow.Item("AY") = strAY
            dtRow.Item("SchType") = "AL"
            dtRow.Item("SchName") = "DtlsLiabilitiesSU"
            dtRow.Item("SchCol1") = sprDtlsLiabilitiesSU_Sheet1.Cells(i, 0).Text
            dtRow.Item("SchCol2") = sprDtlsLiabilitiesSU_Sheet1.Cells(i, 1).Text
            dtRow.Item("SchCol3") = Val(sprDtlsLiabilitiesSU_Sheet1.Cells(i, 2).Value)
            dtRow.Item("SchCol4") = Val(sprDtlsLiabilitiesSU_Sheet1.Cells(i, 3).Value)
            dtRow.Item("SchCol5") = Val(sprDtlsLiabilitiesSU_Sheet1.Cells(i, 4).Value)
            dtRow.Item("SchCol6") = Val(sprDtlsLiabilitiesSU_Sheet1.Cells(i, 5).Value)
            dtRow.Item("SchCol7") = Val(sprDtlsLiabilitiesSU_Sheet1.Cells(i, 6).Value)
            dtRow.Item("SchCol8") = Val(sprDtlsLiabilitiesSU_Sheet1.Cells(i, 7).Value)
            dtTable.Rows.Add(dtRow)
        Next

        ' StrSql still holds the select text, because nothing reassigned it after the fetch. The
        ' update therefore receives the query the table came from, together with every row
        ' appended above. Assigning StrSql anywhere between the fetch and this call would change
        ' what is passed here.
        Connect.UpdateDataSet(StrSql, dtTable)
        ' Shown only after UpdateDataSet returns. This handler has no error handling, so an
        ' exception from any earlier step ends it before this point and the message is skipped.
        MsgBox("Data Saved Successfully..")

    End Sub

End Class
