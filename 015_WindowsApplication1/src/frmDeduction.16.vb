' Fills the brought-forward-losses grid sprBfLosses_Sheet1 from the BfLosses records saved for the
' same assessee in the previous assessment year. One record supplies an amount per loss category
' that was already set off. That record is the 'SetOffCY' record if there is one, or else the
' tenth record. For each category, a pass walks the grid's year columns from left to right,
' pairing each header in grid row 0 with a record's LossAY, and subtracts that set-off pool from
' each year's loss until the pool is spent. The method relies on form state set elsewhere:
' intAssesseeNo, strPrevAY, the shared StrSql buffer, the Connect helper, and year labels already
' present in grid row 0.
Imports BriteRex.API21
Imports Newtonsoft.Json.Linq
Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is cleared before filling. A cell whose column header matches no record keeps what
    ''' it held, and when the query returns no rows the whole grid is left as it was. The twelve
    ''' category passes below share one pattern but differ in small ways, noted at each pass, so a
    ''' change made to one pass does not reach the others.
    ''' </summary>
    Private Sub LoadBfFromPreviousYear()

        ' Values read into these locals from the set-off record become the starting pools for the
        ' category passes further down.
        Dim dblPreviousPrevHPLoss As Double
        Dim dblPreviousPrevSpeculationLoss As Double
        Dim dblPreviousPrevBussLoss As Double
        Dim dblPreviousPrevSpecifiedLoss As Double
        Dim dblPreviousPrevDepreciationLoss As Double
        Dim dblPreviousPrevBussAllLoss As Double

        ' Capital-gain categories, read from the same set-off record under column names that match
        ' the variable suffixes.
        Dim dblPreviousPrevSTCG15 As Double
        Dim dblPreviousPrevSTCG30 As Double
        Dim dblPreviousPrevSTCGOther As Double
        Dim dblPreviousPrevLTCG10 As Double
        Dim dblPreviousPrevLTCG20 As Double
        Dim dblPreviousPrevRaceHorseLoss As Double
        Dim dblPreviousPrevSTCG20 As Double
        Dim dblPreviousPrevLTCG125 As Double

        Dim strTempSectionHead As String = ""
        ' Grid row index of the category being filled. Each pass sets it before its loops, and the
        ' column-8 loop that closes each pass reuses the same value.
        Dim intRow As Int16 = 0

        ' Selects only this assessee's records for the previous year, ordered by RowID. That order
        ' matters: each inner scan stops at the first matching record, and the column-1 drawdown
        ' in several passes depends on which records come before that match.
        StrSql = "Select * From BfLosses where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY.ToString & "'order by RowID"

        Dim tblPreviousPrevSetOffBfLosses As New DataTable
        tblPreviousPrevSetOffBfLosses = Connect.GetTable(StrSql)

        ' With no stored records for the previous year, the method ends here without writing to
        ' the grid.
        If tblPreviousPrevSetOffBfLosses.Rows.Count > 0 Then

            ' DataTable.Select with this filter returns every record whose LossAY is the literal
            ' 'SetOffCY'. When any exist, only the first one feeds the pools below.
            Dim drwPreviousPrevSetOffBfLosses() As DataRow = tblPreviousPrevSetOffBfLosses.Select("LossAY='SetOffCY'")

            ' Without a 'SetOffCY' record, the tenth record in RowID order (index 9) is used as
            ' the set-off record. That index exists only when the table holds ten or more rows;
            ' with fewer, the DataRowCollection indexer throws an IndexOutOfRangeException, which
            ' this method does not catch.
            If drwPreviousPrevSetOffBfLosses.Length = 0 Then
                ' Val parses the leading numeric text of the string and returns 0 for an empty
                ' string. A DBNull cell, whose ToString is empty, therefore gives a zero pool
                ' rather than an error.
                dblPreviousPrevHPLoss = Val(tblPreviousPrevSetOffBfLosses.Rows(9).Item("HPLoss").ToString())
                dblPreviousPrevSpeculationLoss = Val(tblPreviousPrevSetOffBfLosses.Rows(9).Item("SpeculationLoss").ToString())
                dblPreviousPrevBussLoss = Val(tblPreviousPrevSetOffBfLosses.Rows(9).Item("BussLoss").ToString())
                dblPreviousPrevSpecifiedLoss = Val(tblPreviousPrevSetOffBfLosses.Rows(9).Item("SpecifiedLoss").ToString())
                dblPreviousPrevDepreciationLoss = Val(tblPreviousPrevSetOffBfLosses.Rows(9).Item("DepreciationLoss").ToString())
                dblPreviousPrevBussAllLoss = Val(tblPreviousPrevSetOffBfLosses.Rows(9).Item("BussAllowanceLoss").ToString())

                dblPreviousPrevSTCG15 = Val(tblPreviousPrevSetOffBfLosses.Rows(9).Item("STCG15").ToString())
                dblPreviousPrevSTCG30 = Val(tblPreviousPrevSetOffBfLosses.Rows(9).Item("STCG30").ToString())
                dblPreviousPrevSTCGOther = Val(tblPreviousPrevSetOffBfLosses.Rows(9).Item("STCGOther").ToString())
                dblPreviousPrevLTCG10 = Val(tblPreviousPrevSetOffBfLosses.Rows(9).Item("LTCG10").ToString())
                dblPreviousPrevLTCG20 = Val(tblPreviousPrevSetOffBfLosses.Rows(9).Item("LTCG20").ToString())
                dblPreviousPrevRaceHorseLoss = Val(tblPreviousPrevSetOffBfLosses.Rows(9).Item("RaceHorseLoss").ToString())
                dblPreviousPrevSTCG20 = Val(tblPreviousPrevSetOffBfLosses.Rows(9).Item("STCG20").ToString())
                dblPreviousPrevLTCG125 = Val(tblPreviousPrevSetOffBfLosses.Rows(9).Item("LTCG125").ToString())
            Else
                ' The same fourteen columns are read here from the first 'SetOffCY' record. Both
                ' branches have to list the same columns, or a category would be seeded from one
                ' source and not the other.
                dblPreviousPrevHPLoss = Val(drwPreviousPrevSetOffBfLosses(0).Item("HPLoss").ToString())

                dblPreviousPrevSpeculationLoss = Val(drwPreviousPrevSetOffBfLosses(0).Item("SpeculationLoss").ToString())
                dblPreviousPrevBussLoss = Val(drwPreviousPrevSetOffBfLosses(0).Item("BussLoss").ToString())
                dblPreviousPrevSpecifiedLoss = Val(drwPreviousPrevSetOffBfLosses(0).Item("SpecifiedLoss").ToString())
                dblPreviousPrevDepreciationLoss = Val(drwPreviousPrevSetOffBfLosses(0).Item("DepreciationLoss").ToString())
                dblPreviousPrevBussAllLoss = Val(drwPreviousPrevSetOffBfLosses(0).Item("BussAllowanceLoss").ToString())

                dblPreviousPrevSTCG15 = Val(drwPreviousPrevSetOffBfLosses(0).Item("STCG15").ToString())
                dblPreviousPrevSTCG30 = Val(drwPreviousPrevSetOffBfLosses(0).Item("STCG30").ToString())
                dblPreviousPrevSTCGOther = Val(drwPreviousPrevSetOffBfLosses(0).Item("STCGOther").ToString())
                dblPreviousPrevLTCG10 = Val(drwPreviousPrevSetOffBfLosses(0).Item("LTCG10").ToString())
                dblPreviousPrevLTCG20 = Val(drwPreviousPrevSetOffBfLosses(0).Item("LTCG20").ToString())
                dblPreviousPrevRaceHorseLoss = Val(drwPreviousPrevSetOffBfLosses(0).Item("RaceHorseLoss").ToString())
                dblPreviousPrevSTCG20 = Val(drwPreviousPrevSetOffBfLosses(0).Item("STCG20").ToString())
                dblPreviousPrevLTCG125 = Val(drwPreviousPrevSetOffBfLosses(0).Item("LTCG125").ToString())
            End If

            ' House-property pass, written to grid row 3. Unlike every later pass it starts at
            ' column 0, so a column-0 header that equals some LossAY is treated as a year column
            ' and can draw down the pool before column 1 is reached.
            intRow = 3

            ' For each column, the inner scan finds the first record whose LossAY equals the
            ' header text and shows that year's loss after the pool is applied. Example: pool
            ' 5000, and HP losses of 3000, 4000 and 1000 under columns 1, 2 and 3. Column 1 shows
            ' 0 and the pool falls to 2000. Column 2 shows 4000 - 2000 = 2000 and the pool becomes
            ' 0. Column 3 shows its full 1000.
            For iCount As Int16 = 0 To 7 Step 1

                With tblPreviousPrevSetOffBfLosses
                    ' Every record is scanned for every column until a match ends the scan, so the
                    ' work grows with the number of columns times the number of records.
                    For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                        ' Column 8 receives the unreduced HP loss of the record whose year is the
                        ' previous year itself. It is rewritten on each column iteration up to
                        ' that column's match. The loop after this pass writes it again over all
                        ' records, so the last such record in RowID order decides the value.
                        If (.Rows(jCount).Item("LossAY").ToString() = strPrevAY.ToString()) Then
                            Me.sprBfLosses_Sheet1.Cells(intRow, 8).Value = Val(.Rows(jCount).Item("HPLoss").ToString())
                        End If

                        ' Pairs a column with a record by header text. The empty-header test stops
                        ' a blank column from pairing with a record whose LossAY is also blank.
                        ' VB's And evaluates both operands, which is harmless here because both
                        ' are plain comparisons.
                        If Me.sprBfLosses_Sheet1.Cells(0, iCount).Text = .Rows(jCount).Item("LossAY").ToString() And Me.sprBfLosses_Sheet1.Cells(0, iCount).Text <> "" Then
                            ' The flag is compared as text, since a Boolean value renders as
                            ' 'True' or 'False'. Any other text, including the empty string from
                            ' DBNull, leaves the checkbox in row 1 unchanged.
                            If (.Rows(jCount).Item("RetWithinDueDate").ToString() = "True") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = True
                            ElseIf (.Rows(jCount).Item("RetWithinDueDate").ToString() = "False") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = False
                            End If

                            ' Row 2 receives the return date in its default text form. Later
                            ' passes rewrite rows 1 and 2 from the same first-matching record, so
                            ' the values they leave behind are the same.
                            Me.sprBfLosses_Sheet1.Cells(2, iCount).Text = .Rows(jCount).Item("RetDate").ToString()

                            ' The pool is drawn down only when both the pool and this year's loss
                            ' are positive; otherwise the full loss is shown. A zero or negative
                            ' loss therefore never changes the pool in this pass.
                            If (dblPreviousPrevHPLoss > 0.0 And Val(.Rows(jCount).Item("HPLoss").ToString()) > 0.0) Then
                                ' The pool covers the whole loss, so nothing of this year remains
                                ' to show and the rest of the pool moves on to the next column.
                                If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("HPLoss").ToString())) Then
                                    dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("HPLoss").ToString())
                                    Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = 0
                                Else
                                    ' The pool is smaller than the loss, so the cell shows the
                                    ' loss minus the pool and the pool is exhausted. Every later
                                    ' matched column then shows its full loss.
                                    Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = (Val(.Rows(jCount).Item("HPLoss").ToString()) - dblPreviousPrevHPLoss)
                                    dblPreviousPrevHPLoss = 0.0
                                End If
                            Else
                                Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = Val(.Rows(jCount).Item("HPLoss").ToString())
                            End If

                            ' Only the first matching record per column is used. A later record
                            ' with the same LossAY never reaches the grid.
                            Exit For
                        Else
                            ' Only while scanning for column 1, each record that does not match
                            ' column 1's header and comes before its match in RowID order also
                            ' draws down the pool, without writing anything. Example: pool 5000
                            ' with a non-matching 2000 loss ahead of the match leaves 3000 for
                            ' column 1. If column 1 matches no record, every record in the table
                            ' drains the pool this way.
                            If (iCount = 1) Then
                                If (dblPreviousPrevHPLoss > 0.0 And Val(.Rows(jCount).Item("HPLoss").ToString()) > 0.0) Then
                                    If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("HPLoss").ToString())) Then
                                        dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("HPLoss").ToString())
                                    Else
                                        dblPreviousPrevHPLoss = 0.0
                                    End If
                                End If
                            End If
                        End If
                    Next
                End With

            Next

            ' After the column loop, column 8 is set again from the previous-year record, this
            ' time scanning the whole table, because the scans above stop at each column's match.
            With tblPreviousPrevSetOffBfLosses
                For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                    If (.Rows(jCount).Item("LossAY").ToString() = strPrevAY.ToString()) Then
                        Me.sprBfLosses_Sheet1.Cells(intRow, 8).Value = Val(.Rows(jCount).Item("HPLoss").ToString())
                    End If
                Next
            End With

            'Loss in Respect of Speculative Business Brought Forward
            dblPreviousPrevHPLoss = dblPreviousPrevSpeculationLoss
            ' The one pool variable is reset before each pass, so an amount left over from the
            ' house-property pass never carries into the speculative pass in grid row 4.
            intRow = 4
            ' This pass starts at column 1, writes column 8 only after the loop, and has no
            ' column-1 drawdown branch, so records ahead of a match never reduce this pool.
            For iCount As Int16 = 1 To 7 Step 1

                With tblPreviousPrevSetOffBfLosses
                    For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                        ' Here the blank-header test is nested, and Exit For sits outside it. A
                        ' blank header that equals a blank LossAY still ends the scan, but no
                        ' cells are written for that column.
                        If Me.sprBfLosses_Sheet1.Cells(0, iCount).Text = .Rows(jCount).Item("LossAY").ToString() Then
                            If Me.sprBfLosses_Sheet1.Cells(0, iCount).Text <> "" Then
                                If (.Rows(jCount).Item("RetWithinDueDate").ToString() = "True") Then
                                    Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = True
                                ElseIf (.Rows(jCount).Item("RetWithinDueDate").ToString() = "False") Then
                                    Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = False
                                End If

                                Me.sprBfLosses_Sheet1.Cells(2, iCount).Text = .Rows(jCount).Item("RetDate").ToString()

                                ' The tests are nested, unlike the combined test in the
                                ' house-property pass. When the pool is positive but this year's
                                ' loss is zero or negative, the cell is left untouched instead of
                                ' receiving the loss.
                                If (dblPreviousPrevHPLoss > 0.0) Then
                                    If (Val(.Rows(jCount).Item("SpeculationLoss").ToString()) > 0.0) Then
                                        If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("SpeculationLoss").ToString())) Then
                                            dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("SpeculationLoss").ToString())
                                            Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = 0
                                        Else
                                            ' Example: a pool of 1500 against a 4000 loss shows
                                            ' 2500 and empties the pool.
                                            Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = (Val(.Rows(jCount).Item("SpeculationLoss").ToString()) - dblPreviousPrevHPLoss)
                                            dblPreviousPrevHPLoss = 0.0
                                        End If
                                    End If
                                Else
                                    ' Once the pool is spent, or if it was zero from the start,
                                    ' each matched year shows its full loss.
                                    Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = Val(.Rows(jCount).Item("SpeculationLoss").ToString())
                                End If
                            End If
                            Exit For
                        End If
                    Next
                End With

            Next

            ' Column 8 of row 4 takes the previous year's own speculative loss. If several records
            ' carry that year, the last one in RowID order wins.
            With tblPreviousPrevSetOffBfLosses
                For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                    If (.Rows(jCount).Item("LossAY").ToString() = strPrevAY.ToString()) Then
                        Me.sprBfLosses_Sheet1.Cells(intRow, 8).Value = Val(.Rows(jCount).Item("SpeculationLoss").ToString())
                    End If
                Next
            End With

            'Business Loss Brought Forward

            dblPreviousPrevHPLoss = dblPreviousPrevBussLoss
            ' Business-loss pass, written to grid row 5. Like the house-property pass, it writes
            ' column 8 inside the scan and drains the pool against records ahead of column 1's
            ' match. Like the speculative pass, it leaves the cell untouched when the pool is
            ' positive and the loss is not.
            intRow = 5
            For iCount As Int16 = 1 To 7 Step 1

                With tblPreviousPrevSetOffBfLosses
                    For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                        ' Repeated on each column iteration until that column's match; the loop
                        ' after this pass writes it once more over every record.
                        If (.Rows(jCount).Item("LossAY").ToString() = strPrevAY.ToString()) Then
                            Me.sprBfLosses_Sheet1.Cells(intRow, 8).Value = Val(.Rows(jCount).Item("BussLoss").ToString())
                        End If

                        If Me.sprBfLosses_Sheet1.Cells(0, iCount).Text = .Rows(jCount).Item("LossAY").ToString() And Me.sprBfLosses_Sheet1.Cells(0, iCount).Text <> "" Then
                            If (.Rows(jCount).Item("RetWithinDueDate").ToString() = "True") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = True
                            ElseIf (.Rows(jCount).Item("RetWithinDueDate").ToString() = "False") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = False
                            End If

                            Me.sprBfLosses_Sheet1.Cells(2, iCount).Text = .Rows(jCount).Item("RetDate").ToString()

                            ' Example: a pool of 800 against losses of 300 and 3000 in consecutive
                            ' columns shows 0, then 2500, and leaves the pool at zero.
                            If (dblPreviousPrevHPLoss > 0.0) Then
                                If (Val(.Rows(jCount).Item("BussLoss").ToString()) > 0.0) Then
                                    If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("BussLoss").ToString())) Then
                                        dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("BussLoss").ToString())
                                        Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = 0
                                    Else
                                        Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = (Val(.Rows(jCount).Item("BussLoss").ToString()) - dblPreviousPrevHPLoss)
                                        dblPreviousPrevHPLoss = 0.0
                                    End If
                                End If
                            Else
                                Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = Val(.Rows(jCount).Item("BussLoss").ToString())
                            End If

                            Exit For
                        Else
                            ' The same column-1 drawdown as the house-property pass, applied to
                            ' business losses. Setting the pool to zero when the loss exceeds it
                            ' keeps the pool from going negative.
                            If (iCount = 1) Then
                                If (dblPreviousPrevHPLoss > 0.0 And Val(.Rows(jCount).Item("BussLoss").ToString()) > 0.0) Then
                                    If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("BussLoss").ToString())) Then
                                        dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("BussLoss").ToString())
                                    Else
                                        dblPreviousPrevHPLoss = 0.0
                                    End If
                                End If
                            End If
                        End If
                    Next
                End With

            Next

            ' Column 8 of row 5 takes the unreduced previous-year business loss after the full
            ' scan.
            With tblPreviousPrevSetOffBfLosses
                For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                    If (.Rows(jCount).Item("LossAY").ToString() = strPrevAY.ToString()) Then
                        Me.sprBfLosses_Sheet1.Cells(intRow, 8).Value = Val(.Rows(jCount).Item("BussLoss").ToString())
                    End If
                Next
            End With

            'Shortterm 15% Brought Forward

            dblPreviousPrevHPLoss = dblPreviousPrevSTCG15
            ' Short-term pass for the STCG15 column, written to grid row 8. Rows 6 and 7 are not
            ' filled by this method. Column 8 is written only after the loop.
            intRow = 8
            For iCount As Int16 = 1 To 7 Step 1

                With tblPreviousPrevSetOffBfLosses
                    For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                        If Me.sprBfLosses_Sheet1.Cells(0, iCount).Text = .Rows(jCount).Item("LossAY").ToString() And Me.sprBfLosses_Sheet1.Cells(0, iCount).Text <> "" Then
                            If (.Rows(jCount).Item("RetWithinDueDate").ToString() = "True") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = True
                            ElseIf (.Rows(jCount).Item("RetWithinDueDate").ToString() = "False") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = False
                            End If

                            Me.sprBfLosses_Sheet1.Cells(2, iCount).Text = .Rows(jCount).Item("RetDate").ToString()

                            ' A single combined test, as in the house-property pass. A zero or
                            ' negative STCG15 value is copied to the cell even while pool remains,
                            ' and it leaves the pool unchanged.
                            If (dblPreviousPrevHPLoss > 0.0 And Val(.Rows(jCount).Item("STCG15").ToString()) > 0.0) Then
                                If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("STCG15").ToString())) Then
                                    dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("STCG15").ToString())
                                    Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = 0
                                Else
                                    Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = (Val(.Rows(jCount).Item("STCG15").ToString()) - dblPreviousPrevHPLoss)
                                    dblPreviousPrevHPLoss = 0.0
                                End If
                            Else
                                Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = Val(.Rows(jCount).Item("STCG15").ToString())
                            End If
                            ' Here Exit For is inside the matched branch, so only a non-blank
                            ' header match can end the scan.
                            Exit For
                        Else
                            ' Column-1 drawdown. With a 1000 pool and an earlier non-matching
                            ' record of 600, column 1 starts from a pool of 400.
                            If (iCount = 1) Then
                                If (dblPreviousPrevHPLoss > 0.0 And Val(.Rows(jCount).Item("STCG15").ToString()) > 0.0) Then
                                    If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("STCG15").ToString())) Then
                                        dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("STCG15").ToString())
                                    Else
                                        dblPreviousPrevHPLoss = 0.0
                                    End If
                                End If
                            End If
                        End If
                    Next
                End With

            Next

            ' The only place this pass writes column 8: the previous year's own STCG15 value, with
            ' the last such record in RowID order winning.
            With tblPreviousPrevSetOffBfLosses
                For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                    If (.Rows(jCount).Item("LossAY").ToString() = strPrevAY.ToString()) Then
                        Me.sprBfLosses_Sheet1.Cells(intRow, 8).Value = Val(.Rows(jCount).Item("STCG15").ToString())
                    End If
                Next
            End With

            'Shortterm 30% Brought Forward

            dblPreviousPrevHPLoss = dblPreviousPrevSTCG30
            ' Short-term pass for the STCG30 column, written to grid row 9. It uses nested tests,
            ' so a positive pool meeting a non-positive loss leaves the cell as it was.
            intRow = 9
            For iCount As Int16 = 1 To 7 Step 1

                With tblPreviousPrevSetOffBfLosses
                    For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                        If Me.sprBfLosses_Sheet1.Cells(0, iCount).Text = .Rows(jCount).Item("LossAY").ToString() And Me.sprBfLosses_Sheet1.Cells(0, iCount).Text <> "" Then
                            If (.Rows(jCount).Item("RetWithinDueDate").ToString() = "True") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = True
                            ElseIf (.Rows(jCount).Item("RetWithinDueDate").ToString() = "False") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = False
                            End If

                            Me.sprBfLosses_Sheet1.Cells(2, iCount).Text = .Rows(jCount).Item("RetDate").ToString()

                            ' Draws the pool down year by year in column order, exactly as in the
                            ' earlier passes, and stops drawing once it reaches zero.
                            If (dblPreviousPrevHPLoss > 0.0) Then
                                If (Val(.Rows(jCount).Item("STCG30").ToString()) > 0.0) Then
                                    If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("STCG30").ToString())) Then
                                        dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("STCG30").ToString())
                                        Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = 0
                                    Else
                                        Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = (Val(.Rows(jCount).Item("STCG30").ToString()) - dblPreviousPrevHPLoss)
                                        dblPreviousPrevHPLoss = 0.0
                                    End If
                                End If
                            Else
                                Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = Val(.Rows(jCount).Item("STCG30").ToString())
                            End If
                            Exit For
                        Else
                            ' Column-1 drawdown against STCG30 values of records that precede
                            ' column 1's match.
                            If (iCount = 1) Then
                                If (dblPreviousPrevHPLoss > 0.0 And Val(.Rows(jCount).Item("STCG30").ToString()) > 0.0) Then
                                    If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("STCG30").ToString())) Then
                                        dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("STCG30").ToString())
                                    Else
                                        dblPreviousPrevHPLoss = 0.0
                                    End If
                                End If
                            End If
                        End If
                    Next
                End With

            Next

            ' Column 8 of row 9 is filled from the previous year's own STCG30 record after the
            ' scan.
            With tblPreviousPrevSetOffBfLosses
                For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                    If (.Rows(jCount).Item("LossAY").ToString() = strPrevAY.ToString()) Then
                        Me.sprBfLosses_Sheet1.Cells(intRow, 8).Value = Val(.Rows(jCount).Item("STCG30").ToString())
                    End If
                Next
            End With

            'Shortterm Others Brought Forward

            dblPreviousPrevHPLoss = dblPreviousPrevSTCGOther
            ' Short-term pass for the STCGOther column, written to grid row 10, with the same
            ' nested tests and column-1 drawdown as the STCG30 pass.
            intRow = 10
            For iCount As Int16 = 1 To 7 Step 1

                With tblPreviousPrevSetOffBfLosses
                    For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                        If Me.sprBfLosses_Sheet1.Cells(0, iCount).Text = .Rows(jCount).Item("LossAY").ToString() And Me.sprBfLosses_Sheet1.Cells(0, iCount).Text <> "" Then
                            If (.Rows(jCount).Item("RetWithinDueDate").ToString() = "True") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = True
                            ElseIf (.Rows(jCount).Item("RetWithinDueDate").ToString() = "False") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = False
                            End If

                            Me.sprBfLosses_Sheet1.Cells(2, iCount).Text = .Rows(jCount).Item("RetDate").ToString()

                            ' A positive pool meeting a zero or negative loss writes nothing here;
                            ' the cell keeps its earlier content.
                            If (dblPreviousPrevHPLoss > 0.0) Then
                                If (Val(.Rows(jCount).Item("STCGOther").ToString()) > 0.0) Then
                                    If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("STCGOther").ToString())) Then
                                        dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("STCGOther").ToString())
                                        Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = 0
                                    Else
                                        Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = (Val(.Rows(jCount).Item("STCGOther").ToString()) - dblPreviousPrevHPLoss)
                                        dblPreviousPrevHPLoss = 0.0
                                    End If
                                End If
                            Else
                                Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = Val(.Rows(jCount).Item("STCGOther").ToString())
                            End If
                            Exit For
                        Else
                            ' Records ahead of column 1's match reduce the pool by their STCGOther
                            ' value, capped at zero.
                            If (iCount = 1) Then
                                If (dblPreviousPrevHPLoss > 0.0 And Val(.Rows(jCount).Item("STCGOther").ToString()) > 0.0) Then
                                    If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("STCGOther").ToString())) Then
                                        dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("STCGOther").ToString())
                                    Else
                                        dblPreviousPrevHPLoss = 0.0
                                    End If
                                End If
                            End If
                        End If
                    Next
                End With

            Next

            ' Previous-year STCGOther value, unreduced, for column 8.
            With tblPreviousPrevSetOffBfLosses
                For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                    If (.Rows(jCount).Item("LossAY").ToString() = strPrevAY.ToString()) Then
                        Me.sprBfLosses_Sheet1.Cells(intRow, 8).Value = Val(.Rows(jCount).Item("STCGOther").ToString())
                    End If
                Next
            End With

            'Longterm 10% Brought Forward

            dblPreviousPrevHPLoss = dblPreviousPrevLTCG10
            ' Long-term pass for the LTCG10 column, written to grid row 11, following the
            ' nested-test pattern.
            intRow = 11
            For iCount As Int16 = 1 To 7 Step 1

                With tblPreviousPrevSetOffBfLosses
                    For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                        If Me.sprBfLosses_Sheet1.Cells(0, iCount).Text = .Rows(jCount).Item("LossAY").ToString() And Me.sprBfLosses_Sheet1.Cells(0, iCount).Text <> "" Then
                            If (.Rows(jCount).Item("RetWithinDueDate").ToString() = "True") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = True
                            ElseIf (.Rows(jCount).Item("RetWithinDueDate").ToString() = "False") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = False
                            End If

                            Me.sprBfLosses_Sheet1.Cells(2, iCount).Text = .Rows(jCount).Item("RetDate").ToString()

                            ' Example: a pool of 2000 against LTCG10 losses of 500, then 2500,
                            ' shows 0 (pool 1500), then 1000 (pool 0).
                            If (dblPreviousPrevHPLoss > 0.0) Then
                                If (Val(.Rows(jCount).Item("LTCG10").ToString()) > 0.0) Then
                                    If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("LTCG10").ToString())) Then
                                        dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("LTCG10").ToString())
                                        Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = 0
                                    Else
                                        Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = (Val(.Rows(jCount).Item("LTCG10").ToString()) - dblPreviousPrevHPLoss)
                                        dblPreviousPrevHPLoss = 0.0
                                    End If
                                End If
                            Else
                                Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = Val(.Rows(jCount).Item("LTCG10").ToString())
                            End If
                            Exit For
                        Else
                            ' Column-1 drawdown using LTCG10 values of earlier non-matching
                            ' records.
                            If (iCount = 1) Then
                                If (dblPreviousPrevHPLoss > 0.0 And Val(.Rows(jCount).Item("LTCG10").ToString()) > 0.0) Then
                                    If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("LTCG10").ToString())) Then
                                        dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("LTCG10").ToString())
                                    Else
                                        dblPreviousPrevHPLoss = 0.0
                                    End If
                                End If
                            End If
                        End If
                    Next
                End With

            Next

            ' Column 8 of row 11 receives the previous year's own LTCG10 value.
            With tblPreviousPrevSetOffBfLosses
                For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                    If (.Rows(jCount).Item("LossAY").ToString() = strPrevAY.ToString()) Then
                        Me.sprBfLosses_Sheet1.Cells(intRow, 8).Value = Val(.Rows(jCount).Item("LTCG10").ToString())
                    End If
                Next
            End With

            'Longterm 20% Brought Forward

            dblPreviousPrevHPLoss = dblPreviousPrevLTCG20
            ' Long-term pass for the LTCG20 column, written to grid row 12. This pass also
            ' replaces any negative remainder with zero before clearing the pool.
            intRow = 12
            For iCount As Int16 = 1 To 7 Step 1

                With tblPreviousPrevSetOffBfLosses
                    For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                        If Me.sprBfLosses_Sheet1.Cells(0, iCount).Text = .Rows(jCount).Item("LossAY").ToString() And Me.sprBfLosses_Sheet1.Cells(0, iCount).Text <> "" Then
                            If (.Rows(jCount).Item("RetWithinDueDate").ToString() = "True") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = True
                            ElseIf (.Rows(jCount).Item("RetWithinDueDate").ToString() = "False") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = False
                            End If

                            Me.sprBfLosses_Sheet1.Cells(2, iCount).Text = .Rows(jCount).Item("RetDate").ToString()

                            ' The draw-down only runs when this year's value is positive, so
                            ' negative LTCG20 entries neither change the pool nor overwrite the
                            ' cell while pool remains.
                            If (dblPreviousPrevHPLoss > 0.0) Then
                                If (Val(.Rows(jCount).Item("LTCG20").ToString()) > 0.0) Then
                                    If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("LTCG20").ToString())) Then
                                        dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("LTCG20").ToString())
                                        Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = 0
                                    Else
                                        Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = (Val(.Rows(jCount).Item("LTCG20").ToString()) - dblPreviousPrevHPLoss)

                                        If (Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value < 0) Then
                                            Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = 0
                                        End If


                                        dblPreviousPrevHPLoss = 0.0
                                    End If
                                End If
                            Else
                                Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = Val(.Rows(jCount).Item("LTCG20").ToString())
                            End If
                            Exit For
                        Else
                            ' Column-1 drawdown against earlier non-matching LTCG20 values.
                            If (iCount = 1) Then
                                If (dblPreviousPrevHPLoss > 0.0 And Val(.Rows(jCount).Item("LTCG20").ToString()) > 0.0) Then
                                    If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("LTCG20").ToString())) Then
                                        dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("LTCG20").ToString())
                                    Else
                                        dblPreviousPrevHPLoss = 0.0
                                    End If
                                End If
                            End If
                        End If
                    Next
                End With

            Next

            ' Column 8 of row 12 receives the previous year's own LTCG20 value.
            With tblPreviousPrevSetOffBfLosses
                For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                    If (.Rows(jCount).Item("LossAY").ToString() = strPrevAY.ToString()) Then
                        Me.sprBfLosses_Sheet1.Cells(intRow, 8).Value = Val(.Rows(jCount).Item("LTCG20").ToString())
                    End If
                Next
            End With

            'Race Horse Loss Brought Forward

            dblPreviousPrevHPLoss = dblPreviousPrevRaceHorseLoss
            ' Race-horse loss pass, written to grid row 13, following the nested-test pattern with
            ' a column-1 drawdown.
            intRow = 13
            For iCount As Int16 = 1 To 7 Step 1

                With tblPreviousPrevSetOffBfLosses
                    For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                        If Me.sprBfLosses_Sheet1.Cells(0, iCount).Text = .Rows(jCount).Item("LossAY").ToString() And Me.sprBfLosses_Sheet1.Cells(0, iCount).Text <> "" Then
                            If (.Rows(jCount).Item("RetWithinDueDate").ToString() = "True") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = True
                            ElseIf (.Rows(jCount).Item("RetWithinDueDate").ToString() = "False") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = False
                            End If

                            Me.sprBfLosses_Sheet1.Cells(2, iCount).Text = .Rows(jCount).Item("RetDate").ToString()

                            ' Once the pool has been used up by earlier columns, each later
                            ' matched year shows its full race-horse loss.
                            If (dblPreviousPrevHPLoss > 0.0) Then
                                If (Val(.Rows(jCount).Item("RaceHorseLoss").ToString()) > 0.0) Then
                                    If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("RaceHorseLoss").ToString())) Then
                                        dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("RaceHorseLoss").ToString())
                                        Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = 0
                                    Else
                                        Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = (Val(.Rows(jCount).Item("RaceHorseLoss").ToString()) - dblPreviousPrevHPLoss)
                                        dblPreviousPrevHPLoss = 0.0
                                    End If
                                End If
                            Else
                                Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = Val(.Rows(jCount).Item("RaceHorseLoss").ToString())
                            End If
                            Exit For
                        Else
                            ' Records ahead of column 1's match reduce the race-horse pool without
                            ' being shown.
                            If (iCount = 1) Then
                                If (dblPreviousPrevHPLoss > 0.0 And Val(.Rows(jCount).Item("RaceHorseLoss").ToString()) > 0.0) Then
                                    If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("RaceHorseLoss").ToString())) Then
                                        dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("RaceHorseLoss").ToString())
                                    Else
                                        dblPreviousPrevHPLoss = 0.0
                                    End If
                                End If
                            End If
                        End If
                    Next
                End With

            Next

            ' Column 8 of row 13 receives the previous year's own race-horse loss.
            With tblPreviousPrevSetOffBfLosses
                For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                    If (.Rows(jCount).Item("LossAY").ToString() = strPrevAY.ToString()) Then
                        Me.sprBfLosses_Sheet1.Cells(intRow, 8).Value = Val(.Rows(jCount).Item("RaceHorseLoss").ToString())
                    End If
                Next
            End With

            'Specified Loss Brought Forward

            dblPreviousPrevHPLoss = dblPreviousPrevSpecifiedLoss
            ' Specified-loss pass, written to grid row 14. Like the house-property and business
            ' passes, it writes column 8 inside the scan as well as after it.
            intRow = 14
            For iCount As Int16 = 1 To 7 Step 1

                With tblPreviousPrevSetOffBfLosses
                    For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                        ' Rewritten on each column iteration until that column's match; the
                        ' trailing loop settles the final value.
                        If (.Rows(jCount).Item("LossAY").ToString() = strPrevAY.ToString()) Then
                            Me.sprBfLosses_Sheet1.Cells(intRow, 8).Value = Val(.Rows(jCount).Item("SpecifiedLoss").ToString())
                        End If

                        If Me.sprBfLosses_Sheet1.Cells(0, iCount).Text = .Rows(jCount).Item("LossAY").ToString() And Me.sprBfLosses_Sheet1.Cells(0, iCount).Text <> "" Then
                            If (.Rows(jCount).Item("RetWithinDueDate").ToString() = "True") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = True
                            ElseIf (.Rows(jCount).Item("RetWithinDueDate").ToString() = "False") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = False
                            End If

                            Me.sprBfLosses_Sheet1.Cells(2, iCount).Text = .Rows(jCount).Item("RetDate").ToString()

                            ' Nested tests: a positive pool meeting a non-positive specified loss
                            ' leaves the cell untouched.
                            If (dblPreviousPrevHPLoss > 0.0) Then
                                If (Val(.Rows(jCount).Item("SpecifiedLoss").ToString()) > 0.0) Then
                                    If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("SpecifiedLoss").ToString())) Then
                                        dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("SpecifiedLoss").ToString())
                                        Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = 0
                                    Else
                                        Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = (Val(.Rows(jCount).Item("SpecifiedLoss").ToString()) - dblPreviousPrevHPLoss)
                                        dblPreviousPrevHPLoss = 0.0
                                    End If
                                End If
                            Else
                                Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = Val(.Rows(jCount).Item("SpecifiedLoss").ToString())
                            End If

                            Exit For
                        Else
                            ' Column-1 drawdown against earlier non-matching specified-loss
                            ' records.
                            If (iCount = 1) Then
                                If (dblPreviousPrevHPLoss > 0.0 And Val(.Rows(jCount).Item("SpecifiedLoss").ToString()) > 0.0) Then
                                    If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("SpecifiedLoss").ToString())) Then
                                        dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("SpecifiedLoss").ToString())
                                    Else
                                        dblPreviousPrevHPLoss = 0.0
                                    End If
                                End If
                            End If
                        End If
                    Next
                End With

            Next

            ' Final column-8 write for row 14, scanning the whole table.
            With tblPreviousPrevSetOffBfLosses
                For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                    If (.Rows(jCount).Item("LossAY").ToString() = strPrevAY.ToString()) Then
                        Me.sprBfLosses_Sheet1.Cells(intRow, 8).Value = Val(.Rows(jCount).Item("SpecifiedLoss").ToString())
                    End If
                Next
            End With

            'Shortterm 20% Brought Forward

            dblPreviousPrevHPLoss = dblPreviousPrevSTCG20
            ' Short-term pass for the STCG20 column, written to grid row 17. Rows 15 and 16 are
            ' not filled by this method. Like the LTCG20 pass, it replaces any negative remainder
            ' with zero.
            intRow = 17
            For iCount As Int16 = 1 To 7 Step 1

                With tblPreviousPrevSetOffBfLosses
                    For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                        If Me.sprBfLosses_Sheet1.Cells(0, iCount).Text = .Rows(jCount).Item("LossAY").ToString() And Me.sprBfLosses_Sheet1.Cells(0, iCount).Text <> "" Then
                            If (.Rows(jCount).Item("RetWithinDueDate").ToString() = "True") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = True
                            ElseIf (.Rows(jCount).Item("RetWithinDueDate").ToString() = "False") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = False
                            End If

                            Me.sprBfLosses_Sheet1.Cells(2, iCount).Text = .Rows(jCount).Item("RetDate").ToString()

                            ' Example: a pool of 700 against STCG20 losses of 700, then 900, shows
                            ' 0, then the full 900, because the first year used up the pool
                            ' exactly.
                            If (dblPreviousPrevHPLoss > 0.0) Then
                                If (Val(.Rows(jCount).Item("STCG20").ToString()) > 0.0) Then
                                    If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("STCG20").ToString())) Then
                                        dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("STCG20").ToString())
                                        Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = 0
                                    Else
                                        Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = (Val(.Rows(jCount).Item("STCG20").ToString()) - dblPreviousPrevHPLoss)

                                        If (Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value < 0) Then
                                            Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = 0
                                        End If

                                        dblPreviousPrevHPLoss = 0.0
                                    End If
                                End If
                            Else
                                Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = Val(.Rows(jCount).Item("STCG20").ToString())
                            End If
                            Exit For
                        Else
                            ' Column-1 drawdown against earlier non-matching STCG20 values.
                            If (iCount = 1) Then
                                If (dblPreviousPrevHPLoss > 0.0 And Val(.Rows(jCount).Item("STCG20").ToString()) > 0.0) Then
                                    If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("STCG20").ToString())) Then
                                        dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("STCG20").ToString())
                                    Else
                                        dblPreviousPrevHPLoss = 0.0
                                    End If
                                End If
                            End If
                        End If
                    Next
                End With

            Next

            ' Column 8 of row 17 receives the previous year's own STCG20 value.
            With tblPreviousPrevSetOffBfLosses
                For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                    If (.Rows(jCount).Item("LossAY").ToString() = strPrevAY.ToString()) Then
                        Me.sprBfLosses_Sheet1.Cells(intRow, 8).Value = Val(.Rows(jCount).Item("STCG20").ToString())
                    End If
                Next
            End With

            ' Last pass: the LTCG125 pool is applied across grid row 18, with the same nested
            ' tests, zero floor and column-1 drawdown as the STCG20 pass.
            dblPreviousPrevHPLoss = dblPreviousPrevLTCG125
            intRow = 18
            For iCount As Int16 = 1 To 7 Step 1

                With tblPreviousPrevSetOffBfLosses
                    For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                        If Me.sprBfLosses_Sheet1.Cells(0, iCount).Text = .Rows(jCount).Item("LossAY").ToString() And Me.sprBfLosses_Sheet1.Cells(0, iCount).Text <> "" Then
                            If (.Rows(jCount).Item("RetWithinDueDate").ToString() = "True") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = True
                            ElseIf (.Rows(jCount).Item("RetWithinDueDate").ToString() = "False") Then
                                Me.sprBfLosses_Sheet1.Cells(1, iCount).Value = False
                            End If

                            Me.sprBfLosses_Sheet1.Cells(2, iCount).Text = .Rows(jCount).Item("RetDate").ToString()

                            ' A positive pool is consumed only by positive LTCG125 values, left to
                            ' right across the year columns.
                            If (dblPreviousPrevHPLoss > 0.0) Then
                                If (Val(.Rows(jCount).Item("LTCG125").ToString()) > 0.0) Then
                                    If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("LTCG125").ToString())) Then
                                        dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("LTCG125").ToString())
                                        Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = 0
                                    Else
                                        Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = (Val(.Rows(jCount).Item("LTCG125").ToString()) - dblPreviousPrevHPLoss)

                                        If (Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value < 0) Then
                                            Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = 0
                                        End If

                                        dblPreviousPrevHPLoss = 0.0
                                    End If
                                End If
                            Else
                                Me.sprBfLosses_Sheet1.Cells(intRow, iCount).Value = Val(.Rows(jCount).Item("LTCG125").ToString())
                            End If
                            Exit For
                        Else
                            ' Records ahead of column 1's match draw down the LTCG125 pool before
                            ' any column is shown.
                            If (iCount = 1) Then
                                If (dblPreviousPrevHPLoss > 0.0 And Val(.Rows(jCount).Item("LTCG125").ToString()) > 0.0) Then
                                    If (dblPreviousPrevHPLoss >= Val(.Rows(jCount).Item("LTCG125").ToString())) Then
                                        dblPreviousPrevHPLoss = dblPreviousPrevHPLoss - Val(.Rows(jCount).Item("LTCG125").ToString())
                                    Else
                                        dblPreviousPrevHPLoss = 0.0
                                    End If
                                End If
                            End If
                        End If
                    Next
                End With

            Next

            ' Column 8 of row 18 receives the previous year's unreduced LTCG125 value, with the
            ' last matching record in RowID order winning.
            With tblPreviousPrevSetOffBfLosses
                For jCount As Int16 = 0 To tblPreviousPrevSetOffBfLosses.Rows.Count - 1 Step 1
                    If (.Rows(jCount).Item("LossAY").ToString() = strPrevAY.ToString()) Then
                        Me.sprBfLosses_Sheet1.Cells(intRow, 8).Value = Val(.Rows(jCount).Item("LTCG125").ToString())
                    End If
                Next
            End With

        End If

    End Sub

End Class
