' Spreads a negative loss balance over the rows of a spread sheet in a fixed row order. For each
' row, it writes into one chosen column how much of that row's positive column-5 amount absorbs
' the loss, then has the sheet's totals recomputed. SetOffCurrLosses_NewRegime works on
' sprCurrLossesNewRegime_Sheet1 and ends by calling CalculateTotalLoss_NewRegime, while
' SetOffCurrLosses does the same on sprCurrLosses_Sheet1 and ends with CalculateTotalLoss. Both
' share state only through sheet cells, so column 5 must already hold the row amounts when either
' is called. The totals step runs only after every row has been tried, and an error skips it.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Math

Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

#Region "Other Code for Current Losses"

    ''' <summary>
    ''' Takes a loss balance that is expected to be negative; a zero or positive value fails every
    ''' row test, so nothing is written and only the totals are recalculated. Rows are tried in the
    ''' order 5, 0, 1, 2, 9, 6, 3, 10, 8, 4, 7, each taking what it can before the remainder moves
    ''' on. Because the balance is passed ByVal, whatever is left after row 7 is not returned to the
    ''' caller.
    ''' </summary>
    Private Sub SetOffCurrLosses_NewRegime(ByVal intSetOfCol As Integer, ByVal dblBalCurrLossToBeSetOff As Double)

        ' Any runtime error jumps to L1, where it is logged and reported; cells written before the
        ' error keep their new values.
        On Error GoTo L1

        ' Holds the positive size of the balance while one row is set off, so the amount can be
        ' reduced afterwards if the row cannot absorb all of it.
        Dim TempDblVar As Double

        ''SHORT TERM CAPITAL GAIN LOSS
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(5, 5).Value) > 0 Then

            'Setoff of Loss
            TempDblVar = -(dblBalCurrLossToBeSetOff)
            ' The whole outstanding balance is written first as this row's set-off; column 5 is
            ' read again below to decide whether that amount must be cut back.
            sprCurrLossesNewRegime_Sheet1.Cells(5, intSetOfCol).Value = TempDblVar
            ' Clearing the balance here assumes the row absorbs it fully, which keeps every later
            ' row untouched unless the check below restores a remainder.
            dblBalCurrLossToBeSetOff = 0

            ' Column 5 passed the > 0 test just above, so it can read negative here only if
            ' writing into intSetOfCol changed it; the negative reading is then taken as the part
            ' of the balance this row could not absorb.
            If Val(sprCurrLossesNewRegime_Sheet1.Cells(5, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(5, 5).Value)
                ' Worked example: balance -1000 and column 5 at 600. The write puts 1000 in the
                ' set-off column; if column 5 then reads -400, the balance becomes -400 and the
                ' set-off is cut to 1000 + (-400) = 600, exactly the row's amount, with 400 left
                ' for the next row.
                sprCurrLossesNewRegime_Sheet1.Cells(5, intSetOfCol).Value = TempDblVar + Val(sprCurrLossesNewRegime_Sheet1.Cells(5, 5).Value)
            End If
        End If


        ' When the set-off column is 3, row 0 is never written and the balance goes straight on to
        ' row 1; for any other column, row 0 is tried second, right after row 5.
        If intSetOfCol <> 3 Then
            ''LONG TERM GAIN LOSS
            If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(0, 5).Value) > 0 Then

                TempDblVar = -(dblBalCurrLossToBeSetOff)
                sprCurrLossesNewRegime_Sheet1.Cells(0, intSetOfCol).Value = TempDblVar
                dblBalCurrLossToBeSetOff = 0

                If Val(sprCurrLossesNewRegime_Sheet1.Cells(0, 5).Value) < 0 Then
                    dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(0, 5).Value)
                    ' Same capping as for row 5: the set-off shrinks by the negative column-5
                    ' reading, and that reading becomes the balance carried to row 1.
                    sprCurrLossesNewRegime_Sheet1.Cells(0, intSetOfCol).Value = TempDblVar + Val(sprCurrLossesNewRegime_Sheet1.Cells(0, 5).Value)
                End If
            End If
        End If

        ''HOUSE PROPERTY
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(1, 5).Value) > 0 Then

            'Setoff of Loss
            TempDblVar = -(dblBalCurrLossToBeSetOff)
            ' From here on, each row repeats the row 5 steps with only the row index changed, so
            ' the order of these blocks alone decides which rows absorb the loss first.
            sprCurrLossesNewRegime_Sheet1.Cells(1, intSetOfCol).Value = TempDblVar
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLossesNewRegime_Sheet1.Cells(1, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(1, 5).Value)
                sprCurrLossesNewRegime_Sheet1.Cells(1, intSetOfCol).Value = TempDblVar + Val(sprCurrLossesNewRegime_Sheet1.Cells(1, 5).Value)
            End If
        End If

        ''Business Loss
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(2, 5).Value) > 0 Then

            'Setoff of Loss
            TempDblVar = -(dblBalCurrLossToBeSetOff)
            sprCurrLossesNewRegime_Sheet1.Cells(2, intSetOfCol).Value = TempDblVar
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLossesNewRegime_Sheet1.Cells(2, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(2, 5).Value)
                sprCurrLossesNewRegime_Sheet1.Cells(2, intSetOfCol).Value = TempDblVar + Val(sprCurrLossesNewRegime_Sheet1.Cells(2, 5).Value)
            End If
        End If

        ''AIS loss LIC
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(9, 5).Value) > 0 Then

            'Setoff of Loss
            TempDblVar = -(dblBalCurrLossToBeSetOff)
            sprCurrLossesNewRegime_Sheet1.Cells(9, intSetOfCol).Value = TempDblVar
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLossesNewRegime_Sheet1.Cells(9, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(9, 5).Value)
                sprCurrLossesNewRegime_Sheet1.Cells(9, intSetOfCol).Value = TempDblVar + Val(sprCurrLossesNewRegime_Sheet1.Cells(9, 5).Value)
            End If
        End If

        ' Like every block, this one is skipped when the row's column-5 value is zero or negative,
        ' so a row already showing a loss never receives a set-off. Val reads text that does not
        ' begin with a number as 0, which also skips the row.
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(6, 5).Value) > 0 Then

            'Setoff of Loss
            TempDblVar = -(dblBalCurrLossToBeSetOff)
            sprCurrLossesNewRegime_Sheet1.Cells(6, intSetOfCol).Value = TempDblVar
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLossesNewRegime_Sheet1.Cells(6, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(6, 5).Value)
                sprCurrLossesNewRegime_Sheet1.Cells(6, intSetOfCol).Value = TempDblVar + Val(sprCurrLossesNewRegime_Sheet1.Cells(6, 5).Value)
            End If
        End If

        ''Income From Race Horse
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(3, 5).Value) > 0 Then

            'Setoff of Loss
            TempDblVar = -(dblBalCurrLossToBeSetOff)
            sprCurrLossesNewRegime_Sheet1.Cells(3, intSetOfCol).Value = TempDblVar
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLossesNewRegime_Sheet1.Cells(3, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(3, 5).Value)
                sprCurrLossesNewRegime_Sheet1.Cells(3, intSetOfCol).Value = TempDblVar + Val(sprCurrLossesNewRegime_Sheet1.Cells(3, 5).Value)
            End If
        End If

        ''Part iic LIC
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(10, 5).Value) > 0 Then

            'Setoff of Loss
            TempDblVar = -(dblBalCurrLossToBeSetOff)
            sprCurrLossesNewRegime_Sheet1.Cells(10, intSetOfCol).Value = TempDblVar
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLossesNewRegime_Sheet1.Cells(10, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(10, 5).Value)
                sprCurrLossesNewRegime_Sheet1.Cells(10, intSetOfCol).Value = TempDblVar + Val(sprCurrLossesNewRegime_Sheet1.Cells(10, 5).Value)
            End If
        End If

        ''Speculation
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(8, 5).Value) > 0 Then

            'Setoff of Loss
            TempDblVar = -(dblBalCurrLossToBeSetOff)
            sprCurrLossesNewRegime_Sheet1.Cells(8, intSetOfCol).Value = TempDblVar
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLossesNewRegime_Sheet1.Cells(8, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(8, 5).Value)
                sprCurrLossesNewRegime_Sheet1.Cells(8, intSetOfCol).Value = TempDblVar + Val(sprCurrLossesNewRegime_Sheet1.Cells(8, 5).Value)
            End If
        End If

        ''Part ib
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(4, 5).Value) > 0 Then

            'Setoff of Loss
            TempDblVar = -(dblBalCurrLossToBeSetOff)
            sprCurrLossesNewRegime_Sheet1.Cells(4, intSetOfCol).Value = TempDblVar
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLossesNewRegime_Sheet1.Cells(4, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(4, 5).Value)
                sprCurrLossesNewRegime_Sheet1.Cells(4, intSetOfCol).Value = TempDblVar + Val(sprCurrLossesNewRegime_Sheet1.Cells(4, 5).Value)
            End If
        End If

        ''Card Games
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(7, 5).Value) > 0 Then

            'Setoff of Loss
            TempDblVar = -(dblBalCurrLossToBeSetOff)
            ' Row 7 is tried last, so it receives only what all earlier rows with a positive
            ' column-5 amount could not absorb.
            sprCurrLossesNewRegime_Sheet1.Cells(7, intSetOfCol).Value = TempDblVar
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLossesNewRegime_Sheet1.Cells(7, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(7, 5).Value)
                sprCurrLossesNewRegime_Sheet1.Cells(7, intSetOfCol).Value = TempDblVar + Val(sprCurrLossesNewRegime_Sheet1.Cells(7, 5).Value)
            End If
        End If
        ' Called once, after all rows have been set off, so the totals reflect every value written
        ' above; control does not reach it when an error sends it to L1.
        CalculateTotalLoss_NewRegime()

L0:
        ' Normal exit, and also the target of Resume L0 once an error has been handled.
        Exit Sub

L1:
        ' The logged name is the same text the other method uses, so a log entry alone does not
        ' show which of the two sheets was being set off.
        Call ClsError.LogError("frmDeduction - SetOffCurrLosses()")
        Call ClsError.ReportErrors()
        ' Resume L0 clears the error state and leaves through Exit Sub, so the exception never
        ' reaches the caller.
        Resume L0

    End Sub

    ''' <summary>
    ''' Performs the same set-off as SetOffCurrLosses_NewRegime, with the same row order and the
    ''' same row 0 exclusion for column 3, but against sprCurrLosses_Sheet1, finishing with
    ''' CalculateTotalLoss. The two methods are kept separately, so a change to the order or capping
    ''' in one must be repeated in the other if both sheets are to follow the same rules.
    ''' </summary>
    Private Sub SetOffCurrLosses(ByVal intSetOfCol As Integer, ByVal dblBalCurrLossToBeSetOff As Double)

        ' As above, an error stops the set-off where it happened and skips CalculateTotalLoss.
        On Error GoTo L1

        Dim TempDblVar As Double

        ''SHORT TERM CAPITAL GAIN LOSS
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(5, 5).Value) > 0 Then

            'Setoff of Loss
            TempDblVar = -(dblBalCurrLossToBeSetOff)
            ' Example with a -250 balance and 900 in column 5: 250 is written here and the balance
            ' drops to 0, so no later row changes unless column 5 reads negative afterwards.
            sprCurrLosses_Sheet1.Cells(5, intSetOfCol).Value = TempDblVar
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLosses_Sheet1.Cells(5, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(5, 5).Value)
                sprCurrLosses_Sheet1.Cells(5, intSetOfCol).Value = TempDblVar + Val(sprCurrLosses_Sheet1.Cells(5, 5).Value)
            End If
        End If


        ' Row 0 is excluded for set-off column 3 here too.
        If intSetOfCol <> 3 Then
            ''LONG TERM GAIN LOSS
            If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(0, 5).Value) > 0 Then

                TempDblVar = -(dblBalCurrLossToBeSetOff)
                sprCurrLosses_Sheet1.Cells(0, intSetOfCol).Value = TempDblVar
                dblBalCurrLossToBeSetOff = 0

                If Val(sprCurrLosses_Sheet1.Cells(0, 5).Value) < 0 Then
                    dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(0, 5).Value)
                    sprCurrLosses_Sheet1.Cells(0, intSetOfCol).Value = TempDblVar + Val(sprCurrLosses_Sheet1.Cells(0, 5).Value)
                End If
            End If
        End If


        ''HOUSE PROPERTY
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(1, 5).Value) > 0 Then

            'Setoff of Loss
            TempDblVar = -(dblBalCurrLossToBeSetOff)
            sprCurrLosses_Sheet1.Cells(1, intSetOfCol).Value = TempDblVar
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLosses_Sheet1.Cells(1, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(1, 5).Value)
                sprCurrLosses_Sheet1.Cells(1, intSetOfCol).Value = TempDblVar + Val(sprCurrLosses_Sheet1.Cells(1, 5).Value)
            End If
        End If

        ''Business Loss
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(2, 5).Value) > 0 Then

            'Setoff of Loss
            TempDblVar = -(dblBalCurrLossToBeSetOff)
            sprCurrLosses_Sheet1.Cells(2, intSetOfCol).Value = TempDblVar
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLosses_Sheet1.Cells(2, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(2, 5).Value)
                sprCurrLosses_Sheet1.Cells(2, intSetOfCol).Value = TempDblVar + Val(sprCurrLosses_Sheet1.Cells(2, 5).Value)
            End If
        End If

        ''AIS loss LIC
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(9, 5).Value) > 0 Then

            'Setoff of Loss
            TempDblVar = -(dblBalCurrLossToBeSetOff)
            sprCurrLosses_Sheet1.Cells(9, intSetOfCol).Value = TempDblVar
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLosses_Sheet1.Cells(9, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(9, 5).Value)
                sprCurrLosses_Sheet1.Cells(9, intSetOfCol).Value = TempDblVar + Val(sprCurrLosses_Sheet1.Cells(9, 5).Value)
            End If
        End If

        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(6, 5).Value) > 0 Then

            'Setoff of Loss
            TempDblVar = -(dblBalCurrLossToBeSetOff)
            sprCurrLosses_Sheet1.Cells(6, intSetOfCol).Value = TempDblVar
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLosses_Sheet1.Cells(6, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(6, 5).Value)
                sprCurrLosses_Sheet1.Cells(6, intSetOfCol).Value = TempDblVar + Val(sprCurrLosses_Sheet1.Cells(6, 5).Value)
            End If
        End If

        ''Income From Race Horse
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(3, 5).Value) > 0 Then

            'Setoff of Loss
            TempDblVar = -(dblBalCurrLossToBeSetOff)
            sprCurrLosses_Sheet1.Cells(3, intSetOfCol).Value = TempDblVar
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLosses_Sheet1.Cells(3, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(3, 5).Value)
                sprCurrLosses_Sheet1.Cells(3, intSetOfCol).Value = TempDblVar + Val(sprCurrLosses_Sheet1.Cells(3, 5).Value)
            End If
        End If

        ''Part iic LIC
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(10, 5).Value) > 0 Then

            'Setoff of Loss
            TempDblVar = -(dblBalCurrLossToBeSetOff)
            sprCurrLosses_Sheet1.Cells(10, intSetOfCol).Value = TempDblVar
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLosses_Sheet1.Cells(10, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(10, 5).Value)
                sprCurrLosses_Sheet1.Cells(10, intSetOfCol).Value = TempDblVar + Val(sprCurrLosses_Sheet1.Cells(10, 5).Value)
            End If
        End If

        ''Speculation
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(8, 5).Value) > 0 Then

            'Setoff of Loss
            TempDblVar = -(dblBalCurrLossToBeSetOff)
            sprCurrLosses_Sheet1.Cells(8, intSetOfCol).Value = TempDblVar
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLosses_Sheet1.Cells(8, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(8, 5).Value)
                sprCurrLosses_Sheet1.Cells(8, intSetOfCol).Value = TempDblVar + Val(sprCurrLosses_Sheet1.Cells(8, 5).Value)
            End If
        End If

        ''Part ib
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(4, 5).Value) > 0 Then

            'Setoff of Loss
            TempDblVar = -(dblBalCurrLossToBeSetOff)
            sprCurrLosses_Sheet1.Cells(4, intSetOfCol).Value = TempDblVar
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLosses_Sheet1.Cells(4, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(4, 5).Value)
                sprCurrLosses_Sheet1.Cells(4, intSetOfCol).Value = TempDblVar + Val(sprCurrLosses_Sheet1.Cells(4, 5).Value)
            End If
        End If

        ''Card Games
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(7, 5).Value) > 0 Then

            'Setoff of Loss
            TempDblVar = -(dblBalCurrLossToBeSetOff)
            sprCurrLosses_Sheet1.Cells(7, intSetOfCol).Value = TempDblVar
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLosses_Sheet1.Cells(7, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(7, 5).Value)
                sprCurrLosses_Sheet1.Cells(7, intSetOfCol).Value = TempDblVar + Val(sprCurrLosses_Sheet1.Cells(7, 5).Value)
            End If
        End If
        ' Recomputes this sheet's totals from the values just written; it is not reached after an
        ' error.
        CalculateTotalLoss()

L0:
        Exit Sub

L1:
        ' Logging and reporting match the other method, and Resume L0 then returns quietly to the
        ' caller.
        Call ClsError.LogError("frmDeduction - SetOffCurrLosses()")
        Call ClsError.ReportErrors()
        Resume L0

    End Sub
#End Region

End Class
