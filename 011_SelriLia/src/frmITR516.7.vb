' Handles part of an income form's calculations. CGSetOff matches the gain amounts in row 0 of the
' sprCGSetOffLOsses grid against amounts in column 2, and writes how much each one absorbs back
' into the grid. It then copies column 8 into sprCurrYearSetoff and a set of text boxes. Those
' text boxes feed a chain of TextChanged handlers that recompute subtotals and totals down to
' txtGrossTotalIncome, so one assignment can ripple through several fields. The other handlers
' grow entry grids on forward navigation, record the last-clicked grid in activeSpread, fill
' business codes from a drop-down grid, and total detail panels into the sprPLAccount sheet.
Imports MySql.Data.MySqlClient
Imports System.Math
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Offsets each gain in row 0 against amounts in column 2, in a fixed order for each gain. The
    ''' amount used is written where that column-2 row meets the gain's column. Any part of a gain
    ''' that is still left after its last step is not written anywhere.
    ''' </summary>
    Private Sub CGSetOff()
        Dim x As Double
        Dim STCG15 As Double
        Dim STCG30 As Double
        Dim STCG As Double
        Dim LTCG15 As Double
        Dim LTCG20 As Double
        Dim STCGBal As Double
        Dim LTCGBal As Double
        Dim AppRatetobesetoff As Double

        ' Val reads an empty or non-numeric cell as 0, so a blank gain skips its whole offset
        ' block below.
        STCG15 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value)
        STCG30 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value)
        STCG = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value)
        LTCG15 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value)
        LTCG20 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value)

        ' These column-2 amounts are assigned directly rather than through Val; an empty cell
        ' converts to 0.
        x = sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value
        STCGBal = sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value
        LTCGBal = sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value
        AppRatetobesetoff = sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value


        ' Blanks a fixed set of columns in each of rows 1 to 5 before any offsets are written. The
        ' set depends only on the row, not on which gains are non-zero.
        For i = 1 To 5
            If i = 1 Then
                sprCGSetOffLOsses_Sheet1.Cells(i, 3).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 7).Text = ""
            ElseIf i = 2 Then
                sprCGSetOffLOsses_Sheet1.Cells(i, 4).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 7).Text = ""
            ElseIf i = 3 Then
                sprCGSetOffLOsses_Sheet1.Cells(i, 5).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 7).Text = ""
            ElseIf i = 4 Then
                sprCGSetOffLOsses_Sheet1.Cells(i, 6).Text = ""

            ElseIf i = 5 Then
                sprCGSetOffLOsses_Sheet1.Cells(i, 7).Text = ""

            End If
        Next

        Dim temp As Double
        Dim Exclude As Double
        ' STCG15 is offset against row 3 first, then row 5, then row 4. Each step writes into
        ' column 3 the smaller of the remaining gain and that row's amount. Example: STCG15 =
        ' 1000, row 3 = 600, row 5 = 300, row 4 = 500 gives 600 in (3,3), 300 in (5,3) and the
        ' last 100 in (4,3).
        If STCG15 > 0 Then
            If STCGBal > 0 Then
                temp = STCGBal
                If temp >= STCG15 Then
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = STCG15
                    STCG15 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = temp
                    STCG15 = STCG15 - temp
                End If

            End If

            ' Reached with a remainder only. When row 3 covered the gain fully, STCG15 is already
            ' 0 and rows 5 and 4 receive nothing.
            If STCG15 > 0 Then
                If AppRatetobesetoff > 0 Then

                    temp = AppRatetobesetoff
                    If temp >= STCG15 Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = STCG15
                        STCG15 = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = temp
                        STCG15 = STCG15 - temp
                    End If
                End If
            End If

            If STCG15 > 0 Then
                If LTCGBal > 0 Then
                    temp = LTCGBal
                    If temp >= STCG15 Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = STCG15
                        STCG15 = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = temp
                        STCG15 = STCG15 - temp
                    End If
                End If

            End If
        End If

        ' STCG follows the same pattern in column 5, starting from row 1 (x) instead of row 3: row
        ' 1, then row 5, then row 4. Example: STCG = 400, x = 0, row 5 = 250, row 4 = 500 gives
        ' 250 in (5,5) and 150 in (4,5).
        If STCG > 0 Then
            If x > 0 Then
                temp = x
                If temp >= STCG Then
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = STCG
                    STCG = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = temp
                    STCG = STCG - temp
                End If

            End If

            If STCG > 0 Then
                If AppRatetobesetoff > 0 Then
                    temp = AppRatetobesetoff
                    If temp >= STCG Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = STCG
                        STCG = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = temp
                        STCG = STCG - temp
                    End If
                End If
            End If

            If STCG > 0 Then
                If LTCGBal > 0 Then
                    temp = LTCGBal
                    If temp >= STCG Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = STCG
                        STCG = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = temp
                        STCG = STCG - temp
                    End If
                End If
            End If
        End If

        ' LTCG15 draws only on row 5. When row 5 is not positive, (5,6) is set to 0 explicitly
        ' rather than left blank. Example: LTCG15 = 800, row 5 = 500 puts 500 in (5,6).
        If LTCG15 > 0 Then
            If AppRatetobesetoff > 0 Then
                temp = AppRatetobesetoff
                If temp >= LTCG15 Then
                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = LTCG15
                    LTCG15 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = temp
                    LTCG15 = LTCG15 - temp
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = 0
            End If
        End If

        ' LTCG20 draws only on row 4, with the same explicit 0 when row 4 has nothing to give.
        If LTCG20 > 0 Then
            If LTCGBal > 0 Then
                temp = LTCGBal
                If temp >= LTCG20 Then
                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = LTCG20
                    LTCG20 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = temp
                    LTCG20 = LTCG20 - temp
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = 0
            End If
        End If

        ' Copies column 8 of rows 1 to 5 into rows 4 to 8 of sprCurrYearSetoff column 1 and into
        ' the five gain text boxes; this method never writes column 8 itself. Setting the text
        ' boxes fires their TextChanged handlers, so txtTotalSTCG, txtLTCG, txtCGIncome, txtTotal
        ' and the figures after them are recomputed in turn.
        sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        txtSTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)

        sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        txtSTCG30Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)

        sprCurrYearSetoff_Sheet1.Cells(6, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        txtSTGCAppRate.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)

        sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        txtLTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)

        sprCurrYearSetoff_Sheet1.Cells(8, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)
        txtLTCG20Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)

    End Sub

    ''' <summary>
    ''' Appends one row when the user advances forward past the end of the sheet, so entry can go on
    ''' without a fixed row limit; a backward advance changes nothing.
    ''' </summary>
    Private Sub sprDeduct8_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct8.Advance
        If e.AdvanceNext Then
            sprDeduct8_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same growth rule as sprDeduct8, applied to the second deduction grid.
    ''' </summary>
    Private Sub sprDeduct9_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct9.Advance
        If e.AdvanceNext Then
            sprDeduct9_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' All four 80G handlers compute the same sum, so editing any one refreshes txtTotalDonations.
    ''' Val reads only the leading number, so "1,200" counts as 1 and a blank box counts as 0.
    ''' </summary>
    Private Sub txtTotal80GA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotal80GA.TextChanged
        txtTotalDonations.Text = _
        Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub

    Private Sub txtTotal80GB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotal80GB.TextChanged
        txtTotalDonations.Text = _
        Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub

    Private Sub txtTotal80GC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotal80GC.TextChanged
        txtTotalDonations.Text = _
        Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub

    Private Sub txtTotal80GD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotal80GD.TextChanged
        txtTotalDonations.Text = _
       Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub
    ''' <summary>
    ''' A change in any of the four eligible-amount boxes recomputes txtTotalElgDonation from all
    ''' four.
    ''' </summary>
    Private Sub txtElgAmtTotal80GA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtElgAmtTotal80GA.TextChanged
        txtTotalElgDonation.Text = _
        Val(txtElgAmtTotal80GA.Text) + Val(txtElgAmtTotal80GB.Text) + Val(txtElgAmtTotal80GC.Text) + Val(txtElgAmtTotal80GD.Text)
    End Sub

    Private Sub txtElgAmtTotal80GB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtElgAmtTotal80GB.TextChanged
        txtTotalElgDonation.Text = _
        Val(txtElgAmtTotal80GA.Text) + Val(txtElgAmtTotal80GB.Text) + Val(txtElgAmtTotal80GC.Text) + Val(txtElgAmtTotal80GD.Text)
    End Sub

    Private Sub txtElgAmtTotal80GC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtElgAmtTotal80GC.TextChanged
        txtTotalElgDonation.Text = _
        Val(txtElgAmtTotal80GA.Text) + Val(txtElgAmtTotal80GB.Text) + Val(txtElgAmtTotal80GC.Text) + Val(txtElgAmtTotal80GD.Text)
    End Sub

    Private Sub txtElgAmtTotal80GD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtElgAmtTotal80GD.TextChanged
        txtTotalElgDonation.Text = _
        Val(txtElgAmtTotal80GA.Text) + Val(txtElgAmtTotal80GB.Text) + Val(txtElgAmtTotal80GC.Text) + Val(txtElgAmtTotal80GD.Text)
    End Sub
    ''' <summary>
    ''' Owner-draws each tab header, which the control does only when its DrawMode is an owner-draw
    ''' mode. The selected tab is drawn bold in navy, centred vertically by StringFormat within the
    ''' full bounds. Other tabs are drawn in black 6 pixels from the left edge, with the vertical
    ''' centring worked out by hand below.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim tc As TabControl = DirectCast(sender, TabControl)
        Dim g As Graphics = e.Graphics
        Dim tabText As String = tc.TabPages(e.Index).Text
        Dim sizeText As SizeF = g.MeasureString(tabText, tc.Font)
        Dim posX As Integer = e.Bounds.Left + 6
        ' Example: bounds top 10, height 20 and text height 14 give posY = 10 + 3 = 13.
        Dim posY As Integer = e.Bounds.Top + (e.Bounds.Height - sizeText.Height) / 2
        If tc.SelectedIndex = e.Index Then
            Dim sf As New StringFormat()
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            Dim bFont As New Font(TabControl1.Font, FontStyle.Bold)
            e.Graphics.DrawString(TabControl1.TabPages(e.Index).Text, bFont, Brushes.Navy, e.Bounds, New StringFormat(sf))
        Else
            g.DrawString(tabText, Me.Font, Brushes.Black, posX, posY)

        End If
    End Sub
    Private Sub cboReturnType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboReturnType.SelectedIndexChanged
        ' Leaves when the selection has been cleared, since the Select below keys on the shown
        ' text.
        If cboReturnType.SelectedIndex = -1 Then Exit Sub
        ' "Original" clears the return date and receipt number, and "Revised" fills in the return
        ' code; any other text changes nothing.
        Select Case cboReturnType.Text
            Case "Original"
                mskRetDate.Text = ""
                txtReceiptNo.Text = ""
            Case "Revised"
                cboReturnCode.Text = "17-Revised Return-139(5)"
        End Select

    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both the newly checked and the newly unchecked button, so the
    ''' Checked test makes only the selected one act. Choosing Yes re-enables the fields but does
    ''' not bring back text that No cleared.
    ''' </summary>
    Private Sub rdoYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoYes.CheckedChanged
        If rdoYes.Checked = True Then

            txtReprName.Enabled = True
            txtReprAddress.Enabled = True
            mskReprPAN.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Clears the representative name, address and PAN fields before disabling them, so nothing
    ''' typed earlier remains once No is chosen.
    ''' </summary>
    Private Sub rdoNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoNo.CheckedChanged
        If rdoNo.Checked = True Then

            txtReprName.Text = ""
            txtReprAddress.Text = ""
            mskReprPAN.Text = ""
            txtReprName.Enabled = False
            txtReprAddress.Enabled = False
            mskReprPAN.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each grid's MouseDown handler records that grid in the form-level activeSpread field.
    ''' </summary>
    Private Sub sprOSOther_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOSOther.MouseDown
        activeSpread = sprOSOther
    End Sub

    Private Sub sprOS2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOS2.MouseDown
        activeSpread = sprOS2
    End Sub

    ''' <summary>
    ''' Rebuilds the total from scratch on every change: it resets to 0, then adds column 10 of each
    ''' row counted by NonEmptyRowCount, carrying the running sum in the text box text. Example:
    ''' 5000 and 2500 in column 10 give 7500.
    ''' </summary>
    Private Sub sprMemberInfo_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprMemberInfo.Change
        txtTotalRenumeration.Text = 0
        For i = 0 To sprMemberInfo_Sheet1.NonEmptyRowCount - 1

            txtTotalRenumeration.Text = Val(txtTotalRenumeration.Text) + Val(sprMemberInfo_Sheet1.Cells(i, 10).Value)
        Next

    End Sub
    ''' <summary>
    ''' Gives a column-0 cell the mcbBusinessCode cell type when the user enters it, so the
    ''' drop-down is applied row by row as each row is reached.
    ''' </summary>
    Private Sub sprBusinessActivity_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprBusinessActivity.EnterCell
        If e.Column = 0 Then
            sprBusinessActivity_Sheet1.Cells(e.Row, 0).CellType = mcbBusinessCode
        End If
    End Sub

    ''' <summary>
    ''' After the drop-down grid closes, copies the chosen row's column 3 (labelled Code) into
    ''' column 0 and its column 2 (labelled SubSector) into column 1. Nothing is copied when no
    ''' selection was made or when the drop-down grid has no filled rows.
    ''' </summary>
    Public Sub sprBusinessActivity_SubEditorClosed(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SubEditorClosedEventArgs) Handles sprBusinessActivity.SubEditorClosed

        Dim SubEditorSpread As FarPoint.Win.Spread.FpSpread
        SubEditorSpread = CType(e.SubEditor, FarPoint.Win.Spread.FpSpread)

        If SubEditorSpread.ActiveSheet.SelectionCount > 0 Then
            Select Case e.Column
                Case 0
                    If SubEditorSpread.ActiveSheet.NonEmptyRowCount = 0 Then Exit Sub
                    sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text = SubEditorSpread.ActiveSheet.Cells(SubEditorSpread.ActiveSheet.ActiveRowIndex, 3).Text

                    sprBusinessActivity_Sheet1.Cells(e.Row, 1).Text = SubEditorSpread.ActiveSheet.Cells(SubEditorSpread.ActiveSheet.ActiveRowIndex, 2).Text

            End Select
        End If
    End Sub
    ''' <summary>
    ''' Formats the drop-down grid each time it opens for column 0: it hides column 0, labels and
    ''' sizes columns 1 to 3, and merges repeated Sector values into single cells. Any error jumps
    ''' to Err1 and leaves, which can leave the formatting partly applied.
    ''' </summary>
    Private Sub sprBusinessActivity_SubEditorOpening(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SubEditorOpeningEventArgs) Handles sprBusinessActivity.SubEditorOpening
        On Error GoTo Err1

        Dim SubEditorSpread As FarPoint.Win.Spread.FpSpread
        If e.Column <> 0 Then Exit Sub
        SubEditorSpread = CType(e.SubEditor, FarPoint.Win.Spread.FpSpread)
        SubEditorSpread.BorderStyle = BorderStyle.FixedSingle
        SubEditorSpread.Width = 545
        SubEditorSpread.Height = 0
        SubEditorSpread.ActiveSheet.Columns(0).Visible = False
        SubEditorSpread.ActiveSheet.ColumnHeader.Columns(1).ForeColor = Color.Navy
        SubEditorSpread.ActiveSheet.ColumnHeader.Columns(2).ForeColor = Color.Navy
        SubEditorSpread.ActiveSheet.ColumnHeader.Columns(3).ForeColor = Color.Navy
        SubEditorSpread.ActiveSheet.Columns(1).Label = "Sector"
        SubEditorSpread.ActiveSheet.Columns(2).Label = "SubSector"
        SubEditorSpread.ActiveSheet.Columns(3).Label = "Code"
        SubEditorSpread.ActiveSheet.Columns(1).Width = 150
        SubEditorSpread.ActiveSheet.Columns(2).Width = 250
        SubEditorSpread.ActiveSheet.Columns(3).Width = 50
        SubEditorSpread.ActiveSheet.Columns(1).MergePolicy = FarPoint.Win.Spread.Model.MergePolicy.Always

        ' Clears the active row and column so that no row appears preselected when the list opens.
        SubEditorSpread.ActiveSheet.ActiveRowIndex = -1
        SubEditorSpread.ActiveSheet.ActiveColumnIndex = -1
