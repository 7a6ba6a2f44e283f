' Recalculates a schedule grid's derived totals whenever any of its cells changes, reading and
' writing column 5 of the sheet's rows. Subtotals are computed top-down, so later rows depend on
' earlier results in the same pass. The computed total from row 108 is then handed to BPSetOff,
' and the current-year set-off handler is re-run so dependent grids pick up the new figures. Each
' cell is read through Val, so blank or non-numeric cells count as zero.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.Office.Interop
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows 9–19 are overwritten on every change with the values of rows 89–99, so direct edits to
    ''' rows 9–19 never persist.
    ''' </summary>
    Private Sub sprSchBP_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchBP.Change
        With sprSchBP_Sheet1
            .Cells(9, 5).Value = Val(.Cells(89, 5).Value)
            .Cells(10, 5).Value = Val(.Cells(90, 5).Value)
            .Cells(11, 5).Value = Val(.Cells(91, 5).Value)
            .Cells(12, 5).Value = Val(.Cells(92, 5).Value)
            .Cells(13, 5).Value = Val(.Cells(93, 5).Value)
            .Cells(14, 5).Value = Val(.Cells(94, 5).Value)
            .Cells(15, 5).Value = Val(.Cells(95, 5).Value)
            .Cells(16, 5).Value = Val(.Cells(96, 5).Value)
            .Cells(17, 5).Value = Val(.Cells(97, 5).Value)
            .Cells(18, 5).Value = Val(.Cells(98, 5).Value)
            .Cells(19, 5).Value = Val(.Cells(99, 5).Value)

            ' Row 20 sums the mirrored rows 9–19, so it must come after the copies above.
            .Cells(20, 5).Value = Val(.Cells(9, 5).Value) + Val(.Cells(10, 5).Value) + Val(.Cells(11, 5).Value) + Val(.Cells(12, 5).Value) + Val(.Cells(13, 5).Value) + Val(.Cells(14, 5).Value) + Val(.Cells(15, 5).Value) + Val(.Cells(16, 5).Value) + Val(.Cells(17, 5).Value) + Val(.Cells(18, 5).Value) + Val(.Cells(19, 5).Value)
            .Cells(27, 5).Value = Val(.Cells(22, 5).Value) + Val(.Cells(23, 5).Value) + Val(.Cells(24, 5).Value) + Val(.Cells(25, 5).Value) + Val(.Cells(26, 5).Value)
            .Cells(32, 5).Value = Val(.Cells(29, 5).Value) + Val(.Cells(30, 5).Value) + Val(.Cells(31, 5).Value)
            ' Row 33 is row 1 less rows 2–8, 21 and the subtotals in rows 20, 27 and 32, which is
            ' why those are computed first. For example, row 1 = 1000 and row 20 = 300 with the
            ' rest zero gives 700.
            .Cells(33, 5).Value = Val(.Cells(1, 5).Value) - Val(.Cells(2, 5).Value) - Val(.Cells(3, 5).Value) - Val(.Cells(4, 5).Value) - Val(.Cells(5, 5).Value) - Val(.Cells(6, 5).Value) - Val(.Cells(7, 5).Value) - Val(.Cells(8, 5).Value) - Val(.Cells(20, 5).Value) - Val(.Cells(21, 5).Value) - Val(.Cells(27, 5).Value) - Val(.Cells(32, 5).Value)
            .Cells(41, 5).Value = Val(.Cells(34, 5).Value) + Val(.Cells(35, 5).Value) + Val(.Cells(36, 5).Value) + Val(.Cells(37, 5).Value) + Val(.Cells(38, 5).Value) + Val(.Cells(39, 5).Value) + Val(.Cells(40, 5).Value)
            .Cells(42, 5).Value = Val(.Cells(33, 5).Value) + Val(.Cells(41, 5).Value)
            .Cells(47, 5).Value = Val(.Cells(45, 5).Value) + Val(.Cells(46, 5).Value)

            ' Row 48 combines the result in row 42 with row 43 and deducts the pair subtotal in
            ' row 47.
            .Cells(48, 5).Value = Val(.Cells(42, 5).Value) + Val(.Cells(43, 5).Value) - Val(.Cells(47, 5).Value)
            .Cells(68, 5).Value = Val(.Cells(56, 5).Value) + Val(.Cells(57, 5).Value) + Val(.Cells(58, 5).Value) + Val(.Cells(59, 5).Value) + Val(.Cells(60, 5).Value) + Val(.Cells(61, 5).Value) + Val(.Cells(62, 5).Value) + Val(.Cells(63, 5).Value) + Val(.Cells(64, 5).Value) + Val(.Cells(65, 5).Value) + Val(.Cells(66, 5).Value) + Val(.Cells(67, 5).Value)
            .Cells(76, 5).Value = Val(.Cells(71, 5).Value) + Val(.Cells(72, 5).Value) + Val(.Cells(73, 5).Value) + Val(.Cells(74, 5).Value) + Val(.Cells(75, 5).Value)
            ' Row 78 takes in the subtotals from rows 68 and 76 computed just above, along with
            ' the raw rows around them.
            .Cells(78, 5).Value = Val(.Cells(49, 5).Value) + Val(.Cells(50, 5).Value) + Val(.Cells(51, 5).Value) + Val(.Cells(52, 5).Value) + Val(.Cells(53, 5).Value) + Val(.Cells(54, 5).Value) + Val(.Cells(55, 5).Value) + Val(.Cells(68, 5).Value) + Val(.Cells(69, 5).Value) + Val(.Cells(70, 5).Value) + Val(.Cells(76, 5).Value) + Val(.Cells(77, 5).Value)
            .Cells(86, 5).Value = Val(.Cells(79, 5).Value) + Val(.Cells(80, 5).Value) + Val(.Cells(81, 5).Value) + Val(.Cells(82, 5).Value) + Val(.Cells(83, 5).Value) + Val(.Cells(84, 5).Value) + Val(.Cells(85, 5).Value)

            ' Row 87 is row 48 plus row 78 minus row 86.
            .Cells(87, 5).Value = Val(.Cells(48, 5).Value) + Val(.Cells(78, 5).Value) - Val(.Cells(86, 5).Value)
            ' Row 100 sums rows 89–99 directly, giving the same value as row 20.
            .Cells(100, 5).Value = Val(.Cells(89, 5).Value) + Val(.Cells(90, 5).Value) + Val(.Cells(91, 5).Value) + Val(.Cells(92, 5).Value) + Val(.Cells(93, 5).Value) + Val(.Cells(94, 5).Value) + Val(.Cells(95, 5).Value) + Val(.Cells(96, 5).Value) + Val(.Cells(97, 5).Value) + Val(.Cells(98, 5).Value) + Val(.Cells(99, 5).Value)
            .Cells(101, 5).Value = Val(.Cells(87, 5).Value) + Val(.Cells(100, 5).Value)
            ' Row 107 mirrors row 101 so that it enters the row 108 total below.
            .Cells(107, 5).Value = Val(.Cells(101, 5).Value)

            .Cells(108, 5).Value = Val(.Cells(102, 5).Value) + Val(.Cells(103, 5).Value) + Val(.Cells(104, 5).Value) + Val(.Cells(105, 5).Value) + Val(.Cells(106, 5).Value) + Val(.Cells(107, 5).Value)
            ' Row 109 is floored at zero on the next line. For example, row 27 = 500 and rows
            ' 104–106 totalling 800 give −300, which is stored as 0.
            .Cells(109, 5).Value = Val(.Cells(27, 5).Value) - Val(.Cells(104, 5).Value) - Val(.Cells(105, 5).Value) - Val(.Cells(106, 5).Value)
            If Val(.Cells(109, 5).Value) < 0 Then .Cells(109, 5).Value = 0
            .Cells(114, 5).Value = Val(.Cells(111, 5).Value) + Val(.Cells(112, 5).Value) - Val(.Cells(113, 5).Value)
            .Cells(119, 5).Value = Val(.Cells(116, 5).Value) + Val(.Cells(117, 5).Value) - Val(.Cells(118, 5).Value)
            .Cells(121, 5).Value = Val(.Cells(119, 5).Value) - Val(.Cells(120, 5).Value)
        End With
        ' Row 108 is added as is, while rows 114 and 121 count only when non-negative. For
        ' example, 1000, −200 and 50 give 1050.
        txtNetTotalFromBP.Text = Val(sprSchBP_Sheet1.Cells(108, 5).Value) + IIf(Val(sprSchBP_Sheet1.Cells(114, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(114, 5).Value)) + IIf(Val(sprSchBP_Sheet1.Cells(121, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(121, 5).Value))
        ' Passes the cell's raw Value rather than its Val result.
        Call BPSetOff(sprSchBP_Sheet1.Cells(108, 5).Value)
        ' Calls the other grid's handler directly with a constructed event for row 0, column 0, so
        ' its set-off recalculates against the totals just written.
        Call sprCurrYearSetoff_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprCurrYearSetoff), 0, 0))
    End Sub

    ''' <summary>
    ''' An edit to the set-off grid re-runs BPSetOff with the current row 108 total without
    ''' recomputing the schedule's subtotals.
    ''' </summary>
    Private Sub sprBPSetOff_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBPSetOff.Change
        Call BPSetOff(sprSchBP_Sheet1.Cells(108, 5).Value)
    End Sub
End Class
