' Keeps the running totals of two linked account sheets up to date whenever a cell changes,
' summing fixed rows of column 6 into subtotal and total rows. The manufacturing sheet's final
' figure is copied into the trading sheet, and the trading sheet's final figure into the P&L
' sheet, each followed by a direct call to the next sheet's recalculation. Changes therefore
' cascade forward in that order only. Totals are recomputed from scratch each time.
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    Private Sub sprManu_Ac_Ind_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprManuAc.Change
        ' Val turns each cell value into a number, so text like "12abc" counts as 12. With 100 in
        ' row 1 and 50 in row 2, row 3 becomes 150.
        sprManuAc_Sheet1.Cells(3, 6).Text = Val(sprManuAc_Sheet1.Cells(1, 6).Value) + Val(sprManuAc_Sheet1.Cells(2, 6).Value)
        sprManuAc_Sheet1.Cells(10, 6).Text = Val(sprManuAc_Sheet1.Cells(7, 6).Value) + Val(sprManuAc_Sheet1.Cells(8, 6).Value) + Val(sprManuAc_Sheet1.Cells(9, 6).Value)
        sprManuAc_Sheet1.Cells(18, 6).Text = Val(sprManuAc_Sheet1.Cells(12, 6).Value) + Val(sprManuAc_Sheet1.Cells(13, 6).Value) + Val(sprManuAc_Sheet1.Cells(14, 6).Value) + Val(sprManuAc_Sheet1.Cells(15, 6).Value) + Val(sprManuAc_Sheet1.Cells(16, 6).Value) + Val(sprManuAc_Sheet1.Cells(17, 6).Value)
        ' This runs after rows 3, 10 and 18 are written above, so it adds the fresh subtotals;
        ' moving it earlier would add stale values.
        sprManuAc_Sheet1.Cells(19, 6).Text = Val(sprManuAc_Sheet1.Cells(3, 6).Value) + Val(sprManuAc_Sheet1.Cells(4, 6).Value) + Val(sprManuAc_Sheet1.Cells(5, 6).Value) + Val(sprManuAc_Sheet1.Cells(10, 6).Value) + Val(sprManuAc_Sheet1.Cells(18, 6).Value)
        sprManuAc_Sheet1.Cells(23, 6).Text = Val(sprManuAc_Sheet1.Cells(21, 6).Value) + Val(sprManuAc_Sheet1.Cells(22, 6).Value)
        ' Row 24 is the grand total in row 19 minus the deductions in row 23, e.g. 500 − 80 = 420.
        sprManuAc_Sheet1.Cells(24, 6).Text = Val(sprManuAc_Sheet1.Cells(19, 6).Value) - Val(sprManuAc_Sheet1.Cells(23, 6).Value)
        sprTrading_Sheet1.Cells(40, 6).Value = Val(sprManuAc_Sheet1.Cells(24, 6).Value)
        ' The call passes Nothing for both arguments, so the handler must not read sender or e.
        sprTrading_Change(Nothing, Nothing)
    End Sub
    Private Sub sprTrading_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTrading.Change
        sprTrading_Sheet1.Cells(5, 6).Text = Val(sprTrading_Sheet1.Cells(2, 6).Value) + Val(sprTrading_Sheet1.Cells(3, 6).Value) + Val(sprTrading_Sheet1.Cells(4, 6).Value)
        sprTrading_Sheet1.Cells(16, 6).Text = Val(sprTrading_Sheet1.Cells(8, 6).Value) + Val(sprTrading_Sheet1.Cells(9, 6).Value) + Val(sprTrading_Sheet1.Cells(10, 6).Value) + Val(sprTrading_Sheet1.Cells(11, 6).Value) + Val(sprTrading_Sheet1.Cells(12, 6).Value) + Val(sprTrading_Sheet1.Cells(13, 6).Value) + Val(sprTrading_Sheet1.Cells(14, 6).Value) + Val(sprTrading_Sheet1.Cells(15, 6).Value)
        sprTrading_Sheet1.Cells(17, 6).Text = Val(sprTrading_Sheet1.Cells(5, 6).Value) + Val(sprTrading_Sheet1.Cells(6, 6).Value) + Val(sprTrading_Sheet1.Cells(16, 6).Value)
        sprTrading_Sheet1.Cells(19, 6).Text = Val(sprTrading_Sheet1.Cells(17, 6).Value) + Val(sprTrading_Sheet1.Cells(18, 6).Value)
        sprTrading_Sheet1.Cells(26, 6).Text = Val(sprTrading_Sheet1.Cells(23, 6).Value) + Val(sprTrading_Sheet1.Cells(24, 6).Value) + Val(sprTrading_Sheet1.Cells(25, 6).Value)
        sprTrading_Sheet1.Cells(39, 6).Text = Val(sprTrading_Sheet1.Cells(28, 6).Value) + Val(sprTrading_Sheet1.Cells(29, 6).Value) + Val(sprTrading_Sheet1.Cells(30, 6).Value) + Val(sprTrading_Sheet1.Cells(31, 6).Value) + Val(sprTrading_Sheet1.Cells(32, 6).Value) + Val(sprTrading_Sheet1.Cells(33, 6).Value) + Val(sprTrading_Sheet1.Cells(34, 6).Value) + Val(sprTrading_Sheet1.Cells(35, 6).Value) + Val(sprTrading_Sheet1.Cells(36, 6).Value) + Val(sprTrading_Sheet1.Cells(37, 6).Value) + Val(sprTrading_Sheet1.Cells(38, 6).Value)
        ' Row 41 takes the gross figure in row 19 and subtracts rows 20, 21, 26, 39 and 40, where
        ' row 40 is the manufacturing result carried over.
        sprTrading_Sheet1.Cells(41, 6).Text = Val(sprTrading_Sheet1.Cells(19, 6).Value) - Val(sprTrading_Sheet1.Cells(20, 6).Value) - Val(sprTrading_Sheet1.Cells(21, 6).Value) - Val(sprTrading_Sheet1.Cells(26, 6).Value) - Val(sprTrading_Sheet1.Cells(39, 6).Value) - Val(sprTrading_Sheet1.Cells(40, 6).Value)
        sprPLAccount_Sheet1.Cells(0, 6).Value = Val(sprTrading_Sheet1.Cells(41, 6).Value)
        sprPLAccount_Change(Nothing, Nothing)

    End Sub
End Class
