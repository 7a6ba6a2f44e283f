' Deletes the selected row from whichever grid has focus and then recomputes taxable income. Along
' the way it keeps grid totals and stored rows in step with the deletion. A helper deletes a
' numbered minor-income record and shifts every later number down by one. The helper has a
' parameterised SQL Server path and an escaped-string MySQL path. On closing, the form restores
' the assessee index window, and key handlers map function keys, Alt combinations and Escape to
' navigation.
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If ActiveControl.Name = "sprMinorIncome" Then
            DeleteRows(ActiveControl)
            ' MinorNo is one-based while the grid row index is zero-based, so active row 0 maps to
            ' MinorNo 1; the index is read after DeleteRows has run.
            DeleteAndSetNewMinorNo("OthIncome", sprMinorIncome_Sheet1.ActiveRowIndex + 1)
        ElseIf activeSpread.Name = "sprAINSC" Then
            DeleteRows(ActiveControl)
            Dim intTotRow As Integer
            txtNSCAccruedInt.Text = 0
            ' Rebuilds the total from column 3 of each remaining non-empty row, where Val turns
            ' blanks into 0; rows of 500 and 250 give 750.
            intTotRow = sprAINSC_Sheet1.NonEmptyRowCount - 1
            For loopCnt As Integer = 0 To intTotRow
                txtNSCAccruedInt.Text = Val(txtNSCAccruedInt.Text) + Val(sprAINSC_Sheet1.Cells(loopCnt, 3).Value)
            Next loopCnt
        ElseIf activeSpread.Name = "sprImovableProperty" Then
            DeleteRows(activeSpread)
            ' Reruns the change handler with no sender or event data, so whatever it derives from
            ' the sheet reflects the removed row.
            sprImovableProperty_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprKVP" Then
            ' The statement is built before DeleteRows because the active row's KVPId in column 0
            ' is not available once that row is gone.
            StrSql = "Delete from KisanVP where KVPId=" & Val(sprKVP_Sheet1.Cells(sprKVP_Sheet1.ActiveRowIndex, 0).Value).ToString & ""

            Dim rowCnt1 As Int16
            rowCnt1 = sprKVP_Sheet1.NonEmptyRowCount
            DeleteRows(ActiveControl)
            ' The stored record is deleted and the column 8 total rebuilt only when the non-empty
            ' row count actually dropped.
            If rowCnt1 <> sprKVP_Sheet1.NonEmptyRowCount Then
                RunSql(StrSql)
                Dim inti As Int16
                txtKVP.Text = 0
                Dim intTo As Int16
                intTo = sprKVP_Sheet1.NonEmptyRowCount - 1
                For inti = 0 To intTo
                    txtKVP.Text = Val(txtKVP.Text) + Val(sprKVP_Sheet1.Cells(inti, 8).Value)
                Next
            End If
        Else
            DeleteRows(activeSpread)
        End If
        ' Runs after every branch, so each deletion flows into the taxable income figure.
        CalcTaxableIncome()
    End Sub
    Private Sub DeleteAndSetNewMinorNo(ByVal TableName As String, ByVal MinorNO As Integer)
        If blnIsMySql = False Then
            If cnTPIT.State = ConnectionState.Closed Then cnTPIT.Open()
            Dim sqlComm As SqlClient.SqlCommand
            Dim columName As String
            columName = "MinorNo"
            ' Table and column names are concatenated because identifiers cannot be parameters;
            ' MinorNO is an Integer, and If turns a Nothing strAY into an empty string.
            StrSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = @AssesseeNo AND AY = @AY AND " & columName & " = " & MinorNO.ToString
            sqlComm = New SqlClient.SqlCommand(StrSql, cnTPIT)
            sqlComm.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            sqlComm.Parameters.AddWithValue("@AY", If(strAY, ""))
            sqlComm.ExecuteNonQuery()

            ' Runs after the delete so numbering stays contiguous; deleting 2 from 1,2,3,4 leaves
            ' 1,3,4, which becomes 1,2,3.
            StrSql = "UPDATE " & TableName & " SET " & columName & "=" & columName & "- 1 " & " WHERE AssesseeNo = @AssesseeNo AND AY = @AY AND " & columName & " > " & MinorNO.ToString
            sqlComm = New SqlClient.SqlCommand(StrSql, cnTPIT)
            sqlComm.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            sqlComm.Parameters.AddWithValue("@AY", If(strAY, ""))
            sqlComm.ExecuteNonQuery()
        Else
            Dim columName As String
            columName = "MinorNo"
            ' The MySQL path embeds the values as text, with AY passed through
            ' MySqlHelper.EscapeString inside quotes.
            StrSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(strAY, "")) & "' AND " & columName & " = " & MinorNO.ToString
            RunSql(StrSql)
            StrSql = "UPDATE " & TableName & " SET " & columName & "=" & columName & "- 1 " & " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(strAY, "")) & "' AND " & columName & " > " & MinorNO.ToString
            RunSql(StrSql)
        End If
    End Sub

    Private Sub frmOtherSource_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        frmAssesseeIndex.Visible = True
        ' strFormStatus is compared as the string "True", not as a Boolean.
        If strFormStatus = "True" Then
            frmAssesseeIndex.WindowState = FormWindowState.Normal
            frmAssesseeIndex.StartPosition = FormStartPosition.CenterScreen
        Else
            frmAssesseeIndex.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub frmOtherSource_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Ctrl toggles the control strip; showing it fixes its size, and hiding it also clears
        ' blnCntrl.
        If e.KeyCode = Keys.ControlKey And grbCrtl.Visible = False Then
            grbCrtl.Visible = True : grbCrtl.Size = New Point(955, 42)
        ElseIf e.KeyCode = Keys.ControlKey And grbCrtl.Visible = True Then
            grbCrtl.Visible = False : blnCntrl = False
        ElseIf e.KeyCode = Keys.F5 Then
            TsbHome_Click(sender, e)
        ElseIf e.KeyCode = Keys.F6 Then
            btnSalary_Click(sender, e)
        ElseIf e.KeyCode = Keys.F7 Then
            btnHP_Click(sender, e)
        ElseIf e.KeyCode = Keys.F8 Then
            btnBusiness_Click(sender, e)
        ElseIf e.KeyCode = Keys.F9 Then
            btnCG_Click(sender, e)
        ElseIf e.KeyCode = Keys.F11 Then
            btnDeduction_Click(sender, e)
        ElseIf e.KeyCode = Keys.F12 Then
            btnTaxDetails_Click(sender, e)
        ElseIf e.KeyCode = Keys.Right AndAlso e.Modifiers = Keys.Alt Then
            TsbNext_Click(sender, e)
        ElseIf e.KeyCode = Keys.Left AndAlso e.Modifiers = Keys.Alt Then
            TsbBack_Click(sender, e)
        ElseIf e.KeyCode = Keys.Y AndAlso e.Modifiers = Keys.Alt Then
            picPreviousData_Click(sender, e)
        End If
    End Sub

    Private Sub frmOtherSource_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            TsbBack_Click(sender, e)
        End If
    End Sub
End Class
