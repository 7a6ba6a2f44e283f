' Recomputes the derived rows of the asset grid each time a cell in it changes. Every figure sits
' in column 6 of sprBSAsset_Sheet1. Some rows are entered by the user, and the others are written
' here as differences or sums of entered rows. Lower-level subtotals are written first and later
' lines read them back through Value, so the order of the statements forms a dependency chain that
' ends in txtTotalAssets.
Imports BusinesMagic.BusinesRule
Imports BusinessMagic.DAL
Imports FarPoint.Win.Spread
Imports System.Math

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on any change to sprBSAsset and rebuilds all derived rows no matter which cell was
    ''' edited, so e is never consulted. Val takes the leading number from each cell's Value, so an
    ''' entry that does not start with a number counts as 0.
    ''' </summary>
    Private Sub sprBSAsset_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBSAsset.Change
        ' Net rows subtract deductions from a gross row: with row 2 = 1000, row 3 = 200 and row 4
        ' = 50, row 5 becomes 750. Results are stored as text through CStr.
        sprBSAsset_Sheet1.Cells(5, 6).Text = CStr(Val(sprBSAsset_Sheet1.Cells(2, 6).Value) - Val(sprBSAsset_Sheet1.Cells(3, 6).Value) - Val(sprBSAsset_Sheet1.Cells(4, 6).Value))
        sprBSAsset_Sheet1.Cells(11, 6).Text = CStr(Val(sprBSAsset_Sheet1.Cells(8, 6).Value) - Val(sprBSAsset_Sheet1.Cells(9, 6).Value) - Val(sprBSAsset_Sheet1.Cells(10, 6).Value))
        sprBSAsset_Sheet1.Cells(15, 6).Text = CStr(Val(sprBSAsset_Sheet1.Cells(13, 6).Value) - Val(sprBSAsset_Sheet1.Cells(14, 6).Value))
        sprBSAsset_Sheet1.Cells(20, 6).Text = CStr(Val(sprBSAsset_Sheet1.Cells(17, 6).Value) - Val(sprBSAsset_Sheet1.Cells(18, 6).Value) - Val(sprBSAsset_Sheet1.Cells(19, 6).Value))
        sprBSAsset_Sheet1.Cells(25, 6).Text = CStr(Val(sprBSAsset_Sheet1.Cells(23, 6).Value) - Val(sprBSAsset_Sheet1.Cells(24, 6).Value))
        sprBSAsset_Sheet1.Cells(31, 6).Text = CStr(Val(sprBSAsset_Sheet1.Cells(29, 6).Value) + Val(sprBSAsset_Sheet1.Cells(30, 6).Value))
        ' Row 38 includes row 31, so row 31 must be written on the line above before this sum
        ' reads it.
        sprBSAsset_Sheet1.Cells(38, 6).Text = CStr(Val(sprBSAsset_Sheet1.Cells(31, 6).Value) + Val(sprBSAsset_Sheet1.Cells(32, 6).Value) + Val(sprBSAsset_Sheet1.Cells(33, 6).Value) + Val(sprBSAsset_Sheet1.Cells(34, 6).Value) + Val(sprBSAsset_Sheet1.Cells(35, 6).Value) + Val(sprBSAsset_Sheet1.Cells(36, 6).Value) + Val(sprBSAsset_Sheet1.Cells(37, 6).Value))
        sprBSAsset_Sheet1.Cells(43, 6).Text = CStr(Val(sprBSAsset_Sheet1.Cells(40, 6).Value) + Val(sprBSAsset_Sheet1.Cells(41, 6).Value) + Val(sprBSAsset_Sheet1.Cells(42, 6).Value))
        sprBSAsset_Sheet1.Cells(48, 6).Text = CStr(Val(sprBSAsset_Sheet1.Cells(45, 6).Value) + Val(sprBSAsset_Sheet1.Cells(46, 6).Value) + Val(sprBSAsset_Sheet1.Cells(47, 6).Value))
        sprBSAsset_Sheet1.Cells(56, 6).Text = CStr(Val(sprBSAsset_Sheet1.Cells(54, 6).Value) + Val(sprBSAsset_Sheet1.Cells(55, 6).Value))
        sprBSAsset_Sheet1.Cells(62, 6).Text = CStr(Val(sprBSAsset_Sheet1.Cells(59, 6).Value) + Val(sprBSAsset_Sheet1.Cells(60, 6).Value) + Val(sprBSAsset_Sheet1.Cells(61, 6).Value))
        ' Row 64 totals the first section from the net and subtotal rows above, plus rows 6, 21
        ' and 57, which are taken as entered; every computed row it reads is filled earlier in
        ' this method.
        sprBSAsset_Sheet1.Cells(64, 6).Text = CStr(Val(sprBSAsset_Sheet1.Cells(5, 6).Value) + Val(sprBSAsset_Sheet1.Cells(6, 6).Value) + Val(sprBSAsset_Sheet1.Cells(11, 6).Value) + Val(sprBSAsset_Sheet1.Cells(15, 6).Value) + Val(sprBSAsset_Sheet1.Cells(20, 6).Value) + Val(sprBSAsset_Sheet1.Cells(21, 6).Value) + Val(sprBSAsset_Sheet1.Cells(25, 6).Value) + Val(sprBSAsset_Sheet1.Cells(38, 6).Value) + Val(sprBSAsset_Sheet1.Cells(43, 6).Value) + Val(sprBSAsset_Sheet1.Cells(48, 6).Value) + Val(sprBSAsset_Sheet1.Cells(56, 6).Value) + Val(sprBSAsset_Sheet1.Cells(57, 6).Value) + Val(sprBSAsset_Sheet1.Cells(62, 6).Value))
        sprBSAsset_Sheet1.Cells(74, 6).Text = CStr(Val(sprBSAsset_Sheet1.Cells(67, 6).Value) + Val(sprBSAsset_Sheet1.Cells(68, 6).Value) + Val(sprBSAsset_Sheet1.Cells(69, 6).Value) + Val(sprBSAsset_Sheet1.Cells(70, 6).Value) + Val(sprBSAsset_Sheet1.Cells(71, 6).Value) + Val(sprBSAsset_Sheet1.Cells(72, 6).Value) + Val(sprBSAsset_Sheet1.Cells(73, 6).Value))
        sprBSAsset_Sheet1.Cells(80, 6).Text = CStr(Val(sprBSAsset_Sheet1.Cells(78, 6).Value) + Val(sprBSAsset_Sheet1.Cells(79, 6).Value))
        ' Row 87 reads row 80, which is written on the line above; this is the same chaining as
        ' rows 31 and 38.
        sprBSAsset_Sheet1.Cells(87, 6).Text = CStr(Val(sprBSAsset_Sheet1.Cells(80, 6).Value) + Val(sprBSAsset_Sheet1.Cells(81, 6).Value) + Val(sprBSAsset_Sheet1.Cells(82, 6).Value) + Val(sprBSAsset_Sheet1.Cells(83, 6).Value) + Val(sprBSAsset_Sheet1.Cells(84, 6).Value) + Val(sprBSAsset_Sheet1.Cells(85, 6).Value) + Val(sprBSAsset_Sheet1.Cells(86, 6).Value))
        sprBSAsset_Sheet1.Cells(92, 6).Text = CStr(Val(sprBSAsset_Sheet1.Cells(89, 6).Value) + Val(sprBSAsset_Sheet1.Cells(90, 6).Value) + Val(sprBSAsset_Sheet1.Cells(91, 6).Value))
        sprBSAsset_Sheet1.Cells(98, 6).Text = CStr(Val(sprBSAsset_Sheet1.Cells(94, 6).Value) + Val(sprBSAsset_Sheet1.Cells(95, 6).Value) + Val(sprBSAsset_Sheet1.Cells(96, 6).Value) + Val(sprBSAsset_Sheet1.Cells(97, 6).Value))
        sprBSAsset_Sheet1.Cells(104, 6).Text = CStr(Val(sprBSAsset_Sheet1.Cells(101, 6).Value) + Val(sprBSAsset_Sheet1.Cells(102, 6).Value) + Val(sprBSAsset_Sheet1.Cells(103, 6).Value))
        ' Row 110 needs rows 87, 92, 98 and 104 already written; rows 99 and 109 are read as
        ' entered.
        sprBSAsset_Sheet1.Cells(110, 6).Text = CStr(Val(sprBSAsset_Sheet1.Cells(104, 6).Value) + Val(sprBSAsset_Sheet1.Cells(99, 6).Value) + Val(sprBSAsset_Sheet1.Cells(98, 6).Value) + Val(sprBSAsset_Sheet1.Cells(92, 6).Value) + Val(sprBSAsset_Sheet1.Cells(87, 6).Value) + Val(sprBSAsset_Sheet1.Cells(109, 6).Value))
        sprBSAsset_Sheet1.Cells(115, 6).Text = CStr(Val(sprBSAsset_Sheet1.Cells(113, 6).Value) + Val(sprBSAsset_Sheet1.Cells(114, 6).Value))
        ' Row 116 combines the second section's computed totals, rows 74, 110 and 115, with row
        ' 111 as entered.
        sprBSAsset_Sheet1.Cells(116, 6).Text = CStr(Val(sprBSAsset_Sheet1.Cells(74, 6).Value) + Val(sprBSAsset_Sheet1.Cells(110, 6).Value) + Val(sprBSAsset_Sheet1.Cells(111, 6).Value) + Val(sprBSAsset_Sheet1.Cells(115, 6).Value))
        ' The grand total adds the two section totals; placing this above the lines that write
        ' rows 64 or 116 would show the values left from the previous change.
        txtTotalAssets.Text = CStr(Val(sprBSAsset_Sheet1.Cells(64, 6).Value) + Val(sprBSAsset_Sheet1.Cells(116, 6).Value))
    End Sub
End Class
