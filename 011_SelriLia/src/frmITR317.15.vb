' Computes capital-gain totals and sets losses off against gains across the form's spread sheets.
' CalculateTotalCG adds chosen rows of column 4 on the short-term and long-term sheets. It stores
' each sum either as a loss (row 0, columns 3 to 7, as a positive amount) or as a gain (column 2,
' rows 1 to 5). It then calls CGSetOff, which reads those cells back and uses the gains in a fixed
' order of rows to cover each loss. CGSetOff finally copies column 8 of rows 1 to 5 into the
' current-year set-off sheet and five text boxes. The set-off sheet is the only state the two
' methods share, so CGSetOff depends on CalculateTotalCG having filled it first.
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

#Region "Functions"
    ''' <summary>
    ''' Each of the five categories ends up as a loss or a gain, never both, because the other cell
    ''' of its pair is blanked. This stops a value from an earlier run from staying on the sheet.
    ''' </summary>
    Private Sub CalculateTotalCG()
        Dim OthersLTTaxableAfterLossesSetoff As Double = 0.0
        Dim OthersLTNonTaxableAfterLossesSetoff As Double = 0.0
        Dim OthersSTTaxableAfterLossesSetoff As Double = 0.0
        Dim OthersSTNonTaxableAfterLossesSetoff As Double = 0.0

        ' Row 58 of the short-term sheet is shown as the total. Val turns an empty or non-numeric
        ' cell into 0.
        txtTotalCGSTCG.Text = Val(sprSTCG_Sheet1.Cells(58, 4).Value)
        ' Rows 27 and 29 of the short-term sheet feed the column 3 / row 1 pair.
        OthersSTNonTaxableAfterLossesSetoff = Val(sprSTCG_Sheet1.Cells(27, 4).Value) + Val(sprSTCG_Sheet1.Cells(29, 4).Value)
        ' Held at 0 at this point, so the column 4 / row 2 pair always ends with the loss blank
        ' and 0 as the gain. The variable is reused later for the long-term sheet.
        OthersLTNonTaxableAfterLossesSetoff = 0.0

        ' Seven rows of the short-term sheet make up the column 5 / row 3 pair.
        OthersSTTaxableAfterLossesSetoff = Val(Val(sprSTCG_Sheet1.Cells(12, 4).Value) + Val(sprSTCG_Sheet1.Cells(16, 4).Value) + Val(sprSTCG_Sheet1.Cells(30, 4).Value) + _
        Val(sprSTCG_Sheet1.Cells(52, 4).Value) + Val(sprSTCG_Sheet1.Cells(56, 4).Value) + Val(sprSTCG_Sheet1.Cells(57, 4).Value) + Val(sprSTCG_Sheet1.Cells(40, 4).Value))
        ' A negative sum is stored as a positive loss. For example, -2500 puts 2500 in row 0
        ' column 3 and blanks row 1 column 2. A sum of 0 or more goes to row 1 column 2 instead,
        ' so zero counts as a gain.
        If OthersSTNonTaxableAfterLossesSetoff < 0.0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = OthersSTNonTaxableAfterLossesSetoff * -1
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = OthersSTNonTaxableAfterLossesSetoff

        End If

        If OthersLTNonTaxableAfterLossesSetoff < 0.0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = OthersLTNonTaxableAfterLossesSetoff * -1
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = OthersLTNonTaxableAfterLossesSetoff
        End If


        If OthersSTTaxableAfterLossesSetoff < 0.0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = OthersSTTaxableAfterLossesSetoff * -1
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = OthersSTTaxableAfterLossesSetoff
        End If

        ' Row 77 of the long-term sheet is shown as the long-term total.
        txtTotalLTCG.Text = Val(sprLTCG_Sheet1.Cells(77, 4).Value)

        ' Seven rows of the long-term sheet make up the column 7 / row 5 pair.
        OthersLTTaxableAfterLossesSetoff = Val(Val(sprLTCG_Sheet1.Cells(12, 4).Value) + Val(sprLTCG_Sheet1.Cells(18, 4).Value) + Val(sprLTCG_Sheet1.Cells(28, 4).Value) + _
      Val(sprLTCG_Sheet1.Cells(54, 4).Value) + Val(sprLTCG_Sheet1.Cells(71, 4).Value) + Val(sprLTCG_Sheet1.Cells(75, 4).Value) + Val(sprLTCG_Sheet1.Cells(76, 4).Value))

        ' Rows 39 and 43 of the long-term sheet make up the column 6 / row 4 pair.
        OthersLTNonTaxableAfterLossesSetoff = Val(sprLTCG_Sheet1.Cells(39, 4).Value) + Val(sprLTCG_Sheet1.Cells(43, 4).Value)
        If OthersLTNonTaxableAfterLossesSetoff < 0.0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = OthersLTNonTaxableAfterLossesSetoff * -1
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = OthersLTNonTaxableAfterLossesSetoff
        End If

        If OthersLTTaxableAfterLossesSetoff < 0.0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = OthersLTTaxableAfterLossesSetoff * -1
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = OthersLTTaxableAfterLossesSetoff
        End If
        ' Must come after all five pairs are written, because CGSetOff reads its inputs back from
        ' the set-off sheet, not from these locals.
        CGSetOff()
    End Sub

    ''' <summary>
    ''' Each loss is covered by gains taken in a fixed order of rows, and each amount used is
    ''' written in that loss's column on the gain's row. The gain amounts are never reduced, so
    ''' every block below starts from the full column 2 values.
    ''' </summary>
    Private Sub CGSetOff()

        Dim OthersSTTaxableAfterLossesSetoff As Double = 0.0
        Dim OthersSTNonTaxableAfterLossesSetoff As Double = 0.0
        Dim OthersLTTaxableAfterLossesSetoff As Double = 0.0
        Dim OthersLTNonTaxableAfterLossesSetoff As Double = 0.0
        Dim OthersSTTaxable As Double = 0.0
        Dim OthersSTNonTaxable As Double = 0.0
        Dim OthersLTTaxable As Double = 0.0
        Dim OthersLTNonTaxable As Double = 0.0
        Dim STTaxableBalance As Double = 0.0
        Dim OutPutValue As Double = 0.0

        ' Losses are read back from row 0, columns 3 to 7, where CalculateTotalCG stored them as
        ' positive numbers. A blank cell reads as 0, and its block is then skipped.
        OthersSTTaxable = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value)
        OthersSTNonTaxable = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value)
        OthersLTTaxable = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value)
        OthersLTNonTaxable = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value)
        STTaxableBalance = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value)

        ' Gains come from column 2 of rows 1, 3, 4 and 5. Row 4 holds the long-term rows 39 plus
        ' 43, and row 5 holds the seven-row long-term sum.
        OthersSTNonTaxableAfterLossesSetoff = sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value
        OthersSTTaxableAfterLossesSetoff = sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value
        OthersLTTaxableAfterLossesSetoff = sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value
        OthersLTNonTaxableAfterLossesSetoff = sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value

        ' Blanks set-off cells in rows 1 to 5 before they are recomputed. Column 2 gains and
        ' column 8 are left as they are.
        For i As Integer = 1 To 5
            If i = 1 Then
                sprCGSetOffLOsses_Sheet1.Cells(i, 3).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 7).Text = ""
            ElseIf i = 2 Then
                sprCGSetOffLOsses_Sheet1.Cells(i, 4).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 7).Text = ""
            ElseIf i = 3 Then
                sprCGSetOffLOsses_Sheet1.Cells(i, 5).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 7).Text = ""
            ElseIf i = 4 Then
                sprCGSetOffLOsses_Sheet1.Cells(i, 6).Text = ""
            ElseIf i = 5 Then
                sprCGSetOffLOsses_Sheet1.Cells(i, 3).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 4).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 5).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 7).Text = ""
            End If
        Next
        ' The loss in column 3 is covered from row 3 first, then row 5, then row 4, and stops once
        ' it reaches 0. Example: a loss of 100 with gains of 60, 30 and 50 writes 60, 30 and 10 in
        ' column 3 of rows 3, 5 and 4.
        If OthersSTTaxable > 0 Then
            If OthersSTTaxableAfterLossesSetoff > 0.0 Then
                OutPutValue = OthersSTTaxableAfterLossesSetoff
                ' If the gain covers all of the remaining loss, only the loss amount is recorded
                ' and the remainder becomes 0. Otherwise the whole gain is recorded and
                ' subtracted, and the next row is tried.
                If OutPutValue >= OthersSTTaxable Then
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = OthersSTTaxable

                    OthersSTTaxable = 0.0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = OutPutValue
                    OthersSTTaxable = OthersSTTaxable - OutPutValue
                End If
            End If
            ' Runs only while part of the column 3 loss is still left after row 3.
            If OthersSTTaxable > 0.0 Then
                If OthersLTNonTaxableAfterLossesSetoff > 0.0 Then
                    OutPutValue = OthersLTNonTaxableAfterLossesSetoff
                    If OutPutValue >= OthersSTTaxable Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = OthersSTTaxable

                        OthersSTTaxable = 0.0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = OutPutValue
                        OthersSTTaxable = OthersSTTaxable - OutPutValue
                    End If
                End If
            End If
            If OthersSTTaxable > 0.0 Then
                If OthersLTTaxableAfterLossesSetoff > 0.0 Then
                    OutPutValue = OthersLTTaxableAfterLossesSetoff
                    If OutPutValue >= OthersSTTaxable Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = OthersSTTaxable

                        OthersSTTaxable = 0.0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = OutPutValue
                        OthersSTTaxable = OthersSTTaxable - OutPutValue
                    End If
                End If
            End If
        End If
        ' The loss in column 5 is covered the same way, from rows 1, 5 and 4 in that order,
        ' writing into column 5. Example: a loss of 40 with a row 1 gain of 50 writes 40 in row 1
        ' and leaves rows 5 and 4 untouched.
        If OthersLTTaxable > 0 Then
            If OthersSTNonTaxableAfterLossesSetoff > 0.0 Then
                OutPutValue = OthersSTNonTaxableAfterLossesSetoff
                If OutPutValue >= OthersLTTaxable Then
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = OthersLTTaxable

                    OthersLTTaxable = 0.0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = OutPutValue
                    OthersLTTaxable = OthersLTTaxable - OutPutValue
                End If
            End If
            ' Row 5 is tried only if row 1 did not cover the whole column 5 loss.
            If OthersLTTaxable > 0.0 Then
                If OthersLTNonTaxableAfterLossesSetoff > 0.0 Then
                    OutPutValue = OthersLTNonTaxableAfterLossesSetoff
                    If OutPutValue >= OthersLTTaxable Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = OthersLTTaxable

                        OthersLTTaxable = 0.0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = OutPutValue
                        OthersLTTaxable = OthersLTTaxable - OutPutValue
                    End If
                End If
            End If

            If OthersLTTaxable > 0.0 Then
                If OthersLTTaxableAfterLossesSetoff > 0.0 Then
                    OutPutValue = OthersLTTaxableAfterLossesSetoff
                    If OutPutValue >= OthersLTTaxable Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = OthersLTTaxable

                        OthersLTTaxable = 0.0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = OutPutValue
                        OthersLTTaxable = OthersLTTaxable - OutPutValue
                    End If
                End If
            End If
        End If
        ' The loss in column 6 can be covered only by row 5. If row 5 has no positive gain, 0 is
        ' written instead of a blank. Example: a loss of 70 with a gain of 20 writes 20.
        If OthersLTNonTaxable > 0.0 Then
            If OthersLTNonTaxableAfterLossesSetoff > 0.0 Then
                OutPutValue = OthersLTNonTaxableAfterLossesSetoff
                If OutPutValue >= OthersLTNonTaxable Then
                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = OthersLTNonTaxable
                    OthersLTNonTaxable = 0.0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = OutPutValue
                    OthersLTNonTaxable = OthersLTNonTaxable - OutPutValue
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = 0
            End If
        End If
        ' The loss in column 7 can be covered only by row 4, with the same fallback of writing 0.
        If STTaxableBalance > 0.0 Then
            If OthersLTTaxableAfterLossesSetoff > 0.0 Then
                OutPutValue = OthersLTTaxableAfterLossesSetoff
                If OutPutValue >= STTaxableBalance Then
                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = STTaxableBalance
                    STTaxableBalance = 0.0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = OutPutValue
                    STTaxableBalance = STTaxableBalance - OutPutValue
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = 0
            End If
        End If
        ' Column 8 of rows 1 to 5 is copied to rows 6 to 10 of the current-year sheet and to one
        ' text box each, and Val makes a blank cell 0. These reads come after all the set-off
        ' cells above have been written.
        sprCurrYearSetoff_Sheet1.Cells(6, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        txtSTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        txtSTCG30Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(8, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        txtSTCGAppRate.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(9, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        txtLTCG10Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)

        sprCurrYearSetoff_Sheet1.Cells(10, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)
        txtLTCG20Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)

    End Sub
#End Region

End Class
