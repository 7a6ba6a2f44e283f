' Loads the saved deduction and loss set-off data for one assessee and assessment year
' (intAssesseeNo, strAY) into the form's check boxes, text boxes and FarPoint spread sheets.
' LoadDeductions runs GetTable queries in a fixed order: options, brought-forward losses, manual
' current and brought-forward set-off, deductions, unabsorbed depreciation and pass-through gains.
' When the current year has no rows, it falls back to prior-year data (LoadBfFromPreviousYear,
' rows for strPrevAY) or to btnFillFromDep_Click. It then calls the recalculation routines
' CalculateTotalLoss, TotDedCal and sprDepreciation_Change. Year-dependent layouts and rules are
' chosen by comparing "YYYY-YY" year strings as text, and a single error handler logs any failure
' and skips the rest of the load.
Imports WindowsApplication1.BriteRexMain
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType


Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

#Region "Deduction"
    ''' <summary>
    ''' Reads every stored section for the current assessee and year in sequence, and later steps
    ''' depend on earlier ones: the check boxes set first decide whether the manual set-off grids
    ''' are loaded, and dblSetOff decides whether column 10 of the loss grid is derived. Call it
    ''' only after intAssesseeNo, strAY, strPrevAY, blnNewTaxRegime and strAssesseeStatus are set,
    ''' because every query and year rule reads them.
    ''' </summary>
    Private Sub LoadDeductions()
        ' Any runtime error below jumps to ErrPart, which logs it and resumes at ExitPart, so a
        ' failure part-way leaves the grids partly filled and the later sections unloaded.
        On Error GoTo ErrPart
        Dim dtDeduction As New DataTable
        Dim dtBfLosses As New DataTable
        Dim strLossAY As String
        Dim lngRowCount As Integer
        Dim dblSetOff As Double = 0
        ' Only the first options row is used; if there are none, the check boxes and text boxes
        ' keep whatever values they already hold.
        StrSql = "select * from deductionOtherDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtDeduction = GetTable(StrSql)
        If dtDeduction.Rows.Count > 0 Then
            ' The flag is tested through its text form, so only a stored value that renders as
            ' "True" ticks the box; a null value leaves it unticked.
            If dtDeduction.Rows(0).Item("AutoSetOffLoss").ToString = "True" Then
                chkAutoCurrSetoff.Checked = True
            Else
                chkAutoCurrSetoff.Checked = False
            End If
            If dtDeduction.Rows(0).Item("AutoSetOffBF").ToString = "True" Then
                chkAutoBFSetOff.Checked = True
            Else
                chkAutoBFSetOff.Checked = False
            End If
            ' Year values are fixed-format "YYYY-YY" strings, so text comparison orders them by
            ' year: "2017-18" and "2018-19" pass, while "2019-20" fails and the depreciation loss
            ' box keeps its current text.
            If strAY <= "2018-19" Then
                txtDep.Text = dtDeduction.Rows(0).Item("DepLoss").ToString
            End If
            txtCapital.Text = dtDeduction.Rows(0).Item("CapitalExpenditure").ToString()
            txtTotalBuss.Text = dtDeduction.Rows(0).Item("BusLoss").ToString
        End If
        ' Rows are kept in saved RowID order, but they are matched to grid columns by their LossAY
        ' text rather than by position.
        StrSql = "select * from BfLosses where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by RowID"
        dtBfLosses.Clear()
        dtBfLosses = New DataTable
        dtBfLosses = GetTable(StrSql)
        If dtBfLosses.Rows.Count > 0 Then
            Dim rowaddLoss As DataRow()
            ' Rows whose LossAY is the marker "SetOffCY" are not a loss year; they hold the
            ' amounts set off in the current year.
            rowaddLoss = dtBfLosses.Select("LossAY = 'SetOffCY'")
            For Each myRow As DataRow In rowaddLoss
                ' Each pass overwrites dblSetOff, so it ends as the total for the last SetOffCY
                ' row; below, only whether it is zero matters, because that decides whether column
                ' 10 is recomputed from columns 9 and 11.
                dblSetOff = Val(myRow.Item("HPLoss").ToString) + Val(myRow.Item("SpeculationLoss").ToString) + Val(myRow.Item("BussLoss").ToString) + Val(myRow.Item("DepreciationLoss").ToString) + Val(myRow.Item("BussAllowanceLoss").ToString) + Val(myRow.Item("STCG15").ToString) + Val(myRow.Item("STCG30").ToString) + Val(myRow.Item("STCG30").ToString) + Val(myRow.Item("STCGOther").ToString) + Val(myRow.Item("LTCG10").ToString) + Val(myRow.Item("LTCG20").ToString) + Val(myRow.Item("RaceHorseLoss").ToString) + Val(myRow.Item("SpecifiedLoss").ToString) + Val(myRow.Item("STCG20").ToString) + Val(myRow.Item("LTCG125").ToString)
            Next

            ' Column 0 is skipped, and row 0 of each column holds its loss-year label; for each
            ' column the data rows are scanned until one applies, and then Exit For moves on to
            ' the next column.
            For intcol As Int16 = 1 To sprBfLosses_Sheet1.ColumnCount - 1
                For lngRowCount = 0 To dtBfLosses.Rows.Count - 1
                    strLossAY = dtBfLosses.Rows(lngRowCount).Item("LossAY").ToString
                    ' A match needs an identical, non-blank trimmed label, so a column with a
                    ' blank header never matches here and can only be filled by the special cases
                    ' in the Else branch.
                    If Trim(sprBfLosses_Sheet1.Cells(0, intcol).Text) = Trim(strLossAY) And Trim(sprBfLosses_Sheet1.Cells(0, intcol).Text) <> "" Then
                        ' Row 1 is a boolean cell: any stored text other than "False" ticks it.
                        If dtBfLosses.Rows(lngRowCount).Item("RetWithinDueDate").ToString = "False" Then
                            sprBfLosses_Sheet1.Cells(1, intcol).Value = False
                        Else
                            sprBfLosses_Sheet1.Cells(1, intcol).Value = True
                        End If
                        ' Row 2 takes the return date as text, and rows 3 to 18 follow a fixed
                        ' mapping of loss heads to grid rows; the two Else branches below repeat
                        ' the same mapping, so a row change must be made in all three places.
                        sprBfLosses_Sheet1.Cells(2, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("RetDate").ToString
                        sprBfLosses_Sheet1.Cells(3, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("HPLoss").ToString
                        sprBfLosses_Sheet1.Cells(4, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("SpeculationLoss").ToString
                        sprBfLosses_Sheet1.Cells(5, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("BussLoss").ToString
                        sprBfLosses_Sheet1.Cells(6, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("DepreciationLoss").ToString
                        sprBfLosses_Sheet1.Cells(7, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("BussAllowanceLoss").ToString
                        sprBfLosses_Sheet1.Cells(8, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("STCG15").ToString
                        sprBfLosses_Sheet1.Cells(9, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("STCG30").ToString
                        sprBfLosses_Sheet1.Cells(10, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("STCGOther").ToString
                        sprBfLosses_Sheet1.Cells(11, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("LTCG10").ToString
                        sprBfLosses_Sheet1.Cells(12, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("LTCG20").ToString
                        sprBfLosses_Sheet1.Cells(13, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("RaceHorseLoss").ToString
                        sprBfLosses_Sheet1.Cells(14, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("SpecifiedLoss").ToString
                        sprBfLosses_Sheet1.Cells(15, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("STCGPTI").ToString
                        sprBfLosses_Sheet1.Cells(16, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("LTCGPTI").ToString
                        sprBfLosses_Sheet1.Cells(17, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("STCG20").ToString
                        sprBfLosses_Sheet1.Cells(18, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("LTCG125").ToString
                        Exit For
                    Else
                        ' Column 11, when its header is blank, cannot match above, so it takes the
                        ' first row scanned, which is the first in RowID order whatever its
                        ' LossAY; Exit For then ends the scan for that column.
                        If sprBfLosses_Sheet1.Cells(0, intcol).Text = "" And intcol = 11 Then
                            sprBfLosses_Sheet1.Cells(3, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("HPLoss").ToString
                            sprBfLosses_Sheet1.Cells(4, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("SpeculationLoss").ToString
                            sprBfLosses_Sheet1.Cells(5, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("BussLoss").ToString
                            sprBfLosses_Sheet1.Cells(6, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("DepreciationLoss").ToString
                            sprBfLosses_Sheet1.Cells(7, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("BussAllowanceLoss").ToString
                            sprBfLosses_Sheet1.Cells(8, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("STCG15").ToString
                            sprBfLosses_Sheet1.Cells(9, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("STCG30").ToString
                            sprBfLosses_Sheet1.Cells(10, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("STCGOther").ToString
                            sprBfLosses_Sheet1.Cells(11, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("LTCG10").ToString
                            sprBfLosses_Sheet1.Cells(12, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("LTCG20").ToString
                            sprBfLosses_Sheet1.Cells(13, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("RaceHorseLoss").ToString
                            sprBfLosses_Sheet1.Cells(14, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("SpecifiedLoss").ToString
                            sprBfLosses_Sheet1.Cells(15, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("STCGPTI").ToString
                            sprBfLosses_Sheet1.Cells(16, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("LTCGPTI").ToString
                            sprBfLosses_Sheet1.Cells(17, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("STCG20").ToString
                            sprBfLosses_Sheet1.Cells(18, intcol).Text = dtBfLosses.Rows(lngRowCount).Item("LTCG125").ToString
                            Exit For
                        ElseIf strLossAY = "SetOffCY" And intcol = 9 Then
                            sprBfLosses_Sheet1.Cells(3, 10).Text = dtBfLosses.Rows(lngRowCount).Item("HPLoss").ToString
                            sprBfLosses_Sheet1.Cells(4, 10).Text = dtBfLosses.Rows(lngRowCount).Item("SpeculationLoss").ToString
                            sprBfLosses_Sheet1.Cells(5, 10).Text = dtBfLosses.Rows(lngRowCount).Item("BussLoss").ToString
                            sprBfLosses_Sheet1.Cells(6, 10).Text = dtBfLosses.Rows(lngRowCount).Item("DepreciationLoss").ToString
                            sprBfLosses_Sheet1.Cells(7, 10).Text = dtBfLosses.Rows(lngRowCount).Item("BussAllowanceLoss").ToString
                            sprBfLosses_Sheet1.Cells(8, 10).Text = dtBfLosses.Rows(lngRowCount).Item("STCG15").ToString
                            sprBfLosses_Sheet1.Cells(9, 10).Text = dtBfLosses.Rows(lngRowCount).Item("STCG30").ToString
                            sprBfLosses_Sheet1.Cells(10, 10).Text = dtBfLosses.Rows(lngRowCount).Item("STCGOther").ToString
                            sprBfLosses_Sheet1.Cells(11, 10).Text = dtBfLosses.Rows(lngRowCount).Item("LTCG10").ToString
                            sprBfLosses_Sheet1.Cells(12, 10).Text = dtBfLosses.Rows(lngRowCount).Item("LTCG20").ToString
                            sprBfLosses_Sheet1.Cells(13, 10).Text = dtBfLosses.Rows(lngRowCount).Item("RaceHorseLoss").ToString
                            sprBfLosses_Sheet1.Cells(14, 10).Text = dtBfLosses.Rows(lngRowCount).Item("SpecifiedLoss").ToString
                            sprBfLosses_Sheet1.Cells(15, 10).Text = dtBfLosses.Rows(lngRowCount).Item("STCGPTI").ToString
                            sprBfLosses_Sheet1.Cells(16, 10).Text = dtBfLosses.Rows(lngRowCount).Item("LTCGPTI").ToString
                            sprBfLosses_Sheet1.Cells(17, 10).Text = dtBfLosses.Rows(lngRowCount).Item("STCG20").ToString
                            sprBfLosses_Sheet1.Cells(18, 10).Text = dtBfLosses.Rows(lngRowCount).Item("LTCG125").ToString
                        ElseIf strLossAY <> "SetOffCY" And intcol = 10 And dblSetOff = 0 Then
                            ' Reached for column 10 only when dblSetOff is zero, and each head is
                            ' derived as column 9 minus column 11; for example, 50000 in column 9
                            ' and 20000 in column 11 give 30000. Exit For makes this run once per
                            ' load.
                            sprBfLosses_Sheet1.Cells(3, 10).Value = Val(sprBfLosses_Sheet1.Cells(3, 9).Value) - Val(sprBfLosses_Sheet1.Cells(3, 11).Value)
                            sprBfLosses_Sheet1.Cells(4, 10).Value = Val(sprBfLosses_Sheet1.Cells(4, 9).Value) - Val(sprBfLosses_Sheet1.Cells(4, 11).Value)
                            sprBfLosses_Sheet1.Cells(5, 10).Value = Val(sprBfLosses_Sheet1.Cells(5, 9).Value) - Val(sprBfLosses_Sheet1.Cells(5, 11).Value)
                            sprBfLosses_Sheet1.Cells(6, 10).Value = Val(sprBfLosses_Sheet1.Cells(6, 9).Value) - Val(sprBfLosses_Sheet1.Cells(6, 11).Value)
                            sprBfLosses_Sheet1.Cells(7, 10).Value = Val(sprBfLosses_Sheet1.Cells(7, 9).Value) - Val(sprBfLosses_Sheet1.Cells(7, 11).Value)
                            sprBfLosses_Sheet1.Cells(8, 10).Value = Val(sprBfLosses_Sheet1.Cells(8, 9).Value) - Val(sprBfLosses_Sheet1.Cells(8, 11).Value)
                            sprBfLosses_Sheet1.Cells(9, 10).Value = Val(sprBfLosses_Sheet1.Cells(9, 9).Value) - Val(sprBfLosses_Sheet1.Cells(9, 11).Value)
                            sprBfLosses_Sheet1.Cells(10, 10).Value = Val(sprBfLosses_Sheet1.Cells(10, 9).Value) - Val(sprBfLosses_Sheet1.Cells(10, 11).Value)
                            sprBfLosses_Sheet1.Cells(11, 10).Value = Val(sprBfLosses_Sheet1.Cells(11, 9).Value) - Val(sprBfLosses_Sheet1.Cells(11, 11).Value)
                            sprBfLosses_Sheet1.Cells(12, 10).Value = Val(sprBfLosses_Sheet1.Cells(12, 9).Value) - Val(sprBfLosses_Sheet1.Cells(12, 11).Value)
                            sprBfLosses_Sheet1.Cells(13, 10).Value = Val(sprBfLosses_Sheet1.Cells(13, 9).Value) - Val(sprBfLosses_Sheet1.Cells(13, 11).Value)
                            sprBfLosses_Sheet1.Cells(14, 10).Value = Val(sprBfLosses_Sheet1.Cells(14, 9).Value) - Val(sprBfLosses_Sheet1.Cells(14, 11).Value)
                            sprBfLosses_Sheet1.Cells(15, 10).Value = Val(sprBfLosses_Sheet1.Cells(15, 9).Value) - Val(sprBfLosses_Sheet1.Cells(15, 11).Value)
                            sprBfLosses_Sheet1.Cells(16, 10).Value = Val(sprBfLosses_Sheet1.Cells(16, 9).Value) - Val(sprBfLosses_Sheet1.Cells(16, 11).Value)
                            sprBfLosses_Sheet1.Cells(17, 10).Value = Val(sprBfLosses_Sheet1.Cells(17, 9).Value) - Val(sprBfLosses_Sheet1.Cells(17, 11).Value)
                            sprBfLosses_Sheet1.Cells(18, 10).Value = Val(sprBfLosses_Sheet1.Cells(18, 9).Value) - Val(sprBfLosses_Sheet1.Cells(18, 11).Value)
                            Exit For
                        End If
                    End If
                Next lngRowCount
            Next intcol
        Else
            ' With no brought-forward rows saved for this year, the grid is seeded from the
            ' previous year instead.
            LoadBfFromPreviousYear()
        End If

        ' Row 4 (speculation loss) of columns 1 to 4 is forced to 0 after either load path,
        ' overriding any value just loaded there.
        For intRow As Int16 = 1 To 4
            sprBfLosses_Sheet1.Cells(4, intRow).Value = 0
        Next intRow

        ''to load CY losses when auto set off is off
        If chkAutoCurrSetoff.Checked = False Then
            ' Manual current-year set-off figures are restored only when automatic set-off is
            ' unticked; when it is ticked this grid is not touched here.
            dtBfLosses.Clear()
            dtBfLosses = New DataTable
            StrSql = "select * from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by RowID"
            dtBfLosses = GetTable(StrSql)
            ' Saved rows map one-to-one onto sheet rows in RowID order; no rows are added, so the
            ' sheet needs at least as many rows as were saved.
            For lngRowCount = 0 To dtBfLosses.Rows.Count - 1
                sprCurrLosses_Sheet1.Cells(lngRowCount, 2).Text = dtBfLosses.Rows(lngRowCount).Item("HPLossSetOff").ToString
                sprCurrLosses_Sheet1.Cells(lngRowCount, 3).Text = dtBfLosses.Rows(lngRowCount).Item("BussLoss").ToString
                sprCurrLosses_Sheet1.Cells(lngRowCount, 4).Text = dtBfLosses.Rows(lngRowCount).Item("OSLOss").ToString
                sprCurrLosses_Sheet1.Cells(lngRowCount, 5).Text = dtBfLosses.Rows(lngRowCount).Item("CurrYearIncome").ToString
            Next lngRowCount
            ' Totals are recomputed only after all restored rows are in place.
            CalculateTotalLoss()
        End If

        'to load Previous losses when auto set off is off
        If chkAutoBFSetOff.Checked = False Then
            dtBfLosses.Clear()
            dtBfLosses = New DataTable
            ' Manual brought-forward set-off follows the same pattern: it loads only when
            ' automatic set-off is off and maps rows by RowID order without growing the sheet, and
            ' no total is recalculated afterwards.
            StrSql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by RowID"
            dtBfLosses = GetTable(StrSql)
            For lngRowCount = 0 To dtBfLosses.Rows.Count - 1
                sprPrevLossSetOff_Sheet1.Cells(lngRowCount, 1).Text = dtBfLosses.Rows(lngRowCount).Item("IncomeAfterSetOff").ToString
                sprPrevLossSetOff_Sheet1.Cells(lngRowCount, 2).Text = dtBfLosses.Rows(lngRowCount).Item("BFLoss").ToString
                sprPrevLossSetOff_Sheet1.Cells(lngRowCount, 3).Text = dtBfLosses.Rows(lngRowCount).Item("BFDepriciation").ToString
                sprPrevLossSetOff_Sheet1.Cells(lngRowCount, 4).Text = dtBfLosses.Rows(lngRowCount).Item("BFAllowance").ToString
                sprPrevLossSetOff_Sheet1.Cells(lngRowCount, 5).Text = dtBfLosses.Rows(lngRowCount).Item("CurrYearIncome").ToString
            Next lngRowCount
        End If


        dtBfLosses.Clear()
        dtBfLosses = New DataTable
        ' Rows are ordered by the Deduction text, which starts with the section code, so grid
        ' order follows the text order of the sections.
        StrSql = "select * from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by Deduction"
        dtBfLosses = GetTable(StrSql)
        If dtBfLosses.Rows.Count > 0 Then
            ' Rows.Add(1, n) inserts the n missing rows at index 1, leaving at least one sheet row
            ' per saved deduction.
            If dtBfLosses.Rows.Count > sprDeduction_Sheet1.Rows.Count Then
                sprDeduction_Sheet1.Rows.Add(1, dtBfLosses.Rows.Count - sprDeduction_Sheet1.Rows.Count)
            End If
            ' For each row, the cell types of columns 2 and 4 are chosen first by section and
            ' year, and the values are written afterwards so they land in those cell types.
            For intRow = 0 To dtBfLosses.Rows.Count - 1
                sprDeduction_Sheet1.Cells(intRow, 0).Value = dtBfLosses.Rows(intRow).Item("Deduction").ToString
                ' New cell-type objects are created for each row so that each button carries its
                ' own row's gross amount as its text.
                Dim cellType1 As New ButtonCellType()
                Dim cellDobule As New NumberCellType()
                Dim cellCheckBox As New CheckBoxCellType()
                Dim cellTextBox As New TextCellType()
                Dim strVal As String = ""
                strVal = dtBfLosses.Rows(intRow).Item("Deduction").ToString
                If strVal <> "" Then
                    ' The section code is the text before the first hyphen; for example, "80D - x"
                    ' gives "80D". A non-empty value with no hyphen makes Substring throw and ends
                    ' the load through ErrPart.
                    Select Case strVal.Substring(0, strVal.IndexOf("-")).Trim()
                        Case "80E", "80EE", "80EEA", "80EEB"
                            ' From 2025-26 these sections get a button in column 2 captioned with
                            ' the gross amount. Earlier years get a numeric cell with no decimal
                            ' places, separators shown and a range of minus to plus 999999999999,
                            ' plus a plain text cell in column 4.
                            If strAY >= "2025-26" Then
                                cellType1.Text = dtBfLosses.Rows(intRow).Item("DedGrossAmt").ToString
                                sprDeduction_Sheet1.Cells(intRow, 2).CellType = cellType1
                            Else
                                cellDobule.MaximumValue = CDbl("999999999999")
                                cellDobule.MinimumValue = CDbl("-999999999999")
                                cellDobule.DecimalPlaces = 0
                                cellDobule.ShowSeparator = True
                                sprDeduction_Sheet1.Cells(intRow, 2).CellType = cellDobule
                                sprDeduction_Sheet1.Cells(intRow, 4).CellType = cellTextBox
                            End If
                        ' These sections always get the gross-amount button, whatever the year.
                        Case "80IA", "80IB", "80IC", "80CCE", "80G", "80GGA", "80M"
                            cellType1.Text = dtBfLosses.Rows(intRow).Item("DedGrossAmt").ToString
                            sprDeduction_Sheet1.Cells(intRow, 2).CellType = cellType1
                        ' For 80GGC, 80LA(1) and 80LA(1A) before 2024-25, no cell type is
                        ' assigned, so column 2 keeps whatever type it already has.
                        Case "80GGC"
                            If strAY >= "2024-25" Then
                                cellType1.Text = dtBfLosses.Rows(intRow).Item("DedGrossAmt").ToString
                                sprDeduction_Sheet1.Cells(intRow, 2).CellType = cellType1
                            End If
                        Case "80LA(1)"
                            If strAY >= "2024-25" Then
                                cellType1.Text = dtBfLosses.Rows(intRow).Item("DedGrossAmt").ToString
                                sprDeduction_Sheet1.Cells(intRow, 2).CellType = cellType1
                            End If
                        Case "80LA(1A)"
                            If strAY >= "2024-25" Then
                                cellType1.Text = dtBfLosses.Rows(intRow).Item("DedGrossAmt").ToString
                                sprDeduction_Sheet1.Cells(intRow, 2).CellType = cellType1
                            End If
                        ' For 80D the layout depends on the year: a button from 2018-19, the
                        ' OtherInfoCombo setup for exactly 2017-18, and a senior-citizen check box
                        ' in column 4 for earlier years.
                        Case "80D"
                            If strAY >= "2018-19" Then
                                cellType1.Text = dtBfLosses.Rows(intRow).Item("DedGrossAmt").ToString
                                sprDeduction_Sheet1.Cells(intRow, 2).CellType = cellType1
                            ElseIf strAY = "2017-18" Then
                                OtherInfoCombo("80D", intRow)
                            Else
                                cellCheckBox.Caption = "on health of Senior Citizen"
                                sprDeduction_Sheet1.Cells(intRow, 4).CellType = cellCheckBox
                            End If
                        Case "80GG"
                            ' Column 6 is only ever made visible here and never hidden again in
                            ' this method, so once an 80GG row reveals it, it stays visible for
                            ' all rows.
                            If strAY >= "2025-26" Then
                                sprDeduction_Sheet1.Columns(6).Visible = True
                            End If
                        Case "80DDB"
                            ' 80DDB and 80P always use OtherInfoCombo, whatever the year.
                            OtherInfoCombo("80DDB", intRow)
                        Case "80DD"
                            ' 80DD and 80U share one rule: a gross-amount button from 2024-25,
                            ' otherwise a severe-disability check box in column 4.
                            If strAY >= "2024-25" Then
                                cellType1.Text = dtBfLosses.Rows(intRow).Item("DedGrossAmt").ToString
                                sprDeduction_Sheet1.Cells(intRow, 2).CellType = cellType1
                            Else
                                cellCheckBox.Caption = "Person with severe disability"
                                sprDeduction_Sheet1.Cells(intRow, 4).CellType = cellCheckBox
                            End If
                        Case "80U"
                            If strAY >= "2024-25" Then
                                cellType1.Text = dtBfLosses.Rows(intRow).Item("DedGrossAmt").ToString
                                sprDeduction_Sheet1.Cells(intRow, 2).CellType = cellType1
                            Else
                                cellCheckBox.Caption = "Person with severe disability"
                                sprDeduction_Sheet1.Cells(intRow, 4).CellType = cellCheckBox
                            End If
                        Case "80P"
                            OtherInfoCombo("80P", intRow)
                        Case "80CCD(2)"
                            cellCheckBox.Caption = "Employer is Central/State Govt."
                            sprDeduction_Sheet1.Cells(intRow, 4).CellType = cellCheckBox
                        ' Any section not listed gets the numeric cell and plain text cell, the
                        ' same layout as the pre-2025-26 branch for 80E and related sections.
                        Case Else
                            cellDobule.MaximumValue = CDbl("999999999999")
                            cellDobule.MinimumValue = CDbl("-999999999999")
                            cellDobule.DecimalPlaces = 0
                            cellDobule.ShowSeparator = True
                            sprDeduction_Sheet1.Cells(intRow, 2).CellType = cellDobule
                            sprDeduction_Sheet1.Cells(intRow, 4).CellType = cellTextBox
                    End Select
                End If
                ' Column 1 is the description, 2 the gross amount, 3 the deductible amount and 4
                ' the other information.
                sprDeduction_Sheet1.Cells(intRow, 1).Value = dtBfLosses.Rows(intRow).Item("strDeduction").ToString
                sprDeduction_Sheet1.Cells(intRow, 2).Value = dtBfLosses.Rows(intRow).Item("DedGrossAmt").ToString
                sprDeduction_Sheet1.Cells(intRow, 3).Value = dtBfLosses.Rows(intRow).Item("DeductibleAmt").ToString
                sprDeduction_Sheet1.Cells(intRow, 4).Value = dtBfLosses.Rows(intRow).Item("DedOtherInfo").ToString
                ' The specified disease goes into column 6 only from 2025-26, the same year from
                ' which 80GG makes that column visible.
                If strAY >= "2025-26" Then
                    sprDeduction_Sheet1.Cells(intRow, 6).Text = dtBfLosses.Rows(intRow).Item("SpecifiedDisease").ToString()
                End If
                ' Column 5 holds DedBetweenAprtoJun2020 for 2020-21 and every later year; before
                ' 2020-21 it is not written.
                If strAY = "2020-21" Then
                    sprDeduction_Sheet1.Cells(intRow, 5).Value = dtBfLosses.Rows(intRow).Item("DedBetweenAprtoJun2020").ToString
                ElseIf strAY >= "2021-22" Then
                    ' Under the new regime for an individual or HUF, the deductible is cleared and
                    ' restored only for sections that clsNewRegimeInc.ChapVIADeductionApp accepts;
                    ' other statuses keep the stored amount.
                    If blnNewTaxRegime And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
                        sprDeduction_Sheet1.Cells(intRow, 3).Value = 0
                        Dim objClsNewRegimeInc As New clsNewRegimeInc()
                        If objClsNewRegimeInc.ChapVIADeductionApp(dtBfLosses.Rows(intRow).Item("Deduction").ToString()) Then
                            sprDeduction_Sheet1.Cells(intRow, 3).Value = dtBfLosses.Rows(intRow).Item("DeductibleAmt").ToString
                        End If
                    ElseIf Not blnNewTaxRegime And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
                        ' Under the old regime, the deductible shown is replaced by
                        ' DedBetweenAprtoJun2020 when that amount is positive and differs from
                        ' DeductibleAmt; for example, a stored 150000 and 100000 show 100000. A
                        ' zero or equal amount leaves the stored figure.
                        If Not (Val(dtBfLosses.Rows(intRow).Item("DeductibleAmt").ToString) = Val(dtBfLosses.Rows(intRow).Item("DedBetweenAprtoJun2020").ToString())) And Val(dtBfLosses.Rows(intRow).Item("DedBetweenAprtoJun2020").ToString()) > 0 Then
                            sprDeduction_Sheet1.Cells(intRow, 3).Value = dtBfLosses.Rows(intRow).Item("DedBetweenAprtoJun2020").ToString
                        End If
                    End If
                    sprDeduction_Sheet1.Cells(intRow, 5).Value = dtBfLosses.Rows(intRow).Item("DedBetweenAprtoJun2020").ToString
                End If
                ' Each row's final column 3 amount, after the regime adjustments, is added to the
                ' box's current value; this method never clears the box first.
                txtDeductibleAmtTotal.Text = Val(txtDeductibleAmtTotal.Text) + Val(sprDeduction_Sheet1.Cells(intRow, 3).Value)
            Next intRow
        End If
        ' The deduction totals are recomputed even when no deduction rows were found.
        TotDedCal()

        'to load unabsorbled depreciation
        dtBfLosses.Clear()
        dtBfLosses = New DataTable
        ' Ordering by DepYear descending puts the latest year in row 0.
        StrSql = "Select * from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'order by DepYear DESC"
        dtBfLosses = GetTable(StrSql)
        If dtBfLosses.Rows.Count > 0 Then
            For lngRowCount = 0 To dtBfLosses.Rows.Count - 1
                ' The sheet grows whenever the index reaches its last row, so one empty row always
                ' follows the data; for example, with 3 rows, index 2 raises the count to 4.
                If lngRowCount >= sprDepreciation_Sheet1.RowCount - 1 Then
                    sprDepreciation_Sheet1.RowCount += 1
                End If
                sprDepreciation_Sheet1.Cells(lngRowCount, 0).Text = dtBfLosses.Rows(lngRowCount).Item("DepYear").ToString
                sprDepreciation_Sheet1.Cells(lngRowCount, 1).Value = (Val(dtBfLosses.Rows(lngRowCount).Item("DepAmtofBroForward").ToString))
                sprDepreciation_Sheet1.Cells(lngRowCount, 2).Value = (Val(dtBfLosses.Rows(lngRowCount).Item("DepAmtofSetoff").ToString))
                sprDepreciation_Sheet1.Cells(lngRowCount, 3).Value = (Val(dtBfLosses.Rows(lngRowCount).Item("DepAmt115BAA").ToString))
                sprDepreciation_Sheet1.Cells(lngRowCount, 4).Value = (Val(dtBfLosses.Rows(lngRowCount).Item("DepAmtCarriedForward").ToString))
                sprDepreciation_Sheet1.Cells(lngRowCount, 5).Value = (Val(dtBfLosses.Rows(lngRowCount).Item("AllowAmtofBroForward").ToString))
                sprDepreciation_Sheet1.Cells(lngRowCount, 6).Value = (Val(dtBfLosses.Rows(lngRowCount).Item("AllowAmtofSetoff").ToString))
                sprDepreciation_Sheet1.Cells(lngRowCount, 7).Value = (Val(dtBfLosses.Rows(lngRowCount).Item("AllowAmtof115BAA").ToString))
                sprDepreciation_Sheet1.Cells(lngRowCount, 8).Value = (Val(dtBfLosses.Rows(lngRowCount).Item("AllowAmtCarriedForward").ToString))

            Next lngRowCount
        Else
            ' With no saved rows for this year, the previous year's carried-forward amounts are
            ' loaded starting at row 1, so row 0 is left unfilled.
            StrSql = "Select * from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'order by DepYear DESC"
            dtBfLosses.Clear()
            dtBfLosses = New DataTable
            dtBfLosses = GetTable(StrSql)
            For lngRowCount = 0 To dtBfLosses.Rows.Count - 1
                ' This is the same growth rule, shifted by one to match the row offset.
                If lngRowCount + 1 >= sprDepreciation_Sheet1.RowCount - 1 Then
                    sprDepreciation_Sheet1.RowCount += 1
                End If
                sprDepreciation_Sheet1.Cells(lngRowCount + 1, 0).Text = dtBfLosses.Rows(lngRowCount).Item("DepYear").ToString
                ' Last year's carried-forward depreciation becomes this year's brought-forward
                ' amount, and column 4 copies it because no set-off is recorded yet; columns 5 and
                ' 8 do the same for the allowance.
                sprDepreciation_Sheet1.Cells(lngRowCount + 1, 1).Value = (Val(dtBfLosses.Rows(lngRowCount).Item("DepAmtCarriedForward").ToString))
                sprDepreciation_Sheet1.Cells(lngRowCount + 1, 4).Value = Val(sprDepreciation_Sheet1.Cells(lngRowCount + 1, 1).Value)
                sprDepreciation_Sheet1.Cells(lngRowCount + 1, 5).Value = (Val(dtBfLosses.Rows(lngRowCount).Item("AllowAmtCarriedForward").ToString))
                sprDepreciation_Sheet1.Cells(lngRowCount + 1, 8).Value = Val(sprDepreciation_Sheet1.Cells(lngRowCount + 1, 5).Value)
            Next lngRowCount
        End If
        ' dtBfLosses now holds whichever depreciation query ran last, so this holds only when
        ' neither this year nor the previous year has rows; the grid is then filled by the
        ' fill-from-depreciation handler.
        If dtBfLosses.Rows.Count = 0 Then
            btnFillFromDep_Click(Nothing, Nothing)

            'set dep of bf losses to 0
            For intRow = 1 To 12
                ' Row 6 is the depreciation-loss row of the brought-forward grid, and in this case
                ' it is zeroed for columns 1 to 12.
                sprBfLosses_Sheet1.Cells(6, intRow).Text = 0
            Next intRow
        End If
        ' The change handler is called directly with Nothing for sender and arguments so that its
        ' logic runs once over the loaded grid, so it must not depend on either argument.
        sprDepreciation_Change(Nothing, Nothing)
        'LOAD PASS THROUGH INCOME AS PER NEW TABLE ADDED FROM AY 20-21
        If strAY = "2020-21" Then
            ' This runs only for 2020-21, reading capitalGain rows whose AssetType is one of five
            ' exact labels; each label here must match its Case label below character for
            ' character.
            StrSql = "select TotalLTCG,TotalSTCG,AssetType from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and AssetType in ('Pass Through Income in the nature of LTCG @ 10%','Pass Through Income in the nature of LTCG @ 20%','Pass Through Income in the nature of LTCG 112A','Pass Through Income in the nature of STCG @ 15%','Pass Through Income in the nature of STCG @ applicable rates')"
            dtBfLosses = New DataTable
            dtBfLosses = GetTable(StrSql)
            ' Each label sets one form-level amount; a label with no row leaves its variable at
            ' its earlier value, and if a label repeats, the last row wins.
            For intRow = 0 To dtBfLosses.Rows.Count - 1
                Select Case dtBfLosses.Rows(intRow).Item("AssetType").ToString
                    Case "Pass Through Income in the nature of LTCG @ 10%"
                        dblPTLTCG10 = Val(dtBfLosses.Rows(intRow).Item("TotalLTCG").ToString)
                    Case "Pass Through Income in the nature of LTCG @ 20%"
                        dblPTLTCG20 = Val(dtBfLosses.Rows(intRow).Item("TotalLTCG").ToString)
                    Case "Pass Through Income in the nature of LTCG 112A"
                        dblPTLTCG112A = Val(dtBfLosses.Rows(intRow).Item("TotalLTCG").ToString)
                    Case "Pass Through Income in the nature of STCG @ 15%"
                        dblPTSTCG15 = Val(dtBfLosses.Rows(intRow).Item("TotalSTCG").ToString)
                    Case "Pass Through Income in the nature of STCG @ applicable rates"
                        dblPTSTCGApp = Val(dtBfLosses.Rows(intRow).Item("TotalSTCG").ToString)
                End Select
            Next intRow
        End If
        dtBfLosses.Dispose()
        ''CHANGE ON 26/07/2015 TO LOAD DEDUCTION UNDER SECTION 10AA FROM AY 2016-17 AND FROM AY 2011-12 TO AY 2015-16 LOAD FROM 10A ONLY. THAT IS WHY BOTH SECTIONS ARE SELECTED IN DB QUERY
        StrSql = "select sum(Amount) as TotAmt from BussAdjDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and SectionName in ('10A','10AA')"
        ' The 10A and 10AA amounts are summed into one figure, and Val turns the returned value
        ' into a number for the text box.
        txtDed10A.Text = Val(GetSqlvalue(StrSql, Nothing).ToString)

ExitPart:
        Exit Sub
ErrPart:
        ' The method name is passed to the error log before ReportErrors is called; Resume
        ' ExitPart then clears the error and leaves the method.
        ClsError.LogError("frmDeduction - LoadDeductions()")
        ClsError.ReportErrors()
        Resume ExitPart
    End Sub
#End Region
End Class
