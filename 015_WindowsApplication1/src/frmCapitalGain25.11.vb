' Rebuilds the installment-wise capital gain break-up grid (sprCapitalGainBreakUp) from the rows
' of the capital gain entry grid (sprCapitalGain). Each entry row is given an installment row from
' 1 to 5 based on its date in column 9. Its gain is then sorted by item name, type, flag, dates
' and BriteRexMain settings into one of the rate columns 1 to 8, and the rate label it used is
' written back to column 27. After the loop, the form-level deemed amounts are added to row 4 and
' columns 1 to 8 are rounded. Finally, amounts from the CG111A97A table (or from two text boxes
' for older assessment years) are merged into columns 3 and 4. txt112A collects a separate running
' total that is reset on every call.
#Region "Imports"
Imports System.Math
Imports System.Data.OleDb

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
#End Region

Partial Public Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The method only reads entry columns 24, 25, 26, 28, 31 and 32, so they must already hold
    ''' their computed values. Every total it adds into is reset first, so calling it again with the
    ''' same inputs gives the same break-up.
    ''' </summary>
    Private Sub CalculateCapitalGainBreakUp()

        Dim strItemName As String
        Dim intInstallmentNo As Integer

        ' Only the two property branches further down read this flag. It is true only for the
        ' exact texts "Individual" or "HUF".
        Dim blnisIndividual As Boolean = False

        If BriteRexMain.strAssesseeStatus = "Individual" Or BriteRexMain.strAssesseeStatus = "HUF" Then
            blnisIndividual = True
        End If

        Dim blnisPropery As Boolean = False
        ' Must be reset here because the 112A branch adds into it for every qualifying row.
        txt112A.Text = 0
        ' FarPoint ClearRange(row, column, rowCount, columnCount, dataOnly) clears values only, in
        ' rows 1 to 5 and columns 1 to 8. Row 0, column 0 and the cell formatting are kept.
        sprCapitalGainBreakUp_Sheet1.ClearRange(1, 1, 5, 8, True)
        Dim intRow As Integer
        ' Columns 10 to 12 are also running totals, but they fall outside the cleared range, so
        ' they are blanked here. Without this, a second call would add onto the old totals.
        For intRow = 1 To 5
            sprCapitalGainBreakUp_Sheet1.Cells(intRow, 10).Text = ""
            sprCapitalGainBreakUp_Sheet1.Cells(intRow, 11).Text = ""
            sprCapitalGainBreakUp_Sheet1.Cells(intRow, 12).Text = ""
        Next intRow

        Dim dblTotalRevasedCost As Double

        ' Blank rows between filled ones are still visited. Their empty item name keeps them out
        ' of every bucket, but column 27 is still blanked at the step below.
        For intRow = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            strItemName = sprCapitalGain_Sheet1.Cells(intRow, 0).Text

            ' Recomputed for every row. It feeds only the resident-individual property test in the
            ' long-term branches.
            If strItemName = "Agricultural Land" Or strItemName = "Plot" Or strItemName = "Land" _
                Or strItemName = "Building" Or strItemName = "Residential Property" _
                Or strItemName = "Shop" Then
                blnisPropery = True
            Else
                blnisPropery = False
            End If

            ' intInstallmentNo is declared outside the loop and never reset. A row whose column 9
            ' is empty, or holds text that is not a date, keeps the installment number of the row
            ' before it. A row before any dated row keeps 0 and is skipped.
            If sprCapitalGain_Sheet1.Cells(intRow, 9).Text <> String.Empty Then

                ' "Convert to Stock in Trade" is always booked to installment row 5, whatever date
                ' is present.
                If strItemName = "Convert to Stock in Trade" Then
                    intInstallmentNo = 5
                ElseIf sprCapitalGain_Sheet1.Cells(intRow, 9).Text = "28/06/2010" Then
                    intInstallmentNo = 2
                Else
                    If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) Then
                        ' GetInstallmentNoOfDate returns the break-up row (1 to 5) that the sale
                        ' date falls into. A return of 0 makes the row skip all bucketing below.
                        intInstallmentNo = GetInstallmentNoOfDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text)
                    End If
                End If

            End If

            'Ajusted Under 112A for offset of LTCL carry forward of earlier years
            dblTotalRevasedCost = Val(sprCapitalGain_Sheet1.Cells(intRow, 28).Value)
            ' Every branch below adds into row intInstallmentNo of the break-up sheet. Only rows
            ' with an installment number above 0 are bucketed, and only those get column 27
            ' rewritten.
            If intInstallmentNo > 0 Then

                ' Blanked first, so a row whose branch adds nothing (for example an invalid date)
                ' ends up with an empty rate label rather than a stale one.
                sprCapitalGain_Sheet1.Cells(intRow, 27).Text = ""
                ' Only the exact trimmed text "STCG" takes the short-term path. Any other value,
                ' including an empty cell, goes to the long-term path, which reads column 24
                ' instead of column 25.
                Dim strType = Trim(sprCapitalGain_Sheet1.Cells(intRow, 26).Text)
                If strType = "STCG" Then

                    If strItemName <> "" Then
                        ' Rows flagged -1 in column 2 that are not one of the six property items.
                        ' Their short-term gain is split between column 7 and column 3 by sale
                        ' date.
                        If Val(sprCapitalGain_Sheet1.Cells(intRow, 2).Value) = -1 And _
                            strItemName <> "Agricultural Land" And strItemName <> "Land" And _
                            strItemName <> "Plot" And strItemName <> "Residential Property" _
                            And strItemName <> "Building" And strItemName <> "Shop" Then

                            If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) Then
                                ' strAY is compared as text, character by character, and the
                                ' string literal is converted to a Date to compare with the parsed
                                ' column 9. For example, strAY "2025-26" with a sale after the
                                ' cut-off adds column 25 minus column 28 into column 7 and labels
                                ' the row 20. Otherwise the amount goes to column 3 labelled 15.
                                If BriteRexMain.strAY >= "2025-26" And CDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) > "22/07/2024" Then

                                    sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 7).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 7).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 25).Value) - dblTotalRevasedCost

                                    sprCapitalGain_Sheet1.Cells(intRow, 27).Text = "20"

                                Else
                                    sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 3).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 3).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 25).Value) - dblTotalRevasedCost

                                    sprCapitalGain_Sheet1.Cells(intRow, 27).Text = "15"
                                End If

                            End If
                        ElseIf strItemName = "STCG111A @ 15% (Specify)" Or strItemName = "STCG111A@15 (Specify)" Or strItemName = "STCG111A@15 Manually" Or strItemName = "Pass Through Income in the nature of STCG @ 15%" Then

                            If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) Then
                                sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 3).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 3).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 25).Value) - dblTotalRevasedCost
                                sprCapitalGain_Sheet1.Cells(intRow, 27).Text = "15"

                            End If
                        ElseIf strItemName = "STCG111A @ 20% (Specify)" Or strItemName = "Pass Through Income in the nature of STCG @ 20%" Then
                            If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) Then
                                sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 7).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 7).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 25).Value) - dblTotalRevasedCost
                                sprCapitalGain_Sheet1.Cells(intRow, 27).Text = "20"

                            End If
                        ElseIf strItemName = "Pass Through Income in the nature of STCG @ 30%" Or strItemName = "STCG @ 30% on Securities sold by FII (Foreign Institutional Investor)" Then
                            ' Unlike the 15% and 20% items, these 30% items are booked without any
                            ' IsDate check on column 9.
                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 5).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 25).Value) - dblTotalRevasedCost
                            sprCapitalGain_Sheet1.Cells(intRow, 27).Text = "30"

                        ElseIf strItemName = "Virtual Digital Asset" Or strItemName = "Virtual Digital Asset (Business/Profession)" Then
                            ' Virtual digital asset gains are added without subtracting column 28.
                            ' This holds here and in the long-term branch below.
                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 6).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 6).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 25).Value)
                            sprCapitalGain_Sheet1.Cells(intRow, 27).Text = "30"

                        ElseIf strItemName = "Units of Debts Oriented Mutual Fund" And Val(sprCapitalGain_Sheet1.Cells(intRow, 2).Value) = -1 Then

                            If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) Then
                                If BriteRexMain.strAY >= "2025-26" And CDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) > "22/07/2024" Then
                                    sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 7).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 7).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 25).Value) - dblTotalRevasedCost
                                    sprCapitalGain_Sheet1.Cells(intRow, 27).Text = "20"

                                Else
                                    sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 3).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 3).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 25).Value) - dblTotalRevasedCost
                                    sprCapitalGain_Sheet1.Cells(intRow, 27).Text = "15"
                                End If

                            End If
                        Else

                            ' Every other short-term row falls here: column 4, with an empty rate
                            ' label.
                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 4).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 25).Value) - dblTotalRevasedCost
                            sprCapitalGain_Sheet1.Cells(intRow, 27).Text = ""
                        End If
                    End If
                Else

                    'code for LTCG
                    If strItemName <> "" Then

                        ' From here on, the amount is column 24 minus column 28. Column 25 is not
                        ' used on this path.
                        If strItemName = "LTCG @ 20% (Specify)" Or strItemName = "Pass Through Income in the nature of LTCG @ 20%" Then 'Pass Through Handled
                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 2).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 2).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblTotalRevasedCost
                            sprCapitalGain_Sheet1.Cells(intRow, 27).Text = "20"

                        ElseIf strItemName = "LTCG @ 10% (Specify)" Or strItemName = "LTCG@10 Manually" Or strItemName = "LTCG@10 (Specify)" Or strItemName = "Pass Through Income in the nature of LTCG @ 10%" Then
                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 1).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblTotalRevasedCost

                            ' Column 10 receives the same amount as column 1 for these 10% items.
                            ' This happens only in this branch and the 10% fallback of the next
                            ' one, not in the 112A branch.
                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 10).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 10).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblTotalRevasedCost

                            sprCapitalGain_Sheet1.Cells(intRow, 27).Text = "10"
                        ElseIf strItemName = "LTCG @ 12.5% (Specify)" Or strItemName = "Pass Through Income in the nature of LTCG @ 12.5%" Then
                            ' Column 8 and column 11 are kept in step for 12.5% items. Column 11
                            ' is not part of the rounding loop at the end.
                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblTotalRevasedCost

                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblTotalRevasedCost

                            ' Assigning the Double 12.5 to Text converts it to a string using the
                            ' current culture. The other labels are assigned as literal strings.
                            sprCapitalGain_Sheet1.Cells(intRow, 27).Text = 12.5
                        ElseIf strItemName = "Asset under proviso to section 112(1)(Without Indexation)" Or strItemName = "Zero Coupon Bonds" Or strItemName = "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation" Or strItemName = "Bonus Issue on Listed Shares" Then

                            If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) Then
                                ' Sales after the cut-off go to 12.5% (columns 8 and 11) for all
                                ' four items. Earlier sales go to column 2 at 20 for "Zero Coupon
                                ' Bonds" only, and to columns 1 and 10 at 10 for the other three.
                                ' A row with a non-date column 9 adds nothing.
                                If BriteRexMain.strAY >= "2025-26" And CDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) > "22/07/2024" Then
                                    sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblTotalRevasedCost

                                    sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblTotalRevasedCost

                                    sprCapitalGain_Sheet1.Cells(intRow, 27).Text = 12.5
                                ElseIf strItemName = "Zero Coupon Bonds" Then

                                    sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 2).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 2).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblTotalRevasedCost
                                    sprCapitalGain_Sheet1.Cells(intRow, 27).Text = "20"

                                Else
                                    sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 1).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblTotalRevasedCost

                                    sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 10).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 10).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblTotalRevasedCost

                                    sprCapitalGain_Sheet1.Cells(intRow, 27).Text = "10"

                                End If

                            End If
                        Else

                            ' And binds tighter than Or here. So "Pass Through Income in the
                            ' nature of LTCG 112A" enters this branch whatever its column 2 flag,
                            ' while other items need flag -1 and must not be debt mutual fund
                            ' units or property.
                            If Val(sprCapitalGain_Sheet1.Cells(intRow, 2).Value) = -1 And strItemName <> "Units of Debts Oriented Mutual Fund" And strItemName <> "Agricultural Land" And strItemName <> "Land" And strItemName <> "Plot" And strItemName <> "Residential Property" _
                                And strItemName <> "Building" And strItemName <> "Shop" Or strItemName = "Pass Through Income in the nature of LTCG 112A" Then

                                If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) Then
                                    If BriteRexMain.strAY >= "2025-26" And CDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) > "22/07/2024" Then

                                        ' This branch updates column 8 but not column 11, unlike
                                        ' the 12.5% item branches above.
                                        sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblTotalRevasedCost
                                        sprCapitalGain_Sheet1.Cells(intRow, 27).Text = 12.5

                                    Else
                                        sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 1).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblTotalRevasedCost
                                        sprCapitalGain_Sheet1.Cells(intRow, 27).Text = "10"
                                    End If


                                End If
                                ' This runs outside the IsDate check, so txt112A grows even when
                                ' no bucket was updated. For example, column 24 = 150000 and
                                ' column 28 = 20000 adds 130000 both here and to column 8 or
                                ' column 1.
                                txt112A.Text = Val(txt112A.Text) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblTotalRevasedCost

                            ElseIf strItemName = "Virtual Digital Asset" Or strItemName = "Virtual Digital Asset (Business/Profession)" Then

                                sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 6).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 6).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value)
                                sprCapitalGain_Sheet1.Cells(intRow, 27).Text = "30"

                            ElseIf Val(sprCapitalGain_Sheet1.Cells(intRow, 2).Value) <> -1 Then

                                ' The property rule applies only to a Resident or R-NOR status, a
                                ' property item, and an Individual or HUF assessee. Any other row
                                ' uses the plain sale-date split in the Else branch.
                                If (BriteRexMain.strResStatus = "Resident" Or BriteRexMain.strResStatus = "R-NOR") And blnisPropery And blnisIndividual Then
                                    If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) And IsDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) Then
                                        ' Both column 9 and column 13 must parse as dates, or the
                                        ' row adds nothing. The column 32 amount is used only when
                                        ' column 9 is on or after the cut-off and column 13 is
                                        ' before it. Any other pair of dates falls to column 2 at
                                        ' 20 using column 24.
                                        If CDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) >= "23/07/2024" And CDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) < "23/07/2024" Then

                                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 32).Value) - dblTotalRevasedCost

                                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 32).Value) - dblTotalRevasedCost

                                            ' Column 12 collects the column 32 amount only when
                                            ' column 32 is positive and column 31 is exactly 0.
                                            If Val(sprCapitalGain_Sheet1.Cells(intRow, 32).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(intRow, 31).Value) = 0 Then
                                                sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 12).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 12).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 32).Value) - dblTotalRevasedCost

                                            End If
                                            sprCapitalGain_Sheet1.Cells(intRow, 27).Text = 12.5
                                        Else
                                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 2).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 2).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblTotalRevasedCost
                                            sprCapitalGain_Sheet1.Cells(intRow, 27).Text = "20"
                                        End If
                                    End If

                                Else

                                    ' The split here depends only on column 9. A sale on or after
                                    ' the cut-off goes to 12.5% (columns 8 and 11), an earlier one
                                    ' to 20% in column 2.
                                    If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) Then
                                        If CDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) >= "23/07/2024" Then
                                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblTotalRevasedCost
                                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblTotalRevasedCost
                                            sprCapitalGain_Sheet1.Cells(intRow, 27).Text = 12.5
                                        Else
                                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 2).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 2).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblTotalRevasedCost
                                            sprCapitalGain_Sheet1.Cells(intRow, 27).Text = "20"

                                        End If
                                    End If
                                End If
                            Else
                                ' This mirrors the flag-not-minus-1 branch step for step. Any
                                ' change to one branch must be copied to the other, or flagged and
                                ' unflagged rows will diverge.
                                If (BriteRexMain.strResStatus = "Resident" Or BriteRexMain.strResStatus = "R-NOR") And blnisPropery And blnisIndividual Then
                                    If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) And IsDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) Then
                                        If CDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) >= "23/07/2024" And CDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) < "23/07/2024" Then

                                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 32).Value) - dblTotalRevasedCost

                                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 32).Value) - dblTotalRevasedCost

                                            If Val(sprCapitalGain_Sheet1.Cells(intRow, 32).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(intRow, 31).Value) = 0 Then
                                                sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 12).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 12).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 32).Value) - dblTotalRevasedCost

                                            End If
                                            sprCapitalGain_Sheet1.Cells(intRow, 27).Text = 12.5
                                        Else
                                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 2).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 2).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblTotalRevasedCost
                                            sprCapitalGain_Sheet1.Cells(intRow, 27).Text = "20"
                                        End If
                                    End If
                                Else

                                    If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) Then
                                        ' Comparing "on or after" the later day picks the same
                                        ' whole dates as "after" the earlier day used in the
                                        ' short-term branches.
                                        If CDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) >= "23/07/2024" Then
                                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblTotalRevasedCost

                                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblTotalRevasedCost
                                            sprCapitalGain_Sheet1.Cells(intRow, 27).Text = 12.5
                                        Else

                                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 2).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 2).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblTotalRevasedCost
                                            sprCapitalGain_Sheet1.Cells(intRow, 27).Text = "20"

                                        End If

                                    End If
                                End If

                            End If

                        End If

                    End If
                End If
            End If
        Next intRow
        ' The three deemed amounts are form-level values. They always go into installment row 4,
        ' whatever the dates of the entries.
        If dblDeemedSTCG <> 0 Then
            sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value) + dblDeemedSTCG
        End If

        If dblDeemedLTCGYes <> 0 Then
            sprCapitalGainBreakUp_Sheet1.Cells(4, 2).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 2).Value) + dblDeemedLTCGYes
        End If
        If dblDeemedLTCGNo <> 0 Then
            ' As with the per-row 12.5% items, the deemed amount is added to both column 8 and
            ' column 11.
            sprCapitalGainBreakUp_Sheet1.Cells(4, 8).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 8).Value) + dblDeemedLTCGNo

            sprCapitalGainBreakUp_Sheet1.Cells(4, 11).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 11).Value) + dblDeemedLTCGNo

        End If


        ' Math.Round uses banker's rounding by default, so 2.5 becomes 2 and 3.5 becomes 4. This
        ' applies only to columns 1 to 8. Columns 10 to 12 keep their fractions.
        For intRow = 1 To 5
            sprCapitalGainBreakUp_Sheet1.Cells(intRow, 1).Value = Math.Round(sprCapitalGainBreakUp_Sheet1.Cells(intRow, 1).Value)
            sprCapitalGainBreakUp_Sheet1.Cells(intRow, 2).Value = Math.Round(sprCapitalGainBreakUp_Sheet1.Cells(intRow, 2).Value)
            sprCapitalGainBreakUp_Sheet1.Cells(intRow, 3).Value = Math.Round(sprCapitalGainBreakUp_Sheet1.Cells(intRow, 3).Value)
            sprCapitalGainBreakUp_Sheet1.Cells(intRow, 4).Value = Math.Round(sprCapitalGainBreakUp_Sheet1.Cells(intRow, 4).Value)
            sprCapitalGainBreakUp_Sheet1.Cells(intRow, 5).Value = Math.Round(sprCapitalGainBreakUp_Sheet1.Cells(intRow, 5).Value)
            sprCapitalGainBreakUp_Sheet1.Cells(intRow, 6).Value = Math.Round(sprCapitalGainBreakUp_Sheet1.Cells(intRow, 6).Value)
            sprCapitalGainBreakUp_Sheet1.Cells(intRow, 7).Value = Math.Round(sprCapitalGainBreakUp_Sheet1.Cells(intRow, 7).Value)
            sprCapitalGainBreakUp_Sheet1.Cells(intRow, 8).Value = Math.Round(sprCapitalGainBreakUp_Sheet1.Cells(intRow, 8).Value)
        Next
        ' Val drops anything after the leading number, so the box ends up holding only the rounded
        ' numeric total.
        txt112A.Text = Math.Round(Val(txt112A.Text))
        ' strAY is compared as text, like the cut-off checks above. Years at or above the literal
        ' take their columns 3 and 4 extras from the database, and earlier years take them from
        ' the two text boxes.
        If BriteRexMain.strAY >= "2021-22" Then
            'Added on 01.10.2021 For New tax regometime
            BriteRexMain.StrSql = "select * from CG111A97A where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and AY='" & BriteRexMain.strAY.Replace("\", "\\").Replace("'", "''") & "'"
            Dim tblCg As DataTable = Connect.GetTable(BriteRexMain.StrSql)
            Dim intRow1 As Integer
            ' More than one matching row adds up. Rows whose CGDesc is neither "111AApp" nor
            ' "111ANotApp" are ignored.
            For intRow1 = 0 To tblCg.Rows.Count - 1
                Dim CSType = tblCg.Rows(intRow1)("CGDesc").ToString
                If CSType = "111AApp" Then
                    ' The five period fields map in order to installment rows 1 to 5: UptoJune,
                    ' UptoSep, UptoDec, UptoMar and UptoApr. Each sum is rounded again after the
                    ' addition.
                    sprCapitalGainBreakUp_Sheet1.Cells(1, 3).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 3).Value) + Val(tblCg.Rows(intRow1)("UptoJune").ToString))
                    sprCapitalGainBreakUp_Sheet1.Cells(2, 3).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 3).Value) + Val(tblCg.Rows(intRow1)("UptoSep").ToString))
                    sprCapitalGainBreakUp_Sheet1.Cells(3, 3).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 3).Value) + Val(tblCg.Rows(intRow1)("UptoDec").ToString))
                    sprCapitalGainBreakUp_Sheet1.Cells(4, 3).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 3).Value) + Val(tblCg.Rows(intRow1)("UptoMar").ToString))
                    sprCapitalGainBreakUp_Sheet1.Cells(5, 3).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 3).Value) + Val(tblCg.Rows(intRow1)("UptoApr").ToString))
                ElseIf CSType = "111ANotApp" Then
                    ' Same row mapping as above, but added into column 4 instead of column 3.
                    sprCapitalGainBreakUp_Sheet1.Cells(1, 4).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 4).Value) + Val(tblCg.Rows(intRow1)("UptoJune").ToString))
                    sprCapitalGainBreakUp_Sheet1.Cells(2, 4).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 4).Value) + Val(tblCg.Rows(intRow1)("UptoSep").ToString))
                    sprCapitalGainBreakUp_Sheet1.Cells(3, 4).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 4).Value) + Val(tblCg.Rows(intRow1)("UptoDec").ToString))
                    sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value) + Val(tblCg.Rows(intRow1)("UptoMar").ToString))
                    sprCapitalGainBreakUp_Sheet1.Cells(5, 4).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 4).Value) + Val(tblCg.Rows(intRow1)("UptoApr").ToString))
                End If
            Next intRow1
            ' The table is only used inside this block, so it is disposed of as soon as the loop
            ' ends.
            tblCg.Dispose()
        Else
            ' For older years only installment row 4 receives these two amounts, and non-numeric
            ' text in either box counts as 0 through Val.
            sprCapitalGainBreakUp_Sheet1.Cells(4, 3).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 3).Value) + Val(txt947111A.Text))
            sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value) + Val(txt947Not111A.Text))

        End If
    End Sub
End Class
