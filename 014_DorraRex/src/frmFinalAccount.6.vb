' Copies one named account statement from an earlier financial year into one of three FarPoint
' spreadsheet sheets. There is one click handler per sheet, and each runs the same steps. After a
' Yes/No confirmation, years from "2015-16" onward hand the load to LoadFinAccountDetails with
' strPreFY and then blank the four amount columns, so only labels and particulars carry over.
' Earlier years look up the prior year's AccountID in AccountDetails, then read its AccountSheet
' rows and write them cell by cell into eight columns. The handlers share the form-level StrSql,
' cnOleFinDeskTop, dtAssessee, strFY and strPreFY, so dtAssessee must already hold a row and strFY
' must be set before a click.
Imports System.Data
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.SheetView

Partial Public Class frmFinalAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprAccount1_Sheet1 with the earlier year's rows for the account named in
    ''' fpcboAccount1; a No answer or a missing prior-year account leaves the sheet untouched.
    ''' </summary>
    Private Sub btnAccount1_Click(sender As Object, e As EventArgs) Handles btnAccount1.Click
        Dim dtTable As New DataTable
        Dim dtTable1 As New DataTable
        Dim da As OleDbDataAdapter
        Dim strAccountID As String
        Dim strAssesseeNo, strExFY As String

        ' Any answer but Yes ends the handler before any sheet or database work.
        If MsgBox("Are You sure want to Copy ' " & fpcboAccount1.Text & " ' Data from Previous Year?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        ' This is a string comparison, so "2016-17" passes and "2014-15" does not; the split
        ' depends on strFY keeping the "yyyy-yy" form.
        If strFY >= "2015-16" Then
            LoadFinAccountDetails(sprAccount1_Sheet1, fpcboAccount1.Text, strPreFY)
            ' Columns 2, 3, 6 and 7 hold the amounts; clearing them for rows 0 to NonEmptyRowCount
            ' - 1 keeps the loaded particulars but starts the figures empty.
            For i As Int16 = 0 To sprAccount1_Sheet1.NonEmptyRowCount - 1
                sprAccount1_Sheet1.Cells(i, 2).Text = ""
                sprAccount1_Sheet1.Cells(i, 3).Text = ""
                sprAccount1_Sheet1.Cells(i, 6).Text = ""
                sprAccount1_Sheet1.Cells(i, 7).Text = ""
            Next i
            Exit Sub
        End If

        ' Both halves go through implicit numeric conversion: for strFY "2011-12", Left gives
        ' "2011" → 2010 and Right gives "12" → 11, producing "2010-2011", the value matched
        ' against FY below.
        strExFY = Int(VB.Left(strFY, 4) - 1).ToString & "-20" & Int(VB.Right(strFY, 2) - 1).ToString 'conversion of Max range of Financial.Year  '07-08 --> 06-07 ; 11-12 --> 10-11

        ' Reads the first row of dtAssessee, so that table must already be loaded with at least
        ' one row; the OldAssesseeNo column, not the current number, keys the lookup.
        strAssesseeNo = IIf(IsDBNull(dtAssessee.Rows(0).Item("OldAssesseeNo").ToString), "", dtAssessee.Rows(0).Item("OldAssesseeNo").ToString)

        StrSql = "Select AccountID From AccountDetails Where AssesseeNo=? and FY=? and AccountName=?"
        ' The connection is opened only when closed, and this handler does not close it
        ' afterwards.
        If cnOleFinDeskTop.State = ConnectionState.Closed Then
            cnOleFinDeskTop.Open()
        End If

        da = New OleDbDataAdapter(StrSql, cnOleFinDeskTop)
        ' OleDb binds ? placeholders by position, so these three parameters must stay in the same
        ' order as the WHERE clause; Val turns a non-numeric number into 0.
        da.SelectCommand.Parameters.AddWithValue("AssesseeNo", Val(strAssesseeNo))
        da.SelectCommand.Parameters.AddWithValue("FY", strExFY)
        da.SelectCommand.Parameters.AddWithValue("AccountName", fpcboAccount1.Text)
        da.Fill(dtTable)

        ' When no account matches that year, the copy ends silently and the sheet keeps what it
        ' held.
        If dtTable.Rows.Count > 0 Then
            ' Only the first matching row is used; a null AccountID becomes 0.
            strAccountID = IIf(IsDBNull(dtTable.Rows(0).Item("AccountID")), 0, dtTable.Rows(0).Item("AccountID"))
        Else
            Exit Sub
        End If

        StrSql = "Select * From AccountSheet Where AccountID=?"
        da = New OleDbDataAdapter(StrSql, cnOleFinDeskTop)
        da.SelectCommand.Parameters.AddWithValue("AccountID", Val(strAccountID))
        da.Fill(dtTable1)

        ' Rows are written from index 0 over whatever the sheet holds; sheet rows beyond the
        ' copied count keep their existing contents.
        For i As Int16 = 0 To dtTable1.Rows.Count - 1
            ' Keeps one spare row past the one being filled: with RowCount 10, writing row 9 first
            ' raises RowCount to 11.
            If i >= sprAccount1_Sheet1.RowCount - 1 Then
                sprAccount1_Sheet1.RowCount += 1
            End If
            ' Columns 0–3 take the left side (To, LParticulars, LAmt1, LAmt2) and columns 4–7 take
            ' the right side (By, RParticulars, RAmt1, RAmt2).
            sprAccount1_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("To")), "", dtTable1.Rows(i).Item("To"))

            'Particulars
            sprAccount1_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("LParticulars")), "", dtTable1.Rows(i).Item("LParticulars"))

            'Amount
            sprAccount1_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("LAmt1")), 0, dtTable1.Rows(i).Item("LAmt1"))
            ' A null amount was written as 0, and any amount whose Val is 0, such as "0" or "", is
            ' then shown as an empty cell.
            If Val(sprAccount1_Sheet1.Cells(i, 2).Value) = 0 Or Val(sprAccount1_Sheet1.Cells(i, 2).Value) = 0 Then sprAccount1_Sheet1.Cells(i, 2).Text = ""

            'Amount1
            sprAccount1_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("LAmt2")), 0, dtTable1.Rows(i).Item("LAmt2"))
            If Val(sprAccount1_Sheet1.Cells(i, 3).Value) = 0 Or Val(sprAccount1_Sheet1.Cells(i, 3).Value) = 0 Then sprAccount1_Sheet1.Cells(i, 3).Text = ""

            'By
            sprAccount1_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("By")), "", dtTable1.Rows(i).Item("By"))

            'Particulars
            sprAccount1_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("RParticulars")), "", dtTable1.Rows(i).Item("RParticulars"))

            'Amount
            sprAccount1_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("RAmt1")), 0, dtTable1.Rows(i).Item("RAmt1"))
            If Val(sprAccount1_Sheet1.Cells(i, 6).Value) = 0 Or Val(sprAccount1_Sheet1.Cells(i, 6).Value) = 0 Then sprAccount1_Sheet1.Cells(i, 6).Text = ""

            'Amount1
            sprAccount1_Sheet1.Cells(i, 7).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("RAmt2")), 0, dtTable1.Rows(i).Item("RAmt2"))
            If Val(sprAccount1_Sheet1.Cells(i, 7).Value) = 0 Or Val(sprAccount1_Sheet1.Cells(i, 7).Value) = 0 Then sprAccount1_Sheet1.Cells(i, 7).Text = ""
        Next
    End Sub
    ''' <summary>
    ''' Same copy as btnAccount1_Click, for sprFinancialAccount_Sheet1 and the account named in
    ''' fpcboAccountList1.
    ''' </summary>
    Private Sub btnFinancialAccount_Click(sender As Object, e As EventArgs) Handles btnFinancialAccount.Click
        Dim dtTable As New DataTable
        Dim dtTable1 As New DataTable
        Dim strAccountID As String
        Dim strAssesseeNo, strExFY As String
        If MsgBox("Are You sure want to Copy ' " & fpcboAccountList1.Text & " ' Data from Previous Year?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' The same "2015-16" string split applies, with the loaded amounts in columns 2, 3, 6 and
        ' 7 blanked afterwards.
        If strFY >= "2015-16" Then
            LoadFinAccountDetails(sprFinancialAccount_Sheet1, fpcboAccountList1.Text, strPreFY)
            For i As Int16 = 0 To sprFinancialAccount_Sheet1.NonEmptyRowCount - 1
                sprFinancialAccount_Sheet1.Cells(i, 2).Text = ""
                sprFinancialAccount_Sheet1.Cells(i, 3).Text = ""
                sprFinancialAccount_Sheet1.Cells(i, 6).Text = ""
                sprFinancialAccount_Sheet1.Cells(i, 7).Text = ""
            Next i
            Exit Sub
        End If

        ' Same conversion as the first handler: "2012-13" becomes "2011-2012".
        strExFY = Int(VB.Left(strFY, 4) - 1).ToString & "-20" & Int(VB.Right(strFY, 2) - 1).ToString 'conversion of Max range of Financial.Year  '07-08 --> 06-07 ; 11-12 --> 10-11

        ' Takes OldAssesseeNo from the first dtAssessee row, as in the first handler.
        strAssesseeNo = IIf(IsDBNull(dtAssessee.Rows(0).Item("OldAssesseeNo").ToString), "", dtAssessee.Rows(0).Item("OldAssesseeNo").ToString)

        StrSql = "Select AccountID From AccountDetails Where AssesseeNo=? and FY=? and AccountName=?"
        If cnOleFinDeskTop.State = ConnectionState.Closed Then
            cnOleFinDeskTop.Open()
        End If
        Dim da As OleDbDataAdapter
        da = New OleDbDataAdapter(StrSql, cnOleFinDeskTop)
        da.SelectCommand.Parameters.AddWithValue("AssesseeNo", Val(strAssesseeNo))
        da.SelectCommand.Parameters.AddWithValue("FY", strExFY)
        da.SelectCommand.Parameters.AddWithValue("AccountName", fpcboAccountList1.Text)
        da.Fill(dtTable)

        ' Without a matching AccountDetails row the handler exits with sprFinancialAccount_Sheet1
        ' unchanged.
        If dtTable.Rows.Count > 0 Then
            strAccountID = IIf(IsDBNull(dtTable.Rows(0).Item("AccountID")), 0, dtTable.Rows(0).Item("AccountID"))
        Else
            Exit Sub
        End If

        StrSql = "Select * From AccountSheet Where AccountID=?"
        da = New OleDbDataAdapter(StrSql, cnOleFinDeskTop)
        da.SelectCommand.Parameters.AddWithValue("AccountID", Val(strAccountID))
        da.Fill(dtTable1)

        ' Grows the sheet the same way as the first handler, one row ahead of each write.
        For i As Int16 = 0 To dtTable1.Rows.Count - 1
            If i >= sprFinancialAccount_Sheet1.RowCount - 1 Then
                sprFinancialAccount_Sheet1.RowCount += 1
            End If
            sprFinancialAccount_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("To")), "", dtTable1.Rows(i).Item("To"))

            'Particulars
            sprFinancialAccount_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("LParticulars")), "", dtTable1.Rows(i).Item("LParticulars"))

            'Amount
            sprFinancialAccount_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("LAmt1")), "", dtTable1.Rows(i).Item("LAmt1"))
            ' Here a null LAmt1 is written as "" rather than 0; Val("") is 0, so the cell ends
            ' empty either way.
            If Val(sprFinancialAccount_Sheet1.Cells(i, 2).Value) = 0 Or Val(sprFinancialAccount_Sheet1.Cells(i, 2).Value) = 0 Then sprFinancialAccount_Sheet1.Cells(i, 2).Text = ""

            'Amount1
            sprFinancialAccount_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("LAmt2")), 0, dtTable1.Rows(i).Item("LAmt2"))
            If Val(sprFinancialAccount_Sheet1.Cells(i, 3).Value) = 0 Or Val(sprFinancialAccount_Sheet1.Cells(i, 3).Value) = 0 Then sprFinancialAccount_Sheet1.Cells(i, 3).Text = ""

            'By
            sprFinancialAccount_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("By")), "", dtTable1.Rows(i).Item("By"))

            'Particulars
            sprFinancialAccount_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("RParticulars")), "", dtTable1.Rows(i).Item("RParticulars"))

            'Amount
            sprFinancialAccount_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("RAmt1")), 0, dtTable1.Rows(i).Item("RAmt1"))
            If Val(sprFinancialAccount_Sheet1.Cells(i, 6).Value) = 0 Or Val(sprFinancialAccount_Sheet1.Cells(i, 6).Value) = 0 Then sprFinancialAccount_Sheet1.Cells(i, 6).Text = ""

            'Amount1
            sprFinancialAccount_Sheet1.Cells(i, 7).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("RAmt2")), 0, dtTable1.Rows(i).Item("RAmt2"))
            If Val(sprFinancialAccount_Sheet1.Cells(i, 7).Value) = 0 Or Val(sprFinancialAccount_Sheet1.Cells(i, 7).Value) = 0 Then sprFinancialAccount_Sheet1.Cells(i, 7).Text = ""
        Next
    End Sub

    ''' <summary>
    ''' Same copy again, for sprAccount2_Sheet1 and the account named in fpcboAccount2.
    ''' </summary>
    Private Sub btnAccount2_Click(sender As Object, e As EventArgs) Handles btnAccount2.Click
        Dim dtTable As New DataTable
        Dim dtTable1 As New DataTable
        Dim strAccountID As String
        Dim strAssesseeNo, strExFY As String

        If MsgBox("Are You sure want to Copy ' " & fpcboAccount2.Text & " ' Data from Previous Year?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        ' From "2015-16" onward the rows come from LoadFinAccountDetails for strPreFY, and the
        ' amounts are then cleared.
        If strFY >= "2015-16" Then
            LoadFinAccountDetails(sprAccount2_Sheet1, fpcboAccount2.Text, strPreFY)
            For i As Int16 = 0 To sprAccount2_Sheet1.NonEmptyRowCount - 1
                sprAccount2_Sheet1.Cells(i, 2).Text = ""
                sprAccount2_Sheet1.Cells(i, 3).Text = ""
                sprAccount2_Sheet1.Cells(i, 6).Text = ""
                sprAccount2_Sheet1.Cells(i, 7).Text = ""
            Next i
            Exit Sub
        End If

        strExFY = Int(VB.Left(strFY, 4) - 1).ToString & "-20" & Int(VB.Right(strFY, 2) - 1).ToString 'conversion of Max range of Financial.Year  '07-08 --> 06-07 ; 11-12 --> 10-11

        strAssesseeNo = IIf(IsDBNull(dtAssessee.Rows(0).Item("OldAssesseeNo").ToString), "", dtAssessee.Rows(0).Item("OldAssesseeNo").ToString)

        StrSql = "Select AccountID From AccountDetails Where AssesseeNo=? and FY=? and AccountName=?"
        If cnOleFinDeskTop.State = ConnectionState.Closed Then
            cnOleFinDeskTop.Open()
        End If
        Dim da As OleDbDataAdapter
        da = New OleDbDataAdapter(StrSql, cnOleFinDeskTop)
        ' Parameter order must match the three ? placeholders, since OleDb ignores the names.
        da.SelectCommand.Parameters.AddWithValue("AssesseeNo", Val(strAssesseeNo))
        da.SelectCommand.Parameters.AddWithValue("FY", strExFY)
        da.SelectCommand.Parameters.AddWithValue("AccountName", fpcboAccount2.Text)
        da.Fill(dtTable)

        ' A missing prior-year account exits after the user has already confirmed, and nothing on
        ' the sheet changes.
        If dtTable.Rows.Count > 0 Then
            strAccountID = IIf(IsDBNull(dtTable.Rows(0).Item("AccountID")), 0, dtTable.Rows(0).Item("AccountID"))
        Else
            Exit Sub
        End If

        StrSql = "Select * From AccountSheet Where AccountID=?"
        da = New OleDbDataAdapter(StrSql, cnOleFinDeskTop)
        da.SelectCommand.Parameters.AddWithValue("AccountID", Val(strAccountID))
        da.Fill(dtTable1)

        ' Each AccountSheet row maps to the same sheet row index, so the copied rows start at row
        ' 0.
        For i As Int16 = 0 To dtTable1.Rows.Count - 1
            If i >= sprAccount2_Sheet1.RowCount - 1 Then
                sprAccount2_Sheet1.RowCount += 1
            End If
            sprAccount2_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("To")), "", dtTable1.Rows(i).Item("To"))

            'Particulars
            sprAccount2_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("LParticulars")), "", dtTable1.Rows(i).Item("LParticulars"))

            'Amount
            sprAccount2_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("LAmt1")), "", dtTable1.Rows(i).Item("LAmt1"))
            ' A null LAmt1 becomes "", as in the second handler, and the zero test then leaves the
            ' cell empty.
            If Val(sprAccount2_Sheet1.Cells(i, 2).Value) = 0 Or Val(sprAccount2_Sheet1.Cells(i, 2).Value) = 0 Then sprAccount2_Sheet1.Cells(i, 2).Text = ""

            'Amount1
            sprAccount2_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("LAmt2")), 0, dtTable1.Rows(i).Item("LAmt2"))
            If Val(sprAccount2_Sheet1.Cells(i, 3).Value) = 0 Or Val(sprAccount2_Sheet1.Cells(i, 3).Value) = 0 Then sprAccount2_Sheet1.Cells(i, 3).Text = ""

            'By
            sprAccount2_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("By")), "", dtTable1.Rows(i).Item("By"))

            'Particulars
            sprAccount2_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("RParticulars")), "", dtTable1.Rows(i).Item("RParticulars"))

            'Amount
            sprAccount2_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("RAmt1")), 0, dtTable1.Rows(i).Item("RAmt1"))
            If Val(sprAccount2_Sheet1.Cells(i, 6).Value) = 0 Or Val(sprAccount2_Sheet1.Cells(i, 6).Value) = 0 Then sprAccount2_Sheet1.Cells(i, 6).Text = ""

            'Amount1
            sprAccount2_Sheet1.Cells(i, 7).Text = IIf(IsDBNull(dtTable1.Rows(i).Item("RAmt2")), 0, dtTable1.Rows(i).Item("RAmt2"))
            If Val(sprAccount2_Sheet1.Cells(i, 7).Value) = 0 Or Val(sprAccount2_Sheet1.Cells(i, 7).Value) = 0 Then sprAccount2_Sheet1.Cells(i, 7).Text = ""
        Next
    End Sub

End Class
