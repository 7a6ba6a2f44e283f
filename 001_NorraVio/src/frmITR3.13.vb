' Event handlers for the ITR-3 entry form that load saved return data by return type, move between
' tabs and tidy entries typed or picked into the spread grids. Choosing a return type builds four
' saved-file paths from DBPath, intAssesseeNo and strAY. It then imports the matching file through
' ImportFromXML, or falls back to the data already on screen or to computation, and shows the
' source in lblFillFrom. Several grid handlers split a "code - text" entry in one column into two
' columns on key or combo events, and Advance handlers add rows as the user moves forward. Shared
' form state read or written here includes blnLoadFormITR, strAckNo, strAckDate and activeSpread.
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.Rendering

Imports Syncfusion.OfficeChart
Imports Syncfusion.Compression
Imports Syncfusion.XlsIO
Partial Public Class frmITR3

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks a data source for the form from cboReturnType.Text. The Revised, Rectification and
    ''' Defective branches each look for their own saved file, import it if present and otherwise
    ''' ask whether to keep the data on screen. They also copy strAckNo and strAckDate into the
    ''' receipt number and return date fields.
    ''' </summary>
    Private Sub cboReturnType_SelectedIndexChanged(sender As Object, e As EventArgs)

        streReturnFile = DBPath & "\ITR\ITR-3 " & intAssesseeNo & " " & strAY
        streReturnFileRevised = DBPath & "\ITR\ITR-3 " & intAssesseeNo & " " & strAY & "R"
        streReturnFileIntimation = DBPath & "\ITR\ITR-3 " & intAssesseeNo & " " & strAY & "I"
        streReturnFileDefective = DBPath & "\ITR\ITR-3 " & intAssesseeNo & " " & strAY & "D"
        ' The paths are set before this check, so they follow the current assessee and year even
        ' when blnLoadFormITR is True and no import or prompt happens.
        If blnLoadFormITR = True Then
            Exit Sub
        End If
        If cboReturnType.Text = "Revised" Then
            ' Dir returns an empty string when no file matches the path, so a non-empty result
            ' means a saved revised return exists and is loaded instead of the values on screen.
            If Dir(streReturnFileRevised) <> "" Then
                ImportFromXML(streReturnFileRevised)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                ' Answering No wipes the form through ClearForm. Yes keeps whatever is already on
                ' screen as the starting point for the revised return.
                Dim intMsgResult As Integer = MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT")
                If intMsgResult = vbNo Then
                    Call ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            ' These assignments run after either path, so they overwrite any return code, receipt
            ' number or date that ImportFromXML may have just loaded.
            cboReturnCode.Text = "17-Revised Return-139(5)"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        ElseIf cboReturnType.Text = "Rectification" Then
            ' This branch moves focus to the last-name box first, and it leaves cboReturnCode as
            ' it was.
            txtLastName.Focus()
            ' A rectification uses the "I"-suffixed file, and the label turns blue whether or not
            ' that file is found.
            If Dir(streReturnFileIntimation) <> "" Then
                ImportFromXML(streReturnFileIntimation)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Blue
            Else
                Dim intMsgResult As Integer = MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT")
                If intMsgResult = vbNo Then
                    Call ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate

        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            If Dir(streReturnFileDefective) <> "" Then
                ImportFromXML(streReturnFileDefective)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                Dim intMsgResult As Integer = MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT")
                If intMsgResult = vbNo Then
                    Call ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If

            End If
            ' Same prompt-or-import pattern as Revised, with the "D" file and its own return code.
            cboReturnCode.Text = "18-Response to Notice-u/s 139(9)"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        Else
            ' For an original return there is no prompt: a saved file is imported if present,
            ' otherwise the label reports computation as the source. The receipt fields are left
            ' untouched.
            If Dir(streReturnFile) <> "" Then
                ImportFromXML(streReturnFile)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                lblFillFrom.Text = "Fill from Computation"
                lblFillFrom.ForeColor = Color.Blue
            End If
        End If



    End Sub
    ''' <summary>
    ''' Each validation row stores the target tab in column 0's Tag and the target control's name in
    ''' column 1's Tag. The jump happens only when that name is set and column 0 shows text.
    ''' </summary>
    Private Sub sprValidation_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprValidation.CellClick
        If sprValidation_Sheet1.Cells(e.Row, 1).Tag <> "" And sprValidation_Sheet1.Cells(e.Row, 0).Text <> "" Then
            TabControl1.SelectTab(sprValidation_Sheet1.Cells(e.Row, 0).Tag)
            ' Passing True searches nested containers, so controls sitting inside tab pages are
            ' found. If no control has that name the array is empty and focus does not move.
            Dim ctlTarget() As Control = Me.Controls.Find(CStr(sprValidation_Sheet1.Cells(e.Row, 1).Tag), True)
            If ctlTarget.Length > 0 Then
                ctlTarget(0).Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any edit anywhere in the sheet passes the single cell at row 67, column 5 (zero-based) to
    ''' BPSetOff, whichever cell actually changed.
    ''' </summary>
    Private Sub sprSchBP_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchBP.Change
        Call BPSetOff(sprSchBP_Sheet1.Cells(67, 5).Value)
    End Sub
    ''' <summary>
    ''' Sums the seven cells in row 10, columns 2 through 8. Val turns blank or non-numeric cells
    ''' into 0 and reads only a leading number. For example, 1000, a blank and "250", with the rest
    ''' blank, give 1250, which is stored as text.
    ''' </summary>
    Private Sub sprBfCfLosses_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBfCfLosses.Change
        txtLossesOfCrYear.Text = Val(sprBfCfLosses_Sheet1.Cells(10, 2).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 3).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 4).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 5).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 6).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 7).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 8).Value)
    End Sub
    ''' <summary>
    ''' Stops at the first tab with no wrap-around, unlike btnNext.
    ''' </summary>
    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        If TabControl1.SelectedIndex > 0 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex - 1)
        End If
    End Sub
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex + 1)
        Else
            ' On the last tab this wraps to the first. With 5 tabs and SelectedIndex 4, the result
            ' is 4 - (5 - 1) = 0.
            TabControl1.SelectTab(TabControl1.SelectedIndex - (TabControl1.TabCount - 1))
        End If

    End Sub
    ''' <summary>
    ''' Toggles the tenant group box. When shown it is moved, resized and brought in front of the
    ''' surrounding controls so it overlays them.
    ''' </summary>
    Private Sub btnTenantDetails_Click(sender As Object, e As EventArgs) Handles btnTenantDetails.Click

        If grbTenant.Visible = False Then
            grbTenant.Visible = True
            ' Location and size are reapplied every time the box is shown, so any earlier position
            ' or size change is discarded.
            grbTenant.Location = New System.Drawing.Point(11, 56)
            grbTenant.BringToFront()
            grbTenant.Size = New Size(428, 155)
        Else
            grbTenant.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Hovering over this grid stores it in the shared activeSpread field, so later reads of that
    ''' field refer to this grid.
    ''' </summary>
    Private Sub sprITR2SchdFSI_MouseMove(sender As Object, e As MouseEventArgs) Handles sprITR2SchdFSI.MouseMove
        activeSpread = sprITR2SchdFSI
    End Sub

    ''' <summary>
    ''' When column 0 of the active row holds "code - text", the part before the first dash goes to
    ''' column 1 and the part after it stays in column 0, both trimmed. For example, "AB - Name"
    ''' gives column 1 "AB" and column 0 "Name". Contains("-") guarantees Split returns at least two
    ''' parts, and anything after a second dash is dropped.
    ''' </summary>
    Private Sub sprITR2SchdTR_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchdTR.KeyDown
        Dim streTDS As String = ""
        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            streTDS = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(streTDS, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(streTDS, "-")(1))
        End If

    End Sub

    ''' <summary>
    ''' The same split is repeated on key release. If KeyDown has already split the text, column 0
    ''' normally has no dash left and nothing changes.
    ''' </summary>
    Private Sub sprITR2SchdTR_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchdTR.KeyUp
        Dim streTDS As String = ""
        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            streTDS = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(streTDS, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(streTDS, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Forward advance inserts one row at NonEmptyRowCount, just below the rows holding data,
    ''' rather than appending at the sheet's end.
    ''' </summary>
    Private Sub sprITR2SchdFSI_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdFSI.Advance
        If e.AdvanceNext = True Then
            sprITR2SchdFSI_Sheet1.AddRows(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the TR grid, the part before the dash stays in column 0 and the part after it goes to
    ''' column 1, on the row whose combo closed.
    ''' </summary>
    Private Sub sprITR2SchdFSI_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdFSI.ComboCloseUp
        Dim streTDS As String = ""
        If sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            streTDS = sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text = Trim(Split(streTDS, "-")(0))
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 1).Text = Trim(Split(streTDS, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Acts only while column 0 is active, and places the parts the same way as ComboCloseUp.
    ''' </summary>
    Private Sub sprITR2SchdFSI_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchdFSI.KeyDown
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            Dim streTDS As String = ""
            If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
                streTDS = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(streTDS, "-")(0))
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(streTDS, "-")(1))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Also limited to column 0, but this places the parts the other way round: the part before the
    ''' dash goes to column 1 and the part after it to column 0. It only acts if column 0 still
    ''' contains a dash after KeyDown.
    ''' </summary>
    Private Sub sprITR2SchdFSI_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchdFSI.KeyUp
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            Dim streTDS As String = ""
            If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
                streTDS = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(streTDS, "-")(0))
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(streTDS, "-")(1))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same split as the TR grid: the part before the dash goes to column 1 and the part after it
    ''' to column 0, on the active row.
    ''' </summary>
    Private Sub sprSchITR2FAA_KeyDown(sender As Object, e As KeyEventArgs) Handles sprSchITR2FAA.KeyDown
        Dim streTDS As String = ""
        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            streTDS = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(streTDS, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(streTDS, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Repeats the KeyDown split on key release; it changes nothing once column 0 has no dash left.
    ''' </summary>
    Private Sub sprSchITR2FAA_KeyUp(sender As Object, e As KeyEventArgs) Handles sprSchITR2FAA.KeyUp
        Dim streTDS As String = ""
        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            streTDS = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(streTDS, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(streTDS, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Same column-1-first split for the FAB grid, on key press.
    ''' </summary>
    Private Sub sprITR2SchFAB_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAB.KeyDown
        Dim streTDS As String = ""
        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            streTDS = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(streTDS, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(streTDS, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Release-time repeat of the FAB split.
    ''' </summary>
    Private Sub sprITR2SchFAB_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAB.KeyUp
        Dim streTDS As String = ""
        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            streTDS = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(streTDS, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(streTDS, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Same column-1-first split for the FAC grid, on key press.
    ''' </summary>
    Private Sub sprITR2SchFAC_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAC.KeyDown
        Dim streTDS As String = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            streTDS = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(streTDS, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(streTDS, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Release-time repeat of the FAC split.
    ''' </summary>
    Private Sub sprITR2SchFAC_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAC.KeyUp
        Dim streTDS As String = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            streTDS = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(streTDS, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(streTDS, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Same column-1-first split for the FAD grid, on key press.
    ''' </summary>
    Private Sub sprITR2SchFAD_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAD.KeyDown
        Dim streTDS As String = ""
        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            streTDS = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(streTDS, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(streTDS, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Release-time repeat of the FAD split.
    ''' </summary>
    Private Sub sprITR2SchFAD_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAD.KeyUp
        Dim streTDS As String = ""
        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            streTDS = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(streTDS, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(streTDS, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Same column-1-first split for the FAF grid, on key press.
    ''' </summary>
    Private Sub sprITR2SchFAF_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAF.KeyDown
        Dim streTDS As String = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            streTDS = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(streTDS, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(streTDS, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Release-time repeat of the FAF split.
    ''' </summary>
    Private Sub sprITR2SchFAF_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAF.KeyUp
        Dim streTDS As String = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            streTDS = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(streTDS, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(streTDS, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Unlike the FSI grid, this grows the sheet by raising RowCount, so the new row is appended
    ''' after the last existing row.
    ''' </summary>
    Private Sub sprITR2SchFAG_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAG.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAG_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Places the part before the dash in column 0 and the part after it in column 1.
    ''' </summary>
    Private Sub sprITR2SchFAG_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAG.ComboCloseUp
        Dim streTDS As String = ""
        If sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            streTDS = sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text = Trim(Split(streTDS, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(e.Row, 1).Text = Trim(Split(streTDS, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Same placement as ComboCloseUp, but on the active row at key press.
    ''' </summary>
    Private Sub sprITR2SchFAG_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAG.KeyDown
        Dim streTDS As String = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            streTDS = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(streTDS, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(streTDS, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' On key release the placement is reversed: the part before the dash goes to column 1. It acts
    ''' only if column 0 still holds a dash.
    ''' </summary>
    Private Sub sprITR2SchFAG_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAG.KeyUp
        Dim streTDS As String = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            streTDS = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(streTDS, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(streTDS, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Forward advance appends one row at the end of the sheet.
    ''' </summary>
    Private Sub sprSTCG4_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG4.Advance
        If e.AdvanceNext = True Then
            sprSTCG4_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' In this grid the combo sits in column 2. The part before the dash stays there and the part
    ''' after it goes to column 3.
    ''' </summary>
    Private Sub sprSTCG4_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG4.ComboCloseUp
        Dim streTDS As String = ""
        If sprSTCG4_Sheet1.Cells(e.Row, 2).Text.Contains("-") Then
            streTDS = sprSTCG4_Sheet1.Cells(e.Row, 2).Text
            sprSTCG4_Sheet1.Cells(e.Row, 2).Text = Trim(Split(streTDS, "-")(0))
            sprSTCG4_Sheet1.Cells(e.Row, 3).Text = Trim(Split(streTDS, "-")(1))
        End If
        ' Runs whether or not a split happened, moving the active cell back to column 1 of the
        ' same row.
        sprSTCG4_Sheet1.SetActiveCell(e.Row, 1)
    End Sub
    ''' <summary>
    ''' Forward advance appends one row at the end of the deductions sheet.
    ''' </summary>
    Private Sub sprDeduct9_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct9.Advance
        If e.AdvanceNext = True Then
            sprDeduct9_Sheet1.RowCount += 1
        End If
    End Sub

End Class
