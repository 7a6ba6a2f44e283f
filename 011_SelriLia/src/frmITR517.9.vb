' Event handlers and helpers for a data-entry form built from FarPoint Spread grids and text
' boxes. Totals move upward through chained TextChanged handlers. For example, the STCG boxes feed
' txtTotalSTCG, which feeds txtCGIncome, which feeds txtTotal, so setting one leaf box refreshes
' every level above it. Popup detail grids sum their column 1 into a cell of a parent sheet when
' their button is clicked. CGSetOff reads loss and current-year figures from one grid, distributes
' each loss column over gain rows in a fixed order, then copies column 8 results into another grid
' and into the leaf text boxes. MouseDown handlers record the last clicked grid in the shared
' activeSpread field, and Advance handlers add a row when the user moves past the last cell.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing
Imports System.Windows.Forms
Imports SelriLia.ClstaxproCore
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums column 1 of every row up to NonEmptyRowCount in the given detail sheet, with Val
    ''' turning blank or non-numeric cells into 0. It then replaces the target cell on
    ''' sprSTCG_Sheet1 with a new button cell captioned by that total. Example: detail rows holding
    ''' 100 and 250 give a button captioned "350" whose value is 350.
    ''' </summary>
    Sub TotalSTCGDetails(ByVal Spread As FarPoint.Win.Spread.SheetView, ByVal DetailRow As Int32, ByVal DetailCol As Int32)
        Dim objBtn As New ButtonCellType
        Dim dblTotal As Double = 0
        Dim i As Int32
        For i = 0 To Spread.NonEmptyRowCount - 1
            dblTotal = dblTotal + Val(Spread.Cells(i, 1).Value)
        Next
        ' A zero total restores the "Details" caption and writes 0, so emptying the detail grid
        ' also clears the parent cell. A negative total such as -50 takes the Else branch and is
        ' shown as "-50".
        If dblTotal = 0 Then
            objBtn.Text = "Details"
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = objBtn
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0
        Else
            ' The Double total is converted implicitly to the button's caption string.
            objBtn.Text = dblTotal
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = objBtn
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = dblTotal
        End If
    End Sub
    ''' <summary>
    ''' Rejects any value above 100 by clearing the box. Clearing raises TextChanged again, but
    ''' Val("") is 0, so the second call does nothing and no loop occurs.
    ''' </summary>
    Private Sub mskShareAOP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskShareAOP.TextChanged
        If Val(mskShareAOP.Text) > 100 Then
            MessageBox.Show("Percentage should be less than or equal to 100")
            mskShareAOP.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Distributes the loss amounts held in row 0 against the current-year amounts held in column 2
    ''' of sprCGSetOffLOsses_Sheet1. Each loss column is consumed row by row in a fixed priority,
    ''' and each amount applied is written where that row meets that column. Every pass takes the
    ''' available amounts read at the start, so one column's pass does not reduce what the next
    ''' column sees for the same row.
    ''' </summary>
    Private Sub CGSetOff()
        Dim dblCurrYear10Per As Double = 0
        Dim dblCurrYear20Per As Double = 0
        Dim dblCurrYear22Per As Double = 0
        Dim dblCurrYear30Per As Double = 0
        Dim dblLossSetoff10Per As Double = 0
        Dim dblLossSetoff30Per As Double = 0
        Dim dblLossSetoff22Per As Double = 0
        Dim dblLossSetoff20Per As Double = 0
        Dim Loss20Per As Double = 0
        Dim LossBal As Double = 0
        'Input
        dblLossSetoff30Per = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value)
        ' Row 0, columns 3 to 7, hold the loss amounts. Only the column 3, 5, 6 and 7 values take
        ' part in the set-off below.
        Loss20Per = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value)
        dblLossSetoff10Per = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value)
        dblLossSetoff22Per = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value)
        dblLossSetoff20Per = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value)
        ' These use implicit conversion instead of Val. An empty cell (Nothing) becomes 0, while
        ' non-numeric text raises a cast exception.
        dblCurrYear10Per = sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value
        dblCurrYear30Per = sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value
        dblCurrYear20Per = sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value
        dblCurrYear22Per = sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value
        'clear screen
        Dim i As Int32
        ' Blanks a fixed set of cells in rows 1 to 5 before recomputing, so amounts from an
        ' earlier run do not remain when a branch below is skipped. Clearing goes through Text,
        ' whereas results are written through Value.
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
        'Current year 30% setoff
        If dblLossSetoff30Per > 0 Then
            If dblCurrYear30Per > 0 Then
                LossBal = dblCurrYear30Per
                ' When the row's amount covers the remaining loss, the whole remainder is written
                ' and the loss drops to 0. Every later check then fails, so no further row is
                ' touched.
                If LossBal >= dblLossSetoff30Per Then
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = dblLossSetoff30Per
                    dblLossSetoff30Per = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = LossBal
                    dblLossSetoff30Per = dblLossSetoff30Per - LossBal
                End If
            End If
            ' Reached with a positive value only when row 3 could not absorb the entire loss.
            If dblLossSetoff30Per > 0 Then
                If dblCurrYear22Per > 0 Then
                    LossBal = dblCurrYear22Per
                    If LossBal >= dblLossSetoff30Per Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = dblLossSetoff30Per
                        dblLossSetoff30Per = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = LossBal
                        dblLossSetoff30Per = dblLossSetoff30Per - LossBal
                    End If
                End If
            End If
            If dblLossSetoff30Per > 0 Then
                If dblCurrYear20Per > 0 Then
                    LossBal = dblCurrYear20Per
                    If LossBal >= dblLossSetoff30Per Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = dblLossSetoff30Per
                        dblLossSetoff30Per = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = LossBal
                        dblLossSetoff30Per = dblLossSetoff30Per - LossBal
                    End If
                End If
            End If
        End If
        ' Column 5 loss follows the same pattern in the order row 1, row 5, row 4. It uses the
        ' original row figures, not what is left after the column 3 pass.
        If dblLossSetoff10Per > 0 Then
            If dblCurrYear10Per > 0 Then
                LossBal = dblCurrYear10Per
                If LossBal >= dblLossSetoff10Per Then
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = dblLossSetoff10Per
                    dblLossSetoff10Per = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = LossBal
                    dblLossSetoff10Per = dblLossSetoff10Per - LossBal
                End If
            End If
            If dblLossSetoff10Per > 0 Then
                If dblCurrYear22Per > 0 Then
                    LossBal = dblCurrYear22Per
                    If LossBal >= dblLossSetoff10Per Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = dblLossSetoff10Per
                        dblLossSetoff10Per = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = LossBal
                        dblLossSetoff10Per = dblLossSetoff10Per - LossBal
                    End If
                End If
            End If
            If dblLossSetoff10Per > 0 Then
                If dblCurrYear20Per > 0 Then
                    LossBal = dblCurrYear20Per
                    If LossBal >= dblLossSetoff10Per Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = dblLossSetoff10Per
                        dblLossSetoff10Per = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = LossBal
                        dblLossSetoff10Per = dblLossSetoff10Per - LossBal
                    End If
                End If
            End If
        End If
        ' Column 6 loss is matched only against row 5. When row 5 has no positive amount, 0 is
        ' written explicitly, and any unabsorbed remainder is not carried to another row.
        If dblLossSetoff22Per > 0 Then
            If dblCurrYear22Per > 0 Then
                LossBal = dblCurrYear22Per
                If LossBal >= dblLossSetoff22Per Then
                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = dblLossSetoff22Per
                    dblLossSetoff22Per = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = LossBal
                    dblLossSetoff22Per = dblLossSetoff22Per - LossBal
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = 0
            End If
        End If
        ' Column 7 loss is matched only against row 4, with the same zero-write rule as column 6.
        If dblLossSetoff20Per > 0 Then
            If dblCurrYear20Per > 0 Then
                LossBal = dblCurrYear20Per
                If LossBal >= dblLossSetoff20Per Then
                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = dblLossSetoff20Per
                    dblLossSetoff20Per = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = LossBal
                    dblLossSetoff20Per = dblLossSetoff20Per - LossBal
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = 0
            End If
        End If
        'Long term after set off
        sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        ' Column 8 is never written by this method. Its rows 1 to 5 are read after the set-off
        ' cells change and copied to rows 4 to 8 of sprCurrYearSetoff_Sheet1 and to the five leaf
        ' text boxes. Setting those boxes fires the TextChanged chain that recomputes
        ' txtTotalSTCG, txtLTCG, txtCGIncome and txtTotal.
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
    ''' AdvanceNext is true when the user moves forward past the last cell. Adding a row there lets
    ''' entry continue without a separate add-row action. The other Advance handlers below work the
    ''' same way.
    ''' </summary>
    Private Sub sprDeduct8_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct8.Advance
        If e.AdvanceNext Then
            sprDeduct8_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDeduct9_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct9.Advance
        If e.AdvanceNext Then
            sprDeduct9_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Each of the four donation boxes recomputes the same sum, so editing any one refreshes the
    ''' total, and blank boxes count as 0. Example: 5000, blank, 2000 and 300 give 7300.
    ''' </summary>
    Private Sub txtTotal80GA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotal80GA.TextChanged
        txtTotalDonations.Text = Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub

    Private Sub txtTotal80GB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotal80GB.TextChanged
        txtTotalDonations.Text = Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub

    Private Sub txtTotal80GC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotal80GC.TextChanged
        txtTotalDonations.Text = Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub

    Private Sub txtTotal80GD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotal80GD.TextChanged
        txtTotalDonations.Text = Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub

    ''' <summary>
    ''' Same pattern for the eligible amounts: a change in any of the four boxes rewrites
    ''' txtTotalElgDonation from all four.
    ''' </summary>
    Private Sub txtElgAmtTotal80GA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtElgAmtTotal80GA.TextChanged
        txtTotalElgDonation.Text = Val(txtElgAmtTotal80GA.Text) + Val(txtElgAmtTotal80GB.Text) + Val(txtElgAmtTotal80GC.Text) + Val(txtElgAmtTotal80GD.Text)
    End Sub

    Private Sub txtElgAmtTotal80GB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtElgAmtTotal80GB.TextChanged
        txtTotalElgDonation.Text = Val(txtElgAmtTotal80GA.Text) + Val(txtElgAmtTotal80GB.Text) + Val(txtElgAmtTotal80GC.Text) + Val(txtElgAmtTotal80GD.Text)
    End Sub

    Private Sub txtElgAmtTotal80GC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtElgAmtTotal80GC.TextChanged
        txtTotalElgDonation.Text = Val(txtElgAmtTotal80GA.Text) + Val(txtElgAmtTotal80GB.Text) + Val(txtElgAmtTotal80GC.Text) + Val(txtElgAmtTotal80GD.Text)
    End Sub

    Private Sub txtElgAmtTotal80GD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtElgAmtTotal80GD.TextChanged
        txtTotalElgDonation.Text = Val(txtElgAmtTotal80GA.Text) + Val(txtElgAmtTotal80GB.Text) + Val(txtElgAmtTotal80GC.Text) + Val(txtElgAmtTotal80GD.Text)
    End Sub
    ''' <summary>
    ''' Owner-draws each tab header, which WinForms raises only when the control's DrawMode is an
    ''' owner-draw mode. The selected tab is drawn in bold navy, vertically centred by the
    ''' StringFormat inside its bounds. Other tabs are drawn in black in the form's font, 6 pixels
    ''' from the left edge.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim tabCtrl As TabControl = CType(sender, TabControl)
        Dim g As Graphics = e.Graphics
        Dim tabname As String = tabCtrl.TabPages(e.Index).Text
        Dim textSize As SizeF = g.MeasureString(tabname, tabCtrl.Font)
        Dim tabLeft As Integer = e.Bounds.Left + 6
        ' Centres the text vertically from its measured height. Example: bounds top 2, height 24
        ' and text height 14 give 2 + (24 - 14) / 2 = 7.
        Dim tabTop As Integer = CInt(e.Bounds.Top + (e.Bounds.Height - textSize.Height) / 2)
        If tabCtrl.SelectedIndex = e.Index Then
            Dim sf As New StringFormat()
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            Dim cf As New Font(TabControl1.Font, FontStyle.Bold)
            e.Graphics.DrawString(TabControl1.TabPages(e.Index).Text, cf, Brushes.Navy, e.Bounds, New StringFormat(sf))
        Else
            g.DrawString(tabname, Me.Font, Brushes.Black, tabLeft, tabTop)
        End If
    End Sub
    ''' <summary>
    ''' The -1 guard skips the call raised when the selection is cleared. "Original" blanks the date
    ''' and receipt fields, "Revised" fills in the return code text, and any other text changes
    ''' nothing.
    ''' </summary>
    Private Sub cboReturnType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If cboReturnType.SelectedIndex = -1 Then Exit Sub
        Select Case cboReturnType.Text
            Case "Original"
                mskRetDate.Text = ""
                txtReceiptNo.Text = ""
            Case "Revised"
                cboReturnCode.Text = "17-Revised Return-139(5)"
        End Select
    End Sub
    ''' <summary>
    ''' CheckedChanged also fires when a button is unchecked. The Checked test makes only the newly
    ''' selected button act, enabling the representative fields.
    ''' </summary>
    Private Sub rdoYes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoYes.CheckedChanged
        If rdoYes.Checked = True Then
            txtReprName.Enabled = True
            txtReprAddress.Enabled = True
            mskReprPAN.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Selecting No blanks the representative fields before disabling them, so no stale name,
    ''' address or PAN remains stored in the form.
    ''' </summary>
    Private Sub rdoNo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoNo.CheckedChanged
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
    ''' activeSpread records the grid the user last clicked, and each MouseDown handler below
    ''' overwrites it with its own grid.
    ''' </summary>
    Private Sub sprOSOther_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOSOther.MouseDown
        activeSpread = sprOSOther
    End Sub

    Private Sub sprOS2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOS2.MouseDown
        activeSpread = sprOS2
    End Sub

    ''' <summary>
    ''' Restarts the total at 0 on every change, then accumulates column 10 through the text box
    ''' itself, with each step reading the box back through Val. Example: rows holding 1200 and 800
    ''' move the box through "0", "1200" and "2000".
    ''' </summary>
    Private Sub sprMemberInfo_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprMemberInfo.Change
        Dim intRow As Int32
        txtTotalRenumeration.Text = 0
        For intRow = 0 To sprMemberInfo_Sheet1.NonEmptyRowCount - 1
            txtTotalRenumeration.Text = Val(txtTotalRenumeration.Text) + Val(sprMemberInfo_Sheet1.Cells(intRow, 10).Value)
        Next
    End Sub

    ''' <summary>
    ''' Column 0 is given the cell type held in mcbBusinessCode only when the user enters that cell,
    ''' so other columns keep their own editors.
    ''' </summary>
    Private Sub sprBusinessActivity_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprBusinessActivity.EnterCell
        If e.Column = 0 Then
            sprBusinessActivity_Sheet1.Cells(e.Row, 0).CellType = mcbBusinessCode
        End If
    End Sub

    ''' <summary>
    ''' The sub-editor is cast to an FpSpread list. When a row is selected in column 0 and the list
    ''' is not empty, the active row's "Code" (column 3) goes to column 0 and its "SubSector"
    ''' (column 2) goes to column 1.
    ''' </summary>
    Public Sub sprBusinessActivity_SubEditorClosed(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SubEditorClosedEventArgs) Handles sprBusinessActivity.SubEditorClosed
        Dim s As FpSpread = CType(e.SubEditor, FpSpread)
        If s.ActiveSheet.SelectionCount > 0 Then
            Select Case e.Column
                Case 0
                    If s.ActiveSheet.NonEmptyRowCount = 0 Then Exit Sub

                    sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text = s.ActiveSheet.Cells(s.ActiveSheet.ActiveRowIndex, 3).Text
                    sprBusinessActivity_Sheet1.Cells(e.Row, 1).Text = s.ActiveSheet.Cells(s.ActiveSheet.ActiveRowIndex, 2).Text
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Shapes the column 0 drop-down list before it opens: it hides column 0, labels and sizes
    ''' columns 1 to 3, and merges equal adjacent sector values in column 1. Any error jumps to L1,
    ''' which resumes at L0 and exits, leaving the formatting partly applied with no message.
    ''' </summary>
    Private Sub sprBusinessActivity_SubEditorOpening(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SubEditorOpeningEventArgs) Handles sprBusinessActivity.SubEditorOpening
        On Error GoTo L1
        Select Case e.Column
            Case 0
                Dim s As FpSpread = CType(e.SubEditor, FpSpread)
                s.BorderStyle = BorderStyle.FixedSingle
                s.Width = 545
                s.Height = 0
                s.ActiveSheet.Columns(0).Visible = False
                s.ActiveSheet.ColumnHeader.Columns(1).ForeColor = Color.Navy
                s.ActiveSheet.ColumnHeader.Columns(2).ForeColor = Color.Navy
                s.ActiveSheet.ColumnHeader.Columns(3).ForeColor = Color.Navy
                s.ActiveSheet.Columns(1).Label = "Sector"
                s.ActiveSheet.Columns(2).Label = "SubSector"
                s.ActiveSheet.Columns(3).Label = "Code"
                s.ActiveSheet.Columns(1).Width = 150
                s.ActiveSheet.Columns(2).Width = 250
                s.ActiveSheet.Columns(3).Width = 50
                s.ActiveSheet.Columns(1).MergePolicy = FarPoint.Win.Spread.Model.MergePolicy.Always
                ' Setting both active indexes to -1 opens the list with no row preselected.
                ' SubEditorClosed then copies only a row the user actually chose.
                s.ActiveSheet.ActiveRowIndex = -1
                s.ActiveSheet.ActiveColumnIndex = -1
        End Select
L0:
        Exit Sub
L1:
        Resume L0
    End Sub

    Private Sub sprBusinessActivity_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBusinessActivity.MouseDown
        activeSpread = sprBusinessActivity
    End Sub

    ''' <summary>
    ''' Each of the four button rows opens its own detail panel next to the cursor. These rows match
    ''' the row numbers that the btnPLDetails handlers pass to TotalPLDetails.
    ''' </summary>
    Private Sub sprPLAccount_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPLAccount.ButtonClicked
        Dim pnlPLDetails As Panel = Nothing
        Select Case e.Row
            Case 5
                pnlPLDetails = pnlPLDetails1
            Case 26
                pnlPLDetails = pnlPLDetails2
            Case 114
                pnlPLDetails = pnlPLDetails3
            Case 116
                pnlPLDetails = pnlPLDetails4
        End Select

        pnlPLDetails.Size = New Point(304, 150)
        pnlPLDetails.Location = New Point(Control.MousePosition.X - 150, Control.MousePosition.Y - 100)
        pnlPLDetails.Visible = True
        pnlPLDetails.BringToFront()
    End Sub

    ''' <summary>
    ''' Only while blnAutoCalculate is set, any change in the account grid copies cell (131, 7) into
    ''' cell (22, 5) of sprSchBP_Sheet1.
    ''' </summary>
    Private Sub sprPLAccount_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPLAccount.Change
        If blnAutoCalculate Then
            sprSchBP_Sheet1.Cells(22, 5).Value = Val(sprPLAccount_Sheet1.Cells(131, 7).Value)
        End If
    End Sub

    ''' <summary>
    ''' Each details button writes its grid's total into column 7 of the row that opened the panel,
    ''' then hides the panel. The row pairs are 5, 26, 114 and 116.
    ''' </summary>
    Public Sub btnPLDetails1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPLDetails1.Click
        TotalPLDetails(sprPLDetails1_Sheet1, 5, 7)
        pnlPLDetails1.Visible = False
    End Sub

    Public Sub btnPLDetails2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPLDetails2.Click
        TotalPLDetails(sprPLDetails2_Sheet1, 26, 7)
        pnlPLDetails2.Visible = False
    End Sub

    Public Sub btnPLDetails3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPLDetails3.Click
        TotalPLDetails(sprPLDetails3_Sheet1, 114, 7)
        pnlPLDetails3.Visible = False
    End Sub

    Public Sub btnPLDetails4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPLDetails4.Click
        TotalPLDetails(sprPLDetails4_Sheet1, 116, 7)
        pnlPLDetails4.Visible = False
    End Sub
    ''' <summary>
    ''' Sums column 1 of the detail sheet the same way TotalSTCGDetails does. Unlike that method,
    ''' only a nonzero total is written into sprPLAccount_Sheet1, and a zero total leaves the cell's
    ''' existing value in place.
    ''' </summary>
    Private Sub TotalPLDetails(ByVal Spread As FarPoint.Win.Spread.SheetView, ByVal DetailRow As Int32, ByVal DetailCol As Int32)
        Dim objBtn As New ButtonCellType
        Dim dblTotal As Double = 0
        Dim i As Int32
        For i = 0 To Spread.NonEmptyRowCount - 1
            dblTotal = dblTotal + Val(Spread.Cells(i, 1).Value)
        Next
        If dblTotal = 0 Then
            objBtn.Text = "Details"
        Else
            objBtn.Text = dblTotal
            sprPLAccount_Sheet1.Cells(DetailRow, DetailCol).Value = dblTotal
        End If
    End Sub

    ''' <summary>
    ''' Grows the detail grid by one row when the user advances past its last cell. The three grids
    ''' that follow repeat this.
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

    ''' <summary>
    ''' Records this detail grid as activeSpread.
    ''' </summary>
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
    ''' The goods, raw material and finished product grids below use the same pair of Advance and
    ''' MouseDown handlers.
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
    ''' One handler serves all four income heads, so a change in any of them recomputes txtTotal
    ''' from all four.
    ''' </summary>
    Private Sub txtHPIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHPIncome.TextChanged, txtBusinessIncome.TextChanged, txtCGIncome.TextChanged, txtTotalOtherSourceIncome.TextChanged
        txtTotal.Text = Val(txtHPIncome.Text) + Val(txtBusinessIncome.Text) + Val(txtCGIncome.Text) + Val(txtTotalOtherSourceIncome.Text)
    End Sub

    ''' <summary>
    ''' The business components sum into txtBusinessIncome, whose change then reaches the txtTotal
    ''' handler above.
    ''' </summary>
    Private Sub txtPGFromBusiness_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPGFromBusiness.TextChanged, txtPFFromSpeculativeBusiness.TextChanged, txtPFFromSpecifiedBusiness.TextChanged, txtBP115BBF.TextChanged
        txtBusinessIncome.Text = Val(txtPGFromBusiness.Text) + Val(txtPFFromSpeculativeBusiness.Text) + Val(txtPFFromSpecifiedBusiness.Text) + Val(txtBP115BBF.Text)
    End Sub

    ''' <summary>
    ''' This is the first link of the capital gains chain: changing txtTotalSTCG fires the handler
    ''' that rebuilds txtCGIncome.
    ''' </summary>
    Private Sub txtSTCG15Per_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSTCG15Per.TextChanged, txtSTGCAppRate.TextChanged, txtSTCG30Per.TextChanged
        txtTotalSTCG.Text = Val(txtSTCG15Per.Text) + Val(txtSTCG30Per.Text) + Val(txtSTGCAppRate.Text)
    End Sub

    Private Sub txtLTCG15Per_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLTCG15Per.TextChanged, txtLTCG20Per.TextChanged
        txtLTCG.Text = Val(txtLTCG15Per.Text) + Val(txtLTCG20Per.Text)
    End Sub

    ''' <summary>
    ''' Updating txtCGIncome in turn triggers the txtTotal recomputation.
    ''' </summary>
    Private Sub txtTotalSTCG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalSTCG.TextChanged, txtLTCG.TextChanged
        txtCGIncome.Text = Val(txtTotalSTCG.Text) + Val(txtLTCG.Text)
    End Sub

    ''' <summary>
    ''' The other-source components sum into txtTotalOtherSourceIncome, which is one of the four
    ''' inputs to txtTotal.
    ''' </summary>
    Private Sub txtOtherIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOtherIncome.TextChanged, txtIncSplRate.TextChanged, txtRaceHorseIncome.TextChanged
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)
    End Sub

End Class