ExitHere:
        Exit Sub
Err1:
        Resume ExitHere
    End Sub

    Private Sub sprBusinessActivity_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBusinessActivity.MouseDown
        activeSpread = sprBusinessActivity
    End Sub

    ''' <summary>
    ''' Rows 5, 25, 113 and 115 of sprPLAccount each open their own detail panel; these are the same
    ''' rows the matching btnPLDetails handlers write totals into. The panel is placed 150 left of
    ''' and 100 above the mouse position, so a mouse at (500, 400) gives (350, 300).
    ''' </summary>
    Private Sub sprPLAccount_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPLAccount.ButtonClicked
        Dim tmppnl As Panel = Nothing
        Select Case e.Row
            Case 5
                tmppnl = pnlPLDetails1

            Case 25
                tmppnl = pnlPLDetails2

            Case 113
                tmppnl = pnlPLDetails3

            Case 115
                tmppnl = pnlPLDetails4
        End Select
        tmppnl.Size = New Point(304, 150)
        tmppnl.Location = New Point(MousePosition.X - 150, MousePosition.Y - 100)
        tmppnl.Visible = True
        tmppnl.BringToFront()
    End Sub

    ''' <summary>
    ''' With blnAutoCalculate on, any edit in this sheet copies cell (130, 7) into sprSchBP cell
    ''' (22, 5).
    ''' </summary>
    Private Sub sprPLAccount_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPLAccount.Change

        If blnAutoCalculate Then sprSchBP_Sheet1.Cells(22, 5).Value = Val(sprPLAccount_Sheet1.Cells(130, 7).Value)

    End Sub

    ''' <summary>
    ''' Totals the first detail panel into sprPLAccount row 5, column 7, then hides the panel; the
    ''' other three buttons do the same for rows 25, 113 and 115.
    ''' </summary>
    Public Sub btnPLDetails1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPLDetails1.Click
        TotalPLDetails(sprPLDetails1_Sheet1, 5, 7)
        pnlPLDetails1.Visible = False
    End Sub

    Public Sub btnPLDetails2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPLDetails2.Click
        TotalPLDetails(sprPLDetails2_Sheet1, 25, 7)
        pnlPLDetails2.Visible = False
    End Sub

    Public Sub btnPLDetails3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPLDetails3.Click
        TotalPLDetails(sprPLDetails3_Sheet1, 113, 7)
        pnlPLDetails3.Visible = False
    End Sub

    Public Sub btnPLDetails4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPLDetails4.Click
        TotalPLDetails(sprPLDetails4_Sheet1, 115, 7)
        pnlPLDetails4.Visible = False
    End Sub

    ''' <summary>
    ''' Sums column 1 of the detail sheet over its NonEmptyRowCount rows and writes the sum into
    ''' sprPLAccount at DetailRow, DetailCol. A zero total writes nothing, so the account cell keeps
    ''' its earlier value. Example: details of 1200 and 300 for panel 2 put 1500 in (25, 7).
    ''' </summary>
    Private Sub TotalPLDetails(ByVal Spread As FarPoint.Win.Spread.SheetView, ByVal DetailRow As Integer, ByVal DetailCol As Integer)
        Dim Total As Double = 0
        Dim btnCT As New FarPoint.Win.Spread.CellType.ButtonCellType
        For i = 0 To Spread.NonEmptyRowCount - 1
            Total = Total + Val(Spread.Cells(i, 1).Value)
        Next
        If Total = 0 Then
            btnCT.Text = "Details"
        Else
            btnCT.Text = Total
            sprPLAccount_Sheet1.Cells(DetailRow, DetailCol).Value = Total
        End If
    End Sub

    ''' <summary>
    ''' Each detail grid grows by one row on forward advance, the same rule as the deduction grids.
    ''' </summary>
    Private Sub sprPLDetails1_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails1.Advance
        If e.AdvanceNext Then
            sprPLDetails1_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprPLDetails2_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails2.Advance
        If e.AdvanceNext Then
            sprPLDetails2_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprPLDetails3_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails3.Advance
        If e.AdvanceNext Then
            sprPLDetails3_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprPLDetails4_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails4.Advance
        If e.AdvanceNext Then
            sprPLDetails4_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprPLDetails1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLDetails1.MouseDown
        activeSpread = sprPLDetails1
    End Sub

    Private Sub sprPLDetails2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLDetails2.MouseDown
        activeSpread = sprPLDetails2
    End Sub

    Private Sub sprPLDetails3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLDetails3.MouseDown
        activeSpread = sprPLDetails3
    End Sub

    Private Sub sprPLDetails4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLDetails4.MouseDown
        activeSpread = sprPLDetails4
    End Sub

    ''' <summary>
    ''' The goods, raw-material and finished-product grids use the same forward-advance growth and
    ''' record themselves in activeSpread on click.
    ''' </summary>
    Private Sub sprGoodsTraded_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprGoodsTraded.Advance
        If e.AdvanceNext Then
            sprGoodsTraded_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprGoodsTraded_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprGoodsTraded.MouseDown
        activeSpread = sprGoodsTraded
    End Sub

    Private Sub sprRawmaterial_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprRawmaterial.Advance
        If e.AdvanceNext Then
            sprRawmaterial_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprRawmaterial_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprRawmaterial.MouseDown
        activeSpread = sprRawmaterial
    End Sub

    Private Sub sprFinishedProduct_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFinishedProduct.Advance
        If e.AdvanceNext Then
            sprFinishedProduct_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprFinishedProduct_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprFinishedProduct.MouseDown
        activeSpread = sprFinishedProduct
    End Sub

    ''' <summary>
    ''' A change in any of the four income boxes recomputes txtTotal, and that in turn fires
    ''' txtTotal_TextChanged.
    ''' </summary>
    Private Sub txtHPIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBusinessIncome.TextChanged, txtCGIncome.TextChanged, txtTotalOtherSourceIncome.TextChanged, txtHPIncome.TextChanged
        txtTotal.Text = Val(txtHPIncome.Text) + Val(txtBusinessIncome.Text) + Val(txtCGIncome.Text) + Val(txtTotalOtherSourceIncome.Text)
    End Sub

    ''' <summary>
    ''' Writing the business sum into txtBusinessIncome fires the txtTotal handler above.
    ''' </summary>
    Private Sub txtPGFromBusiness_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPFFromSpecifiedBusiness.TextChanged, txtPGFromBusiness.TextChanged, txtPFFromSpeculativeBusiness.TextChanged
        txtBusinessIncome.Text = Val(txtPGFromBusiness.Text) + Val(txtPFFromSpeculativeBusiness.Text) + Val(txtPFFromSpecifiedBusiness.Text)
    End Sub

    ''' <summary>
    ''' Writing txtTotalSTCG fires the handler that recomputes txtCGIncome.
    ''' </summary>
    Private Sub txtSTCG15Per_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSTCG30Per.TextChanged, txtSTGCAppRate.TextChanged, txtSTCG15Per.TextChanged
        txtTotalSTCG.Text = Val(txtSTCG15Per.Text) + Val(txtSTCG30Per.Text) + Val(txtSTGCAppRate.Text)
    End Sub

    ''' <summary>
    ''' Writing txtLTCG likewise drives the txtCGIncome recomputation.
    ''' </summary>
    Private Sub txtLTCG15Per_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLTCG20Per.TextChanged, txtLTCG15Per.TextChanged
        txtLTCG.Text = Val(txtLTCG15Per.Text) + Val(txtLTCG20Per.Text)
    End Sub

    ''' <summary>
    ''' Writing txtCGIncome feeds the txtTotal recomputation.
    ''' </summary>
    Private Sub txtTotalSTCG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLTCG.TextChanged, txtTotalSTCG.TextChanged
        txtCGIncome.Text = Val(txtTotalSTCG.Text) + Val(txtLTCG.Text)
    End Sub

    ''' <summary>
    ''' Writing txtTotalOtherSourceIncome likewise feeds txtTotal.
    ''' </summary>
    Private Sub txtOtherIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRaceHorseIncome.TextChanged, txtOtherIncome.TextChanged, txtIncSplRate.TextChanged
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)
    End Sub

    ''' <summary>
    ''' Subtracts current-year losses from the total, floored at 0: a total of 5000 with losses of
    ''' 7000 gives 0, not -2000. It reruns when either input changes.
    ''' </summary>
    Private Sub txtTotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLossesOfCurrentYear.TextChanged, txtTotal.TextChanged
        If Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text) < 0 Then
            txtBalanceAftSetOff.Text = 0
        Else
            txtBalanceAftSetOff.Text = Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)
        End If
    End Sub

    ''' <summary>
    ''' Last step of the chain: subtracts the brought-forward amount, also floored at 0, so a
    ''' balance of 3000 less 1000 gives 2000.
    ''' </summary>
    Private Sub txtBalanceAftSetOff_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBfLossesSetOff.TextChanged, txtBalanceAftSetOff.TextChanged
        If Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text) < 0 Then
            txtGrossTotalIncome.Text = 0
        Else
            txtGrossTotalIncome.Text = Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)
        End If
    End Sub
End Class
