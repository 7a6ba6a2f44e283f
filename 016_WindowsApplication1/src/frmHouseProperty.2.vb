' Code-behind for the house property form, where each spreadsheet column from 1 onward is one
' property and fixed row numbers hold its fields. The property-count combo decides how many
' columns are shown, adding columns on demand. Button cells in rows 7, 18 and 31 open co-owner,
' borrowed-capital-interest and tenant panels. Each panel is filled from a database table for the
' current assessee, year and column, and the column is remembered in colNo. Row 29 fills a capped
' figure into row 30. Keyboard shortcuts route to the form's navigation handlers, and closing the
' form brings the index form back.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Partial Public Class frmHouseProperty
    Inherits System.Windows.Forms.Form

    Private Sub cboNoOfProperty_SelectedIndexChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles cboNoOfProperty.SelectedIndexChanged

        ' Any runtime error jumps to the handler below, which logs it under this handler's name,
        ' reports it, and leaves through ExitHandler.
        On Error GoTo ErrHandler
        Dim i As Integer

        ' Val returns 0 for non-numeric text, so such input shows no property columns. Anything
        ' above 100 is reset to 100 before the columns are laid out.
        If Val(cboNoOfProperty.Text) > 100 Then
            MsgBox("TaxPro IT Supports Maximum of 100 Properties", MsgBoxStyle.Information)
            cboNoOfProperty.Text = "100"
        End If

        ' Every column except 0 is hidden first, so lowering the count hides the columns beyond
        ' the new count.
        For i = 0 To sprHP_Sheet1.ColumnCount - 1
            If i >= 1 Then
                sprHP_Sheet1.Columns(i).Visible = False
            End If
        Next


        ' Columns 1 through n are shown. A column is added whenever i reaches ColumnCount - 1,
        ' which keeps one spare column past the last visible one. For example, with 3 columns and
        ' n = 3, columns are added at i = 2 and i = 3, leaving 5.
        For i = 0 To Val(cboNoOfProperty.Text)
            If i >= 1 Then
                If i >= sprHP_Sheet1.ColumnCount - 1 Then
                    sprHP_Sheet1.ColumnCount += 1
                End If
                ' Defaults are written only into empty cells, so text already typed for an
                ' existing property survives a change in the count.
                If sprHP_Sheet1.Cells(0, i).Text = "" Then
                    sprHP_Sheet1.Cells(0, i).Text = "House"
                End If
                sprHP_Sheet1.Columns(i).Visible = True
                sprHP_Sheet1.Columns(i).Width = 112
                If sprHP_Sheet1.Cells(21, i).Text = "" Then
                    sprHP_Sheet1.Cells(21, i).Text = "after 01/04/1999"
                End If
            End If
        Next

ExitHandler:
        Exit Sub
ErrHandler:
        ClsError.LogError("frmHouseProperty - cboNoOfProperty_SelectedIndexChanged")
        ClsError.ReportErrors()
        Resume ExitHandler
    End Sub
    Private Sub frmHouseProperty_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The index form is shown again on close. strFormStatus "True" restores it centred at
        ' normal size; any other value maximizes it.
        frmAssesseeIndex.Visible = True
        If strFormStatus = "True" Then
            frmAssesseeIndex.WindowState = System.Windows.Forms.FormWindowState.Normal
            frmAssesseeIndex.StartPosition = FormStartPosition.CenterScreen
        Else
            frmAssesseeIndex.WindowState = System.Windows.Forms.FormWindowState.Maximized
        End If
    End Sub


    Private Sub frmHouseProperty_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error GoTo ErrHandler

        ' The Ctrl test comes first, so any key pressed with Ctrl toggles the grbCrtl panel
        ' instead of reaching the function-key or Alt branches below. Hiding the panel also clears
        ' blnCntrl.
        If e.Control And grbCrtl.Visible = False Then
            grbCrtl.Visible = True
            grbCrtl.Size = New Point(955, 42)
        ElseIf e.Control And grbCrtl.Visible = True Then
            grbCrtl.Visible = False
            blnCntrl = False
        ElseIf e.KeyCode = Keys.F5 Then
            TsbHome_Click(sender, e)
        ElseIf e.KeyCode = Keys.F6 Then
            btnSalary_Click(sender, e)
        ElseIf e.KeyCode = Keys.F8 Then
            btnBusiness_Click(sender, e)
        ElseIf e.KeyCode = Keys.F9 Then
            btnCG_Click(sender, e)
        ElseIf e.KeyCode = Keys.F10 Then
            btnOS_Click(sender, e)
        ElseIf e.KeyCode = Keys.F11 Then
            btnDeduction_Click(sender, e)
        ElseIf e.KeyCode = Keys.F12 Then
            btnTaxDetails_Click(sender, e)
        ElseIf (e.KeyCode = Keys.Right AndAlso e.Modifiers = Keys.Alt) Then
            'Code to handle the ALT+ARROW combination key  
            TsbNext_Click(sender, e)
        ElseIf (e.KeyCode = Keys.Left AndAlso e.Modifiers = Keys.Alt) Then
            TsbBack_Click(sender, e)
        ElseIf (e.KeyCode = Keys.Y AndAlso e.Modifiers = Keys.Alt) Then
            picPreviousData_Click(sender, e)
        End If

