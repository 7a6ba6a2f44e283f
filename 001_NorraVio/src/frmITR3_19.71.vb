' Whenever the trading sheet changes, this recomputes its column 6 totals in order, then copies
' the row 41 result into the profit and loss sheet and runs that sheet's handler so its totals
' follow.
Imports System.Data.OleDb
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Val reads only a leading number, so cells holding text add 0.
    ''' </summary>
    Private Sub sprTrading_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTrading.Change


        'ASSESSMENT YEAR 2018-19

        sprTrading_Sheet1.Cells(5, 6).Text = Val(sprTrading_Sheet1.Cells(2, 6).Value) + Val(sprTrading_Sheet1.Cells(3, 6).Value) + Val(sprTrading_Sheet1.Cells(4, 6).Value)

        sprTrading_Sheet1.Cells(16, 6).Text = Val(sprTrading_Sheet1.Cells(8, 6).Value) + Val(sprTrading_Sheet1.Cells(9, 6).Value) + Val(sprTrading_Sheet1.Cells(10, 6).Value) + Val(sprTrading_Sheet1.Cells(11, 6).Value) + Val(sprTrading_Sheet1.Cells(12, 6).Value) + Val(sprTrading_Sheet1.Cells(13, 6).Value) + Val(sprTrading_Sheet1.Cells(14, 6).Value) + Val(sprTrading_Sheet1.Cells(15, 6).Value)

        ' This must follow the row 5 and row 16 sums, since it reads those cells back.
        sprTrading_Sheet1.Cells(17, 6).Text = Val(sprTrading_Sheet1.Cells(5, 6).Value) + Val(sprTrading_Sheet1.Cells(6, 6).Value) + Val(sprTrading_Sheet1.Cells(16, 6).Value)

        ' Row 17 plus row 18; for example, 350 and 50 give 400 in row 19.
        sprTrading_Sheet1.Cells(19, 6).Text = Val(sprTrading_Sheet1.Cells(17, 6).Value) + Val(sprTrading_Sheet1.Cells(18, 6).Value)

        sprTrading_Sheet1.Cells(26, 6).Text = Val(sprTrading_Sheet1.Cells(23, 6).Value) + Val(sprTrading_Sheet1.Cells(24, 6).Value) + Val(sprTrading_Sheet1.Cells(25, 6).Value)

        sprTrading_Sheet1.Cells(39, 6).Text = Val(sprTrading_Sheet1.Cells(28, 6).Value) + Val(sprTrading_Sheet1.Cells(29, 6).Value) + Val(sprTrading_Sheet1.Cells(30, 6).Value) + Val(sprTrading_Sheet1.Cells(31, 6).Value) + Val(sprTrading_Sheet1.Cells(32, 6).Value) + Val(sprTrading_Sheet1.Cells(33, 6).Value) + Val(sprTrading_Sheet1.Cells(34, 6).Value) + Val(sprTrading_Sheet1.Cells(35, 6).Value) + Val(sprTrading_Sheet1.Cells(36, 6).Value) + Val(sprTrading_Sheet1.Cells(37, 6).Value) + Val(sprTrading_Sheet1.Cells(38, 6).Value)

        ' Starts from row 19 and subtracts rows 20, 21, 26, 39 and 40, so every total above must
        ' already be written.
        sprTrading_Sheet1.Cells(41, 6).Text = Val(sprTrading_Sheet1.Cells(19, 6).Value) - Val(sprTrading_Sheet1.Cells(20, 6).Value) - Val(sprTrading_Sheet1.Cells(21, 6).Value) - Val(sprTrading_Sheet1.Cells(26, 6).Value) - Val(sprTrading_Sheet1.Cells(39, 6).Value) - Val(sprTrading_Sheet1.Cells(40, 6).Value)

        sprPLAccount_Sheet1.Cells(0, 6).Value = Val(sprTrading_Sheet1.Cells(41, 6).Value)
        ' The handler is called with Nothing for both arguments, so it must not read sender or e.
        sprPLAccount_Change(Nothing, Nothing)

    End Sub

End Class
