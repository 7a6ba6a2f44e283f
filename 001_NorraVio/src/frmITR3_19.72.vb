' Keeps several spreadsheet grids on one form in step with their inputs and opens a shared details
' group box for the row whose button was clicked. A change to sprPLAccount rebuilds the derived
' cells in its column 6 and can copy one value into sprSchBP, and a change to spr80RA rebuilds
' four text-box totals. Each button handler moves grbITRDetails onto the tab page that hosts its
' grid, stores a tag in the ITRDetailsTag field and then calls ITRDetailsSheet. Some rows or tags
' show a separate panel at a fixed position instead.
Imports System
Imports FarPoint.Win.Spread.CellType
Imports System.Math




Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by every button-click path that calls ITRDetailsSheet, always before that call; it keeps
    ''' its last value between clicks.
    ''' </summary>
    Dim ITRDetailsTag As String


    ''' <summary>
    ''' Rewrites the derived cells of column 6 on every edit; Val turns empty or non-numeric cells
    ''' into 0, so blank inputs count as zero. Order matters because later lines read totals written
    ''' earlier: row 14 uses 13; row 89 uses 14, 32, 40, 50, 54, 58, 80 and 86; and 95, 98, 100 and
    ''' 102 chain one after another. For example, rows 2–12 holding 100 each give row 13 = 1100, and
    ''' with row 0 = 500, row 14 = 1600.
    ''' </summary>
    Private Sub sprPLAccount_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPLAccount.Change
        sprPLAccount_Sheet1.Cells(13, 6).Text = Val(sprPLAccount_Sheet1.Cells(2, 6).Value) + Val(sprPLAccount_Sheet1.Cells(3, 6).Value) + Val(sprPLAccount_Sheet1.Cells(4, 6).Value) + Val(sprPLAccount_Sheet1.Cells(5, 6).Value) + Val(sprPLAccount_Sheet1.Cells(6, 6).Value) + Val(sprPLAccount_Sheet1.Cells(7, 6).Value) + Val(sprPLAccount_Sheet1.Cells(8, 6).Value) + Val(sprPLAccount_Sheet1.Cells(9, 6).Value) + Val(sprPLAccount_Sheet1.Cells(10, 6).Value) + Val(sprPLAccount_Sheet1.Cells(11, 6).Value) + Val(sprPLAccount_Sheet1.Cells(12, 6).Value)
        sprPLAccount_Sheet1.Cells(14, 6).Text = Val(sprPLAccount_Sheet1.Cells(0, 6).Value) + Val(sprPLAccount_Sheet1.Cells(13, 6).Value)

        sprPLAccount_Sheet1.Cells(32, 6).Text = Val(sprPLAccount_Sheet1.Cells(22, 6).Value) + Val(sprPLAccount_Sheet1.Cells(23, 6).Value) + Val(sprPLAccount_Sheet1.Cells(24, 6).Value) + Val(sprPLAccount_Sheet1.Cells(25, 6).Value) + Val(sprPLAccount_Sheet1.Cells(26, 6).Value) + Val(sprPLAccount_Sheet1.Cells(27, 6).Value) + Val(sprPLAccount_Sheet1.Cells(28, 6).Value) + Val(sprPLAccount_Sheet1.Cells(29, 6).Value) + Val(sprPLAccount_Sheet1.Cells(30, 6).Value) + Val(sprPLAccount_Sheet1.Cells(31, 6).Value)
        sprPLAccount_Sheet1.Cells(40, 6).Text = Val(sprPLAccount_Sheet1.Cells(36, 6).Value) + Val(sprPLAccount_Sheet1.Cells(37, 6).Value) + Val(sprPLAccount_Sheet1.Cells(38, 6).Value) + Val(sprPLAccount_Sheet1.Cells(39, 6).Value)
        sprPLAccount_Sheet1.Cells(50, 6).Text = Val(sprPLAccount_Sheet1.Cells(48, 6).Value) + Val(sprPLAccount_Sheet1.Cells(49, 6).Value)
        sprPLAccount_Sheet1.Cells(54, 6).Text = Val(sprPLAccount_Sheet1.Cells(52, 6).Value) + Val(sprPLAccount_Sheet1.Cells(53, 6).Value)
        sprPLAccount_Sheet1.Cells(58, 6).Text = Val(sprPLAccount_Sheet1.Cells(56, 6).Value) + Val(sprPLAccount_Sheet1.Cells(57, 6).Value)
        sprPLAccount_Sheet1.Cells(80, 6).Text = Val(sprPLAccount_Sheet1.Cells(71, 6).Value) + Val(sprPLAccount_Sheet1.Cells(72, 6).Value) + Val(sprPLAccount_Sheet1.Cells(73, 6).Value) + Val(sprPLAccount_Sheet1.Cells(74, 6).Value) + Val(sprPLAccount_Sheet1.Cells(75, 6).Value) + Val(sprPLAccount_Sheet1.Cells(76, 6).Value) + Val(sprPLAccount_Sheet1.Cells(77, 6).Value) + Val(sprPLAccount_Sheet1.Cells(78, 6).Value) + Val(sprPLAccount_Sheet1.Cells(79, 6).Value)
        sprPLAccount_Sheet1.Cells(86, 6).Text = Val(sprPLAccount_Sheet1.Cells(83, 6).Value) + Val(sprPLAccount_Sheet1.Cells(84, 6).Value) + Val(sprPLAccount_Sheet1.Cells(85, 6).Value)
        ' Row 89 is row 14 minus one combined sum of the listed rows, including the subtotals
        ' computed above. Rows not named here, such as 21 or 47, have no effect. If row 14 is 1600
        ' and the listed rows total 1000, row 89 is 600.
        sprPLAccount_Sheet1.Cells(89, 6).Text = Val(sprPLAccount_Sheet1.Cells(14, 6).Value) - (Val(sprPLAccount_Sheet1.Cells(15, 6).Value) + Val(sprPLAccount_Sheet1.Cells(16, 6).Value) + Val(sprPLAccount_Sheet1.Cells(17, 6).Value) + Val(sprPLAccount_Sheet1.Cells(18, 6).Value) + Val(sprPLAccount_Sheet1.Cells(19, 6).Value) + Val(sprPLAccount_Sheet1.Cells(20, 6).Value) + Val(sprPLAccount_Sheet1.Cells(32, 6).Value) + Val(sprPLAccount_Sheet1.Cells(40, 6).Value) + Val(sprPLAccount_Sheet1.Cells(41, 6).Value) + Val(sprPLAccount_Sheet1.Cells(42, 6).Value) + Val(sprPLAccount_Sheet1.Cells(43, 6).Value) + Val(sprPLAccount_Sheet1.Cells(44, 6).Value) + Val(sprPLAccount_Sheet1.Cells(45, 6).Value) + Val(sprPLAccount_Sheet1.Cells(46, 6).Value) + Val(sprPLAccount_Sheet1.Cells(50, 6).Value) + Val(sprPLAccount_Sheet1.Cells(54, 6).Value) + Val(sprPLAccount_Sheet1.Cells(58, 6).Value) + Val(sprPLAccount_Sheet1.Cells(59, 6).Value) + Val(sprPLAccount_Sheet1.Cells(60, 6).Value) + Val(sprPLAccount_Sheet1.Cells(61, 6).Value) + Val(sprPLAccount_Sheet1.Cells(62, 6).Value) + Val(sprPLAccount_Sheet1.Cells(63, 6).Value) + Val(sprPLAccount_Sheet1.Cells(64, 6).Value) + Val(sprPLAccount_Sheet1.Cells(65, 6).Value) + Val(sprPLAccount_Sheet1.Cells(66, 6).Value) + Val(sprPLAccount_Sheet1.Cells(67, 6).Value) + Val(sprPLAccount_Sheet1.Cells(68, 6).Value) + Val(sprPLAccount_Sheet1.Cells(69, 6).Value) + Val(sprPLAccount_Sheet1.Cells(80, 6).Value) + Val(sprPLAccount_Sheet1.Cells(81, 6).Value) + Val(sprPLAccount_Sheet1.Cells(82, 6).Value) + Val(sprPLAccount_Sheet1.Cells(86, 6).Value) + Val(sprPLAccount_Sheet1.Cells(87, 6).Value) + Val(sprPLAccount_Sheet1.Cells(88, 6).Value))
        sprPLAccount_Sheet1.Cells(93, 6).Text = Val(sprPLAccount_Sheet1.Cells(91, 6).Value) + Val(sprPLAccount_Sheet1.Cells(92, 6).Value)
        ' Rows 95, 98, 100 and 102 form a chain, each built from the one before. With 89 = 600, 93
        ' = 50, 94 = 30, row 95 = 520; if 96 and 97 are 20 and 0, row 98 = 500.
        sprPLAccount_Sheet1.Cells(95, 6).Text = Val(sprPLAccount_Sheet1.Cells(89, 6).Value) - Val(sprPLAccount_Sheet1.Cells(93, 6).Value) - Val(sprPLAccount_Sheet1.Cells(94, 6).Value)
        sprPLAccount_Sheet1.Cells(98, 6).Text = Val(sprPLAccount_Sheet1.Cells(95, 6).Value) - Val(sprPLAccount_Sheet1.Cells(96, 6).Value) - Val(sprPLAccount_Sheet1.Cells(97, 6).Value)
        sprPLAccount_Sheet1.Cells(100, 6).Text = Val(sprPLAccount_Sheet1.Cells(98, 6).Value) + Val(sprPLAccount_Sheet1.Cells(99, 6).Value)
        sprPLAccount_Sheet1.Cells(102, 6).Text = Val(sprPLAccount_Sheet1.Cells(100, 6).Value) - Val(sprPLAccount_Sheet1.Cells(101, 6).Value)
        sprPLAccount_Sheet1.Cells(106, 6).Text = Val(sprPLAccount_Sheet1.Cells(104, 6).Value) + Val(sprPLAccount_Sheet1.Cells(105, 6).Value)
        sprPLAccount_Sheet1.Cells(110, 6).Text = Val(sprPLAccount_Sheet1.Cells(108, 6).Value) + Val(sprPLAccount_Sheet1.Cells(109, 6).Value)
        ' Rows 116 and 123 are sums of the two rows below them; those input rows are not written
        ' in this method.
        sprPLAccount_Sheet1.Cells(116, 6).Text = Val(sprPLAccount_Sheet1.Cells(117, 6).Value) + Val(sprPLAccount_Sheet1.Cells(118, 6).Value)
        sprPLAccount_Sheet1.Cells(121, 6).Text = Val(sprPLAccount_Sheet1.Cells(119, 6).Value) - Val(sprPLAccount_Sheet1.Cells(120, 6).Value)
        sprPLAccount_Sheet1.Cells(123, 6).Text = Val(sprPLAccount_Sheet1.Cells(124, 6).Value) + Val(sprPLAccount_Sheet1.Cells(125, 6).Value)
        sprPLAccount_Sheet1.Cells(128, 6).Text = Val(sprPLAccount_Sheet1.Cells(126, 6).Value) - Val(sprPLAccount_Sheet1.Cells(127, 6).Value)
        ' Must stay after the lines for rows 121 and 128, since it adds those freshly written
        ' values.
        sprPLAccount_Sheet1.Cells(129, 6).Text = Val(sprPLAccount_Sheet1.Cells(121, 6).Value) + Val(sprPLAccount_Sheet1.Cells(128, 6).Value)
        sprPLAccount_Sheet1.Cells(134, 6).Text = Val(sprPLAccount_Sheet1.Cells(132, 6).Value) - Val(sprPLAccount_Sheet1.Cells(133, 6).Value)
        ' Row 94 is an input here, not a computed row; it reaches sprSchBP row 40, column 5 only
        ' while blnAutoCalculate is True.
        If blnAutoCalculate = True Then
            sprSchBP_Sheet1.Cells(40, 5).Value = Val(sprPLAccount_Sheet1.Cells(94, 6).Value)
        End If
    End Sub

    ''' <summary>
    ''' Resets the four totals to 0 first, so they are rebuilt from scratch on each change. The loop
    ''' then adds up columns 6 to 9 for rows 0 through NonEmptyRowCount − 1. With no such rows, all
    ''' four stay 0. Two rows with 500 and 300 in column 6 give txt80GGACash = 800.
    ''' </summary>
    Private Sub spr80RA_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80RA.Change
        txt80GGACash.Text = 0
        txt80GGADonation.Text = 0
        txt80GGAEligibleDon.Text = 0
        txt80GGAOthMode.Text = 0
        For i As Int16 = 0 To spr80RA_Sheet1.NonEmptyRowCount - 1
            ' The column mapping is 6 to cash, 7 to other mode, 8 to donation and 9 to eligible
            ' donation.
            txt80GGACash.Text = Val(txt80GGACash.Text) + Val(spr80RA_Sheet1.Cells(i, 6).Value)
            txt80GGAOthMode.Text = Val(txt80GGAOthMode.Text) + Val(spr80RA_Sheet1.Cells(i, 7).Value)
            txt80GGADonation.Text = Val(txt80GGADonation.Text) + Val(spr80RA_Sheet1.Cells(i, 8).Value)
            txt80GGAEligibleDon.Text = Val(txt80GGAEligibleDon.Text) + Val(spr80RA_Sheet1.Cells(i, 9).Value)
        Next
    End Sub

    ''' <summary>
    ''' Controls.Add moves grbITRDetails off whatever tab page held it before, because a WinForms
    ''' control has a single parent. The same box is reused by every grid's handler.
    ''' </summary>
    Private Sub sprTrading_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTrading.ButtonClicked
        TabPage29.Controls.Add(grbITRDetails)
        grbITRDetails.BringToFront()
        grbITRDetails.Visible = True
        ' The tag is read from column 5 of the clicked row, whichever column's button was pressed.
        ITRDetailsTag = sprTrading_Sheet1.Cells(e.Row, 5).Tag
        Call ITRDetailsSheet()
    End Sub

    Private Sub sprPLAccount_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPLAccount.ButtonClicked
        TabPage25.Controls.Add(grbITRDetails)
        grbITRDetails.BringToFront()
        grbITRDetails.Visible = True
        ITRDetailsTag = sprPLAccount_Sheet1.Cells(e.Row, 5).Tag
        Call ITRDetailsSheet()
    End Sub


    Private Sub sprSchBP_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchBP.ButtonClicked
        TabPage8.Controls.Add(grbITRDetails)
        grbITRDetails.BringToFront()
        grbITRDetails.Visible = True
        ' For this grid the tag comes from column 3 rather than column 5.
        ITRDetailsTag = sprSchBP_Sheet1.Cells(e.Row, 3).Tag
        Call ITRDetailsSheet()
    End Sub


    Private Sub sprSTCGLand_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCGLand.ButtonClicked
        TabPage6.Controls.Add(grbITRDetails)
        grbITRDetails.BringToFront()
        grbITRDetails.Visible = True
        ' Only rows 11 and 13 assign a tag. A click on any other row still calls ITRDetailsSheet,
        ' with the tag left over from the previous click.
        If e.Row = 11 Then
            ITRDetailsTag = "STCG_LandDed"
        ElseIf e.Row = 13 Then
            ITRDetailsTag = "STCG_Land"
        End If
        Call ITRDetailsSheet()
    End Sub


    Private Sub sprSTCG_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG.ButtonClicked
        ' Row 57 shows pnlSTCG4 at a fixed location and size instead of the details box.
        ' ITRDetailsTag is left unchanged and ITRDetailsSheet is not called.
        If e.Row = 57 Then
            pnlSTCG4.BringToFront()
            pnlSTCG4.Visible = True
            pnlSTCG4.Location = New System.Drawing.Point(158, 407)
            pnlSTCG4.Size = New Point(908, 213)
        Else
            TabPage6.Controls.Add(grbITRDetails)
            grbITRDetails.BringToFront()
            grbITRDetails.Visible = True
            ' Unlike the grids above, the tag is taken from the clicked cell itself.
            ITRDetailsTag = sprSTCG_Sheet1.Cells(e.Row, e.Column).Tag
            Call ITRDetailsSheet()
        End If
    End Sub

    Private Sub sprLTCG_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprLTCG.ButtonClicked
        ' A cell tagged LTCG_DTAA shows pnlLTCG9 in place of the details box. Unlike the STCG
        ' panel, it is not brought to the front.
        If sprLTCG_Sheet1.Cells(e.Row, e.Column).Tag = "LTCG_DTAA" Then
            pnlLTCG9.Visible = True
            pnlLTCG9.Size = New Point(908, 213)
            pnlLTCG9.Location = New System.Drawing.Point(6, 426)
        Else
            TabPage15.Controls.Add(grbITRDetails)
            grbITRDetails.BringToFront()
            grbITRDetails.Visible = True
            ITRDetailsTag = sprLTCG_Sheet1.Cells(e.Row, e.Column).Tag
            Call ITRDetailsSheet()
        End If
    End Sub

    Private Sub sprLTCG_MouseEnter(sender As Object, e As EventArgs) Handles sprLTCG.MouseEnter
        ' Makes the grid 200 pixels shorter than TabPage15, so a 600-pixel page gives a 400-pixel
        ' grid. Nothing in this code restores the height when the mouse leaves.
        Me.sprLTCG.Height = TabPage15.Height - 200
    End Sub

    Private Sub sprSTCG_MouseEnter(sender As Object, e As EventArgs) Handles sprSTCG.MouseEnter
        ' Sized from TabPage15's height as well, even though this grid's details box is placed on
        ' TabPage6.
        Me.sprSTCG.Height = TabPage15.Height - 200
    End Sub

End Class
