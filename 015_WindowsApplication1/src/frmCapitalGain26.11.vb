' Splits four figures from row 6 of the break-up sheet into the set-off sheet, then offsets the
' row 0 amounts against column 9 of selected rows in an order chosen by the STCGApp option. It
' also checks sale and purchase dates on the capital gain grid as the user leaves a cell, and
' enables text tips on that grid. The set-off method rebuilds columns 2 to 8 of rows 1 to 7 on
' every run. It depends on rows 2, 3, 6 and 7 of column 9 already holding values. The date check
' reads the shared dtAYBeginDate string each time it runs.
Partial Public Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the set-off sheet from the break-up sheet. Each positive figure goes to column 1 of
    ''' its row, and each non-positive figure goes to row 0 as a positive size. Three of those row 0
    ''' sizes are then offset greedily, row by row, against column 9, and the amount used from each
    ''' row is written into that row's cell in the figure's column.
    ''' </summary>
    Private Sub CGInterHeadSetoff()


        Dim DblLtcgTaxAtRateAvail, DblLtcgNorm, DblLTCG_Prop, DblSTCG_Prop As Double
        Dim cyLoss As Double
        Dim chkingfor As String

        ' All four inputs come from row 6 of the break-up sheet, columns 4, 5, 7 and 8. Val turns
        ' empty or non-numeric text into 0.
        DblLtcgTaxAtRateAvail = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 4).Value)
        DblLtcgNorm = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 5).Value)
        DblLTCG_Prop = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 7).Value)
        DblSTCG_Prop = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 8).Value)

        cyLoss = 0

        ' Each of the four blocks splits by sign. For example, -300 gives (6,1)=0 and (0,7)=300,
        ' and 450 gives (6,1)=450 and (0,7)=0. Zero takes the else path and writes 0 to both
        ' cells.
        If DblLTCG_Prop > 0.0 Then
            sprCGSetOff_Sheet1.Cells(6, 1).Value = DblLTCG_Prop
            sprCGSetOff_Sheet1.Cells(0, 7).Value = 0
        Else
            sprCGSetOff_Sheet1.Cells(6, 1).Value = 0
            sprCGSetOff_Sheet1.Cells(0, 7).Value = (-(DblLTCG_Prop))
        End If
        If DblSTCG_Prop > 0.0 Then
            sprCGSetOff_Sheet1.Cells(7, 1).Value = DblSTCG_Prop
            sprCGSetOff_Sheet1.Cells(0, 8).Value = 0
        Else
            sprCGSetOff_Sheet1.Cells(7, 1).Value = 0
            sprCGSetOff_Sheet1.Cells(0, 8).Value = (-(DblSTCG_Prop))
        End If
        If DblLtcgTaxAtRateAvail > 0.0 Then
            sprCGSetOff_Sheet1.Cells(3, 1).Value = DblLtcgTaxAtRateAvail
            sprCGSetOff_Sheet1.Cells(0, 4).Value = 0
        Else
            sprCGSetOff_Sheet1.Cells(3, 1).Value = 0
            sprCGSetOff_Sheet1.Cells(0, 4).Value = (-(DblLtcgTaxAtRateAvail))
        End If
        If DblLtcgNorm > 0.0 Then
            sprCGSetOff_Sheet1.Cells(2, 1).Value = DblLtcgNorm
            sprCGSetOff_Sheet1.Cells(0, 3).Value = 0
        Else
            sprCGSetOff_Sheet1.Cells(2, 1).Value = 0
            sprCGSetOff_Sheet1.Cells(0, 3).Value = (-(DblLtcgNorm))
        End If

        ' Clears the previous set-off results so a rerun starts from empty cells. Column 1 and row
        ' 0, written just above, and column 9 are outside this range and keep their values.
        For k As Integer = 1 To 7
            sprCGSetOff_Sheet1.Cells(k, 2).Text = ""
            sprCGSetOff_Sheet1.Cells(k, 3).Text = ""
            sprCGSetOff_Sheet1.Cells(k, 4).Text = ""
            sprCGSetOff_Sheet1.Cells(k, 5).Text = ""
            sprCGSetOff_Sheet1.Cells(k, 6).Text = ""
            sprCGSetOff_Sheet1.Cells(k, 7).Text = ""
            sprCGSetOff_Sheet1.Cells(k, 8).Text = ""

        Next


        ' The variables are zeroed and then reloaded from row 0, so from here on they hold the
        ' sizes to be offset rather than the signed inputs. Only columns 3, 4 and 7 are reloaded;
        ' the column 8 amount takes no part in the set-off below.
        DblLtcgTaxAtRateAvail = 0.0
        cyLoss = 0.0
        DblLTCG_Prop = 0.0
        DblLtcgNorm = 0.0
        'Updating No Loss Available.....

        DblLtcgNorm = Val(sprCGSetOff_Sheet1.Cells(0, 3).Value)
        DblLtcgTaxAtRateAvail = Val(sprCGSetOff_Sheet1.Cells(0, 4).Value)
        DblLTCG_Prop = Val(sprCGSetOff_Sheet1.Cells(0, 7).Value)



        ' A missing STCGApp key counts as "False". CBool accepts "True", "False" or numeric text,
        ' and other text raises an InvalidCastException.
        If dtOption.Select("KeyName ='STCGApp'").Length > 0 Then
            chkingfor = dtOption.Select("KeyName ='STCGApp'")(0)("KeyValue").ToString
        Else
            chkingfor = "False"
        End If

        ' With the option on, the order is: column 3 against rows 3, 6, 7; column 7 against rows
        ' 2, 3, 7; column 4 against rows 2, 6, 7.
        If CBool(chkingfor) = True Then

            If DblLtcgNorm > 0.0 Then
                If DblLtcgNorm > 0.0 Then  'Rec 1
                    ' Each step takes the row's column 9 value as the amount available, writes
                    ' min(available, remaining) into that row's cell for this column, and lowers
                    ' the remaining amount. For example, remaining 500 with (3,9)=200 writes 200
                    ' and leaves 300; then (6,9)=400 writes 300 and leaves 0, so row 7 is skipped.
                    If Val(sprCGSetOff_Sheet1.Cells(3, 9).Value) > 0.0 Then
                        'Rec 1
                        cyLoss = Val(sprCGSetOff_Sheet1.Cells(3, 9).Value)
                        ' With equal amounts, the >= branch applies, the whole remainder is
                        ' written, and later rows are skipped.
                        If cyLoss >= DblLtcgNorm Then
                            sprCGSetOff_Sheet1.Cells(3, 3).Value = DblLtcgNorm
                            DblLtcgNorm = 0.0
                        Else
                            sprCGSetOff_Sheet1.Cells(3, 3).Value = cyLoss
                            DblLtcgNorm = DblLtcgNorm - cyLoss
                        End If
                    End If
                End If
                If DblLtcgNorm > 0.0 Then 'Rec 2
                    If Val(sprCGSetOff_Sheet1.Cells(6, 9).Value) > 0.0 Then
                        'Rec 2
                        cyLoss = Val(sprCGSetOff_Sheet1.Cells(6, 9).Value)
                        If cyLoss >= DblLtcgNorm Then
                            sprCGSetOff_Sheet1.Cells(6, 3).Value = DblLtcgNorm
                            DblLtcgNorm = 0.0
                        Else
                            sprCGSetOff_Sheet1.Cells(6, 3).Value = cyLoss
                            DblLtcgNorm = DblLtcgNorm - cyLoss
                        End If
                    End If
                End If
                If DblLtcgNorm > 0.0 Then
                    If Val(sprCGSetOff_Sheet1.Cells(7, 9).Value) > 0.0 Then
                        'Rec 3
                        cyLoss = Val(sprCGSetOff_Sheet1.Cells(7, 9).Value)
                        If cyLoss >= DblLtcgNorm Then
                            sprCGSetOff_Sheet1.Cells(7, 3).Value = DblLtcgNorm
                            DblLtcgNorm = 0.0
                        Else
                            sprCGSetOff_Sheet1.Cells(7, 3).Value = cyLoss
                            DblLtcgNorm = DblLtcgNorm - cyLoss
                        End If
                    End If
                End If
            End If

            ' Column 9 is only read, never reduced. Row 3's amount, already offered to column 3
            ' above, is offered again in full here.
            If DblLTCG_Prop > 0.0 Then  '-------------------
                If DblLTCG_Prop > 0.0 Then  'Rec 1
                    If Val(sprCGSetOff_Sheet1.Cells(2, 9).Value) > 0.0 Then
                        'Rec 1
                        cyLoss = Val(sprCGSetOff_Sheet1.Cells(2, 9).Value)
                        If cyLoss >= DblLTCG_Prop Then
                            sprCGSetOff_Sheet1.Cells(2, 7).Value = DblLTCG_Prop
                            DblLTCG_Prop = 0.0
                        Else
                            sprCGSetOff_Sheet1.Cells(2, 7).Value = cyLoss
                            DblLTCG_Prop = DblLTCG_Prop - cyLoss
                        End If
                    End If
                End If
                If DblLTCG_Prop > 0.0 Then    'Rec 2
                    If Val(sprCGSetOff_Sheet1.Cells(3, 9).Value) > 0.0 Then
                        'Rec 2
                        cyLoss = Val(sprCGSetOff_Sheet1.Cells(3, 9).Value)
                        If cyLoss >= DblLTCG_Prop Then
                            sprCGSetOff_Sheet1.Cells(3, 7).Value = DblLTCG_Prop
                            DblLTCG_Prop = 0.0
                        Else
                            sprCGSetOff_Sheet1.Cells(3, 7).Value = cyLoss
                            DblLTCG_Prop = DblLTCG_Prop - cyLoss
                        End If
                    End If
                End If
                If DblLTCG_Prop > 0.0 Then
                    If Val(sprCGSetOff_Sheet1.Cells(7, 9).Value) > 0.0 Then
                        'Rec 4
                        cyLoss = Val(sprCGSetOff_Sheet1.Cells(7, 9).Value)
                        If cyLoss >= DblLTCG_Prop Then
                            sprCGSetOff_Sheet1.Cells(7, 7).Value = DblLTCG_Prop
                            DblLTCG_Prop = 0.0
                        Else
                            sprCGSetOff_Sheet1.Cells(7, 7).Value = cyLoss
                            DblLTCG_Prop = DblLTCG_Prop - cyLoss
                        End If
                    End If
                End If
            End If


            ' The first two steps for column 4 check that something remains, but the row 7 step
            ' below does not.
            If DblLtcgTaxAtRateAvail > 0.0 Then
                If DblLtcgTaxAtRateAvail > 0.0 Then
                    If Val(sprCGSetOff_Sheet1.Cells(2, 9).Value) > 0.0 Then
                        'Rec 1
                        cyLoss = Val(sprCGSetOff_Sheet1.Cells(2, 9).Value)
                        If cyLoss >= DblLtcgTaxAtRateAvail Then
                            sprCGSetOff_Sheet1.Cells(2, 4).Value = DblLtcgTaxAtRateAvail
                            DblLtcgTaxAtRateAvail = 0.0
                        Else
                            sprCGSetOff_Sheet1.Cells(2, 4).Value = cyLoss
                            DblLtcgTaxAtRateAvail = DblLtcgTaxAtRateAvail - cyLoss
                        End If
                    End If
                End If
                If DblLtcgTaxAtRateAvail > 0.0 Then
                    If Val(sprCGSetOff_Sheet1.Cells(6, 9).Value) > 0.0 Then
                        'Rec 3
                        cyLoss = Val(sprCGSetOff_Sheet1.Cells(6, 9).Value)
                        If cyLoss >= DblLtcgTaxAtRateAvail Then
                            sprCGSetOff_Sheet1.Cells(6, 4).Value = DblLtcgTaxAtRateAvail
                            DblLtcgTaxAtRateAvail = 0.0
                        Else
                            sprCGSetOff_Sheet1.Cells(6, 4).Value = cyLoss
                            DblLtcgTaxAtRateAvail = DblLtcgTaxAtRateAvail - cyLoss
                        End If
                    End If
                End If
                ' This step runs whenever (7,9) is positive. If nothing remains, cyLoss >= 0
                ' holds, so (7,4) receives 0 and the remaining amount stays 0.
                If Val(sprCGSetOff_Sheet1.Cells(7, 9).Value) > 0.0 Then
                    'Rec 3
                    cyLoss = Val(sprCGSetOff_Sheet1.Cells(7, 9).Value)
                    If cyLoss >= DblLtcgTaxAtRateAvail Then
                        sprCGSetOff_Sheet1.Cells(7, 4).Value = DblLtcgTaxAtRateAvail
                        DblLtcgTaxAtRateAvail = 0.0
                    Else
                        sprCGSetOff_Sheet1.Cells(7, 4).Value = cyLoss
                        DblLtcgTaxAtRateAvail = DblLtcgTaxAtRateAvail - cyLoss
                    End If
                End If
            End If


        Else
            ' With the option off, each column uses a different row order: column 7 against rows 7
            ' then 3, column 4 against rows 6 then 7, and column 3 against rows 6, 7, then 3.
            If DblLTCG_Prop > 0.0 Then
                If DblLTCG_Prop > 0.0 Then
                    If Val(sprCGSetOff_Sheet1.Cells(7, 9).Value) > 0.0 Then

                        cyLoss = Val(sprCGSetOff_Sheet1.Cells(7, 9).Value)
                        If cyLoss >= DblLTCG_Prop Then
                            sprCGSetOff_Sheet1.Cells(7, 7).Value = DblLTCG_Prop
                            DblLTCG_Prop = 0.0
                        Else
                            sprCGSetOff_Sheet1.Cells(7, 7).Value = cyLoss
                            DblLTCG_Prop = DblLTCG_Prop - cyLoss
                        End If
                    End If
                End If
                If DblLTCG_Prop > 0.0 Then
                    If Val(sprCGSetOff_Sheet1.Cells(3, 9).Value) > 0.0 Then
                        'Rec 1
                        cyLoss = Val(sprCGSetOff_Sheet1.Cells(3, 9).Value)
                        If cyLoss >= DblLTCG_Prop Then
                            sprCGSetOff_Sheet1.Cells(3, 7).Value = DblLTCG_Prop
                            DblLTCG_Prop = 0.0
                        Else
                            sprCGSetOff_Sheet1.Cells(3, 7).Value = cyLoss
                            DblLTCG_Prop = DblLTCG_Prop - cyLoss
                        End If
                    End If
                End If
            End If
            ' Same greedy step as in the other branch, starting here from row 6.
            If DblLtcgTaxAtRateAvail > 0.0 Then
                If DblLtcgTaxAtRateAvail > 0.0 Then
                    If Val(sprCGSetOff_Sheet1.Cells(6, 9).Value) > 0.0 Then
                        'Rec 1
                        cyLoss = Val(sprCGSetOff_Sheet1.Cells(6, 9).Value)
                        If cyLoss >= DblLtcgTaxAtRateAvail Then
                            sprCGSetOff_Sheet1.Cells(6, 4).Value = DblLtcgTaxAtRateAvail
                            DblLtcgTaxAtRateAvail = 0.0
                        Else
                            sprCGSetOff_Sheet1.Cells(6, 4).Value = cyLoss
                            DblLtcgTaxAtRateAvail = DblLtcgTaxAtRateAvail - cyLoss
                        End If
                    End If
                End If

                ' Like its counterpart above, this row 7 step does not check the remaining amount
                ' first, so it can write 0 into (7,4).
                If Val(sprCGSetOff_Sheet1.Cells(7, 9).Value) > 0.0 Then
                    'Rec 2
                    cyLoss = Val(sprCGSetOff_Sheet1.Cells(7, 9).Value)
                    If cyLoss >= DblLtcgTaxAtRateAvail Then
                        sprCGSetOff_Sheet1.Cells(7, 4).Value = DblLtcgTaxAtRateAvail
                        DblLtcgTaxAtRateAvail = 0.0
                    Else
                        sprCGSetOff_Sheet1.Cells(7, 4).Value = cyLoss
                        DblLtcgTaxAtRateAvail = DblLtcgTaxAtRateAvail - cyLoss
                    End If
                End If
            End If
            ' Row 3 comes last here, while with the option on it comes first. Because of this, the
            ' option changes which rows absorb the amount when column 9 cannot cover all of it.
            If DblLtcgNorm > 0.0 Then
                ' -------LTG 10
                If DblLtcgNorm > 0.0 Then
                    If Val(sprCGSetOff_Sheet1.Cells(6, 9).Value) > 0.0 Then
                        'Rec 1
                        cyLoss = Val(sprCGSetOff_Sheet1.Cells(6, 9).Value)
                        If cyLoss >= DblLtcgNorm Then
                            sprCGSetOff_Sheet1.Cells(6, 3).Value = DblLtcgNorm
                            DblLtcgNorm = 0.0
                        Else
                            sprCGSetOff_Sheet1.Cells(6, 3).Value = cyLoss
                            DblLtcgNorm = DblLtcgNorm - cyLoss
                        End If
                    End If
                End If

                If DblLtcgNorm > 0.0 Then
                    If Val(sprCGSetOff_Sheet1.Cells(7, 9).Value) > 0.0 Then
                        'Rec 3
                        cyLoss = Val(sprCGSetOff_Sheet1.Cells(7, 9).Value)
                        If cyLoss >= DblLtcgNorm Then
                            sprCGSetOff_Sheet1.Cells(7, 3).Value = DblLtcgNorm
                            DblLtcgNorm = 0.0
                        Else
                            sprCGSetOff_Sheet1.Cells(7, 3).Value = cyLoss
                            DblLtcgNorm = DblLtcgNorm - cyLoss
                        End If
                    End If
                End If

                If DblLtcgNorm > 0.0 Then
                    If Val(sprCGSetOff_Sheet1.Cells(3, 9).Value) > 0.0 Then
                        'Rec 5
                        cyLoss = Val(sprCGSetOff_Sheet1.Cells(3, 9).Value)
                        If cyLoss >= DblLtcgNorm Then
                            sprCGSetOff_Sheet1.Cells(3, 3).Value = DblLtcgNorm
                            DblLtcgNorm = 0.0
                        Else
                            sprCGSetOff_Sheet1.Cells(3, 3).Value = cyLoss
                            DblLtcgNorm = DblLtcgNorm - cyLoss
                        End If
                    End If
                End If
            End If

        End If


    End Sub
    ''' <summary>
    ''' Checks the row of the cell being left. The returned flag is discarded, so the only lasting
    ''' effect is the cell colouring.
    ''' </summary>
    Private Sub sprCapitalGain_LeaveCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles sprCapitalGain.LeaveCell
        ChkSale_PurchaseDate(e.Row, e.Column)
    End Sub

    ''' <summary>
    ''' Colours the sale date cell (column 9) and the purchase date cell (column 13) red or black,
    ''' and returns True when either is marked red.
    ''' </summary>
    Private Function ChkSale_PurchaseDate(ByVal intRow As Short, ByVal intCol As Short) As Boolean
        Dim blnError As Boolean
        Dim dtSaleDate, dtPurchaseDate As Date
        Select Case intCol
            ' Only leaving column 9 or column 11 triggers the check. Leaving any other column
            ' returns False and leaves the colours as they are.
            Case 9, 11
                ' If the text is not a date, dtSaleDate stays at its default, the earliest Date
                ' value. The range test below therefore marks it red, unless the row is a stock in
                ' trade conversion.
                If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) And sprCapitalGain_Sheet1.Cells(intRow, 9).Text <> "" Then
                    dtSaleDate = Date.Parse(sprCapitalGain_Sheet1.Cells(intRow, 9).Text)
                    dtSaleDate.ToString("dd/MM/yyyy")
                End If
                ' The sale date must fall in the year before dtAYBeginDate: on or after that date
                ' minus one year, and before the date itself. A sale exactly one year earlier
                ' passes, while one on the begin date or one day before the lower bound is marked
                ' red. Both strings are parsed using the current culture.
                If (CDate(dtSaleDate) < DateAdd(DateInterval.Year, -1, Date.Parse(dtAYBeginDate))) Or (CDate(dtSaleDate) >= Date.Parse(dtAYBeginDate)) Then
                    ' Rows whose column 0 or column 1 text is exactly "Convert to Stock in Trade"
                    ' skip the range rule, and their sale date is shown in black.
                    If sprCapitalGain_Sheet1.Cells(intRow, 0).Text <> "Convert to Stock in Trade" And sprCapitalGain_Sheet1.Cells(intRow, 1).Text <> "Convert to Stock in Trade" Then
                        sprCapitalGain_Sheet1.Cells(intRow, 9).ForeColor = Color.Red
                        blnError = True
                        ' Leaving the Select here skips the purchase date check, so column 13
                        ' keeps whatever colour it had before.
                        Exit Select
                    Else
                        sprCapitalGain_Sheet1.Cells(intRow, 9).ForeColor = Color.Black
                    End If
                Else
                    sprCapitalGain_Sheet1.Cells(intRow, 9).ForeColor = Color.Black
                End If

                ' Unparsable purchase text leaves dtPurchaseDate at its default, and the
                ' comparison below then skips it.
                If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) And sprCapitalGain_Sheet1.Cells(intRow, 13).Text <> "" Then
                    dtPurchaseDate = Date.Parse(sprCapitalGain_Sheet1.Cells(intRow, 13).Text)
                    dtPurchaseDate.ToString("dd/MM/yyyy")
                End If
                ' The comparison runs only when both dates were parsed. A purchase on the same day
                ' as the sale passes; only a later purchase date is marked red.
                If dtPurchaseDate <> Nothing And dtSaleDate <> Nothing And dtPurchaseDate > dtSaleDate Then
                    sprCapitalGain_Sheet1.Cells(intRow, 13).ForeColor = Color.Red
                    blnError = True
                    Exit Select
                Else
                    sprCapitalGain_Sheet1.Cells(intRow, 13).ForeColor = Color.Black
                End If

        End Select
        ' Returns True as soon as either rule marks a cell red, and False when the column is not 9
        ' or 11 or both dates pass.
        ChkSale_PurchaseDate = blnError
    End Function
    ''' <summary>
    ''' Every text tip request on the capital gain grid is allowed to show, whatever cell it is for.
    ''' </summary>
    Private Sub sprCapitalGain_TextTipFetch(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles sprCapitalGain.TextTipFetch
        e.ShowTip = True
    End Sub
End Class
