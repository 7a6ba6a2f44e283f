' Spreads an outstanding current-year loss, held as a negative balance, across rows of the
' new-regime current-losses grid in a fixed order, writing each set-off into a caller-chosen
' column and then recomputing totals. Column 5 of each row is checked for a positive value before
' anything is written there. The balance carries from block to block, so each row sees only what
' earlier rows left. Errors are logged and reported instead of thrown.
Imports FarPoint.Win.Spread
Imports System.Runtime.CompilerServices
Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A loss is present only when dblBalCurrLossToBeSetOff is negative; zero or a positive value
    ''' writes no cells and only triggers the total recalculation at the end.
    ''' </summary>
    Private Sub SetOffCurrLosses_NewRegime(ByVal intSetOfCol As Integer, ByVal dblBalCurrLossToBeSetOff As Double)
        ' An error jumps to ErrPart, which skips CalculateTotalLoss_NewRegime, while cells already
        ' written keep their values.
        On Error GoTo ErrPart
        Dim dblTemp As Double

        ' Rows are visited in the order 5, 0, 1, 2, 9, 6, 3, 10, 8, 4, 7, so reordering these
        ' blocks changes which rows absorb the loss first. A row whose column 5 is zero or below
        ' is skipped and the balance passes on unchanged.
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(5, 5).Value) > 0 Then
            dblTemp = -dblBalCurrLossToBeSetOff
            ' The full outstanding loss is first written as a positive amount and the balance is
            ' cleared, as if the row could take all of it.
            sprCurrLossesNewRegime_Sheet1.Cells(5, intSetOfCol).Value = dblTemp
            dblBalCurrLossToBeSetOff = 0

            ' Column 5 is read again after the write, and a negative reading is taken as the part
            ' this row could not absorb. For example, with a balance of -1000, the cell gets 1000.
            ' If column 5 then reads -400, the balance becomes -400 and the cell becomes 1000 +
            ' (-400) = 600, leaving 400 for the next row.
            If Val(sprCurrLossesNewRegime_Sheet1.Cells(5, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(5, 5).Value)
                sprCurrLossesNewRegime_Sheet1.Cells(5, intSetOfCol).Value = dblTemp + Val(sprCurrLossesNewRegime_Sheet1.Cells(5, 5).Value)
            End If
        End If

        ' Row 0 takes part only when the set-off column is not 3. With column 3, the balance goes
        ' straight from row 5 to row 1.
        If intSetOfCol <> 3 Then

            If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(0, 5).Value) > 0 Then
                dblTemp = -dblBalCurrLossToBeSetOff
                sprCurrLossesNewRegime_Sheet1.Cells(0, intSetOfCol).Value = dblTemp
                dblBalCurrLossToBeSetOff = 0

                If Val(sprCurrLossesNewRegime_Sheet1.Cells(0, 5).Value) < 0 Then
                    dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(0, 5).Value)
                    sprCurrLossesNewRegime_Sheet1.Cells(0, intSetOfCol).Value = dblTemp + Val(sprCurrLossesNewRegime_Sheet1.Cells(0, 5).Value)
                End If
            End If

        End If

        ' Row 1 follows the same test, write and recheck pattern, using whatever balance rows 5
        ' and 0 left.
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(1, 5).Value) > 0 Then
            dblTemp = -dblBalCurrLossToBeSetOff
            sprCurrLossesNewRegime_Sheet1.Cells(1, intSetOfCol).Value = dblTemp
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLossesNewRegime_Sheet1.Cells(1, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(1, 5).Value)
                sprCurrLossesNewRegime_Sheet1.Cells(1, intSetOfCol).Value = dblTemp + Val(sprCurrLossesNewRegime_Sheet1.Cells(1, 5).Value)
            End If
        End If

        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(2, 5).Value) > 0 Then
            dblTemp = -dblBalCurrLossToBeSetOff
            sprCurrLossesNewRegime_Sheet1.Cells(2, intSetOfCol).Value = dblTemp
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLossesNewRegime_Sheet1.Cells(2, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(2, 5).Value)
                sprCurrLossesNewRegime_Sheet1.Cells(2, intSetOfCol).Value = dblTemp + Val(sprCurrLossesNewRegime_Sheet1.Cells(2, 5).Value)
            End If
        End If

        ' Rows 9, 6, 3, 10, 8, 4 and 7 repeat the pattern. Each one is reached with a nonzero
        ' balance only if the earlier eligible rows left a shortfall.
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(9, 5).Value) > 0 Then
            dblTemp = -dblBalCurrLossToBeSetOff
            sprCurrLossesNewRegime_Sheet1.Cells(9, intSetOfCol).Value = dblTemp
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLossesNewRegime_Sheet1.Cells(9, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(9, 5).Value)
                sprCurrLossesNewRegime_Sheet1.Cells(9, intSetOfCol).Value = dblTemp + Val(sprCurrLossesNewRegime_Sheet1.Cells(9, 5).Value)
            End If
        End If

        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(6, 5).Value) > 0 Then
            dblTemp = -dblBalCurrLossToBeSetOff
            sprCurrLossesNewRegime_Sheet1.Cells(6, intSetOfCol).Value = dblTemp
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLossesNewRegime_Sheet1.Cells(6, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(6, 5).Value)
                sprCurrLossesNewRegime_Sheet1.Cells(6, intSetOfCol).Value = dblTemp + Val(sprCurrLossesNewRegime_Sheet1.Cells(6, 5).Value)
            End If
        End If

        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(3, 5).Value) > 0 Then
            dblTemp = -dblBalCurrLossToBeSetOff
            sprCurrLossesNewRegime_Sheet1.Cells(3, intSetOfCol).Value = dblTemp
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLossesNewRegime_Sheet1.Cells(3, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(3, 5).Value)
                sprCurrLossesNewRegime_Sheet1.Cells(3, intSetOfCol).Value = dblTemp + Val(sprCurrLossesNewRegime_Sheet1.Cells(3, 5).Value)
            End If
        End If

        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(10, 5).Value) > 0 Then
            dblTemp = -dblBalCurrLossToBeSetOff
            sprCurrLossesNewRegime_Sheet1.Cells(10, intSetOfCol).Value = dblTemp
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLossesNewRegime_Sheet1.Cells(10, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(10, 5).Value)
                sprCurrLossesNewRegime_Sheet1.Cells(10, intSetOfCol).Value = dblTemp + Val(sprCurrLossesNewRegime_Sheet1.Cells(10, 5).Value)
            End If
        End If

        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(8, 5).Value) > 0 Then
            dblTemp = -dblBalCurrLossToBeSetOff
            sprCurrLossesNewRegime_Sheet1.Cells(8, intSetOfCol).Value = dblTemp
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLossesNewRegime_Sheet1.Cells(8, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(8, 5).Value)
                sprCurrLossesNewRegime_Sheet1.Cells(8, intSetOfCol).Value = dblTemp + Val(sprCurrLossesNewRegime_Sheet1.Cells(8, 5).Value)
            End If
        End If

        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(4, 5).Value) > 0 Then
            dblTemp = -dblBalCurrLossToBeSetOff
            sprCurrLossesNewRegime_Sheet1.Cells(4, intSetOfCol).Value = dblTemp
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLossesNewRegime_Sheet1.Cells(4, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(4, 5).Value)
                sprCurrLossesNewRegime_Sheet1.Cells(4, intSetOfCol).Value = dblTemp + Val(sprCurrLossesNewRegime_Sheet1.Cells(4, 5).Value)
            End If
        End If

        ' Row 7 is the last row. Any negative balance still left after it is not written anywhere,
        ' and the method returns nothing.
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLossesNewRegime_Sheet1.Cells(7, 5).Value) > 0 Then
            dblTemp = -dblBalCurrLossToBeSetOff
            sprCurrLossesNewRegime_Sheet1.Cells(7, intSetOfCol).Value = dblTemp
            dblBalCurrLossToBeSetOff = 0

            If Val(sprCurrLossesNewRegime_Sheet1.Cells(7, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLossesNewRegime_Sheet1.Cells(7, 5).Value)
                sprCurrLossesNewRegime_Sheet1.Cells(7, intSetOfCol).Value = dblTemp + Val(sprCurrLossesNewRegime_Sheet1.Cells(7, 5).Value)
            End If
        End If

        ' Totals are recomputed once, after every row, so they include every set-off written
        ' above. This runs even when nothing was set off.
        CalculateTotalLoss_NewRegime()

ExitPart:
        Exit Sub

ErrPart:
        ' The error log entry for failures here carries the text "frmDeduction -
        ' SetOffCurrLosses()".
        ClsError.LogError("frmDeduction - SetOffCurrLosses()")
        ClsError.ReportErrors()
        ' Resume ExitPart clears the error and leaves by the normal exit, so the caller never sees
        ' the exception.
        Resume ExitPart

    End Sub
End Class
