' Loads a saved deduction assessment for the current assessee (intAssesseeNo) and assessment year
' (strAY) from the database into the deduction form's check boxes, text boxes and FarPoint Spread
' sheets. The steps run in a fixed order. General set-off flags come first. Brought-forward losses
' follow, falling back to LoadBfFromPreviousYear when none are saved. Manual current-year and
' brought-forward set-offs load only when the matching auto box is unchecked, then Chapter
' deduction rows, unabsorbed depreciation, pass-through gains for 2020-21 and the 10A/10AA total.
' Several steps read grid cells written by earlier steps or still holding earlier values, so
' reordering them changes the figures shown. Any runtime error is logged and reported, and loading
' stops at that point.
Option Explicit On
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmDeduction
    Inherits Form

    'Fill the existing deduction information
    Private Sub LoadDeductions()
        ' Any error in the loading steps below jumps to LocalErr, which logs and reports it and
        ' then leaves the Sub, so the grids stay only partly filled.
        On Error GoTo LocalErr
        Dim rsTemp As New DataTable
        ' The settings query returns one row per assessee and year, and only its first row is
        ' read. When no row exists, the two auto check boxes and the three text boxes keep
        ' whatever they held before.
        StrSql = "select * from deductionOtherDetails where " & _
        "AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        rsTemp = Connect.GetTable(StrSql)
        If rsTemp.Rows.Count > 0 Then
            ' The flag is compared as text, so only a value whose string form is exactly "True"
            ' ticks the box. Anything else, including an empty value, leaves it unticked.
            If rsTemp.Rows(0)("AutoSetOffLoss").ToString = "True" Then
                chkAutoCurrSetoff.Checked = True
            Else
                chkAutoCurrSetoff.Checked = False
            End If

            If rsTemp.Rows(0)("AutoSetOffBF").ToString = "True" Then
                chkAutoBFSetOff.Checked = True
            Else
                chkAutoBFSetOff.Checked = False
            End If
            ' Years are compared as "YYYY-YY" strings, which order the same way as the years
            ' themselves. For example, "2017-18" <= "2018-19" is true, so depreciation loss is
            ' shown, while "2019-20" is not.
            If strAY <= "2018-19" Then
                txtDep.Text = rsTemp.Rows(0)("DepLoss").ToString
            End If
            txtCapital.Text = rsTemp.Rows(0)("CapitalExpenditure").ToString
            txtTotalBuss.Text = rsTemp.Rows(0)("BusLoss").ToString

        End If

        ' Rows are ordered by RowID, so when several rows could fill the same column, the first
        ' saved row wins.
        StrSql = "select * from BfLosses where " & _
         "AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by RowID"
        rsTemp.Clear()
        rsTemp = New DataTable
        rsTemp = Connect.GetTable(StrSql)

        Dim i As Integer
        Dim k As Short
        If rsTemp.Rows.Count > 0 Then
            ' The 'SetOffCY' rows feed totLoss, which decides below whether column 10 is computed
            ' from columns 9 and 11.
            Dim rsRaw() As DataRow = rsTemp.Select("LossAY = 'SetOffCY'")
            Dim Losstype As String
            Dim totLoss As Double = 0
            For Each row As DataRow In rsRaw
                ' totLoss is reassigned rather than added to on each pass, so it ends as the sum
                ' for the last 'SetOffCY' row, or stays 0 when there is no such row.
                totLoss = Val(row("HPLoss").ToString) + Val(row("SpeculationLoss").ToString) + Val(row("BussLoss").ToString) + Val(row("DepreciationLoss").ToString) + Val(row("BussAllowanceLoss").ToString) + Val(row("STCG15").ToString) + Val(row("STCG30").ToString) + Val(row("STCG30").ToString) + Val(row("STCGOther").ToString) + Val(row("LTCG10").ToString) + Val(row("LTCG20").ToString) + Val(row("RaceHorseLoss").ToString) + Val(row("SpecifiedLoss").ToString)
            Next
            ' Each grid column k is matched against the saved rows. The first row that satisfies
            ' one of the four branches fills the column, and Exit For moves on to the next column.
            ' Row 0 of the grid holds the column's year label, row 1 a within-due-date check box,
            ' row 2 the return date, and rows 3 to 16 the loss amounts.
            For k = 1 To sprBfLosses_Sheet1.ColumnCount - 1
                For i = 0 To rsTemp.Rows.Count - 1
                    Losstype = rsTemp.Rows(i)("LossAY").ToString
                    ' A column with a blank label never matches here, so blank columns are only
                    ' handled by the k = 11 and k = 10 branches below.
                    If Trim(sprBfLosses_Sheet1.Cells(0, k).Text) = Trim(Losstype) And Trim(sprBfLosses_Sheet1.Cells(0, k).Text) <> "" Then
                        ' Only the exact text "False" clears the box. Any other value, including
                        ' an empty one, ticks it.
                        If rsTemp.Rows(i)("RetWithinDueDate").ToString = "False" Then
                            sprBfLosses_Sheet1.Cells(1, k).Value = False
                        Else
                            sprBfLosses_Sheet1.Cells(1, k).Value = True
                        End If
                        sprBfLosses_Sheet1.Cells(2, k).Text = rsTemp.Rows(i)("RetDate").ToString
                        sprBfLosses_Sheet1.Cells(3, k).Text = rsTemp.Rows(i)("HPLoss").ToString
                        sprBfLosses_Sheet1.Cells(4, k).Text = rsTemp.Rows(i)("SpeculationLoss").ToString
                        sprBfLosses_Sheet1.Cells(5, k).Text = rsTemp.Rows(i)("BussLoss").ToString
                        sprBfLosses_Sheet1.Cells(6, k).Text = rsTemp.Rows(i)("DepreciationLoss").ToString
                        sprBfLosses_Sheet1.Cells(7, k).Text = rsTemp.Rows(i)("BussAllowanceLoss").ToString
                        sprBfLosses_Sheet1.Cells(8, k).Text = rsTemp.Rows(i)("STCG15").ToString
                        sprBfLosses_Sheet1.Cells(9, k).Text = rsTemp.Rows(i)("STCG30").ToString
                        sprBfLosses_Sheet1.Cells(10, k).Text = rsTemp.Rows(i)("STCGOther").ToString
                        sprBfLosses_Sheet1.Cells(11, k).Text = rsTemp.Rows(i)("LTCG10").ToString
                        sprBfLosses_Sheet1.Cells(12, k).Text = rsTemp.Rows(i)("LTCG20").ToString
                        sprBfLosses_Sheet1.Cells(13, k).Text = rsTemp.Rows(i)("RaceHorseLoss").ToString
                        sprBfLosses_Sheet1.Cells(14, k).Text = rsTemp.Rows(i)("SpecifiedLoss").ToString
                        sprBfLosses_Sheet1.Cells(15, k).Text = rsTemp.Rows(i)("STCGPTI").ToString
                        sprBfLosses_Sheet1.Cells(16, k).Text = rsTemp.Rows(i)("LTCGPTI").ToString

                        Exit For
                    ElseIf sprBfLosses_Sheet1.Cells(0, k).Text = "" And k = 11 Then
                        sprBfLosses_Sheet1.Cells(3, k).Text = rsTemp.Rows(i)("HPLoss").ToString
                        sprBfLosses_Sheet1.Cells(4, k).Text = rsTemp.Rows(i)("SpeculationLoss").ToString
                        sprBfLosses_Sheet1.Cells(5, k).Text = rsTemp.Rows(i)("BussLoss").ToString
                        sprBfLosses_Sheet1.Cells(6, k).Text = rsTemp.Rows(i)("DepreciationLoss").ToString
                        sprBfLosses_Sheet1.Cells(7, k).Text = rsTemp.Rows(i)("BussAllowanceLoss").ToString
                        sprBfLosses_Sheet1.Cells(8, k).Text = rsTemp.Rows(i)("STCG15").ToString
                        sprBfLosses_Sheet1.Cells(9, k).Text = rsTemp.Rows(i)("STCG30").ToString
                        sprBfLosses_Sheet1.Cells(10, k).Text = rsTemp.Rows(i)("STCGOther").ToString
                        sprBfLosses_Sheet1.Cells(11, k).Text = rsTemp.Rows(i)("LTCG10").ToString
                        sprBfLosses_Sheet1.Cells(12, k).Text = rsTemp.Rows(i)("LTCG20").ToString
                        sprBfLosses_Sheet1.Cells(13, k).Text = rsTemp.Rows(i)("RaceHorseLoss").ToString
                        sprBfLosses_Sheet1.Cells(14, k).Text = rsTemp.Rows(i)("SpecifiedLoss").ToString
                        sprBfLosses_Sheet1.Cells(15, k).Text = rsTemp.Rows(i)("STCGPTI").ToString
                        sprBfLosses_Sheet1.Cells(16, k).Text = rsTemp.Rows(i)("LTCGPTI").ToString
                        Exit For
                    ElseIf Losstype = "SetOffCY" And k = 10 Then
                        ' The rows of sprPrevLossSetOff do not follow the grid order. Row 0 gates
                        ' HP, row 2 speculation, row 1 business, rows 3 to 7 the capital gain
                        ' heads, row 9 race horse and row 10 specified loss.
                        If Val(sprPrevLossSetOff_Sheet1.Cells(0, 2).Text) > 0 Then
                            sprBfLosses_Sheet1.Cells(3, 10).Text = rsTemp.Rows(i)("HPLoss").ToString
                        Else
                            sprBfLosses_Sheet1.Cells(3, 10).Text = 0
                        End If
                        If Val(sprPrevLossSetOff_Sheet1.Cells(2, 2).Text) > 0 Then
                            sprBfLosses_Sheet1.Cells(4, 10).Text = rsTemp.Rows(i)("SpeculationLoss").ToString
                        Else
                            sprBfLosses_Sheet1.Cells(4, 10).Text = 0
                        End If
                        If Val(sprPrevLossSetOff_Sheet1.Cells(1, 2).Text) > 0 Then
                            sprBfLosses_Sheet1.Cells(5, 10).Text = rsTemp.Rows(i)("BussLoss").ToString
                        Else
                            sprBfLosses_Sheet1.Cells(5, 10).Text = 0
                        End If
                        sprBfLosses_Sheet1.Cells(6, 10).Text = rsTemp.Rows(i)("DepreciationLoss").ToString
                        sprBfLosses_Sheet1.Cells(7, 10).Text = rsTemp.Rows(i)("BussAllowanceLoss").ToString
                        If Val(sprPrevLossSetOff_Sheet1.Cells(3, 2).Text) > 0 Then
                            sprBfLosses_Sheet1.Cells(8, 10).Text = rsTemp.Rows(i)("STCG15").ToString
                        Else
                            sprBfLosses_Sheet1.Cells(8, 10).Text = 0
                        End If
                        If Val(sprPrevLossSetOff_Sheet1.Cells(4, 2).Text) > 0 Then
                            sprBfLosses_Sheet1.Cells(9, 10).Text = rsTemp.Rows(i)("STCG30").ToString
                        Else
                            sprBfLosses_Sheet1.Cells(9, 10).Text = 0
                        End If
                        If Val(sprPrevLossSetOff_Sheet1.Cells(5, 2).Text) > 0 Then
                            sprBfLosses_Sheet1.Cells(10, 10).Text = rsTemp.Rows(i)("STCGOther").ToString
                        Else
                            sprBfLosses_Sheet1.Cells(10, 10).Text = 0
                        End If
                        If Val(sprPrevLossSetOff_Sheet1.Cells(6, 2).Text) > 0 Then
                            sprBfLosses_Sheet1.Cells(11, 10).Text = rsTemp.Rows(i)("LTCG10").ToString
                        Else
                            sprBfLosses_Sheet1.Cells(11, 10).Text = 0
                        End If
                        If Val(sprPrevLossSetOff_Sheet1.Cells(7, 2).Text) > 0 Then
                            sprBfLosses_Sheet1.Cells(12, 10).Text = rsTemp.Rows(i)("LTCG20").ToString
                        Else
                            sprBfLosses_Sheet1.Cells(12, 10).Text = 0
                        End If
                        If Val(sprPrevLossSetOff_Sheet1.Cells(9, 2).Text) > 0 Then
                            sprBfLosses_Sheet1.Cells(13, 10).Text = rsTemp.Rows(i)("RaceHorseLoss").ToString
                        Else
                            sprBfLosses_Sheet1.Cells(13, 10).Text = 0
                        End If
                        If Val(sprPrevLossSetOff_Sheet1.Cells(10, 2).Text) > 0 Then
                            sprBfLosses_Sheet1.Cells(14, 10).Text = rsTemp.Rows(i)("SpecifiedLoss").ToString
                        Else
                            sprBfLosses_Sheet1.Cells(14, 10).Text = 0
                        End If
                        sprBfLosses_Sheet1.Cells(15, 10).Text = rsTemp.Rows(i)("STCGPTI").ToString
                        sprBfLosses_Sheet1.Cells(16, 10).Text = rsTemp.Rows(i)("LTCGPTI").ToString
                        Exit For
                    ElseIf Losstype <> "SetOffCY" And k = 10 And totLoss = 0 Then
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
                        Exit For
                    End If
                Next

            Next

        Else
            ' With no saved brought-forward rows for this year, the grid is seeded from the
            ' previous year's figures instead.
            LoadBfFromPreviousYear()
        End If
        ' With automatic current-year set-off off, the saved manual figures are placed row by row
        ' in RowID order. Grid row i takes saved row i, then the totals are recalculated.
        If chkAutoCurrSetoff.Checked = False Then
            rsTemp.Clear()
            rsTemp = New DataTable
            StrSql = "select * from CurrSetOff where " & _
            "AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by RowID"
            rsTemp = Connect.GetTable(StrSql)

            For i = 0 To rsTemp.Rows.Count - 1
                sprCurrLosses_Sheet1.Cells(i, 2).Text = rsTemp.Rows(i)("HPLossSetOff").ToString
                sprCurrLosses_Sheet1.Cells(i, 3).Text = rsTemp.Rows(i)("BussLoss").ToString
                sprCurrLosses_Sheet1.Cells(i, 4).Text = rsTemp.Rows(i)("OSLOss").ToString
                sprCurrLosses_Sheet1.Cells(i, 5).Text = rsTemp.Rows(i)("CurrYearIncome").ToString
            Next
            CalculateTotalLoss()
        End If

        ' Same pattern for the manual brought-forward set-off sheet, which is filled only when
        ' automatic set-off is unchecked. No total is recalculated here.
        If chkAutoBFSetOff.Checked = False Then
            rsTemp.Clear()
            rsTemp = New DataTable
            StrSql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by RowID"
            rsTemp = Connect.GetTable(StrSql)
            For i = 0 To rsTemp.Rows.Count - 1
                sprPrevLossSetOff_Sheet1.Cells(i, 1).Text = rsTemp.Rows(i)("IncomeAfterSetOff").ToString
                sprPrevLossSetOff_Sheet1.Cells(i, 2).Text = rsTemp.Rows(i)("BFLoss").ToString
                sprPrevLossSetOff_Sheet1.Cells(i, 3).Text = rsTemp.Rows(i)("BFDepriciation").ToString
                sprPrevLossSetOff_Sheet1.Cells(i, 4).Text = rsTemp.Rows(i)("BFAllowance").ToString
                sprPrevLossSetOff_Sheet1.Cells(i, 5).Text = rsTemp.Rows(i)("CurrYearIncome").ToString
            Next
        End If

        rsTemp.Clear()
        rsTemp = New DataTable
        StrSql = "select * from Deduction where " & _
        "AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by Deduction"
        rsTemp = Connect.GetTable(StrSql)

        ' Deduction rows are ordered by their code text, and grid row i mirrors saved row i.
        If rsTemp.Rows.Count > 0 Then
            ' The grid grows just enough to hold every saved deduction. For example, 8 saved rows
            ' and a 5-row grid insert 3 rows at index 1.
            If rsTemp.Rows.Count > sprDeduction_Sheet1.Rows.Count Then
                sprDeduction_Sheet1.Rows.Add(1, rsTemp.Rows.Count - sprDeduction_Sheet1.Rows.Count)
            End If
            For i = 0 To rsTemp.Rows.Count - 1
                sprDeduction_Sheet1.Cells(i, 0).Value = rsTemp.Rows(i)("Deduction").ToString
                ' New cell-type objects are created for each row, so each row's button text or
                ' caption stays its own.
                Dim CellType1 As New ButtonCellType
                Dim CellType2 As New NumberCellType
                Dim CellType3 As New CheckBoxCellType
                Dim cellType4 As New TextCellType
                Dim str As String = ""
                str = rsTemp.Rows(i)("Deduction").ToString
                If str <> "" Then
                    Dim subStr As String
                    ' The code is the text before the first hyphen, for example "80G" out of "80G
                    ' - donations". A non-empty value with no hyphen makes Substring throw, which
                    ' goes to LocalErr and ends the load.
                    subStr = str.Substring(0, str.IndexOf("-")).Trim
                    Dim myData As String = subStr
                    Select Case myData
                        ' For these codes, column 2 becomes a button whose caption shows the saved
                        ' gross amount.
                        Case "80IA", "80IB", "80IC", "80CCE", "80G", "80GGA", "80M"
                            CellType1.Text = rsTemp.Rows(i)("DedGrossAmt").ToString
                            sprDeduction_Sheet1.Cells(i, 2).CellType = CellType1
                        Case "80D"
                            ' Behaviour for 80D depends on the year. For 2017-18 the other-info
                            ' column gets a combo, for years before that a senior-citizen check
                            ' box, and from 2018-19 onward the same gross-amount button as above.
                            If strAY < "2018-19" Then
                                If strAY = "2017-18" Then
                                    OtherInfoCombo("80D", i)
                                Else
                                    CellType3.Caption = "on health of Senior Citizen"
                                    sprDeduction_Sheet1.Cells(i, 4).CellType = CellType3
                                End If
                            Else
                                CellType1.Text = rsTemp.Rows(i)("DedGrossAmt").ToString
                                sprDeduction_Sheet1.Cells(i, 2).CellType = CellType1
                            End If
                        Case "80DDB"
                            OtherInfoCombo("80DDB", i)
                        Case "80DD", "80U"
                            CellType3.Caption = "Person with severe disability"
                            sprDeduction_Sheet1.Cells(i, 4).CellType = CellType3
                        Case "80P"
                            OtherInfoCombo("80P", i)
                        Case "80CCD(2)"
                            CellType3.Caption = "Employer is Central/State Govt."
                            sprDeduction_Sheet1.Cells(i, 4).CellType = CellType3
                        ' Any other code gets a whole-number input limited to plus or minus
                        ' 999999999999, shown with thousands separators, and a plain text cell for
                        ' other info.
                        Case Else
                            CellType2.MaximumValue = "999999999999"
                            CellType2.MinimumValue = "-999999999999"
                            CellType2.DecimalPlaces = 0
                            CellType2.ShowSeparator = True
                            sprDeduction_Sheet1.Cells(i, 2).CellType = CellType2
                            sprDeduction_Sheet1.Cells(i, 4).CellType = cellType4
                    End Select
                End If
                ' Values are set after the cell types, so each value is shown in the format chosen
                ' above.
                sprDeduction_Sheet1.Cells(i, 1).Value = rsTemp.Rows(i)("strDeduction").ToString
                sprDeduction_Sheet1.Cells(i, 2).Value = rsTemp.Rows(i)("DedGrossAmt").ToString
                sprDeduction_Sheet1.Cells(i, 3).Value = rsTemp.Rows(i)("DeductibleAmt").ToString
                sprDeduction_Sheet1.Cells(i, 4).Value = rsTemp.Rows(i)("DedOtherInfo").ToString
                ' Column 5 is filled only for 2020-21 and later years. For 2020-21 it is a plain
                ' copy, and from 2021-22 the deductible amount may also be replaced.
                If strAY = "2020-21" Then
                    sprDeduction_Sheet1.Cells(i, 5).Value = rsTemp.Rows(i)("DedBetweenAprtoJun2020").ToString
                Else
                    If strAY >= "2021-22" Then
                        ' Under the new regime for Individuals and HUFs, the deductible amount is
                        ' zeroed unless clsNewRegimeInc.ChapVIADeductionApp returns True for this
                        ' deduction's text. Other assessee statuses keep the saved amount.
                        If blnNewTaxRegime = True And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then

                            sprDeduction_Sheet1.Cells(i, 3).Value = 0
                            Dim objDeduc As New clsNewRegimeInc
                            If objDeduc.ChapVIADeductionApp(rsTemp.Rows(i)("Deduction").ToString) = True Then
                                sprDeduction_Sheet1.Cells(i, 3).Value = rsTemp.Rows(i)("DeductibleAmt").ToString
                            End If
                        ElseIf blnNewTaxRegime = False And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
                            ' Under the old regime, a positive April-June figure that differs from
                            ' the deductible amount replaces it. For example, 50000 deductible
                            ' with 20000 in that column shows 20000.
                            If Val(rsTemp.Rows(i)("DeductibleAmt").ToString) <> Val(rsTemp.Rows(i)("DedBetweenAprtoJun2020").ToString) And Val(rsTemp.Rows(i)("DedBetweenAprtoJun2020").ToString) > 0 Then
                                sprDeduction_Sheet1.Cells(i, 3).Value = rsTemp.Rows(i)("DedBetweenAprtoJun2020").ToString
                            End If
                        End If
                        sprDeduction_Sheet1.Cells(i, 5).Value = rsTemp.Rows(i)("DedBetweenAprtoJun2020").ToString
                    End If
                End If

                ' The total is added onto whatever the text box already holds, with an empty box
                ' counting as 0. It sums column 3 after any regime changes above.
                txtDeductibleAmtTotal.Text = Val(txtDeductibleAmtTotal.Text) + Val(sprDeduction_Sheet1.Cells(i, 3).Value)

            Next

        End If

        TotDedCal()
        rsTemp.Clear()
        rsTemp = New DataTable
        ' The current year's unabsorbed depreciation is listed newest year first.
        StrSql = "Select * from UnabsorbedDepreciation where " & _
        "AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'order by DepYear DESC"
        rsTemp = Connect.GetTable(StrSql)
        If rsTemp.Rows.Count > 0 Then
            For i = 0 To rsTemp.Rows.Count - 1
                ' The grid is kept one row longer than the data. For example, with 3 rows,
                ' reaching i = 2 grows it to 4.
                If i >= sprDepreciation_Sheet1.RowCount - 1 Then sprDepreciation_Sheet1.RowCount += 1
                sprDepreciation_Sheet1.Cells(i, 0).Text = rsTemp.Rows(i)("DepYear").ToString
                sprDepreciation_Sheet1.Cells(i, 1).Value = Val(rsTemp.Rows(i)("DepAmtofBroForward").ToString)
                sprDepreciation_Sheet1.Cells(i, 2).Value = Val(rsTemp.Rows(i)("DepAmtofSetoff").ToString)
                sprDepreciation_Sheet1.Cells(i, 3).Value = Val(rsTemp.Rows(i)("DepAmt115BAA").ToString)
                sprDepreciation_Sheet1.Cells(i, 4).Value = Val(rsTemp.Rows(i)("DepAmtCarriedForward").ToString)
                sprDepreciation_Sheet1.Cells(i, 5).Value = Val(rsTemp.Rows(i)("AllowAmtofBroForward").ToString)
                sprDepreciation_Sheet1.Cells(i, 6).Value = Val(rsTemp.Rows(i)("AllowAmtofSetoff").ToString)
                sprDepreciation_Sheet1.Cells(i, 7).Value = Val(rsTemp.Rows(i)("AllowAmtof115BAA").ToString)
                sprDepreciation_Sheet1.Cells(i, 8).Value = Val(rsTemp.Rows(i)("AllowAmtCarriedForward").ToString)
            Next
        Else
            ' With nothing saved for this year, the previous year's rows are placed from grid row
            ' 1 down and row 0 is left as it was. Each carried-forward amount becomes the
            ' brought-forward amount and is also copied into the carried-forward column.
            StrSql = "Select * from UnabsorbedDepreciation where " & _
       "AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'order by DepYear DESC"
            rsTemp.Clear()
            rsTemp = New DataTable
            rsTemp = Connect.GetTable(StrSql)
            For i = 0 To rsTemp.Rows.Count - 1
                If i + 1 >= sprDepreciation_Sheet1.RowCount - 1 Then sprDepreciation_Sheet1.RowCount += 1
                sprDepreciation_Sheet1.Cells(i + 1, 0).Text = rsTemp.Rows(i)("DepYear").ToString
                sprDepreciation_Sheet1.Cells(i + 1, 1).Value = Val(rsTemp.Rows(i)("DepAmtCarriedForward").ToString)
                sprDepreciation_Sheet1.Cells(i + 1, 4).Value = Val(sprDepreciation_Sheet1.Cells(i + 1, 1).Value)
                sprDepreciation_Sheet1.Cells(i + 1, 5).Value = Val(rsTemp.Rows(i)("AllowAmtCarriedForward").ToString)
                sprDepreciation_Sheet1.Cells(i + 1, 8).Value = Val(sprDepreciation_Sheet1.Cells(i + 1, 5).Value)
            Next

        End If

        ' rsTemp now holds the previous-year result whenever the current year was empty. So this
        ' runs only when both years have no depreciation rows, filling from depreciation and
        ' zeroing row 6 of columns 1 to 12 in the brought-forward grid.
        If rsTemp.Rows.Count = 0 Then
            btnFillFromDep_Click(Nothing, Nothing)

            For i = 1 To 12
                sprBfLosses_Sheet1.Cells(6, i).Text = 0
            Next
        End If

        ' Called with no sender or event arguments, so the depreciation totals are recomputed from
        ' the figures just loaded.
        sprDepreciation_Change(Nothing, Nothing)
        ' Only for 2020-21, pass-through gains are read into form-level totals. Each asset type
        ' sets its own total, and a type with no row keeps its previous value.
        If strAY = "2020-21" Then
            StrSql = "select TotalLTCG,TotalSTCG,AssetType from capitalGain where " _
                & "AssesseeNo='" & intAssesseeNo.ToString & "' and " _
                & "AY='" & strAY & "' and " _
                & "AssetType in ('Pass Through Income in the nature of LTCG @ 10%','Pass Through Income in the nature of LTCG @ 20%','Pass Through Income in the nature of LTCG 112A','Pass Through Income in the nature of STCG @ 15%','Pass Through Income in the nature of STCG @ applicable rates')"
            rsTemp = New DataTable
            rsTemp = Connect.GetTable(StrSql)
            For i = 0 To rsTemp.Rows.Count - 1
                Select Case rsTemp.Rows(i)("AssetType").ToString
                    Case "Pass Through Income in the nature of LTCG @ 10%"
                        dblPTLTCG10 = Val(rsTemp.Rows(i)("TotalLTCG").ToString)
                    Case "Pass Through Income in the nature of LTCG @ 20%"
                        dblPTLTCG20 = Val(rsTemp.Rows(i)("TotalLTCG").ToString)
                    Case "Pass Through Income in the nature of LTCG 112A"
                        dblPTLTCG112A = Val(rsTemp.Rows(i)("TotalLTCG").ToString)
                    Case "Pass Through Income in the nature of STCG @ 15%"
                        dblPTSTCG15 = Val(rsTemp.Rows(i)("TotalSTCG").ToString)
                    Case "Pass Through Income in the nature of STCG @ applicable rates"
                        dblPTSTCGApp = Val(rsTemp.Rows(i)("TotalSTCG").ToString)
                End Select
            Next
        End If
        rsTemp.Dispose()

        StrSql = "select sum(Amount) as TotAmt from BussAdjDetails where " _
            & "AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY _
            & "' and SectionName in ('10A','10AA')"
        ' Val turns a non-numeric result into 0, so a year with no 10A or 10AA adjustments shows
        ' 0.
        txtDed10A.Text = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString)

ExitProc:
        Exit Sub
LocalErr:
        ' The location text passed to LogError identifies this routine in the error log. Resume
        ' ExitProc clears the error and leaves the Sub.
        Call ClsError.LogError("frmDeduction - LoadDeductions()")
        ClsError.ReportErrors()
        Resume ExitProc
    End Sub
End Class
