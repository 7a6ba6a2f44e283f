' Event handlers and loaders for a deduction form, built around two linked spreadsheet grids and
' several schedule grids. Carried-forward loss amounts in row 6 of the brought-forward grid are
' moved by year into the depreciation grid, then cleared, and any set-off in its column 10 is
' spread across older years. If nothing is moved, the previous year's stored unabsorbed
' depreciation is loaded instead. Every path into the depreciation grid ends in
' sprDepreciation_Change, which rebuilds each row's balances and the eight total boxes. The
' schedule loaders fill grids from database tables keyed by assessee and year, log and report
' errors, and then continue.
Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When the grid raises Advance with AdvanceNext set, one row is appended so entry can continue
    ''' below the current last row.
    ''' </summary>
    Private Sub sprDepreciation_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDepreciation.Advance
        If e.AdvanceNext = True Then
            sprDepreciation_Sheet1.RowCount = sprDepreciation_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub picNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picNext.Click
        ' Toggles the control group box: hiding it also clears blnCrtl, and showing it resets its
        ' size to 930 by 42.
        If grbCrtl.Visible = True Then
            grbCrtl.Visible = False
            blnCrtl = False
        Else
            grbCrtl.Visible = True
            grbCrtl.Size = New Point(930, 42)
        End If
    End Sub
    ''' <summary>
    ''' Each button's hover and leave handlers pass the button as sender to the shared
    ''' MouseHoverEvent and MouseLeaveEvent routines, so all buttons share one hover look.
    ''' </summary>
    Private Sub btnBfLosses_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBfLosses.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnBfLosses_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBfLosses.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnBusiness_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBusiness.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnBusiness_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBusiness.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnCG_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCG.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnCG_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCG.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnDeduction_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeduction.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnDeduction_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeduction.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnHP_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHP.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnHP_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHP.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnOS_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOS.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnOS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOS.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSalary_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalary.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSalary_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalary.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSetoff_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetoff.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSetoff_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetoff.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnTaxDetails_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTaxDetails.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnTaxDetails_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTaxDetails.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnF11_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnF11.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnF11_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnF11.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub sprBfLosses_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBfLosses.Change
        ' Recalculation runs only with automatic set-off checked, and is skipped while the form
        ' loads or while blnNoteChange is set, so changes made by code do not re-trigger it.
        If chkAutoBFSetOff.Checked = True Then
            If blnFormLoad = True Then Exit Sub
            If blnNoteChange = True Then Exit Sub
            ' Only edits in columns 1 to 8 count, and only rows 3 to 14, 17 and 18 call
            ' SetOffBfLosses with the edited row; an edit in row 15, for example, does nothing
            ' here.
            Select Case e.Column
                Case 1 To 8
                    Select Case e.Row
                        Case 3
                            SetOffBfLosses(3)
                        Case 4
                            SetOffBfLosses(4)
                        Case 5, 6, 7
                            SetOffBfLosses(e.Row)
                        Case 8
                            SetOffBfLosses(e.Row)
                        Case 9
                            SetOffBfLosses(e.Row)
                        Case 10
                            SetOffBfLosses(e.Row)
                        Case 11
                            SetOffBfLosses(e.Row)
                        Case 12
                            SetOffBfLosses(e.Row)
                        Case 13
                            SetOffBfLosses(e.Row)
                        Case 14
                            SetOffBfLosses(14)
                        Case 17
                            SetOffBfLosses(e.Row)
                        Case 18
                            SetOffBfLosses(e.Row)
                    End Select
            End Select
        End If
    End Sub

   
    Private Sub btnCopyLoss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyLoss.Click
        ' After the previous year's figures are copied in, columns 1 to 4 of row 4 are reset to
        ' zero.
        LoadBfFromPreviousYear()

        For intcol As Int16 = 1 To 4
            sprBfLosses_Sheet1.Cells(4, intcol).Value = 0
        Next intcol

    End Sub

    Private Sub sprBfLosses_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBfLosses.MouseDown
        ' Clicking the brought-forward grid hides two menu items and makes it the active spread;
        ' the depreciation grid's handler below only sets activeSpread and leaves the menu items
        ' as they are.
        ToolStripMenuItem1.Visible = False
        ToolStripMenuItem2.Visible = False
        activeSpread = sprBfLosses
    End Sub
    Private Sub sprDepreciation_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDepreciation.MouseDown
        activeSpread = sprDepreciation
    End Sub
    Private Sub sprDepreciation_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDepreciation.ComboCloseUp
        ' After a dropdown closes, rows whose year text equals the trimmed strAY get transparent
        ' backgrounds in columns 1, 2, 3, 5, 6 and 7, and all other rows get white. Column 4 is
        ' not touched.
        For row As Int16 = 0 To sprDepreciation_Sheet1.NonEmptyRowCount - 1
            If sprDepreciation_Sheet1.Cells(row, 0).Text = Trim(strAY) Then
                sprDepreciation_Sheet1.Cells(row, 1).BackColor = Color.Transparent
                sprDepreciation_Sheet1.Cells(row, 2).BackColor = Color.Transparent
                sprDepreciation_Sheet1.Cells(row, 3).BackColor = Color.Transparent
                sprDepreciation_Sheet1.Cells(row, 5).BackColor = Color.Transparent
                sprDepreciation_Sheet1.Cells(row, 6).BackColor = Color.Transparent
                sprDepreciation_Sheet1.Cells(row, 7).BackColor = Color.Transparent
            Else
                sprDepreciation_Sheet1.Cells(row, 1).BackColor = Color.White
                sprDepreciation_Sheet1.Cells(row, 2).BackColor = Color.White
                sprDepreciation_Sheet1.Cells(row, 3).BackColor = Color.White
                sprDepreciation_Sheet1.Cells(row, 5).BackColor = Color.White
                sprDepreciation_Sheet1.Cells(row, 6).BackColor = Color.White
                sprDepreciation_Sheet1.Cells(row, 7).BackColor = Color.White
            End If

        Next
        ' Queues a Tab keystroke so focus moves on from the cell that held the dropdown.
        SendKeys.Send("{Tab}")
    End Sub
    Private Sub btnFillFromDep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFillFromDep.Click
        Dim blnFound As Boolean = False
        Dim FillRow As Int16 = 0
        ' Row 0 of the depreciation grid is reserved for the current year, and its brought-forward
        ' amount comes from column 12 of row 6 in the brought-forward grid.
        sprDepreciation_Sheet1.Cells(0, 0).Text = Trim(strAY)
        sprDepreciation_Sheet1.Cells(0, 1).Text = Val(sprBfLosses_Sheet1.Cells(6, 12).Value)


        ' Walks columns 8 down to 1, taking each year label from row 0 and its amount from row 6.
        ' If the year already exists in column 0, its amount is overwritten there. Otherwise, a
        ' positive amount goes into the first row whose column 0 is blank.
        For intcol As Int16 = 8 To 1 Step -1
            blnFound = False
            For row As Int16 = 0 To sprDepreciation_Sheet1.NonEmptyRowCount - 1
                If sprDepreciation_Sheet1.Cells(row, 0).Text = Trim(sprBfLosses_Sheet1.Cells(0, intcol).Text) Then
                    sprDepreciation_Sheet1.Cells(row, 1).Text = Val(sprBfLosses_Sheet1.Cells(6, intcol).Value)
                    blnFound = True
                    Exit For
                End If

            Next

            If blnFound = False And Val(sprBfLosses_Sheet1.Cells(6, intcol).Value) > 0 Then
                For row As Int16 = 0 To sprDepreciation_Sheet1.NonEmptyRowCount - 1
                    If sprDepreciation_Sheet1.Cells(row, 0).Text = "" Then
                        FillRow = row
                        Exit For
                    End If
                Next row

                ' A row is appended when the chosen fill row is at or after the last non-empty
                ' row, so a spare row stays below the data.
                If FillRow >= sprDepreciation_Sheet1.NonEmptyRowCount - 1 Then sprDepreciation_Sheet1.RowCount += 1
                sprDepreciation_Sheet1.Cells(FillRow, 0).Text = Trim(sprBfLosses_Sheet1.Cells(0, intcol).Text)
                sprDepreciation_Sheet1.Cells(FillRow, 1).Text = Val(sprBfLosses_Sheet1.Cells(6, intcol).Value)
            End If

        Next intcol

        ' Spreads the set-off amount from column 10 of row 6 across year rows, from the last
        ' non-empty row up to row 1. Row 0, the current year, is never used. With 500 to set off,
        ' a last row holding 300 gets 300 and 200 remains. The row above, holding 400, then gets
        ' the remaining 200, and the amount is used up.
        If Val(sprBfLosses_Sheet1.Cells(6, 10).Value) > 0 Then
            Dim dblLossSetOff As Double = Val(sprBfLosses_Sheet1.Cells(6, 10).Value)
            For row As Int16 = sprDepreciation_Sheet1.NonEmptyRowCount - 1 To 1 Step -1

                If Val(sprDepreciation_Sheet1.Cells(row, 1).Value) > 0 And dblLossSetOff > 0 Then
                    If Val(sprDepreciation_Sheet1.Cells(row, 1).Value) >= dblLossSetOff Then
                        sprDepreciation_Sheet1.Cells(row, 2).Value = dblLossSetOff
                        dblLossSetOff = 0
                    Else
                        sprDepreciation_Sheet1.Cells(row, 2).Value = Val(sprDepreciation_Sheet1.Cells(row, 1).Value)
                        dblLossSetOff = dblLossSetOff - Val(sprDepreciation_Sheet1.Cells(row, 1).Value)

                    End If

                End If

            Next row
        End If


        ' Clears row 6, columns 1 to 12, once its amounts have been moved into the depreciation
        ' grid.
        For intcol As Int16 = 1 To 12
            sprBfLosses_Sheet1.Cells(6, intcol).Text = 0
        Next intcol


        blnFound = False
        ' blnFound is reused here: it is True if any depreciation row has a non-zero amount in
        ' column 1.
        For row As Int16 = 0 To sprDepreciation_Sheet1.NonEmptyRowCount - 1
            If Val(sprDepreciation_Sheet1.Cells(row, 1).Value) <> 0 Then blnFound = True
        Next row

        If blnFound = False Then
            ' When nothing was moved, the stored unabsorbed depreciation for the previous year is
            ' read, newest DepYear first. Apostrophes in the year text are doubled before it is
            ' placed in the SQL.
            StrSql = "Select * from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strPrevAY, "'", "''") & "'order by DepYear DESC"
            Dim dtUnabsorbeddepreciation As DataTable = GetTable(StrSql)

            For introw As Int16 = 0 To dtUnabsorbeddepreciation.Rows.Count - 1
                If sprDepreciation_Sheet1.RowCount - 1 > (introw + 1) Then sprDepreciation_Sheet1.RowCount += 1

                ' Stored rows start at grid row 1, leaving row 0 for the current year. Column 4
                ' starts as a copy of column 1, and column 8 as a copy of column 5, that is,
                ' balances before any set-off.
                sprDepreciation_Sheet1.Cells(introw + 1, 0).Text = dtUnabsorbeddepreciation.Rows(introw)("DepYear").ToString
                sprDepreciation_Sheet1.Cells(introw + 1, 1).Value = Val(dtUnabsorbeddepreciation.Rows(introw)("DepAmtCarriedForward").ToString)
                sprDepreciation_Sheet1.Cells(introw + 1, 4).Value = Val(sprDepreciation_Sheet1.Cells(introw + 1, 1).Value)
                sprDepreciation_Sheet1.Cells(introw + 1, 5).Value = Val(dtUnabsorbeddepreciation.Rows(introw)("AllowAmtCarriedForward").ToString)
                sprDepreciation_Sheet1.Cells(introw + 1, 8).Value = Val(sprDepreciation_Sheet1.Cells(introw + 1, 5).Value)
            Next
        End If


        ' Called directly with no event data so balances and totals reflect everything written
        ' above; the handler reads neither argument.
        sprDepreciation_Change(Nothing, Nothing)
    End Sub

    Private Sub sprDepreciation_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDepreciation.Change

        ' The current year's row always has its column 2 set-off forced to 0. Column 4 becomes
        ' column 1 minus columns 2 and 3, for example 1000 minus 400 minus 100 gives 500. Column 8
        ' is derived the same way from columns 5, 6 and 7.
        For row As Int16 = 0 To sprDepreciation_Sheet1.NonEmptyRowCount - 1
            If sprDepreciation_Sheet1.Cells(row, 0).Text = Trim(strAY) Then sprDepreciation_Sheet1.Cells(row, 2).Text = 0
            sprDepreciation_Sheet1.Cells(row, 4).Value = Val(sprDepreciation_Sheet1.Cells(row, 1).Value) - Val(sprDepreciation_Sheet1.Cells(row, 2).Value) - Val(sprDepreciation_Sheet1.Cells(row, 3).Value)
            sprDepreciation_Sheet1.Cells(row, 8).Value = Val(sprDepreciation_Sheet1.Cells(row, 5).Value) - Val(sprDepreciation_Sheet1.Cells(row, 6).Value) - Val(sprDepreciation_Sheet1.Cells(row, 7).Value)

        Next row

        ' All eight totals are zeroed first and then summed over the non-empty rows, so repeated
        ' calls never add onto old totals. Val treats blank or non-numeric cells as 0.
        txtDepBF.Text = 0
        txtDepSetOff.Text = 0
        txtDepBalance.Text = 0
        txtAllBf.Text = 0
        txtAllSetoff.Text = 0
        txtAllBalance.Text = 0
        txtDep115BAA.Text = 0
        txtAll115BAA.Text = 0
        For row As Int16 = 0 To sprDepreciation_Sheet1.NonEmptyRowCount - 1
            txtDepBF.Text = Val(txtDepBF.Text) + Val(sprDepreciation_Sheet1.Cells(row, 1).Value)
            txtDepSetOff.Text = Val(txtDepSetOff.Text) + Val(sprDepreciation_Sheet1.Cells(row, 2).Value)
            txtDep115BAA.Text = Val(txtDep115BAA.Text) + Val(sprDepreciation_Sheet1.Cells(row, 3).Value)
            txtDepBalance.Text = Val(txtDepBalance.Text) + Val(sprDepreciation_Sheet1.Cells(row, 4).Value)
            txtAllBf.Text = Val(txtAllBf.Text) + Val(sprDepreciation_Sheet1.Cells(row, 5).Value)
            txtAllSetoff.Text = Val(txtAllSetoff.Text) + Val(sprDepreciation_Sheet1.Cells(row, 6).Value)
            txtAll115BAA.Text = Val(txtAll115BAA.Text) + Val(sprDepreciation_Sheet1.Cells(row, 7).Value)
            txtAllBalance.Text = Val(txtAllBalance.Text) + Val(sprDepreciation_Sheet1.Cells(row, 8).Value)
        Next row

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens a tutorial document on set-off and carry-forward with the system's default handler
        ' for web addresses.
        Process.Start("https://incometaxindia.gov.in/Tutorials/21-%20MCQ%20set%20off%20and%20carry%20frwrd.pdf")
    End Sub

    Private Sub btnShow80DDDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow80DDDetails.Click
        ' Shows the panel at a fixed position and size and brings it in front of overlapping
        ' controls before its grid is filled.
        pnl80DDDetails.Visible = True
        pnl80DDDetails.Location = New Point(17, 152)
        pnl80DDDetails.Size = New Point(1231, 250)
        spr80DDDetails.Size = New Point(1100, 150)
        pnl80DDDetails.BringToFront()
        Load80DDDetails()
    End Sub


    ''' <summary>
    ''' Fills the disability deduction grid with the current assessee's rows for strAY, one grid row
    ''' per record, in the column order assigned below.
    ''' </summary>
    Private Sub Load80DDDetails()
        Dim DTT As New DataTable
        ' On any runtime error, control jumps to the handler at the end, which logs it with this
        ' method's name, reports it, and resumes at the statement after the one that failed.
        On Error GoTo Err_frmDeduction
        StrSql = "select * from Details80DD where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(strAY, "'", "''") & "'"
        DTT = GetTable(StrSql)

        If DTT.Rows.Count > 0 Then
            For r As Int16 = 0 To DTT.Rows.Count - 1
                ' The grid grows whenever r reaches its last row, so a blank row stays below the
                ' data: with RowCount 3, r equal to 2 raises it to 4.
                If r >= spr80DDDetails_Sheet1.RowCount - 1 Then spr80DDDetails_Sheet1.RowCount += 1
                spr80DDDetails_Sheet1.Cells(r, 0).Text = DTT.Rows(r)("DisableNature").ToString
                spr80DDDetails_Sheet1.Cells(r, 1).Text = DTT.Rows(r)("DeductionAmount").ToString
                spr80DDDetails_Sheet1.Cells(r, 2).Text = DTT.Rows(r)("DependType").ToString
                spr80DDDetails_Sheet1.Cells(r, 3).Text = DTT.Rows(r)("DependPAN").ToString
                spr80DDDetails_Sheet1.Cells(r, 4).Text = DTT.Rows(r)("DependAadhaar").ToString
                spr80DDDetails_Sheet1.Cells(r, 5).Text = DTT.Rows(r)("FrmFilingDate").ToString
                spr80DDDetails_Sheet1.Cells(r, 6).Text = DTT.Rows(r)("frmAckNo").ToString
                spr80DDDetails_Sheet1.Cells(r, 7).Text = DTT.Rows(r)("UDIDNo").ToString
                spr80DDDetails_Sheet1.Cells(r, 8).Text = DTT.Rows(r)("TypeOfDisability").ToString
            Next
        End If
        ' Focus and the first cell are set even when no records exist, leaving the user at row 0.
        spr80DDDetails.Focus()
        spr80DDDetails_Sheet1.SetActiveCell(0, 0)
        Exit Sub
