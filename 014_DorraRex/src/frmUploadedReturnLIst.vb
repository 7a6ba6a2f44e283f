''' <summary>
''' Lets a user pick an auditor, look up that auditor's login details, and view or replace the list
''' of returns uploaded under that user ID in a grid. The steps chain through events. Load fills the
''' auditor combo, and setting its index fills txtUserID from the Master table. txtUserID's
''' TextChanged then reloads the grid from AuditUploadedReturn. Save writes the grid back by
''' deleting that user's rows and inserting the sheet's rows. The query text and the dt and dr
''' fields are shared by these steps and replaced on each run.
''' </summary>
Public Class frmUploadedReturnLIst

    Dim strSql As String
    Dim dsAssessee As New DataSet
    Dim dsInfo As New DataSet
    Dim daAssessee As New OleDb.OleDbDataAdapter
    Dim PAN As String

    Dim dt As DataTable
    Dim dr As DataRow

    Private Sub frmUploadedReturnLIst_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Applied to the form first, then to each button separately.
        Call TextBackColor(Me)

        Call TextBackColor(btnSave)
        Call TextBackColor(btnUpdate)
        Call TextBackColor(btnClose)


        ' Runs last, because filling the combo starts the event chain that loads the grid.
        LoadDetails()


    End Sub

    Sub LoadDetails()
        dt = New DataTable

        strSql = "SELECT col17 from Master Where Description='Auditor'"

        dt = GetTable(strSql)

        cboAuditorName.Items.Clear()
        ' With no auditor rows the combo stays empty, so neither the user fields nor the grid are
        ' filled at startup.
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                cboAuditorName.Items.Add(dt.Rows(i)("col17").ToString)
            Next i
            ' After Clear the index is -1, so setting it to 0 raises SelectedIndexChanged for the
            ' first auditor.
            cboAuditorName.SelectedIndex = 0
        End If
    End Sub

    Private Sub LoadFromDataBase()
        Dim strSql As String
        ' When checked, every user's uploaded returns are listed; otherwise only rows for the
        ' current user ID are.
        If chkAuditor.Checked = True Then
            strSql = "select * from AuditUploadedReturn"
        Else
            strSql = "select * from AuditUploadedReturn where UserID='" + Replace(txtUserID.Text, "'", "''") + "'"
        End If


        dt = New DataTable

        ' Clears only the cell data in columns 0 to 4 across the rows already on the sheet; the
        ' rows themselves remain.
        sprReturnDetails_Sheet1.ClearRange(0, 0, sprReturnDetails_Sheet1.RowCount, 5, True)

        dt = GetTable(strSql)

        If dt.Rows.Count > 0 Then

            ' Inserts one row per record at index 1, while cells are written from row 0 down. For
            ' 3 records, rows 0 to 2 receive the data.
            sprReturnDetails_Sheet1.Rows.Add(1, dt.Rows.Count)

            For i = 0 To dt.Rows.Count - 1
                sprReturnDetails_Sheet1.Cells(i, 0).Text = dt.Rows(i)("AssesseeName").ToString
                sprReturnDetails_Sheet1.Cells(i, 1).Text = dt.Rows(i)("FormName").ToString
                sprReturnDetails_Sheet1.Cells(i, 2).Text = dt.Rows(i)("AY").ToString
                sprReturnDetails_Sheet1.Cells(i, 3).Text = dt.Rows(i)("SubmittedOn").ToString
                sprReturnDetails_Sheet1.Cells(i, 4).Text = dt.Rows(i)("ApproveStatus").ToString
            Next i
        End If
    End Sub

    Private Sub cboAuditorName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAuditorName.SelectedIndexChanged

        Dim dt1 As New DataTable

        ' A -1 index means nothing is selected, so the user fields are blanked.
        If cboAuditorName.SelectedIndex = -1 Then
            txtUserID.Text = ""
            txtPassword.Text = ""
            txtDOB.Text = ""
        Else

            If cboAuditorName.Text <> "" Then
                ' Single quotes in the name are doubled so the name fits inside the quoted SQL
                ' literal.
                strSql = "SELECT * from Master Where col17 = '" + Replace(cboAuditorName.Text, "'", "''") + "'"

                dt1 = GetTable(strSql)

                ' If several Master rows share the name, only the first is used. Writing txtUserID
                ' here also reloads the grid through its TextChanged handler.
                If dt1.Rows.Count > 0 Then
                    txtUserID.Text = dt1.Rows(0)("col13").ToString
                    txtPassword.Text = dt1.Rows(0)("col14").ToString
                    txtDOB.Text = dt1.Rows(0)("col15").ToString
                Else
                    txtUserID.Text = ""
                    txtPassword.Text = ""
                    txtDOB.Text = ""
                End If
            End If
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        Dim bwDitLoginUploadedForm As New System.ComponentModel.BackgroundWorker

        AddHandler bwDitLoginUploadedForm.DoWork, AddressOf bwDitLoginUploadedForm_DoWork
        AddHandler bwDitLoginUploadedForm.RunWorkerCompleted, AddressOf bwDitLoginUploadedForm_RunWorkerCompleted

        bwDitLoginUploadedForm.RunWorkerAsync()


    End Sub

    Private Sub bwDitLoginUploadedForm_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)


    End Sub

    Private Sub bwDitLoginUploadedForm_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        dt = New DataTable

        ' The user's existing rows are deleted first, so the save replaces them rather than adding
        ' to them.
        Dim strSql As String = "Delete from AuditUploadedReturn Where UserID = '" & Replace(txtUserID.Text, "'", "''") & "'"

        runsql(strSql)

        ' Runs after the delete, so it returns no rows but gives the table the column layout
        ' needed for NewRow.
        strSql = "select * from AuditUploadedReturn Where UserID = '" & Replace(txtUserID.Text, "'", "''") & "'"

        dt = GetTable(strSql)

        ' Copies sheet rows 0 through NonEmptyRowCount-1 in order. With 4 non-empty rows, 4
        ' records are added under the current user ID.
        For i = 0 To sprReturnDetails_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr("UserID") = txtUserID.Text
            dr("AssesseeName") = sprReturnDetails_Sheet1.Cells(i, 0).Text
            dr("FormName") = sprReturnDetails_Sheet1.Cells(i, 1).Text
            dr("AY") = sprReturnDetails_Sheet1.Cells(i, 2).Text
            dr("SubmittedOn") = sprReturnDetails_Sheet1.Cells(i, 3).Text
            dr("ApproveStatus") = sprReturnDetails_Sheet1.Cells(i, 4).Text
            dt.Rows.Add(dr)
        Next

        ' The same select text is passed along with the filled table, which pairs the new rows
        ' with AuditUploadedReturn.
        UpdateDataSet(strSql, dt)

        ShowMessage("Data Saved Successfully")
    End Sub

    Private Sub chkAuditor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAuditor.CheckedChanged
        ' Both buttons are hidden on either check state, and they stay hidden after unchecking.
        btnSave.Visible = False
        btnUpdate.Visible = False
        Call LoadFromDataBase()
    End Sub

    Private Sub txtUserID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserID.TextChanged
        Call LoadFromDataBase()
    End Sub

    ''' <summary>
    ''' The hover handlers reuse images from btnGreen and btnViolet: green while the pointer is over
    ''' a button, violet once it leaves.
    ''' </summary>
    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        btnClose.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        btnClose.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnSave_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseHover
        btnSave.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseLeave
        btnSave.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnUpdate_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.MouseHover
        btnUpdate.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnUpdate_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.MouseLeave
        btnUpdate.BackgroundImage = btnViolet.BackgroundImage
    End Sub
End Class