ExitHandler:
        Exit Sub
ErrHandler:
        ClsError.LogError("frmHouseProperty - frmHouseProperty_KeyDown")
        ClsError.ReportErrors()
        Resume ExitHandler
    End Sub

    Private Sub frmHouseProperty_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Escape is handled on key release, unlike the other shortcuts, and acts like the Back
        ' button.
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            TsbBack_Click(sender, e)
        End If
    End Sub

    Private Sub sprHP_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprHP.ButtonClicked
        ' This runs on every button click in any row: the checkbox in row 5 of the clicked column
        ' unlocks row 6 when ticked and locks it otherwise.
        If sprHP_Sheet1.Cells(5, e.Column).Value = True Then
            sprHP_Sheet1.Cells(6, e.Column).Locked = False
        Else
            sprHP_Sheet1.Cells(6, e.Column).Locked = True
        End If

        Dim i As Integer
        If e.Row = 7 Then
            colNo = e.Column.ToString()
            GroupBox1.Visible = True
            GroupBox1.BringToFront()
            GroupBox1.Location = New Point(293, 353)
            GroupBox1.Size = New Point(670, 191)
            ' The title shows 100 minus the row-6 value times 100. For example, 0.4 in row 6 gives
            ' 60.
            GroupBox1.Text = "Details of Co-Owner for Property No -" & sprHP_Sheet1.ActiveColumnIndex.ToString() & " upto " & (100 - Val(sprHP_Sheet1.Cells(e.Row - 1, e.Column).Value) * 100).ToString & "%"

            ' The sheet is cleared before loading, so rows left over from another property do not
            ' remain.
            sprCoOwner_Sheet1.ClearRange(0, 0, sprCoOwner_Sheet1.NonEmptyRowCount, sprCoOwner_Sheet1.ColumnCount, True)
            StrSql = "select NameOfCowner,PANOfCowner,SharePercent,AadharOfCowner from HPCownerDetails where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY & "' and HPNo='" & colNo.ToString() & "'"
            Dim dt As DataTable
            dt = Connect.GetTable(StrSql)
            If dt.Rows.Count > 0 Then
                ' Only the shortfall is added, so the sheet grows to fit the query result but
                ' never shrinks.
                If dt.Rows.Count > sprCoOwner_Sheet1.RowCount Then
                    sprCoOwner_Sheet1.Rows.Add(1, dt.Rows.Count - sprCoOwner_Sheet1.RowCount)
                End If
                For i = 0 To dt.Rows.Count - 1
                    sprCoOwner_Sheet1.Cells(i, 0).Text = dt.Rows(i)("NameOfCowner").ToString()
                    sprCoOwner_Sheet1.Cells(i, 1).Text = dt.Rows(i)("PANOfCowner").ToString()
                    sprCoOwner_Sheet1.Cells(i, 2).Text = dt.Rows(i)("SharePercent").ToString()
                    sprCoOwner_Sheet1.Cells(i, 3).Text = dt.Rows(i)("AadharOfCowner").ToString()
                Next
            End If
        ElseIf e.Row = 18 Then
            grbBorrowdCapital.Visible = True
            colNo = e.Column.ToString()
            grbBorrowdCapital.Visible = True
            grbBorrowdCapital.BringToFront()
            grbBorrowdCapital.Location = New Point(293, 353)
            grbBorrowdCapital.Size = New Point(455, 190)
            grbBorrowdCapital.Text = "Details of Interest on Borrowed Capital for Property No.-" & sprHP_Sheet1.ActiveColumnIndex.ToString()

            ' Setting the row count to 0 and then 2 leaves two empty rows when nothing is stored;
            ' a non-empty result replaces them through DataSource.
            sprIntBorrowCap_Sheet1.RowCount = 0
            sprIntBorrowCap_Sheet1.RowCount = 2

            ' These flags stop data binding from changing the sheet's cell types, headings and
            ' column widths.
            Me.sprIntBorrowCap_Sheet1.DataAutoCellTypes = False
            Me.sprIntBorrowCap_Sheet1.DataAutoHeadings = False
            Me.sprIntBorrowCap_Sheet1.DataAutoSizeColumns = False

            StrSql = "Select InterestFrom,IntAmt From HPIntBorrowCap WHERE  AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "' and HPNo=" & colNo.ToString() & "" & ""
            Dim dt As DataTable
            dt = Connect.GetTable(StrSql)

            If dt.Rows.Count > 0 Then Me.sprIntBorrowCap_Sheet1.DataSource = dt
        ElseIf e.Row = 29 Then
            ' The year is compared as text. When ticked, row 30 gets row 20 minus 200000, capped
            ' at 50000 here (100000 in the next branch) and floored at 0. For example, 230000
            ' gives 30000, 300000 gives 50000 and 150000 gives 0.
            If strAY >= "2017-18" Then
                If sprHP_Sheet1.Cells(e.Row, e.Column).Value = True Then
                    Dim SGI As Double = Val(sprHP_Sheet1.Cells(20, e.Column).Value)
                    sprHP_Sheet1.Cells(30, e.Column).Value = IIf((SGI - 200000) > 50000, 50000, (SGI - 200000))
                    If Val(sprHP_Sheet1.Cells(30, e.Column).Value) < 0 Then sprHP_Sheet1.Cells(30, e.Column).Value = 0
                Else
                    sprHP_Sheet1.Cells(e.Row, e.Column).Value = 0
                End If
            ElseIf strAY = "2015-16" Then
                If sprHP_Sheet1.Cells(e.Row, e.Column).Value = True Then
                    Dim SGI As Double = Val(sprHP_Sheet1.Cells(20, e.Column).Value)
                    sprHP_Sheet1.Cells(30, e.Column).Value = IIf((SGI - 200000) > 100000, 100000, (SGI - 200000))
                    If Val(sprHP_Sheet1.Cells(30, e.Column).Value) < 0 Then sprHP_Sheet1.Cells(30, e.Column).Value = 0
                Else
                    sprHP_Sheet1.Cells(e.Row, e.Column).Value = 0
                End If
            Else
                ' For any other year, the tick is undone and the message is shown.
                sprHP_Sheet1.Cells(e.Row, e.Column).Value = False
                ShowErrorMessage("Applicable upto A.Y. 2015-16 only.")
            End If
        ElseIf e.Row = 31 Then
            colNo = e.Column.ToString()
            grbTenant.Visible = True
            grbTenant.BringToFront()
            grbTenant.Location = New Point(293, 353)
            grbTenant.Size = New Point(730, 250)
            grbTenant.Text = "Details of Tenant for Property No.-" & sprHP_Sheet1.ActiveColumnIndex.ToString()

            ' This works like the co-owner load: the old rows are cleared, then one row is added
            ' at a time whenever the query returns more rows than the sheet has.
            sprTenant_Sheet1.ClearRange(0, 0, sprTenant_Sheet1.NonEmptyRowCount, sprTenant_Sheet1.ColumnCount, True)
            StrSql = "select * from HPTenantDetails where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY & "' and HPNo='" & colNo.ToString() & "'"
            Dim dt = Connect.GetTable(StrSql)

            For i = 0 To dt.Rows.Count - 1
                If i >= sprTenant_Sheet1.RowCount Then sprTenant_Sheet1.RowCount += 1

                sprTenant_Sheet1.Cells(i, 0).Text = dt.Rows(i)("NameOfTenant").ToString()
                sprTenant_Sheet1.Cells(i, 1).Text = dt.Rows(i)("PANOfTenant").ToString()
                sprTenant_Sheet1.Cells(i, 2).Text = dt.Rows(i)("AadharOfTenant").ToString()
                sprTenant_Sheet1.Cells(i, 3).Text = dt.Rows(i)("TANOfTenant").ToString()
            Next i
            ' Reset empties the DataTable once its values have been copied into the tenant sheet.
            dt.Reset()
        End If
    End Sub

    Private Sub btnCloseCoOwner_Click(sender As System.Object, e As System.EventArgs) Handles btnCoOwnerClose.Click
        GroupBox1.Visible = False
    End Sub

    Private Sub btnOtherDetails_Click(sender As System.Object, e As System.EventArgs) Handles btnOtherDetails.Click
        ' The button toggles the panel, and the arrow in its caption shows which way the next
        ' click goes. Opening the panel moves focus to its first text box.
        If GroupBox2.Visible = True Then
            GroupBox2.Visible = False
            btnOtherDetails.Text = "&Other Details>>"
        Else
            GroupBox2.Visible = True
            GroupBox2.Size = New Point(500, 143)
            GroupBox2.Location = New Point(15, 470)
            GroupBox2.BringToFront()
            btnOtherDetails.Text = "&Other Details<<"
            txtHPShareFromAOPDesc.Focus()
        End If
    End Sub

End Class
