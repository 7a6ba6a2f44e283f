' Computes the capital-gains and deduction totals for a tax-return form whose grids are FarPoint
' Spread sheets. The code reads fixed cells in the short-term and long-term gain sheets and sorts
' the results into rate buckets. Any negative bucket becomes a loss in row 0 of sprCGSetOffLOsses,
' and CGSetOff then offsets those losses against the balances in column 10 in a fixed order. The
' deduction grids keep their totals in text boxes, and each grid gains a row when the user
' advances past its end. Handlers are called directly with Nothing arguments, so none of them may
' read sender or e.
Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports System.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Closes the panel and then recalculates in that order, so the sprSTCG handler runs only after
    ''' cell (57,4) holds the new sprSTCG4 total.
    ''' </summary>
    Private Sub btnSTCG4_Click(sender As Object, e As EventArgs) Handles btnSTCG4.Click
        pnlstcg4.Visible = False
        sprSTCG4_Change(Nothing, Nothing)
        sprSTCG_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' AdvanceNext is true when the user moves forward past the last cell, so one more row is added
    ''' and entry can continue. The Advance handlers below follow the same pattern.
    ''' </summary>
    Private Sub sprSTCG4_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSTCG4.Advance
        If e.AdvanceNext = True Then
            sprSTCG4_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Sums column 5 over rows 0 to NonEmptyRowCount-1 and shows the sum at sprSTCG (57,4). Val
    ''' turns blank or non-numeric cells into 0, so an empty grid gives 0.
    ''' </summary>
    Private Sub sprSTCG4_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG4.Change
        Dim sbform2 As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim LTCG As Double = 0
        For i = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
            LTCG = LTCG + Val(sprSTCG4_Sheet1.Cells(i, 5).Value)
        Next
        ' The button caption shows the total, and the cell Value also gets it because
        ' CalculateTotalCG reads (57,4) with Val and subtracts it from the short-term total.
        sbform2.Text = LTCG
        sprSTCG_Sheet1.Cells(57, 4).CellType = sbform2
        sprSTCG_Sheet1.Cells(57, 4).Value = LTCG
    End Sub
    ''' <summary>
    ''' Builds the capital-gains figures from fixed cells in column 4 of sprSTCG and sprLTCG, plus
    ''' row 12 of the land sheets. It writes each rate bucket into sprCGSetOffLOsses and then calls
    ''' CGSetOff, which relies on the row 0 and column 2 cells written here.
    ''' </summary>
    Private Sub CalculateTotalCG()
        Dim ltcgAppRates As Double = 0
        Dim ltcg As Double = 0
        Dim STCGAmt15Per As Double = 0
        Dim STCGAmt30Per As Double = 0
        Dim STCGAmtAppRates As Double = 0

        For i As Short = 4 To sprSTCGLand_Sheet1.NonEmptyColumnCount - 1
            STCGAmtAppRates = STCGAmtAppRates + Val(sprSTCGLand_Sheet1.Cells(12, i).Value)
        Next

        ' This is the displayed short-term total. It adds the same cells as the buckets below but
        ' subtracts (57,4). It does not feed the set-off.
        txtTotalCGSTCG.Text = STCGAmtAppRates + Val(sprSTCG_Sheet1.Cells(3, 4).Value) + Val(sprSTCG_Sheet1.Cells(13, 4).Value) + Val(sprSTCG_Sheet1.Cells(15, 4).Value) + Val(sprSTCG_Sheet1.Cells(16, 4).Value) + Val(sprSTCG_Sheet1.Cells(31, 4).Value) + Val(sprSTCG_Sheet1.Cells(48, 4).Value) + Val(sprSTCG_Sheet1.Cells(52, 4).Value) + Val(sprSTCG_Sheet1.Cells(53, 4).Value) - Val(sprSTCG_Sheet1.Cells(57, 4).Value)


        STCGAmt15Per = (Val(sprSTCG_Sheet1.Cells(13, 4).Value)) + Val(sprSTCG_Sheet1.Cells(15, 4).Value) + (Val(sprSTCG_Sheet1.Cells(54, 4).Value))
        STCGAmt30Per = (Val(sprSTCG_Sheet1.Cells(31, 4).Value)) + Val(sprSTCG_Sheet1.Cells(55, 4).Value)

        STCGAmtAppRates = STCGAmtAppRates + (Val(sprSTCG_Sheet1.Cells(3, 4).Value)) + Val(sprSTCG_Sheet1.Cells(16, 4).Value) + Val(sprSTCG_Sheet1.Cells(48, 4).Value) + (Val(sprSTCG_Sheet1.Cells(52, 4).Value)) + Val(sprSTCG_Sheet1.Cells(56, 4).Value)

        ' A negative bucket is written as a positive loss in row 0, and its gain cell is blanked.
        ' Otherwise the gain goes in column 2 and the loss cell is blanked. For example,
        ' STCGAmt15Per = -2000 puts 2000 in (0,3) and leaves (1,2) empty.
        If STCGAmt15Per < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = -(STCGAmt15Per)
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = STCGAmt15Per
        End If
        If STCGAmt30Per < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = -(STCGAmt30Per)
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = STCGAmt30Per
        End If
        If STCGAmtAppRates < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = -(STCGAmtAppRates)
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = STCGAmtAppRates
        End If


        ' Long-term land gains, taken the same way as the short-term loop, start the ltcg bucket.
        For i As Short = 4 To sprLTCGLand_Sheet1.NonEmptyColumnCount - 1
            ltcg = ltcg + Val(sprLTCGLand_Sheet1.Cells(12, i).Value) ' Row BF    total LTCG Column Sale consideration
        Next

        'AF LTCG
        txtTotalLTCG.Text = ltcg + Val(sprLTCG_Sheet1.Cells(5, 4).Value) + Val(sprLTCG_Sheet1.Cells(15, 4).Value) + Val(sprLTCG_Sheet1.Cells(25, 4).Value) + Val(sprLTCG_Sheet1.Cells(40, 4).Value) + Val(sprLTCG_Sheet1.Cells(44, 4).Value) + Val(sprLTCG_Sheet1.Cells(59, 4).Value) + Val(sprLTCG_Sheet1.Cells(74, 4).Value) + Val(sprLTCG_Sheet1.Cells(89, 4).Value) + Val(sprLTCG_Sheet1.Cells(93, 4).Value) + Val(sprLTCG_Sheet1.Cells(94, 4).Value) + Val(sprLTCG_Sheet1.Cells(97, 4).Value)

        ' Splits long-term amounts into two buckets. A negative ltcgAppRates becomes a loss in
        ' (0,7) with its gain in (5,2). A negative ltcg becomes a loss in (0,8) with its gain in
        ' (6,2).
        ltcg = ltcg + Val(sprLTCG_Sheet1.Cells(5, 4).Value) + Val(sprLTCG_Sheet1.Cells(15, 4).Value) + Val(sprLTCG_Sheet1.Cells(44, 4).Value) + Val(sprLTCG_Sheet1.Cells(89, 4).Value) + Val(sprLTCG_Sheet1.Cells(93, 4).Value) + Val(sprLTCG_Sheet1.Cells(96, 4).Value)
        ltcgAppRates = Val(sprLTCG_Sheet1.Cells(25, 4).Value) + Val(sprLTCG_Sheet1.Cells(40, 4).Value) + Val(sprLTCG_Sheet1.Cells(59, 4).Value) + Val(sprLTCG_Sheet1.Cells(74, 4).Value) + Val(sprLTCG_Sheet1.Cells(95, 4).Value)

        If ltcgAppRates < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = -(ltcgAppRates)
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = ltcgAppRates
        End If

        If ltcg < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 8).Text = -(ltcg)
            sprCGSetOffLOsses_Sheet1.Cells(6, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 8).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(6, 2).Text = ltcg
        End If

        ' Runs after every row 0 and column 2 cell is written, so the set-off uses this pass's
        ' losses.
        CGSetOff()
    End Sub
    ''' <summary>
    ''' Offsets each positive loss in row 0 against gain balances read from column 10. Each step
    ''' takes the smaller of the loss and the balance and writes that amount where the gain row
    ''' meets the loss column. Then both are reduced, so a later step sees only what is left. The
    ''' balances are locals and are not written back to column 10.
    ''' </summary>
    Private Sub CGSetOff()
        Dim STCGAmt15Per As Double = 0
        Dim STCGAmt30Per As Double = 0
        Dim STCGAmtAppRates1 As Double = 0
        Dim ltcgAppRates1 As Double = 0

        Dim LTCG1 As Double = 0
        Dim LTCG2 As Double = 0
        Dim LTCG3 As Double = 0
        Dim LTCG4 As Double = 0
        Dim LTCG5 As Double = 0
        Dim LTCG6 As Double = 0

        ' Clears the set-off cells in rows 1 to 7 from an earlier run. Row 0 is kept because it
        ' holds the losses just written by CalculateTotalCG.
        For i = 1 To 7
            sprCGSetOffLOsses_Sheet1.Cells(i, 3).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(i, 4).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(i, 5).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(i, 7).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(i, 8).Text = ""
        Next
        ''First set off short term losses
        LTCG1 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value)
        LTCG2 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value)
        LTCG3 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value)
        LTCG4 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value)
        LTCG5 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value)
        LTCG6 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 8).Value)

        STCGAmt15Per = sprCGSetOffLOsses_Sheet1.Cells(1, 10).Value
        STCGAmt30Per = sprCGSetOffLOsses_Sheet1.Cells(3, 10).Value
        STCGAmtAppRates1 = sprCGSetOffLOsses_Sheet1.Cells(5, 10).Value
        ltcgAppRates1 = sprCGSetOffLOsses_Sheet1.Cells(6, 10).Value

        '20% will be less tax% than the 15% so will first set it off.
        'Setting off previous years short term losses and any carried forward losses with any of these

        If LTCG1 > 0 Then
            If STCGAmt30Per > 0 Then
                If STCGAmt30Per >= LTCG1 Then
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = LTCG1
                    STCGAmt30Per = STCGAmt30Per - LTCG1
                    LTCG1 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = STCGAmt30Per
                    LTCG1 = LTCG1 - STCGAmt30Per
                    STCGAmt30Per = 0
                End If
            End If
            If LTCG1 > 0 Then
                If ltcgAppRates1 > 0 Then 'positive short term losses at Special rates
                    If ltcgAppRates1 >= LTCG1 Then
                        sprCGSetOffLOsses_Sheet1.Cells(6, 3).Value = LTCG1
                        ltcgAppRates1 = ltcgAppRates1 - LTCG1
                        LTCG1 = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(6, 3).Value = ltcgAppRates1
                        LTCG1 = LTCG1 - ltcgAppRates1
                        ltcgAppRates1 = 0
                    End If
                End If
            End If
            If LTCG1 > 0 Then
                If STCGAmtAppRates1 > 0 Then
                    If STCGAmtAppRates1 >= LTCG1 Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = LTCG1
                        STCGAmtAppRates1 = STCGAmtAppRates1 - LTCG1
                        LTCG1 = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = STCGAmtAppRates1
                        LTCG1 = LTCG1 - STCGAmtAppRates1
                        STCGAmtAppRates1 = 0
                    End If
                End If
            End If
        End If
        ' The column 5 loss is absorbed by the row 6 balance first, then by row 1, then by row 5.
        ' The row 6 balance may already have been reduced by the column 3 loss.
        If LTCG3 > 0 Then ''Long term losses     LTCGLand   5. Long term losses
            If LTCG3 > 0 Then
                If ltcgAppRates1 > 0 Then 'positive short term losses at Special rates
                    If ltcgAppRates1 >= LTCG3 Then
                        sprCGSetOffLOsses_Sheet1.Cells(6, 5).Value = LTCG3
                        ltcgAppRates1 = ltcgAppRates1 - LTCG3
                        LTCG3 = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(6, 5).Value = ltcgAppRates1
                        LTCG3 = LTCG3 - ltcgAppRates1
                        ltcgAppRates1 = 0
                    End If
                End If
            End If
            If STCGAmt15Per > 0 Then
                If STCGAmt15Per >= LTCG3 Then
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = LTCG3
                    STCGAmt15Per = STCGAmt15Per - LTCG3
                    LTCG3 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = STCGAmt15Per
                    LTCG3 = LTCG3 - STCGAmt15Per
                    STCGAmt15Per = 0
                End If
            End If
            If LTCG3 > 0 Then
                If STCGAmtAppRates1 > 0 Then
                    If STCGAmtAppRates1 >= LTCG3 Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = LTCG3
                        STCGAmtAppRates1 = STCGAmtAppRates1 - LTCG3
                        LTCG3 = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = STCGAmtAppRates1
                        LTCG3 = LTCG3 - STCGAmtAppRates1
                        STCGAmtAppRates1 = 0
                    End If
                End If
            End If
        End If
        ' The column 7 loss is offset only against the row 6 balance. If nothing is left there, 0
        ' is written at (6,7) rather than leaving the cell blank.
        If LTCG5 > 0 Then 'Capital Gains    LTCGLand  7. Long term capital gains Col. 8: AF
            If ltcgAppRates1 > 0 Then ''LTCG at 20%
                If ltcgAppRates1 >= LTCG5 Then
                    sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value = LTCG5
                    ltcgAppRates1 = ltcgAppRates1 - LTCG5
                    LTCG5 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value = ltcgAppRates1
                    LTCG5 = LTCG5 - ltcgAppRates1
                    ltcgAppRates1 = 0
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value = 0
            End If
        End If
        ' The column 8 loss is offset only against the row 5 balance, with the same 0 fallback at
        ' (5,8).
        If LTCG6 > 0 Then
            If STCGAmtAppRates1 > 0 Then
                If STCGAmtAppRates1 >= LTCG6 Then
                    sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value = LTCG6
                    STCGAmtAppRates1 = STCGAmtAppRates1 - LTCG6
                    LTCG6 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value = STCGAmtAppRates1
                    LTCG6 = LTCG6 - STCGAmtAppRates1
                    STCGAmtAppRates1 = 0
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value = 0
            End If
        End If

        ' fill in the CGTAx details

        sprCurrYearSetoff_Sheet1.Cells(6, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 10).Value) '15% income chargeable @
        ' Copies rows 1, 2, 3, 5 and 6 of column 10 into sprCurrYearSetoff rows 6, 7, 8, 10 and 11
        ' and the matching text boxes. The values are whatever column 10 holds once the set-off
        ' cells are written.
        txtSTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 10).Value)
        sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 10).Value) '30% 
        txtSTCG30Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 10).Value)
        sprCurrYearSetoff_Sheet1.Cells(8, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 10).Value) '@ applicable rate
        txtSTGCAppRate.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 10).Value)
        sprCurrYearSetoff_Sheet1.Cells(10, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 10).Value) '@ 15%
        txtLTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 10).Value)
        sprCurrYearSetoff_Sheet1.Cells(11, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(6, 10).Value) '@ 20%
        txtLTCG20Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(6, 10).Value)

    End Sub

    ''' <summary>
    ''' Only the long-term part is clamped at zero here, while the other handler clamps only the
    ''' short-term part. With STCG -500 and LTCG 1000, this gives 500 but the other handler gives
    ''' 1000, so the result depends on which text box changed last.
    ''' </summary>
    Private Sub txtTotalLTCG_TextChanged(sender As Object, e As EventArgs) Handles txtTotalLTCG.TextChanged
        txtTotalCG.Text = Val(txtTotalCGSTCG.Text) + IIf(Val(txtTotalLTCG.Text) > 0, Val(txtTotalLTCG.Text), 0)
    End Sub
    Private Sub txtTotalCGSTCG_TextChanged(sender As Object, e As EventArgs) Handles txtTotalCGSTCG.TextChanged
        txtTotalCG.Text = Val(txtTotalLTCG.Text) + IIf(Val(txtTotalCGSTCG.Text) > 0, Val(txtTotalCGSTCG.Text), 0)
    End Sub

    ' *****************Ud deduction *********************'
    Private Sub sprSchUD_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSchUD.Advance
        If e.AdvanceNext = True Then
            sprSchUD_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprSch10AA_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSch10AA.Advance
        If e.AdvanceNext = True Then
            sprSch10AA_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Recomputes the deduction grid and its six text-box totals on every edit. Each box is reset
    ''' to 0 and then used as a running accumulator through Val.
    ''' </summary>
    Private Sub sprSchUD_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchUD.Change

        txtUD1.Text = 0 'Amount of expenditure incurred by assessee for approved scheme
        txtUD2.Text = 0 'Amount of expenditure actually debited to profit and loss account
        txtUD3.Text = 0 'Enter amount incurred during P.Y. in excess of cost ceiling
        txtUD4.Text = 0 'Enter amount incurred in any year preceding PY in excess of ceiling
        txtUD5.Text = 0 'Enter amount allowed as deduction under this Section in any preceding year
        txtUD6.Text = 0 'Total amount allowable as deduction under this section for current year

        ' The derived columns start at row 1, so row 0 keeps whatever was typed into columns 3 and
        ' 6. For example, 10000 in column 1 and 4000 in column 2 give 6000 in column 3.
        For i = 1 To sprSchUD_Sheet1.NonEmptyRowCount - 1
            sprSchUD_Sheet1.Cells(i, 3).Value = Val(sprSchUD_Sheet1.Cells(i, 1).Value) - Val(sprSchUD_Sheet1.Cells(i, 2).Value)
            sprSchUD_Sheet1.Cells(i, 6).Value = Val(sprSchUD_Sheet1.Cells(i, 4).Value) - Val(sprSchUD_Sheet1.Cells(i, 5).Value)
        Next
        ' Sums start at row 0 and run after the derived columns, so the totals include the values
        ' just recomputed.
        For i = 0 To sprSchUD_Sheet1.NonEmptyRowCount - 1
            txtUD1.Text = Val(txtUD1.Text) + Val(sprSchUD_Sheet1.Cells(i, 1).Value)
            txtUD2.Text = Val(txtUD2.Text) + Val(sprSchUD_Sheet1.Cells(i, 2).Value)
            txtUD3.Text = Val(txtUD3.Text) + Val(sprSchUD_Sheet1.Cells(i, 3).Value)
            txtUD4.Text = Val(txtUD4.Text) + Val(sprSchUD_Sheet1.Cells(i, 4).Value)
            txtUD5.Text = Val(txtUD5.Text) + Val(sprSchUD_Sheet1.Cells(i, 5).Value)
            txtUD6.Text = Val(txtUD6.Text) + Val(sprSchUD_Sheet1.Cells(i, 6).Value)
        Next
        ' Calls the brought-forward losses handler last, so it runs after the six totals are
        ' updated.
        sprBfCfLosses_Change(Nothing, Nothing)

    End Sub
    ''' <summary>
    ''' Totals column 1 of every non-empty row, starting from 0 so earlier totals are not carried
    ''' over.
    ''' </summary>
    Private Sub sprSch10AA_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSch10AA.Change
        txtTotalSch10AA.Text = 0
        For i = 0 To sprSch10AA_Sheet1.NonEmptyRowCount - 1
            txtTotalSch10AA.Text = Val(txtTotalSch10AA.Text) + Val(sprSch10AA_Sheet1.Cells(i, 1).Value)
        Next
    End Sub
    Private Sub spr80GA_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GA.Advance
        If e.AdvanceNext = True Then
            spr80GA_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub spr80GB_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GB.Advance
        If e.AdvanceNext = True Then
            spr80GB_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub spr80GC_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GC.Advance
        If e.AdvanceNext = True Then
            spr80GC_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub spr80GD_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GD.Advance
        If e.AdvanceNext = True Then
            spr80GD_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprAdvanceTax_Advance(sender As Object, e As AdvanceEventArgs) Handles sprAdvanceTax.Advance
        If e.AdvanceNext = True Then
            sprAdvanceTax_Sheet1.RowCount += 1
        End If
    End Sub

End Class
