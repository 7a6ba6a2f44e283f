' A partial Windows Forms form whose shown handler fills its grid sheets from the in-memory table
' dtScheduleSH_AL. The handler calls SetSpreadWidth(0) first and then runs 25 blocks in a fixed
' sequence: 6 select SchType 'SH' and 19 select SchType 'AL'. Each block picks rows by a literal
' SchName and writes them to the sheet named spr plus that SchName plus _Sheet1. All blocks share
' one result array and one row counter; the array is replaced and the counter is reset at the
' start of each block. The table must already hold its rows, and every target sheet must be laid
' out with enough columns before the handler runs, because the blocks index columns directly.
Partial Class frmITR6_Oth
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handler with the Form Load signature. It reads only dtScheduleSH_AL and writes only cell
    ''' contents and RowCount. Running it a second time rewrites the same rows from row 0 instead of
    ''' appending, but rows beyond the matched count keep whatever they already held.
    ''' </summary>
    Private Sub frmITR6_Oth_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Runs once with argument 0 before any sheet is resized or filled. Keep it first if the
        ' blocks below are reordered.
        SetSpreadWidth(0)

        ' One DataRow array is reused by all 25 blocks. Each Select replaces it whole, so its name
        ' only describes the first query.
        Dim rowSHEndPreviousYearUC() As DataRow
        ' Row index within the current sheet, shared by every block and set back to 0 before each
        ' new sheet. As a Short it tops out at 32767, so with VB's default overflow checking a
        ' block matching more rows than that would throw on the increment.
        Dim i As Short = 0
        ' Select returns only rows whose SchType and SchName both equal these literals, compared
        ' under the table's CaseSensitive setting. When nothing matches, the array is empty, the
        ' loop body never runs, and the sheet keeps its existing rows and size.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearUC'", "")
        ' Rows are placed in the order Select returns them, so row k of the result lands on sheet
        ' row k.
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            ' Grows the sheet one row at a time so a blank row stays below the last filled one.
            ' With a 3-row sheet and 3 matches, i = 0 and 1 pass untouched; at i = 2 the test 2 >=
            ' 2 raises RowCount to 4. A sheet starting with 0 rows gets exactly one row per match
            ' and no spare, since 0 >= -1 already adds the row being filled.
            If i >= sprDtlsSHEndPreviousYearUC_Sheet1.RowCount - 1 Then
                sprDtlsSHEndPreviousYearUC_Sheet1.RowCount += 1
            End If
            ' Sheet column j takes field SchCol(j+1), so SchCol1 goes to column 0 and SchCol10 to
            ' column 9. The table must contain every SchCol field a block names, or the DataRow
            ' indexer throws an ArgumentException. ToString turns a DBNull field into an empty
            ' string, so a missing value gives a blank cell rather than an error.
            sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 0).Text = RowEP("SchCol1").ToString
            ' Columns 1 and 2 are assigned through Value while the others use Text. Both receive
            ' the same string, but they are separate cell properties, so keep each column's choice
            ' when editing a block.
            sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 1).Value = RowEP("SchCol2").ToString
            sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 2).Value = RowEP("SchCol3").ToString
            sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 4).Text = RowEP("SchCol5").ToString
            sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 5).Text = RowEP("SchCol6").ToString
            sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 6).Text = RowEP("SchCol7").ToString
            sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 7).Text = RowEP("SchCol8").ToString
            sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 8).Text = RowEP("SchCol9").ToString
            sprDtlsSHEndPreviousYearUC_Sheet1.Cells(i, 9).Text = RowEP("SchCol10").ToString
            ' Advancing after the writes keeps i equal to the number of rows already placed, which
            ' is what the growth test compares against RowCount.
            i += 1
        Next

        ' Second SH block. It uses the same ten-column layout as the first, with SchCol2 and
        ' SchCol3 again set through Value.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsEquityShareEndPrvYr'", "")
        ' This reset is required. Without it, this block would start writing where the previous
        ' sheet stopped, leaving its top rows blank and growing the sheet needlessly.
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprDtlsEquityShareEndPrvYr_Sheet1.RowCount - 1 Then
                sprDtlsEquityShareEndPrvYr_Sheet1.RowCount += 1
            End If
            sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 0).Text = RowEP("SchCol1").ToString
            sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 1).Value = RowEP("SchCol2").ToString
            sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 2).Value = RowEP("SchCol3").ToString
            sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 4).Text = RowEP("SchCol5").ToString
            sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 5).Text = RowEP("SchCol6").ToString
            sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 6).Text = RowEP("SchCol7").ToString
            sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 7).Text = RowEP("SchCol8").ToString
            sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 8).Text = RowEP("SchCol9").ToString
            sprDtlsEquityShareEndPrvYr_Sheet1.Cells(i, 9).Text = RowEP("SchCol10").ToString
            i += 1
        Next

        ' Twelve-column SH block. Beyond the ten columns of the previous two blocks, SchCol11
        ' lands in column 10 through Value and SchCol12 in column 11 through Text, so this sheet
        ' needs at least 12 columns.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearUC'", "")
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount - 1 Then
                sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount += 1
            End If
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 0).Text = RowEP("SchCol1").ToString
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 1).Value = RowEP("SchCol2").ToString
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 2).Value = RowEP("SchCol3").ToString
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 4).Text = RowEP("SchCol5").ToString
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 5).Text = RowEP("SchCol6").ToString
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 6).Text = RowEP("SchCol7").ToString
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 7).Text = RowEP("SchCol8").ToString
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 8).Text = RowEP("SchCol9").ToString
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 9).Text = RowEP("SchCol10").ToString
            ' Column 10 uses Value here even though columns 3 to 9 use Text. SchCol11 and SchCol12
            ' are fields the ten-column blocks above never read.
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 10).Value = RowEP("SchCol11").ToString
            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells(i, 11).Text = RowEP("SchCol12").ToString
            i += 1
        Next

        ' Eleven columns, 0 to 10. Only columns 1 and 2 use Value; column 10 goes through Text
        ' here, unlike in the twelve-column blocks.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearSU'", "")
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprDtlsSHEndPreviousYearSU_Sheet1.RowCount - 1 Then
                sprDtlsSHEndPreviousYearSU_Sheet1.RowCount += 1
            End If
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 0).Text = RowEP("SchCol1").ToString
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 1).Value = RowEP("SchCol2").ToString
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 2).Value = RowEP("SchCol3").ToString
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 4).Text = RowEP("SchCol5").ToString
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 5).Text = RowEP("SchCol6").ToString
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 6).Text = RowEP("SchCol7").ToString
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 7).Text = RowEP("SchCol8").ToString
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 8).Text = RowEP("SchCol9").ToString
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 9).Text = RowEP("SchCol10").ToString
            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(i, 10).Text = RowEP("SchCol11").ToString
            i += 1
        Next
        ' Same eleven-column mapping as the block above, with Value on columns 1 and 2 only.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsShareAppMoneyAlltEndPrvYr'", "")
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.RowCount - 1 Then
                sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.RowCount += 1
            End If
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 0).Text = RowEP("SchCol1").ToString
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 1).Value = RowEP("SchCol2").ToString
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 2).Value = RowEP("SchCol3").ToString
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 4).Text = RowEP("SchCol5").ToString
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 5).Text = RowEP("SchCol6").ToString
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 6).Text = RowEP("SchCol7").ToString
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 7).Text = RowEP("SchCol8").ToString
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 8).Text = RowEP("SchCol9").ToString
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 9).Text = RowEP("SchCol10").ToString
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(i, 10).Text = RowEP("SchCol11").ToString
            i += 1
        Next

        ' Mirrors the twelve-column SHDtlsAnyTimePrevYearUC block, with Value on columns 1, 2 and
        ' 10. It is the last of the 6 SH selections before the AL ones begin.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearSU'", "")
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprSHDtlsAnyTimePrevYearSU_Sheet1.RowCount - 1 Then
                sprSHDtlsAnyTimePrevYearSU_Sheet1.RowCount += 1
            End If
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 0).Text = RowEP("SchCol1").ToString
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 1).Value = RowEP("SchCol2").ToString
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 2).Value = RowEP("SchCol3").ToString
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 4).Text = RowEP("SchCol5").ToString
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 5).Text = RowEP("SchCol6").ToString
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 6).Text = RowEP("SchCol7").ToString
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 7).Text = RowEP("SchCol8").ToString
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 8).Text = RowEP("SchCol9").ToString
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 9).Text = RowEP("SchCol10").ToString
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 10).Value = RowEP("SchCol11").ToString
            sprSHDtlsAnyTimePrevYearSU_Sheet1.Cells(i, 11).Text = RowEP("SchCol12").ToString
            i += 1
        Next


        ' First of the 19 AL blocks, where the filter switches from SchType 'SH' to 'AL'. This
        ' sheet needs only five columns: the first four are set via Text and SchCol5 goes to
        ' column 4 via Value.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseUC'", "")

        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            ' Same growth rule as every block. Only RowCount changes; the sheet's column count is
            ' never touched, so the layout must already provide columns 0 to 4.
            If i >= sprDtlsBldLandResHouseUC_Sheet1.RowCount - 1 Then
                sprDtlsBldLandResHouseUC_Sheet1.RowCount += 1
            End If
            sprDtlsBldLandResHouseUC_Sheet1.Cells(i, 0).Text = RowEP("SchCol1").ToString
            sprDtlsBldLandResHouseUC_Sheet1.Cells(i, 1).Text = RowEP("SchCol2").ToString
            sprDtlsBldLandResHouseUC_Sheet1.Cells(i, 2).Text = RowEP("SchCol3").ToString
            sprDtlsBldLandResHouseUC_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsBldLandResHouseUC_Sheet1.Cells(i, 4).Value = RowEP("SchCol5").ToString
            i += 1
        Next
        ' Same five-column layout as the DtlsBldLandResHouseUC block above; only the SchName
        ' literal and the target sheet differ.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseUC'", "")
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprDtlsBldLandNotResHouseUC_Sheet1.RowCount - 1 Then
                sprDtlsBldLandNotResHouseUC_Sheet1.RowCount += 1
            End If
            sprDtlsBldLandNotResHouseUC_Sheet1.Cells(i, 0).Text = RowEP("SchCol1").ToString
            sprDtlsBldLandNotResHouseUC_Sheet1.Cells(i, 1).Text = RowEP("SchCol2").ToString
            sprDtlsBldLandNotResHouseUC_Sheet1.Cells(i, 2).Text = RowEP("SchCol3").ToString
            sprDtlsBldLandNotResHouseUC_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsBldLandNotResHouseUC_Sheet1.Cells(i, 4).Value = RowEP("SchCol5").ToString
            i += 1
        Next

        ' Twelve columns in a repeating pattern: Value on columns 1, 4, 7 and 10, Text elsewhere.
        ' That makes SchCol2, SchCol5, SchCol8 and SchCol11 the fields written through Value.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsListedEquitySharesUC'", "")
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprDtlsListedEquitySharesUC_Sheet1.RowCount - 1 Then
                sprDtlsListedEquitySharesUC_Sheet1.RowCount += 1
            End If
            sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 0).Text = RowEP("SchCol1").ToString
            sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 1).Value = RowEP("SchCol2").ToString
            sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 2).Text = RowEP("SchCol3").ToString
            sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 4).Value = RowEP("SchCol5").ToString
            sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 5).Text = RowEP("SchCol6").ToString
            sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 6).Text = RowEP("SchCol7").ToString
            sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 7).Value = RowEP("SchCol8").ToString
            sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 8).Text = RowEP("SchCol9").ToString
            sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 9).Text = RowEP("SchCol10").ToString
            sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 10).Value = RowEP("SchCol11").ToString
            sprDtlsListedEquitySharesUC_Sheet1.Cells(i, 11).Text = RowEP("SchCol12").ToString
            i += 1
        Next
        ' Thirteen columns, every one written through Text; no column in this block uses Value.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsUnListedEquitySharesUC'", "")
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprDtlsUnListedEquitySharesUC_Sheet1.RowCount - 1 Then
                sprDtlsUnListedEquitySharesUC_Sheet1.RowCount += 1
            End If
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 0).Text = RowEP("SchCol1").ToString
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 1).Text = RowEP("SchCol2").ToString
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 2).Text = RowEP("SchCol3").ToString
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 4).Text = RowEP("SchCol5").ToString
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 5).Text = RowEP("SchCol6").ToString
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 6).Text = RowEP("SchCol7").ToString
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 7).Text = RowEP("SchCol8").ToString
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 8).Text = RowEP("SchCol9").ToString
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 9).Text = RowEP("SchCol10").ToString
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 10).Text = RowEP("SchCol11").ToString
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 11).Text = RowEP("SchCol12").ToString
            ' Column 12 is the highest index in this block, so the sheet must be laid out with at
            ' least 13 columns for SchCol13 to have a place.
            sprDtlsUnListedEquitySharesUC_Sheet1.Cells(i, 12).Text = RowEP("SchCol13").ToString
            i += 1
        Next
        ' Fourteen columns, the widest block. Unlike most blocks, column 0 takes SchCol1 through
        ' Value, and so does column 2.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsOtherSecuritiesUC'", "")
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprDtlsOtherSecuritiesUC_Sheet1.RowCount - 1 Then
                sprDtlsOtherSecuritiesUC_Sheet1.RowCount += 1
            End If
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 0).Value = RowEP("SchCol1").ToString
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 1).Text = RowEP("SchCol2").ToString
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 2).Value = RowEP("SchCol3").ToString
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 4).Text = RowEP("SchCol5").ToString
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 5).Text = RowEP("SchCol6").ToString
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 6).Text = RowEP("SchCol7").ToString
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 7).Text = RowEP("SchCol8").ToString
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 8).Text = RowEP("SchCol9").ToString
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 9).Text = RowEP("SchCol10").ToString
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 10).Text = RowEP("SchCol11").ToString
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 11).Text = RowEP("SchCol12").ToString
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 12).Text = RowEP("SchCol13").ToString
            ' SchCol14 is the highest field any block reads, so dtScheduleSH_AL needs at least the
            ' fields SchCol1 to SchCol14.
            sprDtlsOtherSecuritiesUC_Sheet1.Cells(i, 13).Text = RowEP("SchCol14").ToString
            i += 1
        Next

        ' Seven columns with Value on 1, 2, 5 and 6. The DtlsCapitalContributionSU block further
        ' down uses the same mapping.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionOthEntityUC'", "")
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprDtlsCapitalContributionOthEntityUC_Sheet1.RowCount - 1 Then
                sprDtlsCapitalContributionOthEntityUC_Sheet1.RowCount += 1
            End If
            sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 0).Text = RowEP("SchCol1").ToString
            sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 1).Value = RowEP("SchCol2").ToString
            sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 2).Value = RowEP("SchCol3").ToString
            sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 4).Text = RowEP("SchCol5").ToString
            sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 5).Value = RowEP("SchCol6").ToString
            sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(i, 6).Value = RowEP("SchCol7").ToString
            i += 1
        Next

        ' Eight columns, with Value on 1 and 2 and on the last three, 5 to 7. The
        ' DtlsLiabilitiesUC and DtlsLiabilitiesSU blocks below use the same mapping.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesUC'", "")
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprDtlsLoansAdvancesUC_Sheet1.RowCount - 1 Then
                sprDtlsLoansAdvancesUC_Sheet1.RowCount += 1
            End If
            sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 0).Text = RowEP("SchCol1").ToString
            sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 1).Value = RowEP("SchCol2").ToString
            sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 2).Value = RowEP("SchCol3").ToString
            sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 4).Text = RowEP("SchCol5").ToString
            sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 5).Value = RowEP("SchCol6").ToString
            sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 6).Value = RowEP("SchCol7").ToString
            sprDtlsLoansAdvancesUC_Sheet1.Cells(i, 7).Value = RowEP("SchCol8").ToString
            i += 1
        Next

        ' Six columns with Value at both ends, columns 0 and 5. The DtlsJewelleryArchCollectionsUC
        ' block next uses the same pattern.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportUC'", "")
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprDtlsVehiclestransportUC_Sheet1.RowCount - 1 Then
                sprDtlsVehiclestransportUC_Sheet1.RowCount += 1
            End If
            sprDtlsVehiclestransportUC_Sheet1.Cells(i, 0).Value = RowEP("SchCol1").ToString
            sprDtlsVehiclestransportUC_Sheet1.Cells(i, 1).Text = RowEP("SchCol2").ToString
            sprDtlsVehiclestransportUC_Sheet1.Cells(i, 2).Text = RowEP("SchCol3").ToString
            sprDtlsVehiclestransportUC_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsVehiclestransportUC_Sheet1.Cells(i, 4).Text = RowEP("SchCol5").ToString
            sprDtlsVehiclestransportUC_Sheet1.Cells(i, 5).Value = RowEP("SchCol6").ToString
            i += 1
        Next

        ' Same six-column mapping as the DtlsVehiclestransportUC block above: Value on columns 0
        ' and 5, Text on 1 to 4.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryArchCollectionsUC'", "")
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprDtlsJewelleryArchCollectionsUC_Sheet1.RowCount - 1 Then
                sprDtlsJewelleryArchCollectionsUC_Sheet1.RowCount += 1
            End If
            sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 0).Value = RowEP("SchCol1").ToString
            sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 1).Text = RowEP("SchCol2").ToString
            sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 2).Text = RowEP("SchCol3").ToString
            sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 4).Text = RowEP("SchCol5").ToString
            sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(i, 5).Value = RowEP("SchCol6").ToString
            i += 1
        Next

        ' Eight columns matching the DtlsLoansAdvancesUC layout, with Value on 1, 2, 5, 6 and 7.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesUC'", "")
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprDtlsLiabilitiesUC_Sheet1.RowCount - 1 Then
                sprDtlsLiabilitiesUC_Sheet1.RowCount += 1
            End If
            sprDtlsLiabilitiesUC_Sheet1.Cells(i, 0).Text = RowEP("SchCol1").ToString
            sprDtlsLiabilitiesUC_Sheet1.Cells(i, 1).Value = RowEP("SchCol2").ToString
            sprDtlsLiabilitiesUC_Sheet1.Cells(i, 2).Value = RowEP("SchCol3").ToString
            sprDtlsLiabilitiesUC_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsLiabilitiesUC_Sheet1.Cells(i, 4).Text = RowEP("SchCol5").ToString
            sprDtlsLiabilitiesUC_Sheet1.Cells(i, 5).Value = RowEP("SchCol6").ToString
            sprDtlsLiabilitiesUC_Sheet1.Cells(i, 6).Value = RowEP("SchCol7").ToString
            sprDtlsLiabilitiesUC_Sheet1.Cells(i, 7).Value = RowEP("SchCol8").ToString
            i += 1
        Next

        ' Seven columns: the first four via Text and the last three, 4 to 6, via Value. This
        ' extends the five-column DtlsBldLandResHouseUC layout by two more Value columns.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseSU'", "")
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprDtlsBldLandResHouseSU_Sheet1.RowCount - 1 Then
                sprDtlsBldLandResHouseSU_Sheet1.RowCount += 1
            End If
            sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 0).Text = RowEP("SchCol1").ToString
            sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 1).Text = RowEP("SchCol2").ToString
            sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 2).Text = RowEP("SchCol3").ToString
            sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 4).Value = RowEP("SchCol5").ToString
            sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 5).Value = RowEP("SchCol6").ToString
            sprDtlsBldLandResHouseSU_Sheet1.Cells(i, 6).Value = RowEP("SchCol7").ToString
            i += 1
        Next

        ' Seven columns like the block above, but column 6 goes through Text, so only columns 4
        ' and 5 use Value.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseSU'", "")
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprDtlsBldLandNotResHouseSU_Sheet1.RowCount - 1 Then
                sprDtlsBldLandNotResHouseSU_Sheet1.RowCount += 1
            End If
            sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 0).Text = RowEP("SchCol1").ToString
            sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 1).Text = RowEP("SchCol2").ToString
            sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 2).Text = RowEP("SchCol3").ToString
            sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 4).Value = RowEP("SchCol5").ToString
            sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 5).Value = RowEP("SchCol6").ToString
            sprDtlsBldLandNotResHouseSU_Sheet1.Cells(i, 6).Text = RowEP("SchCol7").ToString
            i += 1
        Next

        ' Nine columns, all Text except column 5. This differs from the eight-column
        ' DtlsLoansAdvancesUC layout, so the two sheets cannot share one column mapping.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesSU'", "")
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprDtlsLoansAdvancesSU_Sheet1.RowCount - 1 Then
                sprDtlsLoansAdvancesSU_Sheet1.RowCount += 1
            End If
            sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 0).Text = RowEP("SchCol1").ToString
            sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 1).Text = RowEP("SchCol2").ToString
            sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 2).Text = RowEP("SchCol3").ToString
            sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 4).Text = RowEP("SchCol5").ToString
            sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 5).Value = RowEP("SchCol6").ToString
            sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 6).Text = RowEP("SchCol7").ToString
            sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 7).Text = RowEP("SchCol8").ToString
            sprDtlsLoansAdvancesSU_Sheet1.Cells(i, 8).Text = RowEP("SchCol9").ToString
            i += 1
        Next

        ' Same seven-column mapping as DtlsCapitalContributionOthEntityUC, with Value on 1, 2, 5
        ' and 6.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionSU'", "")
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprDtlsCapitalContributionSU_Sheet1.RowCount - 1 Then
                sprDtlsCapitalContributionSU_Sheet1.RowCount += 1
            End If
            sprDtlsCapitalContributionSU_Sheet1.Cells(i, 0).Text = RowEP("SchCol1").ToString
            sprDtlsCapitalContributionSU_Sheet1.Cells(i, 1).Value = RowEP("SchCol2").ToString
            sprDtlsCapitalContributionSU_Sheet1.Cells(i, 2).Value = RowEP("SchCol3").ToString
            sprDtlsCapitalContributionSU_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsCapitalContributionSU_Sheet1.Cells(i, 4).Text = RowEP("SchCol5").ToString
            sprDtlsCapitalContributionSU_Sheet1.Cells(i, 5).Value = RowEP("SchCol6").ToString
            sprDtlsCapitalContributionSU_Sheet1.Cells(i, 6).Value = RowEP("SchCol7").ToString
            i += 1
        Next
        ' Ten columns, with Value only on columns 2 and 7, which receive SchCol3 and SchCol8.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsAcqustSharesSecuritiesSU'", "")
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprDtlsAcqustSharesSecuritiesSU_Sheet1.RowCount - 1 Then
                sprDtlsAcqustSharesSecuritiesSU_Sheet1.RowCount += 1
            End If
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 0).Text = RowEP("SchCol1").ToString
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 1).Text = RowEP("SchCol2").ToString
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 2).Value = RowEP("SchCol3").ToString
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 4).Text = RowEP("SchCol5").ToString
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 5).Text = RowEP("SchCol6").ToString
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 6).Text = RowEP("SchCol7").ToString
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 7).Value = RowEP("SchCol8").ToString
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 8).Text = RowEP("SchCol9").ToString
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(i, 9).Text = RowEP("SchCol10").ToString
            i += 1
        Next

        ' Eight columns. It extends the six-column DtlsVehiclestransportUC pattern, with Value on
        ' 0, 5 and 6 and Text on column 7.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportSU'", "")
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprDtlsVehiclestransportSU_Sheet1.RowCount - 1 Then
                sprDtlsVehiclestransportSU_Sheet1.RowCount += 1
            End If
            sprDtlsVehiclestransportSU_Sheet1.Cells(i, 0).Value = RowEP("SchCol1").ToString
            sprDtlsVehiclestransportSU_Sheet1.Cells(i, 1).Text = RowEP("SchCol2").ToString
            sprDtlsVehiclestransportSU_Sheet1.Cells(i, 2).Text = RowEP("SchCol3").ToString
            sprDtlsVehiclestransportSU_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsVehiclestransportSU_Sheet1.Cells(i, 4).Text = RowEP("SchCol5").ToString
            sprDtlsVehiclestransportSU_Sheet1.Cells(i, 5).Value = RowEP("SchCol6").ToString
            sprDtlsVehiclestransportSU_Sheet1.Cells(i, 6).Value = RowEP("SchCol7").ToString
            sprDtlsVehiclestransportSU_Sheet1.Cells(i, 7).Text = RowEP("SchCol8").ToString
            i += 1
        Next

        'Jewelleryy Acquired 
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryAcquiredSU'", "")
        ' Reset before filling the DtlsJewelleryAcquiredSU sheet. It has eight columns, with Value
        ' on 0, 4 and 5 and Text elsewhere.
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprDtlsJewelleryAcquiredSU_Sheet1.RowCount - 1 Then
                sprDtlsJewelleryAcquiredSU_Sheet1.RowCount += 1
            End If
            sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 0).Value = RowEP("SchCol1").ToString
            sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 1).Text = RowEP("SchCol2").ToString
            sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 2).Text = RowEP("SchCol3").ToString
            sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 4).Value = RowEP("SchCol5").ToString
            sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 5).Value = RowEP("SchCol6").ToString
            sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 6).Text = RowEP("SchCol7").ToString
            sprDtlsJewelleryAcquiredSU_Sheet1.Cells(i, 7).Text = RowEP("SchCol8").ToString
            i += 1
        Next

        'Archaeological Collections
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsArchaeologicalCollctSU'", "")
        ' Reset for the DtlsArchaeologicalCollctSU sheet. It has nine columns, with Value on 0, 5
        ' and 6; SchCol8 and SchCol9 close the row through Text.
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprDtlsArchaeologicalCollctSU_Sheet1.RowCount - 1 Then
                sprDtlsArchaeologicalCollctSU_Sheet1.RowCount += 1
            End If
            sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 0).Value = RowEP("SchCol1").ToString
            sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 1).Text = RowEP("SchCol2").ToString
            sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 2).Text = RowEP("SchCol3").ToString
            sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 4).Text = RowEP("SchCol5").ToString
            sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 5).Value = RowEP("SchCol6").ToString
            sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 6).Value = RowEP("SchCol7").ToString
            sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 7).Text = RowEP("SchCol8").ToString
            sprDtlsArchaeologicalCollctSU_Sheet1.Cells(i, 8).Text = RowEP("SchCol9").ToString
            i += 1
        Next
        ' Last block, using the same eight-column mapping as DtlsLiabilitiesUC. After it, each of
        ' the 25 sheets holds its matching rows and the handler does no further work on the table.
        rowSHEndPreviousYearUC = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesSU'", "")
        i = 0
        For Each RowEP As DataRow In rowSHEndPreviousYearUC
            If i >= sprDtlsLiabilitiesSU_Sheet1.RowCount - 1 Then
                sprDtlsLiabilitiesSU_Sheet1.RowCount += 1
            End If
            sprDtlsLiabilitiesSU_Sheet1.Cells(i, 0).Text = RowEP("SchCol1").ToString
            sprDtlsLiabilitiesSU_Sheet1.Cells(i, 1).Value = RowEP("SchCol2").ToString
            sprDtlsLiabilitiesSU_Sheet1.Cells(i, 2).Value = RowEP("SchCol3").ToString
            sprDtlsLiabilitiesSU_Sheet1.Cells(i, 3).Text = RowEP("SchCol4").ToString
            sprDtlsLiabilitiesSU_Sheet1.Cells(i, 4).Text = RowEP("SchCol5").ToString
            sprDtlsLiabilitiesSU_Sheet1.Cells(i, 5).Value = RowEP("SchCol6").ToString
            sprDtlsLiabilitiesSU_Sheet1.Cells(i, 6).Value = RowEP("SchCol7").ToString
            sprDtlsLiabilitiesSU_Sheet1.Cells(i, 7).Value = RowEP("SchCol8").ToString
            ' The final increment leaves i equal to the number of rows written to this last sheet;
            ' nothing reads it afterwards.
            i += 1
        Next

    End Sub

End Class
