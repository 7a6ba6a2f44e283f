' Works a capital gains grid into totals per period and rate, turns those totals into a loss
' set-off table, and checks entry dates as the user moves between cells.
' CalculateCapitalGainBreakUp reads each column of sprCapitalGain. It picks a breakup row from the
' column's date or description and a rate column from its gain type, description and row 7 flag,
' then writes the rate back into row 24. CGInterHeadSetoff reads row 6 of the breakup sheet, which
' the breakup routine does not write itself, splits it into gains and losses, and spreads each
' loss over gain rows in a fixed order. Form-level values such as strAY, dtAYBeginDate and the
' deemed gain fields feed these steps.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmCapitalGain19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the breakup grid on each call. The 112A total and the breakup cells are cleared
    ''' first, so repeated calls don't double-count. Every amount is then added to what the target
    ''' cell already holds, so several grid columns can land in the same row and rate cell.
    ''' </summary>
    Private Sub CalculateCapitalGainBreakUp()
        Dim i, j As Integer
        Dim strDesc As String
        Dim dblValue, dblExempt As Double
        Dim dblCgSTTTotal As Double = 0
        txt112A.Text = 0
        ' Clears data only (last argument), keeping formatting, over rows 1 to 5 and columns 1 to
        ' 5; row 6 and column 0 are left alone.
        sprCapitalGainBreakUp_Sheet1.ClearRange(1, 1, 5, 5, True)
        ' Column 0 of the grid is skipped; each later column is one entry, with its description in
        ' row 0.
        For j = 1 To sprCapitalGain_Sheet1.NonEmptyColumnCount - 1
            strDesc = sprCapitalGain_Sheet1.Cells(0, j).Text
            ' Row 8 chooses the breakup row i: a conversion to stock in trade goes to row 5, one
            ' fixed date string goes to row 2, and any other valid date is mapped by
            ' GetInstallmentNoOfDate.
            If sprCapitalGain_Sheet1.Cells(8, j).Text <> String.Empty Then
                If strDesc = "Convert to Stock in Trade" Then
                    i = 5
                ElseIf sprCapitalGain_Sheet1.Cells(8, j).Text = "28/06/2010" Then
                    i = 2
                Else
                    If IsDate(sprCapitalGain_Sheet1.Cells(8, j).Text) Then ' Payment Date.
                        i = GetInstallmentNoOfDate(sprCapitalGain_Sheet1.Cells(8, j).Text)
                    End If
                End If
            End If
            ' The exemption comes from the caption of a button cell in row 25. Val reads only a
            ' leading number, so blank or non-numeric text gives 0, and a cell with no cell type
            ' also leaves it at 0.
            dblExempt = 0
            If sprCapitalGain_Sheet1.Cells(25, j).CellType IsNot Nothing Then
                dblExempt = Val(CType(sprCapitalGain_Sheet1.Cells(25, j).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text)
            End If
            ' Columns whose row 8 yields no positive row add nothing. Row 24 is blanked only for
            ' processed columns and then refilled with the rate applied.
            If i > 0 Then
                sprCapitalGain_Sheet1.Cells(24, j).Text = ""
                ' Row 23 decides the head. Exactly "STCG" takes the short-term branch and reads
                ' the gain from row 22; any other text, blank included, is treated as long-term
                ' and reads row 21.
                Select Case sprCapitalGain_Sheet1.Cells(23, j).Text
                    Case "STCG"
                        If strDesc <> "" Then
                            ' The 15% class goes to column 3: the listed descriptions, or any
                            ' entry whose row 7 evaluates to -1. The sum is rounded before the
                            ' exemption is taken off. For example, 1000.4 already in the cell plus
                            ' a gain of 200.3 gives Math.Round(1200.7) = 1201, and an exemption of
                            ' 50 leaves 1151. Math.Round rounds halves to even, so 1200.5 becomes
                            ' 1200.
                            If strDesc = "STCG111A @ 15% (Specify)" Or strDesc = "STCG111A@15 (Specify)" Or strDesc = "STCG111A@15 Manually" Or strDesc = "Pass Through Income in the nature of STCG @ 15%" Or strDesc = "Transation in Foreign Currency on a Recognised Stock Exchange" Or Val(sprCapitalGain_Sheet1.Cells(7, j).Value) = -1 Then
                                sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value) + Val(sprCapitalGain_Sheet1.Cells(22, j).Value)) - dblExempt
                                sprCapitalGain_Sheet1.Cells(24, j).Text = 15
                            ElseIf strDesc = "STCG @ 30% on Securities sold by FII (Foreign Institutional Investor)" Then
                                sprCapitalGainBreakUp_Sheet1.Cells(i, 5).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 5).Value) + Val(sprCapitalGain_Sheet1.Cells(22, j).Value)) - dblExempt
                                sprCapitalGain_Sheet1.Cells(24, j).Text = 30
                            ElseIf strDesc = "Units of Debts Oriented Mutual Fund" And Val(sprCapitalGain_Sheet1.Cells(7, j).Value) = -1 Then
                                sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value) + Val(sprCapitalGain_Sheet1.Cells(22, j).Value)) - dblExempt
                                sprCapitalGain_Sheet1.Cells(24, j).Text = 15
                            Else
                                ' Any other short-term entry goes to column 4, with no rate shown
                                ' in row 24.
                                sprCapitalGainBreakUp_Sheet1.Cells(i, 4).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 4).Value) + Val(sprCapitalGain_Sheet1.Cells(22, j).Value)) - dblExempt
                                sprCapitalGain_Sheet1.Cells(24, j).Text = ""
                            End If
                        End If
                    Case Else
                        If strDesc <> "" Then
                            If strDesc = "LTCG @ 10% (Specify)" Or strDesc = "LTCG@10 Manually" Or strDesc = "LTCG@10 (Specify)" Or strDesc = "Asset under proviso to section 112(1)(Without Indexation)" Or strDesc = "Zero Coupon Bonds" Or strDesc = "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation" Or strDesc = "Pass Through Income in the nature of LTCG @ 10%" Or strDesc = "Pass Through Income in the nature of LTCG 112A" Then
                                ' The listed 10% long-term descriptions go to column 1, marked 10.
                                sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value) + Val(sprCapitalGain_Sheet1.Cells(21, j).Value)) - dblExempt
                                sprCapitalGain_Sheet1.Cells(24, j).Text = 10
                            ElseIf Val(sprCapitalGain_Sheet1.Cells(7, j).Value) = -1 And strDesc <> "Units of Debts Oriented Mutual Fund" Then
                                ' The year test compares strings, so it orders correctly only
                                ' while strAY keeps the same year-label format. From that label
                                ' onward, row 7 = -1 entries add to column 1 and also build up in
                                ' txt112A; here only the gain is rounded, not the sum with the
                                ' cell. Earlier years add nothing and blank the rate.
                                If strAY >= "2019-20" Then
                                    ' Capital Gain Exempted Under Section 112A Classfied Seperately from AY 2018-19(Amended Finance Act 2018)
                                    sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value) + Math.Round(Val(sprCapitalGain_Sheet1.Cells(21, j).Value)) - dblExempt
                                    sprCapitalGain_Sheet1.Cells(24, j).Text = 10
                                    txt112A.Text = Val(txt112A.Text) + Math.Round(Val(sprCapitalGain_Sheet1.Cells(21, j).Value)) - dblExempt
                                Else
                                    sprCapitalGain_Sheet1.Cells(24, j).Text = ""
                                End If
                            ElseIf Val(sprCapitalGain_Sheet1.Cells(7, j).Value) <> -1 Then
                                ' Remaining long-term entries go to column 2, marked 20. The final
                                ' Else sends row 7 = -1 debt fund entries the same way.
                                sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value) + Val(sprCapitalGain_Sheet1.Cells(21, j).Value)) - dblExempt
                                sprCapitalGain_Sheet1.Cells(24, j).Text = 20
                            Else
                                sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value) + Val(sprCapitalGain_Sheet1.Cells(21, j).Value)) - dblExempt
                                sprCapitalGain_Sheet1.Cells(24, j).Text = 20
                            End If
                        End If
                End Select
            End If
        Next j%

        'Deemed Purchase Values Add OLD CG
        If dblDeemedSTCG <> 0 Then
            ' Deemed gains from form-level fields are added to row 4 only when non-zero:
            ' short-term into column 4, long-term into column 2.
            sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value) + dblDeemedSTCG)
        End If
        If dblDeemedLTCG <> 0 Then
            sprCapitalGainBreakUp_Sheet1.Cells(4, 2).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 2).Value) + dblDeemedLTCG)
        End If

        'Adding CG Values in Buy Back Piad by Company (Sec 115QA)
        sprCapitalGainBreakUp_Sheet1.Cells(4, 3).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 3).Value) + Val(txt947111A.Text))
        ' Both buy-back boxes are added to row 4 on every call, the first into column 3 and this
        ' one into column 4; an empty box adds 0 through Val.
        sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value) + Val(txt947Not111A.Text))
    End Sub

    ''' <summary>
    ''' Turns each row 6 breakup total into either a gain, in column 1 of set-off rows 1 to 5, or a
    ''' loss, in row 0, columns 2 to 6. Each loss then absorbs gains row by row, up to what column 7
    ''' shows as available. Absorbed amounts go into the cell where the gain row meets the loss
    ''' column; this method writes any leftover loss nowhere.
    ''' </summary>
    Private Sub CGInterHeadSetoff()
        Dim dblSTCG10, dblSTCG20, dblLTCG10, dblSTCG15, dblLTCG30 As Double
        ' Breakup column to set-off slot: 1 to row 4 or column 5, 2 to row 5 or column 6, 3 to row
        ' 1 or column 2, 4 to row 3 or column 4, 5 to row 2 or column 3. The variable names act
        ' only as labels for these slots.
        dblSTCG10 = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 1).Value)
        dblSTCG20 = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 2).Value)
        dblLTCG30 = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 3).Value)
        dblSTCG15 = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 4).Value)
        dblLTCG10 = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 5).Value)
        Dim dblDeduct As Double = 0
        ' A zero total takes the loss branch, so both the gain and the loss cell get 0. A total of
        ' -2500 writes 0 as gain and 2500 into row 0, column 5.
        If dblSTCG10 > 0 Then
            sprCGSetOff_Sheet1.Cells(4, 1).Value = dblSTCG10
            sprCGSetOff_Sheet1.Cells(0, 5).Value = 0
        Else
            sprCGSetOff_Sheet1.Cells(4, 1).Value = 0
            sprCGSetOff_Sheet1.Cells(0, 5).Value = -dblSTCG10
        End If
        If dblSTCG20 > 0 Then
            sprCGSetOff_Sheet1.Cells(5, 1).Value = dblSTCG20
            sprCGSetOff_Sheet1.Cells(0, 6).Value = 0
        Else
            sprCGSetOff_Sheet1.Cells(5, 1).Value = 0
            sprCGSetOff_Sheet1.Cells(0, 6).Value = -dblSTCG20
        End If
        If dblLTCG30 > 0 Then
            sprCGSetOff_Sheet1.Cells(1, 1).Value = dblLTCG30
            sprCGSetOff_Sheet1.Cells(0, 2).Value = 0
        Else
            sprCGSetOff_Sheet1.Cells(1, 1).Value = 0
            sprCGSetOff_Sheet1.Cells(0, 2).Value = -dblLTCG30
        End If
        If dblSTCG15 > 0 Then
            sprCGSetOff_Sheet1.Cells(3, 1).Value = dblSTCG15
            sprCGSetOff_Sheet1.Cells(0, 4).Value = 0
        Else
            sprCGSetOff_Sheet1.Cells(3, 1).Value = 0
            sprCGSetOff_Sheet1.Cells(0, 4).Value = -dblSTCG15
        End If
        If dblLTCG10 > 0 Then
            sprCGSetOff_Sheet1.Cells(2, 1).Value = dblLTCG10
            sprCGSetOff_Sheet1.Cells(0, 3).Value = 0
        Else
            sprCGSetOff_Sheet1.Cells(2, 1).Value = 0
            sprCGSetOff_Sheet1.Cells(0, 3).Value = -dblLTCG10
        End If
        ' Wipes earlier absorptions in rows 1 to 5, columns 2 to 6, so a rerun starts fresh; the
        ' column 1 gains and row 0 losses just written lie outside this range.
        For i% = 1 To 5
            sprCGSetOff_Sheet1.Cells(i, 2).Text = ""
            sprCGSetOff_Sheet1.Cells(i, 3).Text = ""
            sprCGSetOff_Sheet1.Cells(i, 4).Text = ""
            sprCGSetOff_Sheet1.Cells(i, 5).Text = ""
            sprCGSetOff_Sheet1.Cells(i, 6).Text = ""
        Next i
        dblLTCG30 = 0
        dblSTCG15 = 0
        dblSTCG10 = 0
        dblSTCG20 = 0
        dblDeduct = 0
        ' Losses are read back from row 0, so each variable now holds the positive loss of its
        ' slot, or 0 when that slot had a gain.
        dblLTCG30 = Val(sprCGSetOff_Sheet1.Cells(0, 2).Value) '10% Listed
        dblLTCG10 = Val(sprCGSetOff_Sheet1.Cells(0, 3).Value) '20 UnListed
        dblSTCG15 = Val(sprCGSetOff_Sheet1.Cells(0, 4).Value) '15 %
        dblSTCG10 = Val(sprCGSetOff_Sheet1.Cells(0, 5).Value) '30 %
        dblSTCG20 = Val(sprCGSetOff_Sheet1.Cells(0, 6).Value) 'Speculative
        ' Every step follows one pattern: if column 7 of row r is positive, absorb the smaller of
        ' loss and available amount into cell (r, loss column) and reduce the loss. A loss of 5000
        ' with 2000 available leaves 3000; a next row with 4000 available takes 3000 and ends it.
        ' The column 2 loss tries rows 3, 5, then 4.
        If dblLTCG30 > 0 Then
            ' This method never lowers column 7; each step reads it afresh.
            If Val(sprCGSetOff_Sheet1.Cells(3, 7).Value) > 0 Then
                ' This first step takes the amount to absorb from column 1 of row 3, while its
                ' test reads column 7.
                dblDeduct = Val(sprCGSetOff_Sheet1.Cells(3, 1).Value)
                If dblDeduct >= dblLTCG30 Then
                    sprCGSetOff_Sheet1.Cells(3, 2).Value = dblLTCG30
                    dblLTCG30 = 0
                Else
                    sprCGSetOff_Sheet1.Cells(3, 2).Value = dblDeduct
                    dblLTCG30 = dblLTCG30 - dblDeduct
                End If
            End If
            If dblLTCG30 > 0 Then
                If Val(sprCGSetOff_Sheet1.Cells(5, 7).Value) > 0 Then
                    dblDeduct = Val(sprCGSetOff_Sheet1.Cells(5, 7).Value)
                    If dblDeduct >= dblLTCG30 Then
                        sprCGSetOff_Sheet1.Cells(5, 2).Value = dblLTCG30
                        dblLTCG30 = 0
                    Else
                        sprCGSetOff_Sheet1.Cells(5, 2).Value = dblDeduct
                        dblLTCG30 = dblLTCG30 - dblDeduct
                    End If
                End If
            End If
            If dblLTCG30 > 0 Then
                If Val(sprCGSetOff_Sheet1.Cells(4, 7).Value) > 0 Then
                    dblDeduct = Val(sprCGSetOff_Sheet1.Cells(4, 7).Value)
                    If dblDeduct >= dblLTCG30 Then
                        sprCGSetOff_Sheet1.Cells(4, 2).Value = dblLTCG30
                        dblLTCG30 = 0
                    Else
                        sprCGSetOff_Sheet1.Cells(4, 2).Value = dblDeduct
                        dblLTCG30 = dblLTCG30 - dblDeduct
                    End If
                End If
            End If
        End If

        ' The column 4 loss tries rows 5, 1, then 4. The row 1 step has no check on the remaining
        ' loss, so after full absorption at row 5 it can write 0 into cell (1, 4).
        If dblSTCG15 > 0 Then
            If dblSTCG15 > 0 Then
                If Val(sprCGSetOff_Sheet1.Cells(5, 7).Value) > 0 Then
                    dblDeduct = Val(sprCGSetOff_Sheet1.Cells(5, 7).Value)
                    If dblDeduct >= dblSTCG15 Then
                        sprCGSetOff_Sheet1.Cells(5, 4).Value = dblSTCG15
                        dblSTCG15 = 0
                    Else
                        sprCGSetOff_Sheet1.Cells(5, 4).Value = dblDeduct
                        dblSTCG15 = dblSTCG15 - dblDeduct
                    End If
                End If
            End If

            If Val(sprCGSetOff_Sheet1.Cells(1, 7).Value) > 0 Then
                dblDeduct = Val(sprCGSetOff_Sheet1.Cells(1, 7).Value)
                If dblDeduct >= dblSTCG15 Then
                    sprCGSetOff_Sheet1.Cells(1, 4).Value = dblSTCG15
                    dblSTCG15 = 0
                Else
                    sprCGSetOff_Sheet1.Cells(1, 4).Value = dblDeduct
                    dblSTCG15 = dblSTCG15 - dblDeduct
                End If
            End If


            If dblSTCG15 > 0 Then
                If Val(sprCGSetOff_Sheet1.Cells(4, 7).Value) > 0 Then
                    dblDeduct = Val(sprCGSetOff_Sheet1.Cells(4, 7).Value)
                    If dblDeduct >= dblSTCG15 Then
                        sprCGSetOff_Sheet1.Cells(4, 4).Value = dblSTCG15
                        dblSTCG15 = 0
                    Else
                        sprCGSetOff_Sheet1.Cells(4, 4).Value = dblDeduct
                        dblSTCG15 = dblSTCG15 - dblDeduct
                    End If
                End If
            End If
        End If
        ' The column 3 loss reaches the most rows, trying rows 1, 3, 5, then 4.
        If dblLTCG10 > 0 Then

            If dblLTCG10 > 0 Then
                If Val(sprCGSetOff_Sheet1.Cells(1, 7).Value) > 0 Then
                    dblDeduct = Val(sprCGSetOff_Sheet1.Cells(1, 7).Value)
                    If dblDeduct >= dblLTCG10 Then
                        sprCGSetOff_Sheet1.Cells(1, 3).Value = dblLTCG10
                        dblLTCG10 = 0
                    Else
                        sprCGSetOff_Sheet1.Cells(1, 3).Value = dblDeduct
                        dblLTCG10 = dblLTCG10 - dblDeduct
                    End If
                End If
            End If
            If dblLTCG10 > 0 Then
                If Val(sprCGSetOff_Sheet1.Cells(3, 7).Value) > 0 Then
                    dblDeduct = Val(sprCGSetOff_Sheet1.Cells(3, 7).Value)
                    If dblDeduct >= dblLTCG10 Then
                        sprCGSetOff_Sheet1.Cells(3, 3).Value = dblLTCG10
                        dblLTCG10 = 0
                    Else
                        sprCGSetOff_Sheet1.Cells(3, 3).Value = dblDeduct
                        dblLTCG10 = dblLTCG10 - dblDeduct
                    End If
                End If
            End If

            If dblLTCG10 > 0 Then
                If Val(sprCGSetOff_Sheet1.Cells(5, 7).Value) > 0 Then
                    dblDeduct = Val(sprCGSetOff_Sheet1.Cells(5, 7).Value)
                    If dblDeduct >= dblLTCG10 Then
                        sprCGSetOff_Sheet1.Cells(5, 3).Value = dblLTCG10
                        dblLTCG10 = 0
                    Else
                        sprCGSetOff_Sheet1.Cells(5, 3).Value = dblDeduct
                        dblLTCG10 = dblLTCG10 - dblDeduct
                    End If
                End If
            End If

            If dblLTCG10 > 0 Then
                If Val(sprCGSetOff_Sheet1.Cells(4, 7).Value) > 0 Then
                    dblDeduct = Val(sprCGSetOff_Sheet1.Cells(4, 7).Value)
                    If dblDeduct >= dblLTCG10 Then
                        sprCGSetOff_Sheet1.Cells(4, 3).Value = dblLTCG10
                        dblLTCG10 = 0
                    Else
                        sprCGSetOff_Sheet1.Cells(4, 3).Value = dblDeduct
                        dblLTCG10 = dblLTCG10 - dblDeduct
                    End If
                End If
            End If
        End If
        ' The column 5 loss can be absorbed only by row 5.
        If dblSTCG10 > 0 Then
            If Val(sprCGSetOff_Sheet1.Cells(5, 7).Value) > 0 Then
                dblDeduct = Val(sprCGSetOff_Sheet1.Cells(5, 7).Value)
                If dblDeduct >= dblSTCG10 Then
                    sprCGSetOff_Sheet1.Cells(5, 5).Value = dblSTCG10
                    dblSTCG10 = 0
                Else
                    sprCGSetOff_Sheet1.Cells(5, 5).Value = dblDeduct
                    dblSTCG10 = dblSTCG10 - dblDeduct
                End If
            End If
        End If
        ' The column 6 loss can be absorbed only by row 4.
        If dblSTCG20 > 0 Then
            If Val(sprCGSetOff_Sheet1.Cells(4, 7).Value) > 0 Then
                dblDeduct = Val(sprCGSetOff_Sheet1.Cells(4, 7).Value)
                If dblDeduct >= dblSTCG20 Then
                    sprCGSetOff_Sheet1.Cells(4, 6).Value = dblSTCG20
                    dblSTCG20 = 0
                Else
                    sprCGSetOff_Sheet1.Cells(4, 6).Value = dblDeduct
                    dblSTCG20 = dblSTCG20 - dblDeduct
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks dates whenever the user leaves any grid cell; the result is discarded, so the only
    ''' visible effect is cell colouring.
    ''' </summary>
    Private Sub sprCapitalGain_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles sprCapitalGain.LeaveCell
        ChkSale_PurchaseDate(e.Row, e.Column)
    End Sub
    ''' <summary>
    ''' Returns True after the first failed check and colours that date red. It returns the default
    ''' False when both checks pass or when the row left is not 8 or 10.
    ''' </summary>
    Private Function ChkSale_PurchaseDate(intRow As Short, intCol As Short) As Boolean
        Dim dtDate1, dtDate2 As Date
        Select Case intRow
            Case 8, 10 'Date and Sale and Purchase
                ' An empty or unparsable row 8 leaves dtDate2 at the default Date, which falls
                ' outside the window. DateTime.Parse follows the current culture.
                If IsDate(sprCapitalGain_Sheet1.Cells(8, intCol).Text) And sprCapitalGain_Sheet1.Cells(8, intCol).Text <> "" Then
                    dtDate2 = DateTime.Parse(sprCapitalGain_Sheet1.Cells(8, intCol).Text)
                End If
                ' The valid window is the year ending just before dtAYBeginDate: a date exactly
                ' one year earlier is accepted, and the begin date itself is rejected.
                If dtDate2 >= DateAdd(DateInterval.Year, -1, DateTime.Parse(dtAYBeginDate)) And dtDate2 < (DateTime.Parse(dtAYBeginDate)) Then
                    sprCapitalGain_Sheet1.Cells(8, intCol).ForeColor = Color.Black
                Else
                    ' A stock-in-trade conversion skips the window check but still goes on to the
                    ' order check.
                    If sprCapitalGain_Sheet1.Cells(0, intCol).Text = "Convert to Stock in Trade" Then
                        sprCapitalGain_Sheet1.Cells(8, intCol).ForeColor = Color.Black
                    Else
                        sprCapitalGain_Sheet1.Cells(8, intCol).ForeColor = Color.Red
                        ChkSale_PurchaseDate = True
                        Exit Function
                    End If

                End If
                If IsDate(sprCapitalGain_Sheet1.Cells(12, intCol).Text) And sprCapitalGain_Sheet1.Cells(12, intCol).Text <> "" Then
                    dtDate1 = DateTime.Parse(sprCapitalGain_Sheet1.Cells(12, intCol).Text)
                    ' The formatted string is not kept, so dtDate1 is unchanged.
                    dtDate1.ToString("dd/MM/yyyy")
                End If
                ' Comparing with Nothing means comparing with the default Date, so the order check
                ' applies only when both rows parsed. A row 12 date after the row 8 date is marked
                ' red; equal dates pass.
                If dtDate1 <> Nothing And dtDate2 <> Nothing And dtDate1 > dtDate2 Then
                    sprCapitalGain_Sheet1.Cells(12, intCol).ForeColor = Color.Red
                    ChkSale_PurchaseDate = True
                    Exit Function
                Else
                    sprCapitalGain_Sheet1.Cells(12, intCol).ForeColor = Color.Black
                End If
        End Select
    End Function

    ''' <summary>
    ''' Turns on the text tip for every cell that asks for one, leaving the tip text as the grid
    ''' supplies it.
    ''' </summary>
    Private Sub sprCapitalGain_TextTipFetch(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles sprCapitalGain.TextTipFetch
        e.ShowTip = True
    End Sub
End Class
