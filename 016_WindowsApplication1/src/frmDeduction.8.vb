' Spreads a loss set-off amount over up to eight per-year loss cells in one row of the sprBfLosses
' grid, with the row picked by the row number passed in. The set-off totals go into
' sprPrevLossSetOff, and each year cell gets a note saying it is fully set off or how much carries
' forward. For most rows the set-off is the smaller of a column-5 amount in sprPrevLossSetOff and
' that row's column-9 value. Rows 4, 5 and 14 may then raise it from a consolidated figure, and
' rows 8-10 and 11-12 pool several rows and absorb them against several sprPrevLossSetOff rows in
' a fixed order. Row 6 hands its amount to DepreciationLossSetoff. Option Strict Off lets untyped
' cell values convert straight to Double.
Option Strict Off
Option Explicit On
Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only row numbers 3 to 14 have a branch, so any other value falls through the Select and
    ''' changes nothing. Each branch first resets the output cells it writes, so amounts from an
    ''' earlier call cannot survive when the new input is zero or negative.
    ''' </summary>
    Private Sub SetOffBfLosses(ByVal intBFrowNo As Byte)
        ' Any runtime error jumps to ERR_PGM, for example a cell value that cannot convert to
        ' Double. Cells already written before the error keep their new values.
        On Error GoTo ERR_PGM

        Dim rowIndex As Integer
        ' LossRem is the running total of year cells fully absorbed so far. AllowanceAmt is the
        ' set-off left after taking the current cell, and it is negative when that cell is only
        ' partly covered.
        Dim LossAmt, LossRem, AllowanceAmt, RemLossAmt As Double

        Dim intCol As Integer
        Dim BfLossAmt, ConsSetOff, YearSetOff, BfUnabs, SetOff As Double
        Dim J As Integer

        Select Case intBFrowNo
            Case 3
                'added on 03/10/2017
                'set off from current income
                sprPrevLossSetOff_Sheet1.Cells(0, 2).Value = 0
                ' Caps the set-off at the row's column-9 amount. With 1200 in column 5 and 900 in
                ' column 9, cell (0,2) becomes 900. A zero or negative column-5 value leaves (0,2)
                ' at 0.
                LossAmt = Val(sprPrevLossSetOff_Sheet1.Cells(0, 5).Value)
                If LossAmt > 0 Then
                    sprPrevLossSetOff_Sheet1.Cells(0, 2).Value = IIf(LossAmt > Val(sprBfLosses_Sheet1.Cells(intBFrowNo, 9).Value), Val(sprBfLosses_Sheet1.Cells(intBFrowNo, 9).Value), LossAmt)
                End If

                'End of the add on 03/10/2017

                'Set off from b/f losses
                LossRem = 0
                ' Walks the year cells left to right, using up the set-off in (0,2). Example: a
                ' set-off of 1000 against 300, 500 and 400 gives AllowanceAmt 700 and then 200, so
                ' the first two cells are fully set off and LossRem reaches 800. The third cell
                ' gives -200, so its note reads 200 carried forward, with the leading space Str
                ' puts before positive numbers, and the loop stops.
                For intCol = 1 To 8
                    'added on 02/05/2018
                    If sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Text <> "" Then
                        '       End addition 02/05/2018
                        AllowanceAmt = Val(sprPrevLossSetOff_Sheet1.Cells(0, 2).Value) - LossRem - Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Value)

                        ' Zero counts as fully set off, so a cell that exactly matches the
                        ' remaining set-off gets the completed note.
                        If AllowanceAmt >= 0 Then
                            sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Note = "The loss completely set off"
                            LossRem = LossRem + Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Value)
                        Else
                            ' blnNoteChange is held True only while the carry-forward notes below
                            ' are written, and it is lowered before the loop is left.
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Note = Str(-AllowanceAmt) & "/- to be carried forward to next year"
                            ' Once one cell is only partly covered, every later cell carries
                            ' forward its whole value. Their notes therefore show their own
                            ' amounts, and Exit For skips the rest of the walk.
                            For rowIndex = intCol + 1 To 8
                                sprBfLosses_Sheet1.Cells(intBFrowNo, rowIndex).Note = Str(Val(sprBfLosses_Sheet1.Cells(intBFrowNo, rowIndex).Value)) & "/- to be carried forward to next year"
                            Next rowIndex
                            blnNoteChange = False
                            Exit For
                        End If
                    Else
                        ' Blank year cells have their note cleared, so a note from an earlier
                        ' calculation does not linger.
                        blnNoteChange = True
                        'added on 02/05/2018
                        sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Note = ""
                        blnNoteChange = False
                    End If

                Next intCol
            ' Row 4 keeps its set-off in sprPrevLossSetOff row 2. The set-off is first capped as
            ' in row 3 and may then be replaced by a figure built from the consolidated amount in
            ' (2,1), the row-4 and row-5 column-9 values, and (1,1).
            Case 4
                sprPrevLossSetOff_Sheet1.Cells(2, 2).Value = 0
                BfLossAmt = Val(sprPrevLossSetOff_Sheet1.Cells(2, 5).Value)
                If BfLossAmt > 0 Then
                    sprPrevLossSetOff_Sheet1.Cells(2, 2).Value = IIf(BfLossAmt > Val(sprBfLosses_Sheet1.Cells(4, 9).Value), Val(sprBfLosses_Sheet1.Cells(4, 9).Value), BfLossAmt)
                End If

                ' The gap is filled only when the consolidated amount exceeds this row's own
                ' column-9 amount. It is filled from row 5's unabsorbed amount less what (1,1)
                ' already holds.
                ConsSetOff = Val(sprPrevLossSetOff_Sheet1.Cells(2, 1).Value)
                If ConsSetOff > 0 Then
                    YearSetOff = Val(sprBfLosses_Sheet1.Cells(4, 9).Value)

                    If YearSetOff < ConsSetOff Then
                        BfUnabs = Val(sprBfLosses_Sheet1.Cells(5, 9).Value)
                        SetOff = 0
                        SetOff = Val(sprPrevLossSetOff_Sheet1.Cells(1, 1).Value)

                        If BfUnabs - SetOff > 0 Then
                            ' If the gap covers the whole remainder, the set-off is the row amount
                            ' plus the rounded remainder. Example: ConsSetOff 1000, YearSetOff
                            ' 600, BfUnabs 500 and SetOff 200 give a gap of 400 against a
                            ' remainder of 300, so (2,2) becomes 900.
                            If ConsSetOff - YearSetOff >= BfUnabs - SetOff Then
                                sprPrevLossSetOff_Sheet1.Cells(2, 2).Value = YearSetOff + System.Math.Round(BfUnabs - SetOff)
                            Else
                                ' Otherwise the remainder is larger than the gap. If it still is
                                ' after rounding, the set-off is capped at ConsSetOff: a remainder
                                ' of 600 against a gap of 400 gives 1000.
                                If System.Math.Round(BfUnabs - SetOff) - (ConsSetOff - YearSetOff) > 0 Then
                                    sprPrevLossSetOff_Sheet1.Cells(2, 2).Value = ConsSetOff
                                Else
                                    ' Reached only when rounding pulls the remainder down to the
                                    ' gap or below. For example, a remainder of 400.3 against a
                                    ' gap of 400 rounds to 400 and gives 400 + 400.
                                    sprPrevLossSetOff_Sheet1.Cells(2, 2).Value = ConsSetOff - YearSetOff + System.Math.Round(BfUnabs - SetOff)
                                End If
                            End If
                        End If
                    End If
                End If

                ' Row 4's year cells are then used up against the final (2,2), which may be the
                ' adjusted value rather than the capped one.
                LossRem = 0
                For intCol = 1 To 8
                    If sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Text <> "" Then
                        AllowanceAmt = Val(sprPrevLossSetOff_Sheet1.Cells(2, 2).Value) - LossRem - Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Value)

                        If AllowanceAmt >= 0 Then
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Note = "The loss completely set off"
                            blnNoteChange = False
                            LossRem = LossRem + Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Value)
                        Else
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Note = Str(-AllowanceAmt) & "/- to be carried forward to next year"
                            For rowIndex = intCol + 1 To 8
                                sprBfLosses_Sheet1.Cells(intBFrowNo, rowIndex).Note = Str(Val(sprBfLosses_Sheet1.Cells(intBFrowNo, rowIndex).Value)) & "/- to be carried forward to next year"
                            Next rowIndex
                            blnNoteChange = False
                            Exit For
                        End If
                    Else
                        'added on 02/05/2018
                        sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Note = ""
                    End If
                Next intCol
            ' Row 14 works on sprPrevLossSetOff row 10. It copies the capped set-off into column
            ' 10 of row 14 before any consolidated adjustment, so that column keeps the capped
            ' value even if (10,2) is raised afterwards.
            Case 14
                sprPrevLossSetOff_Sheet1.Cells(10, 2).Value = 0
                LossAmt = Val(sprPrevLossSetOff_Sheet1.Cells(10, 5).Value)
                If LossAmt > 0 Then
                    sprPrevLossSetOff_Sheet1.Cells(10, 2).Value = IIf(LossAmt > Val(sprBfLosses_Sheet1.Cells(14, 9).Value), Val(sprBfLosses_Sheet1.Cells(14, 9).Value), LossAmt)
                    sprBfLosses_Sheet1.Cells(14, 10).Value = Val(sprPrevLossSetOff_Sheet1.Cells(10, 2).Value)
                End If

                ConsSetOff = Val(sprPrevLossSetOff_Sheet1.Cells(10, 1).Value)
                If ConsSetOff > 0 Then
                    YearSetOff = Val(sprBfLosses_Sheet1.Cells(14, 9).Value)

                    If YearSetOff < ConsSetOff Then
                        ' The unabsorbed amount comes from row 6 column 9. The amount subtracted
                        ' is read from (10,1), the same cell that ConsSetOff came from.
                        BfUnabs = Val(sprBfLosses_Sheet1.Cells(6, 9).Value)
                        SetOff = 0
                        SetOff = Val(sprPrevLossSetOff_Sheet1.Cells(10, 1).Value)

                        If BfUnabs - SetOff > 0 Then
                            If ConsSetOff - YearSetOff >= BfUnabs - SetOff Then
                                sprPrevLossSetOff_Sheet1.Cells(10, 2).Value = YearSetOff + System.Math.Round(BfUnabs - SetOff)
                            Else
                                If System.Math.Round(BfUnabs - SetOff) - (ConsSetOff - YearSetOff) > 0 Then
                                    sprPrevLossSetOff_Sheet1.Cells(10, 2).Value = ConsSetOff
                                Else
                                    sprPrevLossSetOff_Sheet1.Cells(10, 2).Value = ConsSetOff - YearSetOff + System.Math.Round(BfUnabs - SetOff)
                                End If
                            End If
                        End If
                    End If
                End If

                ' This branch writes no per-year notes for row 14; it ends once the set-off amount
                ' is settled.
                LossRem = 0
            ' Row 5 resets part of sprPrevLossSetOff row 1 and writes its capped set-off into
            ' (1,2). It then repeats the row-4 consolidated adjustment, which writes (2,2), so
            ' recalculating row 5 also refreshes the row-4 set-off figure.
            Case 5
                sprPrevLossSetOff_Sheet1.ClearRange(1, 2, 1, 4, True)
                'added on 20/11/2019
                BfLossAmt = Val(sprPrevLossSetOff_Sheet1.Cells(1, 5).Value)
                If BfLossAmt > 0 Then
                    ' Capped by row 5's own column-9 amount; zero or negative input leaves (1,2)
                    ' as reset above.
                    sprPrevLossSetOff_Sheet1.Cells(1, 2).Value = IIf(BfLossAmt > Val(sprBfLosses_Sheet1.Cells(intBFrowNo, 9).Value), Val(sprBfLosses_Sheet1.Cells(intBFrowNo, 9).Value), BfLossAmt)
                End If

                'End of the add on 20/11/2019

                ConsSetOff = Val(sprPrevLossSetOff_Sheet1.Cells(2, 1).Value)
                If ConsSetOff > 0 Then
                    YearSetOff = Val(sprBfLosses_Sheet1.Cells(4, 9).Value)

                    If YearSetOff < ConsSetOff Then
                        BfUnabs = Val(sprBfLosses_Sheet1.Cells(5, 9).Value)
                        SetOff = 0
                        SetOff = Val(sprPrevLossSetOff_Sheet1.Cells(1, 1).Value)

                        If BfUnabs - SetOff > 0 Then
                            If ConsSetOff - YearSetOff >= BfUnabs - SetOff Then
                                sprPrevLossSetOff_Sheet1.Cells(2, 2).Value = YearSetOff + System.Math.Round(BfUnabs - SetOff)
                            Else
                                If System.Math.Round(BfUnabs - SetOff) - (ConsSetOff - YearSetOff) > 0 Then
                                    sprPrevLossSetOff_Sheet1.Cells(2, 2).Value = ConsSetOff
                                Else
                                    sprPrevLossSetOff_Sheet1.Cells(2, 2).Value = ConsSetOff - YearSetOff + System.Math.Round(BfUnabs - SetOff)
                                End If
                            End If
                        End If
                    End If
                End If

                LossRem = 0

                For intCol = 1 To 8
                    If sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Text <> "" Then
                        ' Row 5's notes are driven by (1,2), not by the (2,2) figure just
                        ' recomputed.
                        AllowanceAmt = Val(sprPrevLossSetOff_Sheet1.Cells(1, 2).Value) - LossRem - Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Value)

                        If AllowanceAmt >= 0 Then
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Note = "The loss completely set off"
                            blnNoteChange = False
                            LossRem = LossRem + Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Value)
                        Else
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Note = Str(-AllowanceAmt) & "/- to be carried forward to next year"
                            For rowIndex = intCol + 1 To 8
                                sprBfLosses_Sheet1.Cells(intBFrowNo, rowIndex).Note = Str(Val(sprBfLosses_Sheet1.Cells(intBFrowNo, rowIndex).Value)) & "/- to be carried forward to next year"
                            Next rowIndex
                            blnNoteChange = False
                            Exit For
                        End If
                    Else
                        'added on 02/05/2018
                        blnNoteChange = True
                        sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Note = ""
                        blnNoteChange = False
                    End If

                Next intCol

            ' Row 6 puts its set-off in (1,3), capped by the number typed in txtCurDepSetoff,
            ' where Val turns blank or non-numeric text into 0. It passes the uncapped column-5
            ' amount on to DepreciationLossSetoff.
            Case 6
                sprPrevLossSetOff_Sheet1.ClearRange(1, 3, 2, 3, True)
                ' Read without Val, so a Nothing value converts to 0, but text that is not a
                ' number raises a conversion error and goes to ERR_PGM.
                BfLossAmt = sprPrevLossSetOff_Sheet1.Cells(1, 5).Value
                If BfLossAmt > 0 Then
                    sprPrevLossSetOff_Sheet1.Cells(1, 3).Value = IIf(BfLossAmt > Val(txtCurDepSetoff.Text), Val(txtCurDepSetoff.Text), BfLossAmt)
                End If


                LossRem = 0

                ' DepreciationLossSetoff runs only for a positive column-5 amount; otherwise only
                ' the reset above takes effect.
                If BfLossAmt > 0 Then
                    DepreciationLossSetoff(BfLossAmt)
                End If

            ' Row 7 follows the row-3 pattern, using (1,4) as its set-off and the same (1,5)
            ' amount that rows 5 and 6 read.
            Case 7
                sprPrevLossSetOff_Sheet1.Cells(1, 4).Value = 0
                LossAmt = sprPrevLossSetOff_Sheet1.Cells(1, 5).Value
                If LossAmt > 0 Then
                    sprPrevLossSetOff_Sheet1.Cells(1, 4).Value = IIf(LossAmt > Val(sprBfLosses_Sheet1.Cells(intBFrowNo, 9).Value), Val(sprBfLosses_Sheet1.Cells(intBFrowNo, 9).Value), LossAmt)
                End If

                LossRem = 0

                For intCol = 1 To 8
                    If sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Text <> "" Then
                        AllowanceAmt = Val(sprPrevLossSetOff_Sheet1.Cells(1, 4).Value) - LossRem - Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Value)

                        If AllowanceAmt >= 0 Then
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Note = "The loss completely set off"
                            blnNoteChange = False
                            LossRem = LossRem + Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Value)
                        Else
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Note = Str(-AllowanceAmt) & "/- to be carried forward to next year"
                            For rowIndex = intCol + 1 To 8
                                sprBfLosses_Sheet1.Cells(intBFrowNo, rowIndex).Note = Str(Val(sprBfLosses_Sheet1.Cells(intBFrowNo, rowIndex).Value)) & "/- to be carried forward to next year"
                            Next rowIndex
                            blnNoteChange = False
                            Exit For
                        End If
                    Else
                        'added on 02/05/2018
                        blnNoteChange = True
                        sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Note = ""
                        blnNoteChange = False
                    End If

                Next intCol
            ' Rows 11 and 12 are handled together. Their column-9 amounts are pooled and absorbed
            ' first by sprPrevLossSetOff row 7 and then row 6. Each takes as much as its column-5
            ' amount allows and records it in column 7, and SetOff ends as the total absorbed.
            Case 11 To 12
                sprPrevLossSetOff_Sheet1.Cells(6, 7).Value = 0
                sprPrevLossSetOff_Sheet1.Cells(7, 7).Value = 0

                sprBfLosses_Sheet1.Cells(11, 10).Value = 0
                sprBfLosses_Sheet1.Cells(12, 10).Value = 0

                SetOff = 0
                BfLossAmt = 0
                BfLossAmt = Val(sprBfLosses_Sheet1.Cells(11, 9).Value) + Val(sprBfLosses_Sheet1.Cells(12, 9).Value)
                LossAmt = Val(sprPrevLossSetOff_Sheet1.Cells(7, 5).Value)
                If LossAmt > 0 Then
                    ' Example: a pool of 1500, a row-7 amount of 1000 and a row-6 amount of 800
                    ' give 1000 in (7,7), 500 in (6,7) and SetOff 1500. If the pool is already
                    ' used up, a later positive amount records 0.
                    If LossAmt >= BfLossAmt Then
                        sprPrevLossSetOff_Sheet1.Cells(7, 7).Value = BfLossAmt
                        SetOff = SetOff + BfLossAmt
                        BfLossAmt = 0
                    Else
                        sprPrevLossSetOff_Sheet1.Cells(7, 7).Value = LossAmt
                        SetOff = SetOff + LossAmt
                        BfLossAmt = BfLossAmt - LossAmt
                    End If
                End If

                LossAmt = Val(sprPrevLossSetOff_Sheet1.Cells(6, 5).Value)
                If LossAmt > 0 Then
                    If LossAmt >= BfLossAmt Then
                        sprPrevLossSetOff_Sheet1.Cells(6, 7).Value = BfLossAmt
                        SetOff = SetOff + BfLossAmt
                        BfLossAmt = 0
                    Else
                        sprPrevLossSetOff_Sheet1.Cells(6, 7).Value = LossAmt
                        SetOff = SetOff + LossAmt
                        BfLossAmt = BfLossAmt - LossAmt
                    End If
                End If

                ' SetOff is then spread over the year cells of row 11 and then row 12.
                LossRem = 0
                For rowIndex = 11 To 12
                    ' RemLossAmt collects how much of SetOff this row absorbs, including a partly
                    ' covered cell. AllowanceAmt is reset so each row starts its carry-over test
                    ' fresh.
                    RemLossAmt = 0
                    AllowanceAmt = 0
                    For intCol = 1 To 8
                        ' Only positive cells take part; zero, negative or blank cells just have
                        ' their note cleared.
                        If Val(sprBfLosses_Sheet1.Cells(rowIndex, intCol).Value) > 0 Then
                            If SetOff - LossRem - Val(sprBfLosses_Sheet1.Cells(rowIndex, intCol).Value) >= 0 Then
                                RemLossAmt = RemLossAmt + Val(sprBfLosses_Sheet1.Cells(rowIndex, intCol).Value)
                            Else
                                ' For a partly covered cell, the previous AllowanceAmt equals
                                ' SetOff less LossRem, which is the set-off still left, so adding
                                ' it counts the covered part. If this is the row's first positive
                                ' cell, AllowanceAmt is 0 and the RemLossAmt = 0 test below adds
                                ' the same amount instead.
                                RemLossAmt = RemLossAmt + Val(IIf(AllowanceAmt < 0, 0, AllowanceAmt))
                            End If

                            AllowanceAmt = SetOff - LossRem - Val(sprBfLosses_Sheet1.Cells(rowIndex, intCol).Value)

                            If AllowanceAmt >= 0 Then
                                blnNoteChange = True
                                sprBfLosses_Sheet1.Cells(rowIndex, intCol).Note = "The loss completely set off"
                                blnNoteChange = False
                                LossRem = LossRem + Val(sprBfLosses_Sheet1.Cells(rowIndex, intCol).Value)
                            Else
                                blnNoteChange = True
                                ' The cell value plus AllowanceAmt equals SetOff - LossRem. That
                                ' is the set-off left for this partly covered first cell, and it
                                ' is 0 when an earlier row used it all.
                                If RemLossAmt = 0 Then
                                    RemLossAmt = RemLossAmt + Val(sprBfLosses_Sheet1.Cells(rowIndex, intCol).Value) + AllowanceAmt
                                End If
                                sprBfLosses_Sheet1.Cells(rowIndex, intCol).Note = Str(-AllowanceAmt) & "/- to be carried forward to next year"
                                For J = intCol + 1 To 8
                                    sprBfLosses_Sheet1.Cells(rowIndex, J).Note = Str(Val(sprBfLosses_Sheet1.Cells(rowIndex, J).Value)) & "/- to be carried forward to next year"
                                Next J
                                blnNoteChange = False
                                Exit For
                            End If
                        Else
                            'added on 02/05/2018
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(rowIndex, intCol).Note = ""
                            blnNoteChange = False
                        End If
                    Next intCol

                    ' When there was any set-off, column 10 takes the row's absorbed amount and
                    ' LossRem is set to it, so row 12 draws only on what row 11 left. Example:
                    ' SetOff 1000 against row-11 cells 300, 500 and 400 gives RemLossAmt 1000 (300
                    ' + 500 + 200). Row 12 then absorbs 0, and its first positive cell is noted in
                    ' full as carried forward.
                    If SetOff > 0 Then
                        sprBfLosses_Sheet1.Cells(rowIndex, 10).Value = RemLossAmt
                        LossRem = RemLossAmt
                    End If

                Next rowIndex

            ' Rows 8, 9 and 10 are pooled with row 15's column-9 amount. The pool is absorbed by
            ' sprPrevLossSetOff rows 4, 5, 3, 7 and 6, in that order. The first three record their
            ' share in column 2 and the last two in column 6.
            Case 8 To 10
                sprPrevLossSetOff_Sheet1.Cells(3, 2).Value = 0
                sprPrevLossSetOff_Sheet1.Cells(4, 2).Value = 0
                sprPrevLossSetOff_Sheet1.Cells(5, 2).Value = 0
                sprPrevLossSetOff_Sheet1.Cells(6, 6).Value = 0
                sprPrevLossSetOff_Sheet1.Cells(7, 6).Value = 0

                SetOff = 0
                BfLossAmt = 0

                'added on 29/04/2018
                'added on 20/11/2019
                BfLossAmt = Val(sprBfLosses_Sheet1.Cells(8, 9).Value) + Val(sprBfLosses_Sheet1.Cells(9, 9).Value) + Val(sprBfLosses_Sheet1.Cells(10, 9).Value) + Val(sprBfLosses_Sheet1.Cells(15, 9).Value)

                ' Each step takes the smaller of its column-5 amount and what is left of the pool.
                ' Example: a pool of 2000 with 1200 in row 4 and 1000 in row 5 records 1200 and
                ' 800, and rows 3, 7 and 6 then record 0 if their amounts are positive.
                LossAmt = Val(sprPrevLossSetOff_Sheet1.Cells(4, 5).Value)
                If LossAmt > 0 Then
                    If LossAmt >= BfLossAmt Then
                        sprPrevLossSetOff_Sheet1.Cells(4, 2).Value = BfLossAmt
                        SetOff = SetOff + BfLossAmt
                        BfLossAmt = 0
                    Else
                        sprPrevLossSetOff_Sheet1.Cells(4, 2).Value = LossAmt
                        SetOff = SetOff + LossAmt
                        BfLossAmt = BfLossAmt - LossAmt
                    End If
                End If

                LossAmt = Val(sprPrevLossSetOff_Sheet1.Cells(5, 5).Value)
                If LossAmt > 0 Then
                    If LossAmt >= BfLossAmt Then
                        sprPrevLossSetOff_Sheet1.Cells(5, 2).Value = BfLossAmt
                        SetOff = SetOff + BfLossAmt
                        BfLossAmt = 0
                    Else
                        sprPrevLossSetOff_Sheet1.Cells(5, 2).Value = LossAmt
                        SetOff = SetOff + LossAmt
                        BfLossAmt = BfLossAmt - LossAmt
                    End If
                End If

                LossAmt = Val(sprPrevLossSetOff_Sheet1.Cells(3, 5).Value)
                If LossAmt > 0 Then
                    If LossAmt >= BfLossAmt Then
                        sprPrevLossSetOff_Sheet1.Cells(3, 2).Value = BfLossAmt
                        SetOff = SetOff + BfLossAmt
                        BfLossAmt = 0
                    Else
                        sprPrevLossSetOff_Sheet1.Cells(3, 2).Value = LossAmt
                        SetOff = SetOff + LossAmt
                        BfLossAmt = BfLossAmt - LossAmt
                    End If
                End If

                LossAmt = Val(sprPrevLossSetOff_Sheet1.Cells(7, 5).Value)
                If LossAmt > 0 Then
                    If LossAmt >= BfLossAmt Then
                        sprPrevLossSetOff_Sheet1.Cells(7, 6).Value = BfLossAmt
                        SetOff = SetOff + BfLossAmt
                        BfLossAmt = 0
                    Else
                        sprPrevLossSetOff_Sheet1.Cells(7, 6).Value = LossAmt
                        SetOff = SetOff + LossAmt
                        BfLossAmt = BfLossAmt - LossAmt
                    End If
                End If

                LossAmt = Val(sprPrevLossSetOff_Sheet1.Cells(6, 5).Value)
                If LossAmt > 0 Then
                    If LossAmt >= BfLossAmt Then
                        sprPrevLossSetOff_Sheet1.Cells(6, 6).Value = BfLossAmt
                        SetOff = SetOff + BfLossAmt
                        BfLossAmt = 0
                    Else
                        sprPrevLossSetOff_Sheet1.Cells(6, 6).Value = LossAmt
                        SetOff = SetOff + LossAmt
                        BfLossAmt = BfLossAmt - LossAmt
                    End If
                End If

                ' Unlike rows 11-12, LossRem is not reset between rows 8, 9 and 10, and
                ' AllowanceAmt carries over from the previous row. Each row therefore continues
                ' from the fully absorbed total of the rows before it. Row 15 adds to the pool,
                ' but its cells are not walked here.
                LossRem = 0
                For rowIndex = 8 To 10
                    RemLossAmt = 0
                    For intCol = 1 To 8
                        If Val(sprBfLosses_Sheet1.Cells(rowIndex, intCol).Value) > 0 Then
                            If SetOff - LossRem - Val(sprBfLosses_Sheet1.Cells(rowIndex, intCol).Value) >= 0 Then
                                RemLossAmt = RemLossAmt + Val(sprBfLosses_Sheet1.Cells(rowIndex, intCol).Value)
                            Else
                                RemLossAmt = RemLossAmt + Val(IIf(AllowanceAmt < 0, 0, AllowanceAmt))
                            End If

                            AllowanceAmt = SetOff - LossRem - Val(sprBfLosses_Sheet1.Cells(rowIndex, intCol).Value)

                            If AllowanceAmt >= 0 Then
                                blnNoteChange = True
                                sprBfLosses_Sheet1.Cells(rowIndex, intCol).Note = "The loss completely set off"
                                blnNoteChange = False
                                LossRem = LossRem + Val(sprBfLosses_Sheet1.Cells(rowIndex, intCol).Value)
                            Else
                                blnNoteChange = True
                                If RemLossAmt = 0 Then
                                    RemLossAmt = RemLossAmt + Val(sprBfLosses_Sheet1.Cells(rowIndex, intCol).Value) + AllowanceAmt
                                End If
                                sprBfLosses_Sheet1.Cells(rowIndex, intCol).Note = Str(-AllowanceAmt) & "/- to be carried forward to next year"
                                For J = intCol + 1 To 8
                                    sprBfLosses_Sheet1.Cells(rowIndex, J).Note = Str(Val(sprBfLosses_Sheet1.Cells(rowIndex, J).Value)) & "/- to be carried forward to next year"
                                Next J
                                blnNoteChange = False
                                Exit For
                            End If
                        Else
                            ' Non-positive cells have their note cleared; the column-10 zero
                            ' written here is replaced once the row finishes.
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(rowIndex, intCol).Note = ""
                            sprBfLosses_Sheet1.Cells(rowIndex, 10).Value = 0
                            blnNoteChange = False
                        End If
                    Next intCol
                    ' Column 10 receives the row's absorbed amount even when SetOff is 0, in which
                    ' case the amount works out to 0.
                    sprBfLosses_Sheet1.Cells(rowIndex, 10).Value = RemLossAmt
                Next rowIndex

            ' Row 13 uses (9,2) as its set-off and walks only columns 2 to 8, so this branch never
            ' touches column 1's note.
            Case 13
                sprPrevLossSetOff_Sheet1.Cells(9, 2).Value = 0
                LossAmt = sprPrevLossSetOff_Sheet1.Cells(9, 2).Value
                If LossAmt > 0 Then
                    sprPrevLossSetOff_Sheet1.Cells(9, 2).Value = IIf(LossAmt > Val(sprBfLosses_Sheet1.Cells(intBFrowNo, 9).Value), Val(sprBfLosses_Sheet1.Cells(intBFrowNo, 9).Value), LossAmt)
                End If

                LossRem = 0
                For intCol = 2 To 8
                    If sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Text <> "" Then
                        AllowanceAmt = Val(sprPrevLossSetOff_Sheet1.Cells(9, 2).Value) - LossRem - Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Value)

                        If AllowanceAmt >= 0 Then
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Note = "The loss completely set off"
                            blnNoteChange = False
                            LossRem = LossRem + Val(sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Value)
                        Else
                            blnNoteChange = True
                            sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Note = Str(-AllowanceAmt) & "/- to be carried forward to next year"
                            For J = intCol + 1 To 8
                                sprBfLosses_Sheet1.Cells(intBFrowNo, J).Note = Str(Val(sprBfLosses_Sheet1.Cells(intBFrowNo, J).Value)) & "/- to be carried forward to next year"
                            Next J
                            blnNoteChange = False
                            Exit For
                        End If
                    Else
                        blnNoteChange = True
                        'added on 02/05/2018
                        sprBfLosses_Sheet1.Cells(intBFrowNo, intCol).Note = ""
                        blnNoteChange = False
                    End If

                Next intCol

        End Select

' Normal exit, and also the point resumed at after an error has been reported.
EXIT_PGM:
        Exit Sub
' Logs the failure with the method name and reports it. Resume EXIT_PGM then clears the error, so
' the sub returns normally to its caller.
ERR_PGM:
        ClsError.LogError("frmDeduction - SetOffBfLosses()")
        ClsError.ReportErrors()
        Resume EXIT_PGM
    End Sub

End Class
