' Rebuilds the form's in-memory table dtScheduleSH_AL from the spread grids on this form when Save
' is clicked. Each grid's rows become table rows tagged with the assessee number, the AY string, a
' schedule type of "SH" or "AL", and a SchName naming the source grid. Grid columns map by
' position onto SchCol1, SchCol2 and so on. Each cell is read as its display Text, its raw Value,
' or its Value passed through Val. Whatever reads dtScheduleSH_AL afterwards finds the rows in the
' order the loops run, and SchName tells the grids apart.
Imports FarPoint.Win.Spread
Partial Public Class frmITR6_Oth
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Empties the shared table, then runs one loop per grid in a fixed order. The table ends up
    ''' holding only what the grids show at the moment of the click, followed by a confirmation box.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click

        ' Clearing first makes each save replace the previous contents. Without it, clicking Save
        ' twice would append a second copy of every row, and any reader grouping by SchName would
        ' see duplicates.
        dtScheduleSH_AL.Clear()
        Dim dr As DataRow
        ' i is a Short and is reused by every loop, so each grid's row index must fit in 16 bits;
        ' one DataRow variable is likewise recycled, pointing at a fresh row on each pass.
        Dim i As Short

        ' Rows 0 through NonEmptyRowCount - 1 are copied; a grid whose count is 0 makes the loop
        ' body never run and adds nothing. Every later loop follows this same shape, differing
        ' only in grid, SchType, SchName and how many cells are mapped.
        For i = 0 To sprDtlsSHEndPreviousYearUC_Sheet1.NonEmptyRowCount - 1
            ' NewRow gives a detached row carrying the table's schema. Every column name assigned
            ' below, up to SchCol14 further down, must exist in dtScheduleSH_AL, or the DataRow
            ' indexer throws before the row is added.
            dr = dtScheduleSH_AL.NewRow

            ' The assessee number is stored as text, so the AssesseeNo column receives a string
            ' form of the integer, e.g. 42 becomes "42".
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            ' SchType splits the rows into two families: the first six loops write "SH" and all
            ' the later ones write "AL".
            dr("SchType") = "SH"
            ' SchName is the only field identifying which grid a row came from. Two grids with the
            ' same column count share the same SchColN slots, so a reader must filter on this
            ' value to interpret the columns.
            dr("SchName") = "DtlsSHEndPreviousYearUC"
            ' Text copies the cell's formatted display string, while the next two lines copy the
            ' underlying Value object unchanged. The choice per column decides whether SchColN
            ' receives a string or whatever type the cell holds.
            dr("SchCol1") = sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 0).Text
            dr("SchCol2") = sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 1).Value
            dr("SchCol3") = sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 2).Value
            dr("SchCol4") = sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 3).Text
            dr("SchCol5") = sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 4).Text
            dr("SchCol6") = sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 5).Text
            dr("SchCol7") = sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 6).Value
            dr("SchCol8") = sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 7).Value
            dr("SchCol9") = sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 8).Value
            dr("SchCol10") = sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 9).Value
            ' The row joins the table only after all its fields are set. If an assignment above
            ' throws, that row is never added, but rows from earlier iterations stay in the table.
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Maps the second grid with exactly the same ten-column layout and Text/Value choices as
        ' the first. Only the SchName tag differs, and that tag is what keeps these rows
        ' distinguishable in the shared table.
        For i = 0 To sprDtlsEquityShareEndPrvYr_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "SH"
            dr("SchName") = "DtlsEquityShareEndPrvYr"
            dr("SchCol1") = sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 0).Text
            dr("SchCol2") = sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 1).Value
            dr("SchCol3") = sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 2).Value
            dr("SchCol4") = sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 3).Text
            dr("SchCol5") = sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 4).Text
            dr("SchCol6") = sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 5).Text
            dr("SchCol7") = sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 6).Value
            dr("SchCol8") = sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 7).Value
            dr("SchCol9") = sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 8).Value
            dr("SchCol10") = sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 9).Value
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Twelve columns are copied here, more than the first two grids. Cells 5 to 8 and 10 go
        ' through Value, while cells 8, 9 and 11 are taken as Text, so SchCol9, SchCol10 and
        ' SchCol12 hold display strings for this SchName.
        For i = 0 To sprSHDtlsAnyTimePrevYearUC_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "SH"
            dr("SchName") = "SHDtlsAnyTimePrevYearUC"
            dr("SchCol1") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 0).Text
            dr("SchCol2") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 1).Value
            dr("SchCol3") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 2).Value
            dr("SchCol4") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 3).Text
            dr("SchCol5") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 4).Text
            dr("SchCol6") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 5).Value
            dr("SchCol7") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 6).Value
            dr("SchCol8") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 7).Value
            dr("SchCol9") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 8).Text
            dr("SchCol10") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 9).Text
            dr("SchCol11") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 10).Value
            dr("SchCol12") = sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 11).Text
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Same first six columns as the "DtlsSHEndPreviousYearUC" grid, but cells 6 to 10 go
        ' through Val, so SchCol7 to SchCol11 always receive a Double rather than the raw cell
        ' object.
        For i = 0 To sprDtlsSHEndPreviousYearSU_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "SH"
            dr("SchName") = "DtlsSHEndPreviousYearSU"
            dr("SchCol1") = sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 0).Text
            dr("SchCol2") = sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 1).Value
            dr("SchCol3") = sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 2).Value
            dr("SchCol4") = sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 3).Text
            dr("SchCol5") = sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 4).Text
            dr("SchCol6") = sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 5).Text
            ' Val turns the cell value into a Double. Text beginning with a number is read up to
            ' the first character Val cannot parse, so "1,000" yields 1, and text with no leading
            ' number yields 0.
            dr("SchCol7") = Val(sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 6).Value)
            dr("SchCol8") = Val(sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 7).Value)
            dr("SchCol9") = Val(sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 8).Value)
            dr("SchCol10") = Val(sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 9).Value)
            dr("SchCol11") = Val(sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 10).Value)
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Identical in shape to the previous loop: ten mapped cells with Val applied to cells 6 to
        ' 10. The grid and the SchName "DtlsShareAppMoneyAlltEndPrvYr" are what differ.
        For i = 0 To sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "SH"
            dr("SchName") = "DtlsShareAppMoneyAlltEndPrvYr"
            dr("SchCol1") = sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 0).Text
            dr("SchCol2") = sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 1).Value
            dr("SchCol3") = sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 2).Value
            dr("SchCol4") = sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 3).Text
            dr("SchCol5") = sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 4).Text
            dr("SchCol6") = sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 5).Text
            dr("SchCol7") = Val(sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 6).Value)
            dr("SchCol8") = Val(sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 7).Value)
            dr("SchCol9") = Val(sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 8).Value)
            dr("SchCol10") = Val(sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 9).Value)
            dr("SchCol11") = Val(sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 10).Value)
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Twelve columns. Val is applied to cells 5 to 8 only; cell 10 keeps its raw Value, and
        ' cells 9 and 11 are copied as Text. SchCol6 to SchCol9 are therefore numeric while the
        ' trailing columns are not.
        For i = 0 To sprSHDtlsAnyTimePrevYearSU_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "SH"
            dr("SchName") = "SHDtlsAnyTimePrevYearSU"
            dr("SchCol1") = sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 0).Text
            dr("SchCol2") = sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 1).Value
            dr("SchCol3") = sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 2).Value
            dr("SchCol4") = sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 3).Text
            dr("SchCol5") = sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 4).Text
            dr("SchCol6") = Val(sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 5).Value)
            dr("SchCol7") = Val(sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 6).Value)
            dr("SchCol8") = Val(sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 7).Value)
            dr("SchCol9") = Val(sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 8).Value)
            dr("SchCol10") = sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 9).Text
            dr("SchCol11") = sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 10).Value
            dr("SchCol12") = sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 11).Text
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' First of the "AL" loops. This grid fills just five columns, so SchCol6 onward are left
        ' as the new row's defaults for these rows. Only cell 3 is coerced with Val.
        For i = 0 To sprDtlsBldLandResHouseUC_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            ' From here to the end, every row carries SchType "AL", even though the rows share the
            ' table with the "SH" rows written above.
            dr("SchType") = "AL"
            dr("SchName") = "DtlsBldLandResHouseUC"
            dr("SchCol1") = sprDtlsBldLandResHouseUC_Sheet1.Cells(i, 0).Text
            dr("SchCol2") = sprDtlsBldLandResHouseUC_Sheet1.Cells(i, 1).Text
            dr("SchCol3") = sprDtlsBldLandResHouseUC_Sheet1.Cells(i, 2).Text
            dr("SchCol4") = Val(sprDtlsBldLandResHouseUC_Sheet1.Cells(i, 3).Value)
            dr("SchCol5") = sprDtlsBldLandResHouseUC_Sheet1.Cells(i, 4).Value
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Same five-column mapping as the previous grid; only the source grid and SchName change.
        For i = 0 To sprDtlsBldLandNotResHouseUC_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "AL"
            dr("SchName") = "DtlsBldLandNotResHouseUC"
            dr("SchCol1") = sprDtlsBldLandNotResHouseUC_Sheet1.Cells(i, 0).Text
            dr("SchCol2") = sprDtlsBldLandNotResHouseUC_Sheet1.Cells(i, 1).Text
            dr("SchCol3") = sprDtlsBldLandNotResHouseUC_Sheet1.Cells(i, 2).Text
            dr("SchCol4") = Val(sprDtlsBldLandNotResHouseUC_Sheet1.Cells(i, 3).Value)
            dr("SchCol5") = sprDtlsBldLandNotResHouseUC_Sheet1.Cells(i, 4).Value
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Unlike the other grids, this one's first cell goes through Val, so SchCol1 is numeric
        ' here. Cells 1, 4, 7, 10 and 11 keep their raw Value, and the rest are coerced to Double.
        For i = 0 To sprDtlsListedEquitySharesUC_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "AL"
            dr("SchName") = "DtlsListedEquitySharesUC"
            dr("SchCol1") = Val(sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 0).Value)
            dr("SchCol2") = sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 1).Value
            dr("SchCol3") = Val(sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 2).Value)
            dr("SchCol4") = Val(sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 3).Value)
            dr("SchCol5") = sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 4).Value
            dr("SchCol6") = Val(sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 5).Value)
            dr("SchCol7") = Val(sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 6).Value)
            dr("SchCol8") = sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 7).Value
            dr("SchCol9") = Val(sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 8).Value)
            dr("SchCol10") = Val(sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 9).Value)
            dr("SchCol11") = sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 10).Value
            dr("SchCol12") = sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 11).Value
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Thirteen columns. The first two cells and cell 5 are copied as display Text; every other
        ' cell goes through Val. SchCol13 must therefore exist in the table.
        For i = 0 To sprDtlsUnListedEquitySharesUC_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "AL"
            dr("SchName") = "DtlsUnListedEquitySharesUC"
            dr("SchCol1") = sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 0).Text
            dr("SchCol2") = sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 1).Text
            dr("SchCol3") = Val(sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 2).Value)
            dr("SchCol4") = Val(sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 3).Value)
            dr("SchCol5") = Val(sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 4).Value)
            dr("SchCol6") = sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 5).Text
            dr("SchCol7") = Val(sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 6).Value)
            dr("SchCol8") = Val(sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 7).Value)
            dr("SchCol9") = Val(sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 8).Value)
            dr("SchCol10") = Val(sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 9).Value)
            dr("SchCol11") = Val(sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 10).Value)
            dr("SchCol12") = Val(sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 11).Value)
            dr("SchCol13") = Val(sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 12).Value)
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Fourteen columns, the widest mapping in the method, so the table needs SchCol1 through
        ' SchCol14. Cells 0 and 2 keep their raw Value, cells 1 and 6 are Text, and cells 3 to 5
        ' and 7 to 13 are coerced with Val.
        For i = 0 To sprDtlsOtherSecuritiesUC_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "AL"
            dr("SchName") = "DtlsOtherSecuritiesUC"
            dr("SchCol1") = sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 0).Value
            dr("SchCol2") = sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 1).Text
            dr("SchCol3") = sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 2).Value
            dr("SchCol4") = Val(sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 3).Value)
            dr("SchCol5") = Val(sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 4).Value)
            dr("SchCol6") = Val(sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 5).Value)
            dr("SchCol7") = sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 6).Text
            dr("SchCol8") = Val(sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 7).Value)
            dr("SchCol9") = Val(sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 8).Value)
            dr("SchCol10") = Val(sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 9).Value)
            dr("SchCol11") = Val(sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 10).Value)
            dr("SchCol12") = Val(sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 11).Value)
            dr("SchCol13") = Val(sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 12).Value)
            dr("SchCol14") = Val(sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 13).Value)
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Seven columns: two Text cells followed by five numeric cells through Val. A blank
        ' numeric cell therefore lands as 0, not as an empty value.
        For i = 0 To sprDtlsCapitalContributionOthEntityUC_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "AL"
            dr("SchName") = "DtlsCapitalContributionOthEntityUC"
            dr("SchCol1") = sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 0).Text
            dr("SchCol2") = sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 1).Text
            dr("SchCol3") = Val(sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 2).Value)
            dr("SchCol4") = Val(sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 3).Value)
            dr("SchCol5") = Val(sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 4).Value)
            dr("SchCol6") = Val(sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 5).Value)
            dr("SchCol7") = Val(sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 6).Value)
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Eight columns, with the same pattern of two leading Text cells and Val on the remaining
        ' six.
        For i = 0 To sprDtlsLoansAdvancesUC_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "AL"
            dr("SchName") = "DtlsLoansAdvancesUC"
            dr("SchCol1") = sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 0).Text
            dr("SchCol2") = sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 1).Text
            dr("SchCol3") = Val(sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 2).Value)
            dr("SchCol4") = Val(sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 3).Value)
            dr("SchCol5") = Val(sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 4).Value)
            dr("SchCol6") = Val(sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 5).Value)
            dr("SchCol7") = Val(sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 6).Value)
            dr("SchCol8") = Val(sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 7).Value)
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Six columns, with a mix of raw Value (cells 0 and 5), Text (cells 1, 2 and 4) and Val
        ' for cell 3 only.
        For i = 0 To sprDtlsVehiclestransportUC_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "AL"
            dr("SchName") = "DtlsVehiclestransportUC"
            dr("SchCol1") = sprDtlsVehiclestransportUC_Sheet1.Cells(i, 0).Value
            dr("SchCol2") = sprDtlsVehiclestransportUC_Sheet1.Cells(i, 1).Text
            dr("SchCol3") = sprDtlsVehiclestransportUC_Sheet1.Cells(i, 2).Text
            dr("SchCol4") = Val(sprDtlsVehiclestransportUC_Sheet1.Cells(i, 3).Value)
            dr("SchCol5") = sprDtlsVehiclestransportUC_Sheet1.Cells(i, 4).Text
            dr("SchCol6") = sprDtlsVehiclestransportUC_Sheet1.Cells(i, 5).Value
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Six columns like the vehicles grid above, but cells 2 and 3 both go through Val, so
        ' SchCol3 and SchCol4 are numeric for this SchName.
        For i = 0 To sprDtlsJewelleryArchCollectionsUC_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "AL"
            dr("SchName") = "DtlsJewelleryArchCollectionsUC"
            dr("SchCol1") = sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 0).Value
            dr("SchCol2") = sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 1).Text
            dr("SchCol3") = Val(sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 2).Value)
            dr("SchCol4") = Val(sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 3).Value)
            dr("SchCol5") = sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 4).Text
            dr("SchCol6") = sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 5).Value
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Same eight-column layout as "DtlsLoansAdvancesUC": two Text cells, then Val on cells 2
        ' to 7.
        For i = 0 To sprDtlsLiabilitiesUC_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "AL"
            dr("SchName") = "DtlsLiabilitiesUC"
            dr("SchCol1") = sprDtlsLiabilitiesUC_Sheet1.Cells(i, 0).Text
            dr("SchCol2") = sprDtlsLiabilitiesUC_Sheet1.Cells(i, 1).Text
            dr("SchCol3") = Val(sprDtlsLiabilitiesUC_Sheet1.Cells(i, 2).Value)
            dr("SchCol4") = Val(sprDtlsLiabilitiesUC_Sheet1.Cells(i, 3).Value)
            dr("SchCol5") = Val(sprDtlsLiabilitiesUC_Sheet1.Cells(i, 4).Value)
            dr("SchCol6") = Val(sprDtlsLiabilitiesUC_Sheet1.Cells(i, 5).Value)
            dr("SchCol7") = Val(sprDtlsLiabilitiesUC_Sheet1.Cells(i, 6).Value)
            dr("SchCol8") = Val(sprDtlsLiabilitiesUC_Sheet1.Cells(i, 7).Value)
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Seven columns. This extends the five-column "DtlsBldLandResHouseUC" layout with a raw
        ' Value in SchCol6 and a Text cell in SchCol7.
        For i = 0 To sprDtlsBldLandResHouseSU_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "AL"
            dr("SchName") = "DtlsBldLandResHouseSU"
            dr("SchCol1") = sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 0).Text
            dr("SchCol2") = sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 1).Text
            dr("SchCol3") = sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 2).Text
            dr("SchCol4") = Val(sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 3).Value)
            dr("SchCol5") = sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 4).Value
            dr("SchCol6") = sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 5).Value
            dr("SchCol7") = sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 6).Text
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Same seven-column mapping as the previous loop; only the grid and SchName differ.
        For i = 0 To sprDtlsBldLandNotResHouseSU_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "AL"
            dr("SchName") = "DtlsBldLandNotResHouseSU"
            dr("SchCol1") = sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 0).Text
            dr("SchCol2") = sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 1).Text
            dr("SchCol3") = sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 2).Text
            dr("SchCol4") = Val(sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 3).Value)
            dr("SchCol5") = sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 4).Value
            dr("SchCol6") = sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 5).Value
            dr("SchCol7") = sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 6).Text
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Nine columns. Cells 3, 4, 7 and 8 go through Val, cell 5 keeps its raw Value, and cells
        ' 0 to 2 and 6 are copied as Text.
        For i = 0 To sprDtlsLoansAdvancesSU_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "AL"
            dr("SchName") = "DtlsLoansAdvancesSU"
            dr("SchCol1") = sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 0).Text
            dr("SchCol2") = sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 1).Text
            dr("SchCol3") = sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 2).Text
            dr("SchCol4") = Val(sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 3).Value)
            dr("SchCol5") = Val(sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 4).Value)
            dr("SchCol6") = sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 5).Value
            dr("SchCol7") = sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 6).Text
            dr("SchCol8") = Val(sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 7).Value)
            dr("SchCol9") = Val(sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 8).Value)
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Seven columns: three Text cells, then Val on cells 3 to 6. This is one more leading Text
        ' column than the "DtlsCapitalContributionOthEntityUC" mapping.
        For i = 0 To sprDtlsCapitalContributionSU_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "AL"
            dr("SchName") = "DtlsCapitalContributionSU"
            dr("SchCol1") = sprDtlsCapitalContributionSU_Sheet1.Cells(i, 0).Text
            dr("SchCol2") = sprDtlsCapitalContributionSU_Sheet1.Cells(i, 1).Text
            dr("SchCol3") = sprDtlsCapitalContributionSU_Sheet1.Cells(i, 2).Text
            dr("SchCol4") = Val(sprDtlsCapitalContributionSU_Sheet1.Cells(i, 3).Value)
            dr("SchCol5") = Val(sprDtlsCapitalContributionSU_Sheet1.Cells(i, 4).Value)
            dr("SchCol6") = Val(sprDtlsCapitalContributionSU_Sheet1.Cells(i, 5).Value)
            dr("SchCol7") = Val(sprDtlsCapitalContributionSU_Sheet1.Cells(i, 6).Value)
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Ten columns, alternating kinds. Val applies only to cells 4, 5 and 9; cells 2 and 7 keep
        ' their raw Value; the remaining cells are Text.
        For i = 0 To sprDtlsAcqustSharesSecuritiesSU_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "AL"
            dr("SchName") = "DtlsAcqustSharesSecuritiesSU"
            dr("SchCol1") = sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 0).Text
            dr("SchCol2") = sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 1).Text
            dr("SchCol3") = sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 2).Value
            dr("SchCol4") = sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 3).Text
            dr("SchCol5") = Val(sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 4).Value)
            dr("SchCol6") = Val(sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 5).Value)
            dr("SchCol7") = sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 6).Text
            dr("SchCol8") = sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 7).Value
            dr("SchCol9") = sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 8).Text
            dr("SchCol10") = Val(sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 9).Value)
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Eight columns, extending the "DtlsVehiclestransportUC" layout with SchCol7 as a raw
        ' Value and SchCol8 as Text.
        For i = 0 To sprDtlsVehiclestransportSU_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "AL"
            dr("SchName") = "DtlsVehiclestransportSU"
            dr("SchCol1") = sprDtlsVehiclestransportSU_Sheet1.Cells(i, 0).Value
            dr("SchCol2") = sprDtlsVehiclestransportSU_Sheet1.Cells(i, 1).Text
            dr("SchCol3") = sprDtlsVehiclestransportSU_Sheet1.Cells(i, 2).Text
            dr("SchCol4") = Val(sprDtlsVehiclestransportSU_Sheet1.Cells(i, 3).Value)
            dr("SchCol5") = sprDtlsVehiclestransportSU_Sheet1.Cells(i, 4).Text
            dr("SchCol6") = sprDtlsVehiclestransportSU_Sheet1.Cells(i, 5).Value
            dr("SchCol7") = sprDtlsVehiclestransportSU_Sheet1.Cells(i, 6).Value
            dr("SchCol8") = sprDtlsVehiclestransportSU_Sheet1.Cells(i, 7).Text
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        'SCHEDULE AL 4. JL - JEWELLERY, ARCHAEOLOGICAL COLLECTIONS, DRAWINGS, PAINTINGS, SCULPTURES, OR ANY OTHER WORK OF ART SU

        For i = 0 To sprDtlsJewelleryAcquiredSU_Sheet1.NonEmptyRowCount - 1
            ' Eight columns. Cell 0 keeps its raw Value, cells 1, 2 and 7 go through Val, and
            ' cells 4 and 5 are copied as raw Values.
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "AL"
            dr("SchName") = "DtlsJewelleryAcquiredSU"
            dr("SchCol1") = sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 0).Value
            dr("SchCol2") = Val(sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 1).Value)
            dr("SchCol3") = Val(sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 2).Value)
            dr("SchCol4") = sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 3).Text
            dr("SchCol5") = sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 4).Value
            dr("SchCol6") = sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 5).Value
            dr("SchCol7") = sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 6).Text
            dr("SchCol8") = Val(sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 7).Value)
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Nine columns, with Val on cells 2, 3 and 8, raw Value on cells 0, 5 and 6, and Text on
        ' the rest.
        For i = 0 To sprDtlsArchaeologicalCollctSU_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "AL"
            dr("SchName") = "DtlsArchaeologicalCollctSU"
            dr("SchCol1") = sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 0).Value
            dr("SchCol2") = sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 1).Text
            dr("SchCol3") = Val(sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 2).Value)
            dr("SchCol4") = Val(sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 3).Value)
            dr("SchCol5") = sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 4).Text
            dr("SchCol6") = sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 5).Value
            dr("SchCol7") = sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 6).Value
            dr("SchCol8") = sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 7).Text
            dr("SchCol9") = Val(sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 8).Value)
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Last grid copied; it repeats the eight-column liabilities mapping, with two Text cells
        ' and Val on cells 2 to 7.
        For i = 0 To sprDtlsLiabilitiesSU_Sheet1.NonEmptyRowCount - 1
            dr = dtScheduleSH_AL.NewRow

            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            dr("SchType") = "AL"
            dr("SchName") = "DtlsLiabilitiesSU"
            dr("SchCol1") = sprDtlsLiabilitiesSU_Sheet1.Cells(i, 0).Text
            dr("SchCol2") = sprDtlsLiabilitiesSU_Sheet1.Cells(i, 1).Text
            dr("SchCol3") = Val(sprDtlsLiabilitiesSU_Sheet1.Cells(i, 2).Value)
            dr("SchCol4") = Val(sprDtlsLiabilitiesSU_Sheet1.Cells(i, 3).Value)
            dr("SchCol5") = Val(sprDtlsLiabilitiesSU_Sheet1.Cells(i, 4).Value)
            dr("SchCol6") = Val(sprDtlsLiabilitiesSU_Sheet1.Cells(i, 5).Value)
            dr("SchCol7") = Val(sprDtlsLiabilitiesSU_Sheet1.Cells(i, 6).Value)
            dr("SchCol8") = Val(sprDtlsLiabilitiesSU_Sheet1.Cells(i, 7).Value)
            dtScheduleSH_AL.Rows.Add(dr)
        Next

        ' Reached only if every loop finished without an exception. The message reports that the
        ' in-memory table was refilled; nothing else in this handler writes the rows elsewhere.
        MsgBox("Data Saved Successfully..")


    End Sub
End Class