Err_frmDeduction:
        LogError("frmDeduction - Load80DDDetails()")
        ReportErrors()
        Resume Next
    End Sub
    ''' <summary>
    ''' Fills the incorporation deduction grid for the current assessee and year, placing fields
    ''' through the named Iascol column indexes rather than fixed numbers.
    ''' </summary>
    Private Sub LoadDetails80IAC()

        Dim DTT As New DataTable
        On Error GoTo Err_frmDeduction
        StrSql = "select * from Details80IAC where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(strAY, "'", "''") & "'"
        DTT = GetTable(StrSql)

        If DTT.Rows.Count > 0 Then
            For r As Int16 = 0 To DTT.Rows.Count - 1

                ' Same growth rule as the disability grid: a row is added once r reaches the last
                ' row.
                If r >= sprSch80IAC_Sheet1.RowCount - 1 Then
                    sprSch80IAC_Sheet1.RowCount += 1
                End If

                sprSch80IAC_Sheet1.Cells(r, IascolDateIncorp).Text = DTT.Rows(r)("DateIncorporation").ToString
                sprSch80IAC_Sheet1.Cells(r, IascolNatureofBuss).Text = DTT.Rows(r)("NatureofBuss").ToString
                sprSch80IAC_Sheet1.Cells(r, IascolCertificateNo).Text = DTT.Rows(r)("CertificateNo").ToString
                sprSch80IAC_Sheet1.Cells(r, IascolFirstAY).Text = DTT.Rows(r)("FirstAY").ToString
                sprSch80IAC_Sheet1.Cells(r, IascolDeductionOffered).Text = DTT.Rows(r)("DeductionAmt").ToString

            Next
        End If
        sprSch80IAC.Focus()
        sprSch80IAC_Sheet1.SetActiveCell(0, 0)
        Exit Sub
