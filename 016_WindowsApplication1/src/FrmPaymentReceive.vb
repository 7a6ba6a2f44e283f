' Records payment receipts for the current assessee in a FinTrans table and edits them in a
' spreadsheet grid whose columns are RowID, receipt number, date, amount, running balance and
' remark. Loading fills the grid ordered by RowID, editing recomputes the edited row's balance,
' and saving writes each row back. Column 0 links each grid row to its table row: a positive RowID
' means update, and a blank or zero value means insert. The shared flag blnIsMySql chooses between
' the SQL Server and MySQL connections for every write.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports WindowsApplication1.BriteRexMain
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Public Class FrmPaymentReceive
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim ssql As String
        Dim RowCount As Integer
        Dim tablefintrans As DataTable
        StrSql = "Select * from FinTrans where AssesseeNo='" & intAssesseeNo.ToString & "'"
        tablefintrans = Connect.GetTable(StrSql)
        ' Index of the last non-empty row; when the grid is empty this is -1 and the loop does not
        ' run.
        RowCount = sprFinTrans_Sheet1.NonEmptyRowCount - 1
        For R As Integer = 0 To RowCount
            ' Val returns 0 for a blank cell, so rows typed in since the last load or save take
            ' the insert branch.
            If Val(sprFinTrans_Sheet1.Cells(R, 0).Value) > 0 Then
                StrSql = "Update FinTrans set ReceiptNo=@ReceiptNo,BDate=@BDate,Amount=@Amount,Balance=@Balance,Remark =@Remark where RowID = @RowID"
                Dim updateCmd As IDbCommand
                ' Both providers get the same command text and parameter names, because
                ' AddParameter works through IDbCommand.
                If blnIsMySql = False Then
                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    updateCmd = New System.Data.SqlClient.SqlCommand(StrSql, cnTPIT)
                Else
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    updateCmd = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                End If
                AddParameter(updateCmd, "@ReceiptNo", sprFinTrans_Sheet1.Cells(R, 1).Text)
                AddParameter(updateCmd, "@BDate", sprFinTrans_Sheet1.Cells(R, 2).Text)
                AddParameter(updateCmd, "@Amount", Val(sprFinTrans_Sheet1.Cells(R, 3).Value))
                AddParameter(updateCmd, "@Balance", Val(sprFinTrans_Sheet1.Cells(R, 4).Value))
                AddParameter(updateCmd, "@Remark", sprFinTrans_Sheet1.Cells(R, 5).Text)
                AddParameter(updateCmd, "@RowID", Val(sprFinTrans_Sheet1.Cells(R, 0).Value))
                updateCmd.ExecuteNonQuery()
            Else
                ' After the insert, this runs on the same command and connection to fetch the new
                ' RowID.
                ssql = "Select @@Identity"
                StrSql = "Insert into FinTrans (AssesseeNo,ReceiptNo,BDate,Amount,Balance,Remark)values(@AssesseeNo,@ReceiptNo,@BDate,@Amount,@Balance,@Remark)"
                If blnIsMySql = False Then
                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    Dim cmd As New System.Data.SqlClient.SqlCommand(StrSql, cnTPIT)
                    cmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString())
                    cmd.Parameters.AddWithValue("ReceiptNo", sprFinTrans_Sheet1.Cells(R, 1).Text)
                    cmd.Parameters.AddWithValue("BDate", sprFinTrans_Sheet1.Cells(R, 2).Text)
                    cmd.Parameters.AddWithValue("Amount", Val(sprFinTrans_Sheet1.Cells(R, 3).Value))
                    cmd.Parameters.AddWithValue("Balance", Val(sprFinTrans_Sheet1.Cells(R, 4).Value))
                    cmd.Parameters.AddWithValue("Remark", sprFinTrans_Sheet1.Cells(R, 5).Text)
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = ssql
                    ' Writing the new RowID into column 0 makes a second save of this row update
                    ' it instead of inserting it again.
                    sprFinTrans_Sheet1.Cells(R, 0).Text = cmd.ExecuteScalar
                Else
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim mysqlcmd As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                    mysqlcmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString())
                    mysqlcmd.Parameters.AddWithValue("ReceiptNo", sprFinTrans_Sheet1.Cells(R, 1).Text)
                    mysqlcmd.Parameters.AddWithValue("BDate", sprFinTrans_Sheet1.Cells(R, 2).Text)
                    mysqlcmd.Parameters.AddWithValue("Amount", Val(sprFinTrans_Sheet1.Cells(R, 3).Value))
                    mysqlcmd.Parameters.AddWithValue("Balance", Val(sprFinTrans_Sheet1.Cells(R, 4).Value))
                    mysqlcmd.Parameters.AddWithValue("Remark", sprFinTrans_Sheet1.Cells(R, 5).Text)
                    mysqlcmd.ExecuteNonQuery()
                    mysqlcmd.CommandText = ssql
                    sprFinTrans_Sheet1.Cells(R, 0).Text = mysqlcmd.ExecuteScalar
                End If
            End If

        Next
        ShowMessage("Data Saved Successfully..")
    End Sub

    ''' <summary>
    ''' CreateParameter comes from the command itself, so the parameter matches whichever provider
    ''' built the command.
    ''' </summary>
    Private Sub AddParameter(ByVal cmd As IDbCommand, ByVal name As String, ByVal value As Object)
        Dim param As IDbDataParameter = cmd.CreateParameter()
        param.ParameterName = name
        param.Value = value
        cmd.Parameters.Add(param)
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub FrmFinTransaction_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The window title carries the assessee name from shared state.
        Me.Text = "TaxPro - Payment Received - " & strAssesseeName & " "
        MouseLeaveEvent(Me.btnSave)
        MouseLeaveEvent(Me.btnClose)
        ' Runs after the hover handlers are attached, so the grid is filled before the user can
        ' edit or save.
        LoadFinTransaction()
    End Sub

    Private Sub LoadFinTransaction()
        Dim tableFinTrans As DataTable
        StrSql = "Select * from FinTrans where AssesseeNo='" & intAssesseeNo.ToString & "' order by Rowid"
        tableFinTrans = Connect.GetTable(StrSql)
        Dim RowHeight As Short
        For R As Integer = 0 To tableFinTrans.Rows.Count - 1
            ' The grid grows whenever R reaches its last row, which keeps one empty row below the
            ' loaded data. For example, a five-row sheet becomes six rows when R reaches 4.
            If R >= sprFinTrans_Sheet1.Rows.Count - 1 Then
                sprFinTrans_Sheet1.Rows.Count += 1
            End If
            sprFinTrans_Sheet1.Cells(R, 0).Text = tableFinTrans.Rows(R)("RowID").ToString()
            sprFinTrans_Sheet1.Cells(R, 1).Text = tableFinTrans.Rows(R)("ReceiptNo").ToString()
            sprFinTrans_Sheet1.Cells(R, 2).Text = tableFinTrans.Rows(R)("BDate").ToString()
            sprFinTrans_Sheet1.Cells(R, 3).Text = tableFinTrans.Rows(R)("Amount").ToString()
            sprFinTrans_Sheet1.Cells(R, 4).Text = tableFinTrans.Rows(R)("Balance").ToString()
            sprFinTrans_Sheet1.Cells(R, 5).Text = tableFinTrans.Rows(R)("Remark").ToString()
            ' Each row is sized to fit its contents, such as long remarks.
            RowHeight = sprFinTrans_Sheet1.Rows(R).GetPreferredHeight()
            sprFinTrans_Sheet1.Rows(R).Height = RowHeight
        Next
        ' The balance box shows the running balance in column 4 of the last non-empty row.
        If sprFinTrans_Sheet1.NonEmptyRowCount > 0 Then
            txtBalance.Text = Val(sprFinTrans_Sheet1.Cells(sprFinTrans_Sheet1.NonEmptyRowCount - 1, 4).Value)
        End If
    End Sub

    Private Sub sprFinTrans_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFinTrans.Advance
        ' Moving past the end of the sheet adds a row, so new receipts can be typed without a
        ' separate add action.
        If e.AdvanceNext Then
            sprFinTrans_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprFinTrans_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprFinTrans.EditChange
        ' Balance equals this row's amount plus the previous row's balance. For example, amounts
        ' 500 then 200 give balances 500 and 700. Only the edited row is recomputed; rows below it
        ' keep their values until they are edited.
        If e.Row = 0 Then
            sprFinTrans_Sheet1.Cells(e.Row, 4).Value = Val(sprFinTrans_Sheet1.Cells(e.Row, 3).Value)
        Else
            sprFinTrans_Sheet1.Cells(e.Row, 4).Value = Val(sprFinTrans_Sheet1.Cells(e.Row, 3).Value) + Val(sprFinTrans_Sheet1.Cells(e.Row - 1, 4).Value)
        End If
        txtBalance.Text = sprFinTrans_Sheet1.Cells(sprFinTrans_Sheet1.NonEmptyRowCount - 1, 4).Value
    End Sub

    Private Sub sprFinTrans_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprFinTrans.MouseDown
        ' Records this grid in a shared variable whenever it is clicked.
        activeSpread = Me.sprFinTrans
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        If ShowDialogMSG("Are you sure want to delete selected row Data.") = Windows.Forms.DialogResult.Yes Then
            ' The delete uses the RowID in column 0 of the active row. For a row that was never
            ' saved, Val gives 0. The database delete runs before the grid row is removed, so both
            ' are dropped together only after confirmation.
            StrSql = "Delete from FinTrans where RowID=" & Val(sprFinTrans_Sheet1.Cells(sprFinTrans_Sheet1.ActiveRowIndex, 0).Value).ToString() & ""
            Connect.RunSql(StrSql)
            sprFinTrans_Sheet1.RemoveRows(sprFinTrans_Sheet1.ActiveRowIndex, 1)
        End If

    End Sub

End Class
