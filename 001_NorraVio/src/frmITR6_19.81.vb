' Recalculates the Ind AS profit and loss totals in column 5 of the trading grid whenever one of
' its cells changes. It then copies the final total into row 0 of the sprIndPL grid and reruns
' that grid's change handler so its totals follow. Each total is rebuilt from Val of the source
' cells, so blank or non-numeric cells count as zero.
Option Strict Off
Option Explicit On
Imports BL
Imports DL
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    'PL of Ind AS
    Private Sub spr_Trading_Ind_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr_Trading_Ind.Change
        'Addition of Sales + Other ind as income
        spr_Trading_Ind_Sheet1.Cells(5, 5).Text = Val(spr_Trading_Ind_Sheet1.Cells(2, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(3, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(4, 5).Value)

        'Additions
        spr_Trading_Ind_Sheet1.Cells(16, 5).Text = Val(spr_Trading_Ind_Sheet1.Cells(8, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(9, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(10, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(11, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(12, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(13, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(14, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(15, 5).Value)

        ' Row 17 adds rows 5, 6 and 16, so rows 5 and 16 must be recomputed above first or stale
        ' totals would flow in.
        spr_Trading_Ind_Sheet1.Cells(17, 5).Text = Val(spr_Trading_Ind_Sheet1.Cells(5, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(6, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(16, 5).Value)

        ' Row 19 depends on row 17 just written, so this step must stay after it.
        spr_Trading_Ind_Sheet1.Cells(19, 5).Text = Val(spr_Trading_Ind_Sheet1.Cells(17, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(18, 5).Value)

        ' Rows 23 to 25 feed only row 26, which row 41 subtracts below.
        spr_Trading_Ind_Sheet1.Cells(26, 5).Text = Val(spr_Trading_Ind_Sheet1.Cells(23, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(24, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(25, 5).Value)

        'Exceptional
        spr_Trading_Ind_Sheet1.Cells(39, 5).Text = Val(spr_Trading_Ind_Sheet1.Cells(28, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(29, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(30, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(31, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(32, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(33, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(34, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(35, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(36, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(37, 5).Value) + Val(spr_Trading_Ind_Sheet1.Cells(38, 5).Value)

        ' Row 41 is row 19 minus rows 20, 21, 26, 39 and 40. For example, 1000 − 100 − 50 − 200 −
        ' 30 − 20 gives 600.
        spr_Trading_Ind_Sheet1.Cells(41, 5).Text = Val(spr_Trading_Ind_Sheet1.Cells(19, 5).Value) - Val(spr_Trading_Ind_Sheet1.Cells(20, 5).Value) - Val(spr_Trading_Ind_Sheet1.Cells(21, 5).Value) - Val(spr_Trading_Ind_Sheet1.Cells(26, 5).Value) - Val(spr_Trading_Ind_Sheet1.Cells(39, 5).Value) - Val(spr_Trading_Ind_Sheet1.Cells(40, 5).Value)
        'Row No 41 total is to be taken in row No 0 of first sheet
        sprIndPL_Sheet1.Cells(0, 5).Value = Val(spr_Trading_Ind_Sheet1.Cells(41, 5).Value)
        ' Passes Nothing for both sender and event args, so the sprIndPL totals rerun without a
        ' real edit event.
        sprIndPL_Change(Nothing, Nothing)
    End Sub

End Class