Err_frmDeduction:
        LogError("frmDeduction - LoadDetails80IAC()")
        ReportErrors()
        Resume Next
    End Sub

    ''' <summary>
    ''' Fills the registration-based deduction grid for the current assessee and year, with its
    ''' columns addressed through the Scol80LA constants.
    ''' </summary>
    Private Sub LoadDetails80LA()

        Dim DTT As New DataTable
        On Error GoTo Err_frmDeduction
        StrSql = "select * from Details80LA where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(strAY, "'", "''") & "'"
        DTT = GetTable(StrSql)

        If DTT.Rows.Count > 0 Then
            For r As Int16 = 0 To DTT.Rows.Count - 1

                If r >= sprsch80LA_Sheet1.RowCount - 1 Then
                    sprsch80LA_Sheet1.RowCount += 1
                End If

                sprsch80LA_Sheet1.Cells(r, Scol80LA_SubsecDeduc).Text = DTT.Rows(r)("SubSecDedClmd").ToString
                sprsch80LA_Sheet1.Cells(r, Scol80LA_TypeofEntity).Text = DTT.Rows(r)("Typeofentity").ToString
                sprsch80LA_Sheet1.Cells(r, Scol80LA_TypeofIncome).Text = DTT.Rows(r)("TypeofIncome").ToString
                sprsch80LA_Sheet1.Cells(r, Scol80LA_AuthoReig).Text = DTT.Rows(r)("AuthoReigistration").ToString
                ' The registration date is written only when IsDate accepts the stored text, so
                ' blank or unparseable values leave the cell unchanged.
                If IsDate(DTT.Rows(r)("DateofRegist").ToString) = True Then
                    sprsch80LA_Sheet1.Cells(r, Scol80LA_DateofRegist).Text = DTT.Rows(r)("DateofRegist").ToString
                End If

                sprsch80LA_Sheet1.Cells(r, Scol80LA_RegNo).Text = DTT.Rows(r)("RegistrationNo").ToString
                sprsch80LA_Sheet1.Cells(r, Scol80LA_FirstAY).Text = DTT.Rows(r)("FirstAY").ToString
                sprsch80LA_Sheet1.Cells(r, Scol80LA_DeductOffered).Text = DTT.Rows(r)("DeductionAmt").ToString

            Next
            ' Invokes the grid's Change handler directly with no event data once all rows are
            ' written. This happens only when at least one record was loaded.
            sprsch80LA_Change(Nothing, Nothing)
        End If

        sprsch80LA.Focus()
        sprsch80LA_Sheet1.SetActiveCell(0, 0)
        Exit Sub
' As in the other loaders, errors are logged with this method's name and reported, and execution
' continues after the failing statement.
Err_frmDeduction:
        LogError("frmDeduction - LoadDetails80LA()")
        ReportErrors()
        Resume Next
    End Sub

End Class
