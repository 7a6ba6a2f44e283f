' Loads, filters and saves UDIN detail rows in a spreadsheet grid on this form. When the second
' tab is selected, saved UdinDetails rows for the current assessment year fill the grid. Any
' Form3CDMain entry whose PAN is not yet in the grid is then added as a new row with no RowID.
' Typing in the search box hides rows that lack the typed text. Saving walks the grid: rows with a
' RowID in column 0 are updated through RunUdinUpdate, and the others are inserted, with the new
' identity written back into column 0 so a later save updates them instead of inserting again.
' Which columns are written depends on whether strAY sorts at or after "2020-21".
Imports System.Data.SqlClient
Imports BriteRex
Imports System.Net.Mail
Imports System.IO.Ports
Imports BriteRex.API21
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports RestSharp
Imports System.Drawing.Printing
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Threading.Thread
Imports Newtonsoft.Json

Partial Public Class frmUDIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every click of the tab control but only does work when the second tab (index 1) is
    ''' selected. Each visit re-reads both tables and overwrites grid cells starting from row 0.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TabControl1.Click
        If TabControl1.SelectedIndex = 1 Then
            ' Rows for "2019-20" are matched by a null Col7, because the pre-2020-21 insert path
            ' below never writes col7. Every other year is matched on Col7 text, with strAY
            ' concatenated straight into the SQL.
            If strAY = "2019-20" Then
                StrSql = "select * from UdinDetails where Col7 is Null"
            Else

                StrSql = "select * from UdinDetails where Col7='" & strAY & "'"
            End If

            Dim dtSearchZoom As DataTable = GetTable(StrSql)
            Dim intIncrease As Integer = 0
            Dim Flag As Boolean
            Dim r As Int16
            For r = 0 To dtSearchZoom.Rows.Count - 1
                ' Adds a sheet row whenever the data row reaches the last sheet row, which keeps
                ' one spare row at the bottom. For example, with RowCount 5, r = 4 raises RowCount
                ' to 6.
                If r >= sprUdin_Sheet1.RowCount - 1 Then
                    sprUdin_Sheet1.RowCount += 1
                End If
                ' Column 0 holds RowID, which btnSave_Click uses to choose between update and
                ' insert. Grid columns 6–9 come from col8–col11, and grid column 10 comes from
                ' Col6, matching the mapping used when saving.
                sprUdin_Sheet1.Cells(r, 0).Text = dtSearchZoom.Rows(r)("RowID").ToString
                sprUdin_Sheet1.Cells(r, 1).Text = dtSearchZoom.Rows(r)("Col1").ToString
                sprUdin_Sheet1.Cells(r, 2).Text = dtSearchZoom.Rows(r)("Col2").ToString
                sprUdin_Sheet1.Cells(r, 3).Text = dtSearchZoom.Rows(r)("Col3").ToString
                sprUdin_Sheet1.Cells(r, 4).Text = dtSearchZoom.Rows(r)("Col4").ToString
                sprUdin_Sheet1.Cells(r, 5).Text = dtSearchZoom.Rows(r)("Col5").ToString
                sprUdin_Sheet1.Cells(r, 6).Text = dtSearchZoom.Rows(r)("col8").ToString
                sprUdin_Sheet1.Cells(r, 7).Text = dtSearchZoom.Rows(r)("col9").ToString
                sprUdin_Sheet1.Cells(r, 8).Text = dtSearchZoom.Rows(r)("col10").ToString
                sprUdin_Sheet1.Cells(r, 9).Text = dtSearchZoom.Rows(r)("col11").ToString
                sprUdin_Sheet1.Cells(r, 10).Text = dtSearchZoom.Rows(r)("Col6").ToString
                ' Sets each row to its preferred height so wrapped cell text is fully shown.
                intIncrease = sprUdin_Sheet1.Rows(r).GetPreferredHeight
                sprUdin_Sheet1.Rows(r).Height = intIncrease
            Next

            ' Reads taxpayer and CA details for the same year. These supply rows for PANs that
            ' have no saved UDIN row yet.
            StrSql = "select PAN,FirstName,MiddleName,LastName,txtCAMembershipNo,txtCAFirstName,txtCAMiddleName,txtCALastName from Form3CDMain where AY='" & strAY & "'"
            dtSearchZoom = New DataTable
            dtSearchZoom = GetTable(StrSql)

            For d As Int16 = 0 To dtSearchZoom.Rows.Count - 1
                Flag = False
                ' A linear scan of the filled rows compares the trimmed PAN in column 2, stopping
                ' at the first match. The cost grows with grid rows times Form3CDMain rows.
                For i As Int16 = 0 To sprUdin_Sheet1.NonEmptyRowCount - 1
                    If Trim(sprUdin_Sheet1.Cells(i, 2).Text) = Trim(dtSearchZoom.Rows(d)("PAN").ToString) Then
                        Flag = True
                        Exit For
                    End If
                Next
                If Flag = False Then
                    ' The new row goes at NonEmptyRowCount, just after the last filled row. The
                    ' following condition holds for every value of intRow, so the sheet gains one
                    ' row for each added entry.
                    Dim intRow As Integer = sprUdin_Sheet1.NonEmptyRowCount
                    If intRow >= sprUdin_Sheet1.NonEmptyRowCount - 1 Then
                        sprUdin_Sheet1.RowCount += 1
                    End If
                    ' Each name part is trimmed, then the parts are joined with single spaces and
                    ' trimmed again. An empty middle name still leaves two spaces inside, e.g.
                    ' "A", "", "B" gives "A  B". Column 0 stays blank, so saving will insert these
                    ' rows.
                    sprUdin_Sheet1.Cells(intRow, 1).Text = Trim(Trim(dtSearchZoom.Rows(d)("FirstName").ToString) & " " & Trim(dtSearchZoom.Rows(d)("MiddleName").ToString) & " " & Trim(dtSearchZoom.Rows(d)("LastName").ToString))
                    sprUdin_Sheet1.Cells.Item(intRow, 2).Text = Trim(dtSearchZoom.Rows(d)("PAN").ToString)
                    ' Here the CA name parts are not trimmed individually; only the joined result
                    ' is trimmed at its ends.
                    sprUdin_Sheet1.Cells.Item(intRow, 3).Text = Trim(dtSearchZoom.Rows(d)("txtCAFirstName").ToString & " " & dtSearchZoom.Rows(d)("txtCAMiddleName").ToString & " " & dtSearchZoom.Rows(d)("txtCALastName").ToString)
                    sprUdin_Sheet1.Cells.Item(intRow, 4).Text = Trim(dtSearchZoom.Rows(d)("txtCAMembershipNo").ToString)
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Filters case-insensitively by upper-casing both sides. A row stays visible if any of columns
    ''' 1 to 6 contains the text. Empty text matches every row, because Contains("") is true, so
    ''' clearing the box shows all rows again. Columns 0 and 7 to 10 are never searched.
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        Dim strSearch As String

        strSearch = UCase(txtSearch.Text)
        For I As Int16 = 0 To sprUdin_Sheet1.NonEmptyRowCount - 1
            If UCase(sprUdin_Sheet1.Cells.Item(I, 1).Text).Contains(strSearch) = True Or UCase(sprUdin_Sheet1.Cells.Item(I, 2).Text).Contains(strSearch) = True Or UCase(sprUdin_Sheet1.Cells.Item(I, 3).Text).Contains(strSearch) = True Or UCase(sprUdin_Sheet1.Cells.Item(I, 4).Text).Contains(strSearch) = True Or UCase(sprUdin_Sheet1.Cells.Item(I, 5).Text).Contains(strSearch) = True Or UCase(sprUdin_Sheet1.Cells.Item(I, 6).Text).Contains(strSearch) = True Then
                sprUdin_Sheet1.Rows(I).Visible = True
            Else
                sprUdin_Sheet1.Rows(I).Visible = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Executes a parameterized statement on the connection that blnIsMySql selects, opening it if
    ''' needed and leaving it open afterwards. strNames and strValues are paired by index, so
    ''' strValues must be at least as long as strNames. Every value is bound as a string.
    ''' </summary>
    Private Sub RunUdinUpdate(ByVal strQuery As String, ByVal strNames() As String, ByVal strValues() As String)
        If blnIsMySql = False Then
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim updcmd As New SqlCommand(strQuery, cnTPIT)
            For n As Integer = 0 To strNames.Length - 1
                updcmd.Parameters.AddWithValue(strNames(n), strValues(n))
            Next
            updcmd.ExecuteNonQuery()
        Else
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim updcmd As New MySql.Data.MySqlClient.MySqlCommand(strQuery, cnTPITMysql)
            For n As Integer = 0 To strNames.Length - 1
                updcmd.Parameters.AddWithValue(strNames(n), strValues(n))
            Next
            updcmd.ExecuteNonQuery()
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' Compares year labels as strings. This orders them correctly because "YYYY-YY" labels
        ' sort by their first year, e.g. "2021-22" >= "2020-21" is true and "2019-20" is false.
        If strAY >= "2020-21" Then
            For I As Int16 = 0 To sprUdin_Sheet1.NonEmptyRowCount - 1
                ' Val turns a blank or non-numeric column 0 into 0, so such rows take the insert
                ' branch. Only a positive RowID leads to an update.
                If Val(sprUdin_Sheet1.Cells(I, 0).Value) > 0 Then
                    ' RowID is passed through Val before it is placed in the SQL, so only a number
                    ' is embedded there; all other values go in as parameters. Column 1 has
                    ' apostrophes stripped on update but not on insert.
                    StrSql = "Update UdinDetails set col1=@col1,col2=@col2,col3=@col3,col4=@col4,col5=@col5,col8=@col8,col9=@col9,col10=@col10,col11=@col11,col6=@col6 where  RowID=" & Val(sprUdin_Sheet1.Cells(I, 0).Value).ToString & ""
                    RunUdinUpdate(StrSql, New String() {"col1", "col2", "col3", "col4", "col5", "col8", "col9", "col10", "col11", "col6"}, New String() {sprUdin_Sheet1.Cells(I, 1).Text.Replace("'", ""), sprUdin_Sheet1.Cells(I, 2).Text, sprUdin_Sheet1.Cells(I, 3).Text, sprUdin_Sheet1.Cells(I, 4).Text, sprUdin_Sheet1.Cells(I, 5).Text, sprUdin_Sheet1.Cells(I, 6).Text, sprUdin_Sheet1.Cells(I, 7).Text, sprUdin_Sheet1.Cells(I, 8).Text, sprUdin_Sheet1.Cells(I, 9).Text, sprUdin_Sheet1.Cells(I, 10).Text})
                Else
                    If blnIsMySql = False Then
                        ' This insert also stores strAY in col7. That is the column
                        ' TabControl1_Click filters on for every year except "2019-20".
                        StrSql = "insert into UdinDetails(col1,col2,col3,col4,col5,col6,col7,col8,col9,col10,col11)values(@col1,@col2,@col3,@col4,@col5,@col6,@col7,@col8,@col9,@col10,@col11)"
                        If cnTPIT.State = ConnectionState.Open Then
                        Else
                            cnTPIT.Open()
                        End If
                        Dim dtpcmd As New SqlCommand(StrSql, cnTPIT)
                        ' Parameters are added in a different order from the column list.
                        ' SqlClient binds them by name, so the order of these calls does not
                        ' matter.
                        dtpcmd.Parameters.AddWithValue("col1", DirectCast(sprUdin_Sheet1.Cells(I, 1).Text, String))
                        dtpcmd.Parameters.AddWithValue("col2", DirectCast(sprUdin_Sheet1.Cells(I, 2).Text, String))
                        dtpcmd.Parameters.AddWithValue("col3", DirectCast(sprUdin_Sheet1.Cells(I, 3).Text, String))
                        dtpcmd.Parameters.AddWithValue("col4", DirectCast(sprUdin_Sheet1.Cells(I, 4).Text, String))
                        dtpcmd.Parameters.AddWithValue("col5", DirectCast(sprUdin_Sheet1.Cells(I, 5).Text, String))
                        dtpcmd.Parameters.AddWithValue("col7", DirectCast(strAY, String))
                        dtpcmd.Parameters.AddWithValue("col8", DirectCast(sprUdin_Sheet1.Cells(I, 6).Text, String))
                        dtpcmd.Parameters.AddWithValue("col9", DirectCast(sprUdin_Sheet1.Cells(I, 7).Text, String))
                        dtpcmd.Parameters.AddWithValue("col10", DirectCast(sprUdin_Sheet1.Cells(I, 8).Text, String))
                        dtpcmd.Parameters.AddWithValue("col11", DirectCast(sprUdin_Sheet1.Cells(I, 9).Text, String))
                        dtpcmd.Parameters.AddWithValue("col6", DirectCast(sprUdin_Sheet1.Cells(I, 10).Text, String))

                        dtpcmd.ExecuteNonQuery()
                        Dim StrSQL1 As String
                        ' After the insert, the same command is rerun as "Select @@Identity" on
                        ' the same still-open connection to fetch the new RowID. The earlier
                        ' parameters stay attached but are unused. The result is written into
                        ' column 0 so the next save updates this row.
                        StrSQL1 = "Select @@Identity"
                        dtpcmd.CommandText = StrSQL1
                        sprUdin_Sheet1.Cells(I, 0).Text = dtpcmd.ExecuteScalar
                    Else

                        StrSql = "insert into UdinDetails(col1,col2,col3,col4,col5,col6,col7,col8,col9,col10,col11)values(@col1,@col2,@col3,@col4,@col5,@col6,@col7,@col8,@col9,@col10,@col11)"
                        If cnTPITMysql.State = ConnectionState.Open Then
                        Else
                            cnTPITMysql.Open()
                        End If
                        ' The MySQL branch mirrors the SQL Server branch above, using the MySQL
                        ' connection and command types.
                        Dim dtpcmd As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                        dtpcmd.Parameters.AddWithValue("col1", DirectCast(sprUdin_Sheet1.Cells(I, 1).Text, String))
                        dtpcmd.Parameters.AddWithValue("col2", DirectCast(sprUdin_Sheet1.Cells(I, 2).Text, String))
                        dtpcmd.Parameters.AddWithValue("col3", DirectCast(sprUdin_Sheet1.Cells(I, 3).Text, String))
                        dtpcmd.Parameters.AddWithValue("col4", DirectCast(sprUdin_Sheet1.Cells(I, 4).Text, String))
                        dtpcmd.Parameters.AddWithValue("col5", DirectCast(sprUdin_Sheet1.Cells(I, 5).Text, String))
                        dtpcmd.Parameters.AddWithValue("col7", DirectCast(strAY, String))
                        dtpcmd.Parameters.AddWithValue("col8", DirectCast(sprUdin_Sheet1.Cells(I, 6).Text, String))
                        dtpcmd.Parameters.AddWithValue("col9", DirectCast(sprUdin_Sheet1.Cells(I, 7).Text, String))
                        dtpcmd.Parameters.AddWithValue("col10", DirectCast(sprUdin_Sheet1.Cells(I, 8).Text, String))
                        dtpcmd.Parameters.AddWithValue("col11", DirectCast(sprUdin_Sheet1.Cells(I, 9).Text, String))
                        dtpcmd.Parameters.AddWithValue("col6", DirectCast(sprUdin_Sheet1.Cells(I, 10).Text, String))

                        dtpcmd.ExecuteNonQuery()
                        Dim StrSQL1 As String
                        StrSQL1 = "Select @@Identity"
                        dtpcmd.CommandText = StrSQL1
                        ' This uses @@Identity on the same connection to read the id just
                        ' generated, and stores it in column 0 as in the SQL Server branch.
                        sprUdin_Sheet1.Cells(I, 0).Text = dtpcmd.ExecuteScalar()

                    End If
                End If
            Next
        Else
            ' For years before "2020-21", only col1 to col6 are written, with col6 taken from grid
            ' column 10. Grid columns 6 to 9 are ignored.
            For I As Int16 = 0 To sprUdin_Sheet1.NonEmptyRowCount - 1
                If Val(sprUdin_Sheet1.Cells(I, 0).Value) > 0 Then
                    StrSql = "Update UdinDetails set col1=@col1,col2=@col2,col3=@col3,col4=@col4,col5=@col5,col6=@col6 where  RowID=" & Val(sprUdin_Sheet1.Cells(I, 0).Value).ToString & ""
                    RunUdinUpdate(StrSql, New String() {"col1", "col2", "col3", "col4", "col5", "col6"}, New String() {sprUdin_Sheet1.Cells(I, 1).Text.Replace("'", ""), sprUdin_Sheet1.Cells(I, 2).Text, sprUdin_Sheet1.Cells(I, 3).Text, sprUdin_Sheet1.Cells(I, 4).Text, sprUdin_Sheet1.Cells(I, 5).Text, sprUdin_Sheet1.Cells(I, 10).Text})
                Else
                    If blnIsMySql = False Then
                        ' col7 is not written here, so these rows keep a null Col7. That matches
                        ' the null-Col7 query TabControl1_Click uses for "2019-20".
                        StrSql = "insert into UdinDetails(col1,col2,col3,col4,col5,col6)values(@col1,@col2,@col3,@col4,@col5,@col6)"
                        If cnTPIT.State = ConnectionState.Open Then
                        Else
                            cnTPIT.Open()
                        End If
                        Dim dtpcmd As New SqlCommand(StrSql, cnTPIT)
                        dtpcmd.Parameters.AddWithValue("col1", DirectCast(sprUdin_Sheet1.Cells(I, 1).Text, String))
                        dtpcmd.Parameters.AddWithValue("col2", DirectCast(sprUdin_Sheet1.Cells(I, 2).Text, String))
                        dtpcmd.Parameters.AddWithValue("col3", DirectCast(sprUdin_Sheet1.Cells(I, 3).Text, String))
                        dtpcmd.Parameters.AddWithValue("col4", DirectCast(sprUdin_Sheet1.Cells(I, 4).Text, String))
                        dtpcmd.Parameters.AddWithValue("col5", DirectCast(sprUdin_Sheet1.Cells(I, 5).Text, String))
                        dtpcmd.Parameters.AddWithValue("col6", DirectCast(sprUdin_Sheet1.Cells(I, 10).Text, String))
                        dtpcmd.ExecuteNonQuery()
                        Dim StrSQL1 As String
                        StrSQL1 = "Select @@Identity"
                        dtpcmd.CommandText = StrSQL1
                        ' Stores the new identity in column 0 so that saving again updates this
                        ' row rather than inserting a duplicate.
                        sprUdin_Sheet1.Cells(I, 0).Text = dtpcmd.ExecuteScalar
                    Else

                        StrSql = "insert into UdinDetails(col1,col2,col3,col4,col5,col6)values(@col1,@col2,@col3,@col4,@col5,@col6)"
                        If cnTPITMysql.State = ConnectionState.Open Then
                        Else
                            cnTPITMysql.Open()
                        End If
                        Dim dtpcmd As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                        dtpcmd.Parameters.AddWithValue("col1", DirectCast(sprUdin_Sheet1.Cells(I, 1).Text, String))
                        dtpcmd.Parameters.AddWithValue("col2", DirectCast(sprUdin_Sheet1.Cells(I, 2).Text, String))
                        dtpcmd.Parameters.AddWithValue("col3", DirectCast(sprUdin_Sheet1.Cells(I, 3).Text, String))
                        dtpcmd.Parameters.AddWithValue("col4", DirectCast(sprUdin_Sheet1.Cells(I, 4).Text, String))
                        dtpcmd.Parameters.AddWithValue("col5", DirectCast(sprUdin_Sheet1.Cells(I, 5).Text, String))
                        dtpcmd.Parameters.AddWithValue("col6", DirectCast(sprUdin_Sheet1.Cells(I, 10).Text, String))
                        dtpcmd.ExecuteNonQuery()
                        Dim StrSQL1 As String
                        StrSQL1 = "Select @@Identity"
                        dtpcmd.CommandText = StrSQL1
                        sprUdin_Sheet1.Cells(I, 0).Text = dtpcmd.ExecuteScalar()

                    End If
                End If
            Next
        End If
        ' Shown only after every row has been processed. An exception from any statement leaves
        ' this method before the message appears, and no transaction wraps the loop, so rows saved
        ' earlier stay saved.
        ShowMessage("Data Saved Successfully..")
    End Sub


End Class
