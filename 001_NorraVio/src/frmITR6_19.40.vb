' Event handlers on the form that keep the spreadsheet-style schedules recalculated while the user
' edits them. Any edit on the BP sheet recomputes every derived row of column 5 in dependency
' order, mirrors rows 7 and 8 into two text boxes, and then hands row 98 to BPSetOff. Edits on the
' set-off grid call BPSetOff again, but with row 105 of the BP sheet. Edits on the DPM grid may
' run DPMCalculation for the edited column, and always end with Cal_DEP_DCG.
Imports FarPoint.Win.Spread

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

#Region "Event - Schedule BP"
    ''' <summary>
    ''' Only column 5 holds amounts. Each cell goes through Val, so an empty or non-numeric cell
    ''' counts as 0 and text like "12abc" counts as 12. The steps must stay in this order because
    ''' later rows read totals written earlier in this handler: 18, 25 and 30 feed 31, then 31 and
    ''' 39 feed 40, and so on down to 118.
    ''' </summary>
    Private Sub sprSchBP_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchBP.Change
        ' Row 18 is the subtotal of rows 9 to 17.
        sprSchBP_Sheet1.Cells(18, 5).Value = Val(sprSchBP_Sheet1.Cells(9, 5).Value) + Val(sprSchBP_Sheet1.Cells(10, 5).Value) + Val(sprSchBP_Sheet1.Cells(11, 5).Value) + Val(sprSchBP_Sheet1.Cells(12, 5).Value) + Val(sprSchBP_Sheet1.Cells(13, 5).Value) + Val(sprSchBP_Sheet1.Cells(14, 5).Value) + Val(sprSchBP_Sheet1.Cells(15, 5).Value) + Val(sprSchBP_Sheet1.Cells(16, 5).Value) + Val(sprSchBP_Sheet1.Cells(17, 5).Value)
        sprSchBP_Sheet1.Cells(25, 5).Value = Val(sprSchBP_Sheet1.Cells(20, 5).Value) + Val(sprSchBP_Sheet1.Cells(21, 5).Value) + Val(sprSchBP_Sheet1.Cells(22, 5).Value) + Val(sprSchBP_Sheet1.Cells(23, 5).Value) + Val(sprSchBP_Sheet1.Cells(24, 5).Value)
        sprSchBP_Sheet1.Cells(30, 5).Value = Val(sprSchBP_Sheet1.Cells(27, 5).Value) + Val(sprSchBP_Sheet1.Cells(28, 5).Value) + Val(sprSchBP_Sheet1.Cells(29, 5).Value)
        ' Row 31 starts from row 1 and subtracts rows 2 to 8, the subtotals 18, 25 and 30 just
        ' written, and row 19. For example, row 1 = 1000, row 18 = 200 and row 25 = 100 with the
        ' rest empty gives 1000 - 200 - 100 = 700.
        sprSchBP_Sheet1.Cells(31, 5).Value = Val(sprSchBP_Sheet1.Cells(1, 5).Value) - Val(sprSchBP_Sheet1.Cells(2, 5).Value) - Val(sprSchBP_Sheet1.Cells(3, 5).Value) - Val(sprSchBP_Sheet1.Cells(4, 5).Value) - Val(sprSchBP_Sheet1.Cells(5, 5).Value) - Val(sprSchBP_Sheet1.Cells(6, 5).Value) - Val(sprSchBP_Sheet1.Cells(7, 5).Value) - Val(sprSchBP_Sheet1.Cells(8, 5).Value) - Val(sprSchBP_Sheet1.Cells(18, 5).Value) - Val(sprSchBP_Sheet1.Cells(19, 5).Value) - Val(sprSchBP_Sheet1.Cells(25, 5).Value) - Val(sprSchBP_Sheet1.Cells(30, 5).Value)

        sprSchBP_Sheet1.Cells(39, 5).Value = Val(sprSchBP_Sheet1.Cells(32, 5).Value) + Val(sprSchBP_Sheet1.Cells(33, 5).Value) + Val(sprSchBP_Sheet1.Cells(34, 5).Value) + Val(sprSchBP_Sheet1.Cells(35, 5).Value) + Val(sprSchBP_Sheet1.Cells(36, 5).Value) + Val(sprSchBP_Sheet1.Cells(37, 5).Value) + Val(sprSchBP_Sheet1.Cells(38, 5).Value)
        ' Row 40 adds the row 39 subtotal from the line above to row 31.
        sprSchBP_Sheet1.Cells(40, 5).Value = Val(sprSchBP_Sheet1.Cells(31, 5).Value) + Val(sprSchBP_Sheet1.Cells(39, 5).Value)
        sprSchBP_Sheet1.Cells(45, 5).Value = Val(sprSchBP_Sheet1.Cells(43, 5).Value) + Val(sprSchBP_Sheet1.Cells(44, 5).Value)
        ' Row 46 needs row 40 and row 45, which are both computed just above, and subtracts row
        ' 45.
        sprSchBP_Sheet1.Cells(46, 5).Value = Val(sprSchBP_Sheet1.Cells(40, 5).Value) + Val(sprSchBP_Sheet1.Cells(41, 5).Value) - Val(sprSchBP_Sheet1.Cells(45, 5).Value)
        sprSchBP_Sheet1.Cells(66, 5).Value = Val(sprSchBP_Sheet1.Cells(54, 5).Value) + Val(sprSchBP_Sheet1.Cells(55, 5).Value) + Val(sprSchBP_Sheet1.Cells(56, 5).Value) + Val(sprSchBP_Sheet1.Cells(57, 5).Value) + Val(sprSchBP_Sheet1.Cells(58, 5).Value) + Val(sprSchBP_Sheet1.Cells(59, 5).Value) + Val(sprSchBP_Sheet1.Cells(60, 5).Value) + Val(sprSchBP_Sheet1.Cells(61, 5).Value) + Val(sprSchBP_Sheet1.Cells(62, 5).Value) + Val(sprSchBP_Sheet1.Cells(63, 5).Value) + Val(sprSchBP_Sheet1.Cells(64, 5).Value) + Val(sprSchBP_Sheet1.Cells(65, 5).Value)
        sprSchBP_Sheet1.Cells(74, 5).Value = Val(sprSchBP_Sheet1.Cells(69, 5).Value) + Val(sprSchBP_Sheet1.Cells(70, 5).Value) + Val(sprSchBP_Sheet1.Cells(71, 5).Value) + Val(sprSchBP_Sheet1.Cells(72, 5).Value) + Val(sprSchBP_Sheet1.Cells(73, 5).Value)
        ' Row 76 includes the row 66 and row 74 subtotals from the two lines above, along with the
        ' plain rows 47 to 53, 67, 68 and 75.
        sprSchBP_Sheet1.Cells(76, 5).Value = Val(sprSchBP_Sheet1.Cells(47, 5).Value) + Val(sprSchBP_Sheet1.Cells(48, 5).Value) + Val(sprSchBP_Sheet1.Cells(49, 5).Value) + Val(sprSchBP_Sheet1.Cells(50, 5).Value) + Val(sprSchBP_Sheet1.Cells(51, 5).Value) + Val(sprSchBP_Sheet1.Cells(52, 5).Value) + Val(sprSchBP_Sheet1.Cells(53, 5).Value) + Val(sprSchBP_Sheet1.Cells(66, 5).Value) + Val(sprSchBP_Sheet1.Cells(67, 5).Value) + Val(sprSchBP_Sheet1.Cells(68, 5).Value) + Val(sprSchBP_Sheet1.Cells(74, 5).Value) + Val(sprSchBP_Sheet1.Cells(75, 5).Value)
        sprSchBP_Sheet1.Cells(85, 5).Value = Val(sprSchBP_Sheet1.Cells(77, 5).Value) + Val(sprSchBP_Sheet1.Cells(78, 5).Value) + Val(sprSchBP_Sheet1.Cells(79, 5).Value) + Val(sprSchBP_Sheet1.Cells(80, 5).Value) + Val(sprSchBP_Sheet1.Cells(81, 5).Value) + Val(sprSchBP_Sheet1.Cells(82, 5).Value) + Val(sprSchBP_Sheet1.Cells(83, 5).Value) + Val(sprSchBP_Sheet1.Cells(84, 5).Value)
        ' Row 86 is row 46 plus row 76 minus row 85.
        sprSchBP_Sheet1.Cells(86, 5).Value = Val(sprSchBP_Sheet1.Cells(46, 5).Value) + Val(sprSchBP_Sheet1.Cells(76, 5).Value) - Val(sprSchBP_Sheet1.Cells(85, 5).Value)
        sprSchBP_Sheet1.Cells(97, 5).Value = Val(sprSchBP_Sheet1.Cells(88, 5).Value) + Val(sprSchBP_Sheet1.Cells(89, 5).Value) + Val(sprSchBP_Sheet1.Cells(90, 5).Value) + Val(sprSchBP_Sheet1.Cells(91, 5).Value) + Val(sprSchBP_Sheet1.Cells(92, 5).Value) + Val(sprSchBP_Sheet1.Cells(93, 5).Value) + Val(sprSchBP_Sheet1.Cells(94, 5).Value) + Val(sprSchBP_Sheet1.Cells(95, 5).Value) + Val(sprSchBP_Sheet1.Cells(96, 5).Value)
        sprSchBP_Sheet1.Cells(98, 5).Value = Val(sprSchBP_Sheet1.Cells(86, 5).Value) + Val(sprSchBP_Sheet1.Cells(97, 5).Value)
        ' Row 98 is copied into row 104 here so that the row 105 sum on the next line includes it.
        sprSchBP_Sheet1.Cells(104, 5).Value = Val(sprSchBP_Sheet1.Cells(98, 5).Value)
        sprSchBP_Sheet1.Cells(105, 5).Value = Val(sprSchBP_Sheet1.Cells(99, 5).Value) + Val(sprSchBP_Sheet1.Cells(100, 5).Value) + Val(sprSchBP_Sheet1.Cells(101, 5).Value) + Val(sprSchBP_Sheet1.Cells(102, 5).Value) + Val(sprSchBP_Sheet1.Cells(103, 5).Value) + Val(sprSchBP_Sheet1.Cells(104, 5).Value)
        ' Row 106 starts from the row 25 subtotal, not from row 98, and subtracts the same rows 99
        ' to 103 that row 105 adds.
        sprSchBP_Sheet1.Cells(106, 5).Value = Val(sprSchBP_Sheet1.Cells(25, 5).Value) - Val(sprSchBP_Sheet1.Cells(99, 5).Value) - Val(sprSchBP_Sheet1.Cells(100, 5).Value) - Val(sprSchBP_Sheet1.Cells(101, 5).Value) - Val(sprSchBP_Sheet1.Cells(102, 5).Value) - Val(sprSchBP_Sheet1.Cells(103, 5).Value)
        sprSchBP_Sheet1.Cells(111, 5).Value = Val(sprSchBP_Sheet1.Cells(108, 5).Value) + Val(sprSchBP_Sheet1.Cells(109, 5).Value) - Val(sprSchBP_Sheet1.Cells(110, 5).Value)
        sprSchBP_Sheet1.Cells(116, 5).Value = Val(sprSchBP_Sheet1.Cells(113, 5).Value) + Val(sprSchBP_Sheet1.Cells(114, 5).Value) - Val(sprSchBP_Sheet1.Cells(115, 5).Value)
        ' Row 118 uses row 116, so it must come after the line above.
        sprSchBP_Sheet1.Cells(118, 5).Value = Val(sprSchBP_Sheet1.Cells(116, 5).Value) - Val(sprSchBP_Sheet1.Cells(117, 5).Value)
        ' Rows 7 and 8 are input rows and are not recalculated here. They are shown as entered,
        ' without going through Val.
        txt115BBF.Text = sprSchBP_Sheet1.Cells(7, 5).Value
        txt115BBG.Text = sprSchBP_Sheet1.Cells(8, 5).Value
        ' The raw Value of row 98 is passed, not a Val result, so an empty cell arrives as an
        ' unconverted value.
        BPSetOff(sprSchBP_Sheet1.Cells(98, 5).Value)
    End Sub
#End Region

#Region "Event - Schedule BP set off"
    Private Sub sprBPSetOff_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBPSetOff.Change
        ' This handler reads the BP sheet's row 105 as last computed by sprSchBP_Change. It
        ' recomputes nothing on the BP sheet first.
        BPSetOff(sprSchBP_Sheet1.Cells(105, 5).Value)
    End Sub
#End Region

#Region "Event Schedule DPM"
    Private Sub sprDPM_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDPM.Change
        ' DPMCalculation runs only when auto-calculation is checked and the active column is not
        ' column 0. It receives the column of the edited cell (e.Column), not the active column.
        If chkAutoCalculatrDEM.Checked = True And sprDPM_Sheet1.ActiveColumnIndex > 0 Then DPMCalculation(e.Column)
        ' Cal_DEP_DCG runs on every DPM edit, whether or not the condition above held.
        Cal_DEP_DCG()
    End Sub
#End Region

End Class
