' Applies the brought-forward losses held in one row of sprBfLosses_Sheet1 against income amounts
' on sprPrevLossSetOff_Sheet1, and writes the amount set off back into both grids. A single
' routine picks its work from the b/f row number. Some cases cap one set-off cell at the lesser of
' an income and the row's column-9 total. Other cases drain a remaining-loss pool through a fixed
' order of income rows, adding each consumed amount to that row's set-off column. Once the amounts
' are fixed, a walk over year columns 1 to 8 notes each year as fully set off or as carrying a
' balance forward, and several cases store the absorbed total in column 10. The two sheets, the
' strAY string and the blnNoteChange flag are shared with the rest of the form, and any runtime
' error is routed to ClsError.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports System.Math
Imports System.Data.SqlClient
Imports System.Char
Imports System.String
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient
Imports WindowsApplication1.clsFetchODBC

Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the b/f row index as a Byte, so only 0 to 255 can arrive. The same number selects the
    ''' Case and is the row read in sprBfLosses_Sheet1. A value with no matching Case leaves both
    ''' sheets untouched. Each call runs exactly one Case, so locals such as dblBalanceLoss start
    ''' that branch at their Dim default of zero. Nothing is returned: every result lives only in
    ''' sheet cells and their notes, so callers must read the grids afterwards.
    ''' </summary>
    Private Sub SetOffBfLosses(ByVal intBFrowNo As Byte)
        '///////////////////////////////////////
        'To set off BF losses against Deductions
        '///////////////////////////////////////
        Dim intBRows As Integer = 0
        Dim intNRows As Integer = 0
        ' dblLoss holds whichever figure the current step tests. In the pool-draining cases it is
        ' reloaded from column 5 of each target row before that row is tried, so it never carries
        ' a value from one target row to the next.
        Dim dblLoss As Double
        Dim dblHp As Double
        Dim i As Integer = 0
        ' dblBalanceLoss is the set-off still left after subtracting the years already absorbed
        ' and the current year. A negative value is the part of the current year that must be
        ' carried forward, and its negation goes into the note text.
        Dim dblBalanceLoss, dblNBalanceLoss As Double
        Dim intOrows As Integer = 0
        ' dbAdjOBirds totals what the pool-draining cases set off across all target rows, and
        ' dblCurDep is the part of the pool not yet absorbed. Several cases reuse dblSPGainLoss
        ' and dblPrevLoss as running totals, so what they hold depends on which Case ran.
        Dim dbAdjOBirds, dblCurDep, dblPrevLoss, dblPrevAdjLoss, dblSPGainLoss As Double
        ' dblSPGainLossBal collects the amount the year columns absorbed in cases 11, 12 and 18
        ' before that amount is written to column 10. Case 14 only resets it.
        Dim dblSPGainLossBal As Double = 0
        Dim dblCurLoss As Double = 0
        ' intBFRowNo2 is an Integer copy of the Byte row number, used as the row index in the
        ' column walks of cases 11, 12 and 18.
        Dim intBFRowNo2 As Integer

        ' Any runtime error in the cell arithmetic jumps to Err_Renamed. Cells and notes written
        ' before the failing statement keep their new values, so a failed call can leave the two
        ' grids partly recalculated and out of step with each other.
        On Error GoTo Err_Renamed
        On Error GoTo Err_Renamed
        ' Each Case handles one row of the b/f grid. The row number decides which set-off rows are
        ' read and written and which year columns are noted. Rows with no Case, such as 15 or 16,
        ' are ignored silently.
        Select Case intBFrowNo '- Prev Loss
            Case 3 'This year - normal loss
                ' Zeroing first means that when the row-0 income in column 5 is not positive, the
                ' set-off cell ends at 0 rather than keeping a figure from an earlier calculation.
                sprPrevLossSetOff_Sheet1.Cells(0, 2).Value = 0
                dblPrevLoss = Val(sprPrevLossSetOff_Sheet1.Cells(0, 5).Value)
                ' Sets the set-off to the smaller of the row-0 income and this row's column-9 b/f
                ' total. For example, an income of 1200 against a total of 2000 gives 1200, and an
                ' income of 2500 against the same total gives 2000. IIf evaluates both of its
                ' arguments, so both cells are always read.
                If dblPrevLoss > 0 Then sprPrevLossSetOff_Sheet1.Cells(0, 2).Value = IIf((dblPrevLoss > Val(sprBfLosses_Sheet1.Cells(intBFrowNo, 9).Value)), Val(sprBfLosses_Sheet1.Cells(intBFrowNo, 9).Value), dblPrevLoss)
                ' i is the sum of the year amounts already fully absorbed, so each year is tested
                ' against what is left of the set-off rather than against the whole of it.
                i = 0
                ' Columns 1 to 8 of the b/f row are walked left to right, so earlier year columns
                ' are absorbed before later ones and a later year can only benefit from what
                ' earlier years leave over.
                For intBRows = 1 To 8
                    ' A column with empty text is left out of the arithmetic and only has its note
                    ' cleared. A column holding 0 still counts as a year, with an amount of 0, and
                    ' is noted as fully set off.
                    If sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Text <> "" Then
                        ' Works out the set-off remaining after this year. For example, with a
                        ' set-off of 1500 and years of 1000 then 800, the first year gives
                        ' 1500-0-1000=500 and the second gives 1500-1000-800=-300.
                        dblBalanceLoss = Val(sprPrevLossSetOff_Sheet1.Cells(0, 2).Value) - i - Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Value)
                        If dblBalanceLoss >= 0 Then  'Balance loss
                            sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Note = "The loss completely set off"
                            ' Only years that are fully absorbed add to i, so the next column is
                            ' measured against the set-off that is left over. In the example
                            ' above, i becomes 1000 before the second year is tested.
                            i = i + Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Value)
                        Else
                            blnNoteChange = True
                            ' Negating the balance gives the unabsorbed part of this year. With
                            ' the example above, the note reads " 300/- to be carried forward to
                            ' next year"; the leading space comes from Str applied to a positive
                            ' number.
                            sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Note = Str(-1 * dblBalanceLoss) & "/- to be carried forward to next year"
                            'Show all future yr losses as b/f to next year
                            For intNRows = intBRows + 1 To 8
                                ' Every later column is noted with its full amount, because once
                                ' one year is only partly absorbed no set-off is left for the
                                ' years after it.
                                sprBfLosses_Sheet1.Cells(intBFrowNo, intNRows).Note = Str(Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intNRows).Value)) & "/- to be carried forward to next year"
                            Next
                            blnNoteChange = False
                            ' Leaving the loop here stops the later columns from being tested
                            ' again, which would overwrite the carry-forward notes just written
                            ' for them.
                            Exit For
                        End If 'Balance loss
                    Else
                        blnNoteChange = True
                        ' Empty year columns get their note cleared so that a note from an earlier
                        ' calculation does not stay on a column that now holds nothing.
                        sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Note = ""
                        blnNoteChange = False
                    End If
                Next 'Bf losses years loop
            ' Row 4 works on set-off row 2. It first caps against that row's column-5 income, then
            ' may raise the set-off using the column-1 amounts of rows 1 and 2 and the column-9
            ' totals of b/f rows 4 and 5.
            Case 4 'This year - HP loss
                sprPrevLossSetOff_Sheet1.Cells(2, 2).Value = 0 'This year normal loss set off
                'Set off against its own HP
                dblHp = Val(sprPrevLossSetOff_Sheet1.Cells(2, 5).Value)
                ' Uses the same capping rule as case 3: the row-2 set-off is the lesser of its
                ' column-5 income and the row-4 b/f total. dblHp is set only in this case.
                If dblHp > 0 Then sprPrevLossSetOff_Sheet1.Cells(2, 2).Value = IIf((dblHp > Val(sprBfLosses_Sheet1.Cells(4, 9).Value)), Val(sprBfLosses_Sheet1.Cells(4, 9).Value), dblHp)

                'Set off against Agril income
                dblPrevLoss = Val(sprPrevLossSetOff_Sheet1.Cells(2, 1).Value)
                ' This block may replace the capped row-2 set-off. It runs only when column 1 of
                ' row 2 is positive and the row-4 b/f total is below that figure. The gap between
                ' the two is then compared with the remainder, which is the row-5 b/f total less
                ' column 1 of row 1.
                If dblPrevLoss > 0 Then
                    dblPrevAdjLoss = Val(sprBfLosses_Sheet1.Cells(4, 9).Value)
                    ' When the row-4 total is at or above the column-1 figure, nothing below runs
                    ' and the capped value from the line above stays.
                    If dblPrevAdjLoss < dblPrevLoss Then
                        dblLoss = Val(sprBfLosses_Sheet1.Cells(5, 9).Value)
                        dblCurLoss = 0
                        ' dblCurLoss is zeroed and then reloaded at once, so the value used is
                        ' always the cell's current content.
                        dblCurLoss = Val(sprPrevLossSetOff_Sheet1.Cells(1, 1).Value)
                        ' Nothing changes unless the row-5 total exceeds the row-1 figure, so a
                        ' zero or negative remainder keeps the earlier set-off.
                        If dblLoss - dblCurLoss > 0 Then
                            If dblPrevLoss - dblPrevAdjLoss >= dblLoss - dblCurLoss Then
                                ' When the gap covers the remainder, the set-off becomes the row-4
                                ' total plus the rounded remainder. For example, with column 1 at
                                ' 1000, a row-4 total of 400, a row-5 total of 500 and a row-1
                                ' figure of 200, the gap of 600 covers the remainder of 300, so
                                ' the cell gets 400+300=700.
                                sprPrevLossSetOff_Sheet1.Cells(2, 2).Value = dblPrevAdjLoss + Math.Round(dblLoss - dblCurLoss)
                            ElseIf Math.Round(dblLoss - dblCurLoss) - (dblPrevLoss - dblPrevAdjLoss) > 0 Then
                                ' When the remainder exceeds the gap, the set-off is limited to
                                ' the column-1 figure. For example, with column 1 at 1000, a row-4
                                ' total of 400 and a remainder of 1000, 1000-600=400 is positive,
                                ' so the cell gets 1000.
                                sprPrevLossSetOff_Sheet1.Cells(2, 2).Value = dblPrevLoss
                            Else
                                ' Reached only when the unrounded remainder is above the gap but
                                ' Math.Round, which uses banker's rounding by default, brings it
                                ' to or below the gap. For example, a gap of 600.2 and a remainder
                                ' of 600.3 that rounds to 600 lands here.
                                sprPrevLossSetOff_Sheet1.Cells(2, 2).Value = dblPrevLoss - dblPrevAdjLoss + Math.Round(dblLoss - dblCurLoss)
                            End If
                        End If
                    End If
                End If
                ' Reset so the column walk starts with no absorbed years.
                i = 0

                ' The walk for this case measures the years against the final row-2 set-off,
                ' whichever of the branches above produced it.
                For intBRows = 1 To 8
                    If sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Text <> "" Then
                        dblBalanceLoss = Val(sprPrevLossSetOff_Sheet1.Cells(2, 2).Value) - i - Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Value)
                        If dblBalanceLoss >= 0 Then  'Balance loss
                            ' blnNoteChange is set True just around the note write and cleared
                            ' straight after, so the flag is raised only while this routine is
                            ' changing a note.
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Note = "The loss completely set off"
                            blnNoteChange = False
                            i = i + Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Value)
                        Else
                            blnNoteChange = True
                            ' The partly absorbed year and all later years are noted inside one
                            ' True/False bracket of blnNoteChange before the loop exits.
                            sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Note = Str(-1 * dblBalanceLoss) & "/- to be carried forward to next year"
                            'Show all future yr losses as b/f to next year
                            For intNRows = intBRows + 1 To 8
                                sprBfLosses_Sheet1.Cells(intBFrowNo, intNRows).Note = Str(Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intNRows).Value)) & "/- to be carried forward to next year"
                            Next
                            blnNoteChange = False
                            Exit For
                        End If 'Balance loss
                    Else
                        ' An empty year column has its note cleared.
                        sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Note = ""
                    End If
                Next 'Bf losses years loop
            ' Row 14 caps set-off row 10 against its own column-5 income, then may raise that
            ' set-off using column 1 of row 10. This case runs no per-year note walk.
            Case 14    'This year - Speculation business income
                dblSPGainLossBal = 0
                ' Zeroed first so that a non-positive income leaves the set-off at 0.
                sprPrevLossSetOff_Sheet1.Cells(10, 2).Value = 0 'This year normal loss set off
                dblSPGainLoss = Val(sprPrevLossSetOff_Sheet1.Cells(10, 5).Value)
                If dblSPGainLoss > 0 Then
                    sprPrevLossSetOff_Sheet1.Cells(10, 2).Value = IIf((dblSPGainLoss > Val(sprBfLosses_Sheet1.Cells(14, 9).Value)), Val(sprBfLosses_Sheet1.Cells(14, 9).Value), dblSPGainLoss)
                    ' Only when the income is positive, the capped amount is also copied into
                    ' column 10 of b/f row 14. Otherwise that column keeps whatever it already
                    ' held.
                    sprBfLosses_Sheet1.Cells(14, 10).Value = Val(sprPrevLossSetOff_Sheet1.Cells(10, 2).Value)
                End If

                'Set off against Normal Business
                dblPrevLoss = Val(sprPrevLossSetOff_Sheet1.Cells(10, 1).Value)
                ' Runs the same three-way chain as case 4, applied to row 10. It compares column 1
                ' of row 10 with the row-14 b/f total and the row-6 b/f total.
                If dblPrevLoss > 0 Then
                    dblPrevAdjLoss = Val(sprBfLosses_Sheet1.Cells(14, 9).Value)
                    If dblPrevAdjLoss < dblPrevLoss Then
                        dblLoss = Val(sprBfLosses_Sheet1.Cells(6, 9).Value)
                        dblCurLoss = 0
                        ' dblCurLoss is read from the same cell as dblPrevLoss, so the remainder
                        ' tested below is the row-6 total minus column 1 of row 10. For example,
                        ' with column 1 at 800, a row-14 total of 300 and a row-6 total of 1000,
                        ' the remainder is 200 and the gap of 500 covers it, so the set-off
                        ' becomes 300+200=500.
                        dblCurLoss = Val(sprPrevLossSetOff_Sheet1.Cells(10, 1).Value)
                        If dblLoss - dblCurLoss > 0 Then
                            If dblPrevLoss - dblPrevAdjLoss >= dblLoss - dblCurLoss Then
                                sprPrevLossSetOff_Sheet1.Cells(10, 2).Value = dblPrevAdjLoss + Math.Round(dblLoss - dblCurLoss)
                            ElseIf Math.Round(dblLoss - dblCurLoss) - (dblPrevLoss - dblPrevAdjLoss) > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(10, 2).Value = dblPrevLoss
                            Else
                                sprPrevLossSetOff_Sheet1.Cells(10, 2).Value = dblPrevLoss - dblPrevAdjLoss + Math.Round(dblLoss - dblCurLoss)
                            End If
                        End If
                    End If
                End If
                ' No note walk follows, so the year-column notes of b/f row 14 are left as they
                ' were.
                i = 0
            ' Row 5 caps against set-off row 1, then runs the same row-2 adjustment as case 4,
            ' then notes the year columns against the row-1 set-off.
            Case 5 'This year - Gross Total
                ' Clears the block starting at row 1, column 2 (one row, four columns, data only),
                ' so set-offs from an earlier run are gone before new values are written.
                sprPrevLossSetOff_Sheet1.ClearRange(1, 2, 1, 4, True)
                dblPrevLoss = Val(sprPrevLossSetOff_Sheet1.Cells(1, 5).Value)
                ' The row-1 set-off is the lesser of its column-5 income and this row's b/f total.
                ' It stays cleared when that income is not positive.
                If dblPrevLoss > 0 Then sprPrevLossSetOff_Sheet1.Cells(1, 2).Value = IIf((dblPrevLoss > Val(sprBfLosses_Sheet1.Cells(intBFrowNo, 9).Value)), Val(sprBfLosses_Sheet1.Cells(intBFrowNo, 9).Value), dblPrevLoss)

                'Set off against Agril income
                dblPrevLoss = Val(sprPrevLossSetOff_Sheet1.Cells(2, 1).Value)
                ' This repeats case 4's adjustment, so a call for row 5 can also rewrite column 2
                ' of set-off row 2.
                If dblPrevLoss > 0 Then
                    dblPrevAdjLoss = Val(sprBfLosses_Sheet1.Cells(4, 9).Value)
                    If dblPrevAdjLoss < dblPrevLoss Then
                        dblLoss = Val(sprBfLosses_Sheet1.Cells(5, 9).Value)
                        dblCurLoss = 0
                        dblCurLoss = Val(sprPrevLossSetOff_Sheet1.Cells(1, 1).Value)
                        If dblLoss - dblCurLoss > 0 Then
                            If dblPrevLoss - dblPrevAdjLoss >= dblLoss - dblCurLoss Then
                                sprPrevLossSetOff_Sheet1.Cells(2, 2).Value = dblPrevAdjLoss + Math.Round(dblLoss - dblCurLoss)
                            ElseIf Math.Round(dblLoss - dblCurLoss) - (dblPrevLoss - dblPrevAdjLoss) > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(2, 2).Value = dblPrevLoss
                            Else
                                sprPrevLossSetOff_Sheet1.Cells(2, 2).Value = dblPrevLoss - dblPrevAdjLoss + Math.Round(dblLoss - dblCurLoss)
                            End If
                        End If
                    End If
                End If
                i = 0

                For intBRows = 1 To 8
                    If sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Text <> "" Then
                        ' Unlike case 4, the years here are measured against the row-1 set-off
                        ' rather than row 2.
                        dblBalanceLoss = Val(sprPrevLossSetOff_Sheet1.Cells(1, 2).Value) - i - Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Value)
                        If dblBalanceLoss >= 0 Then  'Balance loss
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Note = "The loss completely set off"
                            blnNoteChange = False
                            i = i + Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Value)
                        Else
                            ' The first partly covered year gets the negated balance as its
                            ' carry-forward note, and each later year gets its full amount.
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Note = Str(-1 * dblBalanceLoss) & "/- to be carried forward to next year"
                            'Show all future yr losses as b/f to next year
                            For intNRows = intBRows + 1 To 8
                                sprBfLosses_Sheet1.Cells(intBFrowNo, intNRows).Note = Str(Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intNRows).Value)) & "/- to be carried forward to next year"
                            Next
                            blnNoteChange = False
                            Exit For
                        End If 'Balance loss
                    Else
                        blnNoteChange = True
                        sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Note = ""
                        blnNoteChange = False
                    End If
                Next 'Bf losses years loop
            ' Row 6 caps column 3 of set-off row 1 by the text box amount instead of a b/f total,
            ' then hands the row-1 income to DepreciationLossSetoff.
            Case 6 'This year - Dep
                ' Clears the block starting at row 1, column 3 (two rows, three columns, data
                ' only) before new values are written.
                sprPrevLossSetOff_Sheet1.ClearRange(1, 3, 2, 3, True)
                dblPrevLoss = sprPrevLossSetOff_Sheet1.Cells(1, 5).Value
                ' The set-off is the lesser of the row-1 income and Val of txtCurDepSetoff.Text.
                ' Val returns 0 for text with no leading number, which then makes the cell 0.
                If dblPrevLoss > 0 Then sprPrevLossSetOff_Sheet1.Cells(1, 3).Value = IIf((dblPrevLoss > Val(txtCurDepSetoff.Text)), Val(txtCurDepSetoff.Text), dblPrevLoss)
                i = 0
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ''''CODE TO set off dep b/f of prior years which are left post prior years HP set off in Agril income''''''''''''''
                ''''''''''''''''''' Code added on 10.2.2011 ' '''''''''''''''''''''
                ''''''''''''' Code updated on 21.9.2011 as per new rule   ''''''''''''''''
                If dblPrevLoss > 0 Then
                    ' Called with the full row-1 income, not the capped amount just written, and
                    ' skipped when that income is not positive. This case does not touch any b/f
                    ' note itself.
                    Call DepreciationLossSetoff(dblPrevLoss)
                End If
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Case 7
                ' Row 7 caps column 4 of set-off row 1 against this row's b/f total, then walks
                ' the year columns against that amount.
                dblBalanceLoss = 0
                dblNBalanceLoss = 0

                '''SPECUALATION GAIN IS DEDUCTABLE FROM OTHER THAN SPECULATION 
                sprPrevLossSetOff_Sheet1.Cells(1, 4).Value = 0
                dblPrevLoss = sprPrevLossSetOff_Sheet1.Cells(1, 5).Value
                ' Takes the lesser of the row-1 income and the b/f total. The cell stays at the 0
                ' written above when the income is not positive.
                If dblPrevLoss > 0 Then sprPrevLossSetOff_Sheet1.Cells(1, 4).Value = IIf((dblPrevLoss > Val(sprBfLosses_Sheet1.Cells(intBFrowNo, 9).Value)), Val(sprBfLosses_Sheet1.Cells(intBFrowNo, 9).Value), dblPrevLoss)
                i = 0
                For intBRows = 1 To 8
                    If sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Text <> "" Then
                        ' Uses the same balance rule as case 3, measured against column 4 of
                        ' set-off row 1.
                        dblBalanceLoss = Val(sprPrevLossSetOff_Sheet1.Cells(1, 4).Value) - i - Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Value)
                        If dblBalanceLoss >= 0 Then  'Balance loss
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Note = "The loss completely set off"
                            blnNoteChange = False
                            i = i + Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Value)
                        Else
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Note = Str(-1 * dblBalanceLoss) & "/- to be carried forward to next year"
                            'Show all future yr losses as b/f to next year
                            For intNRows = intBRows + 1 To 8
                                sprBfLosses_Sheet1.Cells(intBFrowNo, intNRows).Note = Str(Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intNRows).Value)) & "/- to be carried forward to next year"
                            Next
                            blnNoteChange = False
                            Exit For
                        End If 'Balance loss
                    Else
                        blnNoteChange = True
                        sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Note = ""
                        blnNoteChange = False
                    End If
                Next 'Bf losses years loop

            ' Rows 11, 12 and 18 drain one pool, taken from column 9 of the b/f row, through
            ' set-off rows 7, 12 and 6, trying row 12 only when strAY allows it. They then note
            ' the year columns against the total consumed.
            Case 11 'To set off Adj BF Loss of PY1
                dbAdjOBirds = 0
                dblCurDep = 0
                ' The pool starts as this row's b/f total. Each target row below lowers it by what
                ' that row absorbs.
                dblCurDep = Val(sprBfLosses_Sheet1.Cells(11, 9).Value)
                ' Column 5 of set-off row 7 is the first income available to absorb the pool.
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(7, 5).Value)

                '''''''''''SET OF AGI LOSS OF PY1
                If dblLoss > 0 And dblCurDep > 0 Then
                    ' When the income covers the pool, the whole pool is consumed. For example,
                    ' with a pool of 1000 and an income of 1500, 1000 is set off, dbAdjOBirds
                    ' becomes 1000 and the pool drops to 0, so every later target row fails its
                    ' positive-pool test.
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        ' An existing positive set-off is added to, which keeps amounts set off by
                        ' earlier calls. Columns 2 and 7 move by the same amount.
                        If sprPrevLossSetOff_Sheet1.Cells(7, 2).Value > 0 And dblLoss > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = sprPrevLossSetOff_Sheet1.Cells(7, 2).Value + dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(7, 7).Value = sprPrevLossSetOff_Sheet1.Cells(7, 7).Value + dblCurDep 'its prev Prev AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else 'OBR negative
                            ' With no positive existing set-off, columns 2 and 7 are overwritten
                            ' with the pool amount.
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(7, 7).Value = dblCurDep 'its prev Prev AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        ' When the income is smaller than the pool, all of it is used. For
                        ' example, with a pool of 1000 and an income of 600, columns 2 and 7
                        ' become 600, dbAdjOBirds becomes 600 and the pool drops to 400 for the
                        ' next row. Here the existing set-off is replaced, not added to.
                        sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = dblLoss 'Set off AGI 
                        sprPrevLossSetOff_Sheet1.Cells(7, 7).Value = dblLoss 'its prev Prev AGI
                        dbAdjOBirds = dbAdjOBirds + dblLoss
                        dblCurDep = dblCurDep - dblLoss
                    End If
                End If

                '''''''''''SET OF Eligible AGI LOSS OF PY1
                If Not strAY < "2025-26" Then
                    ' Row 12 is tried only when strAY does not compare below the threshold string.
                    ' This is a plain string comparison, so the result depends on strAY keeping
                    ' the same year format.
                    dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(12, 5).Value)

                    If dblLoss > 0 And dblCurDep > 0 Then
                        If dblLoss >= dblCurDep Then 'Complelty set off
                            ' Applies the same add-or-overwrite choice as for row 7, this time to
                            ' columns 2 and 7 of row 12.
                            If sprPrevLossSetOff_Sheet1.Cells(12, 2).Value > 0 And dblLoss > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = sprPrevLossSetOff_Sheet1.Cells(12, 2).Value + dblCurDep 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 7).Value = sprPrevLossSetOff_Sheet1.Cells(12, 7).Value + dblCurDep 'its prev Prev AGI
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            Else 'OBR negative
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = dblCurDep 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 7).Value = dblCurDep 'its prev Prev AGI
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            End If
                        Else 'Not Set off
                            ' Row 12's income is used only in part here, and the existing value is
                            ' replaced.
                            sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = dblLoss 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(12, 7).Value = dblLoss 'its prev Prev AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If

                '''''''''''SET OF AGP LOSS OF PY2
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(6, 5).Value)
                ' Set-off row 6 is the last target. Here both the full and the partial branch add
                ' to an existing positive set-off.
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If sprPrevLossSetOff_Sheet1.Cells(6, 2).Value > 0 And dblLoss > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = sprPrevLossSetOff_Sheet1.Cells(6, 2).Value + dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 7).Value = sprPrevLossSetOff_Sheet1.Cells(6, 7).Value + dblCurDep 'its prev Prev AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else 'OBR negative
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 7).Value = dblCurDep 'its prev Prev AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        ' Adds the whole row-6 income to a set-off that is already positive. For
                        ' example, with an existing 200, an income of 300 and a pool of 500, the
                        ' cell becomes 500 and the pool drops to 200.
                        If sprPrevLossSetOff_Sheet1.Cells(6, 2).Value > 0 And dblLoss > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = sprPrevLossSetOff_Sheet1.Cells(6, 2).Value + dblLoss 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 7).Value = sprPrevLossSetOff_Sheet1.Cells(6, 7).Value + dblLoss 'its prev Prev AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else 'OBR negative
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = dblLoss 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 7).Value = dblLoss 'its prev Prev AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If

                'Prev AY AGI Loss set off against Dep Loss
                i = 0
                ' The row number is copied to an Integer for indexing the walk.
                intBFRowNo2 = intBFrowNo
                ' The accumulator and the previous balance start at 0, so the test below can
                ' detect the first partly absorbed year.
                dblSPGainLossBal = 0
                dblBalanceLoss = 0

                ' Walks year columns 1 to 8 against dbAdjOBirds, adding to dblSPGainLossBal what
                ' each year absorbs.
                For intBRows = 1 To 8
                    ' Only positive amounts take part. Zero, negative or empty cells just have
                    ' their note cleared.
                    If Val(sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Value) > 0 Then
                        If dbAdjOBirds - i - Val(sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Value) >= 0 Then  'Balance loss 
                            ' When the year is fully covered, its whole amount counts as absorbed.
                            dblSPGainLossBal = dblSPGainLossBal + Val(sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Value)
                        Else
                            ' When the year is not fully covered, the balance left after the
                            ' previous year is added, clipped at 0. For example, with dbAdjOBirds
                            ' at 1500 and years of 1000 and 800, the balance after year 1 is 500,
                            ' so year 2 adds 500 and the absorbed total is 1500.
                            dblSPGainLossBal = dblSPGainLossBal + Val(IIf(dblBalanceLoss < 0, 0, dblBalanceLoss))
                        End If
                        ' Uses the same remaining-set-off rule as the other walks, with
                        ' dbAdjOBirds as the amount available.
                        dblBalanceLoss = dbAdjOBirds - i - Val(sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Value)
                        If dblBalanceLoss >= 0 Then  'Balance loss
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Note = "The loss completely set off"
                            blnNoteChange = False
                            i = i + Val(sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Value)
                        Else
                            blnNoteChange = True
                            ' An accumulator still at 0 means the very first positive year is only
                            ' partly covered, and its amount plus the negative balance is the part
                            ' absorbed. For example, with dbAdjOBirds at 600 and a first year of
                            ' 1000, the balance is -400 and the accumulator becomes 1000-400=600.
                            If dblSPGainLossBal = 0 Then
                                dblSPGainLossBal = dblSPGainLossBal + Val(sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Value) + dblBalanceLoss
                            End If
                            ' Writes the same carry-forward note used elsewhere, and the years
                            ' after it are noted with their full amounts.
                            sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Note = Str(-1 * dblBalanceLoss) & "/- to be carried forward to next year"
                            'Show all future yr losses as b/f to next year
                            For intNRows = intBRows + 1 To 8
                                sprBfLosses_Sheet1.Cells(intBFRowNo2, intNRows).Note = Str(Val(sprBfLosses_Sheet1.Cells(intBFRowNo2, intNRows).Value)) & "/- to be carried forward to next year"
                            Next
                            blnNoteChange = False
                            Exit For
                        End If 'Balance loss
                    Else
                        blnNoteChange = True
                        sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Note = ""
                        blnNoteChange = False
                    End If
                Next 'Bf losses years loop
                ' Column 10 of the b/f row gets the absorbed total only when something was set
                ' off. Otherwise the column keeps its earlier value.
                If dbAdjOBirds > 0 Then
                    ' In the 1500 example above, column 10 becomes 1500.
                    sprBfLosses_Sheet1.Cells(intBFRowNo2, 10).Value = dblSPGainLossBal
                    i = dblSPGainLossBal
                End If
            ' Works like case 11 for b/f row 12: the pool comes from its column 9 and is drained
            ' through set-off rows 7, 12 and 6.
            Case 12 'To set off Adj BF Loss of PY2
                dbAdjOBirds = 0
                dblCurDep = 0
                ' The pool is the row-12 b/f total.
                dblCurDep = Val(sprBfLosses_Sheet1.Cells(12, 9).Value)
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(7, 5).Value)
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If sprPrevLossSetOff_Sheet1.Cells(7, 2).Value > 0 And dblLoss > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = sprPrevLossSetOff_Sheet1.Cells(7, 2).Value + dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(7, 7).Value = sprPrevLossSetOff_Sheet1.Cells(7, 7).Value + dblCurDep 'its prev Prev AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else 'OBR negative
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(7, 7).Value = dblCurDep 'its prev Prev AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        ' As in case 11, a partly used row-7 income replaces columns 2 and 7.
                        sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = dblLoss 'Set off AGI 
                        sprPrevLossSetOff_Sheet1.Cells(7, 7).Value = dblLoss 'its prev Prev AGI
                        dbAdjOBirds = dbAdjOBirds + dblLoss
                        dblCurDep = dblCurDep - dblLoss
                    End If
                End If
                '''''''''''SET OFF ELIGIBLE AGI LOSS OF PY1
                If Not strAY < "2025-26" Then
                    ' Row 12 is gated by strAY in the same way as in case 11.
                    dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(12, 5).Value)
                    If dblLoss > 0 And dblCurDep > 0 Then
                        If dblLoss >= dblCurDep Then 'Complelty set off
                            If sprPrevLossSetOff_Sheet1.Cells(12, 2).Value > 0 And dblLoss > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = sprPrevLossSetOff_Sheet1.Cells(12, 2).Value + dblCurDep 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 7).Value = sprPrevLossSetOff_Sheet1.Cells(12, 7).Value + dblCurDep 'its prev Prev AGI
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            Else 'OBR negative
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = dblCurDep 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 7).Value = dblCurDep 'its prev Prev AGI
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            End If
                        Else 'Not Set off
                            ' Unlike case 11, a positive existing row-12 set-off is added to here,
                            ' not replaced.
                            If sprPrevLossSetOff_Sheet1.Cells(12, 2).Value > 0 And dblLoss > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = sprPrevLossSetOff_Sheet1.Cells(12, 2).Value + dblLoss 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 7).Value = sprPrevLossSetOff_Sheet1.Cells(12, 7).Value + dblLoss 'its prev Prev AGI
                                dbAdjOBirds = dbAdjOBirds + dblLoss
                                dblCurDep = dblCurDep - dblLoss
                            Else 'OBR negative
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = dblLoss 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 7).Value = dblLoss 'its prev Prev AGI
                                dbAdjOBirds = dbAdjOBirds + dblLoss
                                dblCurDep = dblCurDep - dblLoss
                            End If
                        End If
                    End If
                End If

                '''''''''''SET OFF AGP LOSS OF PY2
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(6, 5).Value)
                ' Row 6 comes last, and both of its branches add to an existing positive set-off.
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If sprPrevLossSetOff_Sheet1.Cells(6, 2).Value > 0 And dblLoss > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = sprPrevLossSetOff_Sheet1.Cells(6, 2).Value + dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 7).Value = sprPrevLossSetOff_Sheet1.Cells(6, 7).Value + dblCurDep 'its prev Prev AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else 'OBR negative
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 7).Value = dblCurDep 'its prev Prev AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        If sprPrevLossSetOff_Sheet1.Cells(6, 2).Value > 0 And dblLoss > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = sprPrevLossSetOff_Sheet1.Cells(6, 2).Value + dblLoss 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 7).Value = sprPrevLossSetOff_Sheet1.Cells(6, 7).Value + dblLoss 'its prev Prev AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else 'OBR negative
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = dblLoss 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 7).Value = dblLoss 'its prev Prev AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If


                'Prev AY AGI Loss set off against Dep Loss
                i = 0
                ' From here the walk and the column-10 write match case 11, applied to row 12's
                ' year columns.
                intBFRowNo2 = intBFrowNo
                dblSPGainLossBal = 0
                dblBalanceLoss = 0

                ' Walks year columns 1 to 8 of b/f row 12, accumulating the amount absorbed.
                For intBRows = 1 To 8
                    If Val(sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Value) > 0 Then
                        If dbAdjOBirds - i - Val(sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Value) >= 0 Then  'Balance loss 
                            dblSPGainLossBal = dblSPGainLossBal + Val(sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Value)
                        Else
                            dblSPGainLossBal = dblSPGainLossBal + Val(IIf(dblBalanceLoss < 0, 0, dblBalanceLoss))
                        End If
                        dblBalanceLoss = dbAdjOBirds - i - Val(sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Value)
                        If dblBalanceLoss >= 0 Then  'Balance loss
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Note = "The loss completely set off"
                            blnNoteChange = False
                            i = i + Val(sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Value)
                        Else
                            blnNoteChange = True
                            If dblSPGainLossBal = 0 Then
                                dblSPGainLossBal = dblSPGainLossBal + Val(sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Value) + dblBalanceLoss
                            End If
                            sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Note = Str(-1 * dblBalanceLoss) & "/- to be carried forward to next year"
                            'Show all future yr losses as b/f to next year
                            For intNRows = intBRows + 1 To 8
                                sprBfLosses_Sheet1.Cells(intBFRowNo2, intNRows).Note = Str(Val(sprBfLosses_Sheet1.Cells(intBFRowNo2, intNRows).Value)) & "/- to be carried forward to next year"
                            Next
                            blnNoteChange = False
                            Exit For
                        End If 'Balance loss
                    Else
                        blnNoteChange = True
                        sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Note = ""
                        blnNoteChange = False
                    End If
                Next 'Bf losses years loop
                ' Column 10 is written only when some part of the pool was set off.
                If dbAdjOBirds > 0 Then
                    sprBfLosses_Sheet1.Cells(intBFRowNo2, 10).Value = dblSPGainLossBal
                    i = dblSPGainLossBal
                End If
            ' Works like case 11 for b/f row 18.
            Case 18 'To set off Adj BF Loss of CY1
                dbAdjOBirds = 0
                dblCurDep = 0
                ' The pool is the row-18 b/f total.
                dblCurDep = Val(sprBfLosses_Sheet1.Cells(18, 9).Value)
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(7, 5).Value)
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If sprPrevLossSetOff_Sheet1.Cells(7, 2).Value > 0 And dblLoss > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = sprPrevLossSetOff_Sheet1.Cells(7, 2).Value + dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(7, 7).Value = sprPrevLossSetOff_Sheet1.Cells(7, 7).Value + dblCurDep 'its prev Prev AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else 'OBR negative
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(7, 7).Value = dblCurDep 'its prev Prev AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        ' In this case a partly used row-7 income is added to an existing positive
                        ' set-off instead of replacing it.
                        If sprPrevLossSetOff_Sheet1.Cells(7, 2).Value > 0 And dblLoss > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = sprPrevLossSetOff_Sheet1.Cells(7, 2).Value + dblLoss 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(7, 7).Value = sprPrevLossSetOff_Sheet1.Cells(7, 7).Value + dblLoss 'its prev Prev AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else 'OBR negative
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = dblLoss 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(7, 7).Value = dblLoss 'its prev Prev AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If

                '''''''''''SET OFF Eligible AGI LOSS OF PY1
                If Not strAY < "2025-26" Then
                    ' Row 12 is gated by strAY, as in cases 11 and 12.
                    dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(12, 5).Value)
                    If dblLoss > 0 And dblCurDep > 0 Then
                        If dblLoss >= dblCurDep Then 'Complelty set off
                            If sprPrevLossSetOff_Sheet1.Cells(12, 2).Value > 0 And dblLoss > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = sprPrevLossSetOff_Sheet1.Cells(12, 2).Value + dblCurDep 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 7).Value = sprPrevLossSetOff_Sheet1.Cells(12, 7).Value + dblCurDep 'its prev Prev AGI
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            Else 'OBR negative
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = dblCurDep 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 7).Value = dblCurDep 'its prev Prev AGI
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            End If
                        Else 'Not Set off
                            If sprPrevLossSetOff_Sheet1.Cells(12, 2).Value > 0 And dblLoss > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = sprPrevLossSetOff_Sheet1.Cells(12, 2).Value + dblLoss 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 7).Value = sprPrevLossSetOff_Sheet1.Cells(12, 7).Value + dblLoss 'its prev Prev AGI
                                dbAdjOBirds = dbAdjOBirds + dblLoss
                                dblCurDep = dblCurDep - dblLoss
                            Else 'OBR negative
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = dblLoss 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 7).Value = dblLoss 'its prev Prev AGI
                                dbAdjOBirds = dbAdjOBirds + dblLoss
                                dblCurDep = dblCurDep - dblLoss
                            End If
                        End If
                    End If
                End If

                '''''''''''SET OFF AGP LOSS OF PY2
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(6, 5).Value)
                ' Row 6 comes last and follows the same add-or-overwrite rule.
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If sprPrevLossSetOff_Sheet1.Cells(6, 2).Value > 0 And dblLoss > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = sprPrevLossSetOff_Sheet1.Cells(6, 2).Value + dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 7).Value = sprPrevLossSetOff_Sheet1.Cells(6, 7).Value + dblCurDep 'its prev Prev AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else 'OBR negative
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 7).Value = dblCurDep 'its prev Prev AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        If sprPrevLossSetOff_Sheet1.Cells(6, 2).Value > 0 And dblLoss > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = sprPrevLossSetOff_Sheet1.Cells(6, 2).Value + dblLoss 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 7).Value = sprPrevLossSetOff_Sheet1.Cells(6, 7).Value + dblLoss 'its prev Prev AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else 'OBR negative
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = dblLoss 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 7).Value = dblLoss 'its prev Prev AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If


                'Prev AY AGI Loss set off against Dep Loss
                i = 0
                ' Walks b/f row 18 against the total consumed.
                intBFRowNo2 = intBFrowNo
                dblSPGainLossBal = 0
                dblBalanceLoss = 0

                ' Uses the same accumulation rules as case 11.
                For intBRows = 1 To 8
                    If Val(sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Value) > 0 Then
                        If dbAdjOBirds - i - Val(sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Value) >= 0 Then  'Balance loss 
                            dblSPGainLossBal = dblSPGainLossBal + Val(sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Value)
                        Else
                            dblSPGainLossBal = dblSPGainLossBal + Val(IIf(dblBalanceLoss < 0, 0, dblBalanceLoss))
                        End If
                        dblBalanceLoss = dbAdjOBirds - i - Val(sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Value)
                        If dblBalanceLoss >= 0 Then  'Balance loss
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Note = "The loss completely set off"
                            blnNoteChange = False
                            i = i + Val(sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Value)
                        Else
                            blnNoteChange = True
                            If dblSPGainLossBal = 0 Then
                                dblSPGainLossBal = dblSPGainLossBal + Val(sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Value) + dblBalanceLoss
                            End If
                            sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Note = Str(-1 * dblBalanceLoss) & "/- to be carried forward to next year"
                            'Show all future yr losses as b/f to next year
                            For intNRows = intBRows + 1 To 8
                                sprBfLosses_Sheet1.Cells(intBFRowNo2, intNRows).Note = Str(Val(sprBfLosses_Sheet1.Cells(intBFRowNo2, intNRows).Value)) & "/- to be carried forward to next year"
                            Next
                            blnNoteChange = False
                            Exit For
                        End If 'Balance loss
                    Else
                        blnNoteChange = True
                        sprBfLosses_Sheet1.Cells(intBFRowNo2, intBRows).Note = ""
                        blnNoteChange = False
                    End If
                Next 'Bf losses years loop
                ' Column 10 of b/f row 18 is written only when dbAdjOBirds is positive.
                If dbAdjOBirds > 0 Then
                    sprBfLosses_Sheet1.Cells(intBFRowNo2, 10).Value = dblSPGainLossBal
                    i = dblSPGainLossBal
                End If
            ' Row 8 drains its pool through set-off rows 4, 7, 11, 3, 12, 6 and 5 in that order,
            ' trying rows 11 and 12 only when strAY allows. For rows 7, 12, 6 and 5, column 6 is
            ' updated along with column 2.
            Case 8 'BP - Normal Business income - Eligible Business income
                dbAdjOBirds = 0
                dblCurDep = 0
                ' The pool is the row-8 b/f total.
                dblCurDep = Val(sprBfLosses_Sheet1.Cells(8, 9).Value)
                ' The first target is column 5 of set-off row 4, and only column 2 of that row is
                ' written.
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(4, 5).Value)
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        ' In both the full and the partial branch, an existing positive set-off is
                        ' added to; otherwise it is overwritten.
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(4, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(4, 2).Value = sprPrevLossSetOff_Sheet1.Cells(4, 2).Value + dblCurDep 'Set off against Eligible Business income, Normal Business
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(4, 2).Value = dblCurDep 'Set off against Eligible Business income, Normal Business
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(4, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(4, 2).Value = sprPrevLossSetOff_Sheet1.Cells(4, 2).Value + dblLoss 'Set off against Eligible Business income, Normal Business
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(4, 2).Value = dblLoss 'Set off against Eligible Business income, Normal Business
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If
                ' Set-off row 7 comes next, with column 6 tracking column 2.
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(7, 5).Value)
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(7, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = sprPrevLossSetOff_Sheet1.Cells(7, 2).Value + dblCurDep 'Set off against Eligible BP, Speculation business 
                            ' Column 6 rises by the same amount as column 2.
                            sprPrevLossSetOff_Sheet1.Cells(7, 6).Value = sprPrevLossSetOff_Sheet1.Cells(7, 6).Value + dblCurDep ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = dblCurDep 'Set off against Eligible Business income, Acitve Business 
                            sprPrevLossSetOff_Sheet1.Cells(7, 6).Value = dblCurDep ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(7, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = sprPrevLossSetOff_Sheet1.Cells(7, 2).Value + dblLoss 'Set off against Eligible Business income,  Acitve Business 
                            sprPrevLossSetOff_Sheet1.Cells(7, 6).Value = sprPrevLossSetOff_Sheet1.Cells(7, 6).Value + dblLoss ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = dblLoss 'Set off against Eligible Business income,  Acitve Business 
                            sprPrevLossSetOff_Sheet1.Cells(7, 6).Value = dblLoss ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If

                '''''''''''SET OF Eligible AGI LOSS OF PY1
                If Not strAY < "2025-26" Then
                    ' Row 11 is tried only under the same strAY test used elsewhere, and only its
                    ' column 2 changes.
                    dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(11, 5).Value)
                    If dblLoss > 0 And dblCurDep > 0 Then
                        If dblLoss >= dblCurDep Then 'Complelty set off
                            If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(11, 2).Value > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(11, 2).Value = sprPrevLossSetOff_Sheet1.Cells(11, 2).Value + dblCurDep 'Set off against Eligible BP, Speculation business 
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            Else
                                sprPrevLossSetOff_Sheet1.Cells(11, 2).Value = dblCurDep 'Set off against Eligible Business income, Acitve Business 
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            End If
                        Else 'Not Set off
                            If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(11, 2).Value > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(11, 2).Value = sprPrevLossSetOff_Sheet1.Cells(11, 2).Value + dblLoss 'Set off against Eligible Business income,  Acitve Business 
                                dbAdjOBirds = dbAdjOBirds + dblLoss
                                dblCurDep = dblCurDep - dblLoss
                            Else
                                sprPrevLossSetOff_Sheet1.Cells(11, 2).Value = dblLoss 'Set off against Eligible Business income,  Acitve Business 
                                dbAdjOBirds = dbAdjOBirds + dblLoss
                                dblCurDep = dblCurDep - dblLoss
                            End If
                        End If
                    End If
                End If

                ' Row 3 comes next, and only its column 2 changes.
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(3, 5).Value)
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(3, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(3, 2).Value = sprPrevLossSetOff_Sheet1.Cells(3, 2).Value + dblCurDep 'Set off against Eligible BP, Speculation business 
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(3, 2).Value = dblCurDep 'Set off against Eligible Business income, Acitve Business 
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(3, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(3, 2).Value = sprPrevLossSetOff_Sheet1.Cells(3, 2).Value + dblLoss 'Set off against Eligible Business income,  Acitve Business 
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(3, 2).Value = dblLoss 'Set off against Eligible Business income,  Acitve Business 
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If

                '''''''''''SET OF ELIGIBLE AGI LOSS OF PY1
                If Not strAY < "2025-26" Then
                    ' Row 12 is again gated by strAY, with column 6 tracking column 2.
                    dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(12, 5).Value)
                    If dblLoss > 0 And dblCurDep > 0 Then
                        If dblLoss >= dblCurDep Then 'Complelty set off
                            If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(12, 2).Value > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = sprPrevLossSetOff_Sheet1.Cells(12, 2).Value + dblCurDep 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 6).Value = sprPrevLossSetOff_Sheet1.Cells(12, 6).Value + dblCurDep ' eligible business AGI
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            Else
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = dblCurDep 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 6).Value = dblCurDep ' eligible business AGI
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            End If
                        Else 'Not Set off
                            If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(12, 2).Value > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = sprPrevLossSetOff_Sheet1.Cells(12, 2).Value + dblLoss 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 6).Value = sprPrevLossSetOff_Sheet1.Cells(12, 6).Value + dblLoss ' eligible business AGI
                                dbAdjOBirds = dbAdjOBirds + dblLoss
                                dblCurDep = dblCurDep - dblLoss
                            Else
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = dblLoss 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 6).Value = dblLoss ' eligible business AGI
                                dbAdjOBirds = dbAdjOBirds + dblLoss
                                dblCurDep = dblCurDep - dblLoss
                            End If
                        End If
                    End If
                End If

                ' Row 6 comes next, with column 6 tracking column 2.
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(6, 5).Value)
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(6, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = sprPrevLossSetOff_Sheet1.Cells(6, 2).Value + dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 6).Value = sprPrevLossSetOff_Sheet1.Cells(6, 6).Value + dblCurDep ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 6).Value = dblCurDep ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(6, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = sprPrevLossSetOff_Sheet1.Cells(6, 2).Value + dblLoss 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 6).Value = sprPrevLossSetOff_Sheet1.Cells(6, 6).Value + dblLoss ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = dblLoss 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 6).Value = dblLoss ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If

                '''''''''''SET OFF AGP LOSS OF PY1
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(5, 5).Value)
                ' Row 5 is the last target. Whatever is left of the pool after it stays
                ' unabsorbed.
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(5, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(5, 2).Value = sprPrevLossSetOff_Sheet1.Cells(5, 2).Value + dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(5, 6).Value = sprPrevLossSetOff_Sheet1.Cells(5, 6).Value + dblCurDep ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(5, 2).Value = dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(5, 6).Value = dblCurDep ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        ' In the partial branch for row 5 only column 2 changes. Column 6 is
                        ' updated only when the pool is fully covered.
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(5, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(5, 2).Value = sprPrevLossSetOff_Sheet1.Cells(5, 2).Value + dblLoss 'Set off AGI 
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(5, 2).Value = dblLoss 'Set off AGI 
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If

                ' dblSPGainLoss becomes the running total of fully absorbed years, and dblPrevLoss
                ' becomes the absorbed total that is written to column 10.
                dblSPGainLoss = 0
                intOrows = 0
                dblPrevLoss = 0
                ' The walk uses this b/f row.
                intOrows = intBFrowNo

                ' This is the same accumulate-and-note walk as in cases 11 to 18, with
                ' dblSPGainLoss in the role of i.
                For intBRows = 1 To 8
                    If Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value) > 0 Then
                        If dbAdjOBirds - dblSPGainLoss - Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value) >= 0 Then  'Balance loss 
                            dblPrevLoss = dblPrevLoss + Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value)
                        Else
                            ' If the first year is already only partly covered, dblBalanceLoss
                            ' still holds its Dim value of 0, because only this Case ran, so the
                            ' clip adds 0.
                            dblPrevLoss = dblPrevLoss + Val(IIf(dblBalanceLoss < 0, 0, dblBalanceLoss))
                        End If
                        dblBalanceLoss = dbAdjOBirds - dblSPGainLoss - Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value)
                        If dblBalanceLoss >= 0 Then  'Balance loss
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intOrows, intBRows).Note = "The loss completely set off"
                            blnNoteChange = False
                            dblSPGainLoss = dblSPGainLoss + Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value)
                        Else
                            blnNoteChange = True
                            ' When the first positive year is only partly covered, its amount plus
                            ' the negative balance is the part absorbed.
                            If dblPrevLoss = 0 Then
                                dblPrevLoss = dblPrevLoss + Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value) + dblBalanceLoss
                            End If
                            sprBfLosses_Sheet1.Cells(intOrows, intBRows).Note = Str(-1 * dblBalanceLoss) & "/- to be carried forward to next year"
                            'Show all future yr losses as b/f to next year
                            For intNRows = intBRows + 1 To 8
                                sprBfLosses_Sheet1.Cells(intOrows, intNRows).Note = Str(Val(sprBfLosses_Sheet1.Cells(intOrows, intNRows).Value)) & "/- to be carried forward to next year"
                            Next
                            blnNoteChange = False
                            Exit For
                        End If 'Balance loss
                    Else
                        blnNoteChange = True
                        sprBfLosses_Sheet1.Cells(intOrows, intBRows).Note = ""
                        ' Column 10 is zeroed when an empty or non-positive year is met, but the
                        ' write after the loop always replaces it.
                        sprBfLosses_Sheet1.Cells(intOrows, 10).Value = 0
                        blnNoteChange = False
                    End If
                Next 'Bf losses years loop
                ' Unlike cases 11 to 18, column 10 is written even when nothing was set off, so it
                ' becomes 0 in that situation.
                sprBfLosses_Sheet1.Cells(intOrows, 10).Value = dblPrevLoss
            ' Row 9 uses the same seven-row draining order as case 8, against its own b/f total.
            Case 9 'BP - Speculation Business income - eligible bi 
                dbAdjOBirds = 0
                dblCurDep = 0
                ' The pool is the row-9 b/f total.
                dblCurDep = Val(sprBfLosses_Sheet1.Cells(9, 9).Value)
                ' Column 5 of set-off row 4 is tried first.
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(4, 5).Value)

                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(4, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(4, 2).Value = sprPrevLossSetOff_Sheet1.Cells(4, 2).Value + dblCurDep 'Set off against gross total income
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(4, 2).Value = dblCurDep 'Set off against gross total income
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(4, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(4, 2).Value = sprPrevLossSetOff_Sheet1.Cells(4, 2).Value + dblLoss 'Set off against gross total income
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(4, 2).Value = dblLoss 'Set off against gross total income
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If
                ' Row 7 comes next, with column 6 following column 2.
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(7, 5).Value)
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(7, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = sprPrevLossSetOff_Sheet1.Cells(7, 2).Value + dblCurDep 'Set off against Eligible BP, Speculation business, eligible business income
                            sprPrevLossSetOff_Sheet1.Cells(7, 6).Value = sprPrevLossSetOff_Sheet1.Cells(7, 6).Value + dblCurDep ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = dblCurDep 'Set off against Eligible Business income
                            sprPrevLossSetOff_Sheet1.Cells(7, 6).Value = dblCurDep ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(7, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = sprPrevLossSetOff_Sheet1.Cells(7, 2).Value + dblLoss 'Set off against Eligible BP, Speculation business
                            sprPrevLossSetOff_Sheet1.Cells(7, 6).Value = sprPrevLossSetOff_Sheet1.Cells(7, 6).Value + dblLoss ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = dblLoss 'Set off against Eligible BP, Speculation business
                            sprPrevLossSetOff_Sheet1.Cells(7, 6).Value = dblLoss ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If

                '''''''''''SET OFF Eligible AGI LOSS OF PY1
                If Not strAY < "2025-26" Then
                    ' Row 11 is gated by strAY.
                    dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(11, 5).Value)
                    If dblLoss > 0 And dblCurDep > 0 Then
                        If dblLoss >= dblCurDep Then 'Complelty set off
                            If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(11, 2).Value > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(11, 2).Value = sprPrevLossSetOff_Sheet1.Cells(11, 2).Value + dblCurDep 'Set off against Eligible BP, Speculation business
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            Else
                                sprPrevLossSetOff_Sheet1.Cells(11, 2).Value = dblCurDep 'Set off against Eligible BP, Speculation business
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            End If
                        Else 'Not Set off
                            If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(11, 2).Value > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(11, 2).Value = sprPrevLossSetOff_Sheet1.Cells(11, 2).Value + dblLoss 'Set off against Eligible BP, Speculation business
                                dbAdjOBirds = dbAdjOBirds + dblLoss
                                dblCurDep = dblCurDep - dblLoss
                            Else
                                sprPrevLossSetOff_Sheet1.Cells(11, 2).Value = dblLoss 'Set off against Eligible BP, Speculation business
                                dbAdjOBirds = dbAdjOBirds + dblLoss
                                dblCurDep = dblCurDep - dblLoss
                            End If
                        End If
                    End If
                End If

                ' Row 3 comes next, with column 2 only.
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(3, 5).Value)
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(3, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(3, 2).Value = sprPrevLossSetOff_Sheet1.Cells(3, 2).Value + dblCurDep 'Set off against Eligible BP, Speculation business
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(3, 2).Value = dblCurDep 'Set off against Eligible BP, Speculation business
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(3, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(3, 2).Value = sprPrevLossSetOff_Sheet1.Cells(3, 2).Value + dblLoss 'Set off against Eligible BP, Speculation business
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(3, 2).Value = dblLoss 'Set off against Eligible BP, Speculation business
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If

                '''''''''''SET OFF ELIGIBLE AGI LOSS OF PY1
                If Not strAY < "2025-26" Then
                    ' Row 12 is gated by strAY, with column 6 following column 2.
                    dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(12, 5).Value)
                    If dblLoss > 0 And dblCurDep > 0 Then
                        If dblLoss >= dblCurDep Then 'Complelty set off
                            If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(12, 2).Value > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = sprPrevLossSetOff_Sheet1.Cells(12, 2).Value + dblCurDep 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 6).Value = sprPrevLossSetOff_Sheet1.Cells(12, 6).Value + dblCurDep ' eligible business AGI
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            Else
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = dblCurDep 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 6).Value = dblCurDep ' eligible business AGI
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            End If
                        Else 'Not Set off
                            If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(12, 2).Value > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = sprPrevLossSetOff_Sheet1.Cells(12, 2).Value + dblLoss 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 6).Value = sprPrevLossSetOff_Sheet1.Cells(12, 6).Value + dblLoss ' eligible business AGI
                                dbAdjOBirds = dbAdjOBirds + dblLoss
                                dblCurDep = dblCurDep - dblLoss
                            Else
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = dblLoss 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 6).Value = dblLoss ' eligible business AGI
                                dbAdjOBirds = dbAdjOBirds + dblLoss
                                dblCurDep = dblCurDep - dblLoss
                            End If
                        End If
                    End If
                End If

                ' Row 6 comes next, with column 6 following column 2.
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(6, 5).Value)
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(6, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = sprPrevLossSetOff_Sheet1.Cells(6, 2).Value + dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 6).Value = sprPrevLossSetOff_Sheet1.Cells(6, 6).Value + dblCurDep ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 6).Value = dblCurDep ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(6, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = sprPrevLossSetOff_Sheet1.Cells(6, 2).Value + dblLoss 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 6).Value = sprPrevLossSetOff_Sheet1.Cells(6, 6).Value + dblLoss ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = dblLoss 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 6).Value = dblLoss ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If

                ' Row 5 is the last target.
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(5, 5).Value)
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(5, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(5, 2).Value = sprPrevLossSetOff_Sheet1.Cells(5, 2).Value + dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(5, 6).Value = sprPrevLossSetOff_Sheet1.Cells(5, 6).Value + dblCurDep ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(5, 2).Value = dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(5, 6).Value = dblCurDep ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        ' As in case 8, the partial branch for row 5 leaves column 6 unchanged.
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(5, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(5, 2).Value = sprPrevLossSetOff_Sheet1.Cells(5, 2).Value + dblLoss 'Set off AGI 
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(5, 2).Value = dblLoss 'Set off AGI 
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If

                ' The running totals are reset before the walk over row 9.
                dblSPGainLoss = 0
                intOrows = 0
                dblPrevLoss = 0
                intOrows = intBFrowNo

                ' Walks year columns 1 to 8 of b/f row 9.
                For intBRows = 1 To 8
                    If Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value) > 0 Then
                        If dbAdjOBirds - dblSPGainLoss - Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value) >= 0 Then  'Balance loss 
                            dblPrevLoss = dblPrevLoss + Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value)
                        Else
                            dblPrevLoss = dblPrevLoss + Val(IIf(dblBalanceLoss < 0, 0, dblBalanceLoss))
                        End If
                        dblBalanceLoss = dbAdjOBirds - dblSPGainLoss - Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value)
                        If dblBalanceLoss >= 0 Then  'Balance loss
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intOrows, intBRows).Note = "The loss completely set off"
                            blnNoteChange = False
                            dblSPGainLoss = dblSPGainLoss + Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value)
                        Else
                            blnNoteChange = True
                            If dblPrevLoss = 0 Then
                                dblPrevLoss = dblPrevLoss + Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value) + dblBalanceLoss
                            End If
                            sprBfLosses_Sheet1.Cells(intOrows, intBRows).Note = Str(-1 * dblBalanceLoss) & "/- to be carried forward to next year"
                            'Show all future yr losses as b/f to next year
                            For intNRows = intBRows + 1 To 8
                                sprBfLosses_Sheet1.Cells(intOrows, intNRows).Note = Str(Val(sprBfLosses_Sheet1.Cells(intOrows, intNRows).Value)) & "/- to be carried forward to next year"
                            Next
                            blnNoteChange = False
                            Exit For
                        End If 'Balance loss
                    Else
                        blnNoteChange = True
                        sprBfLosses_Sheet1.Cells(intOrows, intBRows).Note = ""
                        sprBfLosses_Sheet1.Cells(intOrows, 10).Value = 0
                        blnNoteChange = False
                    End If
                Next 'Bf losses years loop
                ' Writes the absorbed total into column 10 of b/f row 9, even when it is zero.
                sprBfLosses_Sheet1.Cells(intOrows, 10).Value = dblPrevLoss

            ' Row 10 repeats the case 8 order against the row-10 b/f total.
            Case 10 'BP - Speculation Business income - b/f loss setoff against spec business income
                dbAdjOBirds = 0
                dblCurDep = 0
                ' The pool is the row-10 b/f total.
                dblCurDep = Val(sprBfLosses_Sheet1.Cells(10, 9).Value)
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(4, 5).Value) 'Gross total income

                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(4, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(4, 2).Value = sprPrevLossSetOff_Sheet1.Cells(4, 2).Value + dblCurDep 'Set off against gross total income
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(4, 2).Value = dblCurDep 'Set off against gross total income
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(4, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(4, 2).Value = sprPrevLossSetOff_Sheet1.Cells(4, 2).Value + dblLoss 'Set off against gross total income
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(4, 2).Value = dblLoss 'Set off against gross total income
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If
                ' Row 7 comes next, with column 6 following column 2.
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(7, 5).Value)
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(7, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = sprPrevLossSetOff_Sheet1.Cells(7, 2).Value + dblCurDep 'Set off against Eligible BP, Speculation business, eligible business income
                            sprPrevLossSetOff_Sheet1.Cells(7, 6).Value = sprPrevLossSetOff_Sheet1.Cells(7, 6).Value + dblCurDep 'Set off against its own eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = dblCurDep 'Set off against Eligible Business income
                            sprPrevLossSetOff_Sheet1.Cells(7, 6).Value = dblCurDep 'Set off against its own eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(7, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = sprPrevLossSetOff_Sheet1.Cells(7, 2).Value + dblLoss 'Set off against Eligible BP, Speculation business
                            sprPrevLossSetOff_Sheet1.Cells(7, 6).Value = sprPrevLossSetOff_Sheet1.Cells(7, 6).Value + dblLoss 'AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = dblLoss 'Set off against Eligible BP, Speculation business
                            sprPrevLossSetOff_Sheet1.Cells(7, 6).Value = dblLoss 'AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If

                '''''''''''SET OFF ELIGIBLE AGI LOSS OF PY1
                If Not strAY < "2025-26" Then
                    ' Row 11 is gated by strAY.
                    dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(11, 5).Value)
                    If dblLoss > 0 And dblCurDep > 0 Then
                        If dblLoss >= dblCurDep Then 'Complelty set off
                            If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(11, 2).Value > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(11, 2).Value = sprPrevLossSetOff_Sheet1.Cells(11, 2).Value + dblCurDep 'Set off against Eligible BP, Speculation business
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            Else
                                sprPrevLossSetOff_Sheet1.Cells(11, 2).Value = dblCurDep 'Set off against Eligible BP, Speculation business
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            End If
                        Else 'Not Set off
                            If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(11, 2).Value > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(11, 2).Value = sprPrevLossSetOff_Sheet1.Cells(11, 2).Value + dblLoss 'Set off against Eligible BP, Speculation business
                                dbAdjOBirds = dbAdjOBirds + dblLoss
                                dblCurDep = dblCurDep - dblLoss
                            Else
                                sprPrevLossSetOff_Sheet1.Cells(11, 2).Value = dblLoss 'Set off against Eligible BP, Speculation business
                                dbAdjOBirds = dbAdjOBirds + dblLoss
                                dblCurDep = dblCurDep - dblLoss
                            End If
                        End If
                    End If
                End If

                ' Row 3 comes next, with column 2 only.
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(3, 5).Value)
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(3, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(3, 2).Value = sprPrevLossSetOff_Sheet1.Cells(3, 2).Value + dblCurDep 'Set off against Eligible BP, Speculation business
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(3, 2).Value = dblCurDep 'Set off against Eligible BP, Speculation business
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(3, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(3, 2).Value = sprPrevLossSetOff_Sheet1.Cells(3, 2).Value + dblLoss 'Set off against Eligible BP, Speculation business
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(3, 2).Value = dblLoss 'Set off against Eligible BP, Speculation business
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If

                '''''''''''SET OFF ELIGIBLE AGI LOSS OF PY1
                If Not strAY < "2025-26" Then
                    ' Row 12 is gated by strAY, with column 6 following column 2.
                    dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(12, 5).Value)
                    If dblLoss > 0 And dblCurDep > 0 Then
                        If dblLoss >= dblCurDep Then 'Complelty set off
                            If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(12, 2).Value > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = sprPrevLossSetOff_Sheet1.Cells(12, 2).Value + dblCurDep 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 6).Value = sprPrevLossSetOff_Sheet1.Cells(12, 6).Value + dblCurDep ' eligible business AGI
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            Else
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = dblCurDep 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 6).Value = dblCurDep ' eligible business AGI
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            End If
                        Else 'Not Set off
                            If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(12, 2).Value > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = sprPrevLossSetOff_Sheet1.Cells(12, 2).Value + dblLoss 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 6).Value = sprPrevLossSetOff_Sheet1.Cells(12, 6).Value + dblLoss ' eligible business AGI
                                dbAdjOBirds = dbAdjOBirds + dblLoss
                                dblCurDep = dblCurDep - dblLoss
                            Else
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = dblLoss 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 6).Value = dblLoss ' eligible business AGI
                                dbAdjOBirds = dbAdjOBirds + dblLoss
                                dblCurDep = dblCurDep - dblLoss
                            End If
                        End If
                    End If
                End If

                ' Row 6 comes next, with column 6 following column 2.
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(6, 5).Value)
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(6, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = sprPrevLossSetOff_Sheet1.Cells(6, 2).Value + dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 6).Value = sprPrevLossSetOff_Sheet1.Cells(6, 6).Value + dblCurDep ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 6).Value = dblCurDep ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(6, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = sprPrevLossSetOff_Sheet1.Cells(6, 2).Value + dblLoss 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 6).Value = sprPrevLossSetOff_Sheet1.Cells(6, 6).Value + dblLoss ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = dblLoss 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 6).Value = dblLoss ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If

                ' Row 5 is last, and its column 6 changes only when the pool is fully covered
                ' here.
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(5, 5).Value)
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(5, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(5, 2).Value = sprPrevLossSetOff_Sheet1.Cells(5, 2).Value + dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(5, 6).Value = sprPrevLossSetOff_Sheet1.Cells(5, 6).Value + dblCurDep ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(5, 2).Value = dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(5, 6).Value = dblCurDep ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(5, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(5, 2).Value = sprPrevLossSetOff_Sheet1.Cells(5, 2).Value + dblLoss 'Set off AGI 
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(5, 2).Value = dblLoss 'Set off AGI 
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If
                ' The totals are reset before walking b/f row 10.
                dblSPGainLoss = 0
                intOrows = 0
                dblPrevLoss = 0
                intOrows = intBFrowNo

                ' Walks year columns 1 to 8 of b/f row 10.
                For intBRows = 1 To 8
                    If Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value) > 0 Then
                        If dbAdjOBirds - dblSPGainLoss - Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value) >= 0 Then  'Balance loss 
                            dblPrevLoss = dblPrevLoss + Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value)
                        Else
                            dblPrevLoss = dblPrevLoss + Val(IIf(dblBalanceLoss < 0, 0, dblBalanceLoss))
                        End If
                        dblBalanceLoss = dbAdjOBirds - dblSPGainLoss - Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value)
                        If dblBalanceLoss >= 0 Then  'Balance loss
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intOrows, intBRows).Note = "The loss completely set off"
                            blnNoteChange = False
                            dblSPGainLoss = dblSPGainLoss + Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value)
                        Else
                            blnNoteChange = True
                            If dblPrevLoss = 0 Then
                                dblPrevLoss = dblPrevLoss + Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value) + dblBalanceLoss
                            End If
                            sprBfLosses_Sheet1.Cells(intOrows, intBRows).Note = Str(-1 * dblBalanceLoss) & "/- to be carried forward to next year"
                            'Show all future yr losses as b/f to next year
                            For intNRows = intBRows + 1 To 8
                                sprBfLosses_Sheet1.Cells(intOrows, intNRows).Note = Str(Val(sprBfLosses_Sheet1.Cells(intOrows, intNRows).Value)) & "/- to be carried forward to next year"
                            Next
                            blnNoteChange = False
                            Exit For
                        End If 'Balance loss
                    Else
                        blnNoteChange = True
                        sprBfLosses_Sheet1.Cells(intOrows, intBRows).Note = ""
                        sprBfLosses_Sheet1.Cells(intOrows, 10).Value = 0
                        blnNoteChange = False
                    End If
                Next 'Bf losses years loop
                ' Writes the absorbed total into column 10 of b/f row 10.
                sprBfLosses_Sheet1.Cells(intOrows, 10).Value = dblPrevLoss

            ' Row 17 repeats the same seven-row order against the row-17 b/f total.
            Case 17 'BP - Speculation Business income - eligible bi year1
                dbAdjOBirds = 0
                dblCurDep = 0
                ' The pool is the row-17 b/f total.
                dblCurDep = Val(sprBfLosses_Sheet1.Cells(17, 9).Value)
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(4, 5).Value)

                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(4, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(4, 2).Value = sprPrevLossSetOff_Sheet1.Cells(4, 2).Value + dblCurDep 'Set off against gross total income
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(4, 2).Value = dblCurDep 'Set off against gross total income
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(4, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(4, 2).Value = sprPrevLossSetOff_Sheet1.Cells(4, 2).Value + dblLoss 'Set off against gross total income
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(4, 2).Value = dblLoss 'Set off against gross total income
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If
                ' Row 7 comes next, with column 6 following column 2.
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(7, 5).Value)
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(7, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = sprPrevLossSetOff_Sheet1.Cells(7, 2).Value + dblCurDep 'Set off against Eligible BP, Speculation business
                            sprPrevLossSetOff_Sheet1.Cells(7, 6).Value = sprPrevLossSetOff_Sheet1.Cells(7, 6).Value + dblCurDep 'Eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = dblCurDep 'Set off against Eligible BP, Speculation business
                            sprPrevLossSetOff_Sheet1.Cells(7, 6).Value = dblCurDep 'Eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(7, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = sprPrevLossSetOff_Sheet1.Cells(7, 2).Value + dblLoss 'Set off against Eligible BP, Speculation business
                            sprPrevLossSetOff_Sheet1.Cells(7, 6).Value = sprPrevLossSetOff_Sheet1.Cells(7, 6).Value + dblLoss 'Eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(7, 2).Value = dblLoss 'Set off against Eligible BP, Speculation business
                            sprPrevLossSetOff_Sheet1.Cells(7, 6).Value = dblLoss 'Eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If

                ''set off against eligible business income of previous year and prev year-1
                If Not strAY < "2025-26" Then
                    ' Row 11 is gated by strAY.
                    dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(11, 5).Value)
                    If dblLoss > 0 And dblCurDep > 0 Then
                        If dblLoss >= dblCurDep Then 'Complelty set off
                            If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(11, 2).Value > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(11, 2).Value = sprPrevLossSetOff_Sheet1.Cells(11, 2).Value + dblCurDep 'Set off against Eligible BP, Speculation business
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            Else
                                sprPrevLossSetOff_Sheet1.Cells(11, 2).Value = dblCurDep 'Set off against Eligible BP, Speculation business
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            End If
                        Else 'Not Set off
                            If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(11, 2).Value > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(11, 2).Value = sprPrevLossSetOff_Sheet1.Cells(11, 2).Value + dblLoss 'Set off against Eligible BP, Speculation business
                                dbAdjOBirds = dbAdjOBirds + dblLoss
                                dblCurDep = dblCurDep - dblLoss
                            Else
                                sprPrevLossSetOff_Sheet1.Cells(11, 2).Value = dblLoss 'Set off against Eligible BP, Speculation business
                                dbAdjOBirds = dbAdjOBirds + dblLoss
                                dblCurDep = dblCurDep - dblLoss
                            End If
                        End If
                    End If
                End If

                ' Row 3 comes next, with column 2 only.
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(3, 5).Value)
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(3, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(3, 2).Value = sprPrevLossSetOff_Sheet1.Cells(3, 2).Value + dblCurDep 'Set off against Eligible BP, Speculation business
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(3, 2).Value = dblCurDep 'Set off against Eligible BP, Speculation business
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(3, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(3, 2).Value = sprPrevLossSetOff_Sheet1.Cells(3, 2).Value + dblLoss 'Set off against Eligible BP, Speculation business
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(3, 2).Value = dblLoss 'Set off against Eligible BP, Speculation business
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If

                '''''''''''SET OFF ELIGIBLE AGI LOSS OF PY1
                If Not strAY < "2025-26" Then
                    ' Row 12 is gated by strAY, with column 6 following column 2.
                    dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(12, 5).Value)
                    If dblLoss > 0 And dblCurDep > 0 Then
                        If dblLoss >= dblCurDep Then 'Complelty set off
                            If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(12, 2).Value > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = sprPrevLossSetOff_Sheet1.Cells(12, 2).Value + dblCurDep 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 6).Value = sprPrevLossSetOff_Sheet1.Cells(12, 6).Value + dblCurDep ' eligible business AGI
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            Else
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = dblCurDep 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 6).Value = dblCurDep ' eligible business AGI
                                dbAdjOBirds = dbAdjOBirds + dblCurDep
                                dblCurDep = 0
                            End If
                        Else 'Not Set off
                            If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(12, 2).Value > 0 Then
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = sprPrevLossSetOff_Sheet1.Cells(12, 2).Value + dblLoss 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 6).Value = sprPrevLossSetOff_Sheet1.Cells(12, 6).Value + dblLoss ' eligible business AGI
                                dbAdjOBirds = dbAdjOBirds + dblLoss
                                dblCurDep = dblCurDep - dblLoss
                            Else
                                sprPrevLossSetOff_Sheet1.Cells(12, 2).Value = dblLoss 'Set off AGI 
                                sprPrevLossSetOff_Sheet1.Cells(12, 6).Value = dblLoss ' eligible business AGI
                                dbAdjOBirds = dbAdjOBirds + dblLoss
                                dblCurDep = dblCurDep - dblLoss
                            End If
                        End If
                    End If
                End If

                ' Row 6 comes next, with column 6 following column 2.
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(6, 5).Value)
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(6, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = sprPrevLossSetOff_Sheet1.Cells(6, 2).Value + dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 6).Value = sprPrevLossSetOff_Sheet1.Cells(6, 6).Value + dblCurDep ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 6).Value = dblCurDep ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(6, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = sprPrevLossSetOff_Sheet1.Cells(6, 2).Value + dblLoss 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 6).Value = sprPrevLossSetOff_Sheet1.Cells(6, 6).Value + dblLoss ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(6, 2).Value = dblLoss 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(6, 6).Value = dblLoss ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If

                ' Row 5 is the last target.
                dblLoss = Val(sprPrevLossSetOff_Sheet1.Cells(5, 5).Value)
                If dblLoss > 0 And dblCurDep > 0 Then
                    If dblLoss >= dblCurDep Then 'Complelty set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(5, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(5, 2).Value = sprPrevLossSetOff_Sheet1.Cells(5, 2).Value + dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(5, 6).Value = sprPrevLossSetOff_Sheet1.Cells(5, 6).Value + dblCurDep ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(5, 2).Value = dblCurDep 'Set off AGI 
                            sprPrevLossSetOff_Sheet1.Cells(5, 6).Value = dblCurDep ' eligible business AGI
                            dbAdjOBirds = dbAdjOBirds + dblCurDep
                            dblCurDep = 0
                        End If
                    Else 'Not Set off
                        If dblLoss > 0 And sprPrevLossSetOff_Sheet1.Cells(5, 2).Value > 0 Then
                            sprPrevLossSetOff_Sheet1.Cells(5, 2).Value = sprPrevLossSetOff_Sheet1.Cells(5, 2).Value + dblLoss 'Set off AGI 
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        Else
                            sprPrevLossSetOff_Sheet1.Cells(5, 2).Value = dblLoss 'Set off AGI 
                            dbAdjOBirds = dbAdjOBirds + dblLoss
                            dblCurDep = dblCurDep - dblLoss
                        End If
                    End If
                End If

                ' The totals are reset before walking b/f row 17.
                dblSPGainLoss = 0
                intOrows = 0
                dblPrevLoss = 0
                intOrows = intBFrowNo

                ' Walks year columns 1 to 8 of b/f row 17.
                For intBRows = 1 To 8
                    If Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value) > 0 Then
                        If dbAdjOBirds - dblSPGainLoss - Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value) >= 0 Then  'Balance loss 
                            dblPrevLoss = dblPrevLoss + Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value)
                        Else
                            dblPrevLoss = dblPrevLoss + Val(IIf(dblBalanceLoss < 0, 0, dblBalanceLoss))
                        End If
                        dblBalanceLoss = dbAdjOBirds - dblSPGainLoss - Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value)
                        If dblBalanceLoss >= 0 Then  'Balance loss
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intOrows, intBRows).Note = "The loss completely set off"
                            blnNoteChange = False
                            dblSPGainLoss = dblSPGainLoss + Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value)
                        Else
                            blnNoteChange = True
                            If dblPrevLoss = 0 Then
                                dblPrevLoss = dblPrevLoss + Val(sprBfLosses_Sheet1.Cells(intOrows, intBRows).Value) + dblBalanceLoss
                            End If
                            sprBfLosses_Sheet1.Cells(intOrows, intBRows).Note = Str(-1 * dblBalanceLoss) & "/- to be carried forward to next year"
                            'Show all future yr losses as b/f to next year
                            For intNRows = intBRows + 1 To 8
                                sprBfLosses_Sheet1.Cells(intOrows, intNRows).Note = Str(Val(sprBfLosses_Sheet1.Cells(intOrows, intNRows).Value)) & "/- to be carried forward to next year"
                            Next
                            blnNoteChange = False
                            Exit For
                        End If 'Balance loss
                    Else
                        blnNoteChange = True
                        sprBfLosses_Sheet1.Cells(intOrows, intBRows).Note = ""
                        sprBfLosses_Sheet1.Cells(intOrows, 10).Value = 0
                        blnNoteChange = False
                    End If
                Next 'Bf losses years loop
                ' Writes the absorbed total into column 10 of b/f row 17, even when it is zero.
                sprBfLosses_Sheet1.Cells(intOrows, 10).Value = dblPrevLoss
            ' Row 13 walks only year columns 2 to 8 against column 2 of set-off row 9. Column 1 of
            ' this b/f row is neither tested nor noted.
            Case 13 'CG - LTCG
                sprPrevLossSetOff_Sheet1.Cells(9, 2).Value = 0
                dblLoss = sprPrevLossSetOff_Sheet1.Cells(9, 2).Value
                If dblLoss > 0 Then sprPrevLossSetOff_Sheet1.Cells(9, 2).Value = IIf((dblHp > Val(sprBfLosses_Sheet1.Cells(intBFrowNo, 9).Value)), Val(sprBfLosses_Sheet1.Cells(intBFrowNo, 9).Value), dblLoss)
                i = 0
                For intBRows = 2 To 8
                    If sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Text <> "" Then
                        ' Uses the same remaining-set-off rule as case 3, measured against column
                        ' 2 of set-off row 9.
                        dblBalanceLoss = Val(sprPrevLossSetOff_Sheet1.Cells(9, 2).Value) - i - Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Value)
                        If dblBalanceLoss >= 0 Then  'Balance loss
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Note = "The loss completely set off"
                            blnNoteChange = False
                            i = i + Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Value)
                        Else
                            blnNoteChange = True
                            ' Writes the negated balance as this year's carry-forward note, and
                            ' the later columns get their full amounts.
                            sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Note = Str(-1 * dblBalanceLoss) & "/- to be carried forward to next year"
                            'Show all future yr losses as b/f to next year
                            For intNRows = intBRows + 1 To 8
                                sprBfLosses_Sheet1.Cells(intBFrowNo, intNRows).Note = Str(Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intNRows).Value)) & "/- to be carried forward to next year"
                            Next
                            blnNoteChange = False
                            Exit For
                        End If 'Balance loss
                    Else
                        blnNoteChange = True
                        sprBfLosses_Sheet1.Cells(intBFrowNo, intBRows).Note = ""
                        blnNoteChange = False
                    End If
                Next 'Bf losses years loop

        End Select 'Prev loss set off against BF

' This is the normal exit, and also where Resume sends control after an error.
Exit_Renamed:
        Exit Sub

Err_Renamed:
        ' The label passed to LogError names this form and routine, and the error is then reported
        ' through ClsError.
        Call ClsError.LogError("frmDeduction - SetOffBfLosses()")
        Call ClsError.ReportErrors()
        ' Resume clears the error state and leaves through the normal exit, so the caller sees no
        ' exception.
        Resume Exit_Renamed
    End Sub

End Class
