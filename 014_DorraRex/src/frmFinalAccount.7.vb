' Handlers for the final-account form's toolbar and picture buttons act on whichever spread is in
' activeSpread, or on sprActiveSheet, sprSpreadSheet and sprAccount1_Sheet1. They recalculate and
' total sheets, toggle column visibility, spread height and decimal formatting, and insert or
' delete rows. They also preview, print or export the active account, building headers from the
' first row of dtAssessee. The output handlers first check that activeSpread is set. A hover
' colour scheme takes its images from the hidden btnGreen and btnViolet buttons, and every button
' repeats that pattern.
Partial Public Class frmFinalAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recalculates sprSpreadSheet, then rebuilds both totals from zero by summing columns 3 and 7
    ''' of sprAccount1_Sheet1 with Val. For example, column 3 values 100 and 250 give an LHS total
    ''' of 350. Val turns non-numeric text into 0. Only rows below NonEmptyRowCount are visited.
    ''' </summary>
    Private Sub tsbCalculation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCalculation.Click
        CalculateTotalinSheet(sprSpreadSheet)
        txtLHSTotal1.Text = 0
        txtRHSTotal1.Text = 0
        For i As Integer = 0 To sprAccount1_Sheet1.NonEmptyRowCount - 1
            ' A "#NAME?" result in either total column ends the loop early, so the text boxes keep
            ' whatever partial sums the earlier rows produced.
            If sprAccount1_Sheet1.Cells(i, 3).Text = "#NAME?" Or sprAccount1_Sheet1.Cells(i, 7).Text = "#NAME?" Then
                Exit Sub
            End If
            txtLHSTotal1.Text = Val(txtLHSTotal1.Text) + Val(sprAccount1_Sheet1.Cells(i, 3).Value)
            txtRHSTotal1.Text = Val(txtRHSTotal1.Text) + Val(sprAccount1_Sheet1.Cells(i, 7).Value)
        Next
    End Sub

    Private Sub tsbHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbHide.Click
        ' Columns 4 and 0 are flipped independently, so each click inverts both. If their
        ' visibility ever differs, they stay out of step.
        If sprSpreadSheet.Columns(4).Visible = False Then
            sprSpreadSheet.Columns(4).Visible = True
        ElseIf sprSpreadSheet.Columns(4).Visible = True Then
            sprSpreadSheet.Columns(4).Visible = False
        End If
        If sprSpreadSheet.Columns(0).Visible = False Then
            sprSpreadSheet.Columns(0).Visible = True
        ElseIf sprSpreadSheet.Columns(0).Visible = True Then
            sprSpreadSheet.Columns(0).Visible = False
        End If
    End Sub

    Private Sub tsbOneAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOneAcc.Click
        ' Toggles between the collapsed height of 163 and the form height minus 300, e.g. 500 for
        ' an 800-pixel form. If the form was resized while expanded, neither value matches and the
        ' click does nothing.
        If activeSpread.Height = 163 Then
            activeSpread.Height = Me.Height - 300
            activeSpread.BringToFront()
        ElseIf activeSpread.Height = Me.Height - 300 Then
            activeSpread.Height = 163
        End If
    End Sub

    Private Sub tsbDecimal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDecimal.Click
        ' One NumberCellType instance is built and assigned to all four amount columns, so they
        ' always share the same range, separator and decimal setting.
        Dim column As New FarPoint.Win.Spread.CellType.NumberCellType

        Dim objcell As Object

        ' The read is late-bound through Object, so column 2 must already have a cell type that
        ' exposes DecimalPlaces. Its value decides the toggle for all four columns.
        objcell = sprSpreadSheet.Columns(2).CellType

        ' Limits entry to plus or minus 99,999,999,999 with comma grouping.
        column.MaximumValue = 99999999999.0
        column.MinimumValue = -99999999999.0
        column.ShowSeparator = True
        column.Separator = ","

        ' Zero decimals switch to two. Any other count, including 2, switches back to zero.
        If objcell.DecimalPlaces = 0 Then
            column.DecimalPlaces = 2

        Else
            column.DecimalPlaces = 0
        End If
        sprSpreadSheet.Columns(2).CellType = column
        sprSpreadSheet.Columns(3).CellType = column
        sprSpreadSheet.Columns(6).CellType = column
        sprSpreadSheet.Columns(7).CellType = column
    End Sub

    Private Sub mnuDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub picFinDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFinDeleteRow.Click
        ' The three named account sheets delete through DeleteRowHorizontal on sprActiveSheet. Any
        ' other spread uses DeleteRows on the spread itself. activeSpread must be set before this
        ' runs.
        Select Case activeSpread.Name
            Case "sprAccount1"
                DeleteRowHorizontal(sprActiveSheet)
            Case "sprAccount2"
                DeleteRowHorizontal(sprActiveSheet)
            Case "sprFinancialAccount"
                DeleteRowHorizontal(sprActiveSheet)
            Case Else
                DeleteRows(activeSpread)
        End Select
    End Sub

    Private Sub picFinInsertRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFinInsertRow.Click
        ' Insertion always goes through InsertRowHorizontal on sprActiveSheet, whichever spread is
        ' active.
        InsertRowHorizontal(sprActiveSheet)
    End Sub

    Private Sub picFinPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFinPreview.Click
        Dim strReportTitle As String
        Dim strPageSetup As String
        ' A click before any sheet is selected only shows a prompt, because the header and the
        ' print call both need activeSpread.
        If activeSpread Is Nothing Then
            ShowMessage("Click on sheet after that Click here.")
        Else
            ' The sprAccount1 header stacks the assessee name, office name and selected account,
            ' then the year end. The year comes from the first four characters of strFY plus one,
            ' e.g. "2019-20" gives 2019 + 1 = 2020. Row 0 of dtAssessee must exist.
            If activeSpread.Name = "sprAccount1" Then
                strPageSetup = "/fz""14""/c/fb1" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "/n/fz""11""/n/c/fb1" & dtAssessee.Rows(0).Item("OfficeName").ToString & "/fz""11""/n/c/fb1" & fpcboAccount1.Text & "/fz""11""/n/c/fb0For the Year ended on 31st March, " & (Val(Strings.Left(strFY, 4)) + 1).ToString & "/n"
                strReportTitle = "/fz""8""GalreRen Financial Desktop Account " & dtAssessee.Rows(0).Item("AssesseeName").ToString & " / F.Y." & strFY
                PrintSpreadSheet(activeSpread, strPageSetup, strReportTitle)
            ElseIf activeSpread.Name = "sprFinancialAccount" Then
                ' The financial account header uses fpcboAccountList1 and takes the year from
                ' cboFYAcc2 instead of strFY. It omits the office name. Spreads not matched here
                ' produce no preview.
                strPageSetup = "/fz""14""/c/fb1" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "/n/fz""11""/n/c/fb1" & fpcboAccountList1.Text & "/fz""11""/n/c/fb0For the Year ended on 31st March, " & (Val(Strings.Left(cboFYAcc2.Text, 4)) + 1).ToString & "/n"
                strReportTitle = "/fz""8""GalreRen Financial Desktop Account " & dtAssessee.Rows(0).Item("AssesseeName").ToString & " /F.Y." & cboFYAcc2.Text
                PrintSpreadSheet(activeSpread, strPageSetup, strReportTitle)
            ElseIf activeSpread.Name = "sprFinancialAccount" Then
                strPageSetup = "/fz""14""/c/fb1" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "/n/fz""11""/n/c/fb1" & fpcboAccountList1.Text & "/fz""11""/n/c/fb0For the Year ended on 31st March, " & (Val(Strings.Left(cboFYAcc2.Text, 4)) + 1).ToString & "/n"
                strReportTitle = "/fz""8""GalreRen Financial Desktop Account " & dtAssessee.Rows(0).Item("AssesseeName").ToString & " /F.Y." & cboFYAcc2.Text
                PrintSpreadSheet(activeSpread, strPageSetup, strReportTitle)
            End If
        End If

    End Sub

    Private Sub picFinPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFinPrint.Click
        Dim strReportTitle As String
        Dim strPageSetup As String
        If activeSpread Is Nothing Then
            ShowMessage("Click on sheet after that Click here.")
        Else
            ' Print builds the same headers as preview, per spread, and hands them to
            ' PrintSpreadSheet. A spread matching none of the names prints nothing.
            If activeSpread.Name = "sprAccount1" Then
                strPageSetup = "/fz""14""/c/fb1" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "/n/fz""11""/n/c/fb1" & fpcboAccount1.Text & "/fz""11""/n/c/fb0For the Year ended on 31st March, " & (Val(Strings.Left(strFY, 4)) + 1).ToString & "/n"
                strReportTitle = "/fz""8""GalreRen Financial Desktop Account " & dtAssessee.Rows(0).Item("AssesseeName").ToString & " /F.Y." & strFY
                PrintSpreadSheet(activeSpread, strPageSetup, strReportTitle)
            ElseIf activeSpread.Name = "sprFinancialAccount" Then
                strPageSetup = "/fz""14""/c/fb1" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "/n/fz""11""/n/c/fb1" & fpcboAccountList1.Text & "/fz""11""/n/c/fb0For the Year ended on 31st March, " & (Val(Strings.Left(cboFYAcc2.Text, 4)) + 1).ToString & "/n"
                strReportTitle = "/fz""8""GalreRen Financial Desktop Account " & dtAssessee.Rows(0).Item("AssesseeName").ToString & " /F.Y." & cboFYAcc2.Text
                PrintSpreadSheet(activeSpread, strPageSetup, strReportTitle)
            ElseIf activeSpread.Name = "sprFinancialAccount" Then
                strPageSetup = "/fz""14""/c/fb1" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "/n/fz""11""/n/c/fb1" & fpcboAccountList1.Text & "/fz""11""/n/c/fb0For the Year ended on 31st March, " & (Val(Strings.Left(cboFYAcc2.Text, 4)) + 1).ToString & "/n"
                strReportTitle = "/fz""8""GalreRen Financial Desktop Account " & dtAssessee.Rows(0).Item("AssesseeName").ToString & " /F.Y." & cboFYAcc2.Text
                PrintSpreadSheet(activeSpread, strPageSetup, strReportTitle)
            End If
        End If
    End Sub

    Private Sub picFinExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFinExcel.Click
        If activeSpread Is Nothing Then
            ShowMessage("Click on sheet after that Click here.")
        Else
            ' Only the three named account spreads are exported. Each passes the assessee name
            ' from the first dtAssessee row, and any other active spread is silently ignored.
            If activeSpread.Name = "sprAccount1" Then
                ExportSpreadsheetToExcel(CType(activeSpread, FarPoint.Win.Spread.FpSpread), dtAssessee.Rows(0).Item("AssesseeName").ToString)
            ElseIf activeSpread.Name = "sprFinancialAccount" Then
                ExportSpreadsheetToExcel(CType(activeSpread, FarPoint.Win.Spread.FpSpread), dtAssessee.Rows(0).Item("AssesseeName").ToString)
            ElseIf activeSpread.Name = "sprAccount2" Then
                ExportSpreadsheetToExcel(CType(activeSpread, FarPoint.Win.Spread.FpSpread), dtAssessee.Rows(0).Item("AssesseeName").ToString)
            End If
        End If
    End Sub

    Private Sub picFinHtml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFinHtml.Click
        If activeSpread Is Nothing Then
            ShowMessage("Click on sheet after that Click here.")
        Else
            ' HTML export follows the same three-spread rule as the Excel export and also uses the
            ' assessee name from row 0.
            If activeSpread.Name = "sprAccount1" Then
                ExportToHTML(CType(activeSpread, FarPoint.Win.Spread.FpSpread), dtAssessee.Rows(0).Item("AssesseeName").ToString)
            ElseIf activeSpread.Name = "sprFinancialAccount" Then
                ExportToHTML(CType(activeSpread, FarPoint.Win.Spread.FpSpread), dtAssessee.Rows(0).Item("AssesseeName").ToString)
            ElseIf activeSpread.Name = "sprAccount2" Then
                ExportToHTML(CType(activeSpread, FarPoint.Win.Spread.FpSpread), dtAssessee.Rows(0).Item("AssesseeName").ToString)
            End If
        End If
    End Sub

    Private Sub picFinMergePreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFinMergePreview.Click
        ' The flag is set before frmPrint is shown, so that form can see a merge request as it
        ' opens.
        blnMergePreview = True
        frmPrint.Show()
        frmPrint.BringToFront()
        If blnMergePreview = False Then
            ' Sheet numbers sent to frmPrint are 1 for sprAccount1, 2 for sprFinancialAccount and
            ' 3 for sprAccount2. The merged case lists all three as "1,2,3".
            If activeSpread.Name = "sprAccount1" Then
                frmPrint.txtAccountSheet.Text = 1
            ElseIf activeSpread.Name = "sprAccount2" Then
                frmPrint.txtAccountSheet.Text = 3
            ElseIf activeSpread.Name = "sprFinancialAccount" Then
                frmPrint.txtAccountSheet.Text = 2
            End If
        Else
            frmPrint.txtAccountSheet.Text = "1,2,3"
        End If
    End Sub

    Private Sub btnParticulars2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParticulars2.Click
        frmOptions.Show()
        frmOptions.BringToFront()
        ' The account-name panel is moved and sized on frmOptions before being raised and shown.
        ' blnAccountName then tells frmOptions that the panel was opened from this form.
        frmOptions.pnlAccountName.Location = New Point(7, 44)
        frmOptions.pnlAccountName.Size = New Point(553, 344)
        frmOptions.pnlAccountName.BringToFront()
        frmOptions.pnlAccountName.Visible = True
        frmOptions.blnAccountName = True
    End Sub

    ''' <summary>
    ''' Changes no visibility. It resets the background of every Button directly inside Panel1 to
    ''' the violet image, except btn and the two image-holder buttons, which would otherwise
    ''' overwrite their own source images.
    ''' </summary>
    Private Sub PanelVisibleFalse(ByRef btn As System.Windows.Forms.Button)

        For Each C As Control In Panel1.Controls
            If TypeOf (C) Is Button Then
                If C.Name <> btn.Name And C.Name <> "btnViolet" And C.Name <> "btnGreen" Then
                    C.BackgroundImage = btnViolet.BackgroundImage
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Hover swaps in btnGreen's image and leave restores btnViolet's. The same pair of handlers
    ''' repeats for each button below.
    ''' </summary>
    Private Sub btnParticulars2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnParticulars2.MouseHover
        btnParticulars2.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnParticulars2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnParticulars2.MouseLeave
        btnParticulars2.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    ''' <summary>
    ''' The save button uses the same green-on-hover, violet-on-leave swap as the other panel
    ''' buttons.
    ''' </summary>
    Private Sub btnFSave_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFSave.MouseHover
        btnFSave.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnFSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFSave.MouseLeave
        btnFSave.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    ''' <summary>
    ''' The financial account button follows the shared hover scheme.
    ''' </summary>
    Private Sub btnFinancialAccount_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFinancialAccount.MouseHover
        btnFinancialAccount.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnFinancialAccount_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFinancialAccount.MouseLeave
        btnFinancialAccount.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    ''' <summary>
    ''' The first account button follows the shared hover scheme.
    ''' </summary>
    Private Sub btnAccount1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccount1.MouseHover
        btnAccount1.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnAccount1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccount1.MouseLeave
        btnAccount1.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    ''' <summary>
    ''' The third save button follows the shared hover scheme.
    ''' </summary>
    Private Sub btnSaveAcc3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveAcc3.MouseHover
        btnSaveAcc3.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnSaveAcc3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveAcc3.MouseLeave
        btnSaveAcc3.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    ''' <summary>
    ''' The second save button follows the shared hover scheme.
    ''' </summary>
    Private Sub btnSaveAcc2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveAcc2.MouseHover
        btnSaveAcc2.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnSaveAcc2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveAcc2.MouseLeave
        btnSaveAcc2.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    ''' <summary>
    ''' The second account button follows the shared hover scheme and leaves every other button's
    ''' image unchanged.
    ''' </summary>
    Private Sub btnAccount2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccount2.MouseHover
        btnAccount2.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnAccount2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccount2.MouseLeave
        btnAccount2.BackgroundImage = btnViolet.BackgroundImage
    End Sub
End Class
