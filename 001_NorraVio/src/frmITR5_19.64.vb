' Keeps the derived figures of several FarPoint Spread grids on this form current as the user
' edits them, and opens a shared detail group box when a cell button is pressed. Editing the
' profit-and-loss grid recalculates its subtotal rows in column 6 and, when blnAutoCalculate is
' True, copies that column's row 99 into the sprSchBP grid. Editing either land capital-gains grid
' recomputes row 12 in each data column and then calls CalculateTotalCG. The cell-button handlers
' move grbITRDetails onto their own tab page, store the clicked cell's Tag in ITRDetailsTag and
' only then call ITRDetailsSheet. The one exception is a sprSTCG cell tagged STCG_DTAA, which
' shows pnlSTCG4 instead.
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the Tag of the last clicked cell button, written just before each call to
    ''' ITRDetailsSheet; the STCG_DTAA branch of sprSTCG_ButtonClicked leaves it unchanged, so it
    ''' keeps the previous click's value.
    ''' </summary>
    Dim ITRDetailsTag As String

    ''' <summary>
    ''' Recomputes every subtotal row of column 6 on each change in one fixed top-down pass. The
    ''' order matters because later totals read rows written earlier in the same pass: row 14 adds
    ''' row 13, row 90 reads rows 14, 32, 40, 50, 54, 58, 80 and 87, and row 100 reads rows 90 and
    ''' 98. Val turns blank or non-numeric cells into 0. For example, if row 14 is 1000 and the rows
    ''' subtracted for row 90 total 600, row 90 is 400; with row 98 at 50 and row 99 at 30, row 100
    ''' is 320.
    ''' </summary>
    Private Sub sprPLAccount_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPLAccount.Change
        'i
        sprPLAccount_Sheet1.Cells(13, 6).Text = Val(sprPLAccount_Sheet1.Cells(2, 6).Value) + Val(sprPLAccount_Sheet1.Cells(3, 6).Value) + Val(sprPLAccount_Sheet1.Cells(4, 6).Value) + Val(sprPLAccount_Sheet1.Cells(5, 6).Value) + Val(sprPLAccount_Sheet1.Cells(6, 6).Value) + Val(sprPLAccount_Sheet1.Cells(7, 6).Value) + Val(sprPLAccount_Sheet1.Cells(8, 6).Value) + Val(sprPLAccount_Sheet1.Cells(9, 6).Value) + Val(sprPLAccount_Sheet1.Cells(10, 6).Value) + Val(sprPLAccount_Sheet1.Cells(11, 6).Value) + Val(sprPLAccount_Sheet1.Cells(12, 6).Value)
        'ii
        sprPLAccount_Sheet1.Cells(14, 6).Text = Val(sprPLAccount_Sheet1.Cells(0, 6).Value) + Val(sprPLAccount_Sheet1.Cells(13, 6).Value)
        'iv
        sprPLAccount_Sheet1.Cells(32, 6).Text = Val(sprPLAccount_Sheet1.Cells(22, 6).Value) + Val(sprPLAccount_Sheet1.Cells(23, 6).Value) + Val(sprPLAccount_Sheet1.Cells(24, 6).Value) + Val(sprPLAccount_Sheet1.Cells(25, 6).Value) + Val(sprPLAccount_Sheet1.Cells(26, 6).Value) + Val(sprPLAccount_Sheet1.Cells(27, 6).Value) + Val(sprPLAccount_Sheet1.Cells(28, 6).Value) + Val(sprPLAccount_Sheet1.Cells(29, 6).Value) + Val(sprPLAccount_Sheet1.Cells(30, 6).Value) + Val(sprPLAccount_Sheet1.Cells(31, 6).Value)
        'v
        sprPLAccount_Sheet1.Cells(40, 6).Text = Val(sprPLAccount_Sheet1.Cells(36, 6).Value) + Val(sprPLAccount_Sheet1.Cells(37, 6).Value) + Val(sprPLAccount_Sheet1.Cells(38, 6).Value) + Val(sprPLAccount_Sheet1.Cells(39, 6).Value)
        'vi
        sprPLAccount_Sheet1.Cells(50, 6).Text = Val(sprPLAccount_Sheet1.Cells(48, 6).Value) + Val(sprPLAccount_Sheet1.Cells(49, 6).Value)
        'vii
        sprPLAccount_Sheet1.Cells(54, 6).Text = Val(sprPLAccount_Sheet1.Cells(52, 6).Value) + Val(sprPLAccount_Sheet1.Cells(53, 6).Value)
        'viii
        sprPLAccount_Sheet1.Cells(58, 6).Text = Val(sprPLAccount_Sheet1.Cells(56, 6).Value) + Val(sprPLAccount_Sheet1.Cells(57, 6).Value)
        'ix
        sprPLAccount_Sheet1.Cells(80, 6).Text = Val(sprPLAccount_Sheet1.Cells(71, 6).Value) + Val(sprPLAccount_Sheet1.Cells(72, 6).Value) + Val(sprPLAccount_Sheet1.Cells(73, 6).Value) + Val(sprPLAccount_Sheet1.Cells(74, 6).Value) + Val(sprPLAccount_Sheet1.Cells(75, 6).Value) + Val(sprPLAccount_Sheet1.Cells(76, 6).Value) + Val(sprPLAccount_Sheet1.Cells(77, 6).Value) + Val(sprPLAccount_Sheet1.Cells(78, 6).Value) + Val(sprPLAccount_Sheet1.Cells(79, 6).Value)
        'x
        sprPLAccount_Sheet1.Cells(87, 6).Text = Val(sprPLAccount_Sheet1.Cells(84, 6).Value) + Val(sprPLAccount_Sheet1.Cells(85, 6).Value) + Val(sprPLAccount_Sheet1.Cells(86, 6).Value)
        'xi
        sprPLAccount_Sheet1.Cells(90, 6).Text = Val(sprPLAccount_Sheet1.Cells(14, 6).Value) - (Val(sprPLAccount_Sheet1.Cells(15, 6).Value) + Val(sprPLAccount_Sheet1.Cells(16, 6).Value) + Val(sprPLAccount_Sheet1.Cells(17, 6).Value) + Val(sprPLAccount_Sheet1.Cells(18, 6).Value) + Val(sprPLAccount_Sheet1.Cells(19, 6).Value) + Val(sprPLAccount_Sheet1.Cells(20, 6).Value) + Val(sprPLAccount_Sheet1.Cells(32, 6).Value) + Val(sprPLAccount_Sheet1.Cells(40, 6).Value) + Val(sprPLAccount_Sheet1.Cells(41, 6).Value) + Val(sprPLAccount_Sheet1.Cells(42, 6).Value) + Val(sprPLAccount_Sheet1.Cells(43, 6).Value) + Val(sprPLAccount_Sheet1.Cells(44, 6).Value) + Val(sprPLAccount_Sheet1.Cells(45, 6).Value) + Val(sprPLAccount_Sheet1.Cells(46, 6).Value) + Val(sprPLAccount_Sheet1.Cells(50, 6).Value) + Val(sprPLAccount_Sheet1.Cells(54, 6).Value) + Val(sprPLAccount_Sheet1.Cells(58, 6).Value) + Val(sprPLAccount_Sheet1.Cells(59, 6).Value) + Val(sprPLAccount_Sheet1.Cells(60, 6).Value) + Val(sprPLAccount_Sheet1.Cells(61, 6).Value) + Val(sprPLAccount_Sheet1.Cells(62, 6).Value) + Val(sprPLAccount_Sheet1.Cells(63, 6).Value) + Val(sprPLAccount_Sheet1.Cells(64, 6).Value) + Val(sprPLAccount_Sheet1.Cells(65, 6).Value) + Val(sprPLAccount_Sheet1.Cells(66, 6).Value) + Val(sprPLAccount_Sheet1.Cells(67, 6).Value) + Val(sprPLAccount_Sheet1.Cells(68, 6).Value) + Val(sprPLAccount_Sheet1.Cells(69, 6).Value) + Val(sprPLAccount_Sheet1.Cells(80, 6).Value) + Val(sprPLAccount_Sheet1.Cells(81, 6).Value) + Val(sprPLAccount_Sheet1.Cells(82, 6).Value) + Val(sprPLAccount_Sheet1.Cells(83, 6).Value) + Val(sprPLAccount_Sheet1.Cells(87, 6).Value) + Val(sprPLAccount_Sheet1.Cells(88, 6).Value) + Val(sprPLAccount_Sheet1.Cells(89, 6).Value))
        'h
        sprPLAccount_Sheet1.Cells(98, 6).Text = Val(sprPLAccount_Sheet1.Cells(93, 6).Value) + Val(sprPLAccount_Sheet1.Cells(94, 6).Value) + Val(sprPLAccount_Sheet1.Cells(96, 6).Value) + Val(sprPLAccount_Sheet1.Cells(97, 6).Value)
        'xii
        sprPLAccount_Sheet1.Cells(100, 6).Text = Val(sprPLAccount_Sheet1.Cells(90, 6).Value) - Val(sprPLAccount_Sheet1.Cells(98, 6).Value) - Val(sprPLAccount_Sheet1.Cells(99, 6).Value)
        'xiii
        sprPLAccount_Sheet1.Cells(103, 6).Text = Val(sprPLAccount_Sheet1.Cells(100, 6).Value) - Val(sprPLAccount_Sheet1.Cells(101, 6).Value) - Val(sprPLAccount_Sheet1.Cells(102, 6).Value)
        'B
        '(i)
        sprPLAccount_Sheet1.Cells(105, 6).Text = Val(sprPLAccount_Sheet1.Cells(103, 6).Value) + Val(sprPLAccount_Sheet1.Cells(104, 6).Value)
        'ii
        sprPLAccount_Sheet1.Cells(107, 6).Text = Val(sprPLAccount_Sheet1.Cells(105, 6).Value) - Val(sprPLAccount_Sheet1.Cells(106, 6).Value)
        'iii
        '(a)
        sprPLAccount_Sheet1.Cells(111, 6).Text = Val(sprPLAccount_Sheet1.Cells(109, 6).Value) + Val(sprPLAccount_Sheet1.Cells(110, 6).Value)
        '(b)
        sprPLAccount_Sheet1.Cells(115, 6).Text = Val(sprPLAccount_Sheet1.Cells(113, 6).Value) + Val(sprPLAccount_Sheet1.Cells(114, 6).Value)
        'iv
        '(a)
        sprPLAccount_Sheet1.Cells(121, 6).Text = Val(sprPLAccount_Sheet1.Cells(122, 6).Value) + Val(sprPLAccount_Sheet1.Cells(123, 6).Value)
        '(b)
        sprPLAccount_Sheet1.Cells(126, 6).Text = Val(sprPLAccount_Sheet1.Cells(124, 6).Value) - Val(sprPLAccount_Sheet1.Cells(125, 6).Value)
        '(c)
        sprPLAccount_Sheet1.Cells(128, 6).Text = Val(sprPLAccount_Sheet1.Cells(129, 6).Value) + Val(sprPLAccount_Sheet1.Cells(130, 6).Value)
        '(d)
        sprPLAccount_Sheet1.Cells(133, 6).Text = Val(sprPLAccount_Sheet1.Cells(131, 6).Value) - Val(sprPLAccount_Sheet1.Cells(132, 6).Value)
        'v
        sprPLAccount_Sheet1.Cells(134, 6).Text = Val(sprPLAccount_Sheet1.Cells(126, 6).Value) + Val(sprPLAccount_Sheet1.Cells(133, 6).Value)
        'vi
        sprPLAccount_Sheet1.Cells(139, 6).Text = Val(sprPLAccount_Sheet1.Cells(137, 6).Value) - Val(sprPLAccount_Sheet1.Cells(138, 6).Value)

        ' Row 99 is not computed above, so this copies the value entered there into row 43, column
        ' 5 of sprSchBP; when blnAutoCalculate is False, that schedule cell keeps whatever it
        ' already held.
        If blnAutoCalculate = True Then
            sprSchBP_Sheet1.Cells(43, 5).Value = Val(sprPLAccount_Sheet1.Cells(99, 6).Value)
        End If
    End Sub

    Private Sub sprSTCGLand_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCGLand.Change

        ' Data columns start at index 4; if the sheet has four or fewer non-empty columns the loop
        ' body never runs, but CalculateTotalCG is still called.
        For i = 4 To sprSTCGLand_Sheet1.NonEmptyColumnCount - 1
            ' Row 12 is clamped to 0 only when row 11 is positive and larger than row 10: with row
            ' 10 at 500, a row 11 of 700 gives 0 and a row 11 of 200 gives 300. A zero or negative
            ' row 11 skips the clamp, so 500 and -100 give 600, and a negative row 10 with a row
            ' 11 of 0 stays negative.
            If Val(sprSTCGLand_Sheet1.Cells(11, i).Value) > 0 And Val(sprSTCGLand_Sheet1.Cells(11, i).Value) > Val(sprSTCGLand_Sheet1.Cells(10, i).Value) Then
                sprSTCGLand_Sheet1.Cells(12, i).Value = 0
            Else
                sprSTCGLand_Sheet1.Cells(12, i).Value = Val(sprSTCGLand_Sheet1.Cells(10, i).Value) - Val(sprSTCGLand_Sheet1.Cells(11, i).Value)
            End If
        Next
        ' Called after the loop so the totals see every updated row 12.
        CalculateTotalCG()
    End Sub
    ''' <summary>
    ''' Applies the same row 12 rule as sprSTCGLand_Change to the long-term sheet, then calls
    ''' CalculateTotalCG once every column is updated.
    ''' </summary>
    Private Sub sprLTCGLand_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprLTCGLand.Change
        For i = 4 To sprLTCGLand_Sheet1.NonEmptyColumnCount - 1
            If Val(sprLTCGLand_Sheet1.Cells(11, i).Value) > 0 And Val(sprLTCGLand_Sheet1.Cells(11, i).Value) > Val(sprLTCGLand_Sheet1.Cells(10, i).Value) Then
                sprLTCGLand_Sheet1.Cells(12, i).Value = 0
            Else
                sprLTCGLand_Sheet1.Cells(12, i).Value = Val(sprLTCGLand_Sheet1.Cells(10, i).Value) - Val(sprLTCGLand_Sheet1.Cells(11, i).Value)
            End If
        Next
        CalculateTotalCG()
    End Sub
    ''' <summary>
    ''' Adding grbITRDetails to this tab's Controls collection detaches it from whichever tab held
    ''' it before, so the single group box follows the grid whose button was clicked.
    ''' </summary>
    Private Sub sprTrading_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTrading.ButtonClicked
        TabPage28.Controls.Add(grbITRDetails)
        grbITRDetails.BringToFront()
        grbITRDetails.Visible = True
        ' The tag is read from column 5 of the clicked row, whichever column's button raised the
        ' event, and it is stored before ITRDetailsSheet is called.
        ITRDetailsTag = sprTrading_Sheet1.Cells(e.Row, 5).Tag
        ITRDetailsSheet()
    End Sub
    Private Sub sprPLAccount_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPLAccount.ButtonClicked
        TabPage25.Controls.Add(grbITRDetails)
        grbITRDetails.BringToFront()
        grbITRDetails.Visible = True
        ITRDetailsTag = sprPLAccount_Sheet1.Cells(e.Row, 5).Tag
        ITRDetailsSheet()
    End Sub
    Private Sub sprSchBP_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchBP.ButtonClicked
        TabPage8.Controls.Add(grbITRDetails)
        grbITRDetails.BringToFront()
        grbITRDetails.Visible = True
        ' This grid keeps its tags in column 3 rather than 5.
        ITRDetailsTag = sprSchBP_Sheet1.Cells(e.Row, 3).Tag
        ITRDetailsSheet()
    End Sub
    Private Sub sprSTCGLand_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCGLand.ButtonClicked
        TabPage6.Controls.Add(grbITRDetails)
        grbITRDetails.BringToFront()
        grbITRDetails.Visible = True
        ' Here the tag comes from the clicked cell itself, so each column's button can carry its
        ' own tag.
        ITRDetailsTag = sprSTCGLand_Sheet1.Cells(e.Row, e.Column).Tag
        ITRDetailsSheet()
    End Sub
    Private Sub sprSTCG_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG.ButtonClicked
        ' A cell tagged STCG_DTAA opens pnlSTCG4 instead of the detail group box, and neither
        ' ITRDetailsTag nor ITRDetailsSheet is touched.
        If sprSTCG_Sheet1.Cells(e.Row, e.Column).Tag = "STCG_DTAA" Then
            pnlSTCG4.BringToFront()
            pnlSTCG4.Visible = True
            ' The panel gets a fixed size and position on every click and, unlike grbITRDetails,
            ' is not moved to another container.
            pnlSTCG4.Size = New Point(879, 196)
            pnlSTCG4.Location = New System.Drawing.Point(119, 271)
        Else
            ' All other tags follow the same path as sprSTCGLand_ButtonClicked, placing the group
            ' box on TabPage6.
            TabPage6.Controls.Add(grbITRDetails)
            grbITRDetails.BringToFront()
            grbITRDetails.Visible = True
            ITRDetailsTag = sprSTCG_Sheet1.Cells(e.Row, e.Column).Tag
            ITRDetailsSheet()
        End If
    End Sub
End Class
