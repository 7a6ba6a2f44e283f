' Works out the capital-gains loss set-off for the ITR-4 form using FarPoint Spread sheets as the
' working store. CalculateTotalCG reads subtotals from the short-term and long-term gain sheets
' and files each one in sprCGSetOffLOsses. A negative subtotal goes into row 0 as a positive loss,
' and a positive subtotal goes into column 2 of its own row. It then calls CGSetOff, which reads
' those cells back, applies each loss against gains in a fixed order, and records the amounts
' used. CGSetOff finally copies column 8 into the current-year set-off sheet and the summary text
' boxes, so it relies on CalculateTotalCG having filled row 0 and column 2 first.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

#Region "CapitalGain Code"
    ''' <summary>
    ''' Rebuilds the loss row and gain column of sprCGSetOffLOsses from the gain sheets, then runs
    ''' the set-off. Val turns blank or non-numeric cells into 0, so an empty input row adds nothing
    ''' to a sum.
    ''' </summary>
    Private Sub CalculateTotalCG()

        Dim CurrSTCGLoss As Double
        Dim PrevSTCGLoss As Double
        Dim CurrTotalLTCG As Double
        Dim CurrLTCGLoss As Double = 0.0
        Dim TotalCurrTaxableLTCG As Double = 0.0
        CurrSTCGLoss = 0.0
        PrevSTCGLoss = 0.0
        CurrTotalLTCG = 0.0

        ' The short-term total shown on the form is read from one summary cell, row 58, rather
        ' than summed here.
        txtTotalCGSTCG.Text = Val(sprSTCG_Sheet1.Cells(58, 4).Value)
        CurrSTCGLoss = Val(sprSTCG_Sheet1.Cells(27, 4).Value) + Val(sprSTCG_Sheet1.Cells(29, 4).Value)
        PrevSTCGLoss = 0.0
        ' Despite its name, this total is summed only from rows of the short-term sheet sprSTCG.
        CurrTotalLTCG = Val(Val(sprSTCG_Sheet1.Cells(12, 4).Value) + Val(sprSTCG_Sheet1.Cells(16, 4).Value) + Val(sprSTCG_Sheet1.Cells(30, 4).Value) + Val(sprSTCG_Sheet1.Cells(51, 4).Value) + Val(sprSTCG_Sheet1.Cells(55, 4).Value) + Val(sprSTCG_Sheet1.Cells(56, 4).Value) + Val(sprSTCG_Sheet1.Cells(57, 4).Value) + Val(sprSTCG_Sheet1.Cells(40, 4).Value))

        ' Each figure is filed by its sign: for -500, cell (0,3) gets 500 and (1,2) is blanked,
        ' while for 500, (0,3) is blanked and (1,2) gets 500. Zero counts as a gain and writes 0
        ' into column 2.
        If CurrSTCGLoss < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = -CurrSTCGLoss
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = CurrSTCGLoss
        End If

        ' PrevSTCGLoss is fixed at 0 above, so this branch always takes the Else path: (0,4) is
        ' blanked and (2,2) gets 0.
        If PrevSTCGLoss < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = -PrevSTCGLoss
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = PrevSTCGLoss
        End If

        If CurrTotalLTCG < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = -CurrTotalLTCG
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = CurrTotalLTCG
        End If

        ' The long-term total shown on the form comes straight from row 77 of sprLTCG.
        txtTotalLTCG.Text = Val(sprLTCG_Sheet1.Cells(77, 4).Value)

        ' The remaining two figures come from the long-term sheet and fill columns 6 and 7 of row
        ' 0 and rows 4 and 5 of column 2.
        TotalCurrTaxableLTCG = Val(Val(sprLTCG_Sheet1.Cells(12, 4).Value) + Val(sprLTCG_Sheet1.Cells(18, 4).Value) + Val(sprLTCG_Sheet1.Cells(28, 4).Value) + Val(sprLTCG_Sheet1.Cells(54, 4).Value) + Val(sprLTCG_Sheet1.Cells(71, 4).Value) + Val(sprLTCG_Sheet1.Cells(75, 4).Value) + Val(sprLTCG_Sheet1.Cells(76, 4).Value))
        CurrLTCGLoss = Val(sprLTCG_Sheet1.Cells(39, 4).Value) + Val(sprLTCG_Sheet1.Cells(43, 4).Value)

        If CurrLTCGLoss < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = -CurrLTCGLoss
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = CurrLTCGLoss
        End If

        If TotalCurrTaxableLTCG < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = -TotalCurrTaxableLTCG
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = TotalCurrTaxableLTCG
        End If

        ' Must run last, because CGSetOff reads the cells written above.
        CGSetOff()
    End Sub
    ''' <summary>
    ''' Applies each loss in row 0 of sprCGSetOffLOsses against the gains in column 2. The amount
    ''' taken from a gain row is written at (gain row, loss column), and the leftover loss is kept
    ''' only in a local variable.
    ''' </summary>
    Private Sub CGSetOff()
        Dim CurrSTCG As Double = 0.0
        Dim CurrSTCGProfit As Double = 0.0
        Dim LTCGProfit As Double = 0.0
        Dim LTCG As Double = 0.0
        Dim STCGLoss15Per As Double = 0.0
        Dim STCGLoss30Per As Double
        Dim LTCGLoss10 As Double = 0.0
        STCGLoss30Per = 0.0
        Dim CurrLTCGLoss As Double = 0.0
        Dim LTCGLoss20 As Double = 0.0
        Dim SetoffAgnstGain As Double = 0.0


        ' Because CalculateTotalCG blanks the loss cell of a positive figure, Val reads it back as
        ' 0 and that loss block below is skipped.
        STCGLoss15Per = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value)
        STCGLoss30Per = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value)
        LTCGLoss10 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value)
        CurrLTCGLoss = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value)
        LTCGLoss20 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value)


        ' Gains are read from rows 1, 3, 4 and 5 of column 2. Row 2 is not used by any set-off
        ' below.
        CurrSTCG = sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value
        CurrSTCGProfit = sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value
        LTCGProfit = sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value
        LTCG = sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value

        ' Blanks set-off cells in rows 1 to 5 so earlier results are not mixed with this run.
        ' Cells not blanked here, such as (4,3), (4,5) and (4,7), keep their old value unless a
        ' branch below writes them.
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
        ' The column 3 loss is absorbed from gain rows 3, 5 and then 4, each taking as much as it
        ' can. For a loss of 1000 with gains of 400, 300 and 500, the cells get 400, 300 and 300,
        ' leaving 0. The gain variables are never reduced, so later loss blocks compare against
        ' the full gains read above.
        If STCGLoss15Per > 0.0 Then
            If CurrSTCGProfit > 0.0 Then
                SetoffAgnstGain = CurrSTCGProfit
                If SetoffAgnstGain >= STCGLoss15Per Then
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = STCGLoss15Per
                    STCGLoss15Per = 0.0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = SetoffAgnstGain
                    STCGLoss15Per = STCGLoss15Per - SetoffAgnstGain
                End If
            End If
            If STCGLoss15Per > 0.0 Then
                If LTCG > 0.0 Then
                    SetoffAgnstGain = LTCG
                    If SetoffAgnstGain >= STCGLoss15Per Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = STCGLoss15Per
                        STCGLoss15Per = 0.0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = SetoffAgnstGain
                        STCGLoss15Per = STCGLoss15Per - SetoffAgnstGain
                    End If
                End If
            End If
            If STCGLoss15Per > 0.0 Then
                If LTCGProfit > 0.0 Then
                    SetoffAgnstGain = LTCGProfit
                    If SetoffAgnstGain >= STCGLoss15Per Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = STCGLoss15Per
                        STCGLoss15Per = 0.0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = SetoffAgnstGain
                        STCGLoss15Per = STCGLoss15Per - SetoffAgnstGain
                    End If
                End If
            End If
        End If
        ' The column 5 loss follows the same pattern, in the order gain row 1, row 5, then row 4.
        If LTCGLoss10 > 0.0 Then
            If CurrSTCG > 0.0 Then
                SetoffAgnstGain = CurrSTCG
                If SetoffAgnstGain >= LTCGLoss10 Then
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = LTCGLoss10
                    LTCGLoss10 = 0.0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = SetoffAgnstGain
                    LTCGLoss10 = LTCGLoss10 - SetoffAgnstGain
                End If
            End If
            If LTCGLoss10 > 0.0 Then
                If LTCG > 0.0 Then
                    SetoffAgnstGain = LTCG
                    If SetoffAgnstGain >= LTCGLoss10 Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = LTCGLoss10
                        LTCGLoss10 = 0.0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = SetoffAgnstGain
                        LTCGLoss10 = LTCGLoss10 - SetoffAgnstGain
                    End If
                End If
            End If
            If LTCGLoss10 > 0.0 Then
                If LTCGProfit > 0.0 Then
                    SetoffAgnstGain = LTCGProfit
                    If SetoffAgnstGain >= LTCGLoss10 Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = LTCGLoss10
                        LTCGLoss10 = 0.0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = SetoffAgnstGain
                        LTCGLoss10 = LTCGLoss10 - SetoffAgnstGain
                    End If
                End If
            End If
        End If

        ' The column 6 loss can only be set against gain row 5. When that gain is not positive, 0
        ' is written explicitly in (5,6).
        If CurrLTCGLoss > 0.0 Then
            If LTCG > 0.0 Then
                SetoffAgnstGain = LTCG
                If SetoffAgnstGain >= CurrLTCGLoss Then
                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = CurrLTCGLoss
                    CurrLTCGLoss = 0.0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = SetoffAgnstGain
                    CurrLTCGLoss = CurrLTCGLoss - SetoffAgnstGain
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = 0
            End If
        End If
        ' The column 7 loss can only be set against gain row 4, writing 0 in (4,7) when that gain
        ' is not positive.
        If LTCGLoss20 > 0.0 Then
            If LTCGProfit > 0.0 Then
                SetoffAgnstGain = LTCGProfit
                If SetoffAgnstGain >= LTCGLoss20 Then
                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = LTCGLoss20
                    LTCGLoss20 = 0.0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = SetoffAgnstGain
                    LTCGLoss20 = LTCGLoss20 - SetoffAgnstGain
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = 0
            End If
        End If

        ' Column 8 is read here but never written in this code. Whatever the sheet holds there for
        ' rows 1 to 5 goes into rows 6 to 10 of sprCurrYearSetoff and into the matching text
        ' boxes, with Val turning blanks into 0.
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
