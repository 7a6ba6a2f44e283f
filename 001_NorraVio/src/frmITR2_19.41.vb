' Rebuilds the capital-gain set-off grid in sprCGSetOffLOsses_Sheet1 from the short-term and
' long-term gain sheets, then publishes the results to sprCurrYearSetoff_Sheet1 and to text boxes.
' CalculateTotalCG sums fixed cells into buckets and places each one either as a loss magnitude in
' row 0 or as a gain in column 2 of that bucket's row, then calls CGSetOff. CGSetOff reads those
' row 0 amounts together with the pools held in column 10 and matches them in a fixed order,
' writing each matched amount into the grid. Finally it copies column 10 of rows 1, 2, 3, 5 and 6
' to the outputs. The two methods share state only through the grid, so CGSetOff relies on row 0
' having been filled first.
Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.Office.Interop

Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Clears the grid, rebuilds its inputs from fixed cell positions in sprSTCG_Sheet1,
    ''' sprLTCG_Sheet1 and the two land sheets, and then runs the set-off.
    ''' </summary>
    Private Sub CalculateTotalCG()

        ' Any runtime error here, including one raised inside CGSetOff when it is called below,
        ' jumps to ErrPart, so the grid can be left partly filled.
        On Error GoTo ErrPart

        Dim TotalLTCG, TotalSTCG As Double
        Dim STCG15Per, STCG30Per As Double
        Dim LTCG10per, LTCG20Per As Double

        Dim TotalLoss As Double
        Dim TotalSTCGLoss, TotalLTCGLoss As Double

        TotalLTCG = 0
        TotalSTCG = 0

        Dim intCol As Short

        STCG15Per = 0
        STCG30Per = 0
        LTCG10per = 0
        LTCG20Per = 0
        TotalLoss = 0

        ' Rows 0 to 5 are blanked from column 1 through ColumnCount-2. Column 0 and the last
        ' column keep their contents, and CGSetOff reads that last column as its pools.
        For intCol = 1 To sprCGSetOffLOsses_Sheet1.ColumnCount - 2


            sprCGSetOffLOsses_Sheet1.Cells(0, intCol).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(1, intCol).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(2, intCol).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(3, intCol).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(4, intCol).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(5, intCol).Text = ""
        Next


        TotalLoss = 0


        TotalSTCGLoss = 0

        'capital gain from Land and Building STCG
        For intCol = 4 To sprSTCGLand_Sheet1.ColumnCount - 1
            ' Row 12 of every land column from index 4 onward is summed. Val turns an empty cell
            ' into 0, so blank columns add nothing.
            TotalSTCGLoss = TotalSTCGLoss + Val(sprSTCGLand_Sheet1.Cells(12, intCol).Value)
        Next

        'calcute total of short term capital gain 
        txtTotalCGSTCG.Text = TotalSTCGLoss + Val(sprSTCG_Sheet1.Cells(9, 4).Value) + Val(sprSTCG_Sheet1.Cells(11, 4).Value) + Val(sprSTCG_Sheet1.Cells(12, 4).Value) + Val(sprSTCG_Sheet1.Cells(27, 4).Value) + Val(sprSTCG_Sheet1.Cells(42, 4).Value) + Val(sprSTCG_Sheet1.Cells(46, 4).Value) + Val(sprSTCG_Sheet1.Cells(47, 4).Value) - Val(sprSTCG_Sheet1.Cells(51, 4).Value)

        ' This bucket is placed in column 3 when negative. For example, cells 9, 11 and 48 holding
        ' -2000, 500 and 0 give -1500, so row 0, column 3 shows 1500 and row 1, column 2 is
        ' cleared.
        STCG15Per = Val(sprSTCG_Sheet1.Cells(9, 4).Value) + Val(sprSTCG_Sheet1.Cells(11, 4).Value) + _
                   Val(sprSTCG_Sheet1.Cells(48, 4).Value)

        STCG30Per = Val(sprSTCG_Sheet1.Cells(27, 4).Value) + Val(sprSTCG_Sheet1.Cells(49, 4).Value)

        ' This adds to the land total, which is reused as the running sum. The text box above was
        ' already set from that total, so the land figures count in both places.
        TotalSTCGLoss = TotalSTCGLoss + Val(sprSTCG_Sheet1.Cells(12, 4).Value) + _
                    Val(sprSTCG_Sheet1.Cells(42, 4).Value) + Val(sprSTCG_Sheet1.Cells(46, 4).Value) + Val(sprSTCG_Sheet1.Cells(50, 4).Value)

        ' Each bucket follows the same rule: a negative value goes to row 0 as its positive
        ' magnitude and blanks the gain cell, while zero or a positive value goes to the gain cell
        ' and blanks row 0.
        If STCG15Per < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = -STCG15Per
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = STCG15Per
        End If

        If STCG30Per < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = -STCG30Per
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = STCG30Per
        End If

        If TotalSTCGLoss < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = -TotalSTCGLoss
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = TotalSTCGLoss
        End If

        TotalLTCGLoss = 0

        ' Capital Gain From  Land & Building LTCG
        For intCol = 4 To sprLTCGLand_Sheet1.ColumnCount - 1
            TotalLTCGLoss = TotalLTCGLoss + Val(sprLTCGLand_Sheet1.Cells(12, intCol).Value)
        Next

        ' The long-term total shown on the form is the land sum plus eleven sheet cells, minus row
        ' 98.
        txtTotalLTCG.Text = TotalLTCGLoss + Val(sprLTCG_Sheet1.Cells(9, 4).Value) + Val(sprLTCG_Sheet1.Cells(19, 4).Value) + Val(sprLTCG_Sheet1.Cells(34, 4).Value) + Val(sprLTCG_Sheet1.Cells(38, 4).Value) + Val(sprLTCG_Sheet1.Cells(53, 4).Value) + Val(sprLTCG_Sheet1.Cells(68, 4).Value) + Val(sprLTCG_Sheet1.Cells(72, 4).Value) + Val(sprLTCG_Sheet1.Cells(75, 4).Value) + Val(sprLTCG_Sheet1.Cells(90, 4).Value) + Val(sprLTCG_Sheet1.Cells(94, 4).Value) + Val(sprLTCG_Sheet1.Cells(95, 4).Value) - Val(sprLTCG_Sheet1.Cells(98, 4).Value)

        ' This bucket goes to row 0, column 7 when negative, or to row 5, column 2 otherwise.
        LTCG10per = Val(sprLTCG_Sheet1.Cells(19, 4).Value) + Val(sprLTCG_Sheet1.Cells(34, 4).Value) + Val(sprLTCG_Sheet1.Cells(53, 4).Value) + Val(sprLTCG_Sheet1.Cells(68, 4).Value) + Val(sprLTCG_Sheet1.Cells(72, 4).Value) + Val(sprLTCG_Sheet1.Cells(96, 4).Value)

        ' Like the short-term case, this continues from the land long-term sum. It lands in row 0,
        ' column 8 or row 6, column 2.
        TotalLTCGLoss = TotalLTCGLoss + Val(sprLTCG_Sheet1.Cells(9, 4).Value) + Val(sprLTCG_Sheet1.Cells(38, 4).Value) + Val(sprLTCG_Sheet1.Cells(75, 4).Value) + Val(sprLTCG_Sheet1.Cells(90, 4).Value) + Val(sprLTCG_Sheet1.Cells(94, 4).Value) + Val(sprLTCG_Sheet1.Cells(97, 4).Value)

        If LTCG10per < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = -LTCG10per
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = LTCG10per
        End If

        If TotalLTCGLoss < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 8).Text = -TotalLTCGLoss
            sprCGSetOffLOsses_Sheet1.Cells(6, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 8).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(6, 2).Text = TotalLTCGLoss
        End If

        ' Runs only after row 0 has been rewritten, because CGSetOff takes its amounts from there.
        Call CGSetOff()

