' Sets off a negative balance against one row of the sprCurrLosses sheet, writing the offset into
' the column the caller names. Rows are tried in a fixed order (5, 0, 1, 2, 11, 9, 6, 3, 10, 8,
' 12, 4, 13, 7). The first row whose column 5 holds a positive number receives the whole negated
' balance; the balance then becomes zero, so every later row is passed over. The target column and
' BriteRexMain.strAY each remove some rows from the order. CalculateTotalLoss then runs on the
' updated sheet, and errors are logged rather than raised.
Partial Public Class frmDeduction
    Inherits Form

    ''' <summary>
    ''' intSetOfCol is the column written to, and column 5 is only read for the test.
    ''' dblBalCurrLossToBeSetOff must be negative for anything to be written; zero or positive
    ''' leaves every row untouched, but totals are still recalculated. Example: with balance -5000,
    ''' row 5 column 5 blank, row 0 column 5 = 3000 and intSetOfCol 4, the call sets Cells(0, 4) =
    ''' 5000 and nothing else.
    ''' </summary>
    Private Sub SetOffCurrLosses(ByVal intSetOfCol As Integer, ByVal dblBalCurrLossToBeSetOff As Double)
        ' A runtime error jumps to L1, so cells already written stay written and
        ' CalculateTotalLoss is skipped for that call.
        On Error GoTo L1
        Dim dblActualProfitsInSetOffOrder As Double

        ' Val turns each cell into a number, so empty text or text with no leading number reads as
        ' 0 and is never chosen. The amount written is the whole negated balance, whatever the
        ' size of the positive value. Zeroing the balance is what stops every later block, so at
        ' most one row gets a value per call, and rows not reached keep whatever they held.
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(5, 5).Value) > 0 Then
            dblActualProfitsInSetOffOrder = -dblBalCurrLossToBeSetOff
            sprCurrLosses_Sheet1.Cells(5, intSetOfCol).Value = dblActualProfitsInSetOffOrder
            dblBalCurrLossToBeSetOff = 0
            If Val(sprCurrLosses_Sheet1.Cells(5, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(5, 5).Value)
                sprCurrLosses_Sheet1.Cells(5, intSetOfCol).Value = dblActualProfitsInSetOffOrder + Val(sprCurrLosses_Sheet1.Cells(5, 5).Value)
            End If
        End If

        ' Rows 0, 2 and 11 are offered only when the target column is not 3. For column 3 the
        ' order goes from row 5 straight to row 1 and then to row 9.
        If intSetOfCol <> 3 Then
            If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(0, 5).Value) > 0 Then
                dblActualProfitsInSetOffOrder = -dblBalCurrLossToBeSetOff
                sprCurrLosses_Sheet1.Cells(0, intSetOfCol).Value = dblActualProfitsInSetOffOrder
                dblBalCurrLossToBeSetOff = 0
                If Val(sprCurrLosses_Sheet1.Cells(0, 5).Value) < 0 Then
                    dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(0, 5).Value)
                    sprCurrLosses_Sheet1.Cells(0, intSetOfCol).Value = dblActualProfitsInSetOffOrder + Val(sprCurrLosses_Sheet1.Cells(0, 5).Value)
                End If
            End If
        End If

        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(1, 5).Value) > 0 Then
            dblActualProfitsInSetOffOrder = -dblBalCurrLossToBeSetOff
            sprCurrLosses_Sheet1.Cells(1, intSetOfCol).Value = dblActualProfitsInSetOffOrder
            dblBalCurrLossToBeSetOff = 0
            If Val(sprCurrLosses_Sheet1.Cells(1, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(1, 5).Value)
                sprCurrLosses_Sheet1.Cells(1, intSetOfCol).Value = dblActualProfitsInSetOffOrder + Val(sprCurrLosses_Sheet1.Cells(1, 5).Value)
            End If
        End If
        ' Rows 2 and 11 share this one guard, so they come after row 1 and before row 9 in the
        ' order.
        If intSetOfCol <> 3 Then
            If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(2, 5).Value) > 0 Then
                dblActualProfitsInSetOffOrder = -dblBalCurrLossToBeSetOff
                sprCurrLosses_Sheet1.Cells(2, intSetOfCol).Value = dblActualProfitsInSetOffOrder
                dblBalCurrLossToBeSetOff = 0
                If Val(sprCurrLosses_Sheet1.Cells(2, 5).Value) < 0 Then
                    dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(2, 5).Value)
                    sprCurrLosses_Sheet1.Cells(2, intSetOfCol).Value = dblActualProfitsInSetOffOrder + Val(sprCurrLosses_Sheet1.Cells(2, 5).Value)
                End If
            End If
            If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(11, 5).Value) > 0 Then
                dblActualProfitsInSetOffOrder = -dblBalCurrLossToBeSetOff
                sprCurrLosses_Sheet1.Cells(11, intSetOfCol).Value = dblActualProfitsInSetOffOrder
                dblBalCurrLossToBeSetOff = 0
                If Val(sprCurrLosses_Sheet1.Cells(11, 5).Value) < 0 Then
                    dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(11, 5).Value)
                    sprCurrLosses_Sheet1.Cells(11, intSetOfCol).Value = dblActualProfitsInSetOffOrder + Val(sprCurrLosses_Sheet1.Cells(11, 5).Value)
                End If
            End If
        End If

        ' Row 9 is left out when the target column is 4, mirroring the column-3 exclusions above.
        If intSetOfCol <> 4 Then
            If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(9, 5).Value) > 0 Then
                dblActualProfitsInSetOffOrder = -dblBalCurrLossToBeSetOff
                sprCurrLosses_Sheet1.Cells(9, intSetOfCol).Value = dblActualProfitsInSetOffOrder
                dblBalCurrLossToBeSetOff = 0
                If Val(sprCurrLosses_Sheet1.Cells(9, 5).Value) < 0 Then
                    dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(9, 5).Value)
                    sprCurrLosses_Sheet1.Cells(9, intSetOfCol).Value = dblActualProfitsInSetOffOrder + Val(sprCurrLosses_Sheet1.Cells(9, 5).Value)
                End If
            End If
        End If

        ' Rows 6, 3, 10 and 8 are offered without condition, in that order rather than row-number
        ' order. Reordering them changes which row receives the set-off when more than one
        ' qualifies.
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(6, 5).Value) > 0 Then
            dblActualProfitsInSetOffOrder = -dblBalCurrLossToBeSetOff
            sprCurrLosses_Sheet1.Cells(6, intSetOfCol).Value = dblActualProfitsInSetOffOrder
            dblBalCurrLossToBeSetOff = 0
            If Val(sprCurrLosses_Sheet1.Cells(6, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(6, 5).Value)
                sprCurrLosses_Sheet1.Cells(6, intSetOfCol).Value = dblActualProfitsInSetOffOrder + Val(sprCurrLosses_Sheet1.Cells(6, 5).Value)
            End If
        End If

        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(3, 5).Value) > 0 Then
            dblActualProfitsInSetOffOrder = -dblBalCurrLossToBeSetOff
            sprCurrLosses_Sheet1.Cells(3, intSetOfCol).Value = dblActualProfitsInSetOffOrder
            dblBalCurrLossToBeSetOff = 0
            If Val(sprCurrLosses_Sheet1.Cells(3, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(3, 5).Value)
                sprCurrLosses_Sheet1.Cells(3, intSetOfCol).Value = dblActualProfitsInSetOffOrder + Val(sprCurrLosses_Sheet1.Cells(3, 5).Value)
            End If
        End If
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(10, 5).Value) > 0 Then
            dblActualProfitsInSetOffOrder = -dblBalCurrLossToBeSetOff
            sprCurrLosses_Sheet1.Cells(10, intSetOfCol).Value = dblActualProfitsInSetOffOrder
            dblBalCurrLossToBeSetOff = 0
            If Val(sprCurrLosses_Sheet1.Cells(10, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(10, 5).Value)
                sprCurrLosses_Sheet1.Cells(10, intSetOfCol).Value = dblActualProfitsInSetOffOrder + Val(sprCurrLosses_Sheet1.Cells(10, 5).Value)
            End If
        End If

        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(8, 5).Value) > 0 Then
            dblActualProfitsInSetOffOrder = -dblBalCurrLossToBeSetOff
            sprCurrLosses_Sheet1.Cells(8, intSetOfCol).Value = dblActualProfitsInSetOffOrder
            dblBalCurrLossToBeSetOff = 0
            If Val(sprCurrLosses_Sheet1.Cells(8, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(8, 5).Value)
                sprCurrLosses_Sheet1.Cells(8, intSetOfCol).Value = dblActualProfitsInSetOffOrder + Val(sprCurrLosses_Sheet1.Cells(8, 5).Value)
            End If
        End If

        ' strAY is compared as a string, so this depends on its fixed-width format sorting in the
        ' same order as the years it holds. Smaller values skip row 12 entirely.
        If BriteRexMain.strAY >= "2025-26" Then
            If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(12, 5).Value) > 0 Then
                dblActualProfitsInSetOffOrder = -dblBalCurrLossToBeSetOff
                sprCurrLosses_Sheet1.Cells(12, intSetOfCol).Value = dblActualProfitsInSetOffOrder
                dblBalCurrLossToBeSetOff = 0
                If Val(sprCurrLosses_Sheet1.Cells(12, 5).Value) < 0 Then
                    dblBalCurrLosstobeSetoff = Val(sprCurrLosses_Sheet1.Cells(12, 5).Value)
                    sprCurrLosses_Sheet1.Cells(12, intSetOfCol).Value = dblActualProfitsInSetOffOrder + Val(sprCurrLosses_Sheet1.Cells(12, 5).Value)
                End If
            End If
        End If

        ' Row 4 sits between rows 12 and 13, so when strAY is below the threshold it directly
        ' follows row 8.
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(4, 5).Value) > 0 Then
            dblActualProfitsInSetOffOrder = -dblBalCurrLossToBeSetOff
            sprCurrLosses_Sheet1.Cells(4, intSetOfCol).Value = dblActualProfitsInSetOffOrder
            dblBalCurrLossToBeSetOff = 0
            If Val(sprCurrLosses_Sheet1.Cells(4, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(4, 5).Value)
                sprCurrLosses_Sheet1.Cells(4, intSetOfCol).Value = dblActualProfitsInSetOffOrder + Val(sprCurrLosses_Sheet1.Cells(4, 5).Value)
            End If
        End If

        ' Row 13 uses the same strAY gate as row 12, so both rows are absent from the order for
        ' smaller values.
        If BriteRexMain.strAY >= "2025-26" Then
            If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(13, 5).Value) > 0 Then
                dblActualProfitsInSetOffOrder = -dblBalCurrLossToBeSetOff
                sprCurrLosses_Sheet1.Cells(13, intSetOfCol).Value = dblActualProfitsInSetOffOrder
                dblBalCurrLossToBeSetOff = 0
                If Val(sprCurrLosses_Sheet1.Cells(13, 5).Value) < 0 Then
                    dblBalCurrLosstobeSetoff = Val(sprCurrLosses_Sheet1.Cells(13, 5).Value)
                    sprCurrLosses_Sheet1.Cells(13, intSetOfCol).Value = dblActualProfitsInSetOffOrder + Val(sprCurrLosses_Sheet1.Cells(13, 5).Value)
                End If
            End If
        End If

        ' Row 7 is the last candidate. If its column 5 is not positive either, nothing is written
        ' anywhere, and the unused balance is dropped because the parameter is ByVal.
        If dblBalCurrLossToBeSetOff < 0 And Val(sprCurrLosses_Sheet1.Cells(7, 5).Value) > 0 Then
            dblActualProfitsInSetOffOrder = -dblBalCurrLossToBeSetOff
            sprCurrLosses_Sheet1.Cells(7, intSetOfCol).Value = dblActualProfitsInSetOffOrder
            dblBalCurrLossToBeSetOff = 0
            If Val(sprCurrLosses_Sheet1.Cells(7, 5).Value) < 0 Then
                dblBalCurrLossToBeSetOff = Val(sprCurrLosses_Sheet1.Cells(7, 5).Value)
                sprCurrLosses_Sheet1.Cells(7, intSetOfCol).Value = dblActualProfitsInSetOffOrder + Val(sprCurrLossEs_Sheet1.Cells(7, 5).Value)
            End If
        End If

        ' Totals are recomputed after all the rows have been tried, so they see the single cell
        ' written above. This runs on every call that completes, even when nothing changed.
        CalculateTotalLoss()
L0:
        Exit Sub
' The handler logs the method name, calls ReportErrors, then resumes at L0 to leave the sub, so
' the caller never receives the exception.
L1:
        ClsError.LogError("frmDeduction - SetOffCurrLosses()")
        ClsError.ReportErrors()
        Resume L0
    End Sub
End Class
