' Recomputes the derived columns of every filled row in the sprDepChart_Sheet1 depreciation grid
' from that row's input columns and rate: opening balance, additions, total block, depreciation,
' balance sheet depreciation, closing balance and carry-forward values. All state lives in grid
' cells addressed by fixed column indices, so later steps read values that earlier steps of the
' same row have just written, and the order of the steps matters. The checkbox in column 12 and
' the sign of column 11 choose which depreciation path a row takes. ChkRoundoff then decides
' whether the row is rounded to whole units and its totals rebuilt from the rounded values.
Imports System.Security.Permissions
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports FarPoint.Win.Spread.DrawingSpace
Imports FarPoint
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The intRow argument is never read, because the For loop reassigns it, so every call
    ''' recalculates all rows. Cells are read through Val, so blank or non-numeric cells count as 0.
    ''' </summary>
    Sub DepreciationCalculationRefresh(ByVal intRow As Integer)
        Dim dblOpeningBalance As Double
        Dim dblDisposalAssetsCost As Double
        Dim btnSalesCapitalProfitAmount As Double
        Dim intSalesEqualCompareValue As Double
        ' Rows past the last non-empty row are not touched, and an empty sheet makes the loop run
        ' zero times.
        For intRow = 0 To sprDepChart_Sheet1.NonEmptyRowCount - 1
            ' Column 8 is written first because the opening-balance and total formulas below
            ' subtract it.
            sprDepChart_Sheet1.Cells(intRow, 8).Value = Val(sprDepChart_Sheet1.Cells(intRow, 6).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 7).Value)

            'Opening balance
            dblOpeningBalance = Val(sprDepChart_Sheet1.Cells(intRow, 3).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 4).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 5).Value) - Val(sprDepChart_Sheet1.Cells(intRow, 8).Value)
            ' Column 9 is set only when the whole block (3+4+5-8) is positive, and it is then
            ' clamped at zero. Example: c3=100000, c4=20000, c5=0, c6=5000, c7=0 gives c8=5000 and
            ' a block of 115000, so c9 = 100000+20000-5000 = 115000.
            If dblOpeningBalance > 0 Then
                dblOpeningBalance = Val(sprDepChart_Sheet1.Cells(intRow, 3).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 4).Value) - Val(sprDepChart_Sheet1.Cells(intRow, 6).Value)
                If dblOpeningBalance < 0 Then
                    dblOpeningBalance = 0
                End If
            Else
                dblOpeningBalance = 0
            End If
            sprDepChart_Sheet1.Cells(intRow, 9).Value = dblOpeningBalance

            'Addation in Block 
            dblOpeningBalance = Val(sprDepChart_Sheet1.Cells(intRow, 3).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 4).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 5).Value) - Val(sprDepChart_Sheet1.Cells(intRow, 8).Value)


            'Depreciation Calculation for Sales Asset
            dblDisposalAssetsCost = Val(sprDepChart_Sheet1.Cells(intRow, 5).Value) - Val(sprDepChart_Sheet1.Cells(intRow, 7).Value)
            btnSalesCapitalProfitAmount = IIf(dblDisposalAssetsCost > dblOpeningBalance, dblOpeningBalance, dblDisposalAssetsCost)

            If dblOpeningBalance > 0 Then
                dblOpeningBalance = IIf(dblDisposalAssetsCost < 0, 0, btnSalesCapitalProfitAmount)

            Else
                dblOpeningBalance = 0
            End If
            sprDepChart_Sheet1.Cells(intRow, 10).Value = dblOpeningBalance

            'Total Depreciated Value
            sprDepChart_Sheet1.Cells(intRow, 11).Value = Val(sprDepChart_Sheet1.Cells(intRow, 9).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 10).Value)
            ' The row's cell note carries a deemed short-term capital gain message only while
            ' column 11 is negative, and the note is cleared otherwise.
            If Val(sprDepChart_Sheet1.Cells(intRow, 11).Value) < 0 Then
                sprDepChart_Sheet1.Cells(intRow, 11).Note = -(Val(sprDepChart_Sheet1.Cells(intRow, 11).Value)).ToString + "/- Deemed Short Term Capital Gain on depreciable assets u/s 50"
            Else
                sprDepChart_Sheet1.Cells(intRow, 11).Note = ""
            End If

            'Depreciation in Block
            btnSalesCapitalProfitAmount = Val(sprDepChart_Sheet1.Cells(intRow, 13).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 14).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 16).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 17).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 18).Value)
            ' This pass uses the column 13 and 14 values left from the previous refresh. The
            ' branches below recompute them, but the final Else keeps these figures. The total is
            ' floored at zero.
            sprDepChart_Sheet1.Cells(intRow, 19).Value = IIf(btnSalesCapitalProfitAmount >= 0, btnSalesCapitalProfitAmount, 0)
            sprDepChart_Sheet1.Cells(intRow, 21).Value = Val(sprDepChart_Sheet1.Cells(intRow, 19).Value) - Val(sprDepChart_Sheet1.Cells(intRow, 20).Value)
            Dim bolCheckBoxStatus As Boolean
            Dim dblDepreciationBalance As Double
            ' The checkbox state and the column 11 sign together choose one of the three paths
            ' below.
            If sprDepChart_Sheet1.Cells(intRow, 12).Value = False Then
                bolCheckBoxStatus = False
            Else
                bolCheckBoxStatus = True
            End If
            dblDepreciationBalance = Val(sprDepChart_Sheet1.Cells(intRow, 11).Value)
            ' On a checked row with a positive block, column 13 gets the full rate (c2 percent) on
            ' c9, and column 14 gets half the rate on the smaller of c11 and c10. Example: c2=15,
            ' c9=100000, c10=40000, c11=140000 gives c13=15000 and c14=40000*0.15/2=3000.
            If bolCheckBoxStatus = True And dblDepreciationBalance > 0 Then
                sprDepChart_Sheet1.Cells(intRow, 24).Value = 0
                sprDepChart_Sheet1.Cells(intRow, 13).Value = Val(sprDepChart_Sheet1.Cells(intRow, 9).Value) * (Val(sprDepChart_Sheet1.Cells(intRow, 2).Value) / 100)
                If Val(sprDepChart_Sheet1.Cells(intRow, 11).Value) < Val(sprDepChart_Sheet1.Cells(intRow, 10).Value) Then
                    sprDepChart_Sheet1.Cells(intRow, 14).Value = Val(sprDepChart_Sheet1.Cells(intRow, 11).Value) * Val(Val(sprDepChart_Sheet1.Cells(intRow, 2).Value) / 100) / 2
                Else

                    sprDepChart_Sheet1.Cells(intRow, 14).Value = Val(sprDepChart_Sheet1.Cells(intRow, 10).Value) * Val(Val(sprDepChart_Sheet1.Cells(intRow, 2).Value) / 100) / 2
                End If


                'Total Depreciation Value
                btnSalesCapitalProfitAmount = Val(sprDepChart_Sheet1.Cells(intRow, 13).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 14).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 16).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 17).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 18).Value)
                sprDepChart_Sheet1.Cells(intRow, 19).Value = IIf(btnSalesCapitalProfitAmount >= 0, btnSalesCapitalProfitAmount, 0)

                'Balance Sheet Depreciation
                sprDepChart_Sheet1.Cells(intRow, 21).Value = Val(sprDepChart_Sheet1.Cells(intRow, 19).Value) - Val(sprDepChart_Sheet1.Cells(intRow, 20).Value)

            ElseIf (bolCheckBoxStatus = False And dblDepreciationBalance > 0) Or (bolCheckBoxStatus = True And dblDepreciationBalance = 0) Or (bolCheckBoxStatus = False And dblDepreciationBalance = 0) Then
                ' This path covers unchecked rows and rows whose column 11 is zero. Column 24
                ' becomes c8 minus (c3+c22+c4+c5). Example: c8=5000, c3=100000, c22=0, c4=20000,
                ' c5=0 gives -115000.
                sprDepChart_Sheet1.Cells(intRow, 24).Value = Val(sprDepChart_Sheet1.Cells(intRow, 8).Value) - Val(Val(sprDepChart_Sheet1.Cells(intRow, 3).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 22).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 4).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 5).Value))
                sprDepChart_Sheet1.Cells(intRow, 13).Value = Val(sprDepChart_Sheet1.Cells(intRow, 9).Value) * (Val(sprDepChart_Sheet1.Cells(intRow, 2).Value) / 100)
                sprDepChart_Sheet1.Cells(intRow, 14).Value = Val(sprDepChart_Sheet1.Cells(intRow, 10).Value) * Val(Val(sprDepChart_Sheet1.Cells(intRow, 2).Value) / 100) / 2
                ' Any positive rate-based amount is zeroed, so this path keeps only zero or
                ' negative values in columns 13 and 14 before totalling.
                If sprDepChart_Sheet1.Cells(intRow, 13).Value > 0 Then
                    sprDepChart_Sheet1.Cells(intRow, 13).Value = 0
                End If

                If sprDepChart_Sheet1.Cells(intRow, 14).Value > 0 Then
                    sprDepChart_Sheet1.Cells(intRow, 14).Value = 0
                End If
                'Total Depreciation Value
                btnSalesCapitalProfitAmount = Val(sprDepChart_Sheet1.Cells(intRow, 13).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 14).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 16).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 17).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 18).Value)
                sprDepChart_Sheet1.Cells(intRow, 19).Value = IIf(btnSalesCapitalProfitAmount >= 0, btnSalesCapitalProfitAmount, 0)

                'Balance Sheet Depreciation
                sprDepChart_Sheet1.Cells(intRow, 21).Value = Val(sprDepChart_Sheet1.Cells(intRow, 19).Value) - Val(sprDepChart_Sheet1.Cells(intRow, 20).Value)

                'Total Depreciations Gross Value Carry Forward As Deemed Depreciations .. For Eample : Office Equipment 
                sprDepChart_Sheet1.Cells(intRow, 23).Value = 0

            Else
                ' This branch is reached only when column 11 is negative. Columns 19 and 21 keep
                ' the values computed before the If.
                sprDepChart_Sheet1.Cells(intRow, 13).Value = 0
                sprDepChart_Sheet1.Cells(intRow, 14).Value = 0
                sprDepChart_Sheet1.Cells(intRow, 24).Value = 0

            End If

            'Closing Balance Ledger
            dblOpeningBalance = Val(sprDepChart_Sheet1.Cells(intRow, 3).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 4).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 5).Value) - Val(sprDepChart_Sheet1.Cells(intRow, 8).Value) - Val(sprDepChart_Sheet1.Cells(intRow, 19).Value)
            ' The closing balance is the block less total depreciation, floored at zero. It is
            ' also forced to zero when c9+c10 minus column 21 is negative. Example: a block of
            ' 135000 and c19=18000 with c20=0 gives 117000.
            If dblOpeningBalance > 0 Then
                If Val(sprDepChart_Sheet1.Cells(intRow, 9).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 10).Value) - Val(sprDepChart_Sheet1.Cells(intRow, 21).Value) < 0 Then
                    dblOpeningBalance = 0
                End If
            Else
                dblOpeningBalance = 0
            End If
            ' Only checked rows store the closing balance in column 23. The second path wrote 0
            ' there, and the third path leaves the column as it was.
            If bolCheckBoxStatus = True Then
                sprDepChart_Sheet1.Cells(intRow, 23).Value = dblOpeningBalance
            End If

            ' Rounding uses AwayFromZero, so 2.5 becomes 3 and -2.5 becomes -3. The checkbox
            ' column and columns 15, 22 and 25 are left unrounded.
            If ChkRoundoff.Checked = True Then

                'Roundoff Changes Here Proccess
                sprDepChart_Sheet1.Cells(intRow, 3).Value = System.Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, 3).Value), 0, MidpointRounding.AwayFromZero)
                sprDepChart_Sheet1.Cells(intRow, 4).Value = System.Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, 4).Value), 0, MidpointRounding.AwayFromZero)
                sprDepChart_Sheet1.Cells(intRow, 5).Value = System.Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, 5).Value), 0, MidpointRounding.AwayFromZero)
                sprDepChart_Sheet1.Cells(intRow, 6).Value = System.Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, 6).Value), 0, MidpointRounding.AwayFromZero)
                sprDepChart_Sheet1.Cells(intRow, 7).Value = System.Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, 7).Value), 0, MidpointRounding.AwayFromZero)
                sprDepChart_Sheet1.Cells(intRow, 8).Value = System.Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, 8).Value), 0, MidpointRounding.AwayFromZero)
                sprDepChart_Sheet1.Cells(intRow, 9).Value = System.Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, 9).Value), 0, MidpointRounding.AwayFromZero)
                sprDepChart_Sheet1.Cells(intRow, 10).Value = System.Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, 10).Value), 0, MidpointRounding.AwayFromZero)
                sprDepChart_Sheet1.Cells(intRow, 11).Value = System.Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, 11).Value), 0, MidpointRounding.AwayFromZero)
                sprDepChart_Sheet1.Cells(intRow, 13).Value = System.Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, 13).Value), 0, MidpointRounding.AwayFromZero)
                sprDepChart_Sheet1.Cells(intRow, 14).Value = System.Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, 14).Value), 0, MidpointRounding.AwayFromZero)
                sprDepChart_Sheet1.Cells(intRow, 16).Value = System.Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, 16).Value), 0, MidpointRounding.AwayFromZero)
                sprDepChart_Sheet1.Cells(intRow, 17).Value = System.Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, 17).Value), 0, MidpointRounding.AwayFromZero)
                sprDepChart_Sheet1.Cells(intRow, 18).Value = System.Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, 18).Value), 0, MidpointRounding.AwayFromZero)

                ' The totals are rebuilt from the rounded parts so that columns 19 and 21 equal
                ' the sums of the whole-unit figures rather than the rounded unrounded totals.
                btnSalesCapitalProfitAmount = Val(sprDepChart_Sheet1.Cells(intRow, 13).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 14).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 16).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 17).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 18).Value)
                sprDepChart_Sheet1.Cells(intRow, 19).Value = IIf(btnSalesCapitalProfitAmount >= 0, btnSalesCapitalProfitAmount, 0)
                sprDepChart_Sheet1.Cells(intRow, 19).Value = System.Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, 19).Value), 0, MidpointRounding.AwayFromZero)
                sprDepChart_Sheet1.Cells(intRow, 20).Value = System.Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, 20).Value), 0, MidpointRounding.AwayFromZero)

                ' Column 21 is taken from the already rounded columns 19 and 20, and the rounding
                ' after it keeps it whole.
                sprDepChart_Sheet1.Cells(intRow, 21).Value = Val(sprDepChart_Sheet1.Cells(intRow, 19).Value) - Val(sprDepChart_Sheet1.Cells(intRow, 20).Value)
                sprDepChart_Sheet1.Cells(intRow, 21).Value = System.Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, 21).Value), 0, MidpointRounding.AwayFromZero)

                'Closing Balance Ledger
                dblOpeningBalance = Val(sprDepChart_Sheet1.Cells(intRow, 3).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 4).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 5).Value) - Val(sprDepChart_Sheet1.Cells(intRow, 8).Value) - Val(sprDepChart_Sheet1.Cells(intRow, 19).Value)
                ' The closing balance is repeated with the rounded columns, using the same zero
                ' floors as the unrounded pass.
                If dblOpeningBalance > 0 Then
                    If Val(sprDepChart_Sheet1.Cells(intRow, 9).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 10).Value) - Val(sprDepChart_Sheet1.Cells(intRow, 21).Value) < 0 Then
                        dblOpeningBalance = 0
                    End If
                Else
                    dblOpeningBalance = 0
                End If
                If bolCheckBoxStatus = True Then
                    sprDepChart_Sheet1.Cells(intRow, 23).Value = dblOpeningBalance
                End If
                ' This rounding applies to every row, including unchecked rows whose column 23 was
                ' not rewritten here.
                sprDepChart_Sheet1.Cells(intRow, 23).Value = System.Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, 23).Value), 0, MidpointRounding.AwayFromZero)

                'Total Depreciations Gross Value Carry Forward As Deemed Depreciations .. For Eample : Office Equipment 
                If (bolCheckBoxStatus = False And dblDepreciationBalance > 0) Or (bolCheckBoxStatus = True And dblDepreciationBalance = 0) Or (bolCheckBoxStatus = False And dblDepreciationBalance = 0) Then
                    ' Column 24 is recomputed from the rounded inputs only for the rows that took
                    ' the second path. Rows on the other paths keep the 0 written earlier.
                    sprDepChart_Sheet1.Cells(intRow, 24).Value = Val(sprDepChart_Sheet1.Cells(intRow, 8).Value) - Val(Val(sprDepChart_Sheet1.Cells(intRow, 3).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 22).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 4).Value) + Val(sprDepChart_Sheet1.Cells(intRow, 5).Value))
                End If
                sprDepChart_Sheet1.Cells(intRow, 24).Value = System.Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, 24).Value), 0, MidpointRounding.AwayFromZero)

                ' Column 26 is not calculated in this method. It is only rounded in place when
                ' rounding is on.
                sprDepChart_Sheet1.Cells(intRow, 26).Value = System.Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, 26).Value), 0, MidpointRounding.AwayFromZero)
            End If
        Next

    End Sub

    ''' <summary>
    ''' The panel's Paint event is handled without drawing anything, so the panel keeps its default
    ''' painting.
    ''' </summary>
    Private Sub pnlDepreciation1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlDepreciation1.Paint

    End Sub
End Class