ExitPart:
        Exit Sub

' Logs and reports the error, then leaves through ExitPart without running CGSetOff.
ErrPart:
        Call ClsError.LogError("frmITR3 - CalculateTotalCG")
        Call ClsError.ReportErrors()
        Resume ExitPart

    End Sub


    ''' <summary>
    ''' Matches the row 0 amounts against pools, writes each matched amount into rows 1, 3, 5 or 6
    ''' of the column belonging to that amount, and then copies column 10 to the outputs. The pools
    ''' are shared across the blocks below, so an earlier block reduces what later blocks can use.
    ''' </summary>
    Private Sub CGSetOff()
        'Setof CG between long term and short term

        Dim CYShortLoss As Double
        Dim CYLongLoss As Double
        Dim BFShortLoss As Double
        Dim BFLongLoss As Double
        Dim RemaniningLoss As Double

        Dim STCG15Per, STCG30Per As Double
        Dim LTCG10per, LTCG20Per As Double

        CYShortLoss = 0
        CYLongLoss = 0
        RemaniningLoss = 0
        STCG15Per = 0
        STCG30Per = 0
        LTCG10per = 0
        LTCG20Per = 0
        CYLongLoss = 0

        ' These come from row 0 as written by CalculateTotalCG. Each is a non-negative magnitude
        ' or 0.
        STCG15Per = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value)

        STCG30Per = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value)
        CYShortLoss = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value)

        BFShortLoss = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value)
        LTCG10per = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value)
        LTCG20Per = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 8).Value)
        CYLongLoss = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 9).Value)


        ' Clears earlier matches in columns 3, 4, 5, 7 and 8 before new ones are written. Column
        ' 10 is left alone.
        Dim intRow As Integer
        For intRow = 1 To 7
            sprCGSetOffLOsses_Sheet1.Cells(intRow, 3).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(intRow, 4).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(intRow, 5).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(intRow, 7).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(intRow, 8).Text = ""
        Next

        ' These values replace the earlier reads of BFShortLoss and CYLongLoss. CDbl treats an
        ' empty cell as 0 but throws on non-numeric text.
        RemaniningLoss = CDbl(sprCGSetOffLOsses_Sheet1.Cells(1, 10).Value)
        BFShortLoss = CDbl(sprCGSetOffLOsses_Sheet1.Cells(3, 10).Value)
        BFLongLoss = CDbl(sprCGSetOffLOsses_Sheet1.Cells(5, 10).Value)
        CYLongLoss = CDbl(sprCGSetOffLOsses_Sheet1.Cells(6, 10).Value)

        ' The column 3 amount draws first from BFShortLoss, then CYLongLoss, then BFLongLoss. For
        ' example, 5000 with pools of 3000, 1500 and 1000 writes 3000 to (3,3), 1500 to (6,3) and
        ' 500 to (5,3), leaving 500 in BFLongLoss.
        If STCG15Per > 0 Then

            ' Each match writes the smaller of the amount and the pool, then subtracts it from
            ' both, so one of the two ends at 0.
            If BFShortLoss > 0 Then
                If BFShortLoss >= STCG15Per Then
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = STCG15Per
                    BFShortLoss = BFShortLoss - STCG15Per
                    STCG15Per = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = BFShortLoss
                    STCG15Per = STCG15Per - BFShortLoss
                    BFShortLoss = 0
                End If
            End If

            If STCG15Per > 0 Then
                If CYLongLoss > 0 Then
                    If CYLongLoss >= STCG15Per Then
                        sprCGSetOffLOsses_Sheet1.Cells(6, 3).Value = STCG15Per
                        CYLongLoss = CYLongLoss - STCG15Per
                        STCG15Per = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(6, 3).Value = CYLongLoss
                        STCG15Per = STCG15Per - CYLongLoss
                        CYLongLoss = 0
                    End If
                End If

            End If

            If STCG15Per > 0 Then
                If BFLongLoss > 0 Then
                    If BFLongLoss >= STCG15Per Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = STCG15Per
                        BFLongLoss = BFLongLoss - STCG15Per
                        STCG15Per = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = BFLongLoss
                        STCG15Per = STCG15Per - BFLongLoss
                        BFLongLoss = 0
                    End If
                End If
            End If
        End If

        ' The column 5 amount uses whatever CYLongLoss the block above left, then RemaniningLoss,
        ' then BFLongLoss.
        If CYShortLoss > 0 Then

            If CYShortLoss > 0 Then
                If CYLongLoss > 0 Then
                    If CYLongLoss >= CYShortLoss Then
                        sprCGSetOffLOsses_Sheet1.Cells(6, 5).Value = CYShortLoss
                        CYLongLoss = CYLongLoss - CYShortLoss
                        CYShortLoss = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(6, 5).Value = CYLongLoss
                        CYShortLoss = CYShortLoss - CYLongLoss
                        CYLongLoss = 0
                    End If
                End If
            End If


            ' There is no check that CYShortLoss is still positive here. If the previous step used
            ' it all, this writes 0 to (1,5) and leaves RemaniningLoss unchanged.
            If RemaniningLoss > 0 Then
                If RemaniningLoss >= CYShortLoss Then
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = CYShortLoss
                    RemaniningLoss = RemaniningLoss - CYShortLoss
                    CYShortLoss = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = RemaniningLoss
                    CYShortLoss = CYShortLoss - RemaniningLoss
                    RemaniningLoss = 0
                End If
            End If


            If CYShortLoss > 0 Then
                If BFLongLoss > 0 Then
                    If BFLongLoss >= CYShortLoss Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = CYShortLoss
                        BFLongLoss = BFLongLoss - CYShortLoss
                        CYShortLoss = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = BFLongLoss
                        CYShortLoss = CYShortLoss - BFLongLoss
                        BFLongLoss = 0
                    End If
                End If
            End If

        End If

        ' Only what is left of CYLongLoss after the two blocks above is applied to column 7. When
        ' that pool is empty, (6,7) is set to 0 rather than left blank.
        If LTCG10per > 0 Then

            If CYLongLoss > 0 Then
                If CYLongLoss >= LTCG10per Then
                    sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value = LTCG10per
                    CYLongLoss = CYLongLoss - LTCG10per
                    LTCG10per = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value = CYLongLoss
                    LTCG10per = LTCG10per - CYLongLoss
                    CYLongLoss = 0
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value = 0
            End If

        End If

        ' Column 8 draws only on BFLongLoss that is left after the column 3 and column 5 blocks.
        ' An empty pool writes 0 to (5,8).
        If LTCG20Per > 0 Then
            If BFLongLoss > 0 Then
                If BFLongLoss >= LTCG20Per Then
                    sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value = LTCG20Per
                    BFLongLoss = BFLongLoss - LTCG20Per
                    LTCG20Per = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value = BFLongLoss
                    LTCG20Per = LTCG20Per - BFLongLoss
                    BFLongLoss = 0
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value = 0
            End If
        End If

        'short term capital gain set off with 15%
        sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 10).Value)
        ' Column 10 is read again at this point, after the matched cells have been written, so
        ' whatever it now holds is what reaches the current-year sheet and the text box.
        txtSTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 10).Value)

        'short term capital gain set off with 30%
        sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 10).Value)
        txtSTCG30Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 10).Value)

        'short term capital gain set off with slab rate
        sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 10).Value)
        txtSTCGAppRate.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 10).Value)

        ' Rows 5 and 6 of column 10 feed rows 7 and 8 of the current-year sheet. Row 6 of that
        ' sheet is not touched here.
        sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 10).Value)
        txtLTCG10Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 10).Value)

        sprCurrYearSetoff_Sheet1.Cells(8, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(6, 10).Value)
        txtLTCG20Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(6, 10).Value)


    End Sub


End Class
